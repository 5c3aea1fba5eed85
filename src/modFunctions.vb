''' <summary>
''' Helpers that map ping and lag figures to stepped values, turn mod names and game-type codes into
''' numbers and labels, reformat date and time text into compact digit stamps, clean server reply
''' text for display, check an IPv4 address and port, and wrap file-system calls. The functions
''' share no state. The only internal call is from ParseServerResponseData to ParseColorCodes, made
''' when color removal is requested.
''' </summary>
Module modFunctions

	''' <summary>
	''' Select Case uses the first range that matches, so 150 gives 2000 and 500 gives 6000.
	''' Negative values and values above 1000 give 12000.
	''' </summary>
	Public Function AdjustPing(ByVal iValue As Integer) As Integer
		Select Case iValue
			Case 0 To 200
				Return 2000
			Case 101 To 400
				Return 4000
			Case 401 To 600
				Return 6000
			Case 601 To 800
				Return 8000
			Case 801 To 1000
				Return 10000
			Case Else
				Return 12000
		End Select
	End Function
	''' <summary>
	''' Only the start of the string is compared, and the match is case-sensitive. For example, "JA+
	''' Mod 1.5" gives 2, and unknown names fall back to 0, the same as "base".
	''' </summary>
	Public Function ModName(ByVal sValue As String) As Integer
		If Mid(sValue, 1, 4) = "base" Then
			Return 0
		ElseIf Mid(sValue, 1, 8) = "ForceMod" Then
			Return 1
		ElseIf Mid(sValue, 1, 7) = "JA+ Mod" Then
			Return 2
		ElseIf Mid(sValue, 1, 13) = "Movie Battles" Then
			Return 3
		Else
			Return 0
		End If
	End Function
	'takes windows date format and converts to adminmod format
	Public Function DateStamp(ByVal sValue As String) As String
		Dim parts() As String
		Dim sDate As String

		' The input is expected in month/day/year order. For example, "3/7/YYYY 12:00:00 AM" loses
		' its midnight time, the month and day are zero-padded, and the parts are joined year
		' first as "YYYY0307".
		sDate = Replace(sValue, "12:00:00 AM", "") 'strip time from string
		parts = sDate.Split("/"c) 'this is the date seperator

		If Len(parts(0)) = 1 Then parts(0) = "0" + parts(0)
		If Len(parts(1)) = 1 Then parts(1) = "0" + parts(1)
		Return Trim(parts(2)) & "" & Trim(parts(0)) & "" & Trim(parts(1))
	End Function
	Public Function GameName(ByVal sValue As String) As String
		' The string is compared with numeric cases, so it is converted to a number. "8" gives
		' "Capture the Flag", and 5 or any unlisted code gives "ERROR".
		Select Case sValue
			Case 0
				Return "Free For All"
			Case 1
				Return "HFFA"
			Case 2
				Return "Jedi Master"
			Case 3
				Return "Duel"
			Case 4
				Return "Power Duel"
			Case 6
				Return "Team Free For All"
			Case 7
				Return "Siege"
			Case 8
				Return "Capture the Flag"
			Case Else
				Return "ERROR"
		End Select
	End Function
	Public Function LagMeterValue(ByVal iValue As Integer) As Integer
		' Select Case takes the first matching range. 0 to 100 gives 0, 250 gives 20 and 950 gives
		' 90. Negative values and values over 1000 give 100.
		Select Case iValue
			Case 0 To 100
				Return 0
			Case 101 To 200
				Return 10
			Case 101 To 300
				Return 20
			Case 301 To 400
				Return 30
			Case 401 To 500
				Return 40
			Case 501 To 600
				Return 50
			Case 601 To 700
				Return 60
			Case 701 To 800
				Return 70
			Case 801 To 900
				Return 80
			Case 901 To 1000
				Return 90
			Case Else
				Return 100
		End Select
	End Function
	Public Function ConvertSecondsToMilliseconds(ByVal sSeconds As Integer) As Integer
		Return sSeconds * 1000
	End Function
	Public Function ConvertMinutesToMilliseconds(ByVal sMinutes As Integer) As Integer
		Return sMinutes * 60000
	End Function
	''' <summary>
	''' Empty input is replaced with a fixed notice. Otherwise, header lines and markers are
	''' stripped, log tags are reworded and LF line endings become CRLF. bValue decides whether
	''' color codes are also removed.
	''' </summary>
	Public Function ParseServerResponseData(ByVal sValue As String, ByVal bValue As Boolean) As String
		If sValue = "" Then
			sValue = "Return data not expected."
		Else
			sValue = Replace(sValue, "ÿÿÿÿstatusResponse" & vbLf, "")
			sValue = Replace(sValue, "ÿÿÿÿinfoResponse" & vbLf, "")
			sValue = Replace(sValue, "ÿÿÿÿprint" & vbLf, "")
			sValue = Replace(sValue, "broadcast: print ", "")
			sValue = Replace(sValue, "server:", "Server:")

			' Only replies that begin with "execing" are reworded, but Replace then changes every
			' occurrence within that reply.
			If Mid(sValue, 1, 7) = "execing" Then sValue = Replace(sValue, "execing", "Server: Executing ")

			sValue = Replace(sValue, "ClientConnect:", "Client Connect")
			sValue = Replace(sValue, "ClientBegin:", "Client Begin")

			'Hotfixes for version 1.4
			sValue = Replace(sValue, "\n", "")
			sValue = Replace(sValue, ControlChars.Quote, "")
			sValue = Replace(sValue, "@@@", "")

			'Hotfixes for version 1.51a
			sValue = Replace(sValue, "^7 PLENTER", " Player Enter")
			sValue = Replace(sValue, "WAS_KICKED", "was kicked")
			sValue = Replace(sValue, "ClientDisconnect", "Client Disconnect")
			sValue = Replace(sValue, "Player all is not on the server" & vbLf, "")
			sValue = Replace(sValue, "Player allbots is not on the server" & vbLf, "")
			' This runs after the replacements above because several of them match text ending in
			' a bare LF.
			sValue = Replace(sValue, vbLf, vbCrLf)

			If bValue = True Then
				sValue = ParseColorCodes(sValue)
			End If
		End If

		Return sValue
	End Function
	Public Function ParseColorCodes(ByVal sValue As String) As String
		'Server colors
		For i As Integer = 0 To 9
			' Caret-digit pairs are removed, so "^1Red^7Name" becomes "RedName". A caret followed
			' by anything other than a digit is kept.
			sValue = Replace(sValue, "^" & i, "")
		Next

		Return sValue
	End Function
	Public Function TimeStamp(ByVal sValue As String) As String
		Dim secParts() As String, sTime As String = sValue, parts() As String

		' The input is expected as hours:minutes:seconds with an optional fraction. For example,
		' "9:5:3.250" becomes "090503", with each part zero-padded and the fraction dropped.
		parts = sTime.Split(":"c) 'this is the time seperator
		If Len(parts(0)) = 1 Then parts(0) = "0" + parts(0)
		If Len(parts(1)) = 1 Then parts(1) = "0" + parts(1)
		secParts = parts(2).Split("."c) 'this is the milisecond seperator
		parts(2) = secParts(0)
		If Len(parts(2)) = 1 Then parts(2) = "0" + parts(2)
		Return Trim(parts(0)) & "" & Trim(parts(1)) & "" & Trim(parts(2))
	End Function
	Public Function UDPSocketMessage(ByVal ErrorCode As Integer) As String
		Select Case ErrorCode
			Case 0
				Return "No errors reported."
			Case 1
				Return "The UDPSocket failed to initiate."
			Case 2
				Return "The UDPSocket is unable to send data to your server."
			Case 3
				Return "No response from server."
			Case 4
				Return "Bad RCON Password."
			Case Else
				Return "Unknown UDPSocket error."
		End Select
	End Function
	Public Function ValidateAddress(ByVal sValue As String, ByVal iValue As Integer) As Boolean
		Dim iCount As Integer, strTemp() As String
		'Validate IP Address
		iCount = 0 'reset it just in case
		For i As Integer = 1 To Len(sValue)
			If Mid(sValue, i, 1) = "." Then
				iCount = iCount + 1
			End If
		Next

		If iCount <> 3 Then
			Return False 'Invalid IP, not in x.x.x.x format
		ElseIf IsNumeric(sValue.Replace(".", "")) = False Then
			Return False 'Invalid IP, at least one octet is not a number
		ElseIf IsNumeric(iValue) = False Then
			Return False 'Invalid port, not a number
		Else
			strTemp = Split(sValue, ".")

			For j As Integer = 0 To 3
				If strTemp(j) = "" OrElse CDbl(strTemp(j)) < 0 OrElse CDbl(strTemp(j)) > 255 Then
					Return False 'Invalid IP, octet empty or out of bounds
				End If
			Next
		End If

		'Validate port
		If iValue < 1 Or iValue > 65535 Then
			Return False 'Invalid port, out of bounds
		End If

		Return True
	End Function
	Public Function DirectoryExists(ByVal sValue As String) As Boolean
		' If the path is not found, the function falls through and returns the Boolean default,
		' False.
		If My.Computer.FileSystem.DirectoryExists(sValue) Then
			Return True
		End If
	End Function
	Public Function FileExists(ByVal sValue As String) As Boolean
		If My.Computer.FileSystem.FileExists(sValue) Then
			Return True
		End If
	End Function
	Public Sub DirectoryCreate(ByVal sValue As String)
		My.Computer.FileSystem.CreateDirectory(sValue)
	End Sub
	Public Sub FileDelete(ByVal sValue As String)
		' DeleteFile raises an exception when the file is missing, so callers can check FileExists
		' first.
		My.Computer.FileSystem.DeleteFile(sValue)
	End Sub
End Module
