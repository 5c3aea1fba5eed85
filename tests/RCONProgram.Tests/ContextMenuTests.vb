' Each entry is used on Bob, the Status grid's second row (slot 1, 127.0.0.2).
Public Class ContextMenuTests

    ''' <summary>
    ''' The current cell is set on row 1 so every context menu entry acts on Bob; the caller owns
    ''' the returned Harness and disposes it with Using.
    ''' </summary>
    Private Shared Function MonitorAndPickBob() As Harness
        Dim h As New Harness()
        h.StartMonitoring()
        h.Form.tcMain.SelectedTab = h.Form.tpStatus
        h.Form.dvStatus.CurrentCell = h.Form.dvStatus.Rows(1).Cells(1)
        Return h
    End Function

    <Fact>
    Public Sub MenuPausesPollingWhileOpenAndDoesNotOpenOnAnEmptyGrid()
        Using h As Harness = MonitorAndPickBob()
            h.Form.cmsStatus.Show(h.Form.dvStatus, New Drawing.Point(20, 40))
            Assert.True(h.Form.cmsStatus.Visible)
            ' Polling is expected to stop while the menu is open and resume when it closes; after
            ' monitoring stops, the grid is empty and the menu must not open.
            Assert.False(h.Form.AutoTimer.Enabled)
            h.Form.cmsStatus.Close()
            Assert.True(h.Form.AutoTimer.Enabled)
            h.Form.tcMain.SelectedTab = h.Form.tpServerList
            h.Form.cmdStopMonitoring.PerformClick()
            h.Form.tcMain.SelectedTab = h.Form.tpStatus
            h.Form.cmsStatus.Show(h.Form.dvStatus, New Drawing.Point(20, 40))
            Assert.False(h.Form.cmsStatus.Visible)
        End Using
    End Sub

    <Fact>
    Public Sub GetPlayerInfoShowsThatPlayersInfo()
        Using h As Harness = MonitorAndPickBob()
            h.Form.cmsStatusDumpuser.PerformClick()
            ' The stub's dumpuser lines are padded to 15 columns, and its line feeds are expected
            ' to appear as CR LF in the console; the address keeps its port.
            Assert.Contains("name           ^4Bob^7" & vbCrLf & "ip             127.0.0.2:29070", h.Form.txtRCONConsole.Text)
        End Using
    End Sub

    <Fact>
    Public Sub ForceToTeamEntriesSendThatSlotToEachTeam()
        Using h As Harness = MonitorAndPickBob()
            h.Form.cmsStatusForceToPlay.PerformClick()
            h.Form.cmsStatusForceToBlue.PerformClick()
            h.Form.cmsStatusForceToRed.PerformClick()
            h.Form.cmsStatusForceToSpec.PerformClick()
            ' Each team entry sends slot 1 to one team, and all four broadcasts are expected;
            ' Contains checks don't depend on their order.
            Assert.Contains("^4Bob^7^7 joined the free team." & vbCrLf, h.Form.txtRCONConsole.Text)
            Assert.Contains("^4Bob^7^7 joined the blue team.", h.Form.txtRCONConsole.Text)
            Assert.Contains("^4Bob^7^7 joined the red team.", h.Form.txtRCONConsole.Text)
            Assert.Contains("^4Bob^7^7 joined the spectator team.", h.Form.txtRCONConsole.Text)
        End Using
    End Sub

    <Fact>
    Public Sub WarningsAndSayToPlayerAreSaidToThatPlayer()
        Using h As Harness = MonitorAndPickBob()
            h.Form.cmsStatusWarningLevel1.PerformClick()
            h.Form.cmsStatusWarningLevel4.PerformClick()
            ' Warning levels 1 and 4 are expected to be said to Bob with the ordinal in the
            ' sentence.
            Assert.Contains("Server: ^4Bob^7^7, this is your warning for a 1st Offense.", h.Form.txtRCONConsole.Text)
            Assert.Contains("Server: ^4Bob^7^7, this is your warning for a 4th Offense.", h.Form.txtRCONConsole.Text)
            Dim sBox As String = h.Answer(Sub() h.Form.SayToPlayerToolStripMenuItem.PerformClick(), "behave")
            Assert.Contains("What do you want to say to ^4Bob^7 ?", sBox)
            Assert.Contains("Server: ^4Bob^7^7, behave", h.Form.txtRCONConsole.Text)
        End Using
    End Sub

    <Fact>
    Public Sub KickPlayerRemovesThatPlayer()
        Using h As Harness = MonitorAndPickBob()
            h.Form.cmsStatusKickPlayer.PerformClick()
            h.Poll()
            ' Column 4 holds names; after Bob's kick and a poll only slots 0 and 2 remain.
            Assert.Equal("^2Alice,^3Kyle", String.Join(",", From r As DataGridViewRow In h.Form.dvStatus.Rows Select r.Cells(4).Value))
        End Using
    End Sub

    ''' <summary>
    ''' The listing is cut at the last ":&gt; listip" so a ban from an earlier listing can't pass
    ''' the check; the stub prints each ban entry verbatim, one per line.
    ''' </summary>
    Private Shared Function LastListIp(ByVal h As Harness) As String
        h.SendCommand("listip")
        Return h.Form.txtRCONConsole.Text.Substring(h.Form.txtRCONConsole.Text.LastIndexOf(":> listip"))
    End Function

    <Fact>
    Public Sub BanUnbanAndBanAndKickUseThatPlayersAddress()
        Using h As Harness = MonitorAndPickBob()
            h.Form.cmsStatusBanIP.PerformClick()
            Assert.Contains("127.0.0.2" & vbCrLf, LastListIp(h))
            h.Form.cmsUnBanIPAddress.PerformClick()
            ' The stub's removeip removes only an exact match, so the unban has to send the same
            ' port-less address.
            Assert.DoesNotContain("127.0.0.2", LastListIp(h))
            h.Form.cmsStatusBanIPAndKick.PerformClick()
            Assert.Contains("127.0.0.2" & vbCrLf, LastListIp(h))
            h.Poll()
            ' Ban And Kick is expected both to add the address again and to remove Bob from the
            ' grid after a poll.
            Assert.Equal("^2Alice,^3Kyle", String.Join(",", From r As DataGridViewRow In h.Form.dvStatus.Rows Select r.Cells(4).Value))
        End Using
    End Sub

End Class
