Imports System.Threading
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs the monitor on the UI thread as its own loop. It starts a worker per site, then keeps
    ''' restarting dead workers and handling one queued message per pass until Terminate is set.
    ''' DoEvents keeps the form responsive while it loops.
    ''' </summary>
    Private Sub StartProcess()
        gmlogx("Start Monitor")
        StartMonitorToolStripMenuItem1.Enabled = False
        ImportSitesToolStripMenuItem.Enabled = False
        oneSecondTimer.Interval = 950
        oneSecondTimer.Start()
        For i = 0 To sitecount - 1
            startSite(i)
        Next i
        ' Terminate is cleared only after the workers start; the loop below runs until something
        ' else sets it.
        Terminate = False
        Me.Timer_XML.Enabled = True
        Do
            'Is every thread active, if not, re-start it.
            ActiveCalls = 0
            For i = 0 To sitecount - 1
                If siteActive(i) = True Then ActiveCalls += 1
                ' Dead workers are restarted only for visible rows that are not bypassed, so a
                ' hidden site stays down until it is shown again. DoEvents paints the pink flash
                ' before the new thread starts.
                If Me.myThread(i).IsAlive = False Then
                    If Me.DGV.Rows(i).Visible = True AndAlso Not siteBypass(i) Then
                        DGV.Rows(i).DefaultCellStyle.BackColor = Color.Pink
                        My.Application.DoEvents()
                        ' Each worker gets its site index as its start argument. This is the same
                        ' index used for the grid row and the per-site arrays.
                        myThread(i) = New Thread(AddressOf GetTelnet)
                        myThread(i).Start(i)
                        DGV.Rows(i).DefaultCellStyle.BackColor = Color.White
                        My.Application.DoEvents()
                    End If
                End If
            Next
            ' ActiveCalls is recounted from siteActive at the top of every pass. The increments
            ' and decrements made further down are overwritten by the next recount before this
            ' label is set again.
            TSS_ActiveCalls.Text = ActiveCalls & " Active Calls"
            Dim queueLine As String
            ' Only one message is taken per pass. queueData is Public Shared and is read here only
            ' while holding its SyncRoot, so anything adding to it must take the same lock.
            SyncLock queueData.SyncRoot
                If queueData.Count > 0 Then queueLine = queueData.Dequeue Else queueLine = ""
            End SyncLock
            ' A new site is written at index sitecount, so mySites and every per-site array must
            ' already be sized beyond the current count. sitecount is raised only after startSite,
            ' so the restart loop first sees the new site on the next pass. Clearing queueLine keeps
            ' this message out of the parsing below.
            If queueLine.Contains("|Add New Site|") Then
                My.Computer.FileSystem.WriteAllText(logFileName, queueLine & vbCrLf, True)
                Dim Parts() As String = queueLine.Split("|")
                ' put it in the Myvalues
                mySites(sitecount, 0) = Parts(2) & ":" & Parts(3)   ' ip address and port
                mySites(sitecount, 2) = Parts(4) ' profile name
                mySites(sitecount, 3) = Parts(5)    ' pulled from profile
                mySites(sitecount, 1) = Parts(3)
                mySites(sitecount, 11) = Parts(2)
                startSite(sitecount)
                sitecount += 1
                queueLine = ""

            End If
            If queueLine <> "" Then

                gmlogx("Got: " & queueLine)

                Try
                    My.Computer.FileSystem.WriteAllText(logFileName, queueLine & vbCrLf, True)
                Catch ex As Exception
                    gmlogx("StartProcess write failure.")
                End Try
                debug_output.lb_queue.Items.Add("FQ: " & queueLine)
                debug_output.lb_queue.SelectedIndex = debug_output.lb_queue.Items.Count - 1

                ' Pieces(1) is the site index and is converted to Integer implicitly, so a
                ' non-numeric value throws. Pieces(2) is the payload parsed below.
                Dim Pieces() As String = queueLine.Split("|")
                ' format of data stuff is x|x|y|y  where: time | site ID | split  | split 
                Dim thisone As Integer = Pieces(1)
                ' parts is split before Pieces(2) is trimmed, so parts(0) can still carry a
                ' leading space; that is why it is trimmed before being compared with "callinfo".
                Dim parts() As String = Pieces(2).Split(":")
                Pieces(2) = LTrim(Pieces(2))
                DGV.Rows(thisone).Cells("dgvCount").Value = CallCount(thisone)
                DGV.Rows(thisone).Cells("dgv_Call_ID").Value = mySites(thisone, 7)

                'which one is this, "call", "tvp:", "tctp:", "tvru:", "tapl:", "tcr:", "tcfr:", "tvj:"
                Select Case True
                    ' Pieces(2) = "0" is a status code whose text is in Pieces(3). Select Case
                    ' True stops at the first case that holds, and most cases use Contains, so a
                    ' payload matching two keys is handled only by the earlier one; keep more
                    ' specific keys above broader ones.
                    Case Pieces(2) = "0"
                        ' 0 is the status code, good status, time to update DGV
                        DGV.Rows(thisone).Cells("dgvCS").Value = Pieces(3)
                        ' Both the "Unable " and the "Port 24 " texts mark the site disconnected.
                        ' They also clear its packet-loss colour and field 16 of mySites, the same
                        ' reset a call-state disconnect does.
                        If Pieces(3).Contains("Unable ") Then
                            ' Unable to connect to xxx.xx.xx.xx
                            DGV.Rows(thisone).Cells("dgvStatus").Value = "disconnected"
                            mySites(thisone, 12) = "disconnected"
                            DGV.Rows(thisone).Cells("dgv_ppktloss").Style.BackColor = Color.White
                            mySites(thisone, 16) = ""
                        End If
                        If Pieces(3).Contains("Port 24 ") Then
                            ' Port 24 is busy on xxx.xx.xx.xx
                            DGV.Rows(thisone).Cells("dgvStatus").Value = "disconnected"
                            mySites(thisone, 12) = "disconnected"
                            DGV.Rows(thisone).Cells("dgv_ppktloss").Style.BackColor = Color.White
                            mySites(thisone, 16) = ""
                        End If

                    Case Pieces(2) = "1"
                        'update current call, this shouldn't ever fire off
                        DGV.Rows(thisone).Cells("dgvCS").Value = Pieces(3)

                    Case LTrim(Pieces(2)).StartsWith("call:")
                        'NEW call command        call: businessName:xxxxxxxxxxxx outgoing:xxx.xxx.xxx.xxx:port tvcpid:nn nnnnnnnn connected
                        'OLD call command is! call: businessName:xxxxxxxxxxxx tvcpid: nnnnnnnnnn
                        'write to status line
                        Stats_Process(Pieces(2), mySites(thisone, 0), thisone)

                    Case LTrim(Pieces(2)).StartsWith("tvp:")
                        'write to status line
                        Stats_Process(Pieces(2), mySites(thisone, 0), thisone)

                    Case LTrim(Pieces(2)).StartsWith("tctp:")
                        'write to status line
                        Stats_Process(Pieces(2), mySites(thisone, 0), thisone)

                    Case LTrim(Pieces(2)).StartsWith("tvru:")
                        'write to status line
                        Stats_Process(Pieces(2), mySites(thisone, 0), thisone)

                    Case LTrim(Pieces(2)).StartsWith("tapl:")
                        'write to status line
                        Stats_Process(Pieces(2), mySites(thisone, 0), thisone)

                    Case LTrim(Pieces(2)).StartsWith("tcr:")
                        'write to status line
                        Stats_Process(Pieces(2), mySites(thisone, 0), thisone)

                    Case LTrim(Pieces(2)).StartsWith("tcfr:")
                        'write to status line
                        Stats_Process(Pieces(2), mySites(thisone, 0), thisone)

                    Case LTrim(Pieces(2)).StartsWith("tvj:")
                        ' OLD    tvj: dc:VTC-4206 rsid:ea62f9bf0 ccaps:rrm-dense(cff7f) 
                        ' NEW    tvj: dc:POLYCOM HDX 8000 rsid:1e62c5fd0 ccaps:rrm-dense(69f2) 
                        'write to status line
                        'if the device name or rsid has a space in it, change the space to -
                        Dim dcIndex As Integer = Pieces(2).IndexOf(" dc:")
                        ' All three markers must be present, in the order dc, rsid, ccaps, or an
                        ' IndexOf returns -1 and the Substring calls throw. "dc:POLYCOM HDX 8000"
                        ' becomes "dc:POLYCOM-HDX-8000", so the device name is one space-free
                        ' token.
                        Dim rsidIndex As Integer = Pieces(2).IndexOf(" rsid:")
                        Dim ccapsIndex As Integer = Pieces(2).IndexOf(" ccaps:")
                        Dim DevChanged As String = Pieces(2).Substring(dcIndex + 4, rsidIndex - dcIndex - 4).Replace(" ", "-")
                        Dim rsidChanged As String = Pieces(2).Substring(rsidIndex + 6, ccapsIndex - rsidIndex - 6).Replace(" ", "-")
                        Pieces(2) = Pieces(2).Substring(0, dcIndex) & " dc:" & DevChanged & " rsid:" & rsidChanged & Pieces(2).Substring(ccapsIndex)

                        Stats_Process(Pieces(2), mySites(thisone, 0), thisone)

                    Case LTrim(Pieces(2)).Contains("Hi, my name")
                        'more concise would be to align with status text "systemName"

                        If Pieces(2).Length > 21 Then
                            ' A line of 21 characters or fewer shows as <unknown>. A longer one
                            ' shows the text after its first colon, trimmed.
                            DGV.Rows(thisone).Cells("dgv_systemName").Value = LTrim(Pieces(2).Substring(Pieces(2).IndexOf(":") + 1))
                        Else
                            DGV.Rows(thisone).Cells("dgv_systemName").Value = "<unknown>"
                        End If

                    ' These cells are filled from the per-site arrays, not from this line, so they
                    ' show whatever those arrays hold for this index when the line arrives.
                    Case Pieces(2).Contains("serialnum")
                        'put out the whole row, since this is status, with xxx.xxx.xxx.xxx and serialnum at the start
                        DGV.Rows(thisone).Cells("dgv_SoftwareVersion").Value = siteSoftwareVersion(thisone)
                        DGV.Rows(thisone).Cells("dgv_build").Value = siteBuild(thisone)
                        DGV.Rows(thisone).Cells("dgv_SerialNumber").Value = siteSerialNumber(thisone)
                        DGV.Rows(thisone).Cells("dgv_Model").Value = siteModel(thisone)
                        DGV.Rows(thisone).Cells("dgv_TimeInLastCall").Value = siteTimeInLastCall(thisone)
                        DGV.Rows(thisone).Cells("dgv_totalTimeInCalls").Value = siteTotalTimeInCalls(thisone)
                        DGV.Rows(thisone).Cells("dgv_uptime").Value = siteUpTime(thisone)

                    Case Pieces(2).Contains("notification:mutestatus:near:")
                        'nearside mute status
                        Dim parts2() As String = Pieces(2).Split(":")
                        ' parts2(6) is the seventh colon-separated field, so this line, and the
                        ' far-side one below, must have at least seven fields or the lookup
                        ' throws.
                        DGV.Rows(thisone).Cells("dgv_near_mute").Value = parts2(6)

                    Case Pieces(2).Contains("notification:mutestatus:far:")
                        'farside mute status
                        Dim parts2() As String = Pieces(2).Split(":")
                        DGV.Rows(thisone).Cells("dgv_far_mute").Value = parts2(6)

                    Case Pieces(2).Contains("e164ext")
                        ' Each offset is the length of the key text in front of the value, counted
                        ' from the very start of Pieces(2). If the key is not at position 0 the
                        ' value comes out shifted, and a line shorter than the offset throws.
                        DGV.Rows(thisone).Cells("dgv_e164ext").Value = Pieces(2).Substring(8)
                    Case Pieces(2).Contains("h323name")
                        DGV.Rows(thisone).Cells("dgv_h323name").Value = Pieces(2).Substring(9)
                    Case Pieces(2).Contains("systemsetting sipusername")
                        DGV.Rows(thisone).Cells("dgv_sipusername").Value = Pieces(2).Substring(25)
                    Case Pieces(2).Contains("gatekeeperip")
                        DGV.Rows(thisone).Cells("dgv_gatekeeperip").Value = Pieces(2).Substring(12)
                    Case Pieces(2).Contains("systemsetting sipenable")
                        DGV.Rows(thisone).Cells("dgv_sipenable").Value = Pieces(2).Substring(23)
                    Case Pieces(2).Contains("systemsetting iph323enable")
                        DGV.Rows(thisone).Cells("dgv_iph323enable").Value = Pieces(2).Substring(26)
                    Case Pieces(2).Contains("systemsetting sipaccountname")
                        DGV.Rows(thisone).Cells("dgv_sipaccountname").Value = Pieces(2).Substring(29)
                    Case Pieces(2).Contains("systemsetting sipproxyserver")
                        DGV.Rows(thisone).Cells("dgv_sipproxyserver").Value = Pieces(2).Substring(29)
                    Case Pieces(2).Contains("systemsetting sipregistrarserver")
                        DGV.Rows(thisone).Cells("dgv_sipregistrarserver").Value = Pieces(2).Substring(32)
                    Case Pieces(2).Contains("system is not in a call")
                        ' new format changes dropping the command echo to just the data.
                        gmlogx("Looks like the call was dead")

                End Select


                ' are we processing or not ?
                My.Application.DoEvents()
                ' callinfo fields break out on : and for single call the 9th field would be seen
                ' best to do a "callstatus" so full call info can be seen in a comma delimited manner

                If parts.Length > 8 Then
                    ' callinfo:1:modern:tvp tvan clear xmtmeter params 6000
                    Dim indx As Integer = Pieces(1)
                    If queueLine.Contains("system is not in a call") Then
                        ' new format changes dropping the command echo to just the data.
                    End If
                    ' The parts.Length > 8 guard above makes parts(8) safe to read in both
                    ' branches. Here field 1 is the call ID, 2 and 3 the far end, 4 the speed, 5
                    ' the state, 7 the direction and 8 the Q.931 text.
                    If LTrim(parts(0)) = "callinfo" Then
                        DGV.Rows(indx).Cells("dgvStatus").Value = parts(5)
                        DGV.Rows(indx).Cells("dgvIO").Value = parts(7)
                        mySites(indx, 17) = parts(8)   'q931 message

                        ' Order matters here: "disconnected" also contains "connected", so it has
                        ' to be tested before the connected case or a call that has ended would be
                        ' coloured green.
                        Select Case True
                            Case parts(5).Contains("disconnected")
                                DGV.Rows(indx).DefaultCellStyle.BackColor = Color.White
                                ColorColumns(indx, Color.White)
                                DGV.Rows(indx).Cells("dgv_ppktloss").Style.BackColor = Color.White
                                mySites(indx, 12) = "Disconnected"
                                mySites(indx, 16) = ""
                                DGV.Rows(indx).Cells("dgvSpeed").Value = parts(4)
                                DGV.Rows(indx).Cells("dgvFE").Value = parts(2) & " \ " & parts(3)

                            Case parts(5).Contains("connecting") AndAlso Not parts(5).Contains("disconnecting")
                                oldSitePacketLoss(indx) = 0
                                DGV.Rows(indx).DefaultCellStyle.BackColor = Color.Yellow
                                DGV.Rows(indx).Cells("dgvSpeed").Value = parts(4)
                                DGV.Rows(indx).Cells("dgvFE").Value = parts(2) & " \ " & parts(3)

                            Case parts(5).Contains("connected")
                                DGV.Rows(indx).Cells("dgvIO").Value = parts(7)
                                DGV.Rows(indx).DefaultCellStyle.BackColor = Color.LimeGreen
                                DGV.Rows(indx).Cells("dgvSpeed").Value = parts(4)
                                DGV.Rows(indx).Cells("dgvFE").Value = parts(2) & " \ " & parts(3)
                                mySites(indx, 7) = parts(1)
                                mySites(indx, 12) = "Connected"
                                mySites(indx, 13) = parts(2)
                                mySites(indx, 14) = parts(3)
                                mySites(indx, 15) = parts(4)
                                mySites(indx, 17) = ""  'q931 message, clear for this call
                                mySites(indx, 18) = 0   'certificate count reset

                        End Select
                    End If

                    ' Unlike callinfo, callstatus is recognised by the second field. The code
                    ' reads 2 as direction, 3 as call number, 4 and 5 as far end, 6 as state, 7 as
                    ' speed and 8 as Q.931 text.
                    If parts(1) = "callstatus" Then
                        ' as from a single call....  and with all the call data for later processing

                        ' new format dropping echo and just output the data callstatus:2:0:255.255.255.255:0:0:0
                        Dim site As Integer = Pieces(1)
                        Dim timeNow As Date = Now()

                        ' the parts from the data to play with
                        Dim cs As String = ""   ' the converted string of data to send over to disk vs datatable

                        ' The callstatus data points
                        ' 0 =call status :  all "callstatus" captured by validLine (ContentsText)
                        ' 1 =site           :  site|callstatus:187:modern:tvp tvan int rxaud payloadtype 122
                        ' 2 =dialstring # 4 : nnnnnnnn video
                        ' 3 =call #      5 : 187
                        ' 4 =protocol    2 : modern, outgoing
                        ' 5 =total time   : 00:00:31
                        ' 6 =call status  6 : disconnected, disconnecting, ringing, connecting, connected, failed
                        ' 7 =IPPL          : 0
                        ' 8 =QLTY          :
                        ' 9 =Q.931        10 :

                        Dim callNumber As Integer
                        ' The call number doubles as the second index into CallStartTime, so it
                        ' must stay below that dimension's bound. A non-numeric value falls back
                        ' to slot 0, which every such call then shares.
                        If IsNumeric(parts(3)) Then
                            callNumber = CInt(parts(3))
                        Else
                            callNumber = 0
                        End If

                        ' This one flags the calls when we see them start
                        Select Case True

                            ' A start time is stamped only on ringing or on an outgoing
                            ' connecting. A call seen in neither state keeps whatever its slot
                            ' held before, or Date's default, and the duration below is measured
                            ' from that.
                            Case parts(6).Equals("ringing")
                                CallStartTime(site, callNumber) = timeNow
                                XML_Output_Single(site)

                            Case parts(6).Equals("connecting") AndAlso parts(2).Equals("outgoing")
                                CallStartTime(site, callNumber) = timeNow
                                XML_Output_Single(site)

                            Case Else
                                ' NOP
                        End Select

                        ' This is for the dgv one, for "duration"
                        Dim duration As TimeSpan = Now() - CallStartTime(site, callNumber)

                        ' Builds one CSV record. The first field is a key made of the squished
                        ' start time, the site address with its dots removed, and the call number.
                        ' The ="..." wrapper keeps spreadsheet programs from turning it into a
                        ' number.
                        cs = "="""             'expected session start date/time
                        cs &= SquishTimeStamp(CallStartTime(site, callNumber))
                        cs &= LeadingZerosIPaddress(mySites(site, 0)).Replace(".", "")
                        cs &= parts(3) & """"

                        cs &= ",""" & Format(timeNow, "yyyy/MM/dd") & """,="""        'current date yyyy/MM/dd
                        cs &= Format(timeNow, "H:mm:ss.ff")         ' H:mm:ss.ff

                        ' The hh custom format shows only the hours component of the TimeSpan, so
                        ' whole days are dropped; 1 day 2 hours 5 minutes prints as 02:05:00.
                        cs &= """,""" & duration.ToString("hh\:mm\:ss") & ""","
                        ' Each callstatus field loses its leading space. Fields holding a comma
                        ' are quoted, numeric ones are wrapped as ="..." so leading zeros survive,
                        ' and the rest go in bare; " 187" becomes ="187",
                        For Each p As String In parts
                            ' all have a space as the first one, grr
                            If p.Contains(",") Then
                                ' parse return value quoted or ugh
                                cs &= """" & LTrim(p) & ""","
                            ElseIf IsNumeric(p) Then
                                cs &= "=""" & LTrim(p) & ""","
                            Else
                                cs &= LTrim(p) & ","
                            End If

                        Next
                        ' Drops the trailing comma left by the loop.
                        cs = cs.Substring(0, cs.Length - 1)
                        ' now that one is done, write it to disk here so we don't lose any

                        If experimentalFlag Then
                            ' Only records with exactly ten colon-separated fields are written;
                            ' anything else is logged and shown as Bad Data. While
                            ' experimentalFlag is off, nothing is written here at all.
                            If parts.Count = 10 Then
                                Try
                                    My.Computer.FileSystem.WriteAllText(CallStatusOutputFileName, cs & vbCrLf, True)
                                Catch ex As Exception
                                    gmlogx("CallStatusOutputFile write Failure.")
                                End Try
                            Else
                                gmlogx("Skipping the above corrupted record, not exactly 10 elements in callstatus")
                                Me.tssl_Stuff.Text = "Bad Data"
                            End If
                        End If
                        ' indx and site both come from Pieces(1), so they name the same row.
                        DGV.Rows(indx).Cells("dgvStatus").Value = parts(6)
                        DGV.Rows(indx).Cells("dgvIO").Value = parts(2)
                        DGV.Rows(indx).Cells("dgvQ931").Value = parts(8)
                        siteQ931(indx) = parts(8)
                        mySites(indx, 17) = parts(8)   'q931 message

                        ' The cases run in this order on purpose. "disconnected" contains
                        ' "connected" and "disconnecting" contains "connecting", so the longer
                        ' word must be matched first, and only the first true case runs.
                        Select Case True
                        Case parts(6).Contains("disconnected")
                            DGV.Rows(indx).DefaultCellStyle.BackColor = Color.White
                            ColorColumns(indx, Color.White)
                            DGV.Rows(indx).Cells("dgv_ppktloss").Style.BackColor = Color.White
                            mySites(indx, 12) = "Disconnected"
                            mySites(indx, 16) = ""
                            If ActiveCalls > 0 Then ActiveCalls -= 1
                            MakeSound()
                            ' The settings hold percentages and dividing by 100 gives a fraction;
                            ' 40 becomes 0.4. A disconnect passes the minimum and a connect the
                            ' maximum.
                            FadeMe(My.Settings.OpacityMinimum / 100)
                    ' A disconnecting state changes only the colour, far end and speed; the state
                    ' kept in mySites is left as it was.
                    Case parts(6).Contains("disconnecting")
                        DGV.Rows(indx).DefaultCellStyle.BackColor = Color.White
                        DGV.Rows(indx).Cells("dgvFE").Value = parts(4) & " \ " & parts(5)
                        DGV.Rows(indx).Cells("dgvSpeed").Value = parts(7)

                        Case parts(6).Contains("connecting")
                            DGV.Rows(indx).DefaultCellStyle.BackColor = Color.Yellow
                            DGV.Rows(indx).Cells("dgvFE").Value = parts(4) & " \ " & parts(5)
                            DGV.Rows(indx).Cells("dgvSpeed").Value = parts(7)

                        Case parts(6).Contains("ringing")
                            ' A ringing update resets the row only while siteActive is false for
                            ' this site; otherwise the row is left untouched.
                            If siteActive(indx) = False Then
                                DGV.Rows(indx).DefaultCellStyle.BackColor = Color.Yellow
                                DGV_Clear_Stats(Me.DGV, indx)
                                DGV.Rows(indx).Cells("dgvIO").Value = parts(2)
                                DGV.Rows(indx).Cells("dgvSpeed").Value = parts(7)
                                DGV.Rows(indx).Cells("dgvStart").Value = ""
                                DGV.Rows(indx).Cells("dgvDuration").Value = ""
                                DGV.Rows(indx).Cells("dgvFE").Value = parts(4) & " \ " & parts(5)
                                mySites(indx, 7) = parts(3)
                                mySites(indx, 12) = "Ringing"
                                mySites(indx, 13) = parts(4)
                                mySites(indx, 14) = parts(5)
                                mySites(indx, 15) = parts(7)
                                mySites(indx, 17) = parts(8)   'q931 message
                                CallID(indx) = parts(3)    ' Since ringing is the first state a call goes through, this should assign the correct ID to the site all calls go through this.

                            End If

                        Case parts(6).Contains("connected")
                            ' Starts the packet-loss baseline again at zero for the new call.
                            oldSitePacketLoss(indx) = 0
                            DGV.Rows(indx).Cells("dgvIO").Value = parts(2)
                            DGV.Rows(indx).DefaultCellStyle.BackColor = Color.LimeGreen
                            DGV.Rows(indx).Cells("dgvStart").Value = Format(Now, "HH:mm:ss")
                            DGV.Rows(indx).Cells("dgvSpeed").Value = parts(7)
                            DGV.Rows(indx).Cells("dgvFE").Value = parts(4) & " \ " & parts(5)
                            DGV_Clear_Stats(Me.DGV, indx)
                            mySites(indx, 7) = parts(3)
                            mySites(indx, 12) = "Connected"
                            mySites(indx, 13) = parts(4)
                            mySites(indx, 14) = parts(5)
                            mySites(indx, 15) = parts(7)
                            mySites(indx, 17) = parts(8)   'q931 message
                            ActiveCalls += 1
                            MakeSound()
                            FadeMe(My.Settings.OpacityMaximum / 100)
                        End Select
                    End If
                End If

            End If
            My.Application.DoEvents()
            ' The sleep runs while the lock is held, so anything waiting to enqueue waits up to
            ' 100 ms. A non-empty queue is drained without pausing.
            SyncLock (queueData.SyncRoot)
                'nothing to process, slow down
                If queueData.Count = 0 Then
                    System.Threading.Thread.Sleep(100)
                End If
            End SyncLock
        Loop Until Terminate = True

    End Sub

End Class
