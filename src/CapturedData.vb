''' <summary>
''' Shows the details of one captured IP packet in a window. The constructor stores the packet, and
''' on load its port numbers are turned into names through clsGetPorts, its text form fills RawText,
''' and its header fields are added as name/value rows to lvPacketInformation before the columns are
''' sized. The mouse handlers share MouseButton and CurrentPosition so the window can be dragged:
''' mouse-down records the grab offset, mouse-move repositions the window while the left button is
''' held, and mouse-up restores the opacity and clears the button. The picture-box handlers swap
''' hover images and close or minimize the window.
''' </summary>
Public Class CapturedData
    ''' <summary>
    ''' Set only in the constructor and read only in CapturedData_Load; the constructor's null check
    ''' means Load can use it without testing it.
    ''' </summary>
    Dim cPacket As GetTcpIpPackets
    ''' <summary>
    ''' Cursor offset inside the control that was pressed, in that control's client coordinates;
    ''' OnMouseMove subtracts it from the screen cursor position.
    ''' </summary>
    Dim CurrentPosition As New Point
    ''' <summary>
    ''' MouseButtons.None means no drag is in progress; OnMouseUp always puts it back to that value.
    ''' </summary>
    Dim MouseButton As MouseButtons = MouseButtons.None
    Public Sub New(ByVal p As GetTcpIpPackets)
        ' A null packet is rejected before InitializeComponent, so no controls are built for a
        ' form whose Load would have nothing to show.
        If (p Is Nothing) Then Throw New ArgumentNullException
        InitializeComponent()

        cPacket = p
    End Sub
    Private Sub OnMouseDown(ByVal Sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseDown, TopBorder.MouseDown, PanelPic.MouseDown
        Try
            MouseButton = e.Button
            Update()
            ' For example, a press at (30, 10) inside TopBorder stores an offset of 30 across and
            ' 10 down.
            CurrentPosition.X = e.X
            CurrentPosition.Y = e.Y
        Catch ex As Exception


        End Try
    End Sub
    Private Sub OnMouseMove(ByVal Sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseMove, TopBorder.MouseMove
        Try
            Select Case MouseButton

                Case MouseButtons.Left
                    ' The window dims to 60 percent while it is being dragged, and OnMouseUp sets
                    ' it back to fully opaque.
                    Opacity = 0.6
                    ' With the cursor at screen (500, 300) and an offset of (30, 10), Top becomes
                    ' 290 and Left becomes 470.
                    Top = (Windows.Forms.Cursor.Position.Y - CurrentPosition.Y)
                    Left = (Windows.Forms.Cursor.Position.X - CurrentPosition.X)
                    Update()

                Case MouseButtons.None
                    Update()

            End Select
        Catch ex As Exception

        End Try
    End Sub

    Private Sub OnMouseUp(ByVal Sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseUp, TopBorder.MouseUp, PanelPic.MouseUp
        Try
            Opacity = 1
        Catch ex As Exception
        End Try
        ' This sits outside the Try, so the drag still ends even if setting Opacity throws.
        MouseButton = MouseButtons.None
    End Sub


    Private Sub PictureBoxClose_Click(ByVal sender As Object, ByVal e As EventArgs) Handles PictureBoxClose.Click
        Try
            GC.Collect()
            Close()
        Catch ex As Exception
        End Try
    End Sub

    Private Sub PictureBoxClose_MouseHover(ByVal sender As Object, ByVal e As EventArgs) Handles PictureBoxClose.MouseHover
        Try
            ' The hover image stays until MouseLeave puts back the normal image.
            PictureBoxClose.Image = My.Resources.close_sw
        Catch ex As Exception
        End Try
    End Sub

    Private Sub PictureBoxClose_MouseLeave(ByVal sender As Object, ByVal e As EventArgs) Handles PictureBoxClose.MouseLeave
        Try
            PictureBoxClose.Image = My.Resources.Close
        Catch ex As Exception
        End Try
    End Sub

    Private Sub PictureBoxHide_Click(ByVal sender As Object, ByVal e As EventArgs) Handles PictureBoxHide.Click
        Try
            Me.WindowState = FormWindowState.Minimized

        Catch ex As Exception

        End Try
    End Sub

    Private Sub PictureBoxHide_MouseHover(ByVal sender As Object, ByVal e As EventArgs) Handles PictureBoxHide.MouseHover
        Try
            PictureBoxHide.Image = My.Resources.mini_sw1
        Catch ex As Exception

        End Try

    End Sub

    Private Sub PictureBoxHide_MouseLeave(ByVal sender As Object, ByVal e As EventArgs) Handles PictureBoxHide.MouseLeave
        Try
            PictureBoxHide.Image = My.Resources.mini1
        Catch ex As Exception

        End Try
    End Sub

    Private Sub CapturedData_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Try
            Dim port As clsGetPorts
            port = New clsGetPorts
            Dim SourcePortName As String
            Dim DestinationPortName As String
            ' Both port names are looked up before any row is added. If the lookup throws, the
            ' Catch skips every row, but the column sizing below still runs because it sits after
            ' the Try.
            SourcePortName = port.IdentPort(cPacket.SourcePort)
            DestinationPortName = port.IdentPort(cPacket.DestinationPort)

            RawText.Text = cPacket.ToString
            ' Each row is a two-element array, with the field name in the first column and its
            ' value as text in the second.
            lvPacketInformation.Items.Add(New ListViewItem(New String() {"Time", cPacket.Time.ToString}))
            ' A single blank item leaves an empty row that separates one group of fields from the
            ' next.
            lvPacketInformation.Items.Add(" ")

            lvPacketInformation.Items.Add(New ListViewItem(New String() {"Source", cPacket.Source}))
            lvPacketInformation.Items.Add(New ListViewItem(New String() {"Port", SourcePortName}))
            lvPacketInformation.Items.Add(" ")

            lvPacketInformation.Items.Add(New ListViewItem(New String() {"Destination", cPacket.Destination}))
            lvPacketInformation.Items.Add(New ListViewItem(New String() {"Port", DestinationPortName}))
            lvPacketInformation.Items.Add(" ")

            lvPacketInformation.Items.Add(New ListViewItem(New String() {"Protocol", cPacket.Protocol.ToString}))
            lvPacketInformation.Items.Add(New ListViewItem(New String() {"Time To Live", cPacket.TimeToLive.ToString}))
            lvPacketInformation.Items.Add(New ListViewItem(New String() {"Version", cPacket.Version.ToString}))

            lvPacketInformation.Items.Add(New ListViewItem(New String() {"Header Length", cPacket.HeaderLength.ToString}))
            lvPacketInformation.Items.Add(New ListViewItem(New String() {"Precedence", cPacket.Precedence.ToString}))
            lvPacketInformation.Items.Add(New ListViewItem(New String() {"Delay", cPacket.Delay.ToString}))

            lvPacketInformation.Items.Add(New ListViewItem(New String() {"Throughput", cPacket.Throughput.ToString}))
            lvPacketInformation.Items.Add(New ListViewItem(New String() {"Reliability", cPacket.Reliability.ToString}))
            lvPacketInformation.Items.Add(New ListViewItem(New String() {"Total Length", cPacket.TotalLength.ToString}))

            lvPacketInformation.Items.Add(New ListViewItem(New String() {"Identification", cPacket.Identification.ToString}))
        Catch ex As Exception

        End Try
        AlignColumnslvPacketInformation()
    End Sub
    ''' <summary>
    ''' Gives every column the special autosize width instead of a pixel count, so the control fits
    ''' each column to its content after the rows are filled.
    ''' </summary>
    Private Sub AlignColumnslvPacketInformation()
        For Each objColumn As ColumnHeader In lvPacketInformation.Columns
            ' LVSCW_AUTOSIZE_USEHEADER sizes each column to fit both its header and its contents;
            ' for the last column it fills the remaining width.
            objColumn.Width = CMAoD08.ListViewMsg.LVSCW_AUTOSIZE_USEHEADER
        Next objColumn
    End Sub
End Class
