' Shows a two-column list of details for the site selected on Form1, reading Form1's per-site
' arrays at index Form1.currentRow. Load fills the list once, in a fixed order, and passes each
' row through addColorFlip to shade it. Header rows split the H323 and SIP sections.
Imports System.Net.Sockets

Public Class form_sysinfo

    Private Sub form_sysinfo_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Column 0 of mySites for the current row names the site in the title. Every lookup below
        ' uses Form1.currentRow, so it must point at a valid row before this form loads.
        Me.Text = "System Info for " & Form1.mySites(Form1.currentRow, 0)

        Me.CenterToParent()

        addColorFlip(New ListViewItem(New String() {"Model", Form1.siteModel(Form1.currentRow)}))
        addColorFlip(New ListViewItem(New String() {"Serial Number", Form1.siteSerialNumber(Form1.currentRow)}))
        addColorFlip(New ListViewItem(New String() {"Software Version", Form1.siteSoftwareVersion(Form1.currentRow)}))

        addColorFlip(New ListViewItem(New String() {"Build", Form1.siteBuild(Form1.currentRow)}))

        addColorFlip(New ListViewItem(New String() {"UpTime", Form1.siteUpTime(Form1.currentRow)}))
        addColorFlip(New ListViewItem(New String() {"Time in last call", Form1.siteTimeInLastCall(Form1.currentRow)}))
        addColorFlip(New ListViewItem(New String() {"Total time in calls", Form1.siteTotalTimeInCalls(Form1.currentRow)}))
        ' The call count is converted with CStr because ListViewItem takes only strings.
        addColorFlip(New ListViewItem(New String() {"Total Calls", CStr(Form1.siteCallCount(Form1.currentRow))}))

        addColorFlip(New ListViewItem(New String() {"Q.931 of last call", Form1.siteQ931(Form1.currentRow)}))

        ' This is a section header with a marker instead of a value. It still counts toward the
        ' row striping.
        addColorFlip(New ListViewItem(New String() {"H323 Gatekeeper Information", "v_v_v_v_v_v_v_v_v_v_v_v"}))

        addColorFlip(New ListViewItem(New String() {"H323 Enabled", Form1.iph323enabled(Form1.currentRow)}))
        addColorFlip(New ListViewItem(New String() {"e164", Form1.e164ext(Form1.currentRow)}))
        addColorFlip(New ListViewItem(New String() {"H323 ID", Form1.h323name(Form1.currentRow)}))
        addColorFlip(New ListViewItem(New String() {"Gatekeeper IP", Form1.gatekeeperip(Form1.currentRow)}))


        addColorFlip(New ListViewItem(New String() {"SIP Information", "v_v_v_v_v_v_v_v_v_v_v_v"}))

        addColorFlip(New ListViewItem(New String() {"SIP Enabled", Form1.sipenabled(Form1.currentRow)}))
        addColorFlip(New ListViewItem(New String() {"SIP User Name", Form1.sipusername(Form1.currentRow)}))
        addColorFlip(New ListViewItem(New String() {"SIP Account Name", Form1.sipaccountname(Form1.currentRow)}))
        addColorFlip(New ListViewItem(New String() {"SIP Registrar Server", Form1.sipregistrarserver(Form1.currentRow)}))
        addColorFlip(New ListViewItem(New String() {"SIP Proxy Server", Form1.sipproxyserver(Form1.currentRow)}))

    End Sub
    ''' <summary>
    ''' Rows are striped by the count after the add, so the new item is always the last one. The
    ''' first row (count 1) gets WhiteSmoke and the second gets White, continuing through the header
    ''' rows.
    ''' </summary>
    Private Sub addColorFlip(ByVal item As ListViewItem)

        lvSystemInfo.Items.Add(item)
        If lvSystemInfo.Items.Count Mod 2 <> 0 Then

            lvSystemInfo.Items(lvSystemInfo.Items.Count - 1).BackColor = Color.WhiteSmoke
        Else
            lvSystemInfo.Items(lvSystemInfo.Items.Count - 1).BackColor = Color.White
        End If
    End Sub

    Private Sub form_sysinfo_Closed(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Closed
        ' The form's resources are released as soon as it closes.
        MyBase.Dispose()
    End Sub
End Class
