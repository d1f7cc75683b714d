Partial Class Form1
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle10 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle11 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle12 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle13 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle14 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle15 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle16 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle17 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle18 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle19 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle20 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle21 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle22 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle23 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle24 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle25 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle26 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle27 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle28 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle29 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle30 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle31 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle32 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle33 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle34 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle35 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle36 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle37 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle38 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle39 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle40 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle41 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle42 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle43 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle44 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle45 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle46 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form1))
        Me.oneSecondTimer = New System.Windows.Forms.Timer(Me.components)
        Me.DGV = New System.Windows.Forms.DataGridView()
        Me.Count = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgv_TimeStamp = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgvIPAddress = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgvSitePort = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgvCS = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgv_systemName = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgv_near_mute = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgv_Model = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgv_SerialNumber = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgv_SoftwareVersion = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgv_build = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgv_iph323enable = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgv_e164ext = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgv_h323name = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgv_gatekeeperip = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgv_sipenable = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgv_SIPUserName = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgv_sipaccountname = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgv_sipregistrarserver = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgv_sipproxyserver = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgvStatus = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgvFE = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgv_far_mute = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgvIO = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgvStart = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgvDuration = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgvSpeed = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgvQ931 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgvCount = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgv_TimeInLastCall = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgv_totalTimeInCalls = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgv_uptime = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgv_Call_ID = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgv_xrate = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgv_pktloss = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgv_ppktloss = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgv_vp = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgv_cp = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgv_ap = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgv_vf = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgv_ar = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgv_apl = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgv_aj = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgv_vr = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgv_vru = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgv_vfr = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgv_vpl = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgv_vj = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgv_vfe = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgv_cr = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgv_cru = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgv_cfr = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgv_cpl = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgv_ctf = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgv_ctp = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgv_dc = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgv_zsid = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgv_ccaps = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgv_AutoAnswerP2P = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgv_AutoAnswerMP = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgv_Call = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.lblClock = New System.Windows.Forms.Label()
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.cms = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.BrowserToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.BrowserOnlyToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TouchifAvailableToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SystemInfoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CopyTextToClipboardToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.HideColumnToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.RemoveSiteToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.SaveProfileToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.BypassSiteToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.StartMonitorToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.StartMonitorToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.EndMonitorToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SitesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AddSiteToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.EditSiteToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.RemoveSiteToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SaveSitesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ImportSitesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PreferencesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.GlobalToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PasswordToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.UserIDToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PortToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AutoStartToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.DebugToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.SelectedRowTimeoutToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MakeSoundOnCallToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.IdleSiteTimeoutToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DefaultFontSizeToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.WindowOnTopToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.FadeWhenIdleToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MinimumFadeToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MaximumFadeToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.EnableSavingCallStatsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ExperimentalToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.StatisticsPollTimeoutToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ColumnVisibilityToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ColumnVisibilityToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.PacketLossToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.SaveToolStripMenuItem3 = New System.Windows.Forms.ToolStripMenuItem()
        Me.FormatToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SaveToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.CustomToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SaveToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.DefaultToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SaveToolStripMenuItem4 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.UnHideAllColumnsToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.HideAllColumnsToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.SaveToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.AllColumnsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.ShowVisibilityPatternToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.HelpToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.TSS_Site = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel1 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.TSS_ActiveCalls = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel2 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.tssFontSize = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel3 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel6 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.tss_fileName = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel4 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.tssl_Stuff = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ClockTimer = New System.Windows.Forms.Timer(Me.components)
        Me.Timer_XML = New System.Windows.Forms.Timer(Me.components)
        CType(Me.DGV, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.cms.SuspendLayout()
        Me.MenuStrip1.SuspendLayout()
        Me.StatusStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'oneSecondTimer
        '
        Me.oneSecondTimer.Interval = 1000
        '
        'DGV
        '
        Me.DGV.AllowUserToAddRows = False
        Me.DGV.AllowUserToDeleteRows = False
        Me.DGV.AllowUserToOrderColumns = True
        Me.DGV.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DGV.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.AllCells
        Me.DGV.AutoSizeRowsMode = System.Windows.Forms.DataGridViewAutoSizeRowsMode.AllCells
        Me.DGV.BackgroundColor = System.Drawing.Color.Gainsboro
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGV.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.DGV.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGV.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Count, Me.dgv_TimeStamp, Me.dgvIPAddress, Me.dgvSitePort, Me.dgvCS, Me.dgv_systemName, Me.dgv_near_mute, Me.dgv_Model, Me.dgv_SerialNumber, Me.dgv_SoftwareVersion, Me.dgv_build, Me.dgv_iph323enable, Me.dgv_e164ext, Me.dgv_h323name, Me.dgv_gatekeeperip, Me.dgv_sipenable, Me.dgv_SIPUserName, Me.dgv_sipaccountname, Me.dgv_sipregistrarserver, Me.dgv_sipproxyserver, Me.dgvStatus, Me.dgvFE, Me.dgv_far_mute, Me.dgvIO, Me.dgvStart, Me.dgvDuration, Me.dgvSpeed, Me.dgvQ931, Me.dgvCount, Me.dgv_TimeInLastCall, Me.dgv_totalTimeInCalls, Me.dgv_uptime, Me.dgv_Call_ID, Me.dgv_xrate, Me.dgv_pktloss, Me.dgv_ppktloss, Me.dgv_vp, Me.dgv_cp, Me.dgv_ap, Me.dgv_vf, Me.dgv_ar, Me.dgv_apl, Me.dgv_aj, Me.dgv_vr, Me.dgv_vru, Me.dgv_vfr, Me.dgv_vpl, Me.dgv_vj, Me.dgv_vfe, Me.dgv_cr, Me.dgv_cru, Me.dgv_cfr, Me.dgv_cpl, Me.dgv_ctf, Me.dgv_ctp, Me.dgv_dc, Me.dgv_zsid, Me.dgv_ccaps, Me.dgv_AutoAnswerP2P, Me.dgv_AutoAnswerMP, Me.dgv_Call})
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DGV.DefaultCellStyle = DataGridViewCellStyle2
        Me.DGV.Location = New System.Drawing.Point(10, 26)
        Me.DGV.MultiSelect = False
        Me.DGV.Name = "DGV"
        Me.DGV.ReadOnly = True
        Me.DGV.RowHeadersWidth = 20
        Me.DGV.RowTemplate.ReadOnly = True
        Me.DGV.RowTemplate.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGV.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DGV.ShowEditingIcon = False
        Me.DGV.ShowRowErrors = False
        Me.DGV.Size = New System.Drawing.Size(985, 189)
        Me.DGV.TabIndex = 6
        '
        'Count
        '
        Me.Count.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.Count.DefaultCellStyle = DataGridViewCellStyle3
        Me.Count.HeaderText = "Count"
        Me.Count.Name = "Count"
        Me.Count.ReadOnly = True
        Me.Count.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Count.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Count.Visible = False
        '
        'dgv_TimeStamp
        '
        Me.dgv_TimeStamp.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.dgv_TimeStamp.HeaderText = "Time Stamp"
        Me.dgv_TimeStamp.Name = "dgv_TimeStamp"
        Me.dgv_TimeStamp.ReadOnly = True
        Me.dgv_TimeStamp.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.dgv_TimeStamp.Width = 62
        '
        'dgvIPAddress
        '
        Me.dgvIPAddress.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.dgvIPAddress.DefaultCellStyle = DataGridViewCellStyle4
        Me.dgvIPAddress.HeaderText = "IP Address"
        Me.dgvIPAddress.Name = "dgvIPAddress"
        Me.dgvIPAddress.ReadOnly = True
        Me.dgvIPAddress.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.dgvIPAddress.Width = 58
        '
        'dgvSitePort
        '
        Me.dgvSitePort.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.dgvSitePort.DefaultCellStyle = DataGridViewCellStyle5
        Me.dgvSitePort.HeaderText = "Site Port"
        Me.dgvSitePort.Name = "dgvSitePort"
        Me.dgvSitePort.ReadOnly = True
        Me.dgvSitePort.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.dgvSitePort.Width = 48
        '
        'dgvCS
        '
        Me.dgvCS.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.dgvCS.DefaultCellStyle = DataGridViewCellStyle6
        Me.dgvCS.HeaderText = "Control Status"
        Me.dgvCS.Name = "dgvCS"
        Me.dgvCS.ReadOnly = True
        Me.dgvCS.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.dgvCS.ToolTipText = "KA:RX = Keep Alive Recieved"
        Me.dgvCS.Width = 71
        '
        'dgv_systemName
        '
        Me.dgv_systemName.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.dgv_systemName.DefaultCellStyle = DataGridViewCellStyle7
        Me.dgv_systemName.HeaderText = "System Name"
        Me.dgv_systemName.Name = "dgv_systemName"
        Me.dgv_systemName.ReadOnly = True
        Me.dgv_systemName.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.dgv_systemName.Width = 70
        '
        'dgv_near_mute
        '
        Me.dgv_near_mute.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.dgv_near_mute.DefaultCellStyle = DataGridViewCellStyle8
        Me.dgv_near_mute.HeaderText = "Near Mute Status"
        Me.dgv_near_mute.Name = "dgv_near_mute"
        Me.dgv_near_mute.ReadOnly = True
        Me.dgv_near_mute.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.dgv_near_mute.Width = 86
        '
        'dgv_Model
        '
        Me.dgv_Model.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.dgv_Model.DefaultCellStyle = DataGridViewCellStyle9
        Me.dgv_Model.HeaderText = "Model"
        Me.dgv_Model.Name = "dgv_Model"
        Me.dgv_Model.ReadOnly = True
        Me.dgv_Model.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.dgv_Model.Width = 42
        '
        'dgv_SerialNumber
        '
        Me.dgv_SerialNumber.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        DataGridViewCellStyle10.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.dgv_SerialNumber.DefaultCellStyle = DataGridViewCellStyle10
        Me.dgv_SerialNumber.HeaderText = "Serial Number"
        Me.dgv_SerialNumber.Name = "dgv_SerialNumber"
        Me.dgv_SerialNumber.ReadOnly = True
        Me.dgv_SerialNumber.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.dgv_SerialNumber.Width = 71
        '
        'dgv_SoftwareVersion
        '
        Me.dgv_SoftwareVersion.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        DataGridViewCellStyle11.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.dgv_SoftwareVersion.DefaultCellStyle = DataGridViewCellStyle11
        Me.dgv_SoftwareVersion.HeaderText = "Software Version"
        Me.dgv_SoftwareVersion.Name = "dgv_SoftwareVersion"
        Me.dgv_SoftwareVersion.ReadOnly = True
        Me.dgv_SoftwareVersion.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.dgv_SoftwareVersion.Width = 84
        '
        'dgv_build
        '
        Me.dgv_build.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        DataGridViewCellStyle12.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.dgv_build.DefaultCellStyle = DataGridViewCellStyle12
        Me.dgv_build.HeaderText = "Software Build"
        Me.dgv_build.Name = "dgv_build"
        Me.dgv_build.ReadOnly = True
        Me.dgv_build.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.dgv_build.Width = 73
        '
        'dgv_iph323enable
        '
        Me.dgv_iph323enable.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.dgv_iph323enable.HeaderText = "H.323 Enabled"
        Me.dgv_iph323enable.Name = "dgv_iph323enable"
        Me.dgv_iph323enable.ReadOnly = True
        Me.dgv_iph323enable.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.dgv_iph323enable.Width = 76
        '
        'dgv_e164ext
        '
        Me.dgv_e164ext.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        DataGridViewCellStyle13.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.dgv_e164ext.DefaultCellStyle = DataGridViewCellStyle13
        Me.dgv_e164ext.HeaderText = "E.164"
        Me.dgv_e164ext.Name = "dgv_e164ext"
        Me.dgv_e164ext.ReadOnly = True
        Me.dgv_e164ext.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.dgv_e164ext.Width = 41
        '
        'dgv_h323name
        '
        Me.dgv_h323name.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        DataGridViewCellStyle14.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.dgv_h323name.DefaultCellStyle = DataGridViewCellStyle14
        Me.dgv_h323name.HeaderText = "H323 ID"
        Me.dgv_h323name.Name = "dgv_h323name"
        Me.dgv_h323name.ReadOnly = True
        Me.dgv_h323name.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.dgv_h323name.Width = 48
        '
        'dgv_gatekeeperip
        '
        Me.dgv_gatekeeperip.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.dgv_gatekeeperip.HeaderText = "GateKeeper IP"
        Me.dgv_gatekeeperip.Name = "dgv_gatekeeperip"
        Me.dgv_gatekeeperip.ReadOnly = True
        Me.dgv_gatekeeperip.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.dgv_gatekeeperip.Width = 75
        '
        'dgv_sipenable
        '
        Me.dgv_sipenable.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.dgv_sipenable.HeaderText = "SIP Enabled"
        Me.dgv_sipenable.Name = "dgv_sipenable"
        Me.dgv_sipenable.ReadOnly = True
        Me.dgv_sipenable.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.dgv_sipenable.Width = 65
        '
        'dgv_SIPUserName
        '
        Me.dgv_SIPUserName.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        DataGridViewCellStyle15.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.dgv_SIPUserName.DefaultCellStyle = DataGridViewCellStyle15
        Me.dgv_SIPUserName.HeaderText = "SIP User Name"
        Me.dgv_SIPUserName.Name = "dgv_SIPUserName"
        Me.dgv_SIPUserName.ReadOnly = True
        Me.dgv_SIPUserName.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.dgv_SIPUserName.Width = 77
        '
        'dgv_sipaccountname
        '
        Me.dgv_sipaccountname.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.dgv_sipaccountname.HeaderText = "SIP Account Name"
        Me.dgv_sipaccountname.Name = "dgv_sipaccountname"
        Me.dgv_sipaccountname.ReadOnly = True
        Me.dgv_sipaccountname.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.dgv_sipaccountname.Width = 94
        '
        'dgv_sipregistrarserver
        '
        Me.dgv_sipregistrarserver.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.dgv_sipregistrarserver.HeaderText = "SIP Registrar Server"
        Me.dgv_sipregistrarserver.Name = "dgv_sipregistrarserver"
        Me.dgv_sipregistrarserver.ReadOnly = True
        Me.dgv_sipregistrarserver.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.dgv_sipregistrarserver.Width = 98
        '
        'dgv_sipproxyserver
        '
        Me.dgv_sipproxyserver.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.dgv_sipproxyserver.HeaderText = "SIP Proxy Server"
        Me.dgv_sipproxyserver.Name = "dgv_sipproxyserver"
        Me.dgv_sipproxyserver.ReadOnly = True
        Me.dgv_sipproxyserver.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.dgv_sipproxyserver.Width = 84
        '
        'dgvStatus
        '
        Me.dgvStatus.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        DataGridViewCellStyle16.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.dgvStatus.DefaultCellStyle = DataGridViewCellStyle16
        Me.dgvStatus.HeaderText = "Call Status"
        Me.dgvStatus.Name = "dgvStatus"
        Me.dgvStatus.ReadOnly = True
        Me.dgvStatus.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.dgvStatus.Width = 57
        '
        'dgvFE
        '
        Me.dgvFE.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        DataGridViewCellStyle17.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.dgvFE.DefaultCellStyle = DataGridViewCellStyle17
        Me.dgvFE.HeaderText = "Far End"
        Me.dgvFE.Name = "dgvFE"
        Me.dgvFE.ReadOnly = True
        Me.dgvFE.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.dgvFE.Width = 45
        '
        'dgv_far_mute
        '
        Me.dgv_far_mute.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        DataGridViewCellStyle18.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.dgv_far_mute.DefaultCellStyle = DataGridViewCellStyle18
        Me.dgv_far_mute.HeaderText = "Far Mute Status"
        Me.dgv_far_mute.Name = "dgv_far_mute"
        Me.dgv_far_mute.ReadOnly = True
        Me.dgv_far_mute.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.dgv_far_mute.Width = 79
        '
        'dgvIO
        '
        Me.dgvIO.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        DataGridViewCellStyle19.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.dgvIO.DefaultCellStyle = DataGridViewCellStyle19
        Me.dgvIO.HeaderText = "Direction"
        Me.dgvIO.Name = "dgvIO"
        Me.dgvIO.ReadOnly = True
        Me.dgvIO.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.dgvIO.Width = 55
        '
        'dgvStart
        '
        Me.dgvStart.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        DataGridViewCellStyle20.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.dgvStart.DefaultCellStyle = DataGridViewCellStyle20
        Me.dgvStart.HeaderText = "Start Time"
        Me.dgvStart.Name = "dgvStart"
        Me.dgvStart.ReadOnly = True
        Me.dgvStart.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.dgvStart.Width = 55
        '
        'dgvDuration
        '
        Me.dgvDuration.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        DataGridViewCellStyle21.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.dgvDuration.DefaultCellStyle = DataGridViewCellStyle21
        Me.dgvDuration.HeaderText = "Duration"
        Me.dgvDuration.Name = "dgvDuration"
        Me.dgvDuration.ReadOnly = True
        Me.dgvDuration.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.dgvDuration.Width = 53
        '
        'dgvSpeed
        '
        Me.dgvSpeed.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        DataGridViewCellStyle22.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.dgvSpeed.DefaultCellStyle = DataGridViewCellStyle22
        Me.dgvSpeed.HeaderText = "Speed"
        Me.dgvSpeed.Name = "dgvSpeed"
        Me.dgvSpeed.ReadOnly = True
        Me.dgvSpeed.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.dgvSpeed.Width = 44
        '
        'dgvQ931
        '
        Me.dgvQ931.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        DataGridViewCellStyle23.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.dgvQ931.DefaultCellStyle = DataGridViewCellStyle23
        Me.dgvQ931.HeaderText = "Q.931"
        Me.dgvQ931.Name = "dgvQ931"
        Me.dgvQ931.ReadOnly = True
        Me.dgvQ931.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.dgvQ931.Width = 42
        '
        'dgvCount
        '
        Me.dgvCount.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        DataGridViewCellStyle24.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.dgvCount.DefaultCellStyle = DataGridViewCellStyle24
        Me.dgvCount.HeaderText = "# Calls"
        Me.dgvCount.Name = "dgvCount"
        Me.dgvCount.ReadOnly = True
        Me.dgvCount.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.dgvCount.Width = 41
        '
        'dgv_TimeInLastCall
        '
        Me.dgv_TimeInLastCall.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.dgv_TimeInLastCall.HeaderText = "Time in Last Call"
        Me.dgv_TimeInLastCall.Name = "dgv_TimeInLastCall"
        Me.dgv_TimeInLastCall.ReadOnly = True
        Me.dgv_TimeInLastCall.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.dgv_TimeInLastCall.Width = 66
        '
        'dgv_totalTimeInCalls
        '
        Me.dgv_totalTimeInCalls.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.dgv_totalTimeInCalls.HeaderText = "Total Time in Calls"
        Me.dgv_totalTimeInCalls.Name = "dgv_totalTimeInCalls"
        Me.dgv_totalTimeInCalls.ReadOnly = True
        Me.dgv_totalTimeInCalls.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.dgv_totalTimeInCalls.Width = 69
        '
        'dgv_uptime
        '
        Me.dgv_uptime.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.dgv_uptime.HeaderText = "Codec Up Time"
        Me.dgv_uptime.Name = "dgv_uptime"
        Me.dgv_uptime.ReadOnly = True
        Me.dgv_uptime.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.dgv_uptime.ToolTipText = "Only available on Group Series"
        Me.dgv_uptime.Width = 58
        '
        'dgv_Call_ID
        '
        Me.dgv_Call_ID.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.dgv_Call_ID.HeaderText = "Call ID"
        Me.dgv_Call_ID.Name = "dgv_Call_ID"
        Me.dgv_Call_ID.ReadOnly = True
        Me.dgv_Call_ID.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.dgv_Call_ID.Width = 30
        '
        'dgv_xrate
        '
        Me.dgv_xrate.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        DataGridViewCellStyle25.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.dgv_xrate.DefaultCellStyle = DataGridViewCellStyle25
        Me.dgv_xrate.HeaderText = "Call Rate Tx/Rx"
        Me.dgv_xrate.Name = "dgv_xrate"
        Me.dgv_xrate.ReadOnly = True
        Me.dgv_xrate.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.dgv_xrate.Width = 80
        '
        'dgv_pktloss
        '
        Me.dgv_pktloss.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        DataGridViewCellStyle26.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.dgv_pktloss.DefaultCellStyle = DataGridViewCellStyle26
        Me.dgv_pktloss.HeaderText = "Packet Loss"
        Me.dgv_pktloss.Name = "dgv_pktloss"
        Me.dgv_pktloss.ReadOnly = True
        Me.dgv_pktloss.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.dgv_pktloss.Width = 65
        '
        'dgv_ppktloss
        '
        Me.dgv_ppktloss.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        DataGridViewCellStyle27.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.dgv_ppktloss.DefaultCellStyle = DataGridViewCellStyle27
        Me.dgv_ppktloss.HeaderText = "% Packet Loss"
        Me.dgv_ppktloss.Name = "dgv_ppktloss"
        Me.dgv_ppktloss.ReadOnly = True
        Me.dgv_ppktloss.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.dgv_ppktloss.Width = 75
        '
        'dgv_vp
        '
        Me.dgv_vp.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        DataGridViewCellStyle28.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.dgv_vp.DefaultCellStyle = DataGridViewCellStyle28
        Me.dgv_vp.HeaderText = "Video Protocol Tx/Rx"
        Me.dgv_vp.Name = "dgv_vp"
        Me.dgv_vp.ReadOnly = True
        Me.dgv_vp.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.dgv_vp.Width = 104
        '
        'dgv_cp
        '
        Me.dgv_cp.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        DataGridViewCellStyle29.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.dgv_cp.DefaultCellStyle = DataGridViewCellStyle29
        Me.dgv_cp.HeaderText = "Comm Protocol Tx/Rx"
        Me.dgv_cp.Name = "dgv_cp"
        Me.dgv_cp.ReadOnly = True
        Me.dgv_cp.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.dgv_cp.Width = 105
        '
        'dgv_ap
        '
        Me.dgv_ap.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        DataGridViewCellStyle30.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.dgv_ap.DefaultCellStyle = DataGridViewCellStyle30
        Me.dgv_ap.HeaderText = "Audio Protocol Tx/Rx"
        Me.dgv_ap.Name = "dgv_ap"
        Me.dgv_ap.ReadOnly = True
        Me.dgv_ap.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.dgv_ap.Width = 104
        '
        'dgv_vf
        '
        Me.dgv_vf.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        DataGridViewCellStyle31.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.dgv_vf.DefaultCellStyle = DataGridViewCellStyle31
        Me.dgv_vf.HeaderText = "Video Format Tx/Rx"
        Me.dgv_vf.Name = "dgv_vf"
        Me.dgv_vf.ReadOnly = True
        Me.dgv_vf.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.dgv_vf.Width = 97
        '
        'dgv_ar
        '
        Me.dgv_ar.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        DataGridViewCellStyle32.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.dgv_ar.DefaultCellStyle = DataGridViewCellStyle32
        Me.dgv_ar.HeaderText = "Audio Rate Tx/Rx"
        Me.dgv_ar.Name = "dgv_ar"
        Me.dgv_ar.ReadOnly = True
        Me.dgv_ar.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.dgv_ar.Width = 89
        '
        'dgv_apl
        '
        Me.dgv_apl.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        DataGridViewCellStyle33.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.dgv_apl.DefaultCellStyle = DataGridViewCellStyle33
        Me.dgv_apl.HeaderText = "Audio Packet Loss Tx/Rx"
        Me.dgv_apl.Name = "dgv_apl"
        Me.dgv_apl.ReadOnly = True
        Me.dgv_apl.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.dgv_apl.Width = 95
        '
        'dgv_aj
        '
        Me.dgv_aj.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        DataGridViewCellStyle34.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.dgv_aj.DefaultCellStyle = DataGridViewCellStyle34
        Me.dgv_aj.HeaderText = "Audio Jitter Tx/Rx"
        Me.dgv_aj.Name = "dgv_aj"
        Me.dgv_aj.ReadOnly = True
        Me.dgv_aj.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.dgv_aj.Width = 88
        '
        'dgv_vr
        '
        Me.dgv_vr.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        DataGridViewCellStyle35.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.dgv_vr.DefaultCellStyle = DataGridViewCellStyle35
        Me.dgv_vr.HeaderText = "Video Rate Tx/Rx"
        Me.dgv_vr.Name = "dgv_vr"
        Me.dgv_vr.ReadOnly = True
        Me.dgv_vr.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.dgv_vr.Width = 89
        '
        'dgv_vru
        '
        Me.dgv_vru.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        DataGridViewCellStyle36.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.dgv_vru.DefaultCellStyle = DataGridViewCellStyle36
        Me.dgv_vru.HeaderText = "Video Rate Used Tx/Rx"
        Me.dgv_vru.Name = "dgv_vru"
        Me.dgv_vru.ReadOnly = True
        Me.dgv_vru.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.dgv_vru.Width = 87
        '
        'dgv_vfr
        '
        Me.dgv_vfr.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        DataGridViewCellStyle37.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.dgv_vfr.DefaultCellStyle = DataGridViewCellStyle37
        Me.dgv_vfr.HeaderText = "Video Frame Rate Tx/Rx"
        Me.dgv_vfr.Name = "dgv_vfr"
        Me.dgv_vfr.ReadOnly = True
        Me.dgv_vfr.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.dgv_vfr.Width = 91
        '
        'dgv_vpl
        '
        Me.dgv_vpl.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        DataGridViewCellStyle38.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.dgv_vpl.DefaultCellStyle = DataGridViewCellStyle38
        Me.dgv_vpl.HeaderText = "Video Packet Loss Tx/Rx"
        Me.dgv_vpl.Name = "dgv_vpl"
        Me.dgv_vpl.ReadOnly = True
        Me.dgv_vpl.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.dgv_vpl.Width = 95
        '
        'dgv_vj
        '
        Me.dgv_vj.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        DataGridViewCellStyle39.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.dgv_vj.DefaultCellStyle = DataGridViewCellStyle39
        Me.dgv_vj.HeaderText = "Video Jitter Tx/Rx"
        Me.dgv_vj.Name = "dgv_vj"
        Me.dgv_vj.ReadOnly = True
        Me.dgv_vj.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.dgv_vj.Width = 88
        '
        'dgv_vfe
        '
        Me.dgv_vfe.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        DataGridViewCellStyle40.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.dgv_vfe.DefaultCellStyle = DataGridViewCellStyle40
        Me.dgv_vfe.HeaderText = "Video FEC Errors"
        Me.dgv_vfe.Name = "dgv_vfe"
        Me.dgv_vfe.ReadOnly = True
        Me.dgv_vfe.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.dgv_vfe.Width = 84
        '
        'dgv_cr
        '
        Me.dgv_cr.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        DataGridViewCellStyle41.NullValue = "0K/0K"
        Me.dgv_cr.DefaultCellStyle = DataGridViewCellStyle41
        Me.dgv_cr.HeaderText = "Content Rate Tx/Rx"
        Me.dgv_cr.Name = "dgv_cr"
        Me.dgv_cr.ReadOnly = True
        Me.dgv_cr.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.dgv_cr.ToolTipText = "Only available on Group Series"
        Me.dgv_cr.Width = 71
        '
        'dgv_cru
        '
        Me.dgv_cru.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.dgv_cru.HeaderText = "Content Rate Used Tx/Rx"
        Me.dgv_cru.Name = "dgv_cru"
        Me.dgv_cru.ReadOnly = True
        Me.dgv_cru.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.dgv_cru.ToolTipText = "Only available on Group Series"
        Me.dgv_cru.Width = 96
        '
        'dgv_cfr
        '
        Me.dgv_cfr.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.dgv_cfr.HeaderText = "Content Frame Rate Tx/Rx"
        Me.dgv_cfr.Name = "dgv_cfr"
        Me.dgv_cfr.ReadOnly = True
        Me.dgv_cfr.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.dgv_cfr.ToolTipText = "Only available on Group Series"
        '
        'dgv_cpl
        '
        Me.dgv_cpl.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.dgv_cpl.HeaderText = "Content Packet Loss Tx/Rx"
        Me.dgv_cpl.Name = "dgv_cpl"
        Me.dgv_cpl.ReadOnly = True
        Me.dgv_cpl.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.dgv_cpl.ToolTipText = "Only available on Group Series"
        Me.dgv_cpl.Width = 104
        '
        'dgv_ctf
        '
        Me.dgv_ctf.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.dgv_ctf.HeaderText = "Content Format Tx/Rx"
        Me.dgv_ctf.Name = "dgv_ctf"
        Me.dgv_ctf.ReadOnly = True
        Me.dgv_ctf.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.dgv_ctf.ToolTipText = "Only available on Group Series"
        Me.dgv_ctf.Width = 79
        '
        'dgv_ctp
        '
        Me.dgv_ctp.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.dgv_ctp.HeaderText = "Content Protocol Tx/Rx"
        Me.dgv_ctp.Name = "dgv_ctp"
        Me.dgv_ctp.ReadOnly = True
        Me.dgv_ctp.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.dgv_ctp.ToolTipText = "Only available on Group Series"
        Me.dgv_ctp.Width = 86
        '
        'dgv_dc
        '
        Me.dgv_dc.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        DataGridViewCellStyle42.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.dgv_dc.DefaultCellStyle = DataGridViewCellStyle42
        Me.dgv_dc.HeaderText = "Encryption"
        Me.dgv_dc.Name = "dgv_dc"
        Me.dgv_dc.ReadOnly = True
        Me.dgv_dc.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.dgv_dc.Width = 63
        '
        'dgv_zsid
        '
        Me.dgv_zsid.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        DataGridViewCellStyle43.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.dgv_zsid.DefaultCellStyle = DataGridViewCellStyle43
        Me.dgv_zsid.HeaderText = "Remote System ID"
        Me.dgv_zsid.Name = "dgv_zsid"
        Me.dgv_zsid.ReadOnly = True
        Me.dgv_zsid.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.dgv_zsid.Width = 81
        '
        'dgv_ccaps
        '
        Me.dgv_ccaps.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        DataGridViewCellStyle44.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.dgv_ccaps.DefaultCellStyle = DataGridViewCellStyle44
        Me.dgv_ccaps.HeaderText = "Caps"
        Me.dgv_ccaps.Name = "dgv_ccaps"
        Me.dgv_ccaps.ReadOnly = True
        Me.dgv_ccaps.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.dgv_ccaps.Width = 37
        '
        'dgv_AutoAnswerP2P
        '
        Me.dgv_AutoAnswerP2P.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        DataGridViewCellStyle45.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle45.NullValue = "False"
        Me.dgv_AutoAnswerP2P.DefaultCellStyle = DataGridViewCellStyle45
        Me.dgv_AutoAnswerP2P.HeaderText = "Auto Answer P2P"
        Me.dgv_AutoAnswerP2P.Name = "dgv_AutoAnswerP2P"
        Me.dgv_AutoAnswerP2P.ReadOnly = True
        Me.dgv_AutoAnswerP2P.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgv_AutoAnswerP2P.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.dgv_AutoAnswerP2P.ToolTipText = "Auto Answer Point to Point calls if set to True."
        Me.dgv_AutoAnswerP2P.Width = 86
        '
        'dgv_AutoAnswerMP
        '
        Me.dgv_AutoAnswerMP.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        DataGridViewCellStyle46.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle46.NullValue = "False"
        Me.dgv_AutoAnswerMP.DefaultCellStyle = DataGridViewCellStyle46
        Me.dgv_AutoAnswerMP.HeaderText = "Auto Answer MP"
        Me.dgv_AutoAnswerMP.Name = "dgv_AutoAnswerMP"
        Me.dgv_AutoAnswerMP.ReadOnly = True
        Me.dgv_AutoAnswerMP.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgv_AutoAnswerMP.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.dgv_AutoAnswerMP.ToolTipText = "Auto Answer MP calls if set to True."
        Me.dgv_AutoAnswerMP.Width = 68
        '
        'dgv_Call
        '
        Me.dgv_Call.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.dgv_Call.HeaderText = "Call"
        Me.dgv_Call.Name = "dgv_Call"
        Me.dgv_Call.ReadOnly = True
        Me.dgv_Call.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.dgv_Call.Visible = False
        '
        'lblClock
        '
        Me.lblClock.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblClock.AutoSize = True
        Me.lblClock.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.lblClock.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblClock.Location = New System.Drawing.Point(812, 3)
        Me.lblClock.Name = "lblClock"
        Me.lblClock.Size = New System.Drawing.Size(43, 20)
        Me.lblClock.TabIndex = 7
        Me.lblClock.Text = "Time"
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.FileName = "OpenFileDialog1"
        '
        'cms
        '
        Me.cms.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.cms.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.BrowserToolStripMenuItem, Me.SystemInfoToolStripMenuItem, Me.CopyTextToClipboardToolStripMenuItem, Me.HideColumnToolStripMenuItem, Me.RemoveSiteToolStripMenuItem1, Me.SaveProfileToolStripMenuItem, Me.BypassSiteToolStripMenuItem})
        Me.cms.Name = "cms"
        Me.cms.Size = New System.Drawing.Size(192, 158)
        '
        'BrowserToolStripMenuItem
        '
        Me.BrowserToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.BrowserOnlyToolStripMenuItem, Me.TouchifAvailableToolStripMenuItem})
        Me.BrowserToolStripMenuItem.Name = "BrowserToolStripMenuItem"
        Me.BrowserToolStripMenuItem.Size = New System.Drawing.Size(191, 22)
        Me.BrowserToolStripMenuItem.Text = "Browser"
        '
        'BrowserOnlyToolStripMenuItem
        '
        Me.BrowserOnlyToolStripMenuItem.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.BrowserOnlyToolStripMenuItem.Name = "BrowserOnlyToolStripMenuItem"
        Me.BrowserOnlyToolStripMenuItem.Size = New System.Drawing.Size(202, 22)
        Me.BrowserOnlyToolStripMenuItem.Text = "Browser Only"
        '
        'TouchifAvailableToolStripMenuItem
        '
        Me.TouchifAvailableToolStripMenuItem.Name = "TouchifAvailableToolStripMenuItem"
        Me.TouchifAvailableToolStripMenuItem.Size = New System.Drawing.Size(202, 22)
        Me.TouchifAvailableToolStripMenuItem.Text = "Web Touch (if available)"
        '
        'SystemInfoToolStripMenuItem
        '
        Me.SystemInfoToolStripMenuItem.Name = "SystemInfoToolStripMenuItem"
        Me.SystemInfoToolStripMenuItem.Size = New System.Drawing.Size(191, 22)
        Me.SystemInfoToolStripMenuItem.Text = "System Info"
        '
        'CopyTextToClipboardToolStripMenuItem
        '
        Me.CopyTextToClipboardToolStripMenuItem.Name = "CopyTextToClipboardToolStripMenuItem"
        Me.CopyTextToClipboardToolStripMenuItem.Size = New System.Drawing.Size(191, 22)
        Me.CopyTextToClipboardToolStripMenuItem.Text = "Copy text to clipboard"
        '
        'HideColumnToolStripMenuItem
        '
        Me.HideColumnToolStripMenuItem.Name = "HideColumnToolStripMenuItem"
        Me.HideColumnToolStripMenuItem.Size = New System.Drawing.Size(191, 22)
        Me.HideColumnToolStripMenuItem.Text = "Hide Column"
        '
        'RemoveSiteToolStripMenuItem1
        '
        Me.RemoveSiteToolStripMenuItem1.Name = "RemoveSiteToolStripMenuItem1"
        Me.RemoveSiteToolStripMenuItem1.Size = New System.Drawing.Size(191, 22)
        Me.RemoveSiteToolStripMenuItem1.Text = "Remove Site"
        '
        'SaveProfileToolStripMenuItem
        '
        Me.SaveProfileToolStripMenuItem.Name = "SaveProfileToolStripMenuItem"
        Me.SaveProfileToolStripMenuItem.Size = New System.Drawing.Size(191, 22)
        Me.SaveProfileToolStripMenuItem.Text = "Save Profile"
        '
        'BypassSiteToolStripMenuItem
        '
        Me.BypassSiteToolStripMenuItem.Name = "BypassSiteToolStripMenuItem"
        Me.BypassSiteToolStripMenuItem.Size = New System.Drawing.Size(191, 22)
        Me.BypassSiteToolStripMenuItem.Text = "Bypass Site"
        Me.BypassSiteToolStripMenuItem.ToolTipText = "Use this to temporarily stop sampling a site (it might be offline or something)."
        '
        'MenuStrip1
        '
        Me.MenuStrip1.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.StartMonitorToolStripMenuItem, Me.SitesToolStripMenuItem, Me.PreferencesToolStripMenuItem, Me.ColumnVisibilityToolStripMenuItem, Me.HelpToolStripMenuItem})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Padding = New System.Windows.Forms.Padding(4, 2, 0, 2)
        Me.MenuStrip1.Size = New System.Drawing.Size(1004, 24)
        Me.MenuStrip1.TabIndex = 9
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'StartMonitorToolStripMenuItem
        '
        Me.StartMonitorToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.StartMonitorToolStripMenuItem1, Me.EndMonitorToolStripMenuItem})
        Me.StartMonitorToolStripMenuItem.Name = "StartMonitorToolStripMenuItem"
        Me.StartMonitorToolStripMenuItem.Size = New System.Drawing.Size(62, 20)
        Me.StartMonitorToolStripMenuItem.Text = "Monitor"
        '
        'StartMonitorToolStripMenuItem1
        '
        Me.StartMonitorToolStripMenuItem1.Name = "StartMonitorToolStripMenuItem1"
        Me.StartMonitorToolStripMenuItem1.Size = New System.Drawing.Size(98, 22)
        Me.StartMonitorToolStripMenuItem1.Text = "Start"
        Me.StartMonitorToolStripMenuItem1.ToolTipText = "Start monitoring all sites."
        '
        'EndMonitorToolStripMenuItem
        '
        Me.EndMonitorToolStripMenuItem.Name = "EndMonitorToolStripMenuItem"
        Me.EndMonitorToolStripMenuItem.Size = New System.Drawing.Size(98, 22)
        Me.EndMonitorToolStripMenuItem.Text = "Exit"
        Me.EndMonitorToolStripMenuItem.ToolTipText = "End all monitoring and terminate."
        '
        'SitesToolStripMenuItem
        '
        Me.SitesToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AddSiteToolStripMenuItem, Me.EditSiteToolStripMenuItem, Me.RemoveSiteToolStripMenuItem, Me.SaveSitesToolStripMenuItem, Me.ImportSitesToolStripMenuItem})
        Me.SitesToolStripMenuItem.Name = "SitesToolStripMenuItem"
        Me.SitesToolStripMenuItem.Size = New System.Drawing.Size(43, 20)
        Me.SitesToolStripMenuItem.Text = "Sites"
        '
        'AddSiteToolStripMenuItem
        '
        Me.AddSiteToolStripMenuItem.Name = "AddSiteToolStripMenuItem"
        Me.AddSiteToolStripMenuItem.Size = New System.Drawing.Size(139, 22)
        Me.AddSiteToolStripMenuItem.Text = "Add Site"
        Me.AddSiteToolStripMenuItem.ToolTipText = "Add a new site for monitoring."
        '
        'EditSiteToolStripMenuItem
        '
        Me.EditSiteToolStripMenuItem.Enabled = False
        Me.EditSiteToolStripMenuItem.Name = "EditSiteToolStripMenuItem"
        Me.EditSiteToolStripMenuItem.Size = New System.Drawing.Size(139, 22)
        Me.EditSiteToolStripMenuItem.Text = "Edit Site"
        Me.EditSiteToolStripMenuItem.ToolTipText = "Edit site for monitoring."
        '
        'RemoveSiteToolStripMenuItem
        '
        Me.RemoveSiteToolStripMenuItem.Enabled = False
        Me.RemoveSiteToolStripMenuItem.Name = "RemoveSiteToolStripMenuItem"
        Me.RemoveSiteToolStripMenuItem.Size = New System.Drawing.Size(139, 22)
        Me.RemoveSiteToolStripMenuItem.Text = "Remove Site"
        Me.RemoveSiteToolStripMenuItem.ToolTipText = "Remove site from monitoring."
        '
        'SaveSitesToolStripMenuItem
        '
        Me.SaveSitesToolStripMenuItem.Enabled = False
        Me.SaveSitesToolStripMenuItem.Name = "SaveSitesToolStripMenuItem"
        Me.SaveSitesToolStripMenuItem.Size = New System.Drawing.Size(139, 22)
        Me.SaveSitesToolStripMenuItem.Text = "Save Sites"
        Me.SaveSitesToolStripMenuItem.ToolTipText = "Save all sites for monitoring."
        '
        'ImportSitesToolStripMenuItem
        '
        Me.ImportSitesToolStripMenuItem.Name = "ImportSitesToolStripMenuItem"
        Me.ImportSitesToolStripMenuItem.Size = New System.Drawing.Size(139, 22)
        Me.ImportSitesToolStripMenuItem.Text = "Import Sites"
        Me.ImportSitesToolStripMenuItem.ToolTipText = "Import a list of sites.  File format is .csv"
        '
        'PreferencesToolStripMenuItem
        '
        Me.PreferencesToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.GlobalToolStripMenuItem, Me.AutoStartToolStripMenuItem, Me.ToolStripSeparator4, Me.DebugToolStripMenuItem, Me.ToolStripSeparator5, Me.SelectedRowTimeoutToolStripMenuItem, Me.MakeSoundOnCallToolStripMenuItem, Me.IdleSiteTimeoutToolStripMenuItem, Me.DefaultFontSizeToolStripMenuItem, Me.WindowOnTopToolStripMenuItem, Me.FadeWhenIdleToolStripMenuItem, Me.EnableSavingCallStatsToolStripMenuItem, Me.ExperimentalToolStripMenuItem, Me.StatisticsPollTimeoutToolStripMenuItem})
        Me.PreferencesToolStripMenuItem.Name = "PreferencesToolStripMenuItem"
        Me.PreferencesToolStripMenuItem.Size = New System.Drawing.Size(80, 20)
        Me.PreferencesToolStripMenuItem.Text = "Preferences"
        '
        'GlobalToolStripMenuItem
        '
        Me.GlobalToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.PasswordToolStripMenuItem, Me.UserIDToolStripMenuItem, Me.PortToolStripMenuItem})
        Me.GlobalToolStripMenuItem.Name = "GlobalToolStripMenuItem"
        Me.GlobalToolStripMenuItem.Size = New System.Drawing.Size(194, 22)
        Me.GlobalToolStripMenuItem.Text = "Global"
        '
        'PasswordToolStripMenuItem
        '
        Me.PasswordToolStripMenuItem.Name = "PasswordToolStripMenuItem"
        Me.PasswordToolStripMenuItem.Size = New System.Drawing.Size(124, 22)
        Me.PasswordToolStripMenuItem.Text = "Password"
        '
        'UserIDToolStripMenuItem
        '
        Me.UserIDToolStripMenuItem.Name = "UserIDToolStripMenuItem"
        Me.UserIDToolStripMenuItem.Size = New System.Drawing.Size(124, 22)
        Me.UserIDToolStripMenuItem.Text = "User ID"
        '
        'PortToolStripMenuItem
        '
        Me.PortToolStripMenuItem.Name = "PortToolStripMenuItem"
        Me.PortToolStripMenuItem.Size = New System.Drawing.Size(124, 22)
        Me.PortToolStripMenuItem.Text = "Port"
        '
        'AutoStartToolStripMenuItem
        '
        Me.AutoStartToolStripMenuItem.Enabled = False
        Me.AutoStartToolStripMenuItem.Name = "AutoStartToolStripMenuItem"
        Me.AutoStartToolStripMenuItem.Size = New System.Drawing.Size(194, 22)
        Me.AutoStartToolStripMenuItem.Text = "AutoStart Sites"
        Me.AutoStartToolStripMenuItem.ToolTipText = "VTC-Monitor2 must be save a site file before Autostart is enabled."
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(191, 6)
        Me.ToolStripSeparator4.Visible = False
        '
        'DebugToolStripMenuItem
        '
        Me.DebugToolStripMenuItem.Name = "DebugToolStripMenuItem"
        Me.DebugToolStripMenuItem.Size = New System.Drawing.Size(194, 22)
        Me.DebugToolStripMenuItem.Text = "Debug"
        Me.DebugToolStripMenuItem.Visible = False
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(191, 6)
        '
        'SelectedRowTimeoutToolStripMenuItem
        '
        Me.SelectedRowTimeoutToolStripMenuItem.Name = "SelectedRowTimeoutToolStripMenuItem"
        Me.SelectedRowTimeoutToolStripMenuItem.Size = New System.Drawing.Size(194, 22)
        Me.SelectedRowTimeoutToolStripMenuItem.Text = "Selected Row Timeout"
        Me.SelectedRowTimeoutToolStripMenuItem.ToolTipText = "Timeout for selected rows when idle."
        '
        'MakeSoundOnCallToolStripMenuItem
        '
        Me.MakeSoundOnCallToolStripMenuItem.Checked = True
        Me.MakeSoundOnCallToolStripMenuItem.CheckState = System.Windows.Forms.CheckState.Checked
        Me.MakeSoundOnCallToolStripMenuItem.Name = "MakeSoundOnCallToolStripMenuItem"
        Me.MakeSoundOnCallToolStripMenuItem.Size = New System.Drawing.Size(194, 22)
        Me.MakeSoundOnCallToolStripMenuItem.Text = "Make Sound on Call"
        Me.MakeSoundOnCallToolStripMenuItem.ToolTipText = "Beep when a call Connects or Ends."
        '
        'IdleSiteTimeoutToolStripMenuItem
        '
        Me.IdleSiteTimeoutToolStripMenuItem.Checked = True
        Me.IdleSiteTimeoutToolStripMenuItem.CheckState = System.Windows.Forms.CheckState.Checked
        Me.IdleSiteTimeoutToolStripMenuItem.Name = "IdleSiteTimeoutToolStripMenuItem"
        Me.IdleSiteTimeoutToolStripMenuItem.Size = New System.Drawing.Size(194, 22)
        Me.IdleSiteTimeoutToolStripMenuItem.Text = "Idle Site Timeout"
        '
        'DefaultFontSizeToolStripMenuItem
        '
        Me.DefaultFontSizeToolStripMenuItem.Name = "DefaultFontSizeToolStripMenuItem"
        Me.DefaultFontSizeToolStripMenuItem.Size = New System.Drawing.Size(194, 22)
        Me.DefaultFontSizeToolStripMenuItem.Text = "Default Font Size"
        Me.DefaultFontSizeToolStripMenuItem.ToolTipText = "Set default Font Size for Table"
        '
        'WindowOnTopToolStripMenuItem
        '
        Me.WindowOnTopToolStripMenuItem.Name = "WindowOnTopToolStripMenuItem"
        Me.WindowOnTopToolStripMenuItem.Size = New System.Drawing.Size(194, 22)
        Me.WindowOnTopToolStripMenuItem.Text = "Window on Top"
        Me.WindowOnTopToolStripMenuItem.ToolTipText = "VTC-Monitor will sit on top of other windows."
        '
        'FadeWhenIdleToolStripMenuItem
        '
        Me.FadeWhenIdleToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MinimumFadeToolStripMenuItem, Me.MaximumFadeToolStripMenuItem})
        Me.FadeWhenIdleToolStripMenuItem.Enabled = False
        Me.FadeWhenIdleToolStripMenuItem.Name = "FadeWhenIdleToolStripMenuItem"
        Me.FadeWhenIdleToolStripMenuItem.Size = New System.Drawing.Size(194, 22)
        Me.FadeWhenIdleToolStripMenuItem.Text = "Fade when Idle"
        Me.FadeWhenIdleToolStripMenuItem.ToolTipText = "Enable Application Fade when idle"
        Me.FadeWhenIdleToolStripMenuItem.Visible = False
        '
        'MinimumFadeToolStripMenuItem
        '
        Me.MinimumFadeToolStripMenuItem.Name = "MinimumFadeToolStripMenuItem"
        Me.MinimumFadeToolStripMenuItem.Size = New System.Drawing.Size(156, 22)
        Me.MinimumFadeToolStripMenuItem.Text = "Minimum Fade"
        Me.MinimumFadeToolStripMenuItem.ToolTipText = "Minimum Fade value (0 (transparent) to 100 (Opaque))"
        '
        'MaximumFadeToolStripMenuItem
        '
        Me.MaximumFadeToolStripMenuItem.Name = "MaximumFadeToolStripMenuItem"
        Me.MaximumFadeToolStripMenuItem.Size = New System.Drawing.Size(156, 22)
        Me.MaximumFadeToolStripMenuItem.Text = "Maximum Fade"
        Me.MaximumFadeToolStripMenuItem.ToolTipText = "Minimum Fade value (0 (transparent) to 100 (Opaque))"
        '
        'EnableSavingCallStatsToolStripMenuItem
        '
        Me.EnableSavingCallStatsToolStripMenuItem.Enabled = False
        Me.EnableSavingCallStatsToolStripMenuItem.Name = "EnableSavingCallStatsToolStripMenuItem"
        Me.EnableSavingCallStatsToolStripMenuItem.Size = New System.Drawing.Size(194, 22)
        Me.EnableSavingCallStatsToolStripMenuItem.Text = "Enable saving call stats"
        Me.EnableSavingCallStatsToolStripMenuItem.ToolTipText = "Allows the capture of the statistics for active calls.  Post Call Analysis (PCA) " &
    "is not yet available."
        '
        'ExperimentalToolStripMenuItem
        '
        Me.ExperimentalToolStripMenuItem.Name = "ExperimentalToolStripMenuItem"
        Me.ExperimentalToolStripMenuItem.Size = New System.Drawing.Size(194, 22)
        Me.ExperimentalToolStripMenuItem.Text = "Experimental"
        Me.ExperimentalToolStripMenuItem.ToolTipText = "Super secret- double probation stuff you don't want to know about."
        '
        'StatisticsPollTimeoutToolStripMenuItem
        '
        Me.StatisticsPollTimeoutToolStripMenuItem.Name = "StatisticsPollTimeoutToolStripMenuItem"
        Me.StatisticsPollTimeoutToolStripMenuItem.Size = New System.Drawing.Size(194, 22)
        Me.StatisticsPollTimeoutToolStripMenuItem.Text = "Statistics Poll Timeout"
        '
        'ColumnVisibilityToolStripMenuItem
        '
        Me.ColumnVisibilityToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ColumnVisibilityToolStripMenuItem1, Me.SaveToolStripMenuItem, Me.ToolStripSeparator2, Me.AllColumnsToolStripMenuItem, Me.ToolStripSeparator3, Me.ShowVisibilityPatternToolStripMenuItem})
        Me.ColumnVisibilityToolStripMenuItem.Name = "ColumnVisibilityToolStripMenuItem"
        Me.ColumnVisibilityToolStripMenuItem.Size = New System.Drawing.Size(109, 20)
        Me.ColumnVisibilityToolStripMenuItem.Text = "Column Visibility"
        '
        'ColumnVisibilityToolStripMenuItem1
        '
        Me.ColumnVisibilityToolStripMenuItem1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.PacketLossToolStripMenuItem1, Me.FormatToolStripMenuItem, Me.CustomToolStripMenuItem, Me.DefaultToolStripMenuItem, Me.ToolStripSeparator1, Me.UnHideAllColumnsToolStripMenuItem1, Me.HideAllColumnsToolStripMenuItem1})
        Me.ColumnVisibilityToolStripMenuItem1.Name = "ColumnVisibilityToolStripMenuItem1"
        Me.ColumnVisibilityToolStripMenuItem1.Size = New System.Drawing.Size(214, 22)
        Me.ColumnVisibilityToolStripMenuItem1.Text = "Column Visibility"
        '
        'PacketLossToolStripMenuItem1
        '
        Me.PacketLossToolStripMenuItem1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.SaveToolStripMenuItem3})
        Me.PacketLossToolStripMenuItem1.Name = "PacketLossToolStripMenuItem1"
        Me.PacketLossToolStripMenuItem1.Size = New System.Drawing.Size(182, 22)
        Me.PacketLossToolStripMenuItem1.Tag = "PacketLossVisibility"
        Me.PacketLossToolStripMenuItem1.Text = "Packet Loss"
        Me.PacketLossToolStripMenuItem1.ToolTipText = "Select the columns to monitor Packet Loss."
        '
        'SaveToolStripMenuItem3
        '
        Me.SaveToolStripMenuItem3.Name = "SaveToolStripMenuItem3"
        Me.SaveToolStripMenuItem3.Size = New System.Drawing.Size(98, 22)
        Me.SaveToolStripMenuItem3.Tag = "PacketLossVisibility"
        Me.SaveToolStripMenuItem3.Text = "Save"
        Me.SaveToolStripMenuItem3.ToolTipText = "Save columns for Packet Loss"
        '
        'FormatToolStripMenuItem
        '
        Me.FormatToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.SaveToolStripMenuItem2})
        Me.FormatToolStripMenuItem.Name = "FormatToolStripMenuItem"
        Me.FormatToolStripMenuItem.Size = New System.Drawing.Size(182, 22)
        Me.FormatToolStripMenuItem.Tag = "FormatVisibility"
        Me.FormatToolStripMenuItem.Text = "Format"
        Me.FormatToolStripMenuItem.ToolTipText = "Select the columns to monitor format."
        '
        'SaveToolStripMenuItem2
        '
        Me.SaveToolStripMenuItem2.Name = "SaveToolStripMenuItem2"
        Me.SaveToolStripMenuItem2.Size = New System.Drawing.Size(98, 22)
        Me.SaveToolStripMenuItem2.Tag = "FormatVisibility"
        Me.SaveToolStripMenuItem2.Text = "Save"
        Me.SaveToolStripMenuItem2.ToolTipText = "Save columns for format."
        '
        'CustomToolStripMenuItem
        '
        Me.CustomToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.SaveToolStripMenuItem1})
        Me.CustomToolStripMenuItem.Name = "CustomToolStripMenuItem"
        Me.CustomToolStripMenuItem.Size = New System.Drawing.Size(182, 22)
        Me.CustomToolStripMenuItem.Tag = "CustomVisibility"
        Me.CustomToolStripMenuItem.Text = "Custom"
        Me.CustomToolStripMenuItem.ToolTipText = "Select the columns to monitor. (User selectable)"
        '
        'SaveToolStripMenuItem1
        '
        Me.SaveToolStripMenuItem1.Name = "SaveToolStripMenuItem1"
        Me.SaveToolStripMenuItem1.Size = New System.Drawing.Size(98, 22)
        Me.SaveToolStripMenuItem1.Tag = "CustomVisibility"
        Me.SaveToolStripMenuItem1.Text = "Save"
        Me.SaveToolStripMenuItem1.ToolTipText = "Save columns for Custom."
        '
        'DefaultToolStripMenuItem
        '
        Me.DefaultToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.SaveToolStripMenuItem4})
        Me.DefaultToolStripMenuItem.Name = "DefaultToolStripMenuItem"
        Me.DefaultToolStripMenuItem.Size = New System.Drawing.Size(182, 22)
        Me.DefaultToolStripMenuItem.Tag = "DefaultVisibility"
        Me.DefaultToolStripMenuItem.Text = "Default"
        Me.DefaultToolStripMenuItem.ToolTipText = "Select the columns to monitor by default."
        '
        'SaveToolStripMenuItem4
        '
        Me.SaveToolStripMenuItem4.Name = "SaveToolStripMenuItem4"
        Me.SaveToolStripMenuItem4.Size = New System.Drawing.Size(98, 22)
        Me.SaveToolStripMenuItem4.Tag = "DefaultVisibility"
        Me.SaveToolStripMenuItem4.Text = "Save"
        Me.SaveToolStripMenuItem4.ToolTipText = "Save columns for Default (loaded when program starts)."
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(179, 6)
        '
        'UnHideAllColumnsToolStripMenuItem1
        '
        Me.UnHideAllColumnsToolStripMenuItem1.Name = "UnHideAllColumnsToolStripMenuItem1"
        Me.UnHideAllColumnsToolStripMenuItem1.Size = New System.Drawing.Size(182, 22)
        Me.UnHideAllColumnsToolStripMenuItem1.Tag = "UnHide"
        Me.UnHideAllColumnsToolStripMenuItem1.Text = "UnHide All Columns"
        Me.UnHideAllColumnsToolStripMenuItem1.ToolTipText = "Make ALL columns visible."
        '
        'HideAllColumnsToolStripMenuItem1
        '
        Me.HideAllColumnsToolStripMenuItem1.Name = "HideAllColumnsToolStripMenuItem1"
        Me.HideAllColumnsToolStripMenuItem1.Size = New System.Drawing.Size(182, 22)
        Me.HideAllColumnsToolStripMenuItem1.Tag = "Hide"
        Me.HideAllColumnsToolStripMenuItem1.Text = "Hide All Columns"
        Me.HideAllColumnsToolStripMenuItem1.ToolTipText = "Hide all columns."
        '
        'SaveToolStripMenuItem
        '
        Me.SaveToolStripMenuItem.Name = "SaveToolStripMenuItem"
        Me.SaveToolStripMenuItem.Size = New System.Drawing.Size(214, 22)
        Me.SaveToolStripMenuItem.Tag = "DefaultVisibility"
        Me.SaveToolStripMenuItem.Text = "Save Default"
        Me.SaveToolStripMenuItem.ToolTipText = "Save the currently visible columns as the Default."
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(211, 6)
        '
        'AllColumnsToolStripMenuItem
        '
        Me.AllColumnsToolStripMenuItem.Name = "AllColumnsToolStripMenuItem"
        Me.AllColumnsToolStripMenuItem.Size = New System.Drawing.Size(214, 22)
        Me.AllColumnsToolStripMenuItem.Text = "All Columns"
        Me.AllColumnsToolStripMenuItem.ToolTipText = "Show ALL columns."
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(211, 6)
        '
        'ShowVisibilityPatternToolStripMenuItem
        '
        Me.ShowVisibilityPatternToolStripMenuItem.Name = "ShowVisibilityPatternToolStripMenuItem"
        Me.ShowVisibilityPatternToolStripMenuItem.Size = New System.Drawing.Size(214, 22)
        Me.ShowVisibilityPatternToolStripMenuItem.Text = "Clipboard Visibility Pattern"
        Me.ShowVisibilityPatternToolStripMenuItem.Visible = False
        '
        'HelpToolStripMenuItem
        '
        Me.HelpToolStripMenuItem.Name = "HelpToolStripMenuItem"
        Me.HelpToolStripMenuItem.Size = New System.Drawing.Size(44, 20)
        Me.HelpToolStripMenuItem.Text = "Help"
        '
        'StatusStrip1
        '
        Me.StatusStrip1.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TSS_Site, Me.ToolStripStatusLabel1, Me.TSS_ActiveCalls, Me.ToolStripStatusLabel2, Me.tssFontSize, Me.ToolStripStatusLabel3, Me.ToolStripStatusLabel6, Me.tss_fileName, Me.ToolStripStatusLabel4, Me.tssl_Stuff})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 217)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Padding = New System.Windows.Forms.Padding(1, 0, 10, 0)
        Me.StatusStrip1.Size = New System.Drawing.Size(1004, 22)
        Me.StatusStrip1.TabIndex = 10
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'TSS_Site
        '
        Me.TSS_Site.Name = "TSS_Site"
        Me.TSS_Site.Size = New System.Drawing.Size(52, 17)
        Me.TSS_Site.Text = "000 Sites"
        '
        'ToolStripStatusLabel1
        '
        Me.ToolStripStatusLabel1.Name = "ToolStripStatusLabel1"
        Me.ToolStripStatusLabel1.Size = New System.Drawing.Size(10, 17)
        Me.ToolStripStatusLabel1.Text = "|"
        '
        'TSS_ActiveCalls
        '
        Me.TSS_ActiveCalls.Name = "TSS_ActiveCalls"
        Me.TSS_ActiveCalls.Size = New System.Drawing.Size(89, 17)
        Me.TSS_ActiveCalls.Text = "000 Active Calls"
        '
        'ToolStripStatusLabel2
        '
        Me.ToolStripStatusLabel2.Name = "ToolStripStatusLabel2"
        Me.ToolStripStatusLabel2.Size = New System.Drawing.Size(10, 17)
        Me.ToolStripStatusLabel2.Text = "|"
        '
        'tssFontSize
        '
        Me.tssFontSize.Name = "tssFontSize"
        Me.tssFontSize.Size = New System.Drawing.Size(69, 17)
        Me.tssFontSize.Text = "10 Font Size"
        '
        'ToolStripStatusLabel3
        '
        Me.ToolStripStatusLabel3.Name = "ToolStripStatusLabel3"
        Me.ToolStripStatusLabel3.Size = New System.Drawing.Size(0, 17)
        '
        'ToolStripStatusLabel6
        '
        Me.ToolStripStatusLabel6.Name = "ToolStripStatusLabel6"
        Me.ToolStripStatusLabel6.Size = New System.Drawing.Size(10, 17)
        Me.ToolStripStatusLabel6.Text = "|"
        '
        'tss_fileName
        '
        Me.tss_fileName.Name = "tss_fileName"
        Me.tss_fileName.Size = New System.Drawing.Size(16, 17)
        Me.tss_fileName.Text = "..."
        '
        'ToolStripStatusLabel4
        '
        Me.ToolStripStatusLabel4.Name = "ToolStripStatusLabel4"
        Me.ToolStripStatusLabel4.Size = New System.Drawing.Size(10, 17)
        Me.ToolStripStatusLabel4.Text = "|"
        '
        'tssl_Stuff
        '
        Me.tssl_Stuff.Name = "tssl_Stuff"
        Me.tssl_Stuff.Size = New System.Drawing.Size(12, 17)
        Me.tssl_Stuff.Text = "?"
        '
        'ClockTimer
        '
        Me.ClockTimer.Interval = 1000
        '
        'Timer_XML
        '
        Me.Timer_XML.Interval = 5000
        '
        'Form1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1004, 239)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.lblClock)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Controls.Add(Me.DGV)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MainMenuStrip = Me.MenuStrip1
        Me.Name = "Form1"
        Me.Text = "VTC-Monitor Version 2.x.x    Copyright 2016, Jordan Sample, Inc."
        CType(Me.DGV, System.ComponentModel.ISupportInitialize).EndInit()
        Me.cms.ResumeLayout(False)
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
