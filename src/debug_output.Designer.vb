<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class debug_output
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
        Me.lb_queue = New System.Windows.Forms.ListBox()
        Me.lb_debug = New System.Windows.Forms.ListBox()
        Me.SuspendLayout()
        '
        'lb_queue
        '
        Me.lb_queue.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lb_queue.HorizontalScrollbar = True
        Me.lb_queue.Location = New System.Drawing.Point(0, 0)
        Me.lb_queue.Name = "lb_queue"
        Me.lb_queue.Size = New System.Drawing.Size(800, 250)
        Me.lb_queue.TabIndex = 0
        '
        'lb_debug
        '
        Me.lb_debug.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.lb_debug.HorizontalScrollbar = True
        Me.lb_debug.Location = New System.Drawing.Point(0, 250)
        Me.lb_debug.Name = "lb_debug"
        Me.lb_debug.Size = New System.Drawing.Size(800, 150)
        Me.lb_debug.TabIndex = 1
        '
        'debug_output
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(800, 400)
        Me.Controls.Add(Me.lb_queue)
        Me.Controls.Add(Me.lb_debug)
        Me.Name = "debug_output"
        Me.Text = "Debug Output"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents lb_queue As System.Windows.Forms.ListBox
    Friend WithEvents lb_debug As System.Windows.Forms.ListBox
End Class
