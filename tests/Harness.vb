Imports System.Diagnostics
Imports System.Net
Imports System.Net.Sockets
Imports System.Reflection
Imports Mono.Data.Sqlite
Imports VTCM2

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Runs the program's forms on one UI thread of their own and starts them behind the licence
''' check: a new Form1 gets the session files and the steps Form1_Load takes, without the Load
''' handler, in a folder of its own that is also the working folder.
''' </summary>
Friend Module Harness
    Public ReadOnly Property Settings As VTCM2.My.MySettings = VTCM2.My.MySettings.Default

    ''' <summary>The UI thread's default instance of a form (My.Forms keeps one per thread).</summary>
    Public Function Forms() As VTCM2.My.MyProject.MyForms
        Return OnUi(Function() VTCM2.My.MyProject.Forms)
    End Function
    Public Dir As String

    ' Started on first use, not in the module's initializer, which the UI thread would wait for.
    Private ReadOnly uiHost As New Lazy(Of Control)(Function()
                                                      Dim ready As New ManualResetEvent(False)
                                                      Dim c As Control = Nothing
                                                      Dim ui As New Thread(Sub()
                                                                               c = New Control()
                                                                               Dim handle = c.Handle
                                                                               ready.Set()
                                                                               Application.Run()
                                                                           End Sub) With {.IsBackground = True}
                                                      ui.SetApartmentState(ApartmentState.STA)
                                                      ui.Start()
                                                      ready.WaitOne()
                                                      Return c
                                                  End Function)

    Private Function host() As Control
        Return uiHost.Value
    End Function

    Public Function OnUi(Of T)(f As Func(Of T)) As T
        Return CType(host.Invoke(f), T)
    End Function

    Public Sub OnUi(a As Action)
        host.Invoke(a)
    End Sub

    ''' <summary>Starts a on the UI thread and returns at once.</summary>
    Public Sub Post(a As Action)
        host.BeginInvoke(a)
    End Sub

    Private Const Any As BindingFlags = BindingFlags.Instance Or BindingFlags.Static Or BindingFlags.Public Or BindingFlags.NonPublic

    ''' <summary>Calls a member of the form (Private ones too) on the UI thread.</summary>
    Public Function CallOn(o As Object, name As String, ParamArray args() As Object) As Object
        Return OnUi(Function() o.GetType().GetMethod(name, Any).Invoke(o, args))
    End Function

    Public Function GetF(o As Object, name As String) As Object
        Return o.GetType().GetField(name, Any).GetValue(o)
    End Function

    Public Sub SetF(o As Object, name As String, value As Object)
        o.GetType().GetField(name, Any).SetValue(o, value)
    End Sub

    ''' <summary>A cell of the grid, read on the UI thread.</summary>
    Public Function Cell(f As Form1, row As Integer, column As String) As String
        Return OnUi(Function() CStr(f.DGV.Rows(row).Cells(column).Value))
    End Function

    ''' <summary>Waits up to the given seconds for a condition checked on the UI thread.</summary>
    Public Sub WaitFor(what As String, condition As Func(Of Boolean), Optional seconds As Integer = 20)
        Dim deadline = DateTime.Now.AddSeconds(seconds)
        Do Until OnUi(Function()
                          Try
                              Return condition()
                          Catch ex As Exception
                              Return False
                          End Try
                      End Function)
            If DateTime.Now > deadline Then Throw New TimeoutException(what)
            Thread.Sleep(100)
        Loop
    End Sub

    ''' <summary>
    ''' A new Form1 set up as Form1_Load sets it up, the licence check left out, with fresh settings
    ''' and fresh shared site state.
    ''' </summary>
    Public Function NewForm(Optional prepare As Action = Nothing) As Form1
        Dir = Path.Combine(Path.GetTempPath(), "vtcm2-" & Guid.NewGuid().ToString("N"))
        IO.Directory.CreateDirectory(Dir)
        Environment.CurrentDirectory = Dir
        Settings.Reset()
        If prepare IsNot Nothing Then prepare()
        Form1.sitecount = 0
        Form1.addedFlag = False
        Form1.SitesDirtyFlag = False
        Form1.monitorRunning = False
        Form1.currentRow = 0
        Form1.queueData.Clear()
        Array.Clear(Form1.mySites, 0, Form1.mySites.Length)
        Array.Clear(Form1.siteModel, 0, Form1.siteModel.Length)
        OnUi(Sub() Forms().debug_output.lb_queue.Items.Clear())
        Return OnUi(Function()
                        Dim f As New Form1()
                        Dim handle = f.Handle
                        SetF(f, "ProgramStartTime", "stamp")
                        SetF(f, "logfileDirectory", Dir & "/")
                        SetF(f, "logFileName", "stamp.log")
                        SetF(f, "XMLOutputFileName", Dir & "/stamp.xml")
                        SetF(f, "CSVOutputFileName", Dir & "/stamp.csv")
                        SetF(f, "CallStatusOutputFileName", Dir & "/stamp.cdr")
                        File.WriteAllText(Dir & "/stamp.cdr", CStr(GetF(f, "CSO_Header")) & vbCrLf)
                        CallOn(f, "GrabAllHeadertoDictionary")
                        CallOn(f, "BuildSQLTable")
                        CallOn(f, "buildMenu", f.DGV, "All Columns")
                        CallOn(f, "LoadColumnSettings", f.DGV, "ColumnOrder")
                        Dim views = CType(GetF(f, "AllColumnsDictionary"), Dictionary(Of String, String))
                        CallOn(f, "LoadColumnVisibility", f.DGV, f.AllColumnsToolStripMenuItem, CStr(GetF(f, "AllColumnsDefault")))
                        views.Add("Hide", CStr(CallOn(f, "buildHide", "false")))
                        views.Add("UnHide", CStr(CallOn(f, "buildHide", "true")))
                        For Each view In {"CustomVisibility", "PacketLossVisibility", "FormatVisibility", "DefaultVisibility"}
                            views.Add(view, CStr(GetF(f, "AllColumns" & view.Replace("Visibility", ""))))
                        Next
                        Return f
                    End Function)
    End Function

    ''' <summary>Gives the form the sites as load_sites would: host, port, user, password.</summary>
    Public Sub AddSite(host As String, port As Integer, Optional password As String = "")
        Dim n = Form1.sitecount
        Form1.mySites(n, 0) = host & ":" & port
        Form1.mySites(n, 1) = CStr(port)
        Form1.mySites(n, 2) = "admin"
        Form1.mySites(n, 3) = password
        Form1.mySites(n, 11) = host
        Form1.sitecount += 1
    End Sub

    ''' <summary>
    ''' Starts the monitor loop (StartProcess) on the UI thread and waits until it runs; StopMonitor
    ''' ends it and its workers.
    ''' </summary>
    Public Sub StartMonitor(f As Form1)
        Post(Sub() CallOn(f, "StartProcess"))
        WaitFor("monitor started", Function() f.Timer_XML.Enabled)
    End Sub

    Public Sub StopMonitor(f As Form1)
        SetF(f, "Terminate", True)
        Thread.Sleep(300)
        For Each t As Thread In CType(GetF(f, "myThread"), Thread())
            If t IsNot Nothing Then t.Abort()
        Next
        OnUi(Sub() f.Dispose())
    End Sub

    ''' <summary>
    ''' Runs a handler on the UI thread and answers, from another thread, the dialogs it opens (a
    ''' message box, input box or file dialog), one answer each in order: "Yes", "OK", or
    ''' "OK:text" to type the text first. Returns the captions of the dialogs answered.
    ''' </summary>
    Public Function Answering(handler As Action, ParamArray answers() As String) As List(Of String)
        Dim captions As New List(Of String)
        Dim done As Boolean
        Dim answerer = Tasks.Task.Run(Sub()
                                          For Each answer In answers
                                              Dim deadline = DateTime.Now.AddSeconds(15)
                                              ' A dialog is answered once it has had time to fill itself in.
                                              Do
                                                  Thread.Sleep(400)
                                                  If DateTime.Now > deadline Then Exit For
                                              Loop Until OnUi(Function() Press(answer, captions))
                                          Next
                                          ' A dialog no answer was given for is closed, and counted.
                                          Do Until done
                                              OnUi(Function() Press("OK", captions) OrElse Press("No", captions) OrElse Press("Cancel", captions))
                                              Thread.Sleep(100)
                                          Loop
                                      End Sub)
        Try
            OnUi(handler)
        Finally
            done = True
        End Try
        answerer.Wait(20000)
        Return captions
    End Function

    Private ReadOnly answered As New List(Of Form)

    Private Function Press(answer As String, captions As List(Of String)) As Boolean
        Dim parts = answer.Split(New Char() {":"c}, 2)
        For Each form In Application.OpenForms.Cast(Of Form)().ToList()
            If Not form.Modal OrElse Not form.Visible OrElse answered.Contains(form) Then Continue For
            Dim all = Controls(form).ToList()
            Dim button = all.OfType(Of Button)().FirstOrDefault(Function(b) b.Text.Replace("&", "") = parts(0))
            If button Is Nothing Then Continue For
            If parts.Length > 1 Then
                Dim box As Control = all.OfType(Of TextBox)().FirstOrDefault()
                If box Is Nothing Then box = all.OfType(Of ComboBox)().First(Function(c) c.DropDownStyle <> ComboBoxStyle.DropDownList)
                box.Text = parts(1)
            End If
            answered.Add(form)
            captions.Add(form.Text)
            button.PerformClick()
            Return True
        Next
        Return False
    End Function

    Private Iterator Function Controls(parent As Control) As IEnumerable(Of Control)
        For Each c As Control In parent.Controls
            Yield c
            For Each inner In Controls(c)
                Yield inner
            Next
        Next
    End Function

    ''' <summary>Rows of vtc_m2 in the working folder's database.</summary>
    Public Function Rows(sql As String) As List(Of Dictionary(Of String, String))
        Dim result As New List(Of Dictionary(Of String, String))
        Using conn As New SqliteConnection("URI=file: e:\VTC_M2_db.db")
            conn.Open()
            Using reader = New SqliteCommand(sql, conn).ExecuteReader()
                While reader.Read()
                    Dim row As New Dictionary(Of String, String)
                    For i = 0 To reader.FieldCount - 1
                        row(reader.GetName(i)) = CStr(reader(i))
                    Next
                    result.Add(row)
                End While
            End Using
        End Using
        Return result
    End Function

    ''' <summary>
    ''' Mono starts what the program hands to the shell (a web address, a mailto address) as a
    ''' program in the working folder when one is there: this puts a stand-in opener there under
    ''' that name, which writes the address it was started as to opened.txt.
    ''' </summary>
    Public Sub Opener(address As String)
        Dim file = Path.Combine(Dir, address)
        IO.Directory.CreateDirectory(Path.GetDirectoryName(file))
        IO.File.WriteAllText(file, "#!/bin/sh" & vbLf & "echo ""$0"" | sed 's|^" & Dir & "/||' >> '" & Dir & "/opened.txt'" & vbLf)
        Process.Start(New ProcessStartInfo("chmod", "+x """ & file & """") With {.UseShellExecute = False}).WaitForExit()
    End Sub

    Public Function FreePort() As Integer
        Dim l As New TcpListener(IPAddress.Loopback, 0)
        l.Start()
        Dim port = CType(l.LocalEndpoint, IPEndPoint).Port
        l.Stop()
        Return port
    End Function
End Module

''' <summary>The codec stand-in of stubs/, started on 127.0.0.1 and driven through its input.</summary>
Public Class StandIn
    Implements IDisposable
    Private ReadOnly p As Process
    Public ReadOnly Port As Integer = FreePort()

    Public Sub New(password As String, name As String)
        Dim exe = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "CodecStandIn.exe")
        p = Process.Start(New ProcessStartInfo("mono", $"""{exe}"" {Port} ""{password}"" {name}") With {
            .UseShellExecute = False, .RedirectStandardInput = True, .RedirectStandardOutput = True})
        p.StandardOutput.ReadLine()
    End Sub

    Public Sub Send(command As String)
        p.StandardInput.WriteLine(command)
        p.StandardInput.Flush()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        p.Kill()
    End Sub
End Class
