' Stand-in for the game server that RCON Program monitors. It is not the game: it keeps a list
' of cvars and players, answers getstatus and rcon over UDP on 127.0.0.1 the way the program
' reads them, and its commands change that state.
' Usage: GameServer <state file> <rcon password> [port]   (port 29071 when none is given)
Imports System.Net
Imports System.Net.Sockets
Imports System.Text

Module GameServer

    Class Player
        Public Slot As Integer
        Public Score As Integer
        Public Ping As Integer
        Public Team As String
        Public Address As String
        Public Name As String
    End Class

    ReadOnly Latin1 As Encoding = Encoding.GetEncoding(28591)
    ReadOnly Header As String = New String(Chr(255), 4)
    ReadOnly Cvars As New Dictionary(Of String, String)
    ReadOnly Players As New List(Of Player)
    ReadOnly BanList As New List(Of String)
    Dim bKilled As Boolean = False
    Dim bQuit As Boolean = False

    Sub Main(ByVal args() As String)
        Dim sPassword As String = args(1)
        Dim iPort As Integer = If(args.Length > 2, CInt(args(2)), 29071)
        For Each sLine As String In IO.File.ReadAllLines(args(0))
            Dim sWords() As String = sLine.Split(New Char() {" "c}, 6)
            If sWords(0) = "set" Then Cvars(sWords(1)) = sLine.Substring(5 + sWords(1).Length).Trim()
            If sWords(0) = "player" Then
                Players.Add(New Player With {.Slot = Players.Count, .Score = CInt(sWords(1)), .Ping = CInt(sWords(2)),
                    .Team = sWords(3), .Address = sWords(4), .Name = sWords(5)})
            End If
        Next

        Dim udp As New UdpClient(New IPEndPoint(IPAddress.Loopback, iPort))
        Console.WriteLine("Game server stand-in listening on 127.0.0.1:" & iPort)
        Do Until bQuit
            Dim client As New IPEndPoint(IPAddress.Any, 0)
            Dim sQuery As String = Latin1.GetString(udp.Receive(client))
            If sQuery.StartsWith(Header) Then sQuery = sQuery.Substring(4)
            Console.WriteLine("Query from " & client.ToString() & ": " & sQuery)
            If bKilled Then Continue Do
            If sQuery = "getstatus" Then
                Send(udp, client, "statusResponse" & vbLf & StatusResponse())
            ElseIf sQuery.StartsWith("rcon ") Then
                Dim sRest As String = sQuery.Substring(5)
                If sRest = sPassword OrElse sRest.StartsWith(sPassword & " ") Then
                    Dim sOutput As String = RunCommand(sRest.Substring(sPassword.Length).Trim())
                    ' The program appends every datagram longer than 10 bytes, and stops at a
                    ' shorter one.
                    For i As Integer = 0 To sOutput.Length - 1 Step 1000
                        Send(udp, client, "print" & vbLf & sOutput.Substring(i, Math.Min(1000, sOutput.Length - i)))
                    Next
                Else
                    Send(udp, client, "print" & vbLf & "Bad rconpassword." & vbLf)
                End If
                Send(udp, client, "print" & vbLf)
            End If
        Loop
        udp.Close()
    End Sub

    Sub Send(ByVal udp As UdpClient, ByVal client As IPEndPoint, ByVal sText As String)
        Dim bt() As Byte = Latin1.GetBytes(Header & sText)
        udp.Send(bt, bt.Length, client)
    End Sub

    Function StatusResponse() As String
        Dim sb As New StringBuilder()
        For Each kv In Cvars
            sb.Append("\" & kv.Key & "\" & kv.Value)
        Next
        sb.Append(vbLf)
        For Each p As Player In Players
            sb.Append(p.Score & " " & p.Ping & " """ & p.Name & """" & vbLf)
        Next
        Return sb.ToString()
    End Function

    Function Broadcast(ByVal sText As String) As String
        Return "broadcast: print """ & sText & "\n""" & vbLf
    End Function

    Function StripColors(ByVal sName As String) As String
        Return System.Text.RegularExpressions.Regex.Replace(sName, "\^[0-9]", "")
    End Function

    Function FindSlot(ByVal sSlot As String) As Player
        Dim iSlot As Integer
        If Not Integer.TryParse(sSlot, iSlot) Then Return Nothing
        Return Players.Find(Function(p) p.Slot = iSlot)
    End Function

    Function Kick(ByVal kicked As List(Of Player)) As String
        Dim sOutput As String = ""
        For Each p As Player In kicked
            Players.Remove(p)
            sOutput &= Broadcast(p.Name & "^7 @@@WAS_KICKED")
        Next
        Return sOutput
    End Function

    Function RunCommand(ByVal sCommand As String) As String
        Dim sOutput As String = ""
        For Each sPart As String In sCommand.Split(";"c)
            sOutput &= RunOne(sPart.Trim())
        Next
        Return sOutput
    End Function

    Function RunOne(ByVal sCommand As String) As String
        Dim sArgs() As String = sCommand.Split(New Char() {" "c}, StringSplitOptions.RemoveEmptyEntries)
        If sArgs.Length = 0 Then Return ""
        Dim sRest As String = sCommand.Substring(sArgs(0).Length).Trim()
        Dim player As Player = If(sArgs.Length > 1, FindSlot(sArgs(1)), Nothing)
        Select Case sArgs(0).ToLower()
            Case "status"
                Dim sb As New StringBuilder("map: " & If(Cvars.ContainsKey("mapname"), Cvars("mapname"), "") & vbLf)
                sb.Append("num score ping name            lastmsg address               qport rate" & vbLf)
                sb.Append("--- ----- ---- --------------- ------- --------------------- ----- -----" & vbLf)
                For Each p As Player In Players
                    Dim sName As String = StripColors(p.Name)
                    ' Here lastmsg is always 0, rate is always 25000 and qport is 1000 plus the
                    ' slot (0 for a bot), whereas the real server prints each client's own values
                    ' for these columns.
                    sb.Append(String.Format("{0,3} {1,5} {2,4} {3,-15} {4,7} {5,-21} {6,5} {7,5}",
                        p.Slot, p.Score, p.Ping, sName.Substring(0, Math.Min(15, sName.Length)), 0, p.Address,
                        If(p.Address = "bot", 0, 1000 + p.Slot), 25000) & vbLf)
                Next
                Return sb.ToString()
            Case "clientkick"
                If player Is Nothing Then Return "Bad client slot: " & sRest & vbLf
                Return Kick(New List(Of Player) From {player})
            Case "kick"
                If sRest = "all" Then Return Kick(New List(Of Player)(Players))
                If sRest = "allbots" Then Return Kick(Players.FindAll(Function(p) p.Address = "bot"))
                Dim named As List(Of Player) = Players.FindAll(Function(p) String.Compare(StripColors(p.Name), StripColors(sRest), True) = 0)
                If named.Count = 0 Then Return "Player " & sRest & " is not on the server" & vbLf
                Return Kick(named)
            Case "forceteam"
                If player Is Nothing Then Return "Bad client slot: " & sRest & vbLf
                player.Team = If(sArgs.Length > 2, sArgs(2).ToLower(), "free")
                Return Broadcast(player.Name & "^7 joined the " & player.Team & " team.")
            Case "svsay", "say"
                Return Broadcast("server: " & sRest)
            Case "addip"
                BanList.Add(sRest)
                Return ""
            Case "removeip"
                If Not BanList.Remove(sRest) Then Return "Didn't find " & sRest & "." & vbLf
                Return "Removed " & sRest & "." & vbLf
            Case "listip"
                Return String.Join("", BanList.ConvertAll(Function(s) s & vbLf))
            Case "dumpuser"
                If player Is Nothing Then Return "Bad client slot: " & sRest & vbLf
                ' This stub prints only name, ip and a team that only forceteam sets, whereas the
                ' real server's dumpuser prints every key of the client's userinfo string under
                ' the same two header lines.
                Return "userinfo" & vbLf & "--------" & vbLf & "name           " & player.Name & vbLf &
                    "ip             " & player.Address & vbLf & "team           " & player.Team & vbLf
            Case "map"
                Cvars("mapname") = sRest
                Players.ForEach(Sub(p) p.Score = 0)
                Return ""
            Case "map_restart"
                Players.ForEach(Sub(p) p.Score = 0)
                Return ""
            Case "vstr"
                If Not Cvars.ContainsKey(sRest) Then Return ""
                Return RunCommand(Cvars(sRest))
            Case "set", "seta"
                Dim sName As String = sRest.Split(" "c)(0)
                Cvars(sName) = sRest.Substring(sName.Length).Trim()
                Return ""
            Case "killserver"
                bKilled = True
                Return ""
            Case "quit"
                bQuit = True
                Return ""
        End Select
        If Cvars.ContainsKey(sArgs(0)) Then
            If sRest = "" Then Return """" & sArgs(0) & """ is:""" & Cvars(sArgs(0)) & "^7""" & vbLf
            Cvars(sArgs(0)) = sRest
            Return ""
        End If
        Return "Unknown command """ & sArgs(0) & """" & vbLf
    End Function

End Module
