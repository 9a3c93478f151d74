Imports System.Net.Sockets
Imports System.Net
Imports System.Threading
Imports System.Text
Public Class TCPserver
    Dim _tcpListener As TcpListener
    Dim _port As Integer
    Dim _onMessage As String
    Dim _offMessage As String
    Private _callbackReference As IUECPCclient

    ''' <summary>
    ''' Listens on every local interface. If binding fails, the error is only logged and no receive
    ''' thread starts.
    ''' </summary>
    Public Sub New(ByVal port As Integer, ByVal onMessage As String, ByVal offMessage As String, ByVal callbackReference As IUECPCclient)
        _port = port
        _onMessage = onMessage
        _offMessage = offMessage
        _callbackReference = callbackReference
        log("Starting TCP server on port " & _port & "...")
        Try
            _tcpListener = New TcpListener(IPAddress.Any, port)
            _tcpListener.Start()
            ' Being a background thread, it does not keep the process alive once the foreground
            ' threads end.
            Dim threadReceive As New Thread(AddressOf ReceiveMessages)

            threadReceive.IsBackground = True
            threadReceive.Start()

        Catch ex As Exception
            logError(ex.Message)
        End Try
    End Sub

    ' Serves one client after the other; each block of text a client sends is one message.
    Public Sub ReceiveMessages()
        Try
            Do
                ' Blocks until a client connects. The next client is accepted only after this one
                ' disconnects or fails.
                Dim client As TcpClient = _tcpListener.AcceptTcpClient()
                Try
                    Dim stream As NetworkStream = client.GetStream()
                    Dim buf(1023) As Byte
                    ' Each Read returns at most 1024 bytes, and returns 0 once the client closes,
                    ' which ends the While loop.
                    Dim count As Integer = stream.Read(buf, 0, buf.Length)
                    While count > 0
                        ' Each chunk is compared whole and case-sensitively. A message with a
                        ' trailing newline, or one split across two reads, matches neither
                        ' onMessage nor offMessage and is ignored.
                        Dim data As String = Encoding.ASCII.GetString(buf, 0, count)

                        If String.Compare(data, _onMessage) = 0 Then
                            log("Setting TA")
                            _callbackReference.setTA(True)
                        ElseIf String.Compare(data, _offMessage) = 0 Then
                            log("Unsetting TA")
                            _callbackReference.setTA(False)
                        End If

                        count = stream.Read(buf, 0, buf.Length)
                    End While
                Catch ex As Exception
                    ' A client that breaks off ends only its own connection.
                    logError(ex.Message)
                Finally
                    client.Close()
                End Try
            Loop
        Catch ex As Exception
            ' destroy() stops the listener, which ends the waiting AcceptTcpClient.
            log("End of listening on port " & _port & ".")
        End Try
    End Sub

    Public Sub destroy()
        Try
            ' If the constructor failed to create the listener, _tcpListener is Nothing, and the
            ' resulting exception is only logged.
            _tcpListener.Stop()
        Catch ex As Exception
            logError(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Prefixes the source name and drops the line when no callback was given.
    ''' </summary>
    Private Sub log(logline As String)
        logline = "TCP server: " & logline
        If _callbackReference IsNot Nothing Then
            _callbackReference.uecpLog(logline)
        End If
    End Sub

    Private Sub logError(logline As String)
        logline = "TCP server: " & logline
        If _callbackReference IsNot Nothing Then
            _callbackReference.logError(logline)
        End If
    End Sub

End Class
