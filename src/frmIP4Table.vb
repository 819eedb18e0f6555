''' <summary>
''' Shows the local machine's IPv4 routing table in ListView1, one row per route. IP4RouteTable
''' queries WMI for route entries and adds one row per entry, with each field in a fixed column
''' order. FormatListview then sizes every column to fit, so it is meant to run after the rows are
''' loaded.
''' </summary>
Public Class frmIP4Table

    Public Function IP4RouteTable() As String
        Dim rValue As String = String.Empty
        Dim MachineName As String = Environment.MachineName

        ' Connects to the cimv2 WMI namespace of this machine, by name, with impersonation. The
        ' objects are late-bound, so every property read below is resolved at run time.
        Dim objWMIService As Object = GetObject("winmgmts:{impersonationLevel=impersonate}!\\" & MachineName & "\root\cimv2")
        Dim objItems As Object = objWMIService.ExecQuery("Select * from Win32_IP4RouteTable")

        Dim Lvt As ListViewItem
        Dim objItem As Object

        ' Each route gets its own Try for every field. A property that is missing or fails to
        ' convert becomes a single-space subitem, so later values still land in the right columns.
        ' The order of the Add calls must match ListView1's column order.
        For Each objItem In objItems
            Lvt = New ListViewItem
            Try
                ' The first field becomes the item's own text, which fills column 0. Every later
                ' value is a subitem.
                Lvt.Text = objItem.Age.ToString
            Catch ex As Exception
                Lvt.Text = " "
            End Try
            Try
                Lvt.SubItems.Add(objItem.Caption)
            Catch ex As Exception
                Lvt.SubItems.Add(" ")
            End Try
            Try
                Lvt.SubItems.Add(objItem.Status.ToString)
            Catch ex As Exception
                Lvt.SubItems.Add(" ")
            End Try
            Try
                Lvt.SubItems.Add(objItem.Description)
            Catch ex As Exception
                Lvt.SubItems.Add(" ")
            End Try
            Try
                Lvt.SubItems.Add(objItem.Destination)
            Catch ex As Exception
                Lvt.SubItems.Add(" ")
            End Try
            Try
                Lvt.SubItems.Add(objItem.Information)
            Catch ex As Exception
                Lvt.SubItems.Add(" ")
            End Try
            Try
                Lvt.SubItems.Add(objItem.InterfaceIndex)
            Catch ex As Exception
                Lvt.SubItems.Add(" ")
            End Try
            Try
                Lvt.SubItems.Add(objItem.Mask)
            Catch ex As Exception
                Lvt.SubItems.Add(" ")
            End Try
            Try
                Lvt.SubItems.Add(objItem.Metric1)
            Catch ex As Exception
                Lvt.SubItems.Add(" ")
            End Try
            Try
                Lvt.SubItems.Add(objItem.Metric2)
            Catch ex As Exception
                Lvt.SubItems.Add(" ")
            End Try
            Try
                Lvt.SubItems.Add(objItem.Metric3)
            Catch ex As Exception
                Lvt.SubItems.Add(" ")
            End Try
            Try
                Lvt.SubItems.Add(objItem.Metric4)
            Catch ex As Exception
                Lvt.SubItems.Add(" ")
            End Try
            Try
                Lvt.SubItems.Add(objItem.Metric5)
            Catch ex As Exception
                Lvt.SubItems.Add(" ")
            End Try
            Try
                Lvt.SubItems.Add(objItem.Name)
            Catch ex As Exception
                Lvt.SubItems.Add(" ")
            End Try
            Try
                Lvt.SubItems.Add(objItem.NextHop)
            Catch ex As Exception
                Lvt.SubItems.Add(" ")
            End Try
            Try
                ' The numeric code is held as a string, and each Case compares it as a number, so
                ' "13" matches Case 13 and shows "ospf". A code outside 1–14 matches nothing and
                ' adds an empty string rather than the " " placeholder.
                Dim strProtocol As String = objItem.Protocol
                Dim strProtocolValue As String = String.Empty
                Select Case strProtocol
                    Case 1
                        strProtocolValue = "Other"
                    Case 2
                        strProtocolValue = "Local"
                    Case 3
                        strProtocolValue = "Netmgmt"
                    Case 4
                        strProtocolValue = "icmp"
                    Case 5
                        strProtocolValue = "egp"
                    Case 6
                        strProtocolValue = "ggp"
                    Case 7
                        strProtocolValue = "hello"
                    Case 8
                        strProtocolValue = "rip"
                    Case 9
                        strProtocolValue = "is-is"
                    Case 10
                        strProtocolValue = "es-is"
                    Case 11
                        strProtocolValue = "CiscoIgrp"
                    Case 12
                        strProtocolValue = "bbnSpfIgp"
                    Case 13
                        strProtocolValue = "ospf"
                    Case 14
                        strProtocolValue = "bgp"
                End Select
                Lvt.SubItems.Add(strProtocolValue)
            Catch ex As Exception
                Lvt.SubItems.Add(" ")
            End Try
            Try
                ' Type codes are mapped the same way: 3 shows "Direct" and 4 shows "Indirect". Any
                ' other code leaves the cell empty.
                Dim strType As String = objItem.Type
                Dim strTypeValue As String = String.Empty
                Select Case strType
                    Case 1
                        strTypeValue = "Other"
                    Case 2
                        strTypeValue = "Invalid"
                    Case 3
                        strTypeValue = "Direct"
                    Case 4
                        strTypeValue = "Indirect"
                End Select
                Lvt.SubItems.Add(strTypeValue)
            Catch ex As Exception
                Lvt.SubItems.Add(" ")
            End Try
            ' Rows are appended without clearing ListView1 first, so a second call adds every
            ' route again below the first set.
            ListView1.Items.Add(Lvt)
        Next

        Return rValue
    End Function
    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        ' Forces a garbage collection before the form closes.
        GC.Collect()
        Me.Close()
    End Sub
    Public Function FormatListview() As Boolean
        Dim Ctr As Integer
        ' Sends each column index, from 0 to Count − 1, with the autosize-use-header value, so
        ' each column becomes as wide as the larger of its contents and its header text.
        For Ctr = 0 To ListView1.Columns.Count - 1
            CMAoD08.API.SendMessage(ListView1.Handle, CMAoD08.ListViewMsg.LVM_SETCOLUMNWIDTH, Ctr, CMAoD08.ListViewMsg.LVSCW_AUTOSIZE_USEHEADER)
        Next Ctr
    End Function
End Class
