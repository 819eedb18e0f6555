' Stand-in for the public "whoami" pages of comboWhoAmIInfo (clsOBSATIA.GetRouterIpAddress), which are on the
' internet: answers every request with the caller's address. Listens on 127.0.0.1:<port> (first argument,
' default 80); further arguments are server names that /etc/hosts maps to 127.0.0.1, since the listener
' answers only the host names it was given.
Imports System.Net

Module Whoami
    Sub Main(ByVal args As String())
        Dim port As String = If(args.Length > 0, args(0), "80")
        Dim listener As New HttpListener
        listener.Prefixes.Add("http://127.0.0.1:" & port & "/")
        For i As Integer = 1 To args.Length - 1
            listener.Prefixes.Add("http://" & args(i) & ":" & port & "/")
        Next
        listener.Start()
        Console.WriteLine("whoami: listening on http://127.0.0.1:" & port & "/")
        Do
            Dim context As HttpListenerContext = listener.GetContext()
            Dim answer As Byte() = System.Text.Encoding.ASCII.GetBytes("Your IP address is " & context.Request.RemoteEndPoint.Address.ToString & vbCrLf)
            context.Response.ContentType = "text/plain"
            context.Response.OutputStream.Write(answer, 0, answer.Length)
            context.Response.Close()
        Loop
    End Sub
End Module
