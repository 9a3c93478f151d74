Imports System.IO

Public Class LoggingTests

    <Fact>
    Public Sub LinesReachTheScreenAndTheirLogFile()
        ' With default settings from OpenMain, log and error lines go to both the window and their
        ' files.
        Using form = OpenMain()
            form.log("marker line")
            form.logError("marker error")
            ' With UECP logging off (logActive=0) a sender's line stays on screen only.
            form.uecpLog("marker uecp")

            Assert.Contains("marker line", form.rtxtLog.Text)
            Assert.Contains("marker error", form.rtxtLog.Text)
            Assert.Contains("marker uecp", form.rtxtLog.Text)
            ' Each file line holds the text between a tab and CR LF.
            Assert.Contains(vbTab & "marker line" & vbCrLf, File.ReadAllText(Path.Combine(Folder, "log.log")))
            Assert.Contains(vbTab & "marker error" & vbCrLf, File.ReadAllText(Path.Combine(Folder, "error.log")))
            Assert.DoesNotContain("marker uecp", File.ReadAllText(Path.Combine(Folder, "log.log")))
        End Using
    End Sub

    <Fact>
    Public Sub LinesFromAnotherThreadReachTheScreenWhileItPaints()
        Dim failure As Exception = Nothing
        ' Exceptions raised in the window's message loop reach Application.ThreadException;
        ' failure stays Nothing if none occur.
        Dim onFailure As Threading.ThreadExceptionEventHandler = Sub(sender, e) failure = e.Exception
        AddHandler Application.ThreadException, onFailure
        Using form = OpenMain()
            ' As a listener or resend thread logs while the window paints.
            Dim writer As New Threading.Thread(Sub()
                                                   For i As Integer = 1 To 300
                                                       ' 300 lines written from outside the UI thread while
                                                       ' the window is repainted.
                                                       form.uecpLog("thread line " & i)
                                                   Next
                                               End Sub)
            writer.Start()
            Assert.True(WaitFor(Function()
                                    ' Refresh forces a paint between lines, and WaitFor pumps the
                                    ' messages that deliver lines from the other thread.
                                    form.rtxtLog.Refresh()
                                    Return Not writer.IsAlive AndAlso form.rtxtLog.Text.Contains("thread line 300")
                                End Function))
        End Using
        RemoveHandler Application.ThreadException, onFailure
        ' Checked only after the handler is removed, so a failure between lines is still caught.
        Assert.Null(failure)
    End Sub

    <Fact>
    Public Sub ALogPast6MiBIsMovedAside()
        Dim logFile As String = Path.Combine(Folder, "log.log")
        Using form = OpenMain()
            ' A VB array bound is its last index, so the file holds 6,291,457 bytes, one past 6
            ' MiB.
            File.WriteAllBytes(logFile, New Byte(6 * 1024 * 1024) {})
            form.log("past the limit")
        End Using

        ' The next line is written first and the file is then moved to log.log.1, so no log.log is
        ' left and the moved file holds the line.
        Assert.False(File.Exists(logFile))
        Assert.True(New FileInfo(logFile & ".1").Length > 6 * 1024 * 1024)
        Assert.Contains("past the limit", File.ReadAllText(logFile & ".1"))
    End Sub

End Class
