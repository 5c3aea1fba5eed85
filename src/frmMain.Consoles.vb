' These routines drive two text consoles for a game server: a log console fed by a timed poll, and
' an RCON console fed by commands the user sends. Each poll tick sends "getstatus" and then, only
' if that succeeded, "status". Each reply goes to a processing routine and is echoed to the log
' console and, if enabled, its log file. SendRCONCommand stops AutoTimer while it sends and
' retries a command, so manual commands and polls never share the socket state. Both paths read
' iUDPErrorCode and sUDPResponse after each SendReceive. The radio buttons set the log-file levels
' 0, 1 or 2, and the output routines switch on them.
Imports System.IO 'FileSystem Object
Imports System.Threading 'Thread Object

Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

#Region "Log Files"
    ' Each LOG console log line begins with the "yyyymmdd hhmmss" stamp.
    Private Function LConsoleStamp() As String
        Return DateStamp(Today.ToString) & " " & TimeStamp(Now.TimeOfDay.ToString)
    End Function
    Private Function LConsoleProgramStartup() As String
        Return LConsoleStamp() & " " & sProgramName & " " & sProgramVersion & " started."
    End Function
    Private Function LConsoleOnTick() As String
        ' iTick is raised once per AutoLoop, so the file shows how many polls have run.
        Return LConsoleStamp() & " Tick: " & iTick
    End Function
    Private Function LConsoleOnCommand(ByVal sCommand As String) As String
        Return LConsoleStamp() & " Command: " & sCommand
    End Function
    Private Function LConsoleOnResponse(ByVal sData As String) As String
        Return LConsoleStamp() & " Response: " & sData
    End Function
#End Region

#Region "RCON"
    Private Sub cmdSendCommand_Click(ByVal sender As System.Object,
    ByVal e As System.EventArgs) Handles cmdSendCommand.Click
        ' Typed commands pass bMenuSent False, so they reach the RCON log file at level 1, where
        ' menu-sent commands do not.
        SendRCONCommand(txtCommand.Text, False)
        RCONConsoleSrollToEnd()
    End Sub

    Private Sub tpRCONConsole_Enter(ByVal sender As System.Object,
    ByVal e As System.EventArgs) Handles tpRCONConsole.Enter
        RCONConsoleSrollToEnd()
    End Sub

    ' "<slot> = <raw name>", the text that KickPlayer, SayToPlayer and the Team handlers read.
    Private Function PlayerItemText(ByVal dvRow As System.Windows.Forms.DataGridViewRow) As String
        ' Only the slot is trimmed. The raw name is copied exactly as the grid holds it.
        Return Trim(dvRow.Cells(dvStatusSlot.Index).Value) & " = " & dvRow.Cells(dvStatusNameRaw.Index).Value
    End Function

    Private Sub msStatusCommands_Click(ByVal sender As System.Object,
    ByVal e As System.EventArgs) Handles msStatusCommands.Click
        ' The six submenus are rebuilt from the grid on every click, so they match the current
        ' rows; without the Clear calls each click would append duplicates. An empty grid leaves
        ' them empty.
        msStatusKickPlayer.DropDownItems.Clear()
        msStatusSayToPlayer.DropDownItems.Clear()
        msStatusForceToPlay.DropDownItems.Clear()
        msStatusForceToBlue.DropDownItems.Clear()
        msStatusForceToRed.DropDownItems.Clear()
        msStatusForceToSpec.DropDownItems.Clear()
        For Each dvRow As System.Windows.Forms.DataGridViewRow In dvStatus.Rows
            Dim sItemText As String = PlayerItemText(dvRow)
            ' Each action's entries share one handler, which works out the player from the clicked
            ' item's text.
            msStatusKickPlayer.DropDownItems.Add(sItemText, Nothing, evntKickPlayer)
            msStatusSayToPlayer.DropDownItems.Add(sItemText, Nothing, evntSayToPlayer)
            msStatusForceToPlay.DropDownItems.Add(sItemText, Nothing, evntTeamPlay)
            msStatusForceToBlue.DropDownItems.Add(sItemText, Nothing, evntTeamBlue)
            msStatusForceToRed.DropDownItems.Add(sItemText, Nothing, evntTeamRed)
            msStatusForceToSpec.DropDownItems.Add(sItemText, Nothing, evntTeamSpec)
        Next
    End Sub

    ' The Status grid's current row as a menu item, for the handlers that read a sender's text.
    Private Function CurrentPlayerItem() As System.Windows.Forms.ToolStripMenuItem
        ' Wrapping the row lets the context-menu actions reuse the handlers that the Commands
        ' submenu items call.
        Return New System.Windows.Forms.ToolStripMenuItem(PlayerItemText(dvStatus.CurrentRow))
    End Function

    Private Sub cmsStatus_Opening(ByVal sender As System.Object,
    ByVal e As System.ComponentModel.CancelEventArgs) Handles cmsStatus.Opening
        ' A cancelled menu raises no Closed, so polling is stopped only when the menu opens.
        If dvStatus.Rows.Count = 0 Then
            ' With no rows there is no current player, so the menu is not shown.
            e.Cancel = True
        Else
            ' Polling is paused while an action is chosen, and cmsStatus_Closed restarts it.
            AutoTimer.Stop()
        End If
    End Sub

    Private Sub cmsStatus_Closed(ByVal sender As System.Object,
    ByVal e As System.Windows.Forms.ToolStripDropDownClosedEventArgs) Handles cmsStatus.Closed
        AutoTimer.Start()
    End Sub

    Private Sub cmsStatusDumpuser_Click(ByVal sender As System.Object,
    ByVal e As System.EventArgs) Handles cmsStatusDumpuser.Click
        ' dumpuser is sent with the slot number and flagged as menu-sent.
        SendRCONCommand("dumpuser " & Trim(dvStatus.CurrentRow.Cells(dvStatusSlot.Index).Value), True)
    End Sub

    Private Sub cmsStatusForceToPlay_Click(ByVal sender As System.Object,
    ByVal e As System.EventArgs) Handles cmsStatusForceToPlay.Click
        TeamPlay(CurrentPlayerItem(), e)
    End Sub

    Private Sub cmsStatusForceToBlue_Click(ByVal sender As System.Object,
    ByVal e As System.EventArgs) Handles cmsStatusForceToBlue.Click
        TeamBlue(CurrentPlayerItem(), e)
    End Sub

    Private Sub cmsStatusForceToRed_Click(ByVal sender As System.Object,
    ByVal e As System.EventArgs) Handles cmsStatusForceToRed.Click
        TeamRed(CurrentPlayerItem(), e)
    End Sub

    Private Sub cmsStatusForceToSpec_Click(ByVal sender As System.Object,
    ByVal e As System.EventArgs) Handles cmsStatusForceToSpec.Click
        TeamSpec(CurrentPlayerItem(), e)
    End Sub

    Private Sub cmsStatusWarningLevel_Click(ByVal sender As System.Object,
    ByVal e As System.EventArgs) Handles cmsStatusWarningLevel1.Click, cmsStatusWarningLevel2.Click,
    cmsStatusWarningLevel3.Click, cmsStatusWarningLevel4.Click
        ' The offence named is the clicked item's own text, so each warning-level item needs no
        ' separate handler.
        SendRCONCommand("svsay " & dvStatus.CurrentRow.Cells(dvStatusNameRaw.Index).Value & "^7, " &
        "this is your warning for a " & sender.Text & ". Please follow the server rules.", True)
    End Sub

    Private Sub SayToPlayerToolStripMenuItem_Click(ByVal sender As System.Object,
    ByVal e As System.EventArgs) Handles SayToPlayerToolStripMenuItem.Click
        SayToPlayer(CurrentPlayerItem(), e)
    End Sub

    Private Sub cmsStatusKickPlayer_Click(ByVal sender As System.Object,
    ByVal e As System.EventArgs) Handles cmsStatusKickPlayer.Click
        KickPlayer(CurrentPlayerItem(), e)
    End Sub

    Private Sub cmsStatusBanIP_Click(ByVal sender As System.Object,
    ByVal e As System.EventArgs) Handles cmsStatusBanIP.Click
        ' The address cell is sent unchanged as the addip argument.
        SendRCONCommand("addip " & dvStatus.CurrentRow.Cells(dvStatusAddress.Index).Value, True)
    End Sub

    Private Sub cmsStatusBanIPAndKick_Click(ByVal sender As System.Object,
    ByVal e As System.EventArgs) Handles cmsStatusBanIPAndKick.Click
        ' The ban is sent before the kick, while the row and its address are still the current
        ' selection.
        SendRCONCommand("addip " & dvStatus.CurrentRow.Cells(dvStatusAddress.Index).Value, True)
        KickPlayer(CurrentPlayerItem(), e)
    End Sub

    Private Sub cmsUnBanIPAddress_Click(ByVal sender As System.Object,
    ByVal e As System.EventArgs) Handles cmsUnBanIPAddress.Click
        SendRCONCommand("removeip " & dvStatus.CurrentRow.Cells(dvStatusAddress.Index).Value, True)
    End Sub
#End Region

#Region "Auto Timer"
    ''' <summary>
    ''' The socket is marked busy for the whole tick, and the AllBotsTimer interval is reloaded from
    ''' iAllBotsTimer before the state flags are acted on.
    ''' </summary>
    Private Sub AutoLoop()
        UDPSocketBusy()
        iTick += 1
        AllBotsTimer.Interval = iAllBotsTimer
        ' The tick line is written whatever iLConsoleLogFile holds, unlike the command and
        ' response lines.
        jsLConsole.jwWriteToFile(LConsoleOnTick())
        AutoGetStatus()
        ' A failed getstatus skips status for this tick. The next tick still begins with
        ' getstatus.
        If bAutoGetStatusFailed = False Then
            AutoStatus()
        End If
        UDPSocketReady()
        IsAHeartServer()
        If bIsAllBots = True Then
            ' AllBotsTimer runs only while bIsAllBots is True after this tick's processing.
            AllBotsTimer.Start()
        Else
            AllBotsTimer.Stop()
        End If
    End Sub
    Private Sub AutoGetStatus()
        Dim sGetStatus As String
        sGetStatus = "getstatus"
        ' The underline is as long as the header text. For example, an 8-character time gives 8 +
        ' 3 + 9 = 20 "=" signs under "…:> getstatus".
        OutputLConsole(vbCrLf & TimeOfDay & ":> " & sGetStatus & vbCrLf & New String("=", Len(TimeOfDay & ":> " & sGetStatus)))
        If iLConsoleLogFile >= 1 Then jsLConsole.jwWriteToFile(LConsoleOnCommand(sGetStatus))
        ' The flag is False, the same value SendRCONCommand passes when no password is to be used.
        SendReceive(sCurrentAddress, iCurrentPort, sCurrentPassword, sGetStatus, False)
        If iUDPErrorCode = 0 Then
            ProcessGetStatus(sUDPResponse)
            OutputLConsole(UDPSocketMessage(iUDPErrorCode) & vbCrLf & _
            ParseServerResponseData(sUDPResponse, bFilterLConsoleData))
            OutputLConsoleLogFile(UDPSocketMessage(iUDPErrorCode), _
            ParseServerResponseData(sUDPResponse, bFilterLConsoleData))
            ' Success clears the failure flag and resets the timeout count that ProcessTimeOut
            ' works with.
            bAutoGetStatusFailed = False
            iTOCount = 0
        Else
            OutputLConsole(UDPSocketMessage(iUDPErrorCode))
            ' On failure the file still gets both texts, so level 2 logs whatever reply data was
            ' parsed.
            OutputLConsoleLogFile(UDPSocketMessage(iUDPErrorCode), _
            ParseServerResponseData(sUDPResponse, bFilterLConsoleData))
            bAutoGetStatusFailed = True
            ' Only a getstatus failure calls ProcessTimeOut; a status failure does not.
            ProcessTimeOut()
        End If
    End Sub
    Private Sub AutoStatus()
        Dim sStatus As String
        sStatus = "status"
        OutputLConsole(vbCrLf & TimeOfDay & ":> " & sStatus & vbCrLf & New String("=", Len(TimeOfDay & ":> " & sStatus)))
        If iLConsoleLogFile >= 1 Then jsLConsole.jwWriteToFile(LConsoleOnCommand(sStatus))
        ' Unlike getstatus, status goes out with the password flag True.
        SendReceive(sCurrentAddress, iCurrentPort, sCurrentPassword, "status", True)
        If iUDPErrorCode = 0 Then
            ProcessStatus(sUDPResponse)
            OutputLConsole(UDPSocketMessage(iUDPErrorCode) & vbCrLf & _
            ParseServerResponseData(sUDPResponse, bFilterLConsoleData))
            OutputLConsoleLogFile(UDPSocketMessage(iUDPErrorCode), _
            ParseServerResponseData(sUDPResponse, bFilterLConsoleData))
            bAutoGetStatusFailed = False
            iTOCount = 0
        Else
            ' Code 4 is also the code SendRCONCommand treats as a bad password.
            If iUDPErrorCode = 4 Then
                bBadPassword = True
            End If
            OutputLConsole(UDPSocketMessage(iUDPErrorCode))
            OutputLConsoleLogFile(UDPSocketMessage(iUDPErrorCode), _
            ParseServerResponseData(sUDPResponse, bFilterLConsoleData))
            ' Setting this flag here has no effect until the next tick, because AutoGetStatus
            ' clears or resets it first.
            bAutoGetStatusFailed = True
        End If
    End Sub
    Private Sub IsAHeartServer()
        ' The warning is given once; bPlayerIsAHeart is set first, so a tick during the box does
        ' not give it again.
        If bIsFM3Av2 = True And bPlayerIsAHeart = False Then
            bPlayerIsAHeart = True
            OutputToMessageBox("This server is a PHRG (Heart) / FM3A server.", sMsgTitle)
        End If
    End Sub
#End Region

#Region "Displayed Data"
    Private Sub OutputLConsole(ByVal sValue As String)
        ' Each call appends CRLF, so every call starts a new line.
        txtLogConsole.AppendText(sValue & vbCrLf)
    End Sub
#End Region

#Region "LogConsole"
    Private Sub OpenLConsoleLogFile()
        ' If the file is already open, no second handle is opened and no second startup line is
        ' written.
        If jsLConsole.bOpenState = True Then Exit Sub
        If FileExists(sLConsoleLogFileName) = False Then
            ' The second argument is True exactly when the file already exists.
            jsLConsole.jwOpenFile(sLConsoleLogFileName, False)
        Else
            jsLConsole.jwOpenFile(sLConsoleLogFileName, True)
        End If
        jsLConsole.jwWriteToFile(LConsoleProgramStartup())
    End Sub
    Private Sub CloseLConsoleLogFile()
        If jsLConsole.bOpenState = False Then Exit Sub
        jsLConsole.jwWriteToFile("Closing File: " & Date.Now.ToString)
        jsLConsole.jwCloseFile()
    End Sub
    Private Sub OutputLConsoleLogFile(ByVal sData1 As String, ByVal sData2 As String)
        ' Level 1 logs only the socket status message, level 2 the parsed reply, and any other
        ' value writes nothing.
        Select Case iLConsoleLogFile
            Case 0 : Exit Sub
            Case 1 : jsLConsole.jwWriteToFile(LConsoleOnResponse(sData1))
            Case 2 : jsLConsole.jwWriteToFile(LConsoleOnResponse(sData2))
        End Select
    End Sub
#End Region

#Region "RConsole"
    Private Sub SendRCONCommand(ByVal sCommand As String, ByVal bMenuSent As Boolean)
        Dim iCount As Integer
        Dim sCumData As String
        Const scSendError As String = "The UDPSocket returned the following error:" & vbCrLf
        UDPSocketBusy()
        ' Starting with bFailed True makes the loop send at least once.
        bFailed = True
        bBadPassword = False
        iCount = 0
        sCumData = ""
        ' Stopping polling keeps AutoLoop from overwriting sUDPResponse and iUDPErrorCode between
        ' the send and the read.
        AutoTimer.Stop()
        OutputRConsole(vbCrLf & TimeOfDay & ":> " & sCommand & vbCrLf & New String("=", Len(TimeOfDay & ":> " & sCommand)))
        OutputRConsoleLogFile(vbCrLf & TimeOfDay & ":> " & sCommand & vbCrLf & New String("=", Len(TimeOfDay & ":> " & sCommand)), bMenuSent)
        ' Codes 0, 1, 2 and 4 end the loop after one pass. Code 3 resends until iCount reaches
        ' iFailedMax: with a value of 3, passes 1 and 2 print "Resending command(1)…" and "(2)…",
        ' and pass 3 prints "Failed after 3 attempts."
        Do While bFailed = True
            iCount += 1
            If bDoNotUsePassword = True Then
                ' With bDoNotUsePassword set, an empty password and a False flag are sent, as the
                ' poll's getstatus is.
                SendReceive(sCurrentAddress, iCurrentPort, "", sCommand, False)
            Else
                SendReceive(sCurrentAddress, iCurrentPort, sCurrentPassword, sCommand, True)
            End If
            Select Case iUDPErrorCode
                Case 0 : sCumData = ParseServerResponseData(sUDPResponse, bFilterRConsoleData) : bFailed = False
                Case 1 : sCumData = scSendError & UDPSocketMessage(iUDPErrorCode) : bFailed = False
                Case 2 : sCumData = scSendError & UDPSocketMessage(iUDPErrorCode) : bFailed = False
                Case 3
                    If iCount = iFailedMax Then
                        sCumData = scSendError & UDPSocketMessage(iUDPErrorCode) & vbCrLf & "Failed after " & iCount & " attempts." & vbCrLf
                        bFailed = False
                    Else
                        sCumData = scSendError & UDPSocketMessage(iUDPErrorCode) & vbCrLf & "Resending command(" & iCount & ")..." & vbCrLf
                        bFailed = True
                    End If
                Case 4 : sCumData = scSendError & UDPSocketMessage(iUDPErrorCode) : bBadPassword = True : bFailed = False
            End Select
            ' Output is written on every pass, so each retry appears in the console and the log.
            OutputRConsole(sCumData)
            OutputRConsoleLogFile(sCumData, bMenuSent)
        Loop
        UDPSocketReady()
        AutoTimer.Start()
    End Sub
    Private Sub OutputRConsole(ByVal sValue As String)
        txtRCONConsole.AppendText(sValue & vbCrLf)
    End Sub
    Private Sub RCONConsoleSrollToEnd()
        ' Moving the caret to the end gives ScrollToCaret a target at the last line.
        txtRCONConsole.SelectionStart = Len(txtRCONConsole.Text)
        txtRCONConsole.ScrollToCaret()
    End Sub
    Private Sub ClearRCONConsole()
        txtRCONConsole.Text = ""
    End Sub
#End Region

#Region "iLogFile Checks"
    Private Sub CheckRCONConsoleLogFile()
        ' Each button is checked on its own, so the last checked one wins, and with none checked
        ' the old level stays.
        If rbRConsoleLog0.Checked = True Then
            iRConsoleLogFile = 0
        End If
        If rbRConsoleLog1.Checked = True Then
            iRConsoleLogFile = 1
        End If
        If rbRConsoleLog2.Checked = True Then
            iRConsoleLogFile = 2
        End If
    End Sub
    Private Sub CheckLogConsoleLogFile()
        If rbLConsoleLog0.Checked = True Then
            iLConsoleLogFile = 0
        End If
        If rbLConsoleLog1.Checked = True Then
            iLConsoleLogFile = 1
        End If
        If rbLConsoleLog2.Checked = True Then
            iLConsoleLogFile = 2
        End If
    End Sub
    Private Sub OpenRConsoleLogFile()
        If jsRConsole.bOpenState = True Then Exit Sub
        If FileExists(sRConsoleLogFileName) = False Then
            jsRConsole.jwOpenFile(sRConsoleLogFileName, False)
        Else
            jsRConsole.jwOpenFile(sRConsoleLogFileName, True)
        End If
        ' The RCON file gets an "Opening File" line with the date and time rather than the startup
        ' line the log console gets.
        jsRConsole.jwWriteToFile("Opening File: " & Date.Now.ToString)
    End Sub
    Private Sub CloseRConsoleLogFile()
        If jsRConsole.bOpenState = False Then Exit Sub
        jsRConsole.jwWriteToFile("Closing File: " & Date.Now.ToString)
        jsRConsole.jwCloseFile()
    End Sub
    Private Sub OutputRConsoleLogFile(ByVal sData As String, ByVal bMenuSent As Boolean)
        Select Case iRConsoleLogFile
            Case 0 : Exit Sub
            ' Level 1 logs only typed commands and their replies, while level 2 also logs the ones
            ' that menu actions send.
            Case 1 : If bMenuSent = False Then jsRConsole.jwWriteToFile(sData)
            Case 2 : jsRConsole.jwWriteToFile(sData)
        End Select
    End Sub
#End Region

End Class
