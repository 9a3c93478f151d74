Imports System.Net.Sockets
Imports System.Net
Imports System.Threading
Imports System.Text
Public Class UDPlistener
    Dim _udpClient As UdpClient
    Dim _port As Integer
    Dim _onMessage As String
    Dim _offMessage As String
    Private _callbackReference As IUECPCclient
    Dim _threadReceive As Thread
    ''' <summary>
    ''' Receive overwrites this with the address and port of the latest sender. IPAddress.Any with
    ''' port 0 accepts any sender.
    ''' </summary>
    Public _remoteIpEndPoint As New IPEndPoint(IPAddress.Any, 0)

    Public Sub New(ByVal port As Integer, ByVal onMessage As String, ByVal offMessage As String, ByVal callbackReference As IUECPCclient)
        _port = port
        _onMessage = onMessage
        _offMessage = offMessage
        _callbackReference = callbackReference
        log("Starting UDP-Listener on port " & _port & "...")
        Try
            _udpClient = New UdpClient(port)
            _threadReceive = New Thread(AddressOf ReceiveMessages)

            _threadReceive.IsBackground = True
            _threadReceive.Start()

        Catch ex As Exception
            logError(ex.Message)
        End Try
    End Sub

    Public Sub ReceiveMessages()
        Try
            ' Blocks until one datagram arrives. The whole datagram is decoded as ASCII and
            ' compared case-sensitively with onMessage and offMessage, and any other text is
            ' ignored.
            Dim buf As Byte() = _udpClient.Receive(_remoteIpEndPoint)

            Dim data As String = Encoding.ASCII.GetString(buf)

            If String.Compare(data, _onMessage) = 0 Then
                log("Setting TA")
                _callbackReference.setTA(True)
            ElseIf String.Compare(data, _offMessage) = 0 Then
                log("Unsetting TA")
                _callbackReference.setTA(False)
            End If

            ' Each thread handles one datagram and then starts a fresh thread for the next,
            ' replacing _threadReceive, so destroy aborts the thread stored last.
            NewInitialize()

        Catch ex As Threading.ThreadAbortException
            ' Kann kommen!
        Catch ex As Exception
            logError(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' This is the only way receiving continues; without it, listening stops after the first
    ''' datagram.
    ''' </summary>
    Public Sub NewInitialize()
        _threadReceive = New Thread(AddressOf ReceiveMessages)
        _threadReceive.IsBackground = True
        _threadReceive.Start()
    End Sub

    Public Sub destroy()
        Try
            _threadReceive.Abort()
            _udpClient.Close()
            ' Receive on the closed client is expected to throw, which sends control to the Catch
            ' that logs the end of listening.
            _udpClient.Receive(_remoteIpEndPoint)
        Catch ex As Exception
            log("End of listening on port " & _port & ".")
        End Try
    End Sub

    ''' <summary>
    ''' Prefixes the source name and drops the line when no callback was given.
    ''' </summary>
    Private Sub log(logline As String)
        logline = "UDP listener: " & logline
        If _callbackReference IsNot Nothing Then
            _callbackReference.uecpLog(logline)
        End If
    End Sub

    Private Sub logError(logline As String)
        logline = "UDP listener: " & logline
        If _callbackReference IsNot Nothing Then
            _callbackReference.logError(logline)
        End If
    End Sub

End Class
