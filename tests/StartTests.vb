Imports System.Diagnostics
Imports VTCM2

''' <summary>The start and the help pages.</summary>
Public Class StartTests

    <Fact>
    Public Sub ProgramWritesSessionFilesThenStopsAtTheExpiryCheck()
        ' A fresh HOME under the temp directory gives the program's Desktop logs, its .db file and
        ' user.config a place the test can search without leftovers from other runs.
        Dim home = Path.Combine(Path.GetTempPath(), "vtcm2-home-" & Guid.NewGuid().ToString("N"))
        IO.Directory.CreateDirectory(home)
        ' Runs the built VTCM2.exe under mono as a separate process, with the path quoted so
        ' spaces in it survive.
        Dim start As New ProcessStartInfo("mono", """" & Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "VTCM2.exe") & """") With {
            .UseShellExecute = False, .WorkingDirectory = home}
        start.EnvironmentVariables("HOME") = home
        ' MONO_IOMAP=all makes Mono resolve paths without regard to case or slash direction.
        start.EnvironmentVariables("MONO_IOMAP") = "all"
        ' Taken before launch, this is the earliest time the session stamp may show.
        Dim started = Date.Now
        Using p = Process.Start(start)
            Try
                Dim logs = Path.Combine(home, "Desktop", "VTCM2_Logs")
                Dim deadline = DateTime.Now.AddSeconds(30)
                ' Polls every 200 ms, for up to 30 s, until exactly one .cdr file exists under the
                ' logs and one .db file exists in home.
                Do Until IO.Directory.Exists(logs) AndAlso IO.Directory.GetFiles(logs, "*.cdr", SearchOption.AllDirectories).Length = 1 AndAlso
                         IO.Directory.GetFiles(home, "*.db").Length = 1
                    Assert.True(DateTime.Now < deadline, "no session files")
                    Thread.Sleep(200)
                Loop
                ' Gives the start time to reach the expiry message before the checks below.
                Thread.Sleep(3000)
                Dim session = IO.Directory.GetDirectories(logs).Single()
                Dim stamp = Path.GetFileName(session)
                ' The session is named by its start time, on the 24-hour clock.
                Assert.InRange(Date.ParseExact(stamp, "yyyyMMddHHmmssf", Nothing), started.AddSeconds(-1), Date.Now)
                ' The XML holds only the declaration and the opening root element; the closing tag
                ' is written when the form closes.
                Assert.Equal({"<?xml version=""1.0"" encoding=""UTF-8""?>", "<VTC_M2_" & stamp & ">"}, File.ReadAllLines(Path.Combine(session, stamp & ".xml")))
                ' A leading byte order mark is trimmed before the header text is compared.
                Assert.StartsWith("Count,Time_Stamp,IP_Address,Site_Port,", File.ReadAllText(Path.Combine(session, stamp & ".csv")).TrimStart(ChrW(&HFEFF)))
                Assert.StartsWith("Call Identifier, Start Date,", File.ReadAllText(Path.Combine(session, stamp & ".cdr")).TrimStart(ChrW(&HFEFF)))
                ' The program waits at the expiry message: the start ran no further than the check,
                ' so the help pages behind it have not cleared firstTimer.
                Assert.False(p.HasExited)
                ' The settings file lives somewhere under ~/.local. The regex finds the firstTimer
                ' entry and checks that its value is still True.
                Dim config = IO.Directory.GetFiles(Path.Combine(home, ".local"), "user.config", SearchOption.AllDirectories).Single()
                Assert.Matches("name=""firstTimer""[^/]*<value>True</value>", File.ReadAllText(config))
            Finally
                ' Kill runs in Finally because the program waits at the message and never exits on
                ' its own.
                p.Kill()
            End Try
        End Using
    End Sub

    <Fact>
    Public Sub StartBuildsCsvHeaderAllColumnsMenuAndDefaultView()
        Dim f = NewForm()
        ' The session CSV header is a single line. Splitting it on commas gives the 80 column
        ' names checked below.
        Dim header = File.ReadAllLines(Dir & "/stamp.csv").Single().TrimStart(ChrW(&HFEFF)).Split(","c)
        Assert.Equal(80, header.Length)
        Assert.Equal({"Call_Rate_ Tx", "Call_Rate_ Rx", "Packet_Loss", "Percent_Packet_Loss"}, header.Skip(33).Take(4))
        Assert.Equal("Num_Calls", header(28))
        ' Sixty-one items run from index 0 to 60, so the assertion after this reads the last one,
        ' dgv_Call.
        Assert.Equal(61, OnUi(Function() f.AllColumnsToolStripMenuItem.DropDownItems.Count))
        Assert.Equal("dgv_Call", OnUi(Function() f.AllColumnsToolStripMenuItem.DropDownItems(60).Name))
        ' The Default view is applied: the time stamp is hidden, the call rate shown.
        Assert.False(OnUi(Function() f.DGV.Columns("dgv_TimeStamp").Visible))
        Assert.True(OnUi(Function() f.DGV.Columns("dgv_xrate").Visible))
        OnUi(Sub() f.Dispose())
    End Sub

    <Fact>
    Public Sub HelpShowsTwoPagesAndClearsFirstTimer()
        Dim f = NewForm()
        ' Two OK answers walk through both help pages, and finishing them clears firstTimer.
        Dim pages = Answering(Sub() f.HelpToolStripMenuItem.PerformClick(), "OK", "OK")
        Assert.Equal(2, pages.Count)
        Assert.False(Settings.firstTimer)
        ' Cancel on the first page ends the help.
        Assert.Single(Answering(Sub() f.HelpToolStripMenuItem.PerformClick(), "Cancel"))
        OnUi(Sub() f.Dispose())
    End Sub
End Class
