Imports System.Net.NetworkInformation
Imports System.Management
Class SecurityManager
    ''' <summary>
    ''' Returns the serial of the last IP-enabled adapter whose Caption equals networkadapter. With
    ''' no match, MyMac stays empty and the serial is 0.
    ''' </summary>
    Public Function GetSerial(ByVal networkadapter As String) As Long
        Dim Config As ManagementClass = New ManagementClass("Win32_NetworkAdapterConfiguration")
        Dim MyMac As String = ""

        For Each ManagemetObject As ManagementObject In Config.GetInstances
            If ManagemetObject.Item("IPEnabled") And _
                ManagemetObject.Item("Caption") = networkadapter Then
                MyMac = ManagemetObject.Item("MacAddress").ToString()
            End If
        Next
        Config.Dispose()

        Return macToSerial(MyMac)
    End Function

    Public Function GetSerials() As Long()
        Dim Config As ManagementClass = New ManagementClass("Win32_NetworkAdapterConfiguration")
        Dim MyMac As String = ""
        Dim macs As ManagementObjectCollection = Config.GetInstances
        ' Starts empty and grows by one slot per IP-enabled adapter through ReDim Preserve, so
        ' adapters without IP add no entry.
        Dim serials As Long() = {}
        Dim i As Integer = 0

        For Each ManagemetObject As ManagementObject In macs
            If ManagemetObject.Item("IPEnabled") Then
                ReDim Preserve serials(i)
                serials(i) = macToSerial(ManagemetObject.Item("MacAddress").ToString())
                i += 1
            End If
        Next
        Config.Dispose()

        Return serials
    End Function

    ''' <summary>
    ''' Each character doubles the running total and adds twice its hex value times its position.
    ''' For "1A", '1' gives 0+0+1*2 = 2, then 'A' gives 2+2+10*4 = 44. Separators such as ':' add
    ''' nothing but still advance the position, and letters past F are ignored.
    ''' </summary>
    Public Function macToSerial(ByVal mac As String) As Long
        Dim num As Long = 0
        Dim factor As Integer = 1

        For Each car As Char In mac
            If Char.IsDigit(car) Then
                num += num + Integer.Parse(car) * (factor * 2)
            ElseIf Char.IsLetter(car) Then
                Select Case car.ToString.ToUpper
                    Case "A"
                        num += num + 10 * (factor * 2)
                    Case "B"
                        num += num + 11 * (factor * 2)
                    Case "C"
                        num += num + 12 * (factor * 2)
                    Case "D"
                        num += num + 13 * (factor * 2)
                    Case "E"
                        num += num + 14 * (factor * 2)
                    Case "F"
                        num += num + 15 * (factor * 2)
                End Select
            End If

            factor += 1
        Next

        Return num
    End Function

    Public Function CheckKey(ByVal key As Long) As Boolean
        Dim serials As Long() = GetSerials()

        ' With no IP-enabled adapter, the user is told and the application is asked to exit, and
        ' True is returned.
        If serials.Length = 0 Then
            MsgBox("Keine aktiven Netzwerkadapter gefunden!", MsgBoxStyle.Critical)
            Application.Exit()
            Return True
        End If

        Dim res As Boolean = False

        For Each serial As Long In serials
            ' A zero serial converts to False and is skipped.
            If serial Then
                ' The divisions are floating point, so the sum is a Double that is rounded to Long
                ' on assignment. Serial 6 gives 36 + 13.17 + 131 = 180.17, stored as 180.
                Dim theKey As Long = serial * serial + 79 / serial + 131 * (serial / 6)
                ' A match on any one adapter is enough: the loop carries on, but res never goes
                ' back to False.
                If theKey = key Then
                    res = True
                End If
            End If
        Next

        Return res
    End Function
End Class
