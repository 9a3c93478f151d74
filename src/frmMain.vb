''' <summary>
''' Main window that reads text from a file or an HTTP source on a timer, splits it, and sends it as
''' radio text through three UECP senders. It also relays TP/TA flags, which come from the
''' checkboxes or from a TCP or UDP listener. loadINI builds the senders, the listener and the
''' reader from settings.ini and can run again later; each run destroys the objects from the
''' previous run before building new ones. Senders and listeners call back into this form through
''' IUECPCclient to switch TA and to write log lines, sometimes from their own threads. All logging
''' passes through one lock into a 200-line in-memory buffer shown in rtxtLog, and into log files
''' that are rotated at 6 MiB.
''' </summary>
Public Class frmMain
    Implements IUECPCclient

    ''' <summary>
    ''' Holds one sender per UDP output; the code only uses indexes 0 to 2, and loadINI must fill
    ''' them before any send or TP/TA handler runs.
    ''' </summary>
    Private uecpUDPsender() As UECPsender
    Private inputTXT As String
    Private reader As IDataReader

    Private uecpLogActive As Boolean
    Private localLog As String
    Private logLines As Integer = 0
    ''' <summary>
    ''' Starts as two empty strings so that an empty first read still counts as unchanged; it is
    ''' reset to this value when automatic reading is switched back on.
    ''' </summary>
    Private lastInput As Object = {"", ""}
    Private demoTimer As Timers.Timer
    ''' <summary>
    ''' Shared by log and logError so that lines from the UI thread and from listener or resend
    ''' threads do not interleave in the buffer or the files.
    ''' </summary>
    Private logLock As New Object

    ' UDP listeners
    Private udpListener As UDPlistener
    Private tcpServer As TCPserver

    ' TP/TA buttons
    Private oldTP As Boolean
    Private oldTA As Boolean

    ' Windows API to have auto-scrolling to the bottom of the RichTextBox
    Const WM_SCROLL As Integer = &H115
    Const SB_PAGEBOTTOM As Integer = 7
    Declare Auto Function SendMessage Lib "user32.dll" (ByVal hWnd As IntPtr, ByVal wMsg As Integer, ByVal wParam As IntPtr, ByVal lParam As IntPtr) As Integer

    Public Sub ScrollToBottom(ByVal RTBName As RichTextBox)
        ' Asks the control through the Win32 scroll message to move its view to the end, so the
        ' newest log line stays visible after the whole text is replaced.
        SendMessage(RTBName.Handle, WM_SCROLL, New IntPtr(SB_PAGEBOTTOM), IntPtr.Zero)
    End Sub

    Private Sub frmMain_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Application.EnableVisualStyles()

        ' Check if already an instace of the program is running
        If PrevInstance() Then
            logError("Instance is already running!")
            End
        End If

        ' Allow update in the log when this is not the owner thread
        Form.CheckForIllegalCrossThreadCalls = False
        ' Init the UECP Sender and Reader
        log("Program start.")
#If demo Then
        demoVersion()
#End If
        loadINI()
        ' Start first UECP read
        tmrReadFiles.Enabled = True
    End Sub

    Public Function PrevInstance() As Boolean
        ' GetProcessesByName includes the current process, so an upper bound above 0 means at
        ' least one other process has the same name.
        If UBound(Process.GetProcessesByName(Process.GetCurrentProcess.ProcessName)) > 0 Then
            PrevInstance = True
        Else
            PrevInstance = False
        End If
    End Function

    ''' <summary>
    ''' Can be called again at runtime. INI strings are converted to Integer, Byte and Boolean by
    ''' VB's implicit conversion, so a text such as "false" or "0" becomes False, and a value that
    ''' cannot be converted throws out of this method.
    ''' </summary>
    Public Sub loadINI()
        log("Load settings")

        Dim iniPath As String = Application.StartupPath + "\settings.ini"

        'UDP Output

        ' UDP Output 1
        Dim udpIP1 As String = INIhandler.INI_ReadValueFromFile("UECP", "receiverIP1", "", iniPath)
        Dim udpPort1 As Integer = INIhandler.INI_ReadValueFromFile("UECP", "receiverPort1", "0", iniPath)
        Dim udpTPTAport1 As Integer = INIhandler.INI_ReadValueFromFile("UECP", "receiverTPTAport1", "0", iniPath)
        Dim udp1Active As Boolean = INIhandler.INI_ReadValueFromFile("UECP", "udp1Active", "false", iniPath)
        Dim radioText1 As String = INIhandler.INI_ReadValueFromFile("UECP", "radioText1", "", iniPath)
        Dim defaultText1 As String = INIhandler.INI_ReadValueFromFile("UECP", "defaultText1", "", iniPath)
        Dim removeSpecialChars1 As Boolean = INIhandler.INI_ReadValueFromFile("UECP", "removeSpecialChars1", "false", iniPath)

        ' UDP Output 2
        Dim udpIP2 As String = INIhandler.INI_ReadValueFromFile("UECP", "receiverIP2", "", iniPath)
        Dim udpPort2 As Integer = INIhandler.INI_ReadValueFromFile("UECP", "receiverPort2", "0", iniPath)
        Dim udpTPTAport2 As Integer = INIhandler.INI_ReadValueFromFile("UECP", "receiverTPTAport2", "0", iniPath)
        Dim udp2Active As Boolean = INIhandler.INI_ReadValueFromFile("UECP", "udp2Active", "false", iniPath)
        Dim radioText2 As String = INIhandler.INI_ReadValueFromFile("UECP", "radioText2", "", iniPath)
        Dim defaultText2 As String = INIhandler.INI_ReadValueFromFile("UECP", "defaultText2", "", iniPath)
        Dim removeSpecialChars2 As Boolean = INIhandler.INI_ReadValueFromFile("UECP", "removeSpecialChars2", "false", iniPath)

        ' UDP Output 3
        Dim udpIP3 As String = INIhandler.INI_ReadValueFromFile("UECP", "receiverIP3", "", iniPath)
        Dim udpPort3 As Integer = INIhandler.INI_ReadValueFromFile("UECP", "receiverPort3", "0", iniPath)
        Dim udpTPTAport3 As Integer = INIhandler.INI_ReadValueFromFile("UECP", "receiverTPTAport3", "0", iniPath)
        Dim udp3Active As Boolean = INIhandler.INI_ReadValueFromFile("UECP", "udp3Active", "false", iniPath)
        Dim radioText3 As String = INIhandler.INI_ReadValueFromFile("UECP", "radioText3", "", iniPath)
        Dim defaultText3 As String = INIhandler.INI_ReadValueFromFile("UECP", "defaultText3", "", iniPath)
        Dim removeSpecialChars3 As Boolean = INIhandler.INI_ReadValueFromFile("UECP", "removeSpecialChars3", "false", iniPath)

        ' UECP Settings
        Dim encoderAddress As Byte = INIhandler.INI_ReadValueFromFile("UECP", "encoderAddress", "0", iniPath)
        Dim siteAddress As Byte = INIhandler.INI_ReadValueFromFile("UECP", "siteAddress", "0", iniPath)
        Dim resend As Boolean = INIhandler.INI_ReadValueFromFile("UECP", "periodicResend", "false", iniPath)
        Dim rttimeout As Integer = INIhandler.INI_ReadValueFromFile("UECP", "RTtimeout", "1", iniPath)
        Dim tatimeout As Integer = INIhandler.INI_ReadValueFromFile("UECP", "TAtimeout", "1", iniPath)
        Me.uecpLogActive = INIhandler.INI_ReadValueFromFile("UECP", "logActive", "0", iniPath)

        ' Initialize the UECP senders
        If uecpUDPsender Is Nothing Then
            ReDim uecpUDPsender(3)
        Else
            uecpUDPsender(0).destroy()
            uecpUDPsender(1).destroy()
            uecpUDPsender(2).destroy()
        End If
        ' The same site address, encoder address, resend flag and timeouts are shared by all three
        ' outputs; only the name, texts, target and special-character flag differ per output.
        uecpUDPsender(0) = New UECPsender("UDP 1", radioText1, defaultText1, siteAddress, encoderAddress, udp1Active, _
                                           resend, rttimeout, tatimeout, udpIP1, udpPort1, udpTPTAport1, removeSpecialChars1, Me)
        uecpUDPsender(1) = New UECPsender("UDP 2", radioText2, defaultText2, siteAddress, encoderAddress, udp2Active, _
                                           resend, rttimeout, tatimeout, udpIP2, udpPort2, udpTPTAport2, removeSpecialChars2, Me)
        uecpUDPsender(2) = New UECPsender("UDP 3", radioText3, defaultText3, siteAddress, encoderAddress, udp3Active, _
                                           resend, rttimeout, tatimeout, udpIP3, udpPort3, udpTPTAport3, removeSpecialChars3, Me)

        ' Load INI for TP/TA -GUI
        chkTP.Checked = INIhandler.INI_ReadValueFromFile("TPTA", "startupTP", "false", iniPath)
        oldTP = chkTP.Checked
        ' Forcing TA off at load also sends TP/TA through chkTA_CheckedChanged if TA had been on.
        chkTA.Checked = False
        oldTA = False

        ' A reload ends the listener started before, so that one turned off or replaced by the
        ' other kind no longer switches TA.
        If Not tcpServer Is Nothing Then
            tcpServer.destroy()
            tcpServer = Nothing
        End If
        If Not udpListener Is Nothing Then
            udpListener.destroy()
            udpListener = Nothing
        End If

        ' Starts UDP TP/TA listener
        If INIhandler.INI_ReadValueFromFile("TPTA", "TAlistener", "false", iniPath) Then
            Dim listenerPort As Integer = INIhandler.INI_ReadValueFromFile("TPTA", "listenerPort", 3330, iniPath)
            Dim TAonMessage As String = INIhandler.INI_ReadValueFromFile("TPTA", "TAonMessage", "", iniPath)
            Dim TAoffMessage As String = INIhandler.INI_ReadValueFromFile("TPTA", "TAoffMessage", "", iniPath)
            If INIhandler.INI_ReadValueFromFile("TPTA", "TCPserver", "false", iniPath) Then
                ' TCP server
                tcpServer = New TCPserver(listenerPort, TAonMessage, TAoffMessage, Me)
            ElseIf INIhandler.INI_ReadValueFromFile("TPTA", "UDPlistener", "false", iniPath) Then
                ' UDP listener
                udpListener = New UDPlistener(listenerPort, TAonMessage, TAoffMessage, Me)
            End If
        End If

        ' Input type choice
        Select Case INIhandler.INI_ReadValueFromFile("INPUT", "inputType", "0", iniPath)
            Case 0 ' File input
                Dim inputFileName As String = INIhandler.INI_ReadValueFromFile("INPUT", "inputTXTfile", "", iniPath)
                Dim encoding As String = INIhandler.INI_ReadValueFromFile("INPUT", "encoding", "", iniPath)
                ' The same encoding and splitting settings are used for both input kinds.
                Dim inputSplitter = Splitter.getSplitter(INIhandler.INI_ReadValueFromFile("INPUT", "splitting", "", iniPath))
                reader = New FileReader(inputFileName, encoding, inputSplitter)
            Case 1 ' HTTP input
                Dim url As String = INIhandler.INI_ReadValueFromFile("INPUT", "inputHTTPurl", "", iniPath)
                Dim encoding As String = INIhandler.INI_ReadValueFromFile("INPUT", "encoding", "", iniPath)
                Dim inputSplitter = Splitter.getSplitter(INIhandler.INI_ReadValueFromFile("INPUT", "splitting", "", iniPath))
                reader = New HTTPreader(url, encoding, inputSplitter)
        End Select

        ' The interval is in milliseconds, and the default is 3000, so one read every 3 seconds.
        tmrReadFiles.Interval = INIhandler.INI_ReadValueFromFile("INPUT", "updateInterval", "3000", iniPath)
        If rdAutomaticRead.Checked Then
            tmrReadFiles.Enabled = True
        End If
    End Sub

    Public Sub setTPTA(ByVal TP As Boolean, ByVal TA As Boolean)
        uecpUDPsender(0).sendTPTA(TP, TA)
        uecpUDPsender(1).sendTPTA(TP, TA)
        uecpUDPsender(2).sendTPTA(TP, TA)
    End Sub

    ''' <summary>
    ''' Called by the listeners. checkTAbox sets oldTA before changing the box, so
    ''' chkTA_CheckedChanged sees no difference and TA is sent only once, by sendTA below.
    ''' </summary>
    Public Sub setTA(ByVal TA As Boolean) Implements IUECPCclient.setTA
        checkTAbox(TA)
        uecpUDPsender(0).sendTA(TA)
        uecpUDPsender(1).sendTA(TA)
        uecpUDPsender(2).sendTA(TA)
    End Sub

    'Delegated write log for UECPsender
    Public Sub uecpLog(ByVal logline As String) Implements IUECPCclient.uecpLog
        Try
            If uecpLogActive Then
                log(logline)
            Else
                logLocal(logline)
            End If
        Catch ex As Exception
            logError("Error while logging UECP: " + ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Writes the line to the window buffer and appends it to error.log. Any exception is
    ''' swallowed, so logging can never break the caller.
    ''' </summary>
    Public Sub logError(ByVal text As String) Implements IUECPCclient.logError
        Try
            ' Implemntation of a thread-safe write log (writes same line on both files)
            SyncLock logLock
                logLocal(text)

                Using writer As New IO.StreamWriter(Application.StartupPath + "\error.log", True, System.Text.Encoding.UTF8)
                    writer.Write(Now.ToString() + vbTab + text + vbCrLf)
                    writer.Close()
                End Using
                checkLogSize(Application.StartupPath + "\error.log")
            End SyncLock
        Catch ex As Exception
            ' Not handled
        End Try
    End Sub

    Public Sub log(ByVal text As String)
        Try
            ' Implemntation of a thread-safe write log (writes same line on both files)
            SyncLock logLock
                logLocal(text)

                Using writer As New IO.StreamWriter(Application.StartupPath + "\log.log", True, System.Text.Encoding.UTF8)
                    writer.Write(Now.ToString() + vbTab + text + vbCrLf)
                    ' The explicit Flush and Close are repeated by the end of Using; the line is
                    ' on disk before the size check reads the file length.
                    writer.Flush()
                    writer.Close()
                End Using
                checkLogSize(Application.StartupPath + "\log.log")
            End SyncLock
        Catch ex As Exception
            ' Not handled
        End Try
    End Sub

    ''' <summary>
    ''' Callers hold logLock, since this method changes shared fields. It keeps at most 200 entries:
    ''' the 201st append removes the oldest entry.
    ''' </summary>
    Private Sub logLocal(ByVal text As String)
        Me.localLog += Now.ToString + "  " + text + vbCrLf
        logLines += 1
        If logLines > 200 Then
            ' InStr is 1-based, so idx points at the LF of the first CRLF in 0-based terms.
            ' Substring(idx + 1) therefore starts right after it; for "a" & vbCrLf & "b", idx is 2
            ' and the result is "b".
            Dim idx As Integer = InStr(localLog, vbNewLine)
            localLog = localLog.Substring(idx + 1)
            logLines -= 1
        End If
        ' Listener and resend threads log too. Under Mono a text box changed from another thread
        ' while it paints throws, so the box is written on the window's own thread.
        If rtxtLog.InvokeRequired Then
            ' BeginInvoke does not wait, so the calling thread does not block on the UI while it
            ' holds logLock; showLog then reads whatever the buffer holds when it runs.
            rtxtLog.BeginInvoke(New MethodInvoker(AddressOf showLog))
        Else
            showLog()
        End If
    End Sub

    Private Sub showLog()
        rtxtLog.Text = localLog
        ScrollToBottom(rtxtLog)
    End Sub

    ''' <summary>
    ''' Rotates at 6 MiB (6,291,456 bytes). The current file is copied over any earlier ".1" file
    ''' and then deleted, so at most one older file is kept and the next write starts a new one.
    ''' </summary>
    Private Sub checkLogSize(ByVal filename As String)
        If IO.File.Exists(filename) Then
            Dim size As Long = (New System.IO.FileInfo(filename)).Length
            If size > (1024L * 1024L * 6L) Then
                IO.File.Copy(filename, filename + ".1", True)
                IO.File.Delete(filename)
            End If
        End If
    End Sub

    Private Sub lblCopyright_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
    End Sub

    Private Sub rdAutomaticRead_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdAutomaticRead.CheckedChanged
        ' This handler also runs when the button is unchecked, so the guard is on the manual
        ' button rather than on this one.
        If Not rdManualInput.Checked Then
            groupManual.Enabled = False
            ' Clearing the last input makes the next tick resend the current input even if it has
            ' not changed since manual mode.
            lastInput = {"", ""}
            tmrReadFiles.Enabled = True
        End If
    End Sub

    Private Sub rdManualInput_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdManualInput.CheckedChanged
        If rdManualInput.Checked Then
            groupManual.Enabled = True
            tmrReadFiles.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Sends only when the split input differs from the last input that was sent successfully. Each
    ''' sender returns the text it produced, and that text is shown in its label.
    ''' </summary>
    Private Sub tmrReadFiles_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tmrReadFiles.Tick
        Dim input() As String = Nothing
        If Not reader Is Nothing Then
            Try
                input = reader.readSplitted()
                If Not ArraysEqual(input, lastInput) Then
                    lblText1.Text = uecpUDPsender(0).sendRT(input)
                    lblText2.Text = uecpUDPsender(1).sendRT(input)
                    lblText3.Text = uecpUDPsender(2).sendRT(input)
                    ' Set only after all three sends succeed. After an exception the old value is
                    ' kept, so the next tick tries the same input again.
                    lastInput = input
                    lblLastUpdate.Text = Now.ToString()
                End If

            Catch ex As Exception
                ' input is still Nothing if readSplitted itself threw, so the input can only be
                ' included in the message when the read succeeded.
                If Not input Is Nothing Then
                    logError("Error on automatic elaboration! Input: " + String.Join(", ", input) + " Details: " + ex.Message)
                Else
                    logError("Error on automatic elaboration! Details: " + ex.Message)
                End If
                logError("Trying to send default radio text...")
                ' Falls back to each sender's configured default text; a failure here is only
                ' logged, and the next tick tries again.
                Try
                    lblText1.Text = uecpUDPsender(0).sendDefaultRT()
                    lblText2.Text = uecpUDPsender(1).sendDefaultRT()
                    lblText3.Text = uecpUDPsender(2).sendDefaultRT()
                Catch exc As Exception
                    logError("Error on sending default radio text! Details: " + exc.Message)
                End Try

            End Try

        End If

    End Sub

    Private Sub cmdRefreshText_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdRefreshText.Click
        Try
            ' Uses the string overload of sendRT with the whole text box, so no splitting is
            ' applied and lastInput is not changed.
            lblText1.Text = uecpUDPsender(0).sendRT(txtManual.Text)
            lblText2.Text = uecpUDPsender(1).sendRT(txtManual.Text)
            lblText3.Text = uecpUDPsender(2).sendRT(txtManual.Text)
            lblLastUpdate.Text = Now
        Catch ex As Exception
            logError("Error on send manual text! Details: " + ex.Message)
        End Try
    End Sub

    Private Sub chkTP_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkTP.CheckedChanged
        ' Comparing with oldTP prevents a second send when the box is set from code that has
        ' already updated oldTP.
        If oldTP <> chkTP.Checked Then
            setTPTA(chkTP.Checked, chkTA.Checked)
            oldTP = chkTP.Checked
        End If
    End Sub

    Private Sub chkTA_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkTA.CheckedChanged
        If oldTA <> chkTA.Checked Then
            setTPTA(chkTP.Checked, chkTA.Checked)
            oldTA = chkTA.Checked
        End If
    End Sub

    ''' <summary>
    ''' Called from the listener threads through setTA. Updating oldTA before changing Checked is
    ''' what stops the change handler from sending again.
    ''' </summary>
    Public Sub checkTAbox(ByVal value As Boolean)
        If value Then
            oldTA = value
            chkTA.Checked = True
        Else
            oldTA = value
            chkTA.Checked = False
        End If
    End Sub

    ''' <summary>
    ''' Copies the elements from startIndex up to but not including endIndex; for example (arr, 1,
    ''' 3) returns arr(1) and arr(2).
    ''' </summary>
    Private Function subArray(ByVal arr As String(), ByVal startIndex As Integer, ByVal endIndex As Integer) As String()
        Dim result(endIndex - startIndex - 1) As String

        Dim j As Integer = 0
        For i = startIndex To endIndex - 1
            result(j) = arr(i)
            j += 1
        Next
        Return result
    End Function

#Region "Menus"

    Private Sub btnReloadSettings_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnReloadSettings.Click
        If Not frmSettings.Visible Then
            frmSettings.StartPosition = FormStartPosition.CenterParent
            frmSettings.Show(Me)
        End If
    End Sub

    ''' <summary>
    ''' Only compiled when the demo constant is defined. The one-shot timer fires once after 15 × 60
    ''' × 1000 = 900,000 ms, and the title shows the time of day when it will stop.
    ''' </summary>
    Public Sub demoVersion()
        log("Start demo-mode.")
        Dim delay As Integer = 15
        demoTimer = New Timers.Timer(delay * 60 * 1000)
        AddHandler demoTimer.Elapsed, AddressOf endDemo
        demoTimer.AutoReset = False
        demoTimer.Start()
        Me.Text += " - Demo version - Stops at " + (Now.TimeOfDay.Add(New TimeSpan(0, delay, 0)).ToString("hh\:mm\:ss"))
    End Sub

    ''' <summary>
    ''' Runs on a timer thread, because System.Timers.Timer raises Elapsed there; VB relaxed
    ''' delegates allow a handler with no parameters.
    ''' </summary>
    Private Sub endDemo()
        Application.Exit()
    End Sub

#End Region

    ''' <summary>
    ''' Compares element by element with Equals, which is case-sensitive and ordinal. Arrays of
    ''' different lengths are never equal.
    ''' </summary>
    Private Function ArraysEqual(ByVal arr1() As String, ByVal arr2() As String) As Boolean

        If arr1.Length <> arr2.Length Then
            Return False
        End If
        For i = 0 To arr1.Length - 1
            If Not arr1(i).Equals(arr2(i)) Then
                Return False
            End If
        Next
        Return True
    End Function

End Class
