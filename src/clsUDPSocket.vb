Option Explicit On
Option Strict On

Imports System.Net
Imports System.Net.Sockets

''' <summary>
''' All the work happens inside New, so callers read ReturnData, Ping and ErrorCode once the
''' constructor returns.
''' </summary>
Public Class clsUDPSocket
    ' This class is a UDP socket. It is used to send commands to a server
    '   that supports the UDP protocol with RCON.
    ' As of right now, it can only connect to a multi-packet
    '   Source server.
    ' All 192.168.x.x and 172.xx.x.x IP addresses will
    '   need to be forwarded through the correct ports.
    ' Please read the readme.txt file for information on 
    ' RCON, and the format of the protocol.

    Private UDPSocket As Socket
    Private Host As IPEndPoint
    Private Listen As EndPoint
    Private NetIP As IPAddress
    Private iStartPing As Integer

    'Properties
    Private _ReturnData As String
    Public ReadOnly Property ReturnData() As String
        Get
            Return _ReturnData
        End Get
    End Property
    Private _Ping As Integer
    Public ReadOnly Property Ping() As Integer
        Get
            Return _Ping
        End Get
    End Property
    Private _ErrorCode As Integer
    ' 0 = OK
    ' 1 = Connection Error
    ' 2 = Send Error
    ' 3 = Receive Error
    ' 4 = Bad password
    Public ReadOnly Property ErrorCode() As Integer
        Get
            Return _ErrorCode
        End Get
    End Property
    ' sAddress = IP of server
    ' iPort = Port of server
    ' sPassword = Password of server
    ' sCommand = Command to send to server
    ' bMultiPacket = If the server supports muptiple packets in RCON (Source Servers)
    Public Sub New(ByVal sAddress As String, ByVal iPort As Integer, _
                   ByVal sPassword As String, ByVal sCommand As String, _
                   ByVal bMultiPacket As Boolean)
        Try


            ' In this branch the password is never sent.
            If Not bMultiPacket Then
                'ÿÿÿÿ (ASCII 255, 255, 255, 255) = FourF's = HEX ffffffff
                ' This is a control code, it means that the next 12 bytes of
                '   information sent to the socket is used to provide
                '   more information.
                sCommand = "ÿÿÿÿ" & sCommand
            Else
                'rcon is needed when a passwod is sent.
                ' If rcon is not needed, one needs to be specified?
                ' Or you can strip the 4F's from the string?
                sCommand = "ÿÿÿÿrcon " & sPassword & " " & sCommand
            End If

            NetIP = IPAddress.Parse(sAddress)
            UDPSocket = New Socket(AddressFamily.InterNetwork, SocketType.Dgram, ProtocolType.Udp)
            Host = New IPEndPoint(NetIP, iPort)


            ' Timeout is in milliseconds, so a server that stays silent for 1.5 s makes
            ' ReceiveFrom throw, which gives code 3.
            UDPSocket.SetSocketOption(SocketOptionLevel.Socket, SocketOptionName.ReceiveTimeout, 1500)

            ' Port 0 is only a placeholder, because ReceiveFrom overwrites Listen with the
            ' endpoint the reply came from.
            Listen = New IPEndPoint(NetIP, 0)

            iStartPing = System.Environment.TickCount 'Get start tickcount
            If Not SendData(sCommand) Then
                UDPSocket.Close()
                Exit Sub '_ErrorCode should equal 2
            End If
            If Not ReceiveData(bMultiPacket) Then
                UDPSocket.Close()
                Exit Sub '_ErrorCode should equal 3 or 4
            End If
            ' Covers the send and every receive, in milliseconds. Start 1000 and end 1045 gives
            ' 45. Ping stays 0 on any failure.
            _Ping = System.Environment.TickCount - iStartPing 'Current time - start time = ping!

            UDPSocket.Close()
            Finalize()


        Catch ex As Exception
            ' Any failure before or after the send and receive calls, such as an unparsable
            ' address, lands here.
            _ErrorCode = 1
        End Try

    End Sub

    ' Sends a datapacket to the server
    '   Socket must be made prior to calling this function.
    ' sCommand - The text command to send to the server
    ' Returns TRUE for socket open, FALSE for no connection
    Private Function SendData(ByVal sCommand As String) As Boolean
        Try
            ' Connect on UDP only fixes the default peer and makes no handshake, so an unreachable
            ' server shows up only as a receive timeout.
            UDPSocket.Connect(Host) ' Create a "connection" to the server
            ' convert the command into equivilant ASCII representation
            Dim bt() As Byte = System.Text.Encoding.Default.GetBytes(sCommand)
            UDPSocket.Send(bt) 'Send
            _ErrorCode = 0
            Return True
        Catch ex As Exception
            _ErrorCode = 2
            Return False
        End Try
    End Function

    ' Receives all data from socket until no more data is returned
    '   Socket must be made prior to calling this function.
    Private Function ReceiveData(ByVal bMulitPacket As Boolean) As Boolean
        Try
            Dim bytesReceived As Integer
            ' Seeds a non-empty array so the loop runs at least once.
            Dim bt() As Byte = System.Text.Encoding.Default.GetBytes("0") 'Initialize

            While bt.Length <> 0 'While there is data to receive

                'Create a byte array to hold incoming data
                ' The byte array is the maximum size UDP can recieve, plus room for
                '   the next 2 bytes (255 and the number)
                bt = New Byte(4096) {}

                'Receive the data
                bytesReceived = UDPSocket.ReceiveFrom(bt, 0, bt.Length, SocketFlags.None, Listen)

                'Size the byte array to the number of bytes received
                ReDim Preserve bt(bytesReceived - 1)

                ' If the server (or environment) does not support mulit-packets
                '   Then bytes recieved is the data
                '   Used for UT3 UDP, or RCON queries
                If Not bMulitPacket Then
                    _ReturnData = System.Text.Encoding.Default.GetString(bt)
                    _ErrorCode = 0
                    Return True 'return True an get out.
                End If

                'Short packets are the last ones in a multi-packet array.
                ' Finish up gathering the info, and get out!
                If bytesReceived <= 10 Then
                    ' A datagram of 10 bytes or fewer ends the loop without being appended. An
                    ' empty datagram also ends the loop, because the trimmed array has zero
                    ' length.
                    Exit While
                End If

                'Append the data to the return string
                _ReturnData = _ReturnData + System.Text.Encoding.Default.GetString(bt)
            End While
            'If the password was wrong, then the return will
            '   have only 1 packet
            If _ReturnData = "ÿÿÿÿprint" & vbLf & "Bad rconpassword." & vbLf Then
                _ErrorCode = 4
                Console.WriteLine("Bad password!")
                Return False
            End If
            _ErrorCode = 0
            Return True
        Catch ex As Exception
            _ErrorCode = 3
            Return False
        End Try
    End Function

End Class
