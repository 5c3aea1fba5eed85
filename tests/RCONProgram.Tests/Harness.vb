' Runs frmMain as the program does, in a working folder of its own, against the game server
' stand-in started on a loopback port of its own.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

Public Class Harness
    Implements IDisposable

    Public ReadOnly WorkDir As String = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())
    Public ReadOnly Port As Integer
    Public ReadOnly Output As New List(Of String)
    Public ReadOnly Form As frmMain
    Public Server As Process
    Private ReadOnly OldDir As String = Environment.CurrentDirectory

    ' sState is the stand-in's state file text ("example" for the shipped example, Nothing for
    ' no stand-in). The server list holds one entry for the stand-in.
    Public Sub New(Optional ByVal sState As String = "example", Optional ByVal iPort As Integer = 0)
        Directory.CreateDirectory(WorkDir)
        Environment.CurrentDirectory = WorkDir
        Port = iPort
        If Port = 0 Then
            Dim probe As New UdpClient(New IPEndPoint(IPAddress.Loopback, 0))
            Port = CType(probe.Client.LocalEndPoint, IPEndPoint).Port
            probe.Close()
        End If
        If sState IsNot Nothing Then
            If sState = "example" Then sState = File.ReadAllText(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "example.txt"))
            File.WriteAllText("state.txt", sState)
            Server = New Process()
            Server.StartInfo = New ProcessStartInfo("mono", """" & Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "GameServer.exe") &
                """ state.txt ""My Password"" " & Port) With {.UseShellExecute = False, .RedirectStandardOutput = True}
            AddHandler Server.OutputDataReceived, Sub(s, e)
                                                      SyncLock Output
                                                          If e.Data IsNot Nothing Then Output.Add(e.Data)
                                                      End SyncLock
                                                  End Sub
            Server.Start()
            Server.BeginOutputReadLine()
            WaitFor(Function() Received("listening"))
        End If
        File.WriteAllText("ServerList.dat", "127.0.0.1:" & Port & "\Test Server\My Password\Y\|" & vbCrLf)
        Form = New frmMain()
        Form.Show()
        Application.DoEvents()
    End Sub

    Public Function Received(ByVal sText As String) As Boolean
        SyncLock Output
            Return Output.Exists(Function(s) s.Contains(sText))
        End SyncLock
    End Function

    Public Shared Sub WaitFor(ByVal condition As Func(Of Boolean))
        Dim sw As Stopwatch = Stopwatch.StartNew()
        Do Until condition()
            If sw.ElapsedMilliseconds > 10000 Then Throw New TimeoutException()
            Application.DoEvents()
            Threading.Thread.Sleep(20)
        Loop
    End Sub

    Public Sub StopServer()
        Server.Kill()
        Server.WaitForExit()
    End Sub

    ' Loads the server list and starts monitoring its first entry, then polls once.
    Public Sub StartMonitoring()
        Form.tcMain.SelectedTab = Form.tpServerList
        Form.cmdLoadServerList.PerformClick()
        Form.cmdSetServer.PerformClick()
        Poll()
    End Sub

    Public Sub SendCommand(ByVal sCommand As String)
        Form.tcMain.SelectedTab = Form.tpRCONConsole
        Form.txtCommand.Text = sCommand
        Form.cmdSendCommand.PerformClick()
    End Sub

    ' One AutoTimer tick, raised as the timer raises it.
    Public Sub Poll()
        GetType(Timer).GetMethod("OnTick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(Form.AutoTimer, {EventArgs.Empty})
    End Sub

    ' Runs the action and answers the modal box that it opens: sReply is typed into an input box
    ' before its OK button is pressed. Returns the box's title and texts, or Nothing when no box
    ' opened.
    Public Function Answer(ByVal action As Action, Optional ByVal sReply As String = "") As String
        Dim sShown As String = Nothing
        Dim t As New Timer With {.Interval = 100}
        AddHandler t.Tick, Sub()
                               For Each box As Form In Application.OpenForms
                                   If box Is Form Then Continue For
                                   t.Stop()
                                   sShown = box.Text
                                   For Each field As FieldInfo In box.GetType().GetFields(BindingFlags.NonPublic Or BindingFlags.Instance)
                                       If field.FieldType Is GetType(String) Then sShown &= " | " & CStr(field.GetValue(box))
                                   Next
                                   Dim ok As Button = Nothing
                                   For Each c As Control In box.Controls
                                       sShown &= " | " & c.Text
                                       If TypeOf c Is TextBox Then c.Text = sReply
                                       If TypeOf c Is Button AndAlso CType(c, Button).DialogResult = DialogResult.OK Then ok = CType(c, Button)
                                   Next
                                   If ok IsNot Nothing Then ok.PerformClick() Else box.Close()
                                   Exit For
                               Next
                           End Sub
        t.Start()
        action()
        t.Stop()
        Return sShown
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        Form.AutoTimer.Stop()
        Form.AllBotsTimer.Stop()
        If Not Form.IsDisposed Then Form.Dispose()
        If Server IsNot Nothing AndAlso Not Server.HasExited Then Server.Kill()
        Environment.CurrentDirectory = OldDir
    End Sub

End Class
