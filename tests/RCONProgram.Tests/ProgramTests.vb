''' <summary>
''' Checks the form's startup and shutdown effects on the log, and that a one-time warning box
''' appears for a particular host name, each test inside its own Harness.
''' </summary>
Public Class ProgramTests

    <Fact>
    Public Sub LoadOpensTheLogAndExitClosesIt()
        Using h As New Harness(Nothing)
            Assert.True(Directory.Exists("logs"))
            Assert.Equal(6, h.Form.tcMain.TabPages.Count)
            Assert.True(h.Form.pbReady.Visible)
            Assert.False(h.Form.pbBusy.Visible)
            h.Form.msFileExit.PerformClick()
            Assert.True(h.Form.IsDisposed)
            Dim sLines() As String = File.ReadAllLines(Path.Combine("logs", "LConsole.log"))
            ' The first log line is expected to carry a stamp, a name and a four-part version
            ' ending in "started."; the last line is written on close.
            Assert.Matches("^\d{8} \d{6} \S.* Version \d+\.\d+\.\d+\.\d+ started\.$", sLines(0))
            Assert.StartsWith("Closing File: ", sLines(sLines.Length - 1))
        End Using
    End Sub

    <Fact>
    Public Sub HeartServerIsWarnedOnce()
        Using h As New Harness("set sv_hostname Heart of the Galaxy" & vbLf & "set sv_maxclients 8" & vbLf)
            Dim sBox As String = h.Answer(AddressOf h.StartMonitoring)
            Assert.Contains("PHRG (Heart) / FM3A", sBox)
            ' A later poll against the same server must open no box, so Answer returns Nothing.
            Assert.Null(h.Answer(AddressOf h.Poll))
        End Using
    End Sub

End Class
