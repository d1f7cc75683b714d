Imports System.Drawing
Imports VTCM2

''' <summary>The monitor against the codec stand-in.</summary>
Public Class MonitorTests

    ''' <summary>
    ''' Runs body against a new Form1 whose one site is a started codec stand-in, with the monitor
    ''' running; prepare runs before the monitor starts.
    ''' </summary>
    Private Shared Sub Monitoring(codecPassword As String, name As String, sitePassword As String, body As Action(Of Form1, StandIn), Optional prepare As Action(Of Form1) = Nothing)
        Using codec As New StandIn(codecPassword, name)
            ' NewForm zeroes sitecount and clears mySites, so the site can only be added after it,
            ' and prepare runs before the site exists or the monitor starts.
            Dim f = NewForm()
            prepare?.Invoke(f)
            AddSite("127.0.0.1", codec.Port, sitePassword)
            StartMonitor(f)
            Try
                body(f, codec)
            Finally
                StopMonitor(f)
            End Try
        End Using
    End Sub

    <Fact>
    Public Sub MonitorFollowsLoginCallStatisticsAndHangup()
        ' The prepare argument below sets TimeOutInCall to 1000 before StartMonitor, so it is in
        ' force from the first poll.
        Monitoring("secret", "BoardRoom-East", "secret",
                   Sub(f, codec)
                       ' With the logging timer off, nothing but the calls this test makes writes
                       ' session records, so the single-record check after dialling and the before
                       ' + 1 count after the hand-made tick hold.
                       OnUi(Sub() f.Timer_XML.Enabled = False)
                       ' Login: Password Sent, Paired, then the keep-alive answer; identity cells filled.
                       WaitFor("keep-alive", Function() Cell(f, 0, "dgvCS") = "KA:Rx")
                       Assert.Equal("BoardRoom-East", Cell(f, 0, "dgv_systemName"))
                       WaitFor("identity", Function() Cell(f, 0, "dgv_Model") = "Group BoardRoom-East")
                       Assert.Equal("SN" & codec.Port & "BoardRoom-East", Cell(f, 0, "dgv_SerialNumber"))
                       Dim queue = OnUi(Function() Forms().debug_output.lb_queue.Items.Cast(Of String)().ToList())
                       Assert.Contains(queue, Function(l) l.StartsWith("FQ: ") AndAlso l.EndsWith("|0|Paired|127.0.0.1:" & codec.Port & ": Paired"))
                       ' The debug list is expected to keep its newest line selected.
                       Assert.Equal(OnUi(Function() Forms().debug_output.lb_queue.Items.Count - 1), OnUi(Function() Forms().debug_output.lb_queue.SelectedIndex))
                       Assert.Equal("1 Sites", OnUi(Function() f.TSS_Site.Text))

                       ' An outgoing call: green row, far end, speed, then statistics.
                       codec.Send("dial Far1 5551 384")
                       WaitFor("connected", Function() f.DGV.Rows(0).DefaultCellStyle.BackColor = Color.LimeGreen)
                       Assert.Equal("Far1 \ 5551", Cell(f, 0, "dgvFE"))
                       Assert.Equal("384", Cell(f, 0, "dgvSpeed"))
                       Assert.Equal("outgoing", Cell(f, 0, "dgvIO"))
                       ' The outgoing connecting state wrote one record at once.
                       Assert.Single(Rows("select * from vtc_m2"))
                       Assert.Single(File.ReadAllLines(Dir & "/stamp.csv").Skip(1))
                       WaitFor("statistics", Function() Cell(f, 0, "dgv_xrate") = "384K/384K" AndAlso Cell(f, 0, "dgv_ctp") = "H.239/H.239")
                       Assert.Equal("AES-BoardRoom-East", Cell(f, 0, "dgv_dc"))
                       Assert.Equal("320K/320K", Cell(f, 0, "dgv_vru"))
                       ' The pattern matches a call duration under ten seconds.
                       WaitFor("duration", Function() Cell(f, 0, "dgvDuration") Like "00:00:0#")
                       Assert.Equal("1 Active Calls", OnUi(Function() f.TSS_ActiveCalls.Text))

                       ' New packet loss turns the loss cells pink.
                       codec.Send("loss 40")
                       WaitFor("loss", Function() Cell(f, 0, "dgv_pktloss") = "40")
                       WaitFor("pink", Function() f.DGV.Rows(0).Cells("dgv_pktloss").Style.BackColor = Color.LightPink AndAlso
                                    f.DGV.Rows(0).Cells("dgv_ppktloss").Style.BackColor = Color.Pink)

                       ' Session logging: each tick logs the site in a call to the .xml, .csv and vtc_m2.
                       Dim before = Rows("select * from vtc_m2").Count
                       Dim at = Date.Now
                       CallOn(f, "Timer_XML_Tick", Nothing, EventArgs.Empty)
                       Dim stored = Rows("select * from vtc_m2")
                       ' Stamps are on the 24-hour clock.
                       Assert.InRange(Date.ParseExact(stored.Last()("Time_Stamp"), "yyyy-MM-dd HH:mm:ss.ff", Nothing), at.AddSeconds(-1), Date.Now)
                       Assert.Equal(before + 1, stored.Count)
                       Assert.Equal("127.0.0.1:" & codec.Port, stored.Last()("IP_Address"))
                       Assert.Equal("384", stored.Last()("Call_Rate_Tx"))
                       Assert.Equal("384", stored.Last()("Call_Rate_Rx"))
                       Assert.Contains("<Call_Rate_Tx>384</Call_Rate_Tx><Call_Rate_Rx>384</Call_Rate_Rx>", File.ReadAllText(Dir & "/stamp.xml"))
                       Dim csv = File.ReadAllLines(Dir & "/stamp.csv").Last()
                       Assert.Contains(",127.0.0.1:" & codec.Port & "," & codec.Port & ",", csv)
                       Assert.Contains(",outgoing,", csv)
                       ' Tx rate, Rx rate and then the 40 lost packets sit side by side in the CSV
                       ' row.
                       Assert.Contains(",384,384,40,", csv)

                       ' Hangup: white row, and the .cdr holds a record for each call state.
                       codec.Send("hangup")
                       WaitFor("ended", Function() Cell(f, 0, "dgvStatus") = "disconnected" AndAlso f.DGV.Rows(0).DefaultCellStyle.BackColor = Color.White)
                       Dim cdr = File.ReadAllLines(Dir & "/stamp.cdr")
                       ' One header line, written by NewForm, plus one record each for connecting,
                       ' connected, disconnecting and disconnected.
                       Assert.Equal(5, cdr.Length)
                       Assert.Contains("connecting,=""384""", cdr(1))
                       ' The record's key starts with the call's start time, here its own time.
                       Dim fields = cdr(1).Split(","c)
                       ' The two key characters from index 10 must equal the hour in the third
                       ' field, so a run that crosses an hour boundary between the record and its
                       ' key would fail here.
                       Assert.Equal(CInt(fields(2).Trim("="c, """"c).Split(":"c)(0)), CInt(fields(0).Substring(10, 2)))
                       Assert.Contains(",disconnected,", cdr(4))
                   End Sub,
                   Sub(f) SetF(f, "TimeOutInCall", 1000))
    End Sub

    <Fact>
    Public Sub MonitorKeepsTakingQueueLinesWhileASiteFailsItsPassword()
        Monitoring("right", "Secure-Room-West", "wrong",
                   Sub(f, codec)
                       ' Each failed session ends its worker, and the monitor restarts it.
                       Dim lines = Function() Forms().debug_output.lb_queue.Items.Cast(Of String)()
                       ' Reaching six failure lines therefore needs more than one session, which
                       ' shows that workers are restarted while the queue keeps being read.
                       WaitFor("many lines", Function() lines().Count(Function(l) l.EndsWith("|0|Password failed")) >= 6, 40)
                       Assert.Contains(lines(), Function(l) l.EndsWith("|0|Unable to connect! Re-try."))
                   End Sub)
    End Sub

    <Fact>
    Public Sub BypassedSiteIsNotRestartedUntilBypassedAgain()
        Monitoring("", "Lobby-Display-Codec", "",
                   Sub(f, codec)
                       WaitFor("paired", Function() Cell(f, 0, "dgvCS") = "KA:Rx")
                       Dim worker = Function() CType(GetF(f, "myThread"), Thread())(0)
                       Dim first = worker()
                       ' This points the bypass menu item at row 0, the only site.
                       Form1.currentRow = 0
                       OnUi(Sub() f.BypassSiteToolStripMenuItem.PerformClick())
                       ' Bypassing ends the first worker within ten seconds.
                       Assert.True(first.Join(10000))
                       Thread.Sleep(1500)
                       ' A second and a half later the slot still holds that same ended thread, so
                       ' no restart happened while the site was bypassed.
                       Assert.Same(first, worker())
                       Assert.True(OnUi(Function() f.DGV.Rows(0).Visible))
                       ' A second click lifts the bypass, and a new, live worker takes the slot.
                       OnUi(Sub() f.BypassSiteToolStripMenuItem.PerformClick())
                       WaitFor("restarted", Function() worker() IsNot first AndAlso worker().IsAlive)
                   End Sub)
    End Sub

    <Fact>
    Public Sub SqlLogStoresApostrophesAsWrittenAndLogsFailures()
        Dim f = NewForm()
        AddSite("codec-a", 2424)
        OnUi(Sub()
                 f.DGV.Rows.Add({"0"})
                 f.DGV.Rows(0).Cells("dgv_systemName").Value = "O'Brien's Room"
             End Sub)
        ' Only active sites are logged by the tick, so this is what makes the row be written.
        CType(GetF(f, "siteActive"), Boolean())(0) = True
        SetF(f, "Debug_Show_Flag", True)
        CallOn(f, "Timer_XML_Tick", Nothing, EventArgs.Empty)
        ' In debug mode the statement is also listed in the debug window.
        Assert.StartsWith("Insert into vtc_m2 values ('0','", OnUi(Function() CStr(Forms().debug_output.lb_debug.SelectedItem)))
        Dim row = Rows("select * from vtc_m2").Single()
        Assert.Equal("O'Brien's Room", row("System_Name"))
        ' Cells that were never filled are expected to be stored as "---".
        Assert.Equal("---", row("Call_Rate_Rx"))
        ' On a later start the table exists: the failure is only logged.
        CallOn(f, "BuildSQLTable")
        Assert.Contains("SQL_Execute failure:", File.ReadAllText(Dir & "/stamp.log"))
        ' The form was created on the UI thread, so it is disposed there too.
        OnUi(Sub() f.Dispose())
    End Sub

    <Fact>
    Public Sub FadeMeChangesOpacityOnlyWithAutoFade()
        Dim f = NewForm()
        CallOn(f, "FadeMe", 0.4)
        Assert.Equal(1.0, OnUi(Function() f.Opacity))
        ' Settings keep AutoFade on until the next NewForm calls Reset; the tests run one at a
        ' time, so no other test sees it.
        Settings.AutoFade = True
        CallOn(f, "FadeMe", 0.4)
        ' Opacity is compared to two decimal places, since the stored value need not be exactly
        ' 0.4.
        Assert.Equal(0.4, OnUi(Function() f.Opacity), 2)
        OnUi(Sub() f.Dispose())
    End Sub
End Class
