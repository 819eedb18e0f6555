Public Class frmListAutoAppFW

    ''' <summary>
    ''' COM errors here are not caught and reach the caller. Rows are appended without clearing, so
    ''' each call adds another full set.
    ''' </summary>
    Public Function listApplicationAuthoriziesed() As Boolean
        Dim mgr, profile, allApps As Object
        Dim App As Object
        Dim lvi As ListViewItem
        Dim colheader As ColumnHeader

        mgr = CreateObject("HNetCfg.FwMgr")
        profile = mgr.LocalPolicy
        ' Type 1 is a fixed profile, not the active one. Authorized_Applications reads
        ' CurrentProfile instead.
        allApps = profile.GetProfileByType(1).AuthorizedApplications()
        For Each App In allApps

            lvi = New ListViewItem
            lvi.Text = App.Name.ToString
            ' Subitems must follow the order of ColumnHeader2 to ColumnHeader6, or values land
            ' under the wrong heading.
            lvi.SubItems.Add(App.Enabled)
            lvi.SubItems.Add(App.IPVersion)
            lvi.SubItems.Add(App.ProcessImageFileName)
            lvi.SubItems.Add(App.RemoteAddresses)
            lvi.SubItems.Add(App.Scope)
            Me.ListView1.Items.Add(lvi)
        Next
        Try
            For Each colheader In Me.ListView1.Columns
                ' LVSCW_AUTOSIZE_USEHEADER makes the ListView size each column to fit its header text.
                colheader.Width = CMAoD08.ListViewMsg.LVSCW_AUTOSIZE_USEHEADER
            Next
        Catch ex As Exception
            'Do nothing
        End Try

    End Function
    Public Function Authorized_Applications() As Boolean
        Dim allApps As Object

        Dim App As Object
        Dim lvi As ListViewItem
        Dim colheader As ColumnHeader
        ' A failure stops the loop silently, keeps the rows already added and gives False.
        Try
            ' Create the FwMgr object.
            Dim mgr As Object = CreateObject("HNetCfg.FwMgr")
            ' Get the current profile.
            Dim oCurrentProfile As Object = mgr.LocalPolicy.CurrentProfile
            allApps = oCurrentProfile.AuthorizedApplications
            ' Loop through the list of authorized applications
            For Each App In allApps
                ' Create the ListViewItem to be added to the listview.
                lvi = New ListViewItem
                lvi.Text = App.Name.ToString
                lvi.SubItems.Add(App.Enabled)
                lvi.SubItems.Add(App.IPVersion)
                lvi.SubItems.Add(App.ProcessImageFileName)
                lvi.SubItems.Add(App.RemoteAddresses)
                lvi.SubItems.Add(App.Scope)

                Me.ListView1.Items.Add(lvi)
            Next
            Authorized_Applications = True
        Catch ex As Exception
            'Do nothing
        End Try

        Try
            For Each colheader In Me.ListView1.Columns
                colheader.Width = CMAoD08.ListViewMsg.LVSCW_AUTOSIZE_USEHEADER
            Next
        Catch ex As Exception
            'Do nothing
        End Try

    End Function

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        GC.Collect()
        Me.Close()
    End Sub
End Class
