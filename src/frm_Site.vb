''' <summary>
''' Add Site dialog. Each Add Site hands the new site to the monitor loop as an "|Add New Site|"
''' queue line; the dialog stays open for the next site until Done.
''' </summary>
Public Class frm_Site
    Private Sub btn_Site_Cancel_Click(sender As Object, e As EventArgs) Handles btn_Site_Cancel.Click
        Me.Hide()
        Me.Dispose()
    End Sub

    Private Sub btn_Site_AddSite_Click(sender As Object, e As EventArgs) Handles btn_Site_AddSite.Click
        ' Empty entries take the global defaults, as Edit_Site does.
        If tb_Site_Port.Text = "" Then tb_Site_Port.Text = CStr(My.Settings.GlobalPort)
        If tb_Site_UserName.Text = "" Then tb_Site_UserName.Text = My.Settings.GlobalUserID
        If tb_Site_Password.Text = "" Then tb_Site_Password.Text = My.Settings.GlobalPassword
        SyncLock Form1.queueData.SyncRoot
            Form1.queueData.Enqueue(DateTime.Now.ToString & " |Add New Site|" & tb_Site_IPAddress.Text & "|" & tb_Site_Port.Text & "|" & tb_Site_UserName.Text & "|" & tb_Site_Password.Text)
        End SyncLock
        Form1.addedFlag = True
        tb_Site_IPAddress.Text = ""
    End Sub
End Class
