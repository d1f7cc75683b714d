<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_Site
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.btn_Site_AddSite = New System.Windows.Forms.Button()
        Me.btn_Site_Cancel = New System.Windows.Forms.Button()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.tb_Site_Port = New System.Windows.Forms.TextBox()
        Me.tb_Site_Password = New System.Windows.Forms.TextBox()
        Me.tb_Site_UserName = New System.Windows.Forms.TextBox()
        Me.tb_Site_IPAddress = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'btn_Site_AddSite
        '
        Me.btn_Site_AddSite.Location = New System.Drawing.Point(145, 271)
        Me.btn_Site_AddSite.Name = "btn_Site_AddSite"
        Me.btn_Site_AddSite.Size = New System.Drawing.Size(122, 26)
        Me.btn_Site_AddSite.TabIndex = 21
        Me.btn_Site_AddSite.Text = "Add Site"
        Me.btn_Site_AddSite.UseVisualStyleBackColor = True
        '
        'btn_Site_Cancel
        '
        Me.btn_Site_Cancel.Location = New System.Drawing.Point(316, 271)
        Me.btn_Site_Cancel.Name = "btn_Site_Cancel"
        Me.btn_Site_Cancel.Size = New System.Drawing.Size(75, 26)
        Me.btn_Site_Cancel.TabIndex = 20
        Me.btn_Site_Cancel.Text = "Done"
        Me.btn_Site_Cancel.UseVisualStyleBackColor = True
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(35, 30)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(332, 17)
        Me.Label5.TabIndex = 19
        Me.Label5.Text = "Please enter contact information for the Codec."
        '
        'tb_Site_Port
        '
        Me.tb_Site_Port.Location = New System.Drawing.Point(192, 215)
        Me.tb_Site_Port.MaxLength = 6
        Me.tb_Site_Port.Name = "tb_Site_Port"
        Me.tb_Site_Port.Size = New System.Drawing.Size(100, 22)
        Me.tb_Site_Port.TabIndex = 18
        '
        'tb_Site_Password
        '
        Me.tb_Site_Password.Location = New System.Drawing.Point(192, 169)
        Me.tb_Site_Password.MaxLength = 42
        Me.tb_Site_Password.Name = "tb_Site_Password"
        Me.tb_Site_Password.Size = New System.Drawing.Size(147, 22)
        Me.tb_Site_Password.TabIndex = 16
        '
        'tb_Site_UserName
        '
        Me.tb_Site_UserName.Location = New System.Drawing.Point(192, 123)
        Me.tb_Site_UserName.MaxLength = 42
        Me.tb_Site_UserName.Name = "tb_Site_UserName"
        Me.tb_Site_UserName.Size = New System.Drawing.Size(147, 22)
        Me.tb_Site_UserName.TabIndex = 14
        '
        'tb_Site_IPAddress
        '
        Me.tb_Site_IPAddress.Location = New System.Drawing.Point(192, 77)
        Me.tb_Site_IPAddress.MaxLength = 16
        Me.tb_Site_IPAddress.Name = "tb_Site_IPAddress"
        Me.tb_Site_IPAddress.Size = New System.Drawing.Size(147, 22)
        Me.tb_Site_IPAddress.TabIndex = 12
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(84, 218)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(38, 17)
        Me.Label4.TabIndex = 17
        Me.Label4.Text = "Port:"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(84, 172)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(73, 17)
        Me.Label3.TabIndex = 15
        Me.Label3.Text = "Password:"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(84, 126)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(83, 17)
        Me.Label2.TabIndex = 13
        Me.Label2.Text = "User Name:"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(84, 80)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(80, 17)
        Me.Label1.TabIndex = 11
        Me.Label1.Text = "IP Address:"
        '
        'frm_Site
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(402, 314)
        Me.Controls.Add(Me.btn_Site_AddSite)
        Me.Controls.Add(Me.btn_Site_Cancel)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.tb_Site_Port)
        Me.Controls.Add(Me.tb_Site_Password)
        Me.Controls.Add(Me.tb_Site_UserName)
        Me.Controls.Add(Me.tb_Site_IPAddress)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.SizableToolWindow
        Me.Name = "frm_Site"
        Me.Text = "Add Site"
        Me.TopMost = True
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents btn_Site_AddSite As System.Windows.Forms.Button
    Friend WithEvents btn_Site_Cancel As System.Windows.Forms.Button
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents tb_Site_Port As System.Windows.Forms.TextBox
    Friend WithEvents tb_Site_Password As System.Windows.Forms.TextBox
    Friend WithEvents tb_Site_UserName As System.Windows.Forms.TextBox
    Friend WithEvents tb_Site_IPAddress As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
End Class
