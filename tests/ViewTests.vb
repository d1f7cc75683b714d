Imports System.ComponentModel
Imports VTCM2

''' <summary>The context menu, preferences, views and exit.</summary>
Public Class ViewTests

    Private Shared Function LastOpened() As String
        ' Returns the last line of opened.txt, or an empty string if nothing was opened yet. The
        ' WaitFor checks compare it with the address just given to Opener.
        Return If(File.Exists(Dir & "/opened.txt"), File.ReadAllLines(Dir & "/opened.txt").Last(), "")
    End Function

    <Fact>
    Public Sub BrowserOpensTheCodecsWebPageAndWebTouchOnlyForGroupOrCentro()
        Dim f = NewForm()
        AddSite("codec-a", 2424)
        ' A "Group" model lets Web Touch open. The HDX model set further down gets a single
        ' message instead.
        Form1.siteModel(0) = "Group 700"
        Form1.currentRow = 0
        Opener("http://codec-a")
        OnUi(Sub() f.BrowserOnlyToolStripMenuItem.PerformClick())
        WaitFor("browser", Function() LastOpened() = "http://codec-a")
        ' The host is changed in field 11 only, so the expected codec-b touch address shows the
        ' page is built from that field.
        Form1.mySites(0, 11) = "codec-b"
        Opener("http://codec-b/touch/index.html")
        OnUi(Sub() f.TouchifAvailableToolStripMenuItem.PerformClick())
        WaitFor("web touch", Function() LastOpened() = "http://codec-b/touch/index.html")
        Form1.siteModel(0) = "HDX 8000"
        Assert.Single(Answering(Sub() f.TouchifAvailableToolStripMenuItem.PerformClick(), "OK"))
        ' The e-mail request of every tenth start opens a mailto address on Yes.
        Opener("mailto:bravelix@fenvirio.us")
        ' askForEmail is invoked by reflection, and its one question is answered Yes.
        Assert.Single(Answering(Sub() CallOn(f, "askForEmail"), "Yes"))
        WaitFor("mail", Function() LastOpened() = "mailto:bravelix@fenvirio.us")
        OnUi(Sub() f.Dispose())
    End Sub

    <Fact>
    Public Sub SystemInfoCopyTextAndHideColumnActOnTheSelectedCell()
        Dim f = NewForm()
        AddSite("codec-a", 2424)
        Form1.siteModel(0) = "Group 500"
        Form1.siteSerialNumber(0) = "SN-1"
        Form1.currentRow = 0
        ' With no rows there is no cell to copy.
        OnUi(Sub() f.CopyTextToClipboardToolStripMenuItem.PerformClick())
        OnUi(Sub()
                 f.DGV.Rows.Add({"0"})
                 f.DGV.Rows(0).Cells("dgvIPAddress").Value = "codec-a:2424"
                 ' The System Info window takes its title from the row's dgvIPAddress cell, and
                 ' its model and serial number from the siteModel and siteSerialNumber entries for
                 ' currentRow.
                 f.SystemInfoToolStripMenuItem.PerformClick()
             End Sub)
        Dim info = OnUi(Function() Forms().form_sysinfo)
        Assert.Equal("System Info for codec-a:2424", OnUi(Function() info.Text))
        ' The first list line pairs the label "Model" with "Group 500". The second line holds the
        ' serial number in its second column.
        Assert.Equal({"Model", "Group 500"}, OnUi(Function() info.lvSystemInfo.Items(0).SubItems.Cast(Of ListViewItem.ListViewSubItem)().Select(Function(i) i.Text).ToArray()))
        Assert.Equal("SN-1", OnUi(Function() info.lvSystemInfo.Items(1).SubItems(1).Text))
        OnUi(Sub() info.Close())

        OnUi(Sub()
                 f.DGV.CurrentCell = f.DGV.Rows(0).Cells("dgvIPAddress")
                 f.CopyTextToClipboardToolStripMenuItem.PerformClick()
             End Sub)
        Assert.Equal("codec-a:2424", OnUi(Function() Clipboard.GetText()))
        ' An empty cell copies nothing.
        OnUi(Sub()
                 f.DGV.CurrentCell = f.DGV.Rows(0).Cells("dgv_systemName")
                 f.CopyTextToClipboardToolStripMenuItem.PerformClick()
             End Sub)
        ' The clipboard still holds the earlier text, which shows the empty cell did not overwrite
        ' it.
        Assert.Equal("codec-a:2424", OnUi(Function() Clipboard.GetText()))

        ' currentColumn chooses the column to hide. The matching All Columns item is unchecked as
        ' well, so the menu and the grid stay in step.
        Form1.currentColumn = OnUi(Function() f.DGV.Columns("dgv_systemName").Index)
        OnUi(Sub() f.HideColumnToolStripMenuItem.PerformClick())
        Assert.False(OnUi(Function() f.DGV.Columns("dgv_systemName").Visible))
        Assert.False(OnUi(Function() CType(f.AllColumnsToolStripMenuItem.DropDownItems("dgv_systemName"), ToolStripMenuItem).Checked))
        OnUi(Sub() f.Dispose())
    End Sub

    <Fact>
    Public Sub SaveProfileStoresTheLayoutThatTheNextStartLoads()
        Dim f = NewForm()
        OnUi(Sub()
                 f.DGV.Columns("Count").DisplayIndex = 5
                 f.DGV.Columns("dgv_Model").Visible = False
                 f.SaveProfileToolStripMenuItem.PerformClick()
             End Sub)
        ' Save Profile stores each column's DisplayIndex as a string, in column order, in
        ' ColumnOrder. It also stores visibility as "name:Bool;" pairs in DGVVisibility.
        Dim order = OnUi(Function() f.DGV.Columns.Cast(Of DataGridViewColumn)().Select(Function(c) CStr(c.DisplayIndex)).ToArray())
        Dim saved = Settings.ColumnOrder.Cast(Of String)().ToArray()
        Assert.Equal(order, saved)
        Assert.Contains("dgv_Model:False;", Settings.DGVVisibility)
        ' The second form starts from a fresh collection holding the saved order, so the layout it
        ' shows comes only from what Save Profile wrote.
        Dim g = NewForm(Sub()
                            Settings.ColumnOrder = New Specialized.StringCollection()
                            Settings.ColumnOrder.AddRange(saved)
                        End Sub)
        ' Mono's grid places a column moved to the right one place short, so only the move is checked.
        Assert.NotEqual(0, OnUi(Function() g.DGV.Columns("Count").DisplayIndex))
        ' After the move, dgv_TimeStamp sits at display index 0.
        Assert.Equal(0, OnUi(Function() g.DGV.Columns("dgv_TimeStamp").DisplayIndex))
        OnUi(Sub() f.Dispose())
        OnUi(Sub() g.Dispose())
    End Sub

    <Fact>
    Public Sub GlobalPreferencesAreStoredAndShownInTooltips()
        Dim f = NewForm()
        ' The "OK:" answers type the text after the colon into each preference prompt.
        Answering(Sub() f.PasswordToolStripMenuItem.PerformClick(), "OK:s3cret")
        Answering(Sub() f.UserIDToolStripMenuItem.PerformClick(), "OK:operator")
        Answering(Sub() f.PortToolStripMenuItem.PerformClick(), "OK:2626")
        Assert.Equal(("s3cret", "operator", 2626), (Settings.GlobalPassword, Settings.GlobalUserID, Settings.GlobalPort))
        Assert.Equal("Currently set to: s3cret", OnUi(Function() f.PasswordToolStripMenuItem.ToolTipText))
        Assert.Equal("Currently set to: operator", OnUi(Function() f.UserIDToolStripMenuItem.ToolTipText))
        Assert.Equal("Currently set to: 2626", OnUi(Function() f.PortToolStripMenuItem.ToolTipText))
        ' Cancelling the port prompt leaves the stored port unchanged.
        Answering(Sub() f.PortToolStripMenuItem.PerformClick(), "Cancel")
        Assert.Equal(2626, Settings.GlobalPort)
        ' AutoStart remembers the site file for the next start.
        SetF(f, "path", Dir & "/")
        SetF(f, "SiteFileName", "mine.csv")
        OnUi(Sub()
                 f.AutoStartToolStripMenuItem.Enabled = True
                 f.AutoStartToolStripMenuItem.PerformClick()
             End Sub)
        Assert.True(Settings.AutoStartFlag)
        Assert.Equal((Dir & "/", "mine.csv"), (Settings.AutoStartDirectory, Settings.AutoStartSiteFileName))
        OnUi(Sub() f.Dispose())
    End Sub

    <Fact>
    Public Sub PreferenceInputsKeepTheirRules()
        Dim f = NewForm()
        Answering(Sub() f.SelectedRowTimeoutToolStripMenuItem.PerformClick(), "OK:45")
        ' "soon" is not a number, so the second entry is ignored and 45 stays both in the setting
        ' and in the form's SelectionTimeOut field.
        Answering(Sub() f.SelectedRowTimeoutToolStripMenuItem.PerformClick(), "OK:soon")
        Assert.Equal(45, Settings.SelectedRowTimeout)
        Assert.Equal(45, GetF(f, "SelectionTimeOut"))
        ' Idle Site Timeout has a 60 s floor, also after a non-numeric entry.
        Assert.Equal(2, Answering(Sub() f.IdleSiteTimeoutToolStripMenuItem.PerformClick(), "OK:30", "OK").Count)
        Assert.Equal(60, Settings.Timeout)
        Answering(Sub() f.IdleSiteTimeoutToolStripMenuItem.PerformClick(), "OK:90")
        Assert.Equal(90, Settings.Timeout)
        ' The statistics poll timeout is kept only in the form's TimeOutInCall field, and Cancel
        ' leaves that field unchanged.
        Answering(Sub() f.StatisticsPollTimeoutToolStripMenuItem.PerformClick(), "OK:9000")
        Assert.Equal(9000, GetF(f, "TimeOutInCall"))
        Answering(Sub() f.StatisticsPollTimeoutToolStripMenuItem.PerformClick(), "Cancel")
        Assert.Equal(9000, GetF(f, "TimeOutInCall"))
        Answering(Sub() f.MaximumFadeToolStripMenuItem.PerformClick(), "Cancel")
        Assert.Equal(100, Settings.OpacityMaximum)
        ' The size 12 applies to the grid font and is shown in the status strip label.
        Answering(Sub() f.DefaultFontSizeToolStripMenuItem.PerformClick(), "OK:12")
        Assert.Equal(12.0F, OnUi(Function() f.DGV.DefaultCellStyle.Font.Size))
        Assert.Equal("12 Font Size", OnUi(Function() f.tssFontSize.Text))
        OnUi(Sub()
                 ' Each click toggles its option: sound on a call goes from on to off, and window
                 ' on top goes from off to on.
                 f.MakeSoundOnCallToolStripMenuItem.PerformClick()
                 f.WindowOnTopToolStripMenuItem.PerformClick()
             End Sub)
        Assert.False(Settings.SoundOnCall)
        Assert.True(OnUi(Function() f.TopMost AndAlso f.WindowOnTopToolStripMenuItem.Checked))
        OnUi(Sub() f.Dispose())
    End Sub

    <Fact>
    Public Sub ColumnViewsApplySaveAndToggleTheirPatterns()
        Dim f = NewForm()
        Dim visible = Function(column As String) OnUi(Function() f.DGV.Columns(column).Visible)
        OnUi(Sub() f.PacketLossToolStripMenuItem1.PerformClick())
        Assert.False(visible("dgvStatus"))
        Assert.True(visible("dgv_pktloss"))
        OnUi(Sub() f.FormatToolStripMenuItem.PerformClick())
        Assert.True(visible("dgvStatus"))
        Assert.False(visible("dgv_pktloss"))
        ' Save stores the current pattern under the item's Tag, and the view then shows it.
        OnUi(Sub()
                 f.DGV.Columns("dgv_vf").Visible = False
                 f.SaveToolStripMenuItem1.PerformClick()
                 f.HideAllColumnsToolStripMenuItem1.PerformClick()
             End Sub)
        Assert.Contains("dgv_vf:False;", Settings.CustomVisibility)
        Assert.True(OnUi(Function() f.DGV.Columns.Cast(Of DataGridViewColumn)().All(Function(c) Not c.Visible)))
        OnUi(Sub() f.CustomToolStripMenuItem.PerformClick())
        Assert.True(visible("dgvStatus"))
        Assert.False(visible("dgv_vf"))
        OnUi(Sub() f.UnHideAllColumnsToolStripMenuItem1.PerformClick())
        Assert.True(OnUi(Function() f.DGV.Columns.Cast(Of DataGridViewColumn)().All(Function(c) c.Visible)))
        ' An All Columns item toggles its column.
        Dim item = OnUi(Function() f.AllColumnsToolStripMenuItem.DropDownItems("dgv_Model"))
        OnUi(Sub() item.PerformClick())
        Assert.False(visible("dgv_Model"))
        OnUi(Sub() item.PerformClick())
        Assert.True(visible("dgv_Model"))
        OnUi(Sub() f.Dispose())
    End Sub

    ''' <summary>Holds Ctrl down as Mono's X11 keyboard state, which Control.ModifierKeys reads, has it.</summary>
    Private Shared Sub HoldCtrl(down As Boolean)
        ' Reaches Mono's X11 backend by reflection, reading its static Keyboard object and the
        ' key_state_table byte array inside it.
        Dim x11 = GetType(Control).Assembly.GetType("System.Windows.Forms.XplatUIX11")
        Dim keyboard = x11.GetField("Keyboard", Reflection.BindingFlags.Static Or Reflection.BindingFlags.NonPublic).GetValue(Nothing)
        ' Releasing writes zero back into the same entry.
        CType(GetF(keyboard, "key_state_table"), Byte())(17) = If(down, CByte(&H80), CByte(0))
    End Sub

    <Fact>
    Public Sub CtrlPlusAndMinusChangeTheFontSizeDownToFive()
        ' Worked example: starting at 6, plus gives 7, and three minus presses give 6, 5 and then
        ' 5 again, because five is the floor.
        Dim f = NewForm(Sub() Settings.DGVFont = 6)
        ' press calls DGV_KeyDown directly with Control in the key data. The last check shows this
        ' alone changes nothing unless Ctrl is also held, as ModifierKeys reports it.
        Dim press = Sub(key As Keys) CallOn(f, "DGV_KeyDown", f.DGV, New KeyEventArgs(key Or Keys.Control))
        HoldCtrl(True)
        Try
            press(Keys.Oemplus)
            Assert.Equal(7, Settings.DGVFont)
            Assert.Equal(7.0F, OnUi(Function() f.DGV.DefaultCellStyle.Font.Size))
            press(Keys.OemMinus)
            press(Keys.OemMinus)
            press(Keys.OemMinus)
            Assert.Equal(5, Settings.DGVFont)
            Assert.Equal("5 Font Size", OnUi(Function() f.tssFontSize.Text))
        Finally
            ' Ctrl is released in Finally so later code does not see it held down.
            HoldCtrl(False)
        End Try
        ' Without Ctrl the keys change nothing.
        press(Keys.Oemplus)
        Assert.Equal(5, Settings.DGVFont)
        OnUi(Sub() f.Dispose())
    End Sub

    <Fact>
    Public Sub ClosingAsksToSaveChangedSitesClosesTheXmlAndStoresTheWindowSize()
        Dim f = NewForm()
        ' The dirty flag makes closing ask about saving; "No" answers that single question.
        Form1.SitesDirtyFlag = True
        OnUi(Sub() f.Size = New Drawing.Size(900, 300))
        ' Form1_Closing is called directly with a new CancelEventArgs, so the closing steps run
        ' while the form itself stays open until Dispose.
        Dim asked = Answering(Sub() CallOn(f, "Form1_Closing", f, New CancelEventArgs()), "No")
        Assert.Single(asked)
        ' The session XML, named stamp in the test directory, ends with its closing root tag after
        ' the close.
        Assert.EndsWith("</VTC_M2_stamp>", File.ReadAllText(Dir & "/stamp.xml"))
        Assert.Equal((900, 300), (Settings.FormSizeWidth, Settings.FormSizeHeight))
        OnUi(Sub() f.Dispose())
    End Sub
End Class
