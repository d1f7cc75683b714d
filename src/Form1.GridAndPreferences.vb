' Drives the grid side of the monitoring form: it turns endpoint statistics text into grid cells
' and packet-loss colours, builds a column menu that shows or hides grid columns, stores column
' visibility and order in application settings, and handles the site and preference menus. A
' statistics line goes through Stats_Process, which splits it into key:value pairs.
' apiDataDictionaryAdd then renames keys into the shared Data dictionary, stuffRows writes them
' into the row that dictRows finds, and Data is emptied for the next line. Visibility is kept as
' "columnName:True;" strings, produced by SaveColumns or buildHide and read back by
' LoadColumnVisibility, which also syncs the column menu items created by buildMenu. Most
' preference handlers flip or read one My.Settings value and save the settings at once.
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Clears the first-run setting and saves it before anything is shown. It then shows up to two
    ''' OK/Cancel pages: Cancel on the first page skips the second, and the second page's answer is
    ''' not used.
    ''' </summary>
    Private Sub helpScreens()
        My.Settings.firstTimer = False
        My.Settings.Save()
        Dim msgResult As MsgBoxResult = MsgBox("VTC-Monitor and it's supporting technology is the property of Jordan Pell, Inc. Copyright 2016-2019." &
                           vbCrLf & vbCrLf &
                           "Welcome to VTC-Monitor v2.  This program is designed to allow you to see, in real time, end point call statistics from multiple sites, on one screen." &
           vbCrLf & vbCrLf &
                           "This IS a demonstration copy of VTC-Monitor2.  It WILL timeout after 30 days of usage.  If you are interested in a licensed copy, please contact Jordan Pell." &
           vbCrLf & vbCrLf &
                           "To connect to the Polycom endpoints (VSX, HDX, GS), you will need the IP Address and Password (if any) for the unit.  Once you have that information, click on the 'Sites' menu. You will be presented with other options.   There you will find the 'IP Address' and 'Password' options.   Set them accordingly. " &
           vbCrLf & vbCrLf &
                           "Once the IP Address is set, you may click on the 'Monitor' dropdown and click 'Start'.   The product will then make an initial connection to the Polycom endpoints and you will see the table fill with information. " &
            vbCrLf & vbCrLf &
                           "More Help ? " &
            vbCrLf,
                           MsgBoxStyle.OkCancel, "VTC-Monitor v" + version)
        ' The empty branch means Cancel ends the help; any other answer goes on to the second
        ' page.
        If msgResult = MsgBoxResult.Cancel Then
        Else
            msgResult = MsgBox("VTC-Monitor and it's supporting technology is the property of Jordan Pell, Inc. Copyright 2016-2019." &
                               vbCrLf & vbCrLf &
                               "If the system you are paired to is in a call, you should see the screen background turn light green.  This is an indicator, the system is in an active call. On the right side of the table will be counters for Packet Loss.  If 'new' packet loss has been measured over the last sample time (10 seconds), the Cell will turn pink." &
               vbCrLf & vbCrLf &
                               "Under 'Sites' you will find a few more commands." &
               vbCrLf & vbCrLf &
                               "You may add new sites to the list from the 'add site' command.  To save any new sites to the site file, you must click 'save sites'." &
               vbCrLf & vbCrLf &
                               "Under 'Preferences', you will be able to save 'global' preferences.  These 'preferences' will be used when nothing else is specified." &
               vbCrLf & vbCrLf &
                               "If you have any comments or suggestions, please email Jordan Pell @  jordan@pell.example" &
               vbCrLf & vbCrLf &
                               "Work smarter, not harder.   Thank you for your time!" &
                vbCrLf & vbCrLf & " " & vbCrLf,
                               MsgBoxStyle.OkCancel, "VTC-Monitor v" + version)
        End If
    End Sub

    Private Sub ImportSitesToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ImportSitesToolStripMenuItem.Click
        importSites()
    End Sub

    Private Sub HelpToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles HelpToolStripMenuItem.Click
        helpScreens()
    End Sub

    Private Sub SaveSitesToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SaveSitesToolStripMenuItem.Click
        Dim SaveFileDialog1 As New SaveFileDialog ' Displays a SaveFileDialog
        With SaveFileDialog1
            .Filter = "csv files (*.csv)|*.csv|All file(*.*)|*.*"
            .RestoreDirectory = True
            If .ShowDialog() = DialogResult.OK Then
                .AddExtension = True
                ' Opened with append set to False, so an existing file is overwritten. Each
                ' visible row is written as mySites fields 0, 2, 3 and 1 in that order. Rows
                ' hidden by Remove Site are skipped, so removed sites drop out of the saved file.
                ' Grid row indices are assumed to line up with mySites rows up to sitecount.
                Dim tw As System.IO.StreamWriter = My.Computer.FileSystem.OpenTextFileWriter(.FileName, False)
                For rowNbr = 0 To sitecount - 1
                    If DGV.Rows(rowNbr).Visible = True Then
                        tw.WriteLine(mySites(rowNbr, 0) + "," + mySites(rowNbr, 2) + "," + mySites(rowNbr, 3) + "," + mySites(rowNbr, 1), True)
                    End If
                Next
                tw.Close()
                ' After a successful write the sites count as saved, and the status strip shows
                ' which file they went to.
                SitesDirtyFlag = False
                tss_fileName.Text = .FileName
            Else
            End If
        End With
    End Sub

    Private Sub EditSiteToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles EditSiteToolStripMenuItem.Click
        Edit_Site.BringToFront()
        ' Marks the sites as changed as soon as the editor opens, even if nothing is edited
        ' afterwards.
        SitesDirtyFlag = True
        Edit_Site.Show()
    End Sub

    Private Sub CopyTextToClipboardToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles CopyTextToClipboardToolStripMenuItem.Click
        ' Copies only a non-empty value, because Clipboard.SetText throws on an empty string.
        If DGV.CurrentCell IsNot Nothing AndAlso CStr(DGV.CurrentCell.Value) <> "" Then My.Computer.Clipboard.SetText(CStr(DGV.CurrentCell.Value))
    End Sub


    ''' <summary>
    ''' Parses one statistics line for grid row "which" (looked up in dictRows by RowID), recolours
    ''' its packet-loss cells, and writes every pair into the row.
    ''' </summary>
    Private Sub Stats_Process(line As String, RowID As String, which As Integer)

        If line IsNot Nothing Then
            ' Spaces split the tokens, so values that contain a space are glued first. For example
            ' "Call: 1 xrate:384 K" becomes "Call:^1 xrate:384^K", which splits into "Call:^1" and
            ' "xrate:384^K". Once the "^" is removed these give the pairs (Call, 1) and (xrate,
            ' 384K).
            Dim statpairs As String() = LTrim(RTrim(line.Replace(" K", "^K").Replace(" ms", "^ms").Replace("Call: ", "Call:^"))).Split(" ")
            For Each stat In statpairs
                ' Only the text between the first and second colon is used as the value; tokens
                ' without a colon are ignored.
                Dim pair As String() = stat.Replace("^", "").Split(":")
                If pair.Length > 1 Then
                    Select Case True
                        Case pair(0).Equals("pktloss") AndAlso IsNumeric(pair(1))
                            Dim ploss As Integer = CInt(pair(1))
                            ' Compares the cumulative loss count with the last value seen for this
                            ' site. For example, if the last value was 3 and the new one is 5, the
                            ' three loss cells turn pink and 5 is remembered. If the next sample
                            ' is 5 again, the cells go back to green for an active call, or to
                            ' white otherwise.
                            If ploss <> oldSitePacketLoss(which) Then
                                ColorColumns(which, Color.LightPink)
                                oldSitePacketLoss(which) = ploss
                            Else
                                If siteActive(which) Then
                                    ColorColumns(which, Color.LimeGreen)
                                Else
                                    ColorColumns(which, Color.White)
                                End If
                            End If
                        ' Any non-zero percentage turns only the percent cell pink, with no memory
                        ' of earlier samples.
                        Case pair(0).Equals("%pktloss") AndAlso IsNumeric(pair(1))
                            Dim PercentLoss As Double = CDbl(pair(1))
                            If PercentLoss > 0 Then
                                DGV.Rows(which).Cells("dgv_ppktloss").Style.BackColor = Color.Pink
                            Else
                                If siteActive(which) Then
                                    DGV.Rows(which).Cells("dgv_ppktloss").Style.BackColor = Color.LimeGreen
                                Else
                                    DGV.Rows(which).Cells("dgv_ppktloss").Style.BackColor = Color.White
                                End If
                            End If
                    End Select

                    ' Every pair is stored, including the loss pairs, after the colour decision
                    ' above.
                    apiDataDictionaryAdd(pair(0), pair(1), Data)
                End If
            Next
            ' Data is a shared field, so it is cleared after each line to stop one line's values
            ' leaking into the next row.
            stuffRows(RowID, Data, dictRows)
            Data.Clear()
        End If
    End Sub

    ''' <summary>
    ''' Applies one colour to the three packet-loss cells of a row so they always change together.
    ''' </summary>
    Private Sub ColorColumns(which As Integer, Color As System.Drawing.Color)
        DGV.Rows(which).Cells("dgv_pktloss").Style.BackColor = Color
        DGV.Rows(which).Cells("dgv_apl").Style.BackColor = Color
        DGV.Rows(which).Cells("dgv_vpl").Style.BackColor = Color
    End Sub

    Private Sub apiDataDictionaryAdd(keyword As String, value As String, apiData As Dictionary(Of String, String))
        ' Renames keys so they match grid column names: "%pktloss" becomes "ppktloss" (every "%"
        ' is replaced), which reaches dgv_ppktloss. "rsid" becomes "zsid" so stuffRows does not
        ' treat it as an r-prefixed value and writes it to dgv_zsid instead.
        If keyword.StartsWith("%") Then
            keyword = keyword.Replace("%", "p")
        End If

        If keyword = "rsid" Then
            keyword = "zsid"
        End If
        ' A key already present makes Add throw, and the indexer then overwrites it, so the last
        ' value in a line wins.
        Try
            apiData.Add(keyword, value)
        Catch ex As Exception
            apiData(keyword) = value
        End Try
    End Sub

    ''' <summary>
    ''' Keys starting with "t" write "value/" into the column named "dgv_" plus the key without its
    ''' first letter. Keys starting with "r" append to that same cell. For example, "tvp"=384
    ''' followed by "rvp"=320 leaves dgv_vp as "384/320". This combined form depends on the t entry
    ''' being handled first in the same pass.
    ''' </summary>
    Private Sub stuffRows(Row As String, apiData As Dictionary(Of String, String), dRows As Dictionary(Of String, DataGridViewRow))

        For Each kvp In apiData

            Dim keyString As String = kvp.Key.Substring(1)
            ' Entries whose remainder after the first letter is "---" are skipped entirely.
            If keyString.Equals("---") Then

            Else
                Select Case True
                    Case kvp.Key.StartsWith("t")
                        dRows(Row).Cells("dgv_" & keyString).Value = kvp.Value & "/"
                    Case kvp.Key.StartsWith("r")
                        dRows(Row).Cells("dgv_" & keyString).Value += kvp.Value
                    Case Else
                        ' Other keys go to "dgv_" plus the full key, such as dgv_pktloss,
                        ' dgv_ppktloss and dgv_zsid. A key with no matching column is ignored
                        ' here, while the t and r branches have no such catch.
                        Try
                            dRows(Row).Cells("dgv_" & kvp.Key).Value = kvp.Value
                        Catch ex As Exception
                        End Try
                End Select
            End If
        Next
        ' Lets the form process pending messages so the grid repaints between lines.
        My.Application.DoEvents()
    End Sub

    ''' <summary>
    ''' Creates one checked menu item per grid column under the all-columns menu. Each item is named
    ''' after its column, has the grid in its Tag and is wired to mnuItem_Clicked. Those names are
    ''' what LoadColumnVisibility and the hide-column handler match against. MenuItems needs at
    ''' least as many slots as the grid has columns.
    ''' </summary>
    Private Sub buildMenu(dgv As DataGridView, TopName As String)
        'Build the menu system under the top menu option called 'topName'
        Dim topMenuItem As New ToolStripMenuItem With {
            .Text = TopName,
            .Name = TopName,
            .Tag = tsmi_count
        }

        dgv_ToolStripMenuItem = topMenuItem
        tsmi_count += 1

        For i = 0 To dgv.Columns.Count - 1
            MenuItems(i) = dgv.Columns(i).HeaderText

            Dim columnMenu As New ToolStripMenuItem With {
                .Text = MenuItems(i),
                .Name = dgv.Columns(i).Name
            }
            AllColumnsToolStripMenuItem.DropDownItems.Add(columnMenu)
            AddHandler columnMenu.Click, AddressOf mnuItem_Clicked
            columnMenu.Checked = True
            columnMenu.Tag = dgv

        Next

    End Sub

    ''' <summary>
    ''' Flips the item's check mark and sets the column with the same name as the item to match it.
    ''' </summary>
    Private Sub mnuItem_Clicked(sender As Object, e As EventArgs)
        'My mnuItem click handler
        Dim tsmi As ToolStripMenuItem = TryCast(sender, ToolStripMenuItem)
        ' tsmi now contains the sender.
        Dim dgv As DataGridView = CType(tsmi.Tag, DataGridView)
        If tsmi IsNot Nothing Then
            tsmi.Checked = Not tsmi.Checked
            If tsmi.Checked Then
                dgv.Columns(tsmi.Name).Visible = True
            Else
                dgv.Columns(tsmi.Name).Visible = False
            End If
        End If
    End Sub


    ''' <summary>
    ''' Ctrl with plus or minus changes the saved font size by one point, never below 5, and
    ''' rebuilds the cell font in the same family. The check needs Ctrl alone, so Ctrl+Shift does
    ''' nothing. Any other Ctrl key still refreshes the label and the grid.
    ''' </summary>
    Private Sub DGV_KeyDown(sender As Object, e As KeyEventArgs) Handles DGV.KeyDown
        Dim DGV As DataGridView = CType(sender, DataGridView)

        If (Control.ModifierKeys = Keys.Control) Then
            Select Case e.KeyCode
                Case Keys.Oemplus
                    My.Settings.DGVFont += 1
                    DGV.DefaultCellStyle.Font = New System.Drawing.Font(DGV.DefaultCellStyle.Font.FontFamily, My.Settings.DGVFont, FontStyle.Regular)
                Case Keys.OemMinus
                    My.Settings.DGVFont -= 1
                    If My.Settings.DGVFont <= 5 Then
                        My.Settings.DGVFont = 5
                    End If
                    DGV.DefaultCellStyle.Font = New System.Drawing.Font(DGV.DefaultCellStyle.Font.FontFamily, My.Settings.DGVFont, FontStyle.Regular)
            End Select
            tssFontSize.Text = My.Settings.DGVFont.ToString & " Font Size"
            DGV.Refresh()
        End If
    End Sub

    ''' <summary>
    ''' Builds a string such as "dgv_vp:True;dgv_ap:False;". The Boolean-to-String conversion gives
    ''' "True" or "False", which CBool reads back in LoadColumnVisibility.
    ''' </summary>
    Private Function SaveColumns(dgv As DataGridView) As String
        Dim save As String = ""

        For Each col As DataGridViewColumn In dgv.Columns
            save = save & col.Name & ":" & CType(col.Visible, String) & ";"
        Next

        Return save
    End Function

    ''' <summary>
    ''' Saves the visibility string and the per-column display indices as the current profile.
    ''' </summary>
    Private Sub SaveProfile(sender As Object, e As EventArgs)

        My.Settings.DGVVisibility = SaveColumns(DGV)
        SaveColumnSettings(DGV, "ColumnOrder")

        My.Settings.Save()
    End Sub


    Private Sub LoadColumnVisibility(dgv As DataGridView, tsmi As ToolStripMenuItem, a As String)
        ' The name is the text before the first colon and the flag is the text after it. Empty
        ' pieces, such as the one after the trailing ";", are skipped. A name that matches no
        ' column throws.
        Dim visibiltyString As String() = a.Split(";")

        '  parse thru the columns.
        For Each colString In visibiltyString
            If colString IsNot "" Then
                dgv.Columns(colString.Substring(0, colString.IndexOf(":"))).Visible = CBool(colString.Substring(colString.IndexOf(":") + 1))
                ' Keeps the menu check mark the same as the column's visibility, stopping at the
                ' first item whose name matches.
                For Each item As ToolStripMenuItem In tsmi.DropDownItems
                    If item.Name.Equals(colString.Substring(0, colString.IndexOf(":"))) Then
                        item.Checked = CBool(colString.Substring(colString.IndexOf(":") + 1))
                        Exit For ' break
                    End If
                Next
            End If
        Next
    End Sub


    ''' <summary>
    ''' Stores one entry per column, in column order, where entry i is the display position of
    ''' column i. It creates the collection when the setting is empty, then clears and refills it so
    ''' no old entries remain.
    ''' </summary>
    Private Sub SaveColumnSettings(dgv As DataGridView, co As String)
        If My.Settings(co) Is Nothing Then
            My.Settings(co) = New System.Collections.Specialized.StringCollection
        End If

        My.Settings(co).Clear()

        For Each col As DataGridViewColumn In dgv.Columns
            My.Settings(co).Add(col.DisplayIndex.ToString())
        Next
        My.Settings.Save()
    End Sub
    ''' <summary>
    ''' Puts each stored display position back on the column with the same index. Any error, such as
    ''' a count mismatch or a non-number, is swallowed, leaving the columns already moved in their
    ''' new places.
    ''' </summary>
    Private Sub LoadColumnSettings(dgv As DataGridView, co As String)
        Try
            For i = 0 To My.Settings.ColumnOrder.Count - 1
                dgv.Columns(i).DisplayIndex = CInt(My.Settings(co)(i))
            Next
        Catch ex As Exception

        End Try
    End Sub

    Private Sub ShowVisibilityPatternToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ShowVisibilityPatternToolStripMenuItem.Click
        ' Copies the current visibility pattern to the clipboard and records the display order
        ' under "COPacketLoss". The settings are not saved to disk here.
        My.Computer.Clipboard.SetText(SaveColumns(DGV))
        SaveColumnOrder("COPacketLoss", DGV)
    End Sub

    ''' <summary>
    ''' currentColumn is set elsewhere. The column it points to is hidden and its menu item
    ''' unchecked. A bad index lands in the catch and shows a message.
    ''' </summary>
    Private Sub HideColumnToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles HideColumnToolStripMenuItem.Click
        Dim tsmi As ToolStripMenuItem = TryCast(sender, ToolStripMenuItem)
        ' tsmi now contains the sender.
        Try
            If tsmi IsNot Nothing Then
                For Each item As ToolStripMenuItem In AllColumnsToolStripMenuItem.DropDownItems
                    If item.Name.Equals(DGV.Columns(currentColumn).Name) Then
                        item.Checked = False
                    End If
                    DGV.Columns(currentColumn).Visible = False
                Next
            End If
        Catch ex As Exception
            MsgBox("No valid column selected")
        End Try
    End Sub

    ''' <summary>
    ''' Uses the inverse of the SaveColumnSettings format: entry d holds the index of the column
    ''' shown at position d. For example, with column 0 shown at 2, column 1 at 0 and column 2 at 1,
    ''' the steps are i=0 sets slot 2 to "0", i=1 sets slot 0 to "1" and i=2 sets slot 1 to "2",
    ''' giving ["1","2","0"].
    ''' </summary>
    Private Sub SaveColumnOrder(CO_Name As String, dgv As DataGridView)
        Dim numberOfColumns As Integer = dgv.ColumnCount - 1
        Dim ColumnOrderArray(numberOfColumns) As String

        For i = 0 To numberOfColumns
            Dim columnHeader As DataGridViewColumn = dgv.Columns(i)
            ColumnOrderArray(columnHeader.DisplayIndex) = i.ToString
        Next

        My.Settings(CO_Name) = New System.Collections.Specialized.StringCollection()
        My.Settings(CO_Name).AddRange(ColumnOrderArray)

    End Sub

    ''' <summary>
    ''' Walks the positions from the left, so each column is moved to i after every column at a
    ''' lower position is already placed. Moving a column only shifts columns at i or beyond. For
    ''' ["1","2","0"] this puts column 1 first, column 2 second and column 0 third.
    ''' </summary>
    Private Sub LoadColumnOrder(CO_Name As String, dgv As DataGridView)
        Dim theColumnOrder As System.Collections.Specialized.StringCollection = CType(My.Settings(CO_Name), System.Collections.Specialized.StringCollection)
        For i = 0 To theColumnOrder.Count - 1
            Dim columnIndex As Integer = CInt(theColumnOrder.Item(i))
            dgv.Columns(columnIndex).DisplayIndex = i
        Next
    End Sub


    ''' <summary>
    ''' Resets every statistics cell of one row to the "---" placeholder. Each named column must
    ''' exist, or the call throws.
    ''' </summary>
    Private Sub DGV_Clear_Stats(dgv As DataGridView, which As Integer)
        Dim clearCell As String = "---"
        dgv.Rows(which).Cells("dgv_xrate").Value = clearCell
        dgv.Rows(which).Cells("dgv_vp").Value = clearCell
        dgv.Rows(which).Cells("dgv_pktloss").Value = clearCell
        dgv.Rows(which).Cells("dgv_ppktloss").Value = clearCell
        dgv.Rows(which).Cells("dgv_vf").Value = clearCell
        dgv.Rows(which).Cells("dgv_ap").Value = clearCell
        dgv.Rows(which).Cells("dgv_cp").Value = clearCell
        dgv.Rows(which).Cells("dgv_ar").Value = clearCell
        dgv.Rows(which).Cells("dgv_vr").Value = clearCell
        dgv.Rows(which).Cells("dgv_vru").Value = clearCell
        dgv.Rows(which).Cells("dgv_vfr").Value = clearCell
        dgv.Rows(which).Cells("dgv_vfe").Value = clearCell
        dgv.Rows(which).Cells("dgv_apl").Value = clearCell
        dgv.Rows(which).Cells("dgv_aj").Value = clearCell
        dgv.Rows(which).Cells("dgv_vpl").Value = clearCell
        dgv.Rows(which).Cells("dgv_vj").Value = clearCell
        dgv.Rows(which).Cells("dgv_ctp").Value = clearCell
        dgv.Rows(which).Cells("dgv_ctf").Value = clearCell
        dgv.Rows(which).Cells("dgv_cr").Value = clearCell
        dgv.Rows(which).Cells("dgv_cru").Value = clearCell
        dgv.Rows(which).Cells("dgv_cfr").Value = clearCell
        dgv.Rows(which).Cells("dgv_cpl").Value = clearCell
        dgv.Rows(which).Cells("dgv_dc").Value = clearCell
        dgv.Rows(which).Cells("dgv_zsid").Value = clearCell
        dgv.Rows(which).Cells("dgv_ccaps").Value = clearCell
    End Sub

    ''' <summary>
    ''' The row is hidden, not deleted, so row indices still match mySites and myThread, and Save
    ''' Sites leaves the row out. The row's monitoring thread is aborted. With no current cell, the
    ''' failure is caught and reported as no row selected.
    ''' </summary>
    Private Sub RemoveSiteToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles RemoveSiteToolStripMenuItem.Click, RemoveSiteToolStripMenuItem1.Click
        Try
            Dim row As Integer = DGV.CurrentCell.RowIndex

            Dim PopUpResponse As MsgBoxResult = (MsgBox("Are you sure you want to remove site: " + DGV.Rows(row).Cells("dgvIPAddress").Value + " " + vbCrLf, vbYesNo, "VTC-Monitor v" + version))

            Select Case PopUpResponse
                Case MsgBoxResult.Yes
                    DGV.Rows(row).Visible = False
                    myThread(row).Abort()
                    SitesDirtyFlag = True
                Case MsgBoxResult.No
                    Exit Sub
            End Select

        Catch ex As Exception
            MsgBox("No row selected.")
        End Try
    End Sub

    Private Sub SaveToolStripMenuItem3_Click(sender As Object, e As EventArgs) Handles SaveToolStripMenuItem.Click, SaveToolStripMenuItem3.Click, SaveToolStripMenuItem2.Click, SaveToolStripMenuItem1.Click, SaveToolStripMenuItem4.Click
        Dim tsmi As ToolStripMenuItem = CType(sender, ToolStripMenuItem)
        ' Each Save item's Tag holds the name of a settings entry. The current visibility string
        ' is stored there and cached in AllColumnsDictionary, so the matching profile item can
        ' apply it without reading the settings again.
        My.Settings.Item(CStr(tsmi.Tag)) = SaveColumns(DGV)
        AllColumnsDictionary(CStr(tsmi.Tag)) = CType(My.Settings(CStr(tsmi.Tag)), String)
        My.Settings.Save()
    End Sub

    Private Sub CustomToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles CustomToolStripMenuItem.Click, DefaultToolStripMenuItem.Click, UnHideAllColumnsToolStripMenuItem1.Click, FormatToolStripMenuItem.Click, PacketLossToolStripMenuItem1.Click, HideAllColumnsToolStripMenuItem1.Click
        Dim tsmi As ToolStripMenuItem = CType(sender, ToolStripMenuItem)
        ' The Tag picks a stored visibility string, which is applied to the grid and to the column
        ' menu checks.
        LoadColumnVisibility(DGV, AllColumnsToolStripMenuItem, AllColumnsDictionary(CType(tsmi.Tag, String)))
    End Sub

    Private Sub DebugToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles DebugToolStripMenuItem.Click
        ' "Not Bottom" is the bitwise complement, so Top, Left and Right stay set and only Bottom
        ' is cleared. When debug is checked the grid no longer stretches downward, and when it is
        ' unchecked the grid is anchored on all four sides again.
        DGV.Anchor = Not System.Windows.Forms.AnchorStyles.Bottom
        DebugToolStripMenuItem.Checked = Not DebugToolStripMenuItem.Checked

        If DebugToolStripMenuItem.Checked Then
            DGV.Anchor = Not System.Windows.Forms.AnchorStyles.Bottom
        Else
            DGV.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        End If
    End Sub

    Private Sub SelectedRowTimeoutToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SelectedRowTimeoutToolStripMenuItem.Click
        Dim rowTimeout As String = InputBox("Please enter Selected Row Timeout (in seconds).", "Selected Row Timeout", CStr(My.Settings.SelectedRowTimeout))
        ' A non-numeric entry keeps the old value, but tooltips, saving and the SelectionTimeOut
        ' copy still run.
        If IsNumeric(rowTimeout) Then
            My.Settings.SelectedRowTimeout = CInt(rowTimeout)
        End If
        setToolTips()
        My.Settings.Save()
        SelectionTimeOut = My.Settings.SelectedRowTimeout

    End Sub

    Private Sub MakeSound()
        ' Beeps only when the sound-on-call preference is on.
        If My.Settings.SoundOnCall Then
            Beep()
        End If
    End Sub

    Private Sub MakeSoundOnCallToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles MakeSoundOnCallToolStripMenuItem.Click
        ' Flips the setting, mirrors it on the menu check mark and saves at once, as the other
        ' toggles below do.
        My.Settings.SoundOnCall = Not My.Settings.SoundOnCall
        MakeSoundOnCallToolStripMenuItem.Checked = My.Settings.SoundOnCall
        My.Settings.Save()
    End Sub

    Private Sub EnableSavingCallStatsToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles EnableSavingCallStatsToolStripMenuItem.Click
        My.Settings.SaveStats = Not My.Settings.SaveStats
        EnableSavingCallStatsToolStripMenuItem.Checked = My.Settings.SaveStats
        My.Settings.Save()
    End Sub

    Private Sub IdleSiteTimeoutToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles IdleSiteTimeoutToolStripMenuItem.Click
        Dim idleTimeout As String = InputBox("Please enter the Idle Site Timeout that will be used to connect to all systems.", "Idle Site Timeout", My.Settings.Timeout.ToString())

        ' A non-numeric entry keeps the old value. Any value under 60, whether newly entered or
        ' already stored, is reported and raised to 60. For example, entering 30 stores 30, shows
        ' the message and then stores 60.
        If IsNumeric(idleTimeout) Then
            My.Settings.Timeout = CInt(idleTimeout)
        End If

        If My.Settings.Timeout < 60 Then
            MsgBox("Value set is less than 60 seconds.  This will cause unnecessary cycling.  Value set to 60.")
            My.Settings.Timeout = 60
        End If

        setToolTips()
        My.Settings.Save()
    End Sub

    Private Sub DefaultFontSizeToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles DefaultFontSizeToolStripMenuItem.Click
        Dim fontSize As String = InputBox("Please enter the default Font Size that will be used to connect to all systems.", "Default Font Size", CStr(My.Settings.DGVFont))
        ' Only positive whole numbers are accepted; the new font is applied to the grid straight
        ' away.
        If IsNumeric(fontSize) AndAlso CInt(fontSize) > 0 Then
            My.Settings.DGVFont = CInt(fontSize)
        End If
        setToolTips()
        My.Settings.Save()
        DGV.DefaultCellStyle.Font = New System.Drawing.Font(DGV.DefaultCellStyle.Font.FontFamily, My.Settings.DGVFont, FontStyle.Regular)
    End Sub

    Private Sub WindowOnTopToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles WindowOnTopToolStripMenuItem.Click
        My.Settings.TopMostFlag = Not My.Settings.TopMostFlag
        WindowOnTopToolStripMenuItem.Checked = My.Settings.TopMostFlag
        ' Applies the preference to the open window as well as storing it.
        Me.TopMost = My.Settings.TopMostFlag
        My.Settings.Save()
    End Sub

    Private Sub ClockTimer_Tick(sender As Object, e As EventArgs) Handles ClockTimer.Tick
        lblClock.Text = CStr(DateTime.Now)
    End Sub

    Private Sub AutoStartToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles AutoStartToolStripMenuItem.Click
        My.Settings.AutoStartFlag = Not My.Settings.AutoStartFlag
        AutoStartToolStripMenuItem.Checked = My.Settings.AutoStartFlag
        ' Records the current path, site file and log file names every time the item is clicked,
        ' whether auto-start is being turned on or off.
        My.Settings.AutoStartDirectory = path
        My.Settings.AutoStartSiteFileName = SiteFileName
        My.Settings.AutoStartLogFIleName = logFileName
        My.Settings.Save()
    End Sub

    ''' <summary>
    ''' Builds the same "name:mode;" format as SaveColumns but with one fixed flag, so
    ''' buildHide("False") hides every column when passed to LoadColumnVisibility. The mode must be
    ''' text that CBool accepts.
    ''' </summary>
    Public Function buildHide(mode As String)
        'same as savecolumns, but lets you build always visible or always not.
        Dim save As String = ""
        For Each col As DataGridViewColumn In DGV.Columns
            save = save & col.Name & ":" & mode & ";"
        Next

        Return save
    End Function

    Private Sub FadeWhenIdleToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles FadeWhenIdleToolStripMenuItem.Click
        ' Toggles idle fading and saves it; the fade itself is handled elsewhere from this
        ' setting.
        My.Settings.AutoFade = Not My.Settings.AutoFade
        FadeWhenIdleToolStripMenuItem.Checked = My.Settings.AutoFade
        My.Settings.Save()
    End Sub

    Private Sub MinimumFadeToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles MinimumFadeToolStripMenuItem.Click
        Dim minimumFade As String = InputBox("Please enter the minimum fade opacity (0-100)", "Minimum Fade", CStr(My.Settings.OpacityMinimum))
        ' A non-numeric entry leaves the stored opacity unchanged; CInt rounds a fractional entry.
        If IsNumeric(minimumFade) Then
            My.Settings.OpacityMinimum = CInt(minimumFade)
        End If
        My.Settings.Save()
    End Sub

End Class
