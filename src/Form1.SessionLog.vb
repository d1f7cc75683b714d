' Turns each monitored site row of the grid into three records: an XML fragment, a CSV line and an
' SQL insert into a SQLite table. It also holds menu handlers for fade, timeout, bypass and
' experimental settings. GrabAllHeadertoDictionary must run before either output method, because
' it fills the shared ColumnHeaders array whose tags and positions those methods read. In that
' array each grid column headed "Tx/Rx" becomes two entries. Timer_XML_Tick handles every active
' row on each tick, and XML_Output_Single handles one row on demand. The XML and CSV files are
' appended only when experimentalFlag is set, while rows with enough fields always go through
' SqlLiteral and SQL_Execute.
Imports System.Threading

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    Private Sub MaximumFadeToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles MaximumFadeToolStripMenuItem.Click
        ' The prompt is pre-filled with the current setting. Input that is not numeric leaves the
        ' setting unchanged, though Save still runs afterwards.
        Dim maximumFade As String = InputBox("Please enter the maximum fade opacity (0-100)", "Maximum Fade", My.Settings.OpacityMaximum)
        If IsNumeric(maximumFade) Then
            My.Settings.OpacityMaximum = CInt(maximumFade)
        End If
        My.Settings.Save()
    End Sub

    Private Sub FadeMe(ByVal opacity As Double)
        ' When the AutoFade setting is off, the requested opacity is ignored and the form keeps
        ' its current opacity.
        If My.Settings.AutoFade Then Me.Opacity = opacity
    End Sub

    Private Sub askForEmail()
        Dim result = MsgBox("VTC-Monitor and it's supporting technology is the property of Bravelix Fenvirio, Inc. Copyright 2016-2019." + vbCrLf + vbCrLf + "Thank you for using VTC-Monitor2.  Bravelix Fenvirio would love to hear from you, when you have time, about your experiences, including new features." + vbCrLf + vbCrLf + "If you have a couple of minutes, could you please send him an email." + vbCrLf + vbCrLf + "Would you like to send him an Email now ?  (Pwease)" & vbCrLf & vbCrLf & "Work smarter, not harder.   Thank you for your time!" & vbCrLf & vbCrLf & " " & vbCrLf, vbYesNo, "VTC-Monitor v" & version)
        ' Only a Yes answer acts, and Process.Start hands the mailto URI to whatever mail handler
        ' the system has registered.
        If (result = vbYes) Then
            System.Diagnostics.Process.Start("mailto:" & "bravelix@fenvirio.us")
        End If
    End Sub

    Private Sub SaveProfileToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles SaveProfileToolStripMenuItem.Click
        ' Forwards the menu's sender and arguments unchanged to the shared SaveProfile routine.
        SaveProfile(sender, e)
    End Sub

    Private Sub BypassSiteToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles BypassSiteToolStripMenuItem.Click
        ' The row stays visible and in Save Sites; StartProcess restarts the worker only once the
        ' site is no longer bypassed.
        Try
            ' Each click flips the flag, so a second click on the same row clears the bypass.
            siteBypass(currentRow) = Not siteBypass(currentRow)
            ' The worker is stopped only when bypass turns on. Turning it off here starts nothing.
            If siteBypass(currentRow) Then myThread(currentRow).Abort()
        Catch ex As Exception
            ' Any exception from the two lines above, including a bad index or a missing thread,
            ' is reported with this one message.
            MsgBox("No row selected.")
        End Try
    End Sub

    Private Sub Timer_XML_Tick(sender As Object, e As EventArgs) Handles Timer_XML.Tick
        ' Rows are copied into an array of MaxSite + 1 slots, so the grid is expected to hold no
        ' more rows than that.
        Dim DGVr(MaxSite) As DataGridViewRow
        Dim time_s As String
        ' Every row written on this tick shares the same stamp, taken once before the loop.
        time_s = Format(Date.Now, "yyyy-MM-dd HH:mm:ss.ff")
        Dim I_Row As Integer

        Dim sSiteConfig As String = ""
        For Each row As DataGridViewRow In DGV.Rows
            DGVr(I_Row) = row
            I_Row += 1
        Next

        Dim MaxIRow As Integer = I_Row - 1
        Dim xmlOutString As String = ""
        Dim csvOutString As String = ""
        Dim SQL_String As String = ""
        ' Indexes line up with the grid's row order, and siteActive is read with the same index.
        For I_Row = 0 To MaxIRow

            If (siteActive(I_Row)) Then

                xmlOutString = "<XML_Site>"
                csvOutString = ""
                ' The statement has no column list, so values bind to table columns purely by
                ' position.
                SQL_String = "Insert into " + VTC_M2_Table + " values ("
                Dim r = DGVr(I_Row)
                Dim XmlColCounter As Integer = 0

                For I = 0 To DGV.ColumnCount - 1
                    ' Empty cells get placeholders, which are written back to the grid. Tx/Rx
                    ' columns get "---/---", so they still split into two values below.
                    If (r.Cells(I).Value Is Nothing) Then
                        If DGV.Columns(I).HeaderText.Contains("Tx/Rx") Then
                            r.Cells(I).Value = "---/---"
                        Else
                            r.Cells(I).Value = "---"
                        End If
                    End If

                    If ColumnHeaders(I).Contains("Time_Stamp") Then
                        r.Cells(I).Value = time_s
                    End If

                    Dim temp As String = r.Cells(I).Value

                    ' In these columns slashes are part of the value, so they become "|" here to
                    ' avoid the split and are restored in the Else branch.
                    Select Case True
                        Case DGV.Columns(I).HeaderText.Contains("Encryption")
                            temp = temp.Replace("/", "|")
                        Case DGV.Columns(I).HeaderText.Contains("Far End")
                            temp = temp.Replace("/", "|")
                        Case DGV.Columns(I).HeaderText.Contains("Remote System ID")
                            temp = temp.Replace("/", "|")
                    End Select
                    ' Unit suffixes are stripped before splitting. For example, "384K/512K"
                    ' becomes Tx "384" and Rx "512", each emitted under its own tag.
                    If temp.Contains("/") Then
                        temp = temp.Replace("ms", "")
                        temp = temp.Replace("K", "")
                        Dim temp2() As String = temp.Split("/")

                        ' ColumnHeaders holds opening tags such as "<Call_Rate_Tx>", and Insert(1,
                        ' "/") turns one into the matching closing tag "</Call_Rate_Tx>".
                        sSiteConfig = ColumnHeaders(XmlColCounter) + temp2(0)
                        sSiteConfig = sSiteConfig + ColumnHeaders(XmlColCounter).Insert(1, "/")
                        xmlOutString = xmlOutString + sSiteConfig
                        csvOutString = csvOutString & temp2(0) & ","
                        SQL_String = SQL_String & "'" & SqlLiteral(temp2(0)) & "',"
                        XmlColCounter += 1
                        sSiteConfig = ColumnHeaders(XmlColCounter) + temp2(1)
                        sSiteConfig = sSiteConfig + ColumnHeaders(XmlColCounter).Insert(1, "/")
                        xmlOutString = xmlOutString + sSiteConfig
                        csvOutString = csvOutString & temp2(1) & ","
                        SQL_String = SQL_String & "'" & SqlLiteral(temp2(1)) & "',"
                    Else
                        temp = temp.Replace("|", "/")
                        sSiteConfig = ColumnHeaders(XmlColCounter) + temp
                        sSiteConfig = sSiteConfig + ColumnHeaders(XmlColCounter).Insert(1, "/")
                        xmlOutString = xmlOutString + sSiteConfig
                        ' Values containing commas are quoted so the CSV field count stays right.
                        ' Values that already hold a quote are left alone.
                        If (temp.Contains(",") AndAlso Not temp.Contains("""")) Then
                            temp = """" + temp + """"
                        End If

                        Select Case True
                            ' Time stamps and E.164 numbers are written as ="value", so
                            ' spreadsheets keep them as text instead of converting them.
                            Case DGV.Columns(I).HeaderText.Contains("Time Stamp")
                                csvOutString = csvOutString & "=""" & temp & ""","
                            Case DGV.Columns(I).HeaderText.Contains("E.164")
                                csvOutString = csvOutString & "=""" & temp & ""","
                            Case Else
                                csvOutString = csvOutString & temp & ","
                        End Select
                        ' The CSV quotes are removed before the value becomes an SQL literal.
                        temp = temp.Replace("""", "")
                        SQL_String = SQL_String & "'" & SqlLiteral(temp) & "',"
                    End If
                    XmlColCounter += 1

                Next I

                xmlOutString = xmlOutString + "</XML_Site>"
                ' A bare "&" would make the fragment invalid XML, so it is replaced by a word.
                xmlOutString = xmlOutString.Replace("&", "and")
                ' Doubled quotes are removed first, so ="---" reduces to =---. Removing "---" then
                ' leaves placeholder cells empty.
                csvOutString = csvOutString.Replace("""""", "")
                csvOutString = csvOutString.Replace("---", "")
                csvOutString = csvOutString.Replace("===", "")

                If (experimentalFlag) Then
                    Try
                        My.Computer.FileSystem.WriteAllText(XMLOutputFileName, vbCrLf + xmlOutString, True)
                        ' The trailing comma is cut only on this path. That is why the field-count
                        ' check below subtracts one only when experimental mode is off.
                        csvOutString = csvOutString.Substring(0, csvOutString.Length - 1)
                        My.Computer.FileSystem.WriteAllText(CSVOutputFileName, csvOutString + vbCrLf, True)
                    Catch ex As Exception
                        MsgBox("Timer_XML_Tick failed to write.  Skiping record.")
                    End Try
                End If

                'filter out the junk sites and dont' put in SQL
                If (csvOutString.Split(",").Length - If(experimentalFlag, 0, 1) >= 64) Then
                    ' This drops the trailing comma after the last value before closing the value
                    ' list.
                    SQL_String = SQL_String.Substring(0, SQL_String.Length - 1)
                    SQL_String = SQL_String & ")"
                    SQL_String = SQL_String.Replace("""", "'")
                    SQL_Execute(SQL_String)
                End If

                If (Debug_Show_Flag) Then
                    ' The statement is appended to the debug list, which scrolls to it, and it is
                    ' also copied to the clipboard.
                    debug_output.lb_debug.Items.Add(SQL_String)
                    debug_output.lb_debug.SelectedIndex = debug_output.lb_debug.Items.Count - 1
                    My.Computer.Clipboard.Clear()
                    My.Computer.Clipboard.SetText(SQL_String)
                End If

            End If

        Next I_Row

    End Sub


    ''' <summary>
    ''' Builds the same three records as Timer_XML_Tick for grid row r only, without checking
    ''' siteActive. A file-write failure is logged rather than shown in a message box.
    ''' </summary>
    Private Sub XML_Output_Single(r As Integer)
        Dim time_s As String
        time_s = Format(Date.Now, "yyyy-MM-dd HH:mm:ss.ff")

        Dim xmlOutString As String = "<XML_Site>"
        Dim csvOutString As String = ""
        Dim sSiteConfig As String = ""
        Dim SQL_String As String = "Insert into " + VTC_M2_Table + " values ("

        Dim row As DataGridViewRow = DGV.Rows(r)

        Dim XmlColCounter As Integer = 0

        For I = 0 To DGV.ColumnCount - 1
            If (row.Cells(I).Value Is Nothing) Then
                If DGV.Columns(I).HeaderText.Contains("Tx/Rx") Then
                    row.Cells(I).Value = "---/---"
                Else
                    row.Cells(I).Value = "---"
                End If
            End If

            ' The match is made against ColumnHeaders at the grid index I, not at XmlColCounter.
            If ColumnHeaders(I).Contains("Time_Stamp") Then
                row.Cells(I).Value = time_s
            End If

            Dim temp As String = row.Cells(I).Value

            Select Case True
                Case DGV.Columns(I).HeaderText.Contains("Encryption")
                    temp = temp.Replace("/", "|")
                Case DGV.Columns(I).HeaderText.Contains("Far End")
                    temp = temp.Replace("/", "|")
                Case DGV.Columns(I).HeaderText.Contains("Remote System ID")
                    temp = temp.Replace("/", "|")
            End Select
            If temp.Contains("/") Then
                temp = temp.Replace("ms", "")
                temp = temp.Replace("K", "")
                Dim temp2() As String = temp.Split("/")

                sSiteConfig = ColumnHeaders(XmlColCounter) + temp2(0)
                sSiteConfig = sSiteConfig + ColumnHeaders(XmlColCounter).Insert(1, "/")
                xmlOutString = xmlOutString + sSiteConfig
                csvOutString = csvOutString & temp2(0) & ","
                SQL_String = SQL_String & "'" & SqlLiteral(temp2(0)) & "',"
                XmlColCounter += 1
                sSiteConfig = ColumnHeaders(XmlColCounter) + temp2(1)
                sSiteConfig = sSiteConfig + ColumnHeaders(XmlColCounter).Insert(1, "/")
                xmlOutString = xmlOutString + sSiteConfig
                csvOutString = csvOutString & temp2(1) & ","
                SQL_String = SQL_String & "'" & SqlLiteral(temp2(1)) & "',"
            Else
                temp = temp.Replace("|", "/")
                sSiteConfig = ColumnHeaders(XmlColCounter) + temp
                sSiteConfig = sSiteConfig + ColumnHeaders(XmlColCounter).Insert(1, "/")
                xmlOutString = xmlOutString + sSiteConfig
                If (temp.Contains(",") AndAlso Not temp.Contains("""")) Then
                    temp = """" + temp + """"
                End If

                Select Case True
                    Case DGV.Columns(I).HeaderText.Contains("Time Stamp")
                        csvOutString = csvOutString & "=""" & temp & ""","
                    Case DGV.Columns(I).HeaderText.Contains("E.164")
                        csvOutString = csvOutString & "=""" & temp & ""","
                    Case Else
                        csvOutString = csvOutString & temp & ","
                End Select
                temp = temp.Replace("""", "")
                SQL_String = SQL_String & "'" & SqlLiteral(temp) & "',"
            End If
            XmlColCounter += 1

        Next I

        xmlOutString = xmlOutString + "</XML_Site>"
        xmlOutString = xmlOutString.Replace("&", "and")
        csvOutString = csvOutString.Replace("""""", "")
        csvOutString = csvOutString.Replace("---", "")
        csvOutString = csvOutString.Replace("===", "")


        If (experimentalFlag) Then
            Try
                My.Computer.FileSystem.WriteAllText(XMLOutputFileName, vbCrLf + xmlOutString, True)
                csvOutString = csvOutString.Substring(0, csvOutString.Length - 1)
                My.Computer.FileSystem.WriteAllText(CSVOutputFileName, csvOutString + vbCrLf, True)
            Catch ex As System.Exception
                Call gmlogx(ex.Message)
            End Try
        End If

        'filter out the junk sites and dont' put in SQL
        If (csvOutString.Split(",").Length - If(experimentalFlag, 0, 1) >= 64) Then
            SQL_String = SQL_String.Substring(0, SQL_String.Length - 1)
            SQL_String = SQL_String & ")"
            SQL_String = SQL_String.Replace("""", "'")
            SQL_Execute(SQL_String)
        End If

        If (Debug_Show_Flag) Then
            debug_output.lb_debug.Items.Add(SQL_String)
            debug_output.lb_debug.SelectedIndex = debug_output.lb_debug.Items.Count - 1
            My.Computer.Clipboard.Clear()
            My.Computer.Clipboard.SetText(SQL_String)
        End If

    End Sub


    ''' <summary>
    ''' Header text is made tag-safe: spaces and dots become "_", "%" becomes "Percent" and "#"
    ''' becomes "Num". For example, "Call Rate Tx/Rx" yields "&lt;Call_Rate_Tx&gt;" and
    ''' "&lt;Call_Rate_Rx&gt;".
    ''' </summary>
    Private Sub GrabAllHeadertoDictionary()
        Dim VTCM2Cfg As New Dictionary(Of String, String)
        Dim csvOutString As String = ""
        Dim ColumnOutCount As Integer = 0
        For I = 0 To DGV.ColumnCount - 1
            Dim temp = DGV.Columns(I).HeaderText
            temp = temp.Replace(" ", "_")
            temp = temp.Replace(".", "_")
            temp = temp.Replace("%", "Percent")
            temp = temp.Replace("#", "Num")

            If DGV.Columns(I).HeaderText.Contains("Tx/Rx") Then
                ' The prefix is cut from the transformed text, which still contains "Tx/Rx"
                ' because slashes are not replaced.
                Dim temp2 = temp.Substring(0, temp.IndexOf("Tx/Rx"))
                ' Dictionary.Add throws on a duplicate key, so two headers that transform to the
                ' same name stop this method.
                VTCM2Cfg.Add(temp2 & "Tx", temp2 & "Tx")
                ColumnHeaders(ColumnOutCount) = "<" & temp2 & "Tx>"
                csvOutString = csvOutString + temp2 & " Tx,"
                ColumnOutCount += 1

                VTCM2Cfg.Add(temp2 & "Rx", temp2 & "Rx")
                ColumnHeaders(ColumnOutCount) = "<" & temp2 & "Rx>"
                csvOutString = csvOutString + temp2 & " Rx,"

                ColumnOutCount += 1
            Else
                VTCM2Cfg.Add(temp, I.ToString)
                ColumnHeaders(ColumnOutCount) = "<" & temp & ">"
                csvOutString = csvOutString + temp & ","

                ColumnOutCount += 1
            End If

        Next I
        ' This drops the trailing comma, and the header line is then appended to the CSV file,
        ' once per call.
        csvOutString = csvOutString.Substring(0, csvOutString.Length - 1)

        My.Computer.FileSystem.WriteAllText(CSVOutputFileName, csvOutString + vbCrLf, True)

        ' The unused slots up to index 99 get "NS n" filler tags, so ColumnHeaders must hold at
        ' least 100 entries. The expanded column count must not exceed that.
        For x = ColumnOutCount To 99
            ColumnHeaders(x) = "NS " & x.ToString
        Next
    End Sub


    ''' <summary>
    ''' The insert gives no column list, so values map to these 80 columns by position. Their order
    ''' must match the expanded grid header order.
    ''' </summary>
    Private Sub BuildSQLTable()
        ' SQLite accepts columns declared without types. Every value this code inserts is a quoted
        ' string literal.
        Dim sql_String = "CREATE TABLE `" + VTC_M2_Table + "` (" +
"`Count`," +
"`Time_Stamp`," +
"`IP_Address`," +
"`Site_Port`," +
"`Control_Status`," +
"`System_Name`," +
"`Near_Mute_Status`," +
"`Model`," +
"`Serial_Number`," +
"`Software_Version`," +
"`Software_Build`," +
"`H_323_Enabled`," +
"`E_164`," +
"`H323_ID`," +
"`GateKeeper_IP`," +
"`SIP_Enabled`," +
"`SIP_User_Name`," +
"`SIP_Account_Name`," +
"`SIP_Registrar_Server`," +
"`SIP_Proxy_Server`," +
"`Call_Status`," +
"`Far_End`," +
"`Far_Mute_Status`," +
"`Direction`," +
"`Start_Time`," +
"`Duration`," +
"`Speed`," +
"`Q_931`," +
"`Num_Calls`," +
"`Time_in_Last_Call`," +
"`Total_Time_in_Calls`," +
"`Codec_Up_Time`," +
"`Call_ID`," +
"`Call_Rate_Tx`," +
"`Call_Rate_Rx`," +
"`Packet_Loss`," +
"`Percent_Packet_Loss`," +
"`Video_Protocol_Tx`," +
"`Video_Protocol_Rx`," +
"`Comm_Protocol_Tx`," +
"`Comm_Protocol_Rx`," +
"`Audio_Protocol_Tx`," +
"`Audio_Protocol_Rx`," +
"`Video_Format_Tx`," +
"`Video_Format_Rx`," +
"`Audio_Rate_Tx`," +
"`Audio_Rate_Rx`," +
"`Audio_Packet_Loss_Tx`," +
"`Audio_Packet_Loss_Rx`," +
"`Audio_Jitter_Tx`," +
"`Audio_Jitter_Rx`," +
"`Video_Rate_Tx`," +
"`Video_Rate_Rx`," +
"`Video_Rate_Used_Tx`," +
"`Video_Rate_Used_Rx`," +
"`Video_Frame_Rate_Tx`," +
"`Video_Frame_Rate_Rx`," +
"`Video_Packet_Loss_Tx`," +
"`Video_Packet_Loss_Rx`," +
"`Video_Jitter_Tx`," +
"`Video_Jitter_Rx`," +
"`Video_FEC_Errors`," +
"`Content_Rate_Tx`," +
"`Content_Rate_Rx`," +
"`Content_Rate_Used_Tx`," +
"`Content_Rate_Used_Rx`," +
"`Content_Frame_Rate_Tx`," +
"`Content_Frame_Rate_Rx`," +
"`Content_Packet_Loss_Tx`," +
"`Content_Packet_Loss_Rx`," +
"`Content_Format_Tx`," +
"`Content_Format_Rx`," +
"`Content_Protocol_Tx`," +
"`Content_Protocol_Rx`," +
"`Encryption`," +
"`Remote_System_ID`," +
"`Caps`," +
"`Auto_Answer_P2P`," +
"`Auto_Answer_MP`," +
"`Call`" & vbTab &
")"

        ' On later starts the table exists already, and that failure is only logged.
        SQL_Execute(sql_String)
    End Sub

    Private Sub SQL_Execute(SQL_cmd As String)
        Try
            ' A new connection is opened and disposed for each statement.
            Using conn As New SqliteConnection(VTC_M2_DB)
                conn.Open()
                Using cmd As New SqliteCommand(SQL_cmd, conn)
                    cmd.ExecuteNonQuery()
                End Using
            End Using
        Catch ex As Exception
            ' Failures are logged and swallowed, so callers never learn whether an insert or
            ' create succeeded.
            gmlogx("SQL_Execute failure: " & ex.Message)
        End Try
    End Sub

    Private Shared Function SqlLiteral(value As String) As String
        If value Is Nothing Then Return ""
        ' The order matters. Double quotes become single quotes first, and then every single quote
        ' is doubled, so It"s becomes It''s. Nothing becomes an empty string.
        Return value.Replace("\", "\\").Replace("""", "'").Replace("'", "''")
    End Function

    Public Function LeadingZerosIPaddress(IP As String) As String
        Dim routstr As String = ""
        For Each qs In IP.Split(".")
            routstr = routstr & qs.PadLeft(3, "0") & "."
        Next
        ' This removes the dot added after the last part. An empty input comes back as "000".
        Return routstr.Substring(0, routstr.Length - 1)
    End Function

    ''' <summary>
    ''' The digits of the formatted date are concatenated, giving the yyyyMMddHHmmssff pattern in 16
    ''' characters. The substring offsets assume one-character separators.
    ''' </summary>
    Public Function SquishTimeStamp(tss As Date) As String
        Dim tempString As String = Format(tss, "yyyy/MM/dd HH:mm:ss.ff")
        Return tempString.Substring(0, 4) + tempString.Substring(5, 2) + tempString.Substring(8, 2) + tempString.Substring(11, 2) + tempString.Substring(14, 2) + tempString.Substring(17, 2) + tempString.Substring(20, 2)
    End Function

    Private Sub ExperimentalToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ExperimentalToolStripMenuItem.Click
        Dim response As String = InputBox("What is the magic password? ")
        ' The flag turns file output on and changes the SQL field-count offset. Any wrong answer
        ' switches experimental mode off, even if it was on.
        If response.Equals("garymmt") Then
            MsgBox("You got it right, now, do you know what you just did?")
            experimentalFlag = True
        Else
            MsgBox("Wrong, but thanks for playing.")
            experimentalFlag = False
        End If
    End Sub

    Private Sub StatisticsPollTimeoutToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles StatisticsPollTimeoutToolStripMenuItem.Click
        Dim timeout As String = InputBox("Please enter Timeout (in MilliSeconds) for gathering Statistics.", "Time Out In Call", My.Settings.TimeOutInCall)
        If IsNumeric(timeout) Then
            ' Non-numeric input keeps the old value. The tooltips are refreshed and the
            ' TimeOutInCall field is re-read from settings either way.
            My.Settings.TimeOutInCall = CInt(timeout)
        End If
        setToolTips()
        My.Settings.Save()
        TimeOutInCall = My.Settings.TimeOutInCall
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' Designer components are released only on an explicit dispose. The Finally block
            ' ensures the base form is always disposed.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub
End Class
