' Sends byte arrays as UDP datagrams to one stored IP address and port, which setIpPort can change
' later. send reports success only when the address is numeric and the whole array went out.
Imports System.Net
Imports System.Net.Sockets

Public Class UDPsender

    Private _udpClient As UdpClient
    Private _ip As String
    Private _port As Integer

    Public Sub New()
        ' Instanziiert das Objekt 
        _udpClient = New UdpClient
    End Sub

    Public Sub setIpPort(ByVal ip As String, ByVal port As Integer)
        _ip = ip
        _port = port
    End Sub

    Public Function getIp() As String
        Return _ip
    End Function

    Public Function getPort() As Integer
        Return _port
    End Function

    Public Sub New(ByVal ip As String, ByVal port As Integer)
        _port = port
        _udpClient = New UdpClient()
        _ip = ip
    End Sub

    Public Function send(ByVal data As Byte()) As Boolean
        Dim returnValue As Boolean = False
        ' Host names fail TryParse, so they are never sent to; after the parameterless constructor
        ' _ip is Nothing and send returns False until setIpPort runs.
        If (IPAddress.TryParse(_ip, Nothing)) Then
            Dim sendBytes As Integer = _udpClient.Send(data, data.Length, _ip, _port)
            If (sendBytes = data.Length) Then
                returnValue = True
            End If
        End If
        Return returnValue
    End Function

End Class
