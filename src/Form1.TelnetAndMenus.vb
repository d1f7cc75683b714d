Imports System.Threading
Imports System.Net
Imports System.Net.Sockets
Imports System.IO
Imports System.ComponentModel

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs one site's whole telnet session on the calling thread and returns only when the session
    ''' ends or the connection fails. It connects, answers the password prompt, sends a batch of
    ''' queries once paired, then reads lines until the far end closes the connection. Each line is
    ''' matched by content, stored in the per-site arrays at index Which, and logged through ATLB2.
    ''' A receive timeout does not end the loop: it acts as a keep-alive tick that re-polls the
    ''' system.
    ''' </summary>
    Private Sub GetTelnet(Which As Integer)

        Dim client As New Net.Sockets.TcpClient
        Dim Reader As StreamReader
        Dim Writer As StreamWriter

        Dim line As String
        Dim toks() As String

        Dim totalCalls As Integer = 0

        ' Both timeouts are in milliseconds: Timeout seconds times 1000, scaled by socketTimeOut.
        ' The receive timeout is shortened to TimeOutInCall while a call is connected and restored
        ' to this value on disconnect.
        client.ReceiveTimeout = My.Settings.Timeout * 1000 * socketTimeOut
        client.SendTimeout = My.Settings.Timeout * 1000 * socketTimeOut

        ' mySites(Which, 0) must contain a colon, and only the text before it is used as the host,
        ' so "room1:24" gives "room1". Without a colon, IndexOf returns -1 and Substring throws
        ' here, outside the Try.
        Dim host As String = mySites(Which, 0)
        host = host.Substring(0, host.IndexOf(":"))

        Try
            client.Connect(host, mySites(Which, 1))
            Reader = New StreamReader(client.GetStream())
            Writer = New StreamWriter(client.GetStream())

            ' AutoFlush pushes each command onto the socket as it is written. Without it, the
            ' commands would sit in the writer's buffer while the loop blocks in ReadLine.
            Writer.AutoFlush = True

            ' WriteLine already adds a line break, so each command is followed by an empty line as
            ' well.
            Writer.WriteLine("callinfo all" & vbCrLf)  'get System to list any items in queue as well.
            While True
                Try
                    ' When ReceiveTimeout expires, ReadLine throws and control goes to the inner
                    ' Catch below, which polls the system and then lets the loop read again.
                    line = Reader.ReadLine
                    ' The "->" prompt marker is removed so that a reply printed after a prompt
                    ' still matches the Contains and StartsWith tests below.
                    line = line.Replace("->", "")
                    toks = line.Split(",")  '0       1      2            3            4            5          6           7        8           9          10         11      12      13          14          15       16
                    'llip: h323enable,sipenable, h323gateway, gatekeeperip, localuri, localsipuri, numgkregs, sipproxy, nummbrs, autoanswer, microphones, numhops, maxcall, numairs, maxconfsize, h323name, cryptoalgorithm,speedlimit,e164ext,modelnumber,maxalerttime,classid, audioplat,  Mac Addr., canreregister, sipproxyport, iduinterfacesw, codecvalue, passswword, corefile, myClassID, H323 security, SIP security, SNMP IP, SNMP Port, snmpenable, systemsetting UseDhcp SIP, Camera, Camera, sipsslport, altrtp, DNS, deviceport, SettingIDHex,Location, Sectaken, Bandwidth on hold, @echo?
                    If toks.Length > 40 Then
                        ' A line with more than 40 comma-separated fields is the long record
                        ' described in the comment above. It is logged whole, and may be logged
                        ' again by the Case Else below.
                        ATLB2(Which, "|" & Which.ToString & "|" & line & "|")
                    End If
                    ' toks is re-split on colons for the case tests below, so toks(3) is the text
                    ' between the third and fourth colons.
                    toks = line.Split(":")
                    ' Select Case True runs only the first case whose test is true, so order
                    ' matters. For example, a "callinfo:" line with ":connected:" is handled by
                    ' the callinfo case, and a "Password:" line never reaches the later tests.
                    Select Case True

                        Case line.Contains("Password:")
                            ATLB2(Which, "|" & Which.ToString & "|0|Password Sent")
                            ' mySites(Which, 3) holds the password sent for this site.
                            Writer.WriteLine(mySites(Which, 3) & vbCrLf)

                        Case line.Contains(" -- password failed, retry --")
                            ATLB2(Which, "|" & Which.ToString & "|0|Password failed")

                        ' This greeting marks a successful login. The queries below fill the
                        ' Model, uptime, extension, name and SIP fields that the later cases
                        ' parse.
                        Case line.Contains("Hi, my name")
                            ATLB2(Which, "|" & Which.ToString & "|0|Paired|" & mySites(Which, 0) & ": Paired")
                            ATLB2(Which, "|" & Which.ToString & "|" & line & "|")

                            Writer.WriteLine("callinfo all" & vbCrLf)  'get data on any calls currently in system.
                            Writer.WriteLine("notify callstatus" & vbCrLf)
                            Writer.WriteLine("notify mutestatus" & vbCrLf)
                            Writer.WriteLine("uptime get" & vbCrLf)

                            ' The sleeps split the queries into batches spaced EndpointDelay
                            ' milliseconds apart. This thread reads nothing until the whole batch
                            ' has been sent.
                            Threading.Thread.Sleep(My.Settings.EndpointDelay)

                            Writer.WriteLine("e164ext get" & vbCrLf)
                            Writer.WriteLine("h323name get" & vbCrLf)
                            Writer.WriteLine("gatekeeperip get" & vbCrLf)

                            Threading.Thread.Sleep(My.Settings.EndpointDelay)

                            Writer.WriteLine("systemsetting get sipusername" & vbCrLf)
                            Writer.WriteLine("systemsetting get sipaccountname" & vbCrLf)
                            Writer.WriteLine("systemsetting get sipregistrarserver" & vbCrLf)
                            Writer.WriteLine("systemsetting get sipproxyserver" & vbCrLf)

                            Threading.Thread.Sleep(My.Settings.EndpointDelay)

                            Writer.WriteLine("systemsetting get iph323enable" & vbCrLf)
                            Writer.WriteLine("systemsetting get sipenable" & vbCrLf)
                            Writer.WriteLine("mute near get" & vbCrLf)
                            Writer.WriteLine("serialnum" & vbCrLf)

                            StartTimes(Which) = Now()

                        Case line.Contains("system is not in a call")
                            ATLB2(Which, "|" & Which.ToString & "|0|KA:Rx|" & mySites(Which, 0))

                        ' A callinfo line for an existing connected call switches the site into
                        ' in-call mode: the site is marked active and the shorter in-call receive
                        ' timeout is used.
                        Case line.Contains("callinfo:")
                            If line.Contains(":connected:") Then
                                siteActive(Which) = True
                                client.ReceiveTimeout = TimeOutInCall
                            End If
                            ATLB2(Which, "|" & Which.ToString & "|" & line & "|")

                        Case line.Contains("notification:callstatus")
                            ' On disconnect, the site returns to idle mode and sends re-queries so
                            ' the grid reflects the ended call and the current uptime.
                            If line.Contains(":disconnected:") Then
                                client.ReceiveTimeout = My.Settings.Timeout * 1000 * socketTimeOut 'timeout
                                siteActive(Which) = False
                                Writer.WriteLine("callinfo all" & vbCrLf)
                                Writer.WriteLine("whoami" & vbCrLf)
                                Writer.WriteLine("uptime get" & vbCrLf)
                                ATLB2(Which, "|" & Which.ToString & "|" & line & "|")
                            End If
                            If line.Contains(":ringing:") Then
                                ' Converting Now to a string and back drops the fractional
                                ' seconds. Durations computed by the one-second timer then step on
                                ' whole seconds.
                                StartTimes(Which) = CDate(DateTime.Now.ToString)
                                ATLB2(Which, "|" & Which.ToString & "|" & line & "|")
                            End If
                            If line.Contains(":connecting:") Then
                                ATLB2(Which, "|" & Which.ToString & "|" & line & "|")
                            End If
                            If line.Contains(":disconnecting:") Then
                                ATLB2(Which, "|" & Which.ToString & "|" & line & "|")
                            End If
                            If line.Contains(":connected:") Then
                                StartTimes(Which) = CDate(DateTime.Now.ToString)
                                ' Slot 10 keeps the connect time as text. Slot 7 keeps the colon
                                ' field shown as the call ID in the grid. Slot 18 is reset to zero
                                ' for the new call.
                                mySites(Which, 10) = DateTime.Now.ToString
                                mySites(Which, 7) = toks(3)
                                client.ReceiveTimeout = TimeOutInCall
                                mySites(Which, 18) = 0
                                siteActive(Which) = True
                                ATLB2(Which, "|" & Which.ToString & "|" & line & "|")
                                ATLB2(Which, "|" & Which.ToString & "|0| Poll Statistics | ")
                                ' Statistics are requested at once on connect. The inner Catch
                                ' requests them again on each receive timeout while the site stays
                                ' active.
                                Writer.WriteLine("netstats" & vbCrLf)
                                Writer.WriteLine("advnetstats" & vbCrLf)
                                Writer.WriteLine("mute far get")
                            End If

                        Case line.Contains("call:0")
                            ATLB2(Which, "|" & Which.ToString & "|" & line & "|")

                        Case line.Contains("tapl:")
                            ATLB2(Which, "|" & Which.ToString & "|" & line & "|")

                        Case line.Contains("tvp:")
                            ATLB2(Which, "|" & Which.ToString & "|" & line & "|")

                        Case line.Contains("tvru:")
                            ATLB2(Which, "|" & Which.ToString & "|" & line & "|")

                        Case line.Contains("tvj:")
                            ATLB2(Which, "|" & Which.ToString & "|" & line & "|")

                        Case line.Contains("tcr:")
                            ATLB2(Which, "|" & Which.ToString & "|" & line & "|")

                        Case line.Contains("tcfr:")
                            ATLB2(Which, "|" & Which.ToString & "|" & line & "|")

                        ' The "Total Calls:" line and the lines below are fixed-width: the value
                        ' always starts at character 21. A matching line shorter than 21
                        ' characters throws and is handled by the inner Catch.
                        Case line.StartsWith("Total Calls:")
                            totalCalls = CInt(line.Substring(21))
                            CallCount(Which) = totalCalls
                            siteCallCount(Which) = totalCalls

                        Case line.StartsWith("Model:")
                            siteModel(Which) = line.Substring(21)

                        Case line.StartsWith("Software Version:")
                            siteSoftwareVersion(Which) = line.Substring(21)

                        Case line.StartsWith("Serial Number:")
                            siteSerialNumber(Which) = line.Substring(21)

                        Case line.StartsWith("Build Information:")
                            siteBuild(Which) = line.Substring(21)

                        Case line.StartsWith("Time In Last Call:")
                            siteTimeInLastCall(Which) = line.Substring(21)

                        Case line.StartsWith("Total Time In Calls:")
                            siteTotalTimeInCalls(Which) = line.Substring(21)

                        ' Uptime replies are recognised only by wording, a line with "Hour" plus
                        ' "Day" or "Minute". LTrim removes the leading padding before the text is
                        ' stored.
                        Case line.Contains("Hour") AndAlso (line.Contains("Day") Or line.Contains("Minute"))
                            siteUpTime(Which) = LTrim(line)

                        Case line.Contains("e164ext ")
                            ' The echo of the sent "e164ext get" command also contains "e164ext ",
                            ' so it is skipped here. Only the reply is stored.
                            If Not line.Contains("e164ext get") Then
                                ' GetInfo drops the name plus one separator, so "e164ext 1234"
                                ' gives "1234".
                                e164ext(Which) = GetInfo(line, "e164ext")
                                ATLB2(Which, "|" & Which.ToString & "|" & line & "|")
                            End If

                        Case line.Contains("h323name ")
                            If Not (line.Contains("h323name get")) Then
                                h323name(Which) = GetInfo(line, "h323name")
                                ATLB2(Which, "|" & Which.ToString & "|" & line & "|")
                            End If

                        Case line.Contains("gatekeeperip ")
                            If Not line.Contains("gatekeeperip get") Then
                                gatekeeperip(Which) = GetInfo(line, "gatekeeperip")
                                ATLB2(Which, "|" & Which.ToString & "|" & line & "|")
                            End If

                        ' The echoed command "systemsetting get sipusername" has "get" between the
                        ' two words, so it does not match this test and needs no filter. For
                        ' "systemsetting sipusername abc", GetInfo takes Substring(26) and returns
                        ' "abc".
                        Case line.Contains("systemsetting sipusername")
                            sipusername(Which) = GetInfo(line, "systemsetting sipusername")
                            ATLB2(Which, "|" & Which.ToString & "|" & line & "|")


                        Case line.Contains("systemsetting sipaccountname")
                            sipaccountname(Which) = GetInfo(line, "systemsetting sipaccountname")
                            ATLB2(Which, "|" & Which.ToString & "|" & line & "|")

                        Case line.Contains("systemsetting sipproxyserver")
                            sipproxyserver(Which) = GetInfo(line, "systemsetting sipproxyserver")
                            ATLB2(Which, "|" & Which.ToString & "|" & line & "|")


                        Case line.Contains("systemsetting sipregistrarserver")
                            sipregistrarserver(Which) = GetInfo(line, "systemsetting sipregistrarserver")
                            ATLB2(Which, "|" & Which.ToString & "|" & line & "|")

                        Case line.Contains("systemsetting sipenable")
                            sipenabled(Which) = GetInfo(line, "systemsetting sipenable")
                            ATLB2(Which, "|" & Which.ToString & "|" & line & "|")


                        Case line.Contains("systemsetting iph323enable")
                            iph323enabled(Which) = GetInfo(line, "systemsetting iph323enable")
                            ATLB2(Which, "|" & Which.ToString & "|" & line & "|")

                        Case line.Contains("notification:mutestatus:near")
                            ATLB2(Which, "|" & Which.ToString & "|" & line & "|")

                        Case Else
                            ATLB2(Which, "|" & Which.ToString & "|" & line & "|")

                    End Select
                Catch ex As Exception
                    ' This block runs after any failure while reading or parsing, most often a
                    ' receive timeout. It re-requests call info, and uptime only for model names
                    ' containing "Group" or "Centro".
                    Writer.WriteLine("callinfo all" & vbCrLf)
                    If siteModel(Which).Contains("Group") Then Writer.WriteLine("uptime get" & vbCrLf)
                    If siteModel(Which).Contains("Centro") Then Writer.WriteLine("uptime get" & vbCrLf)
                    If siteActive(Which) = False Then
                        ' "Cycle" is logged only while the site is idle; in a call, the statistics
                        ' poll below runs instead.
                        ATLB2(Which, "|" & Which.ToString & "|1|Cycle | ")
                    End If
                    ' Only a connection closed by the remote side ends the loop, after which the
                    ' client is closed at the bottom. Any other exception keeps the session
                    ' reading.
                    If ex.Message.Contains("connection was forcibly closed") Then
                        'An existing connection was forcibly closed by the remote host
                        ATLB2(Which, "|" & Which.ToString & "|2|:forcibly Closed | ")
                        Exit While
                    Else
                        If siteActive(Which) = True Then
                            Writer.WriteLine("netstats" & vbCrLf)
                            Writer.WriteLine("advnetstats" & vbCrLf)
                        End If
                    End If
                End Try
            End While
        Catch ex As Exception

            Dim temp As String = ""
            ' Connection failures are detected from the exception text: a refused connection gets
            ' its own message, and every other failure gets a generic retry message.
            If ex.Message.Contains("target machine actively refused it") Then
                temp = "Port 24 did not open."
            Else
                temp = "Unable to connect! Re-try."
            End If
            ATLB2(Which, "|" & Which.ToString & "|0|" & temp)
            ' The method returns five seconds after a failed connect, not at once.
            Threading.Thread.Sleep(5000)
        End Try

        client.Close()

    End Sub

    ''' <summary>
    ''' Returns the text after s plus one separator character, whatever that character is. For
    ''' example, GetInfo("h323name Room", "h323name") returns "Room". A line of exactly s.Length + 1
    ''' characters gives an empty string, and a shorter line throws.
    ''' </summary>
    Public Function GetInfo(line As String, s As String) As String
        Return line.Substring(s.Length + 1)
    End Function

    ''' <summary>
    ''' Records one status message for a site. The line gets a timestamp and is added to the shared
    ''' queue every time, and is also appended to a per-site log file when SaveStats is on. Messages
    ''' use the "|site|code|text" form built by GetTelnet, with the site index in the second field.
    ''' </summary>
    Private Sub ATLB2(which As Object, msg As Object)
        Dim dt As String = DateTime.Now.ToString
        ' The log file name comes from the site list name by replacing ".csv" with the site number
        ' and ".log", so "sites.csv" for site 3 gives "sites3.log" in the folder held by path.
        Dim filepath As String = path & "\" & SiteFileName.Replace(".csv", which.ToString & ".log")
        If My.Settings.SaveStats Then
            Try
                ' The final True argument appends to the file instead of overwriting it, so each
                ' call adds one timestamped line.
                My.Computer.FileSystem.WriteAllText(filepath, dt + " " + msg + vbCrLf, True)
            Catch ex As Exception
                MsgBox("ATLB2(" & which & ") had a failure writing.  Please note this to Alex." & vbCrLf & msg & vbCrLf & ex.Message)
            End Try
        End If

        ' Each site's GetTelnet calls this from its own thread, so the lock keeps concurrent
        ' Enqueue calls on queueData apart.
        SyncLock Form1.queueData.SyncRoot
            Form1.queueData.Enqueue(dt + " " + msg)
        End SyncLock
    End Sub

    ''' <summary>
    ''' Appends one timestamped line to the general log file made from logfileDirectory and
    ''' logFileName. A write error is shown in a message box and is not rethrown.
    ''' </summary>
    Private Sub gmlogx(msg As Object)
        Dim currentTime As String
        currentTime = DateTime.Now.ToString
        Try
            My.Computer.FileSystem.WriteAllText(logfileDirectory & logFileName, currentTime & " " & msg.ToString & vbCrLf, True)
        Catch ex As Exception
            MsgBox("gmlogx had a failure.  Please note this for Alex. " + vbCrLf + msg + vbCrLf + ex.Message)
        End Try

    End Sub

    Private Sub oneSecondTimer_Tick(sender As Object, e As EventArgs) Handles oneSecondTimer.Tick
        Dim VisRow As Integer = 0
        Dim currentTime As DateTime = DateTime.Now
        Dim NowTime As System.TimeSpan = currentTime.TimeOfDay

        ' LastMouseClickTime is a time of day in milliseconds, pushed ahead by each cell click.
        ' For example, a click at 10:00:00 with SelectionTimeOut 30 gives 36,030,000, so the
        ' selection is cleared on the first tick after 10:00:30.
        If NowTime.TotalMilliseconds > LastMouseClickTime Then
            If DGV.SelectedRows.Count > 0 Then
                DGV.ClearSelection()
            End If
        End If

        TSS_Site.Text = DGV.RowCount
        Dim myRow As DataGridViewRow
        ' The status bar counts only visible rows, so rows hidden by filtering are left out of the
        ' site total.
        For Each myRow In DGV.Rows
            If myRow.Visible Then VisRow += 1
        Next
        TSS_Site.Text = VisRow
        TSS_Site.Text = TSS_Site.Text & " Sites"
        TSS_ActiveCalls.Text = ActiveCalls & " Active Calls"

        'time to loop through and turn on the system time clocks, leveraging dates and timespan objects.
        ' remember the start timer, current time shows current length of call.  
        Dim value As System.TimeSpan
        ' Grid row x is read as site x, the same index used by StartTimes and mySites. Any row
        ' error is swallowed, so one bad row does not stop the rest from updating.
        For x = 0 To sitecount - 1  'run it for every site that we are watching.
            Try
                If DGV.Rows(x).Cells("dgvStatus").Value = "connected" Or DGV.Rows(x).Cells("dgvStatus").Value = "ringing" Then
                    value = Now - StartTimes(x)
                    ' Hours does not include whole days, so an elapsed time of 1 h 2 m 5 s shows
                    ' as 01:02:05, and a call longer than a day restarts at 00.
                    DGV.Rows(x).Cells("dgvDuration").Value = value.Hours.ToString("00") & ":" & value.Minutes.ToString("00") & ":" & value.Seconds.ToString("00")
                    DGV.Rows(x).Cells("dgv_Call_ID").Value = mySites(x, 7)
                    mySites(x, 16) = value.Hours.ToString("00") & ":" & value.Minutes.ToString("00") & ":" & value.Seconds.ToString("00")
                End If


            Catch ex As Exception
            End Try
        Next
    End Sub

    ''' <summary>
    ''' Compares two yyMM strings by text order, which matches month order as long as bombDate also
    ''' has four digits. A later current month shows the expiry message and then End stops the whole
    ''' program.
    ''' </summary>
    Private Sub checkTimeBomb(bombDate As String)
        Dim tdy As String = Format(Now, "yyMM")
        If tdy > bombDate Then
            MsgBox("Temporary License has expired." & vbNewLine & vbNewLine & "Please Contact Alex Sample for more information." & vbNewLine & " " & vbNewLine & "alex.sample@mail.example" & vbNewLine & "555-010-0100" & vbNewLine & " " & vbNewLine, MsgBoxStyle.OkOnly, "VTC-Monitor Version " & version)
            End
        End If
    End Sub


    Private Sub BrowserToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles BrowserToolStripMenuItem.Click
        DGV.ClearSelection()

    End Sub

    Private Sub DGV_MouseClick(sender As Object, e As MouseEventArgs) Handles DGV.MouseClick
        ' Only a single right click opens the context menu, at the click point. Errors while
        ' showing it are ignored.
        If e.Button = Windows.Forms.MouseButtons.Right And e.Clicks = 1 Then
            Try
                cms.Show(sender, e.Location)
            Catch ex As Exception
            End Try
        End If
    End Sub

    Private Sub DGV_CellMouseDown(sender As Object, e As DataGridViewCellMouseEventArgs) Handles DGV.CellMouseDown
        ' Every cell press, left or right, pushes the automatic clear-selection time
        ' SelectionTimeOut seconds ahead, for the one-second timer to check.
        LastMouseClickTime = System.DateTime.Now.TimeOfDay.TotalMilliseconds + (SelectionTimeOut * 1000)

        ' A right click on a cell makes it current and records currentRow and currentColumn, which
        ' the context-menu commands use to pick the site. A click on the header row (RowIndex -1)
        ' is mapped to row 0. With no rows, Rows(0) throws and the message below is shown.
        If e.ColumnIndex >= 0 AndAlso e.Button = Windows.Forms.MouseButtons.Right Then
            Try
                Dim row As Integer
                row = e.RowIndex
                If row < 0 Then row = 0
                DGV.CurrentCell = DGV.Rows(row).Cells(e.ColumnIndex)
                currentRow = row
                currentColumn = e.ColumnIndex
            Catch ex As Exception
                MsgBox("No Column selected")
            End Try
        End If

    End Sub

    Private Sub SystemInfoToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SystemInfoToolStripMenuItem.Click
        DGV.ClearSelection()
        form_sysinfo.Show()

    End Sub

    ''' <summary>
    ''' Each time the main form regains focus, the system-info window is hidden and disposed.
    ''' </summary>
    Private Sub Form1_Activated(sender As Object, e As EventArgs) Handles Me.Activated

        form_sysinfo.Hide()
        form_sysinfo.Dispose()

    End Sub

    ''' <summary>
    ''' Saves the window size, then sets Terminate and stops both timers before the threads are
    ''' aborted. The site list save is offered only while SitesDirtyFlag is set.
    ''' </summary>
    Private Sub Form1_Closing(sender As Object, e As CancelEventArgs) Handles Me.Closing
        My.Settings.FormSizeWidth = Me.Width
        My.Settings.FormSizeHeight = Me.Height
        My.Settings.Save()

        Terminate = True
        oneSecondTimer.Enabled = False
        ClockTimer.Enabled = False
        If SitesDirtyFlag = True Then
            If MsgBox("You have made changes in your site list and have not saved the changes yet.  Do you want me to save the current sites first ? ", vbYesNo, "VTC-Monitor v" & version) = vbYes Then
                SaveSitesToolStripMenuItem.PerformClick()
            End If
        End If

        If monitorRunning Then
            ' One thread per site, myThread(0) to myThread(sitecount - 1), is aborted, and only
            ' when the monitor was started.
            For y As Integer = 0 To sitecount - 1
                myThread(y).Abort()
            Next
        End If

        'This writes the trailing tag to the log file for the .XML
        Try
            ' Appends the closing tag, named with ProgramStartTime, to the XML output file. A
            ' write error is ignored so the form can still close.
            My.Computer.FileSystem.WriteAllText(XMLOutputFileName, vbCrLf & "</VTC_M2_" & ProgramStartTime & ">", True)
        Catch ex As Exception

        End Try

        My.Application.DoEvents()
        logfileDirectory = logfileDirectory.Replace("\\", "\")


    End Sub

    ''' <summary>
    ''' End stops the whole process, including any site threads still running, once the form has
    ''' closed.
    ''' </summary>
    Private Sub Form1_Closed(sender As Object, e As EventArgs) Handles Me.Closed
        Try
            End
        Catch ex As Exception

        End Try

    End Sub

    Private Sub StartMonitorToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles StartMonitorToolStripMenuItem1.Click
        ' With no sites loaded and none added, the site form is shown first. Monitoring still
        ' starts at once, even with no sites.
        If sitecount = 0 AndAlso addedFlag = False Then
            frm_Site.BringToFront()
            frm_Site.Show()
        End If
        monitorRunning = True
        SaveSitesToolStripMenuItem.Enabled = True
        RemoveSiteToolStripMenuItem.Enabled = True
        EditSiteToolStripMenuItem.Enabled = True

        StartProcess()
    End Sub

    Private Sub EndMonitorToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles EndMonitorToolStripMenuItem.Click
        Dim result As MsgBoxResult

        result = MsgBox("Are you sure you want to exit VTC-Monitor ? " & vbCrLf, vbYesNo, "VTC-Monitor v" & version)
        If result <> vbYes Then
            Exit Sub
        End If

        If SitesDirtyFlag = True Then
            If MsgBox("You have made changes in your site list and have not saved the changes yet.  Do you want me to save the current sites first ? ", vbYesNo, "VTC-Monitor v" & version) = vbYes Then
                SaveSitesToolStripMenuItem.PerformClick()
            End If
        End If
        ' Threads are aborted only when the monitor was started. DoEvents between aborts lets the
        ' window keep handling messages during the loop.
        If monitorRunning Then
            oneSecondTimer.Enabled = False
            For y As Integer = 0 To sitecount - 1
                My.Application.DoEvents()
                myThread(y).Abort()
            Next
        End If
        Terminate = True
        ' Terminate is already set before Close, so the Closing handler runs its shutdown steps
        ' after these aborts.
        Me.Close()
    End Sub

    Private Sub TouchifAvailableToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles TouchifAvailableToolStripMenuItem.Click
        ' Only model names containing "Group" or "Centro" get the touch page. Slot 11 of mySites
        ' holds the address used in the link.
        If siteModel(currentRow).Contains("Group") Or siteModel(currentRow).Contains("Centro") Then
            Process.Start("http://" & mySites(currentRow, 11) & "/touch/index.html")
            Exit Sub
        End If
        MsgBox("Sorry, that system does not support touch.")

    End Sub

    Private Sub BrowserOnlyToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles BrowserOnlyToolStripMenuItem.Click
        Process.Start("http://" & mySites(currentRow, 11))
        DGV.ClearSelection()

    End Sub

    Private Sub AddSiteToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles AddSiteToolStripMenuItem.Click
        frm_Site.BringToFront()
        ' The site list is marked changed as soon as the add form is opened, even if nothing is
        ' added, so the save prompt appears on exit.
        SitesDirtyFlag = True
        frm_Site.Show()

    End Sub

    ''' <summary>
    ''' Refreshes the menu tooltips and the font-size status label from the current settings. Each
    ''' settings menu handler calls it after a change.
    ''' </summary>
    Private Sub setToolTips()
        PasswordToolStripMenuItem.ToolTipText = "Currently set to: " & My.Settings.GlobalPassword
        UserIDToolStripMenuItem.ToolTipText = "Currently set to: " & My.Settings.GlobalUserID
        PortToolStripMenuItem.ToolTipText = "Currently set to: " & My.Settings.GlobalPort
        SelectedRowTimeoutToolStripMenuItem.ToolTipText = "Currently set to: " & My.Settings.SelectedRowTimeout
        IdleSiteTimeoutToolStripMenuItem.ToolTipText = "Currently set to: " & My.Settings.Timeout
        DefaultFontSizeToolStripMenuItem.ToolTipText = "Currently set to: " & My.Settings.DGVFont
        StatisticsPollTimeoutToolStripMenuItem.ToolTipText = "Set the Sample Timeout.  6000 to 15000 milliseconds."
        tssFontSize.Text = My.Settings.DGVFont & " Font Size"
    End Sub

    Private Sub PasswordToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles PasswordToolStripMenuItem.Click
        Dim password As String = InputBox("Please enter the Global Password that will be used to connect to all systems", "Global Password", My.Settings.GlobalPassword)
        ' An empty entry, which is also what Cancel returns, keeps the stored value. The settings
        ' are saved in either case.
        If password <> "" Then
            My.Settings.GlobalPassword = password
        End If
        setToolTips()
        My.Settings.Save()
    End Sub

    Private Sub UserIDToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles UserIDToolStripMenuItem.Click
        Dim userID As String = InputBox("Please enter User Name to connect with (admin)", "Global User Name", My.Settings.GlobalUserID)
        If userID <> "" Then
            My.Settings.GlobalUserID = userID
        End If
        setToolTips()
        My.Settings.Save()
    End Sub

    Private Sub PortNumberToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles PortToolStripMenuItem.Click
        Dim port As String = InputBox("Please enter Port number to connect with (22/24)", "Global Port Number", My.Settings.GlobalPort)
        ' Only a numeric entry is stored. CInt rounds to the nearest whole number, so "24.6"
        ' becomes 25.
        If IsNumeric(port) Then
            My.Settings.GlobalPort = CInt(port)
        End If
        setToolTips()
        My.Settings.Save()
    End Sub

End Class
