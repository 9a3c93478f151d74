' Drives one encoder target: fills a radio-text template, encodes text and TP/TA flags with UECP
' and sends them through two UDPsender objects on separate ports. The last text and flags are
' stored so two System.Timers timers can resend them while resend is on. Each send restarts its
' timer, so repeats come one interval after the latest send. Nothing is sent while inactive, and
' progress goes to the optional IUECPCclient callback prefixed with the instance name.
Imports System.Timers
Imports System.Text.RegularExpressions

Public Class UECPsender

    Private _name As String
    Private _RtString As String
    Private _defaultRtString As String
    Private _replaceSpecialChars As Boolean
    Private _siteAddress As Byte = 0
    Private _encoderAddress As Byte = 0
    Private _active As Boolean = False
    Private _udp As UDPsender
    Private _udpTPTA As UDPsender
    Private _lastRTstring As String
    ''' <summary>
    ''' Index 0 holds TP and index 1 TA; both stay False until set, and sendTA reuses index 0.
    ''' </summary>
    Private _lastTPTAboolean As Boolean() = New Boolean(1) {}
    Private _resend As Boolean = False
    Private _RTtimer As Timers.Timer
    Private _TPTATimer As Timers.Timer
    Private _callbackReference As IUECPCclient

    Public Sub New(ByVal name As String, ByVal rtString As String, ByVal defaultRtString As String, ByVal siteAddress As Byte, ByVal encoderAddress As Byte, ByVal active As Boolean, ByVal resend As Boolean, ByVal RTtimeout As Integer, ByVal TPTAtimeout As Integer, ByVal ip As String, ByVal port As Integer, ByVal portTPTA As Integer, ByVal replaceSpecialChars As Boolean, ByVal callbackReference As IUECPCclient)
        _name = name
        _RtString = rtString
        _defaultRtString = defaultRtString
        _active = active
        _siteAddress = siteAddress
        _encoderAddress = encoderAddress
        _udp = New UDPsender(ip, port)
        _udpTPTA = New UDPsender(ip, portTPTA)
        _resend = resend

        ' Timeouts arrive in seconds here, and the Timer constructor throws for an interval of
        ' zero or less. Neither timer runs until a send calls restartTimer with resend on.
        _RTtimer = New Timers.Timer(RTtimeout * 1000)
        AddHandler _RTtimer.Elapsed, AddressOf OnTimedRTEvent
        _RTtimer.AutoReset = True

        _TPTATimer = New Timers.Timer(TPTAtimeout * 1000)
        AddHandler _TPTATimer.Elapsed, AddressOf OnTimedTPTAEvent
        _TPTATimer.AutoReset = True

        _replaceSpecialChars = replaceSpecialChars
        _callbackReference = callbackReference
    End Sub

    Public Sub setResend(ByVal value As Boolean)
        _resend = value
        ' Turning resend off stops both timers at once; turning it on starts nothing until the
        ' next send.
        If Not value Then destroy()
    End Sub

    Public Sub setIPPort(ByVal ip As String, ByVal port As Integer)
        ' Only the text sender is retargeted; the TP/TA sender keeps the IP and port given to the
        ' constructor.
        _udp.setIpPort(ip, port)
    End Sub

    Public Sub setSiteAddress(ByVal value As Byte)
        _siteAddress = value
    End Sub

    Public Sub setEncoderAddress(ByVal value As Byte)
        _encoderAddress = value
    End Sub

    Public Sub setActive(ByVal value As Boolean)
        _active = value
    End Sub

    Public Sub setRTtimeout(ByVal value As Integer)
        ' Interval is taken in milliseconds here, while the constructor takes seconds.
        _RTtimer.Interval = value
    End Sub

    Public Sub setTPTAtimeout(ByVal value As Integer)
        _TPTATimer.Interval = value
    End Sub

    ''' <summary>
    ''' Elapsed is raised on a thread-pool thread, so the resend and its callback logging run off
    ''' the caller's thread.
    ''' </summary>
    Private Sub OnTimedRTEvent(ByVal source As Object, ByVal e As ElapsedEventArgs)
        If _active Then
            log("Timer sends RT...")
            sendRT(_lastRTstring)
        End If
    End Sub

    Private Sub OnTimedTPTAEvent(ByVal source As Object, ByVal e As ElapsedEventArgs)
        If _active Then
            log("Timer sends TPTA...")
            sendTPTA(_lastTPTAboolean(0), _lastTPTAboolean(1))
        End If
    End Sub

    ''' <summary>
    ''' Returns the text actually sent after optional conversion, or "Not active" without sending.
    ''' The timer restarts even when the UDP send fails.
    ''' </summary>
    Public Function sendRT(ByVal message As String) As String
        If Not _active Then Return "Not active"
        If _replaceSpecialChars Then message = strToRds(message)
        _lastRTstring = message

        Dim data As Byte() = encodeRT(_siteAddress, _encoderAddress, 0, 0, stringToByteArray(message))
        If _active Then
            If _udp.send(data) Then
                log("Sent RT to " & _udp.getIp() & ":" & _udp.getPort() & ". RT: " & _lastRTstring)
            Else
                logError("Error on sending RT to " & _udp.getIp() & ":" & _udp.getPort() & ".")
            End If

        End If

        If _resend Then
            restartTimer(_RTtimer)
            log("Restarted RT timer")
        End If
        Return message
    End Function

    ''' <summary>
    ''' Fills %0, %1 and so on with the matching array entries. A token followed by another digit is
    ''' a longer one, so %1 does not take the start of %10. If any %0..%20 token remains, the
    ''' default text is sent instead.
    ''' </summary>
    Public Function sendRT(ByVal message As String()) As String
        If Not _active Then Return "Not active"
        Try
            Dim str As String = _RtString
            For i As Integer = 0 To message.Length - 1
                ' Dollar signs are doubled because Regex.Replace reads $ in a replacement as a
                ' group reference. Entries apply in index order, so an entry containing a later
                ' token is replaced again: template "%0" with {"%1","X"} gives "X".
                str = Regex.Replace(str, "%" & i & "(?![0-9])", message(i).Replace("$", "$$"))
            Next
            If stillContainsPlaceholders(str) Then
                log("Could not replace all placeholders: " & str & ". Using default string.")
                str = _defaultRtString
            End If
            ' sendRT(String) converts again when replaceSpecialChars is on; that second pass
            ' leaves already converted text unchanged.
            If _replaceSpecialChars Then str = strToRds(str)
            sendRT(str)
            Return str
        Catch ex As Exception
            logError("Error on creating radio text: " & ex.Message)
            log("Sending default radio text")
            sendRT(_defaultRtString)
            Return _defaultRtString
        End Try
    End Function

    Public Function sendDefaultRT() As String
        If Not _active Then Return "Not active"
        ' The raw default is returned even when sendRT converts or shortens what is actually sent.
        sendRT(_defaultRtString)
        Return _defaultRtString
    End Function

    Public Sub sendTPTA(ByVal TP As Boolean, ByVal TA As Boolean)
        If Not _active Then Exit Sub
        ' A TP/TA port of 0 switches flag sending off, including timer resends.
        If _udpTPTA.getPort() = 0 Then Exit Sub
        ' Flags are stored before encoding, so a timer resend repeats them even if this send
        ' fails.
        _lastTPTAboolean(0) = TP
        _lastTPTAboolean(1) = TA

        Dim data As Byte() = encodeTPTA(_siteAddress, _encoderAddress, 0, 0, TP, TA)
        If _active Then
            If _udpTPTA.send(data) Then
                log("Sent TPTA to " & _udpTPTA.getIp() & ":" & _udpTPTA.getPort() & ". Message: " & _lastTPTAboolean(0) & " " & _lastTPTAboolean(1))
            Else
                logError("Error on sending TPTA to " & _udpTPTA.getIp() & ":" & _udpTPTA.getPort() & ".")
            End If

        End If

        If _resend Then
            restartTimer(_TPTATimer)
            log("Restarted TPTA Timer")
        End If
    End Sub

    Public Sub sendTA(ByVal TA As Boolean)
        If Not _active Then Exit Sub
        If _udpTPTA.getPort() = 0 Then Exit Sub
        ' Only TA changes; TP comes from the last stored flags, which is False if none were set.
        _lastTPTAboolean(1) = TA

        Dim data As Byte() = encodeTPTA(_siteAddress, _encoderAddress, 0, 0, _lastTPTAboolean(0), TA)
        If _active Then
            If _udpTPTA.send(data) Then
                log("Sent TA to " & _udpTPTA.getIp() & ":" & _udpTPTA.getPort() & ". Message: " & _lastTPTAboolean(0) & " " & _lastTPTAboolean(1))
            Else
                logError("Error on sending TA to " & _udpTPTA.getIp() & ":" & _udpTPTA.getPort() & ".")
            End If
        End If
        If _resend Then
            restartTimer(_TPTATimer)
            log("Restarted TPTA Timer")
        End If
    End Sub

    ''' <summary>
    ''' Stop then Start resets the countdown, so the next Elapsed comes one full interval after this
    ''' call.
    ''' </summary>
    Private Sub restartTimer(ByVal timer As Timers.Timer)
        timer.Enabled = True
        timer.Stop()
        timer.Start()
    End Sub

    ''' <summary>
    ''' Prefixes the instance name; with no callback the line is dropped.
    ''' </summary>
    Private Sub log(ByVal logline As String)
        logline = _name & ": " & logline
        If _callbackReference IsNot Nothing Then
            _callbackReference.uecpLog(logline)
        End If
    End Sub

    Private Sub logError(ByVal logline As String)
        logline = _name & ": " & logline
        If _callbackReference IsNot Nothing Then
            _callbackReference.logError(logline)
        End If
    End Sub

    ''' <summary>
    ''' Stops both timers but leaves their handlers attached, so a later send with resend on starts
    ''' them again.
    ''' </summary>
    Public Sub destroy()
        _RTtimer.Stop()
        _RTtimer.Enabled = False
        _TPTATimer.Stop()
        _TPTATimer.Enabled = False
    End Sub

    ''' <summary>
    ''' This is a plain substring test over %0 to %20, so "%25" counts as leftover because it
    ''' contains "%2".
    ''' </summary>
    Private Function stillContainsPlaceholders(ByVal str As String) As Boolean
        For i As Integer = 0 To 20
            If str.Contains("%" & i) Then
                Return True
            End If
        Next
        Return False
    End Function

    ''' <summary>
    ''' Replaces accented Latin letters with plain ones, writes umlauts and ß as two letters and €
    ''' as E, and passes other characters through. Length is checked after this expansion. Text over
    ''' 62 characters is cut to 59 plus "...", so a 70-character text becomes 62.
    ''' </summary>
    Public Function strToRds(ByVal inString As String) As String
        Dim returnValue As String = Replace(inString, "à", "a")
        returnValue = Replace(returnValue, "á", "a")
        returnValue = Replace(returnValue, "ä", "ae")
        returnValue = Replace(returnValue, "â", "a")

        returnValue = Replace(returnValue, "À", "A")
        returnValue = Replace(returnValue, "Á", "A")
        returnValue = Replace(returnValue, "Ä", "Ae")
        returnValue = Replace(returnValue, "Â", "A")

        returnValue = Replace(returnValue, "è", "e")
        returnValue = Replace(returnValue, "é", "e")
        returnValue = Replace(returnValue, "ê", "e")

        returnValue = Replace(returnValue, "È", "E")
        returnValue = Replace(returnValue, "É", "E")
        returnValue = Replace(returnValue, "Ê", "E")

        returnValue = Replace(returnValue, "ß", "ss")
        returnValue = Replace(returnValue, "€", "E")

        returnValue = Replace(returnValue, "ì", "i")
        returnValue = Replace(returnValue, "í", "i")
        returnValue = Replace(returnValue, "î", "i")

        returnValue = Replace(returnValue, "Ì", "I")
        returnValue = Replace(returnValue, "Í", "I")
        returnValue = Replace(returnValue, "Î", "I")

        returnValue = Replace(returnValue, "ò", "o")
        returnValue = Replace(returnValue, "ó", "o")
        returnValue = Replace(returnValue, "ô", "o")
        returnValue = Replace(returnValue, "ö", "oe")

        returnValue = Replace(returnValue, "Ó", "O")
        returnValue = Replace(returnValue, "Ò", "O")
        returnValue = Replace(returnValue, "Ô", "O")
        returnValue = Replace(returnValue, "Ö", "Oe")

        returnValue = Replace(returnValue, "ù", "u")
        returnValue = Replace(returnValue, "ú", "u")
        returnValue = Replace(returnValue, "û", "u")

        returnValue = Replace(returnValue, "Ù", "U")
        returnValue = Replace(returnValue, "Ú", "U")
        returnValue = Replace(returnValue, "Û", "U")

        returnValue = Replace(returnValue, "ü", "ue")
        returnValue = Replace(returnValue, "Ü", "Ue")

        If returnValue.Length > 62 Then
            returnValue = returnValue.Substring(0, 59) & "..."
        End If
        Return returnValue
    End Function

End Class
