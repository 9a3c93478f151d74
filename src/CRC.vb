' Gets a two-byte CRC for a hex string by running crc.exe from the application's startup folder
' and parsing its console output. crcValue reads all of standard output, waits for exit, then uses
' hexStringToByte and hexToInt to turn the printed digits into bytes.
Imports System.Diagnostics
Imports System.Windows.Forms

Module CRC

    Public Function crcValue(ByVal input As String) As Byte()
        Dim returnValue As Byte() = New Byte(1) {}
        Dim p As New Process()
        ' Redirect the output stream of the child process.
        p.StartInfo.FileName = Application.StartupPath + "\crc.exe"
        ' The fixed token 1768 goes before the input hex string on the command line.
        p.StartInfo.Arguments = "1768 " + input
        p.StartInfo.UseShellExecute = False
        p.StartInfo.RedirectStandardOutput = True
        p.StartInfo.CreateNoWindow = True
        p.Start()
        ' Read the output stream first and then wait.
        Dim output As String = Trim(p.StandardOutput.ReadToEnd().Replace(vbCrLf, ""))
        p.WaitForExit()
        p.Dispose()
        ' Only 0x plus exactly four hex digits is accepted: 0x1A2F gives bytes 0x1A and 0x2F, and
        ' anything else raises FormatException.
        If output.Contains("0x") And output.Length = 6 Then
            returnValue(0) = hexStringToByte(output.Substring(2, 2))
            returnValue(1) = hexStringToByte(output.Substring(4, 2))
            Return returnValue
        Else
            Throw New FormatException("Invalid reuturn value of CRC calculation.")
        End If
    End Function

    Public Function hexStringToByte(ByVal input As String) As Byte
        ' High digit times 16 plus low digit, so "1A" gives 1*16+10 = 26; input needs at least two
        ' characters.
        Return hexToInt(input(0)) * 16 + hexToInt(input(1))
    End Function

    Public Function hexToInt(ByVal input As Char) As Byte
        Select Case input
            Case "0"c
                Return 0
            Case "1"c
                Return 1
            Case "2"c
                Return 2
            Case "3"c
                Return 3
            Case "4"c
                Return 4
            Case "5"c
                Return 5
            Case "6"c
                Return 6
            Case "7"c
                Return 7
            Case "8"c
                Return 8
            Case "9"c
                Return 9
            Case "A"c, "a"c
                Return 10
            Case "B"c, "b"c
                Return 11
            Case "C"c, "c"c
                Return 12
            Case "D"c, "d"c
                Return 13
            Case "E"c, "e"c
                Return 14
            Case "F"c, "f"c
                Return 15
            ' A character that is not a hex digit yields 0 rather than an error.
            Case Else
                Return 0
        End Select
    End Function

End Module
