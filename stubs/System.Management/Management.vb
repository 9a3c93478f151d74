' Stand-in for the framework's System.Management (WMI) off Windows, where Mono's own throws
' NotImplementedException. It holds only what the program asks: the instances of
' Win32_NetworkAdapterConfiguration, read from this machine's own network adapters.
Imports System.Collections.Generic
Imports System.Linq
Imports System.Net.NetworkInformation

Public Class ManagementClass

    Public Sub New(ByVal path As String)
        If path <> "Win32_NetworkAdapterConfiguration" Then
            Throw New ArgumentException("Only Win32_NetworkAdapterConfiguration is served here.", "path")
        End If
    End Sub

    ''' <summary>
    ''' One instance per adapter; the loopback adapter is left out, as WMI leaves it out.
    ''' </summary>
    Public Function GetInstances() As ManagementObjectCollection
        Dim objects As New List(Of ManagementObject)
        For Each adapter As NetworkInterface In NetworkInterface.GetAllNetworkInterfaces()
            If adapter.NetworkInterfaceType <> NetworkInterfaceType.Loopback Then
                objects.Add(New ManagementObject(adapter))
            End If
        Next
        Return New ManagementObjectCollection(objects)
    End Function

    Public Sub Dispose()
    End Sub

End Class

Public Class ManagementObjectCollection
    Implements IEnumerable(Of ManagementObject)

    Private ReadOnly _objects As List(Of ManagementObject)

    Friend Sub New(ByVal objects As List(Of ManagementObject))
        _objects = objects
    End Sub

    Public Function GetEnumerator() As IEnumerator(Of ManagementObject) Implements IEnumerable(Of ManagementObject).GetEnumerator
        Return _objects.GetEnumerator()
    End Function

    Private Function GetObjectEnumerator() As IEnumerator Implements IEnumerable.GetEnumerator
        Return GetEnumerator()
    End Function

End Class

Public Class ManagementObject

    Private ReadOnly _adapter As NetworkInterface

    Friend Sub New(ByVal adapter As NetworkInterface)
        _adapter = adapter
    End Sub

    ''' <summary>
    ''' IPEnabled: the adapter is up and has an IP address. Caption: its description. MacAddress:
    ''' six upper-case hex pairs joined by colons.
    ''' </summary>
    Default Public ReadOnly Property Item(ByVal propertyName As String) As Object
        Get
            Select Case propertyName
                Case "IPEnabled"
                    Return _adapter.OperationalStatus = OperationalStatus.Up AndAlso _adapter.GetIPProperties().UnicastAddresses.Count > 0
                Case "Caption"
                    Return _adapter.Description
                Case "MacAddress"
                    Return String.Join(":", _adapter.GetPhysicalAddress().GetAddressBytes().Select(Function(b) b.ToString("X2")))
                Case Else
                    Throw New ArgumentException("Not a property of Win32_NetworkAdapterConfiguration here: " & propertyName, "propertyName")
            End Select
        End Get
    End Property

End Class
