' A stand-in for a conference-room codec's text API port, so that VTC-Monitor 2 can be tried and
' tested here. It is not a codec: it answers only what the monitor sends, in the form the monitor
' reads. Start: mono CodecStandIn.exe PORT PASSWORD NAME (listens on 127.0.0.1:PORT). Calls are
' driven from standard input: dial FAR NUMBER SPEED, ring FAR NUMBER SPEED, hangup, loss N.
Imports System.Collections.Generic
Imports System.Globalization
Imports System.IO
Imports System.Net
Imports System.Net.Sockets
Imports System.Threading

Module CodecStandIn
    Dim Password As String = ""
    Dim SystemName As String = "Codec"
    Dim Port As Integer
    Dim Started As DateTime = DateTime.Now
    Dim Gate As New Object
    ' Sessions that asked for call notifications.
    Dim Notified As New List(Of StreamWriter)
    ' The call in progress, and the calls made since the start.
    Dim InCall As Boolean
    Dim CallId, Speed, Lost, TotalCalls As Integer
    Dim Far, Number, Direction As String
    Dim CallStart As DateTime
    Dim LastCall, TotalTime As TimeSpan

    Sub Main(args As String())
        Port = CInt(args(0))
        If args.Length > 1 Then Password = args(1)
        If args.Length > 2 Then SystemName = args(2)
        Dim listener As New TcpListener(IPAddress.Loopback, Port)
        listener.Start()
        Dim acceptor As New Thread(Sub()
                                       Do
                                           Dim client As TcpClient = listener.AcceptTcpClient()
                                           Dim session As New Thread(Sub() Serve(client)) With {.IsBackground = True}
                                           session.Start()
                                       Loop
                                   End Sub)
        acceptor.Start()
        Console.WriteLine("listening on 127.0.0.1:" & Port)
        Dim command As String = Console.ReadLine()
        While command IsNot Nothing
            Drive(command.Trim().Split(" "c))
            command = Console.ReadLine()
        End While
    End Sub

    Private Sub Send(w As StreamWriter, text As String)
        SyncLock w
            w.WriteLine(text)
        End SyncLock
    End Sub

    Private Sub Serve(client As TcpClient)
        Dim r As New StreamReader(client.GetStream())
        Dim w As New StreamWriter(client.GetStream()) With {.AutoFlush = True, .NewLine = vbCrLf}
        Try
            If Password <> "" Then
                Dim failures As Integer = 0
                Send(w, "Password:")
                Do
                    Dim answer As String = r.ReadLine()
                    If answer Is Nothing Then Exit Try
                    If answer.Trim() = Password Then Exit Do
                    If answer.Trim() <> "" Then
                        failures += 1
                        Send(w, " -- password failed, retry --")
                        If failures = 3 Then Exit Try
                        Send(w, "Password:")
                    End If
                Loop
            End If
            Identity(w)
            Dim line As String = r.ReadLine()
            While line IsNot Nothing
                Answer(line.Trim(), w)
                line = r.ReadLine()
            End While
        Catch ex As IOException
        End Try
        SyncLock Gate
            Notified.Remove(w)
        End SyncLock
        client.Close()
    End Sub

    Private Sub Identity(w As StreamWriter)
        SyncLock Gate
            Send(w, "Hi, my name is: " & SystemName)
            Send(w, "Model:".PadRight(21) & Model())
            Send(w, "Serial Number:".PadRight(21) & Serial())
            Send(w, "Software Version:".PadRight(21) & "1." & Port)
            Send(w, "Build Information:".PadRight(21) & "build-" & SystemName)
            Send(w, "Time In Last Call:".PadRight(21) & LastCall.ToString("h\:mm\:ss"))
            Send(w, "Total Time In Calls:".PadRight(21) & TotalTime.ToString("h\:mm\:ss"))
            Send(w, "Total Calls:".PadRight(21) & TotalCalls)
        End SyncLock
    End Sub

    Private Function Model() As String
        Return "Group " & SystemName
    End Function

    Private Function Serial() As String
        Return "SN" & Port & SystemName
    End Function

    ' The value of a setting, derived from the name and port.
    Private Function Value(setting As String) As String
        ' Every setting, an unknown name included, gets a made-up value worked out from the port
        ' and system name, where a real codec reports the value it is configured with.
        Select Case setting
            Case "e164ext"
                Return "7" & Port
            Case "gatekeeperip"
                Return "127.0.0." & (Port Mod 250 + 1)
            Case "iph323enable", "sipenable"
                Return "True"
            Case Else
                Return setting & "." & SystemName
        End Select
    End Function

    Private Sub Answer(command As String, w As StreamWriter)
        Dim words As String() = command.Split(" "c)
        SyncLock Gate
            Select Case True
                Case command = "callinfo all"
                    If InCall Then
                        Send(w, "callinfo:" & CallId & ":" & Far & ":" & Number & ":" & Speed & ":connected:notmuted:" & Direction & ":videocall")
                    Else
                        Send(w, "system is not in a call")
                    End If
                Case command = "whoami"
                    Identity(w)
                Case command = "uptime get"
                    Dim up As TimeSpan = DateTime.Now - Started
                    Send(w, up.Days & " Days " & up.Hours & " Hours " & up.Minutes & " Minutes")
                Case words.Length = 2 AndAlso words(1) = "get" AndAlso (words(0) = "e164ext" OrElse words(0) = "h323name" OrElse words(0) = "gatekeeperip")
                    Send(w, words(0) & " " & Value(words(0)))
                Case words.Length = 3 AndAlso words(0) = "systemsetting" AndAlso words(1) = "get"
                    Send(w, "systemsetting " & words(2) & " " & Value(words(2)))
                Case command = "serialnum"
                    Send(w, "serialnum " & Serial())
                Case words.Length = 3 AndAlso words(0) = "mute" AndAlso words(2) = "get"
                    ' Mute status is always reported as notmuted whatever was asked, where a real
                    ' codec reports whether the named channel is actually muted.
                    Send(w, "notification:mutestatus:" & words(1) & ":" & words(1) & ":" & CallId & ":0:notmuted")
                Case command = "notify callstatus"
                    If Not Notified.Contains(w) Then Notified.Add(w)
                Case command = "netstats" AndAlso InCall
                    Dim percent As Double = Math.Round(Lost * 100.0 / (Lost + Speed * 10), 2)
                    Send(w, "call:0 txrate:" & Speed & " K rxrate:" & Speed & " K pktloss:" & Lost & " %pktloss:" & percent.ToString(CultureInfo.InvariantCulture) &
                         " tvp:H.264 rvp:H.264 tvf:720p rvf:720p tap:G.722.1C rap:G.722.1C tcp:H.323 rcp:H.323")
                Case command = "advnetstats" AndAlso InCall
                    Dim audio As Integer = Speed \ 6
                    Send(w, "tvru:" & (Speed - audio) & " K rvru:" & (Speed - audio) & " K tvfr:30 rvfr:30 tar:" & audio & " K rar:" & audio & " K tvr:" & (Speed - audio) & " K rvr:" & (Speed - audio) & " K vfe:" & Lost \ 10)
                    Send(w, "tapl:" & Lost \ 4 & " rapl:" & Lost \ 4 & " taj:" & Lost Mod 10 & "ms raj:" & Lost Mod 10 & "ms tvpl:" & Lost - Lost \ 4 & " rvpl:" & Lost - Lost \ 4)
                    Send(w, "tvj:" & Lost Mod 20 & "ms rvj:" & Lost Mod 20 & "ms dc:AES " & SystemName & " rsid:" & Serial() & " ccaps:rrm-dense(" & Speed & ")")
                    Send(w, "tcr:0 K rcr:0 K tcru:0 K rcru:0 K tcfr:0 rcfr:0 tcpl:0 rcpl:0")
                    Send(w, "tctp:H.239 rctp:H.239 tctf:none rctf:none")
            End Select
        End SyncLock
    End Sub

    ' Each call state goes to the notified sessions as a ten-field callstatus notification.
    Private Sub Notify(state As String)
        Dim q931 As String = If(state = "disconnected", "16", "0")
        For Each w As StreamWriter In Notified.ToArray()
            Try
                Send(w, "notification:callstatus:" & Direction & ":" & CallId & ":" & Far & ":" & Number & ":" & state & ":" & Speed & ":" & q931 & ":videocall")
            Catch ex As IOException
                Notified.Remove(w)
            End Try
        Next
    End Sub

    Private Sub Drive(words As String())
        SyncLock Gate
            Select Case words(0)
                Case "dial", "ring"
                    If InCall OrElse words.Length < 4 Then Exit Sub
                    CallId += 1
                    Far = words(1)
                    Number = words(2)
                    Speed = CInt(words(3))
                    Lost = 0
                    Direction = If(words(0) = "dial", "outgoing", "incoming")
                    Notify(If(words(0) = "dial", "connecting", "ringing"))
                Case "hangup"
                    If Not InCall Then Exit Sub
                    Notify("disconnecting")
                    InCall = False
                    LastCall = DateTime.Now - CallStart
                    TotalTime += LastCall
                Case "loss"
                    If InCall Then Lost += CInt(words(1))
            End Select
        End SyncLock
        Thread.Sleep(500)
        SyncLock Gate
            Select Case words(0)
                Case "dial", "ring"
                    InCall = True
                    CallStart = DateTime.Now
                    TotalCalls += 1
                    Notify("connected")
                Case "hangup"
                    Notify("disconnected")
            End Select
        End SyncLock
    End Sub
End Module
