''' <summary>
''' Drives frmMain through the Harness against a GameServer.exe process on loopback, then checks
''' what the form's grids, text boxes, timers and log show. Each test opens its own Harness in a
''' Using block, so the working folder, ServerList.dat and the server process belong to that test
''' and are torn down by Dispose. Tests run one at a time because the assembly disables
''' parallelization. Most tests call StartMonitoring first, which loads the list, sets its first
''' entry and polls once. They then change a checkbox or the server and call Poll to run one more
''' AutoTimer tick synchronously.
''' </summary>
Public Class MonitoringTests

    ''' <summary>
    ''' Joins one column's cell values in row order with commas, skipping the new-row placeholder,
    ''' so a whole column is compared in one assertion; a blank cell leaves nothing between commas,
    ''' as in ",My Password".
    ''' </summary>
    Private Shared Function Column(ByVal grid As DataGridView, ByVal iColumn As Integer) As String
        Dim sValues As New List(Of String)
        For Each row As DataGridViewRow In grid.Rows
            If Not row.IsNewRow Then sValues.Add(CStr(row.Cells(iColumn).Value))
        Next
        Return String.Join(",", sValues)
    End Function

    <Fact>
    Public Sub LoadServerListSortsByTheChosenButtonOrShowsTheDefaultEntry()
        ' Nothing starts no server process; the Harness still writes its one-entry ServerList.dat,
        ' which this test overwrites at once.
        Using h As New Harness(Nothing)
            File.WriteAllText("ServerList.dat", "10.0.0.2:1\Alpha\a\Y\|" & vbCrLf & "10.0.0.1:2\Bravo\b\N\|" & vbCrLf)
            h.Form.rbServerListNickName.Checked = True
            h.Form.cmdLoadServerList.PerformClick()
            Assert.Equal("Alpha,Bravo", Column(h.Form.dvServerList, 1))
            h.Form.rbServerListIPAddress.Checked = True
            h.Form.cmdLoadServerList.PerformClick()
            Assert.Equal("Bravo,Alpha", Column(h.Form.dvServerList, 1))
            File.Delete("ServerList.dat")
            h.Form.cmdLoadServerList.PerformClick()
            Assert.Equal("127.0.0.1:29071", Column(h.Form.dvServerList, 0))
            Assert.Equal("My Password", Column(h.Form.dvServerList, 2))
        End Using
    End Sub

    <Fact>
    Public Sub SavedListLoadsBackTheSame()
        Using h As New Harness(Nothing)
            h.Form.cmdLoadServerList.PerformClick()
            ' The added row has an empty password, which must survive the save and reload as an
            ' empty value.
            h.Form.dvServerList.Rows.Add("127.0.0.1:27960", "Second", "", "N")
            h.Form.cmdSaveServerList.PerformClick()
            ' Clearing the grid first means any rows seen after the reload can only have come from
            ' the saved file.
            h.Form.dvServerList.Rows.Clear()
            h.Form.cmdLoadServerList.PerformClick()
            Assert.Equal("127.0.0.1:27960,127.0.0.1:" & h.Port, Column(h.Form.dvServerList, 0))
            Assert.Equal("Second,Test Server", Column(h.Form.dvServerList, 1))
            Assert.Equal(",My Password", Column(h.Form.dvServerList, 2))
        End Using
    End Sub

    <Fact>
    Public Sub StartMonitoringTheDefaultEntryFillsInfoGridsAndLogConsole()
        ' Port 29071 is fixed so the server process listens where the default entry points once
        ' ServerList.dat is deleted.
        Using h As New Harness(iPort:=29071)
            File.Delete("ServerList.dat")
            ' With name sorting, status rows come out in raw string order with colour codes
            ' included, so ^2Alice, ^3Kyle, ^4Bob^7 rather than by visible name.
            h.Form.rbStatusName.Checked = True
            h.StartMonitoring()
            Assert.Equal("^1Test ^7Server", h.Form.txtHostName.Text)
            Assert.Equal("base", h.Form.txtGameName.Text)
            Assert.Equal("JAmp: v1.0.1.0 linux-i386", h.Form.txtVersion.Text)
            Assert.Equal("26", h.Form.txtProtocol.Text)
            Assert.Equal("Free For All", h.Form.txtGameType.Text)
            Assert.Equal("Players: 3/16", h.Form.txtPlayerCount.Text)
            Assert.Equal("mp/ffa1", h.Form.txtMapName.Text)
            Assert.Equal("20 Frags", h.Form.txtFragLimit.Text)
            Assert.Equal("10 Minutes", h.Form.txtTimeLimit.Text)
            Assert.Equal("No Capture Limit", h.Form.txtCaptureLimit.Text)
            ' Ping varies from run to run, so only its shape is matched.
            Assert.Matches("^Ping: \d+ ms\.$", h.Form.txtPing.Text)
            Assert.Equal(2000, h.Form.AutoTimer.Interval)
            Assert.True(h.Form.AutoTimer.Enabled)
            ' Only the first 37 characters, the first three sorted cvar names, are compared, so
            ' the rest of the state file does not matter here.
            Assert.Equal("bot_minplayers,capturelimit,fraglimit", Column(h.Form.dvGetStatus1, 0).Substring(0, 37))
            Assert.Equal("^2Alice,^3Kyle,^4Bob^7", Column(h.Form.dvStatus, 4))
            Assert.Equal("127.0.0.1,-,127.0.0.2", Column(h.Form.dvStatus, 5))
            Assert.Equal("29070,-,29070", Column(h.Form.dvStatus, 6))
            Assert.Equal("12,3,7", Column(h.Form.dvStatus, 2))
            ' Each poll logs its getstatus and status commands, each followed by the raw reply
            ' lines.
            Assert.Contains(":> getstatus", h.Form.txtLogConsole.Text)
            Assert.Contains("12 48 ^2Alice", h.Form.txtLogConsole.Text)
            Assert.Contains(":> status", h.Form.txtLogConsole.Text)
            Assert.Contains("  1     7   95 Bob", h.Form.txtLogConsole.Text)
        End Using
    End Sub

    <Fact>
    Public Sub FilterBoxesStripColourCodesWhereTheySay()
        Using h As New Harness()
            ' The status filter strips codes only from dvStatus; dvGetStatus2 and the host name
            ' keep theirs until the all-grid filter is on.
            h.Form.chkFilterStatusData.Checked = True
            h.StartMonitoring()
            Assert.Equal("Alice,Bob,Kyle", Column(h.Form.dvStatus, 4))
            Assert.Equal("^2Alice,^3Kyle,^4Bob^7", Column(h.Form.dvGetStatus2, 1))
            Assert.Equal("^1Test ^7Server", h.Form.txtHostName.Text)
            h.Form.chkFilterStatusData.Checked = False
            h.Form.chkFilterAllGridData.Checked = True
            ' A filter change shows only after the next tick, so a poll is needed before checking
            ' again.
            h.Poll()
            Assert.Equal("Test Server", h.Form.txtHostName.Text)
            Assert.Equal("Alice,Bob,Kyle", Column(h.Form.dvGetStatus2, 1))
            Assert.Contains("Test Server", Column(h.Form.dvGetStatus1, 1))
            ' Only the log text after the last getstatus is checked, since earlier unfiltered
            ' output still holds caret codes.
            Assert.DoesNotContain("^", h.Form.txtLogConsole.Text.Substring(h.Form.txtLogConsole.Text.LastIndexOf(":> getstatus")))
        End Using
    End Sub

    <Fact>
    Public Sub PauseBoxesFreezeTheirGridAndPauseAllStopsPolling()
        Using h As New Harness()
            h.StartMonitoring()
            h.Form.chkPauseGetStatusGrid.Checked = True
            h.Form.chkPauseStatusGrid.Checked = True
            ' These commands change the server to fraglimit 50 and kick client 0. After the poll
            ' the paused grids still show 20 and three players, while txtFragLimit shows 50,
            ' because pausing freezes only the grids.
            h.SendCommand("fraglimit 50")
            h.SendCommand("clientkick 0")
            h.Poll()
            Assert.Contains("20", Column(h.Form.dvGetStatus1, 1))
            Assert.Equal(3, h.Form.dvStatus.Rows.Count)
            Assert.Equal("50 Frags", h.Form.txtFragLimit.Text)
            h.Form.chkPauseUpdate.Checked = True
            ' Output holds every line the server process printed; with pause-all on, the tick must
            ' send nothing, so the count stays the same even after a 300 ms wait for any late
            ' reply.
            Dim iQueries As Integer = h.Output.Count
            h.Poll()
            Threading.Thread.Sleep(300)
            Assert.Equal(iQueries, h.Output.Count)
        End Using
    End Sub

    <Fact>
    Public Sub LConsoleLogLevelsAddCommandsThenReplies()
        Using h As New Harness()
            h.StartMonitoring()
            ' Each level is set before its own poll: the level-1 poll logs only its tick, and the
            ' level-2 poll logs its tick followed by the commands and their responses.
            h.Form.rbLConsoleLog1.Checked = True
            h.Poll()
            h.Form.rbLConsoleLog2.Checked = True
            h.Poll()
            ' Exiting through the menu closes the log file so its lines can be read here.
            h.Form.msFileExit.PerformClick()
            Dim sLines() As String = File.ReadAllLines(Path.Combine("logs", "LConsole.log"))
            ' Joining with vbLf lets each regex match consecutive stamped lines in order.
            Dim sLog As String = String.Join(vbLf, sLines)
            Assert.Equal(2, Array.FindAll(sLines, Function(s) s.EndsWith("Response: No errors reported.")).Length)
            Assert.Matches("\n\d{8} \d{6} Tick: 1\n\d{8} \d{6} Tick: 2\n\d{8} \d{6} Command: getstatus\n", sLog)
            Assert.Matches("\n\d{8} \d{6} Response: No errors reported.\n\d{8} \d{6} Command: status\n", sLog)
            ' \r? allows for a carriage return left inside the reply text itself.
            Assert.Matches("\n\d{8} \d{6} Response: map: mp/ffa1\r?\n", sLog)
        End Using
    End Sub

    <Fact>
    Public Sub SilentServerShowsNoResponseAndTheLongInterval()
        Using h As New Harness()
            h.StartMonitoring()
            ' After the kill, the next tick goes unanswered; the asserted interval moves from 2000
            ' to 12000.
            h.StopServer()
            h.Poll()
            Assert.Equal("No Response. (1)", h.Form.txtPing.Text)
            Assert.Equal(12000, h.Form.AutoTimer.Interval)
            Assert.EndsWith("No response from server." & vbCrLf, h.Form.txtLogConsole.Text)
        End Using
    End Sub

    <Fact>
    Public Sub ServerOfBotsOnlyIsClearedWhenItsTimerRunsOut()
        ' The state holds only two bot players out of 8 slots, and the first poll is expected to
        ' arm AllBotsTimer.
        Using h As New Harness("set sv_maxclients 8" & vbLf & "player 1 0 free bot ^3Kyle" & vbLf & "player 2 0 free bot Jan" & vbLf)
            h.StartMonitoring()
            Assert.True(h.Form.AllBotsTimer.Enabled)
            Assert.Equal(900000, h.Form.AllBotsTimer.Interval)
            ' Raising OnTick by reflection, as Harness.Poll does for AutoTimer, runs the expiry
            ' now instead of after the full interval; it must send bot_minplayers 0 by rcon with
            ' the list's password and disable the timer.
            GetType(Timer).GetMethod("OnTick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(h.Form.AllBotsTimer, {EventArgs.Empty})
            Assert.False(h.Form.AllBotsTimer.Enabled)
            Assert.True(h.Received("rcon My Password bot_minplayers 0"))
            ' The next poll finds no players, and the timer must stay off.
            h.Poll()
            Assert.Equal(0, h.Form.dvStatus.Rows.Count)
            Assert.False(h.Form.AllBotsTimer.Enabled)
        End Using
    End Sub

    <Fact>
    Public Sub StopMonitoringClearsItAll()
        Using h As New Harness()
            h.StartMonitoring()
            h.Form.cmdStopMonitoring.PerformClick()
            Assert.False(h.Form.AutoTimer.Enabled)
            ' Summing the counts lets one assertion require all three grids to be empty.
            Assert.Equal(0, h.Form.dvGetStatus1.Rows.Count + h.Form.dvGetStatus2.Rows.Count + h.Form.dvStatus.Rows.Count)
            Assert.Equal("", h.Form.txtHostName.Text & h.Form.txtMapName.Text & h.Form.txtPing.Text & h.Form.txtPlayerCount.Text)
        End Using
    End Sub

    <Fact>
    Public Sub EmptyListUnreadableRowAndBadAddressAreToldAndNothingStarts()
        Using h As New Harness(Nothing)
            ' Answer closes the box the click opens and returns its text, so wording is checked
            ' without a modal box blocking the run.
            Assert.Contains("empty", h.Answer(Sub() h.Form.cmdSetServer.PerformClick()))
            ' This entry has no ":port" part.
            File.WriteAllText("ServerList.dat", "127.0.0.1\No Port\pw\Y\|")
            h.Form.cmdLoadServerList.PerformClick()
            Assert.Contains("could not be read", h.Answer(Sub() h.Form.cmdSetServer.PerformClick()))
            ' One address has an octet above 255 and the other an empty octet.
            For Each sAddress As String In {"300.0.0.1", "127..0.1"}
                File.WriteAllText("ServerList.dat", sAddress & ":29071\Bad\pw\Y\|")
                h.Form.cmdLoadServerList.PerformClick()
                Assert.Contains("not valid", h.Answer(Sub() h.Form.cmdSetServer.PerformClick()))
            Next
            ' None of the failed attempts may leave AutoTimer running.
            Assert.False(h.Form.AutoTimer.Enabled)
        End Using
    End Sub

End Class
