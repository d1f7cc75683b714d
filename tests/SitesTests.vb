Imports VTCM2

''' <summary>The site list: import, add, edit, remove, save and AutoStart.</summary>
Public Class SitesTests

    ''' <summary>
    ''' Returns the first four fields of site n from the shared Form1.mySites array. The assertions
    ''' below read them as address with port, port, user and password, so one Assert.Equal checks a
    ''' whole site record.
    ''' </summary>
    Private Shared Function Site(n As Integer) As String()
        Return Enumerable.Range(0, 4).Select(Function(i) Form1.mySites(n, i)).ToArray()
    End Function

    Private Shared Function Import(f As Form1, file As String) As List(Of String)
        ' Clicks Import Sites, answers the file prompt with the given path, and then answers "No"
        ' to the question that follows. The AutoStart test shows that this question otherwise
        ' comes before monitoring starts.
        Return Answering(Sub() f.ImportSitesToolStripMenuItem.PerformClick(), "Open:" & file, "No")
    End Function

    <Fact>
    Public Sub ImportSitesTakesMissingFieldsFromGlobalPreferences()
        ' The global defaults are set before the form is built, so the import has them to fill the
        ' fields that a CSV line leaves out.
        Dim f = NewForm(Sub()
                            Settings.GlobalUserID = "globaluser"
                            Settings.GlobalPassword = "globalpw"
                            Settings.GlobalPort = 2525
                        End Sub)
        ' Worked example: "codec-a:23,operator,pw1,2424" is expected as codec-a:2424, so the
        ' fourth field's port replaces the ":23" on the host. The bare line "codec-b" takes port,
        ' user and password from the globals, which gives codec-b:2525.
        File.WriteAllLines(Dir & "/sites.csv", {"codec-a:23,operator,pw1,2424", "codec-b"})
        Dim dialogs = Import(f, Dir & "/sites.csv")
        ' Two dialogs are expected, matching the two answers that Import gives: the file prompt
        ' and the question answered No.
        Assert.Equal(2, dialogs.Count)
        Assert.Equal(2, Form1.sitecount)
        Assert.Equal({"codec-a:2424", "2424", "operator", "pw1"}, Site(0))
        Assert.Equal({"codec-b:2525", "2525", "globaluser", "globalpw"}, Site(1))
        ' Field 11 keeps the bare host without a port. The browser test builds web page addresses
        ' from this same field.
        Assert.Equal("codec-b", Form1.mySites(1, 11))
        OnUi(Sub() f.Dispose())
    End Sub

    <Fact>
    Public Sub AutoStartImportsRememberedFileSkipsMalformedLineAndStartsWithoutAsking()
        Dim ports = {FreePort(), FreePort()}
        Dim f = NewForm(Sub()
                            Settings.AutoStartFlag = True
                            Settings.AutoStartDirectory = Dir & "/"
                            Settings.AutoStartSiteFileName = "auto.csv"
                        End Sub)
        ' The middle line has text after a closing quote, so it is malformed and is reported and
        ' skipped. The other two lines leave the password empty. Three lines therefore give a
        ' sitecount of two.
        File.WriteAllLines(Dir & "/auto.csv", {"127.0.0.1,admin,," & ports(0), """broken""x,admin", "127.0.0.1,admin,," & ports(1)})
        ' Only the malformed line is reported: no question before monitoring starts.
        Assert.Single(Answering(Sub() CallOn(f, "importSites"), "OK"))
        Try
            Assert.Equal(2, Form1.sitecount)
            ' Rows and their status cells fill in asynchronously, so the test waits until both
            ' dgvCS cells are non-empty before reading them. Nothing listens on the free ports, so
            ' row 1 is expected to show the connect failure.
            WaitFor("both sites started", Function() f.DGV.Rows.Count = 2 AndAlso
                        CStr(f.DGV.Rows(1).Cells("dgvCS").Value) <> "" AndAlso CStr(f.DGV.Rows(0).Cells("dgvCS").Value) <> "")
            ' Both addresses keep file order, so the skipped line takes no site slot.
            Assert.Equal("127.0.0.1:" & ports(0), Cell(f, 0, "dgvIPAddress"))
            Assert.Equal("127.0.0.1:" & ports(1), Cell(f, 1, "dgvIPAddress"))
            Assert.Equal("Unable to connect! Re-try.", Cell(f, 1, "dgvCS"))
        Finally
            ' The monitor is stopped in Finally, so its workers end even when an assertion fails.
            StopMonitor(f)
        End Try
    End Sub

    <Fact>
    Public Sub AddSiteWhenMonitorStartsWithNoSitesGivesTheSiteItsRowAndWorker()
        Using codec As New StandIn("secret", "Huddle-Room-North")
            Dim f = NewForm()
            ' Post queues the click without waiting, because with no sites Start Monitor opens the
            ' Add Site dialog. The test then polls for that dialog instead of blocking on it.
            Post(Sub() f.StartMonitorToolStripMenuItem1.PerformClick())
            Dim dialog = OnUi(Function() Forms().frm_Site)
            Try
                WaitFor("Add Site dialog", Function() dialog.Visible)
                OnUi(Sub()
                         dialog.tb_Site_IPAddress.Text = "127.0.0.1"
                         dialog.tb_Site_Port.Text = CStr(codec.Port)
                         dialog.tb_Site_Password.Text = "secret"
                         dialog.btn_Site_AddSite.PerformClick()
                     End Sub)
                ' After a site is added, addedFlag is set and the address box is cleared, which
                ' leaves the dialog ready for another site.
                Assert.True(Form1.addedFlag)
                Assert.Equal("", OnUi(Function() dialog.tb_Site_IPAddress.Text))
                WaitFor("paired", Function() Cell(f, 0, "dgvCS") = "KA:Rx")
                Assert.Equal("127.0.0.1:" & codec.Port, Cell(f, 0, "dgvIPAddress"))
                Assert.Equal(CStr(codec.Port), Cell(f, 0, "dgvSitePort"))
                ' The user box was never filled, and the stored user is "admin".
                Assert.Equal("admin", Form1.mySites(0, 2))
                OnUi(Sub() dialog.btn_Site_Cancel.PerformClick())
                ' Cancel disposes the dialog instead of only hiding it.
                Assert.True(dialog.IsDisposed)
            Finally
                StopMonitor(f)
            End Try
        End Using
    End Sub

    <Fact>
    Public Sub EditSiteStoresPortUserAndPasswordWithGlobalDefaults()
        Dim f = NewForm(Sub() Settings.GlobalUserID = "globaluser")
        AddSite("codec-a", 2424, "old")
        ' The user field is cleared after AddSite, so the editor has to supply the global user ID
        ' for a blank user.
        Form1.mySites(0, 2) = ""
        ' currentRow selects which site the editor loads.
        Form1.currentRow = 0
        OnUi(Sub()
                 ' The item is enabled by hand because PerformClick does nothing on a disabled
                 ' ToolStripItem.
                 f.EditSiteToolStripMenuItem.Enabled = True
                 f.EditSiteToolStripMenuItem.PerformClick()
             End Sub)
        Dim editor = OnUi(Function() Forms().Edit_Site)
        OnUi(Sub()
                 Assert.Equal("codec-a:2424", editor.tb_Site_IPAddress.Text)
                 Assert.Equal("globaluser", editor.tb_Site_UserName.Text)
                 editor.tb_Site_Port.Text = "2525"
                 editor.tb_Site_Password.Text = "new"
                 editor.btn_Site_Update.PerformClick()
             End Sub)
        ' The address keeps ":2424" while the port field becomes 2525, so an edit stores the port
        ' separately and does not rewrite the address.
        Assert.Equal({"codec-a:2424", "2525", "globaluser", "new"}, Site(0))
        Assert.True(Form1.SitesDirtyFlag)
        OnUi(Sub() f.Dispose())
    End Sub

    <Fact>
    Public Sub RemovedSiteIsHiddenAndLeftOutOfSavedFileWhichImportsBack()
        Dim f = NewForm()
        ' The form's private worker array is read by reflection. Each added site gets a background
        ' thread in slot sitecount - 1 that sleeps forever, so removing a site has a worker to
        ' end, and none of them holds the process open.
        Dim workers = CType(GetF(f, "myThread"), Thread())
        For Each host In {"codec-a", "codec-b", "codec-c"}
            AddSite(host, 2424, "pw-" & host)
            workers(Form1.sitecount - 1) = New Thread(Sub() Thread.Sleep(Timeout.Infinite)) With {.IsBackground = True}
            workers(Form1.sitecount - 1).Start()
            ' One grid row per site, in the same order as the sites, with the host in the first
            ' cell.
            OnUi(Sub() f.DGV.Rows.Add({host}))
        Next
        ' Monitor > Start enables Remove Site and Save Sites.
        OnUi(Sub()
                 f.RemoveSiteToolStripMenuItem.Enabled = True
                 f.SaveSitesToolStripMenuItem.Enabled = True
                 ' Making a cell in row 1 current selects codec-b for removal.
                 f.DGV.CurrentCell = f.DGV.Rows(1).Cells("dgvIPAddress")
             End Sub)
        Assert.Single(Answering(Sub() f.RemoveSiteToolStripMenuItem.PerformClick(), "Yes"))
        ' The row is hidden rather than deleted, so grid row indexes still line up with site
        ' indexes.
        Assert.False(OnUi(Function() f.DGV.Rows(1).Visible))
        ' Join returns True within five seconds only if removal ended the worker, which was
        ' sleeping with Timeout.Infinite.
        Assert.True(workers(1).Join(5000))
        Assert.True(Form1.SitesDirtyFlag)

        Dim saved = Dir & "/saved.csv"
        Answering(Sub() f.SaveSitesToolStripMenuItem.PerformClick(), "Save:" & saved)
        Assert.False(Form1.SitesDirtyFlag)
        ' The saved order is address, user, password, port, which differs from the mySites layout.
        ' The hidden codec-b is left out.
        Assert.Equal({"codec-a:2424,admin,pw-codec-a,2424", "codec-c:2424,admin,pw-codec-c,2424"}, File.ReadAllLines(saved))
        Dim g = NewForm()
        Import(g, saved)
        ' The Form1 fields are Shared, so importing on form g replaces the sites from form f. A
        ' count of two shows the removed site does not come back.
        Assert.Equal(2, Form1.sitecount)
        Assert.Equal({"codec-a:2424", "2424", "admin", "pw-codec-a"}, Site(0))
        Assert.Equal({"codec-c:2424", "2424", "admin", "pw-codec-c"}, Site(1))
        OnUi(Sub() f.Dispose())
        OnUi(Sub() g.Dispose())
    End Sub
End Class
