Imports System.IO
Imports System.Net
Imports System.Net.Sockets
Imports System.Reflection

''' <summary>The jobs of the main window, each through settings.ini and frmMain as the program runs them.</summary>
Public Class MainWindowTests

    <Fact>
    Public Sub AutomaticFileInputFillsEachOutputAndSendsIt()
        Dim inputFile As String = Path.Combine(Folder, "input.txt")
        ' The $ shows that the frame carries the RDS table byte, not the ASCII one.
        File.WriteAllText(inputFile, "Artist - 5$ Song")
        Using rx1 = NewReceiver(), rx2 = NewReceiver()
            ' Two outputs with their own templates read the same input; 50 ms replaces the
            ' 10-minute interval WriteSettings sets, so the timer reads at once.
            Dim form = OpenMain("udp1Active", "true", "receiverIP1", "127.0.0.1", "receiverPort1", PortOf(rx1), "radioText1", "Now: %1 by %0",
                                "udp2Active", "true", "receiverIP2", "127.0.0.1", "receiverPort2", PortOf(rx2), "radioText2", "%0",
                                "inputTXTfile", inputFile, "splitting", "Dash with spaces ( - )", "updateInterval", "50")

            ' "Now: %1 by %0" fills to "Now: 5$ Song by Artist"; in the frame, $ becomes ABh.
            Assert.Equal(Ascii("Now: 5").Concat({CByte(&HAB)}).Concat(Ascii(" Song by Artist")), TextBytes(NextFrame(rx1)))
            Assert.Equal(Ascii("Artist"), TextBytes(NextFrame(rx2)))
            ' The label shows the filled text before the table mapping.
            Assert.Equal("Now: 5$ Song by Artist", form.lblText1.Text)
            ' Output 3 is left unconfigured.
            Assert.Equal("Not active", form.lblText3.Text)
            form.Close()
        End Using
    End Sub

    <Fact>
    Public Sub AutomaticHttpInputIsSent()
        Dim port As Integer = FreePort()
        Using server As New HttpListener(), rx = NewReceiver()
            server.Prefixes.Add("http://127.0.0.1:" & port & "/")
            server.Start()
            ' Every read of the timer is answered: one left waiting would hold the window for its 10 s timeout.
            Dim serve As AsyncCallback = Nothing
            ' The next read is accepted before the answer is written, so a read the timer starts
            ' meanwhile is not left hanging.
            serve = Sub(result)
                        Try
                            Dim response = server.EndGetContext(result).Response
                            server.BeginGetContext(serve, Nothing)
                            ' Split on <br>, %1 is "Morning show".
                            Dim body As Byte() = Ascii("On air<br>Morning show")
                            response.OutputStream.Write(body, 0, body.Length)
                            response.Close()
                        Catch ex As Exception
                            ' The listener is closed at the end of the test.
                        End Try
                    End Sub
            server.BeginGetContext(serve, Nothing)
            ' inputType 1 picks HTTP input; the /now path falls under the listener's root prefix.
            Dim form = OpenMain("udp1Active", "true", "receiverIP1", "127.0.0.1", "receiverPort1", PortOf(rx), "radioText1", "%1",
                                "inputType", "1", "inputHTTPurl", "http://127.0.0.1:" & port & "/now", "splitting", "Newline html (<br>)", "updateInterval", "50")

            Assert.Equal(Ascii("Morning show"), TextBytes(NextFrame(rx)))
            form.Close()
        End Using
    End Sub

    <Fact>
    Public Sub ManualTextIsSentWithRefresh()
        Using rx = NewReceiver()
            ' Site 2 and encoder 1 become bytes 1 and 2 of the frame.
            Dim form = OpenMain("udp1Active", "true", "receiverIP1", "127.0.0.1", "receiverPort1", PortOf(rx), "siteAddress", "2", "encoderAddress", "1")
            form.rdManualInput.Checked = True
            form.txtManual.Text = "Hello radio"
            form.cmdRefreshText.PerformClick()

            Dim frame As Byte() = NextFrame(rx)
            Assert.Equal({CByte(&HFE), CByte(2), CByte(1)}, frame.Take(3))
            Assert.Equal(Ascii("Hello radio"), TextBytes(frame))
            ' The frame's text needs no stuffing, so it is checked as received: the checksum
            ' covers all but the start byte, the two checksum bytes and the stop byte.
            Assert.Equal(crcValue(BytesToString(frame.Skip(1).Take(frame.Length - 4).ToArray(), "")), frame.Skip(frame.Length - 3).Take(2))
            Assert.Equal("Hello radio", form.lblText1.Text)
            form.Close()
        End Using
    End Sub

    <Fact>
    Public Sub TpBoxSendsTheTpTaFrame()
        Using rx = NewReceiver()
            ' TP and TA frames go to their own port, receiverTPTAport1.
            Dim form = OpenMain("udp1Active", "true", "receiverIP1", "127.0.0.1", "receiverTPTAport1", PortOf(rx))
            form.chkTP.Checked = True

            Dim frame As Byte() = NextFrame(rx)
            ' Byte 8 is 2 with TP set and TA clear.
            Assert.Equal(MEC.TA, frame(5))
            Assert.Equal(2, frame(8))
            form.Close()
        End Using
    End Sub

    <Fact>
    Public Sub UdpMessagesSwitchTaOnAndOff()
        ' The port is freed by FreePort, then bound by the window's listener.
        Dim port As Integer = FreePort()
        ' A fresh log.log, so LoggedLines counts only this window's lines.
        File.Delete(Path.Combine(Folder, "log.log"))
        Using rx = NewReceiver(), sender As New UdpClient()
            Dim form = OpenMain("udp1Active", "true", "receiverIP1", "127.0.0.1", "receiverTPTAport1", PortOf(rx), "logActive", "true",
                                "TAlistener", "true", "UDPlistener", "true", "listenerPort", port, "TAonMessage", "TA ON", "TAoffMessage", "TA OFF")
            ' The listener and its receive thread are private, reached by reflection.
            Dim listener As Object = GetType(frmMain).GetField("udpListener", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(form)
            Dim threadField As FieldInfo = GetType(UDPlistener).GetField("_threadReceive", BindingFlags.NonPublic Or BindingFlags.Instance)
            Dim firstThread As Object = threadField.GetValue(listener)
            sender.Send(Ascii("TA ON"), 5, "127.0.0.1", port)
            ' "TA ON" sets the TA flag, so byte 8 is 1 with TP clear, and the TA box is checked.
            Assert.Equal(1, NextFrame(rx)(8))
            Assert.True(form.chkTA.Checked)
            ' The thread that waits for the next message is in the background too, so it keeps no closed program alive.
            Assert.True(WaitFor(Function() threadField.GetValue(listener) IsNot firstThread AndAlso threadField.GetValue(listener).IsBackground))

            sender.Send(Ascii("TA OFF"), 6, "127.0.0.1", port)
            Assert.Equal(0, NextFrame(rx)(8))
            Assert.False(form.chkTA.Checked)
            ' The listener's thread logs the send after the frame; the window is closed once it is done.
            Assert.True(WaitFor(Function() LoggedLines("Sent TA") = 2))
            ' Once the listener is turned off and the settings reloaded, a message switches nothing.
            WriteSettings("udp1Active", "true", "receiverIP1", "127.0.0.1", "receiverTPTAport1", PortOf(rx), "TAonMessage", "TA ON")
            form.loadINI()
            sender.Send(Ascii("TA ON"), 5, "127.0.0.1", port)
            Threading.Thread.Sleep(500)
            ' Half a second with no TP/TA frame shows the message was ignored.
            Assert.Equal(0, rx.Available)
            form.Close()
        End Using
    End Sub

    <Fact>
    Public Sub TcpMessagesSwitchTaOnAndOffAfterAReload()
        Dim port As Integer = FreePort()
        File.Delete(Path.Combine(Folder, "log.log"))
        Using rx = NewReceiver()
            Dim form = OpenMain("udp1Active", "true", "receiverIP1", "127.0.0.1", "receiverTPTAport1", PortOf(rx), "logActive", "true",
                                "TAlistener", "true", "TCPserver", "true", "listenerPort", port, "TAonMessage", "TA ON", "TAoffMessage", "TA OFF")
            ' A reload replaces the server on the same port.
            form.loadINI()
            ' One connection carries both messages, each switching TA.
            Using client As New TcpClient("127.0.0.1", port)
                client.GetStream().Write(Ascii("TA ON"), 0, 5)
                Assert.Equal(1, NextFrame(rx)(8))
                Assert.True(form.chkTA.Checked)
                client.GetStream().Write(Ascii("TA OFF"), 0, 6)
                Assert.Equal(0, NextFrame(rx)(8))
                Assert.False(form.chkTA.Checked)
            End Using
            ' A second connection after the first is closed is still served.
            Using client As New TcpClient("127.0.0.1", port)
                client.GetStream().Write(Ascii("TA ON"), 0, 5)
                Assert.Equal(1, NextFrame(rx)(8))
            End Using
            ' The server's thread logs the send after the frame.
            Assert.True(WaitFor(Function() LoggedLines("Sent TA") = 3))
            ' Three sends: two set TA (one per connection) and one unsets it.
            Assert.Equal(2, LoggedLines("TCP server: Setting TA"))
            Assert.Equal(1, LoggedLines("TCP server: Unsetting TA"))
            form.Close()
        End Using
    End Sub

    <Fact>
    Public Sub PeriodicResendRepeatsTheLastText()
        File.Delete(Path.Combine(Folder, "log.log"))
        Using rx = NewReceiver()
            ' RTtimeout 1 repeats the last RT about a second after it is sent.
            Dim form = OpenMain("udp1Active", "true", "receiverIP1", "127.0.0.1", "receiverPort1", PortOf(rx), "logActive", "true", "periodicResend", "true", "RTtimeout", "1")
            form.rdManualInput.Checked = True
            form.txtManual.Text = "Again"
            form.cmdRefreshText.PerformClick()

            Dim sent As Date = Now
            ' The first frame is the click's, the second the resend; 0.8 to 3 seconds allows for
            ' the one-second timeout and scheduling.
            Assert.Equal(Ascii("Again"), TextBytes(NextFrame(rx)))
            Assert.Equal(Ascii("Again"), TextBytes(NextFrame(rx)))
            Assert.InRange((Now - sent).TotalSeconds, 0.8, 3)
            ' Each resend restarts the timer and logs it.
            Assert.True(WaitFor(Function() LoggedLines("Restarted RT timer") >= 2))
            ' Turning resend off stops the timer that is running.
            GetType(frmMain).GetField("uecpUDPsender", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(form)(0).setResend(False)
            ' 1.5 s is past the 1-second timeout, so a running timer would have sent again.
            Threading.Thread.Sleep(1500)
            Assert.Equal(0, rx.Available)
            ' Reloading without resend stops the timers.
            WriteSettings()
            form.loadINI()
            form.Close()
        End Using
    End Sub

End Class
