' Sets up the main monitor window when it loads and reads the list of video sites it will watch.
' Form1_Load names a session folder after a start-time stamp and creates the XML and call-record
' files in it. It then restores window and grid settings and, under AutoStart, calls importSites.
' importSites finds the site CSV, either from saved settings or through a file dialog, writes a
' startup log line and calls load_sites. load_sites fills the shared per-site arrays and can start
' monitoring. startSite gives each site index its own GetTelnet thread, a grid row and dictionary
' entries keyed by "host:port".
Imports System.IO
Imports System.Math
Imports System
Imports System.Net.Mail

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Every array below is declared with maxNumberSites as its upper bound, so each has 51 slots
    ''' (indices 0 to 50). The bound is read once, when the shared fields are first set up, so
    ''' changing maxNumberSites later does not resize them.
    ''' </summary>
    Public Shared maxNumberSites As Integer = 50
    Public Shared siteModel(maxNumberSites) As String
    Public Shared siteSerialNumber(maxNumberSites) As String
    Public Shared siteSoftwareVersion(maxNumberSites) As String
    Public Shared siteBuild(maxNumberSites) As String
    Public Shared siteUpTime(maxNumberSites) As String
    Public Shared siteTimeInLastCall(maxNumberSites) As String
    Public Shared siteTotalTimeInCalls(maxNumberSites) As String
    Public Shared siteCallCount(maxNumberSites) As Integer
    Public Shared siteQ931(maxNumberSites) As String
    Public Shared e164ext(maxNumberSites) As String
    Public Shared h323name(maxNumberSites) As String
    Public Shared gatekeeperip(maxNumberSites) As String
    Public Shared sipusername(maxNumberSites) As String
    Public Shared sipaccountname(maxNumberSites) As String
    Public Shared sipproxyserver(maxNumberSites) As String
    Public Shared sipregistrarserver(maxNumberSites) As String
    Public Shared sipenabled(maxNumberSites) As String
    Public Shared iph323enabled(maxNumberSites) As String
    Public Shared CallID(maxNumberSites) As String
    Dim Debug_Show_Flag As Boolean = False
    Public Shared currentRow As Integer = 0
    Public Shared currentColumn As Integer = 0
    ''' <summary>
    ''' Each row is one site. load_sites fills column 0 with "host:port", column 1 with the port, 2
    ''' with the user, 3 with the password and 11 with the bare host. The other columns are not
    ''' filled here.
    ''' </summary>
    Public Shared mySites(maxNumberSites, 20) As String
    Public Shared sitecount As Integer = 0
    Public Shared version As String = "2.9.1b"
    Public Shared monitorRunning As Boolean = False
    Public Shared addedFlag As Boolean = False
    Public Shared SitesDirtyFlag As Boolean = False
    Dim VTC_M2_DB As String = "URI=file: e:\VTC_M2_db.db"
    Dim VTC_M2_Table As String = "vtc_m2"
    Dim ZipFileName As String = ""
    Dim zipDirectory As String = ""
    ''' <summary>
    ''' One worker thread per site index, created and started by startSite.
    ''' </summary>
    Dim myThread(maxNumberSites) As System.Threading.Thread
    Dim socketTimeOut As Integer = 1
    Dim statCounterMax As Integer = 10
    ''' <summary>
    ''' These are defaults only. importSites replaces them with saved AutoStart values or the file
    ''' chosen in the dialog, and path + SiteFileName must form the full file path.
    ''' </summary>
    Dim SiteFileName As String = "VTC_Monitor_Sites.csv"
    Dim path As String = ""
    ''' <summary>
    ''' Form1_Load replaces this with "&lt;stamp&gt;.log", and a saved AutoStart log name can
    ''' replace that in turn.
    ''' </summary>
    Dim logFileName As String = "VTC_Monitor2.log"
    Dim logfileDirectory As String = ""
    Dim rawFileName As String = "VTC_Monitor_Raw.txt"
    ''' <summary>
    ''' Written once as the first line of the session's .cdr file; its comma-separated names set the
    ''' expected column order of call records.
    ''' </summary>
    Dim CSO_Header As String = "Call Identifier, Start Date, Start Time, Duration, Alert, Notify, Direction, Call Number, Far End, Far Address, Status, Call Speed, Q.931, Call Type"
    Dim StartTimes(maxNumberSites) As Date
    Dim CallCount(maxNumberSites) As Integer
    Dim statCounter(maxNumberSites) As Integer
    Dim StatQueue(maxNumberSites) As Queue
    Dim TimeOutInCall As Integer = 6000
    Dim siteType(maxNumberSites) As String
    Dim siteActive(maxNumberSites) As Boolean
    Dim siteBypass(maxNumberSites) As Boolean
    Dim sitePacketLoss(maxNumberSites, 5) As Integer
    Dim oldSitePacketLoss(maxNumberSites) As Integer
    Dim oldSitePacketLossVPL(maxNumberSites) As Integer
    Dim oldSitePacketLossAPL(maxNumberSites) As Integer
    Dim SelectionTimeOut As Integer = 30
    Dim Terminate As Boolean = False
    ''' <summary>
    ''' dictSites maps a site's "host:port" key to its site index, and dictRows maps the same key to
    ''' that site's grid row; startSite fills both.
    ''' </summary>
    Dim Data As New Dictionary(Of String, String)
    Dim dictRows As New Dictionary(Of String, DataGridViewRow)
    Dim dictSites As New Dictionary(Of String, Integer)
    Dim tsmi_count As Integer = 0
    Dim ActiveCalls As Integer = 0
    Dim MenuItems(100) As String
    ''' <summary>
    ''' Caps how many site lines load_sites accepts. Holding Ctrl+Alt at load raises it to 200,
    ''' while maxNumberSites stays the bound of the arrays.
    ''' </summary>
    Dim MaxSite As Integer = 50

    ' static dictionary about Data Grid
    Dim experimentalFlag As Boolean = True
    ''' <summary>
    ''' Each preset is a run of "columnName:Boolean;" pairs, and the Boolean appears as both "True"
    ''' and "false". dgvIO, dgvStart, dgvDuration and dgvCS each appear twice, first True and then
    ''' False, so their result depends on how LoadColumnVisibility treats repeats.
    ''' </summary>
    Dim AllColumnsPacketLoss As String = "dgv_TimeStamp:False;dgv_near_mute:false;dgv_Model:false;dgv_SerialNumber:false;dgv_e164ext:false;dgv_SoftwareVersion:false;dgv_build:false;dgv_h323name:false;dgv_SIPUserName:false;dgv_far_mute:false;Count:False;dgvIPAddress:True;dgvCS:True;dgv_systemName:True;dgvStatus:False;dgvFE:False;dgvIO:True;dgvStart:True;dgvDuration:True;dgvSpeed:False;dgvQ931:False;dgvCount:False;dgv_Call_ID:False;dgv_xrate:True;dgv_pktloss:True;dgv_ppktloss:True;dgv_vp:False;dgv_vf:False;dgv_ap:False;dgv_cp:False;dgv_ar:False;dgv_vr:False;dgv_vru:False;dgv_vfr:True;dgv_vfe:False;dgv_apl:True;dgv_aj:True;dgv_vpl:True;dgv_vj:True;dgv_dc:False;dgv_zsid:True;dgv_ccaps:False;dgv_AutoAnswerP2P:False;dgv_gatekeeperip:False;dgv_sipenable:False;dgv_iph323enable:False;dgv_sipaccountname:False;dgv_sipproxyserver:False;dgv_sipregistrarserver:False;dgv_cr:False;dgv_cru:False;dgv_cfr:False;dgv_cpl:False;dgv_ctf:False;dgv_ctp:False;dgv_AutoAnswerMP:False;dgvSitePort:False;dgvIO:False;dgvStart:False;dgvDuration:False;dgvCS:False;dgv_TimeInLastCall:False;dgv_totalTimeInCalls:False;dgv_uptime:False;"
    ''' <summary>
    ''' The Format preset is the one that shows status, speed, ccaps and the vp/vf/ap/cp columns and
    ''' hides the xrate, packet-loss and jitter columns.
    ''' </summary>
    Dim AllColumnsFormat As String = "dgv_TimeStamp:False;dgv_near_mute:false;dgv_Model:false;dgv_SerialNumber:false;dgv_e164ext:false;dgv_SoftwareVersion:false;dgv_build:false;dgv_h323name:false;dgv_SIPUserName:false;dgv_far_mute:false;Count:False;dgvIPAddress:True;dgvCS:True;dgv_systemName:True;dgvStatus:True;dgvFE:False;dgvIO:True;dgvStart:True;dgvDuration:True;dgvSpeed:True;dgvQ931:False;dgvCount:False;dgv_Call_ID:False;dgv_xrate:False;dgv_pktloss:False;dgv_ppktloss:False;dgv_vp:True;dgv_vf:True;dgv_ap:True;dgv_cp:True;dgv_ar:False;dgv_vr:False;dgv_vru:False;dgv_vfr:True;dgv_vfe:False;dgv_apl:False;dgv_aj:False;dgv_vpl:False;dgv_vj:False;dgv_dc:False;dgv_zsid:True;dgv_ccaps:True;dgv_AutoAnswerP2P:False;dgv_gatekeeperip:False;dgv_sipenable:False;dgv_iph323enable:False;dgv_sipaccountname:False;dgv_sipproxyserver:False;dgv_sipregistrarserver:False;dgv_cr:False;dgv_cru:False;dgv_cfr:False;dgv_cpl:False;dgv_ctf:False;dgv_ctp:False;dgv_AutoAnswerMP:False;dgvSitePort:False;dgvIO:False;dgvStart:False;dgvDuration:False;dgvCS:False;dgv_TimeInLastCall:False;dgv_totalTimeInCalls:False;dgv_uptime:False;"
    Dim AllColumnsCustom As String = "dgv_TimeStamp:False;dgv_near_mute:false;dgv_Model:false;dgv_SerialNumber:false;dgv_e164ext:false;dgv_SoftwareVersion:false;dgv_build:false;dgv_h323name:false;dgv_SIPUserName:false;dgv_far_mute:false;Count:False;dgvIPAddress:True;dgvCS:True;dgv_systemName:True;dgvStatus:False;dgvFE:False;dgvIO:True;dgvStart:True;dgvDuration:True;dgvSpeed:False;dgvQ931:False;dgvCount:False;dgv_Call_ID:False;dgv_xrate:True;dgv_pktloss:True;dgv_ppktloss:True;dgv_vp:False;dgv_vf:False;dgv_ap:False;dgv_cp:False;dgv_ar:False;dgv_vr:False;dgv_vru:False;dgv_vfr:True;dgv_vfe:False;dgv_apl:True;dgv_aj:True;dgv_vpl:True;dgv_vj:True;dgv_dc:False;dgv_zsid:True;dgv_ccaps:False;dgv_AutoAnswerP2P:False;dgv_gatekeeperip:False;dgv_sipenable:False;dgv_iph323enable:False;dgv_sipaccountname:False;dgv_sipproxyserver:False;dgv_sipregistrarserver:False;dgv_cr:False;dgv_cru:False;dgv_cfr:False;dgv_cpl:False;dgv_ctf:False;dgv_ctp:False;dgv_AutoAnswerMP:False;dgvSitePort:False;dgvIO:False;dgvStart:False;dgvDuration:False;dgvCS:False;dgv_TimeInLastCall:False;dgv_totalTimeInCalls:False;dgv_uptime:False;"
    ''' <summary>
    ''' The Default, Custom and PacketLoss presets hold the same pairs, only in a different order,
    ''' until lines below replace them with saved user settings.
    ''' </summary>
    Dim AllColumnsDefault As String = "dgv_TimeStamp:False;dgv_near_mute:false;dgv_Model:false;dgv_SerialNumber:false;dgv_e164ext:false;dgv_SoftwareVersion:false;dgv_build:false;dgv_h323name:false;dgv_SIPUserName:false;dgv_far_mute:false;Count:False;dgvIPAddress:True;dgvCS:True;dgv_systemName:True;dgvStatus:False;dgvFE:False;dgvIO:True;dgvStart:True;dgvDuration:True;dgvSpeed:False;dgvQ931:False;dgvCount:False;dgv_Call_ID:False;dgv_xrate:True;dgv_pktloss:True;dgv_ppktloss:True;dgv_vp:False;dgv_vf:False;dgv_ap:False;dgv_cp:False;dgv_ar:False;dgv_vr:False;dgv_vru:False;dgv_vfr:True;dgv_vfe:False;dgv_apl:True;dgv_aj:True;dgv_vpl:True;dgv_vj:True;dgv_dc:False;dgv_zsid:True;dgv_ccaps:False;dgv_AutoAnswerP2P:False;dgv_cr:False;dgv_cru:False;dgv_cfr:False;dgv_cpl:False;dgv_ctf:False;dgv_ctp:False;dgv_gatekeeperip:False;dgv_sipenable:False;dgv_iph323enable:False;dgv_sipaccountname:False;dgv_sipproxyserver:False;dgv_sipregistrarserver:False;dgv_AutoAnswerMP:False;dgvSitePort:False;dgvIO:False;dgvStart:False;dgvDuration:False;dgvCS:False;dgv_TimeInLastCall:False;dgv_totalTimeInCalls:False;dgv_uptime:False;"

    Public Shared dictColumnHeaders As New Dictionary(Of String, String)
    Public Shared ColumnHeaders(100) As String
    Public Shared CallStartTime(maxNumberSites, 100) As DateTime
    Public Shared queueData As New Queue()
    ''' <summary>
    ''' Holds the Hide, UnHide and four preset visibility strings under fixed keys, added once in
    ''' Form1_Load; Dictionary.Add throws if a key is added twice.
    ''' </summary>
    Dim AllColumnsDictionary As New Dictionary(Of String, String)

    Public Sub New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Order matters here: the stamp has to exist before any file name is built, and settings are
    ''' reset before the run count is increased.
    ''' </summary>
    Private Sub Form1_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' This stamp names the session folder and every file written for this run, so all outputs
        ' of one session share it.
        Me.ProgramStartTime = Format(Date.Now, "yyyyMMddHHmmssf")
        ' Holding Ctrl+Alt at start restores all settings to their defaults, so the run count
        ' below starts again from its default.
        If My.Computer.Keyboard.AltKeyDown AndAlso My.Computer.Keyboard.CtrlKeyDown Then
            My.Settings.Reset()
        End If
        My.Settings.AppRunCount += 1
        My.Settings.Save()
        ExperimentalToolStripMenuItem.Enabled = False  ' nothing here yet so disabled.
        ' The log root is a Desktop subfolder named by a setting; the session subfolder named by
        ' the stamp is created inside it.
        logfileDirectory = (My.Computer.FileSystem.SpecialDirectories.Desktop) + "\" + My.Settings.VTCM2LogDirectory
        zipDirectory = logfileDirectory
        If (Not My.Computer.FileSystem.DirectoryExists(logfileDirectory)) Then
            My.Computer.FileSystem.CreateDirectory(logfileDirectory)
        End If
        logfileDirectory = logfileDirectory + "\" + Me.ProgramStartTime
        If (Not My.Computer.FileSystem.DirectoryExists(logfileDirectory)) Then
            My.Computer.FileSystem.CreateDirectory(logfileDirectory)
        End If
        logfileDirectory = logfileDirectory + "\"
        logFileName = Me.ProgramStartTime + ".log"
        XMLOutputFileName = logfileDirectory + Me.ProgramStartTime + ".xml"
        'xml output header
        My.Computer.FileSystem.WriteAllText(XMLOutputFileName, "<?xml version=" + Chr(34) + "1.0" + Chr(34) + " encoding=" + Chr(34) + "UTF-8" + Chr(34) + "?>", True)
        ' WriteAllText with append True adds this line to the declaration just written; it opens a
        ' root element named after the session stamp.
        My.Computer.FileSystem.WriteAllText(XMLOutputFileName, ControlChars.NewLine + "<VTC_M2_" + Me.ProgramStartTime + ">", True)

        CSVOutputFileName = logfileDirectory + Me.ProgramStartTime + ".csv"
        CallStatusOutputFileName = logfileDirectory + Me.ProgramStartTime + ".cdr"
        My.Computer.FileSystem.WriteAllText(CallStatusOutputFileName, CSO_Header + ControlChars.NewLine, True)
        ' The zip name is the .cdr name with that extension swapped, so it lands in the same
        ' session folder.
        ZipFileName = CallStatusOutputFileName.Replace(".cdr", ".zip")
        ' A stored size of zero means none was ever saved, so the size from the designer is kept.
        If (My.Settings.FormSizeHeight <> 0) Then
            Me.Height = My.Settings.FormSizeHeight
        End If
        If (My.Settings.FormSizeWidth <> 0) Then
            Me.Width = My.Settings.FormSizeWidth
        End If

        ' The window is shown and painted before the help screens, message boxes and site loading
        ' that follow.
        Me.Show()
        Me.Refresh()
        setToolTips()

        GrabAllHeadertoDictionary()
        BuildSQLTable()

        Me.Text = "VTC-Monitor v" + version + "  Copyright 2016-2019, Northwind Video Tools, Inc."
        ' Holding Shift at start skips the checkTimeBomb call; instead it sets debug mode, beeps
        ' and opens the debug window.
        If Not My.Computer.Keyboard.ShiftKeyDown Then
            checkTimeBomb("1912")
        Else
            Debug_Show_Flag = True  ' this should remove the debug_output screen from being generated unless you hold the shift key down during startup.
            Beep()
            debug_output.Show()
        End If
        'help screens
        If (My.Settings.firstTimer) Then
            helpScreens()
        End If
        'set up dgv with standard header/sort order

        DGV.RowHeadersVisible = False
        buildMenu(DGV, "All Columns")

        LoadColumnSettings(DGV, "ColumnOrder")

        'visibility section
        If (My.Settings.DefaultVisibility <> "") Then AllColumnsDefault = My.Settings.DefaultVisibility
        If (My.Settings.CustomVisibility <> "") Then AllColumnsCustom = My.Settings.CustomVisibility
        If (My.Settings.PacketLossVisibility <> "") Then AllColumnsPacketLoss = My.Settings.PacketLossVisibility
        If (My.Settings.FormatVisibility <> "") Then AllColumnsFormat = My.Settings.FormatVisibility
        ' The grid starts with the Default preset, which may already be the saved version.
        LoadColumnVisibility(DGV, AllColumnsToolStripMenuItem, AllColumnsDefault)
        AllColumnsHide = buildHide("false")
        AllColumnsUnHide = buildHide("true")
        AllColumnsDictionary.Add("Hide", AllColumnsHide)
        AllColumnsDictionary.Add("UnHide", AllColumnsUnHide)
        AllColumnsDictionary.Add("CustomVisibility", AllColumnsCustom)
        AllColumnsDictionary.Add("PacketLossVisibility", AllColumnsPacketLoss)
        AllColumnsDictionary.Add("FormatVisibility", AllColumnsFormat)
        AllColumnsDictionary.Add("DefaultVisibility", AllColumnsDefault)

        SelectionTimeOut = My.Settings.SelectedRowTimeout
        MakeSoundOnCallToolStripMenuItem.Checked = My.Settings.SoundOnCall
        EnableSavingCallStatsToolStripMenuItem.Checked = My.Settings.SaveStats
        ' Only the size comes from settings; the grid's current font family is kept.
        DGV.DefaultCellStyle.Font = New Font(DGV.DefaultCellStyle.Font.FontFamily, My.Settings.DGVFont, FontStyle.Regular)

        WindowOnTopToolStripMenuItem.Checked = My.Settings.TopMostFlag
        TopMost = My.Settings.TopMostFlag
        ClockTimer.Enabled = True

        'autostart setting
        AutoStartToolStripMenuItem.Checked = My.Settings.AutoStartFlag
        If My.Computer.Keyboard.AltKeyDown AndAlso My.Computer.Keyboard.CtrlKeyDown Then
            MaxSite = 200
        End If

        ' The run count was already increased above, so this fires on runs 10, 20, 30 and so on.
        If My.Settings.AppRunCount Mod 10 = 0 Then askForEmail()

        'autoload the sites
        If (My.Computer.Keyboard.CtrlKeyDown) Then
            My.Settings.AutoStartFlag = False
            AutoStartToolStripMenuItem.Checked = False
        End If

        If (My.Settings.AutoStartFlag) Then
            importSites()

        End If


    End Sub
    ''' <summary>
    ''' Finds the site file and log location, writes a startup line, then loads the sites. Under
    ''' AutoStart it also queues the start of monitoring.
    ''' </summary>
    Private Sub importSites()
        Dim startupEntry As String
        If (My.Settings.AutoStartFlag = True) Then  ' setup for full auto start
            ' use the path parameters from before.
            If (My.Settings.AutoStartDirectory <> "") Then path = My.Settings.AutoStartDirectory
            If (My.Settings.AutoStartSiteFileName <> "") Then SiteFileName = My.Settings.AutoStartSiteFileName
            If (My.Settings.AutoStartLogFIleName <> "") Then
                logFileName = My.Settings.AutoStartLogFIleName
            End If
            ' Moves logging to a folder beside the site file, replacing the Desktop session folder
            ' set in Form1_Load. The XML, CSV and call-record names built there are not changed.
            logfileDirectory = path + My.Settings.VTCM2LogDirectory
            Try
                If (Not My.Computer.FileSystem.DirectoryExists(logfileDirectory)) Then
                    My.Computer.FileSystem.CreateDirectory(logfileDirectory)
                End If
            Catch ex As Exception
                gmlogx(ex.Message)
                MsgBox("Error while loading AutoStart.  Please press (And hold) the control key when restarting VTC_Monitor2.  This will disable AutoStart.")
                End  ' the app terminates.
            End Try

            logfileDirectory = logfileDirectory + "\"
        Else ' not set to autostart.  request the site file via manual selection
            With OpenFileDialog1
                .DefaultExt = ".csv"
                ' Setting FileName to "*.csv" makes the dialog first show only .csv files.
                .FileName = "*.csv"
                .Title = "VTC-Monitor Version " + version + " -> .csv site list"
            End With
            If (OpenFileDialog1.ShowDialog = Windows.Forms.DialogResult.OK) Then
                SiteFileName = OpenFileDialog1.SafeFileName
                tss_fileName.Text = "Site file name: " + path + SiteFileName
                ' Removing the bare name from the full path leaves the folder with its trailing
                ' separator, so "C:\sites\list.csv" gives "C:\sites\".
                path = OpenFileDialog1.FileName.Replace(OpenFileDialog1.SafeFileName, "")
                If (Not My.Computer.FileSystem.DirectoryExists(logfileDirectory)) Then
                    My.Computer.FileSystem.CreateDirectory(logfileDirectory)
                End If
                logfileDirectory = logfileDirectory + "\"
                ' The chosen location is stored so that a later AutoStart run can find the same
                ' file without the dialog.
                My.Settings.AutoStartDirectory = path
                My.Settings.AutoStartSiteFileName = SiteFileName
                My.Settings.AutoStartLogFIleName = logFileName
            Else
                MsgBox("nothing pointed to")
                End
            End If
        End If
        AutoStartToolStripMenuItem.Enabled = True
        ' START UP LOG ENTRY 
        startupEntry = DateTime.Now.ToString
        ' Appends a "<date time> Startup <run count>" line to the log file chosen above.
        My.Computer.FileSystem.WriteAllText(logfileDirectory + logFileName, startupEntry + " Startup " + My.Settings.AppRunCount.ToString + ControlChars.NewLine, True)
        load_sites()
        My.Application.DoEvents()
        ' Under AutoStart, monitoring starts without the question that load_sites asks in manual
        ' mode. It starts once Form1_Load has returned, since Mono shows the window only then.
        If My.Settings.AutoStartFlag Then BeginInvoke(New MethodInvoker(AddressOf StartMonitorToolStripMenuItem1.PerformClick))
    End Sub

    ''' <summary>
    ''' Parses the site CSV into mySites, counting rows in sitecount. Each line is
    ''' host[:port],user,password,port, and any missing trailing field falls back to the global
    ''' setting.
    ''' </summary>
    Private Sub load_sites()
        sitecount = 0
        ' Under AutoStart a missing file turns AutoStart off and saves that, then restarts the
        ' program, so the next start does not fail the same way.
        If (My.Settings.AutoStartFlag = True) And (Not FileIO.FileSystem.FileExists(path + SiteFileName)) Then
            MsgBox("AutoStart directory/file Not found.  AutoStart Is being disabled.")
            My.Settings.AutoStartFlag = False
            My.Settings.Save()
            MsgBox("VTC-Monitor2 will restart now.")
            Application.Restart()
            End
        End If
        tss_fileName.Text = "Site file name: " + path + SiteFileName
        Using MyReader As New FileIO.TextFieldParser(path + SiteFileName)
            MyReader.TextFieldType = FileIO.FieldType.Delimited
            MyReader.SetDelimiters(",")
            While Not MyReader.EndOfData
                Try
                    ' The check runs before each line is read, so a file with exactly MaxSite
                    ' lines loads in full, and one more line ends the program.
                    If (sitecount > MaxSite - 1) Then
                        MsgBox("This version of VTC-Monitor2 Is limited to " + MaxSite.ToString + " systems listed in the Site file.  If you need to be able to monitor more, please contact Sam Rivera @ sam.rivera@contact.example" + vbNewLine + vbNewLine + "VTC-Monitor2 will now terminate.  Please adjust the number of sites in your file to be " + MaxSite.ToString + " Or less.")
                        End
                    End If
                    Dim fields As String() = MyReader.ReadFields()
                    If (fields(0).Contains(":")) Then ' checking for a colon to separate IP and non standard port.
                        fields(0) = fields(0).Substring(0, fields(0).IndexOf(":"))
                    End If
                    ' Column 0 becomes the "host:port" key that startSite uses for dictSites and
                    ' dictRows, so two lines with the same host and port give the same key.
                    mySites(sitecount, 0) = fields(0) + ":" + If(fields.Length > 3, fields(3), CStr(My.Settings.GlobalPort))
                    mySites(sitecount, 11) = fields(0)
                    If fields.Length > 1 Then
                        mySites(sitecount, 2) = fields(1)
                    Else
                        mySites(sitecount, 2) = My.Settings.GlobalUserID
                    End If
                    If fields.Length > 2 Then
                        mySites(sitecount, 3) = fields(2)
                    Else
                        mySites(sitecount, 3) = My.Settings.GlobalPassword
                    End If
                    If fields.Length > 3 Then
                        mySites(sitecount, 1) = fields(3)
                    Else
                        mySites(sitecount, 1) = My.Settings.GlobalPort
                    End If
                    sitecount += 1
                Catch ex As FileIO.MalformedLineException
                    MsgBox("Line " & ex.Message & "Is Not valid And will be skipped.")
                End Try
            End While
        End Using

        ' when loading up the sites, set all sites to inactive until a successful connect occurs.
        For x As Integer = 0 To (maxNumberSites - 1) Step 1
            ' Sites stay inactive until a connection succeeds; this loop clears indices 0 to
            ' maxNumberSites - 1.
            siteActive(x) = False
        Next
        ' The loaded list now matches the file, so there are no unsaved site changes.
        SitesDirtyFlag = False
        ' if autostart, then don't ask.
        If My.Settings.AutoStartFlag = False Then
            ' MsgBox returns a MsgBoxResult, which is stored as an Integer and compared with
            ' MsgBoxResult.Yes.
            Dim result As Integer = MsgBox("All " + sitecount.ToString + " sites loaded.  Do you wish to start Monitor? ", MsgBoxStyle.YesNo, "VTC-Monitor v" + version)
            If result = MsgBoxResult.Yes Then
                monitorRunning = True
                SaveSitesToolStripMenuItem.Enabled = True
                RemoveSiteToolStripMenuItem.Enabled = True
                EditSiteToolStripMenuItem.Enabled = True
                ' Before StartProcess is called, the flag is set and the site-editing menu items
                ' are enabled, all only when the user answers Yes.
                StartProcess()
            End If
        End If
        gmlogx("LS x")
    End Sub
    ''' <summary>
    ''' Starts one site's worker, passing the site index through Thread.Start as the GetTelnet
    ''' argument, then adds the site's grid row and its dictionary entries.
    ''' </summary>
    Private Sub startSite(mySite As Integer)
        myThread(mySite) = New System.Threading.Thread(AddressOf GetTelnet)
        myThread(mySite).Start(mySite)
        ' The new row's first cell holds the site index as text.
        DGV.Rows.Add({mySite.ToString})
        ' Rows.Item is given the site number as the row index, so row N must belong to site N:
        ' sites have to be started in order 0, 1, 2… on an empty grid.
        DGV.Rows.Item(mySite).Cells.Item("dgvIPAddress").Value = mySites(mySite, 0)
        DGV.Rows.Item(mySite).Cells.Item("dgvSitePort").Value = mySites(mySite, 1)
        Try
            ' Add throws when the "host:port" key already exists, for example a repeated line in
            ' the site file. The empty Catch then keeps the first mapping and skips the row entry
            ' for this site.
            dictSites.Add(mySites(mySite, 0), mySite)
            ' The row is found through dictSites, which gives the site index, so it is row mySite.
            dictRows.Add(mySites(mySite, 0), DGV.Rows(dictSites(mySites(mySite, 0))))
        Catch ex As Exception

        End Try

        My.Application.DoEvents()  ' this is needed to show progress as the thread is being built
        ' Writes a "Start Thread N" line to the log for each site, in start order.
        gmlogx("Start Thread " + mySite.ToString)
    End Sub

End Class
