Imports System.IO

Public Class LoggingTests

    <Fact>
    Public Sub LinesReachTheScreenAndTheirLogFile()
        Using form = OpenMain()
            form.log("marker line")
            form.logError("marker error")
            ' With UECP logging off (logActive=0) a sender's line stays on screen only.
            form.uecpLog("marker uecp")

            Assert.Contains("marker line", form.rtxtLog.Text)
            Assert.Contains("marker error", form.rtxtLog.Text)
            Assert.Contains("marker uecp", form.rtxtLog.Text)
            Assert.Contains(vbTab & "marker line" & vbCrLf, File.ReadAllText(Path.Combine(Folder, "log.log")))
            Assert.Contains(vbTab & "marker error" & vbCrLf, File.ReadAllText(Path.Combine(Folder, "error.log")))
            Assert.DoesNotContain("marker uecp", File.ReadAllText(Path.Combine(Folder, "log.log")))
        End Using
    End Sub

    <Fact>
    Public Sub ALogPast6MiBIsMovedAside()
        Dim logFile As String = Path.Combine(Folder, "log.log")
        Using form = OpenMain()
            File.WriteAllBytes(logFile, New Byte(6 * 1024 * 1024) {})
            form.log("past the limit")
        End Using

        Assert.False(File.Exists(logFile))
        Assert.True(New FileInfo(logFile & ".1").Length > 6 * 1024 * 1024)
        Assert.Contains("past the limit", File.ReadAllText(logFile & ".1"))
    End Sub

End Class
