''' <summary>
''' Edits the site row at Form1.currentRow in the shared Form1.mySites table. Loading fills the
''' boxes and substitutes global defaults for blank fields; Update writes the values back and sets
''' the dirty flag; both buttons close and dispose the form.
''' </summary>
Public Class Edit_Site
    Private Sub btn_Site_Cancel_Click(sender As Object, e As EventArgs) Handles btn_Site_Cancel.Click
        Me.Hide()
        Me.Dispose()
    End Sub

    Private Sub Edit_Site_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        ' Column layout as used here: 0 address, 1 port, 2 user name, 3 password.
        tb_Site_IPAddress.Text = Form1.mySites(Form1.currentRow, 0)
        tb_Site_Password.Text = Form1.mySites(Form1.currentRow, 3)
        tb_Site_UserName.Text = Form1.mySites(Form1.currentRow, 2)
        tb_Site_Port.Text = Form1.mySites(Form1.currentRow, 1)
        ' Defaults shown here are saved into the row if Update is pressed.
        If tb_Site_UserName.Text = "" Then
            tb_Site_UserName.Text = My.Settings.GlobalUserID
        End If
        If tb_Site_Port.Text = "" Then
            tb_Site_Port.Text = CStr(My.Settings.GlobalPort)
        End If
        If tb_Site_Password.Text = "" Then
            tb_Site_Password.Text = My.Settings.GlobalPassword
        End If

        CenterToParent()
    End Sub

    Private Sub btn_Site_Update_Click(sender As Object, e As EventArgs) Handles btn_Site_Update.Click
        ' Only columns 1 to 3 are written back; the address box is not copied.
        Form1.mySites(Form1.currentRow, 3) = tb_Site_Password.Text
        Form1.mySites(Form1.currentRow, 2) = tb_Site_UserName.Text
        Form1.mySites(Form1.currentRow, 1) = tb_Site_Port.Text
        Form1.SitesDirtyFlag = True

        Me.Hide()
        Me.Dispose()
    End Sub


End Class
