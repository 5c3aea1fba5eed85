''' <summary>
''' Drives the program's RCON Console and Status menus against the stub game server through Harness,
''' and checks what lands in the console text box, the Status grid and the log file. Each test opens
''' its own Harness in a Using block, starts monitoring first, then sends typed commands or clicks
''' menu items, and calls Poll before reading the grid when a command changed players or scores. The
''' expected texts follow from the stub's replies and its loaded state: three players in slots 0, 1
''' and 2, where slot 1 is ^4Bob^7 and slot 2 is the only bot, ^3Kyle.
''' </summary>
Public Class ConsoleTests

    ''' <summary>
    ''' Only the text from the last occurrence of the mark onward is checked, so output of earlier
    ''' commands can't satisfy an assertion; if the mark is missing, LastIndexOf gives -1 and
    ''' Substring throws, which fails the test.
    ''' </summary>
    Private Shared Function After(ByVal sText As String, ByVal sMark As String) As String
        Return sText.Substring(sText.LastIndexOf(sMark))
    End Function

    <Fact>
    Public Sub TypedCommandComesBackFilteredWhenAsked()
        Using h As New Harness()
            h.StartMonitoring()
            ' The stub sets a value only for a name already in its cvar list and answers Unknown
            ' command otherwise, so this relies on fraglimit being in the state file.
            h.SendCommand("fraglimit 30")
            h.SendCommand("fraglimit")
            ' Unfiltered, the stub's "fraglimit" is:"30^7" is expected to arrive without its
            ' quotes but with the ^7 kept; with the filter on, the check on sv_hostname expects
            ' the color code gone as well.
            Assert.Contains("fraglimit is:30^7", After(h.Form.txtRCONConsole.Text, ":> fraglimit" & vbCrLf))
            Assert.Equal(h.Form.txtRCONConsole.Text.Length, h.Form.txtRCONConsole.SelectionStart)
            h.Form.chkFilterRConsoleData.Checked = True
            h.Poll()
            h.SendCommand("sv_hostname")
            Assert.Contains("sv_hostname is:Test Server" & vbCrLf, After(h.Form.txtRCONConsole.Text, ":> sv_hostname"))
            ' Leaving the tab and coming back must put the caret at the end again, even though it
            ' was moved to 0 in between.
            h.Form.tcMain.SelectedTab = h.Form.tpServerList
            h.Form.txtRCONConsole.SelectionStart = 0
            h.Form.tcMain.SelectedTab = h.Form.tpRCONConsole
            Assert.Equal(h.Form.txtRCONConsole.Text.Length, h.Form.txtRCONConsole.SelectionStart)
        End Using
    End Sub

    <Fact>
    Public Sub WrongPasswordSaysBadRconPassword()
        Using h As New Harness()
            ' This overwrites the server list after the Harness is built and before monitoring
            ' starts, giving the entry a password the stub rejects, so the stub's "Bad
            ' rconpassword." reply is expected to show as Bad RCON Password.
            File.WriteAllText("ServerList.dat", "127.0.0.1:" & h.Port & "\Test\wrong\Y\|")
            h.StartMonitoring()
            h.SendCommand("status")
            Assert.EndsWith("Bad RCON Password." & vbCrLf, h.Form.txtRCONConsole.Text)
        End Using
    End Sub

    <Fact>
    Public Sub StoppedServerIsTriedIFailedMaxTimes()
        Using h As New Harness()
            h.StartMonitoring()
            ' With the stub stopped, the expected count is one send plus two resends: "Resending
            ' command(2)" appears, "(3)" never does, and it gives up after 3 attempts.
            h.StopServer()
            h.SendCommand("status")
            Dim sText As String = h.Form.txtRCONConsole.Text
            Assert.Contains("Resending command(2)...", sText)
            Assert.DoesNotContain("Resending command(3)", sText)
            Assert.Contains("No response from server." & vbCrLf & "Failed after 3 attempts.", sText)
        End Using
    End Sub

    <Fact>
    Public Sub KickMenuKicksOnePlayerAllBotsAndAll()
        Using h As New Harness()
            h.StartMonitoring()
            h.Form.msStatusCommands.PerformClick()
            ' Index 1 of each player submenu is slot 1, Bob; three entries in Force To Spec means
            ' three players are listed.
            Assert.Equal("1 = ^4Bob^7", h.Form.msStatusKickPlayer.DropDownItems(1).Text)
            Assert.Equal(3, h.Form.msStatusForceToSpec.DropDownItems.Count)
            h.Form.msStatusKickPlayer.DropDownItems(1).PerformClick()
            h.Poll()
            ' Kicking Bob leaves slot 0 and Kyle; the stub doesn't renumber slots, so Kyle's entry
            ' is then "2 = ^3Kyle" at index 1 of a two-entry menu.
            Assert.Equal(2, h.Form.dvStatus.Rows.Count)
            h.Form.msStatusCommands.PerformClick()
            Assert.Equal("2 = ^3Kyle", h.Form.msStatusSayToPlayer.DropDownItems(1).Text)
            Assert.Equal(2, h.Form.msStatusKickPlayer.DropDownItems.Count)
            h.Form.msStatusKickAllBots.PerformClick()
            h.Poll()
            ' After kick allbots only the non-bot in slot 0 remains, so the single row's slot cell
            ' is 0.
            Assert.Equal("0", h.Form.dvStatus.Rows(0).Cells(1).Value.ToString().Trim())
            Assert.Equal(1, h.Form.dvStatus.Rows.Count)
            h.Form.msStatusKickAllPlayers.PerformClick()
            h.Poll()
            Assert.Equal(0, h.Form.dvStatus.Rows.Count)
        End Using
    End Sub

    <Fact>
    Public Sub SayMenuSaysToAllAndToOnePlayer()
        Using h As New Harness()
            h.StartMonitoring()
            h.Answer(Sub() h.Form.msStatusSayToAll.PerformClick(), "hello all")
            Assert.Contains("Server: hello all", h.Form.txtRCONConsole.Text)
            h.Form.msStatusCommands.PerformClick()
            Dim sBox As String = h.Answer(Sub() h.Form.msStatusSayToPlayer.DropDownItems(1).PerformClick(), "hi")
            Assert.Contains("What do you want to say to ^4Bob^7 ?", sBox)
            ' A say to one player is expected to go out as svsay with the name, an added ^7, a
            ' comma and the typed text.
            Assert.True(h.Received("rcon My Password svsay ^4Bob^7^7, hi"))
            Assert.Contains("Server: ^4Bob^7^7, hi", h.Form.txtRCONConsole.Text)
        End Using
    End Sub

    <Fact>
    Public Sub TeamMenuForcesThePlayerToEachTeam()
        Using h As New Harness()
            h.StartMonitoring()
            h.Form.msStatusCommands.PerformClick()
            h.Form.msStatusForceToBlue.DropDownItems(1).PerformClick()
            Assert.Contains("^4Bob^7^7 joined the blue team.", h.Form.txtRCONConsole.Text)
            h.Form.msStatusForceToRed.DropDownItems(1).PerformClick()
            Assert.Contains("joined the red team.", h.Form.txtRCONConsole.Text)
            h.Form.msStatusForceToSpec.DropDownItems(1).PerformClick()
            Assert.Contains("joined the spectator team.", h.Form.txtRCONConsole.Text)
            h.Form.msStatusForceToPlay.DropDownItems(1).PerformClick()
            ' The stub answers free both for an explicit free and for a forceteam with no team, so
            ' this check doesn't tell which of the two Force To Play sends.
            Assert.Contains("joined the free team.", h.Form.txtRCONConsole.Text)
            Assert.True(h.Received("rcon My Password forceteam 1 spectator"))
        End Using
    End Sub

    <Fact>
    Public Sub MapMenuRestartsAndGoesToTheNextMap()
        Using h As New Harness()
            h.StartMonitoring()
            h.Form.mnuMapRestart.PerformClick()
            h.Poll()
            ' The stub's map_restart zeros every score, so the score column of all three rows
            ' reads 0.
            Assert.Equal("0,0,0", String.Join(",", From r As DataGridViewRow In h.Form.dvStatus.Rows Select r.Cells(2).Value))
            h.Form.mnuNextMap.PerformClick()
            h.Poll()
            ' The stub changes mapname only through map, set or a vstr of a stored cvar, so
            ' mp/ffa2 has to come from the state file's cvars.
            Assert.Equal("mp/ffa2", h.Form.txtMapName.Text)
        End Using
    End Sub

    <Fact>
    Public Sub ServerMenuKillsAndQuitsTheServer()
        Using h As New Harness()
            h.StartMonitoring()
            ' After killserver the stub still reads each datagram but answers none, so one poll is
            ' expected to show No Response. (1).
            h.Form.mnuKillServer.PerformClick()
            h.Poll()
            Assert.Equal("No Response. (1)", h.Form.txtPing.Text)
        End Using
        ' A second Harness is needed because the killed stub no longer replies; quit ends the
        ' stub's receive loop, so its process should exit within 5000 ms.
        Using h As New Harness()
            h.StartMonitoring()
            h.Form.mnuQuitServer.PerformClick()
            Assert.True(h.Server.WaitForExit(5000))
        End Using
    End Sub

    <Fact>
    Public Sub RConsoleLogLevelsChooseWhatIsLogged()
        Using h As New Harness()
            h.StartMonitoring()
            ' Level 1 is expected to log typed commands and their output but not menu commands
            ' like map_restart, level 2 to log menu commands such as kick allbots with the reply,
            ' and level 0 to log nothing, so fraglimit is absent.
            h.Form.rbRConsoleLog1.Checked = True
            h.Poll()
            h.SendCommand("status")
            h.Form.mnuMapRestart.PerformClick()
            h.Form.rbRConsoleLog2.Checked = True
            h.Poll()
            h.Form.msStatusKickAllBots.PerformClick()
            h.Form.rbRConsoleLog0.Checked = True
            h.Poll()
            h.SendCommand("fraglimit")
            Dim sLog As String = File.ReadAllText(Path.Combine("logs", "RConsole.log"))
            Assert.StartsWith("Opening File: ", sLog)
            Assert.Contains(":> status", sLog)
            Assert.Contains("map: mp/ffa1", sLog)
            Assert.DoesNotContain("map_restart", sLog)
            Assert.Contains(":> kick allbots", sLog)
            ' The stub's kick reply carries "@@@WAS_KICKED"; the log is expected to hold "was
            ' kicked" in its place.
            Assert.Contains("Kyle^7 was kicked", sLog)
            Assert.DoesNotContain("fraglimit", sLog)
            Assert.Contains("Closing File: ", sLog)
        End Using
    End Sub

End Class
