' Stand-in for the outside crc.exe helper that src/CRC.vb runs: "crc.exe 1768 <hex text>"
' prints the UECP frame checksum of the bytes, CRC-16 with polynomial 1021h, start value FFFFh,
' no bit reflection and the result inverted, as "0x" and four upper-case hex digits and CR LF.
Module Crc

    Function Main(ByVal args As String()) As Integer
        If args.Length <> 2 OrElse args(0) <> "1768" Then
            Console.Error.WriteLine("Usage: crc 1768 <hex text of the bytes>")
            Return 1
        End If
        Dim hexText As String = args(1)
        Dim crc As Integer = &HFFFF
        For i As Integer = 0 To hexText.Length - 2 Step 2
            crc = crc Xor (Convert.ToInt32(hexText.Substring(i, 2), 16) << 8)
            For bit As Integer = 1 To 8
                If (crc And &H8000) <> 0 Then
                    crc = ((crc << 1) Xor &H1021) And &HFFFF
                Else
                    crc = (crc << 1) And &HFFFF
                End If
            Next
        Next
        Console.Write("0x" & ((Not crc) And &HFFFF).ToString("X4") & vbCrLf)
        Return 0
    End Function

End Module
