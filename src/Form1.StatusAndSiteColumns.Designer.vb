Partial Class Form1
    Inherits System.Windows.Forms.Form

    Friend WithEvents DefaultToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SaveToolStripMenuItem4 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents DebugToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents SelectedRowTimeoutToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MakeSoundOnCallToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents TSS_Site As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel1 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents TSS_ActiveCalls As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents EnableSavingCallStatsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents IdleSiteTimeoutToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripStatusLabel2 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents tssFontSize As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents DefaultFontSizeToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents WindowOnTopToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ClockTimer As System.Windows.Forms.Timer
    Friend WithEvents FadeWhenIdleToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MinimumFadeToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MaximumFadeToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripStatusLabel3 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel4 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents tss_fileName As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents SaveProfileToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BypassSiteToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Timer_XML As System.Windows.Forms.Timer
    Friend WithEvents ToolStripStatusLabel6 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents tssl_Stuff As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ExperimentalToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem

    Friend WithEvents StatisticsPollTimeoutToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Count As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgv_TimeStamp As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgvIPAddress As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgvSitePort As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgvCS As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgv_systemName As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgv_near_mute As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgv_Model As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgv_SerialNumber As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgv_SoftwareVersion As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgv_build As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgv_iph323enable As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgv_e164ext As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgv_h323name As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgv_gatekeeperip As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgv_sipenable As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgv_SIPUserName As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgv_sipaccountname As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgv_sipregistrarserver As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
