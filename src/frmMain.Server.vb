' Handles the monitoring side of the main form. It parses a game server's getstatus and status
' replies into the info text boxes and three grids, loads and saves the server list file, and
' sends remote console commands from menu handlers. AutoTimer_Tick copies checkbox options into
' shared flags, calls AutoLoop, and then resets its own interval from sPing. SendReceive leaves
' the reply, error code and ping in form fields for the parsers to read. ProcessStatus takes
' player names from sPlayerRooster and compares its bot count with iPlayerCount, and only
' ProcessGetStatus sets both, so ProcessStatus relies on an earlier getstatus reply for the same
' players.
Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

#Region " Declarations "

#End Region

    Private Sub ProcessGetStatus(ByVal sResponse As String)

        Try

            ' Strips the reply header, its first line feed and the leading backslash, so the
            ' string starts at the first cvar name.
            sResponse = Replace(sResponse, "ÿÿÿÿstatusResponse" & vbLf & "\", "")

            ' Drops the final character, the trailing line feed. An empty string gives Remove(-1,
            ' 1), which throws and is caught below.
            sResponse = sResponse.Remove(Len(sResponse) - 1, 1)

            Dim sSplit() As String
            Dim sSplitFirstPass() As String
            ' Element 0 holds the backslash-separated cvar pairs, and each later element holds one
            ' player line. For example, three players give four elements.
            sSplitFirstPass = sResponse.Split(vbLf)

            Dim i As Integer

            'Setup Player Rooster busiss.
            Dim iRoosterCount As Integer = sSplitFirstPass.Length - 2

            ' Holds Length - 1 player lines. Four elements give iRoosterCount 2 and slots 0 to 2.
            ' With no players, Length 1 gives a zero-length array and the copy loop never runs.
            Dim sRooster(iRoosterCount) As String

            ' Shifts each player line down by one, because element 0 is the cvar block.
            For i = 1 To iRoosterCount + 1
                sRooster(i - 1) = sSplitFirstPass(i)
            Next

            ' Appends the measured round trip as two extra pairs, so they pass through the same
            ' Select Case: rawping drives the lag meter and ping drives the text box.
            sSplitFirstPass(0) = sSplitFirstPass(0) & "\rawping\" & iUDPPing.ToString()
            sSplitFirstPass(0) = sSplitFirstPass(0) & "\ping\" & iUDPPing.ToString()

            iPlayerCount = sRooster.Length()

            sSplit = sSplitFirstPass(0).Split("\")

            Dim iPair As Integer
            ' For example, "a\1\b\2" splits into 4 elements, UBound is 3 and iPair is 1, so the
            ' loop covers pairs 0 and 1 at indexes 0-1 and 2-3.
            iPair = Math.Floor(UBound(sSplit) / 2)

            ' While paused, the cvar grid keeps its old rows, but the text boxes below still
            ' update.
            If Not bPauseGetStatusGridUpdate Then
                dvGetStatus1.Rows.Clear()
            End If

            For i = 0 To iPair
                Dim sCvar As String
                Dim sValue As String
                sCvar = sSplit((i * 2))
                sValue = sSplit((i * 2) + 1)

                Select Case sCvar

                    Case "sv_hostname"
                        If Not bFilterServerInfoArea Then
                            txtHostName.Text = sValue
                            ' Once set, bIsFM3Av2 is not cleared anywhere in this file. The
                            ' hostname, gamename, .admin and .url checks can all raise it.
                            If sValue Like "*Heart*" Then bIsFM3Av2 = True
                            If sValue Like "*phrg*" Then bIsFM3Av2 = True
                        Else
                            txtHostName.Text = ParseColorCodes(sValue)
                        End If

                    Case "gamename"
                        If Not bFilterServerInfoArea Then
                            txtGameName.Text = sValue
                            If sValue Like "*FM3A*" Then
                                bIsFM3Av2 = True
                            End If
                            ' With filtering on, ModName gets the value with color codes removed,
                            ' so both branches can yield the same code.
                            iModCode = ModName(sValue)
                        Else
                            txtGameName.Text = ParseColorCodes(sValue)
                            iModCode = ModName(ParseColorCodes(sValue))
                        End If

                    Case "version" : txtVersion.Text = sValue

                    Case "protocol" : txtProtocol.Text = sValue

                    Case "g_gametype" : txtGameType.Text = GameName(sValue)

                    Case "sv_maxclients" : txtPlayerCount.Text = "Players: " & CStr(iPlayerCount) & "/" & sValue

                    Case "mapname"
                        If Not bFilterServerInfoArea Then
                            txtMapName.Text = sValue
                        Else
                            txtMapName.Text = ParseColorCodes(sValue)
                        End If

                    Case "fraglimit"
                        ' CDbl throws on non-numeric text, which ends the whole parse in the
                        ' Catch. A negative value matches none of the three tests and leaves the
                        ' box unchanged. For example, "20" shows "20 Frags".
                        If CDbl(sValue) = 0 Then txtFragLimit.Text = "No Fraglimit"
                        If CDbl(sValue) = 1 Then txtFragLimit.Text = sValue & " Frag"
                        If CDbl(sValue) > 1 Then txtFragLimit.Text = sValue & " Frags"

                    Case "timelimit"
                        If CDbl(sValue) = 0 Then txtTimeLimit.Text = "No Timelimit"
                        If CDbl(sValue) = 1 Then txtTimeLimit.Text = sValue & " Minute"
                        If CDbl(sValue) > 1 Then txtTimeLimit.Text = sValue & " Minutes"

                    Case "capturelimit"
                        If CDbl(sValue) = 0 Then txtCaptureLimit.Text = "No Capture Limit"
                        If CDbl(sValue) = 1 Then txtCaptureLimit.Text = sValue & " Capture"
                        If CDbl(sValue) > 1 Then txtCaptureLimit.Text = sValue & " Captures"

                    Case "configname0" : txtConfigName.Text = sValue

                    ' sPing is kept as text, and AutoTimer_Tick turns it into the next timer
                    ' interval.
                    Case "ping" : sPing = sValue : txtPing.Text = "Ping: " & sValue & " ms."

                    Case "rawping" : pbLagMeter.Value = LagMeterValue(CInt(sValue))

                    Case ".admin"
                        If sValue Like "*Heart*" Then
                            bIsFM3Av2 = True
                        End If

                    Case ".url"
                        If sValue Like "*phrg*" Then
                            bIsFM3Av2 = True
                        End If

                End Select

                ' Runs once per pair, so "N/A" appears as soon as the reply has no configname0.
                If txtConfigName.Text = "" Then
                    txtConfigName.Text = "N/A"
                End If

                txtTimerInterval.Text = AutoTimer.Interval.ToString()

                ' Filtering is applied after the Select Case, so the grid uses its own flag while
                ' the text boxes above follow bFilterServerInfoArea.
                If bFilterGetStatusGridData Then
                    sValue = ParseColorCodes(sValue)
                End If

                If Not bPauseGetStatusGridUpdate Then
                    ' Inserting at i keeps the reply order until dvGetStatusSort reorders the
                    ' rows.
                    dvGetStatus1.Rows.Insert(i, sCvar, sValue)
                End If
            Next

            If Not bPauseGetStatusGridUpdate Then
                dvGetStatusSort()
            End If

            ' Unlike the cvar grid, the player grid is rebuilt even when updates are paused.
            dvGetStatus2.Rows.Clear()

            Dim z As Integer

            For z = 0 To sRooster.Length() - 1

                Dim sRoosterPlayer(4) As String
                Dim sbFrags As System.Text.StringBuilder
                sRoosterPlayer(0) = CStr(z)
                ' A player line has two space-separated tokens and then the quoted name. For
                ' example, 12 48 "^1Bob" yields "12", "48" and ^1Bob. A line with fewer than two
                ' spaces makes IndexOf return -1, so Substring throws and the remaining players
                ' are skipped.
                sbFrags = New System.Text.StringBuilder(sRooster(z))
                sRoosterPlayer(1) = sbFrags.ToString().Substring(0, sbFrags.ToString().IndexOf(" "))
                sbFrags = sbFrags.Remove(0, (sbFrags.ToString().IndexOf(" ")) + 1)
                sRoosterPlayer(2) = sbFrags.ToString().Substring(0, sbFrags.ToString().IndexOf(" "))
                sbFrags = sbFrags.Remove(0, (sbFrags.ToString().IndexOf(" ")) + 1)
                sRoosterPlayer(3) = sbFrags.ToString()
                sRoosterPlayer(3) = sRoosterPlayer(3).Replace("""", "")

                ' ProcessStatus reads sPlayerRooster by this same position z.
                sPlayerRooster(z) = sRoosterPlayer(3)

                ' Column 4 always keeps the name as received, even when column 3 has its color
                ' codes removed.
                sRoosterPlayer(4) = sRoosterPlayer(3)

                If bFilterGetStatusGridData Then
                    sRoosterPlayer(3) = ParseColorCodes(sRoosterPlayer(3))
                End If

                dvGetStatus2.Rows.Insert(z, sRoosterPlayer(0), sRoosterPlayer(3), sRoosterPlayer(1), sRoosterPlayer(2), sRoosterPlayer(4))

            Next

            ' Sorts by name only when there is more than one row. Setting the current cell and
            ' then deselecting row 0 leaves no row highlighted.
            If dvGetStatus2.Rows.Count > 1 Then
                dvGetStatus2.Sort(dvGetStatus2Name, System.ComponentModel.ListSortDirection.Ascending)
                dvGetStatus2.CurrentCell = dvGetStatus2.Item(1, 0)
                dvGetStatus2.Rows(0).Selected = False
            End If

        Catch ex As Exception

            ' Errors only reach the console, so whatever was updated before the failure stays on
            ' screen.
            Console.WriteLine(ex.ToString())

        End Try

    End Sub

    Private Sub ProcessStatus(ByVal sResponse As String)

        Try

            Dim saAry As ArrayList = New ArrayList

            ' Removes the print header and splits the table into lines.
            Dim sSplit() As String = Replace(sResponse, "ÿÿÿÿprint" & vbLf, "").Split(vbLf)

            Dim i As Integer
            For i = 0 To sSplit.Length() - 1
                ' The first three characters classify each line. Blank lines, the map line, the
                ' num header and the dashed separator are skipped, and every other line is kept as
                ' a player row.
                Dim sLine As String = Trim(Mid(sSplit(i), 1, 3))
                If sLine = "" Then Continue For
                If sLine = "map" Then Continue For
                If sLine = "num" Then Continue For
                If sLine = "---" Then Continue For
                saAry.Add(sSplit(i))
            Next i

            If Not bPauseStatusGridUpdate Then
                dvStatus.Rows.Clear()
            End If

            Dim iBotCount As Integer = 0

            ' Reset on every call, and set again only when the bot count reaches iPlayerCount.
            bIsAllBots = False

            For i = 0 To saAry.Count() - 1

                ' Columns, by 1-based Mid offsets: slot, slot sort key, score, ping, name, IP,
                ' port, qport, rate, QPS and the unfiltered name.
                Dim sRow(11) As String

                'Slot
                sRow(0) = Trim(Mid(saAry(i), 1, 3))

                ' Pads single-digit slots, so " 3" becomes "03" and text sorting matches numeric
                ' order up to two digits.
                If Len(Trim(Mid(saAry(i), 1, 3))) = 1 Then
                    sRow(0) = "0" & Trim(Mid(saAry(i), 1, 3))
                End If

                'SlotSort.
                sRow(1) = Mid(saAry(i), 1, 3)

                'Score
                sRow(2) = Trim(Mid(saAry(i), 5, 5))

                'Ping
                sRow(3) = Trim(Mid(saAry(i), 11, 4))

                'Name.
                sRow(4) = sPlayerRooster(i)

                ' The name comes from the getstatus player list by row position, not from this
                ' table. The kick uses the untrimmed three-character slot field.
                If bAutoKickPHRG Then
                    If sPlayerRooster(i) Like "*^^8Heart*" Then
                        SendRCONCommand("clientkick " & Mid(saAry(i), 1, 3), True)
                    End If
                End If

                ' The address field (characters 40 to 60) reads "bot" for bot players.
                If Trim(Mid(saAry(i), 40, 21)) = "bot" Then

                    iBotCount += 1

                    ' bIsAllBots is true only when every player counted by the last getstatus
                    ' reply is a bot.
                    If iBotCount = iPlayerCount Then
                        bIsAllBots = True
                    End If

                    sRow(5) = "-" 'IP
                    sRow(6) = "-" 'Port

                Else

                    ' Expects "ip:port". A field without a colon makes sIPSplit(1) throw, and the
                    ' rows after it are dropped.
                    Dim sIPSplit() As String = Split(Trim(Mid(saAry(i), 40, 21)), ":")

                    sRow(5) = sIPSplit(0) 'IP
                    sRow(6) = sIPSplit(1) 'Port

                End If

                'Qport.
                sRow(7) = Trim(Mid(saAry(i), 32, 7))

                'Rate.
                sRow(8) = Trim(Mid(saAry(i), 62, 5))

                'QPS
                sRow(9) = Trim(Mid(saAry(i), 68, 5))

                ' The unfiltered name is kept in column 10, while column 4 may be color-stripped
                ' below.
                sRow(10) = sPlayerRooster(i)

                If bFilterStatusGridData Then
                    sRow(4) = ParseColorCodes(sRow(4))
                End If

                If Not bPauseStatusGridUpdate Then
                    dvStatus.Rows.Insert(i, sRow(0), sRow(1), sRow(2), sRow(3), sRow(4), sRow(5), sRow(6), sRow(7), sRow(8), sRow(9), sRow(10))
                End If

            Next

            If Not bPauseStatusGridUpdate Then
                dvStatusSort()
            End If

        Catch ex As Exception

            Console.WriteLine(ex.ToString())

        End Try

    End Sub

    Private Sub Load_ServerList()

        dvServerList.Rows.Clear()

        Dim sServerListContents As String

        If Not FileExists(sServerList) Then
            ' Without a file, a single example entry is loaded in the same format the parser
            ' expects.
            sServerListContents = "127.0.0.1:29071\My Server Name\My Password\Y\|"
        Else
            Dim reader As New System.IO.StreamReader(sServerList)
            sServerListContents = reader.ReadToEnd()
            reader.Close()
        End If

        ' Each entry is address:port\nickname\password\flag\ and ends with a pipe. The line breaks
        ' written by Save_ServerList (CRLF, or LF under Mono) are removed so only the pipe separates
        ' entries. No field may contain a backslash or a pipe.
        sServerListContents = sServerListContents.Replace(vbCrLf, "").Replace(vbLf, "")

        ' The trailing pipe leaves an empty last element. For example, "a\b\c\Y\|d\e\f\N\|" splits
        ' into 3 parts, and the loop below reads only 0 and 1.
        Dim sServerListSplit1() As String = sServerListContents.Split("|")

        Dim sSplit() As String

        Dim i As Integer
        For i = 0 To sServerListSplit1.Length() - 2
            sSplit = sServerListSplit1(i).Split("\")
            ' Each entry must have four backslash fields, or indexing throws. There is no Try
            ' here.
            dvServerList.Rows.Insert(i, sSplit(0), sSplit(1), sSplit(2), sSplit(3))
        Next

        dvServerList.Sort(dvServerListIPAddress, System.ComponentModel.ListSortDirection.Ascending)
        dvServerList.CurrentCell = dvServerList.Item(1, 0)
        dvServerList.Rows(0).Selected = False

    End Sub

    Private Sub Save_ServerList()

        ' Hides the blank new-user row, so the loop does not write it as an entry. It is shown
        ' again after writing.
        dvServerList.AllowUserToAddRows = False

        Dim writer As New System.IO.StreamWriter(sServerList)

        Dim i As Integer
        Dim sServerListSave(4) As String
        For i = 0 To dvServerList.Rows.Count() - 1
            sServerListSave(0) = dvServerList(0, i).Value
            sServerListSave(1) = dvServerList(1, i).Value
            sServerListSave(2) = dvServerList(2, i).Value
            sServerListSave(3) = dvServerList(3, i).Value
            ' Writes the same field and pipe layout Load_ServerList reads. The line break
            ' WriteLine adds is stripped on load.
            writer.WriteLine(sServerListSave(0) & "\" & sServerListSave(1) & "\" & sServerListSave(2) & "\" & sServerListSave(3) & "\" & "|")
        Next

        writer.Close()

        dvServerList.AllowUserToAddRows = True

    End Sub

    Private Sub SendReceive(ByVal sAddress As String, ByVal iPort As Integer, ByVal sPassword As String, ByVal sCommand As String, ByVal bMultiPacket As Boolean)

        ' Callers read the exchange's outcome afterward from iUDPErrorCode, sUDPResponse and
        ' iUDPPing.
        Dim UDPCall As New clsUDPSocket(sAddress, iPort, sPassword, sCommand, bMultiPacket)

        iUDPErrorCode = UDPCall.ErrorCode() 'Logic introduced to detect and deal with errors in the UDPClient class.

        sUDPResponse = UDPCall.ReturnData()

        iUDPPing = UDPCall.Ping()

    End Sub

    Private Sub ProcessTimeOut()

        ' iTOCount is not reset in this file, so the text shows the running count of timeouts.
        iTOCount += 1
        txtPing.Text = "No Response. (" & CStr(iTOCount) & ")"
        ' AutoTimer_Tick reads this value on its next run.
        sPing = "-1"

    End Sub

    Private Function CheckListFailed() As Boolean

        Try
            ' A row-access exception, such as no rows, also counts as failure. In VB, a Nothing
            ' cell value compares equal to "", so a blank row does too.
            If dvServerList.Item(0, 0).Value = "" Then
                Return True
            Else
                Return False
            End If

        Catch ex As Exception
            Return True

        End Try

    End Function

    Private Function SetServer() As Boolean

        Try
            Dim sTempSplitString() As String

            sTempSplitString = dvServerList.Item(0, dvServerList.CurrentCellAddress.Y).Value.ToString().Split(":")

            sCurrentAddress = sTempSplitString(0)
            iCurrentPort = CInt(sTempSplitString(1))

            sCurrentNickName = dvServerList.Item(1, dvServerList.CurrentCellAddress.Y).Value

            sCurrentPassword = dvServerList.Item(2, dvServerList.CurrentCellAddress.Y).Value

            Return True

        Catch ex As Exception

            Return False

        End Try

    End Function

    Private Function PasswordIsNull() As Boolean

        Try
            ' An empty or unreadable password cell both return True, which cmdSetServer_Click
            ' stores as bDoNotUsePassword.
            If dvServerList.Item(2, dvServerList.CurrentCellAddress.Y).Value = "" Then
                Return True
            Else
                Return False
            End If

        Catch ex As Exception
            Return True

        End Try

    End Function

    Private Sub Clear_DataGridViews()

        dvGetStatus1.Rows.Clear()
        dvGetStatus2.Rows.Clear()
        dvStatus.Rows.Clear()

    End Sub

    Private Sub Clear_ServerInfo()

        txtHostName.Text = ""
        txtGameName.Text = ""
        txtVersion.Text = ""
        txtProtocol.Text = ""
        txtGameType.Text = ""
        txtPlayerCount.Text = ""
        txtMapName.Text = ""
        txtFragLimit.Text = ""
        txtTimeLimit.Text = ""
        txtCaptureLimit.Text = ""
        txtConfigName.Text = ""
        txtTimerInterval.Text = ""
        txtPing.Text = ""
        pbLagMeter.Value = 0

    End Sub

    Private Sub OutputToMessageBox(ByVal sValue1 As String, ByVal sValue2 As String)
        MsgBox(sValue1, MsgBoxStyle.Exclamation, sValue2)
    End Sub

    Private Sub UDPSocketBusy()

        pbReady.Visible = False
        ' Update repaints at once, so the indicator changes before the blocking work that follows
        ' finishes.
        pbReady.Update()
        pbBusy.Visible = True
        pbBusy.Update()

    End Sub

    Private Sub UDPSocketReady()

        pbReady.Visible = True
        pbReady.Update()
        pbBusy.Visible = False
        pbBusy.Update()

    End Sub

#Region " Datagrid Sorting "

    Private Sub dvServerListSort()

        ' The checked radio button picks the sort column. If neither is checked, the order is left
        ' as it is.
        If rbServerListIPAddress.Checked Then
            dvServerList.Sort(dvServerListIPAddress, System.ComponentModel.ListSortDirection.Ascending)
        End If

        If rbServerListNickName.Checked Then
            dvServerList.Sort(dvServerListNickName, System.ComponentModel.ListSortDirection.Ascending)
        End If

        If dvServerList.Rows.Count > 0 Then
            dvServerList.CurrentCell = dvServerList.Item(1, 0)
            ' Unlike the other grids, the server list leaves its first row selected after sorting.
            dvServerList.Rows(0).Selected = True
        End If

    End Sub

    Private Sub dvGetStatusSort()

        If rbGetStatusCvar.Checked Then
            dvGetStatus1.Sort(dvGetStatus1Cvar, System.ComponentModel.ListSortDirection.Ascending)
        End If

        If rbGetStatusValue.Checked Then
            dvGetStatus1.Sort(dvGetStatus1Value, System.ComponentModel.ListSortDirection.Ascending)
        End If

        If dvGetStatus1.Rows.Count > 0 Then
            dvGetStatus1.CurrentCell = dvGetStatus1.Item(1, 0)
            dvGetStatus1.Rows(0).Selected = True
        End If

    End Sub

    Private Sub dvStatusSort()

        If rbStatusSlot.Checked Then
            dvStatus.Sort(dvStatusSlotSort, System.ComponentModel.ListSortDirection.Ascending)
        End If

        If rbStatusName.Checked Then
            dvStatus.Sort(dvStatusName, System.ComponentModel.ListSortDirection.Ascending)
        End If

        If rbStatusAddress.Checked Then
            dvStatus.Sort(dvStatusAddress, System.ComponentModel.ListSortDirection.Ascending)
        End If

        If dvStatus.Rows.Count > 0 Then
            dvStatus.CurrentCell = dvStatus.Item(1, 0)
            dvStatus.Rows(0).Selected = False
        End If

    End Sub

#End Region

    Private Sub KickPlayer(ByVal sender As Object, ByVal e As System.EventArgs)

        Dim sTempSplit() As String
        ' The menu item text is split on "=". The part before it is the slot, so "3 = Bob" gives
        ' "3".
        sTempSplit = Split(sender.text().ToString, "=")
        sTempSplit(0) = Trim(sTempSplit(0))
        SendRCONCommand("clientkick " & sTempSplit(0), True)

    End Sub

    Private Sub SayToPlayer(ByVal sender As Object, ByVal e As System.EventArgs)

        Dim sTempSplit() As String
        sTempSplit = Split(sender.text().ToString, "=")
        ' Uses the part after "=", the player name, as the form of address in the message.
        sTempSplit(1) = Trim(sTempSplit(1))
        SendRCONCommand("svsay " & sTempSplit(1) & "^7, " &
        InputBox("What do you want to say to " & sTempSplit(1) & " ?"), True)

    End Sub

    Private Sub TeamPlay(ByVal sender As Object, ByVal e As System.EventArgs)

        Dim sTempSplit() As String
        sTempSplit = Split(sender.text().ToString, "=")
        sTempSplit(0) = Trim(sTempSplit(0))
        SendRCONCommand("forceteam " & sTempSplit(0), True)

    End Sub

    Private Sub TeamBlue(ByVal sender As Object, ByVal e As System.EventArgs)

        Dim sTempSplit() As String
        sTempSplit = Split(sender.text().ToString, "=")
        sTempSplit(0) = Trim(sTempSplit(0))
        SendRCONCommand("forceteam " & sTempSplit(0) & " blue", True)

    End Sub

    Private Sub TeamRed(ByVal sender As Object, ByVal e As System.EventArgs)

        Dim sTempSplit() As String
        sTempSplit = Split(sender.text().ToString, "=")
        sTempSplit(0) = Trim(sTempSplit(0))
        SendRCONCommand("forceteam " & sTempSplit(0) & " red", True)

    End Sub

    Private Sub TeamSpec(ByVal sender As Object, ByVal e As System.EventArgs)

        Dim sTempSplit() As String
        sTempSplit = Split(sender.text().ToString, "=")
        sTempSplit(0) = Trim(sTempSplit(0))
        SendRCONCommand("forceteam " & sTempSplit(0) & " spectator", True)

    End Sub

    Private Sub msStatusSayToAll_Click(ByVal sender As System.Object,
    ByVal e As System.EventArgs) Handles msStatusSayToAll.Click
        SendRCONCommand("svsay " & InputBox("What do you want to say to?"), True)
    End Sub

    Private Sub msStatusKickAllPlayers_Click(ByVal sender As System.Object,
     ByVal e As System.EventArgs) Handles msStatusKickAllPlayers.Click
        SendRCONCommand("kick all", True)
    End Sub

    Private Sub msStatusKickAllBots_Click(ByVal sender As System.Object,
    ByVal e As System.EventArgs) Handles msStatusKickAllBots.Click
        SendRCONCommand("kick allbots", True)
    End Sub

    Private Sub mnuMapRestart_Click(ByVal sender As System.Object,
    ByVal e As System.EventArgs) Handles mnuMapRestart.Click
        SendRCONCommand("map_restart", True)
    End Sub

    Private Sub mnuNextMap_Click(ByVal sender As System.Object,
    ByVal e As System.EventArgs) Handles mnuNextMap.Click
        SendRCONCommand("vstr nextmap", True)
    End Sub

    Private Sub mnuKillServer_Click(ByVal sender As System.Object,
    ByVal e As System.EventArgs) Handles mnuKillServer.Click
        SendRCONCommand("killserver", True)
    End Sub

    Private Sub mnuQuitServer_Click(ByVal sender As System.Object,
    ByVal e As System.EventArgs) Handles mnuQuitServer.Click
        SendRCONCommand("quit", True)
    End Sub

    Private Sub frmMain_Load(ByVal sender As System.Object,
    ByVal e As System.EventArgs) Handles MyBase.Load
        ' "logs" is relative to the working directory and must exist before the log file opens.
        If DirectoryExists("logs") = False Then DirectoryCreate("logs")
        OpenLConsoleLogFile()
        UDPSocketReady()
    End Sub

    Private Sub msFileExit_Click(ByVal sender As System.Object,
    ByVal e As System.EventArgs) Handles msFileExit.Click
        ' Closes both log files before the form closes.
        CloseLConsoleLogFile()
        CloseRConsoleLogFile()
        Me.Close()
    End Sub

    Private Sub cmdLoadServerList_Click(ByVal sender As System.Object,
    ByVal e As System.EventArgs) Handles cmdLoadServerList.Click
        ' Load_ServerList always sorts by address, and then dvServerListSort applies the chosen
        ' sort.
        Load_ServerList()
        dvServerListSort()
    End Sub

    Private Sub cmdSaveServerList_Click(ByVal sender As System.Object,
    ByVal e As System.EventArgs) Handles cmdSaveServerList.Click
        Save_ServerList()
    End Sub

    Private Sub cmdSetServer_Click(ByVal sender As System.Object,
    ByVal e As System.EventArgs) Handles cmdSetServer.Click
        ' Checks run in order. SetServer must fill sCurrentAddress and iCurrentPort before
        ' ValidateAddress reads them.
        If CheckListFailed() Then
            OutputToMessageBox("The server list is empty. Load or add a server first.", sMsgTitle)
        ElseIf SetServer() = False Then
            OutputToMessageBox("The selected server could not be read.", sMsgTitle)
        ElseIf ValidateAddress(sCurrentAddress, iCurrentPort) = False Then
            OutputToMessageBox("The server address or port is not valid.", sMsgTitle)
        Else
            bDoNotUsePassword = PasswordIsNull()
            Clear_DataGridViews()
            Clear_ServerInfo()
            ' Clears the old server's data before the first tick, so nothing stale shows.
            AutoTimer.Start()
        End If
    End Sub

    Private Sub cmdStopMonitoring_Click(ByVal sender As System.Object,
    ByVal e As System.EventArgs) Handles cmdStopMonitoring.Click
        AutoTimer.Stop()
        AllBotsTimer.Stop()
        Clear_DataGridViews()
        Clear_ServerInfo()
    End Sub

    Private Sub AutoTimer_Tick(ByVal sender As System.Object,
    ByVal e As System.EventArgs) Handles AutoTimer.Tick
        ' Options are copied on each tick, so checkbox changes take effect on the next tick.
        bPauseAutoTimer = chkPauseUpdate.Checked
        bFilterServerInfoArea = chkFilterDisplayData.Checked Or chkFilterAllGridData.Checked
        bFilterGetStatusGridData = chkFilterGetStatusData.Checked Or chkFilterAllGridData.Checked
        bFilterStatusGridData = chkFilterStatusData.Checked Or chkFilterAllGridData.Checked
        bFilterRConsoleData = chkFilterRConsoleData.Checked Or chkFilterAllGridData.Checked
        bFilterLConsoleData = chkFilterLConsoleData.Checked Or chkFilterAllGridData.Checked
        bPauseGetStatusGridUpdate = chkPauseGetStatusGrid.Checked
        bPauseStatusGridUpdate = chkPauseStatusGrid.Checked
        bAutoKickPHRG = chkAutoKickPHRG.Checked
        CheckRCONConsoleLogFile()
        CheckLogConsoleLogFile()
        ' A value of 0 closes the remote console log, and any other value opens it.
        If iRConsoleLogFile = 0 Then
            CloseRConsoleLogFile()
        Else
            OpenRConsoleLogFile()
        End If
        ' The interval is recomputed even while paused, using the last sPing.
        If bPauseAutoTimer = False Then AutoLoop()
        ' sPing is -1 after no reply, which gives the long interval.
        AutoTimer.Interval = AdjustPing(Val(sPing))
    End Sub

    Private Sub AllBotsTimer_Tick(ByVal sender As System.Object,
    ByVal e As System.EventArgs) Handles AllBotsTimer.Tick
        ' Stops itself first, so each Start gives one run: it sets bot_minplayers to
        ' min_botplayers and then kicks every bot.
        AllBotsTimer.Stop()
        SendRCONCommand("bot_minplayers " & min_botplayers, True)
        SendRCONCommand("kick allbots", True)
    End Sub

End Class
