Option Strict On
Imports System.IO

Public Class clsTextFile
    Dim sr As StreamReader
    Dim sw As StreamWriter
    ''' <summary>
    ''' Only the writer methods set or clear this flag, so it says nothing about the reader.
    ''' </summary>
    Public bOpenState As Boolean = False

    ' ---------- READER FUNCTIONS --------------------

    'This opens the file for reading.
    '   Requires the file name.
    Public Sub jrOpenFile(ByVal sFileName As String)
        sr = New StreamReader(sFileName)
    End Sub

    'This function reads the contents from the file and
    '   returns the entire contents to the requesting function.
    '   It requires no parameters.
    Public Function jrReadFromFile() As String
        ' Reads from the current position to the end, so a second call on the same stream returns
        ' an empty string.
        Return sr.ReadToEnd()
    End Function

    'This function closes the file that has been read.
    '   It requires no parameters.
    Public Sub jrCloseFile()
        sr.Close()
    End Sub


    ' ---------- WRITER FUNCTIONS ----------------------

    'Opens the file for writing.
    '   Requires the file name, and if to append the file.
    Public Sub jwOpenFile(ByVal sFileName As String, ByVal bAppend As Boolean)
        sw = New StreamWriter(sFileName, True)
        ' Set only after the writer was created, so the flag stays False if opening throws.
        bOpenState = True
    End Sub

    'Writes the info to the file w/ carriahe return (write line)
    '   Requires the value to write
    Public Sub jwWriteToFile(ByVal sValue As String)
        sw.WriteLine(sValue)
    End Sub

    'Closes the file that has been writen to
    '   This function requires no parameters
    Public Sub jwCloseFile()
        sw.Close()
        ' Cleared only after Close returns.
        bOpenState = False
    End Sub

End Class
