' Builds binary UECP frames for radio text and TP/TA flags. Each encoder lays out STA, site and
' encoder address, a sequence number, a length byte, an element code from MEC, DSN, PSN and the
' data. It then takes a CRC from crcValue, appends STP and escapes reserved bytes with
' byteStuffing. The sequence counter is module-level, so every caller shares one numbering.
Imports System.Text

Module UECP

    Dim STA As Byte = 254
    Dim STP As Byte = 255
    Private _seqCounter As Integer = 0

    ''' <summary>
    ''' Counts 1 to 255 and wraps to 1, never 0: after 255, 256 Mod 256 is 0, which becomes 1.
    ''' </summary>
    Private Function getNextSeqCounter() As Byte
        _seqCounter += 1
        _seqCounter = _seqCounter Mod 256
        If _seqCounter = 0 Then
            _seqCounter = 1
        End If

        Return Convert.ToByte(_seqCounter)
    End Function

    ''' <summary>
    ''' One byte per character via Charset.CharToByte, so the array length equals the string length.
    ''' </summary>
    Public Function stringToByteArray(ByVal input As String) As Byte()
        Dim returnValue As Byte() = New Byte(input.Length - 1) {}
        For i As Integer = 0 To input.Length - 1
            returnValue(i) = Charset.CharToByte(input.Chars(i))
        Next
        Return returnValue
    End Function

    ''' <summary>
    ''' Copies the half-open range, so (arr, 1, 5) returns arr(1) through arr(4).
    ''' </summary>
    Private Function subArray(ByVal arr As Byte(), ByVal startIndex As Integer, ByVal endIndex As Integer) As Byte()
        Dim returnValue As Byte() = New Byte(endIndex - startIndex - 1) {}
        Dim index As Integer = 0
        For i As Integer = startIndex To endIndex - 1
            returnValue(index) = arr(i)
            index += 1
        Next
        Return returnValue
    End Function

    ''' <summary>
    ''' Keeps the first and last byte and writes each interior FE, FF or FD as FD 01, FD 02 or FD
    ''' 00. The first loop sizes the result from the last index plus one per escape, so 12 bytes
    ''' with one interior FE become 13.
    ''' </summary>
    Private Function byteStuffing(ByVal input As Byte()) As Byte()
        Dim newLength As Integer = input.Length - 1
        For i As Integer = 1 To input.Length - 2
            If input(i) = STA Then
                newLength += 1
            End If
            If input(i) = STP Then
                newLength += 1
            End If
            If input(i) = &HFD Then   ' FDh
                newLength += 1
            End If
        Next
        Dim returnValue As Byte() = New Byte(newLength) {}
        returnValue(0) = input(0)

        Dim insertCount As Integer = 1
        For i As Integer = 1 To input.Length - 2
            If (input(i) = STA) Then
                returnValue(insertCount) = &HFD   '253 or FDh
                returnValue(insertCount + 1) = 1
                insertCount += 2
            ElseIf (input(i) = STP) Then
                returnValue(insertCount) = &HFD  ' 253 or FDh
                returnValue(insertCount + 1) = 2
                insertCount += 2
            ElseIf (input(i) = &HFD) Then
                returnValue(insertCount) = &HFD   '253 or FDh
                returnValue(insertCount + 1) = 0
                insertCount += 2
            Else
                returnValue(insertCount) = input(i)
                insertCount += 1
            End If
        Next
        returnValue(returnValue.Length - 1) = input(input.Length - 1)
        Return returnValue
    End Function

    ''' <summary>
    ''' Each byte becomes two uppercase hex digits plus delimiter, and the final delimiter is
    ''' removed: {&amp;H0A, &amp;HFF} with " " gives "0A FF".
    ''' </summary>
    Public Function BytesToString(ByVal bytes_Input As Byte(), ByVal delimiter As String) As String
        Dim sb As New System.Text.StringBuilder(bytes_Input.Length * 2)
        Dim singleByte As Byte
        Dim hexString As String
        For Each singleByte In bytes_Input
            hexString = Hex(singleByte)
            If hexString.Length > 1 Then
                sb.Append(Hex(singleByte))
            Else
                sb.Append("0").Append(Hex(singleByte))
            End If
            sb.Append(delimiter)
        Next
        sb.Remove(sb.Length - delimiter.Length, delimiter.Length)
        Return sb.ToString
    End Function

    Public Function encodeRT(ByVal siteAddress As Byte, ByVal encoderAddress As Byte, ByVal DSN As Byte, ByVal PSN As Byte, ByVal message As Byte()) As Byte()
        'add length byte
        Dim tempM As Byte() = New Byte(message.Length) {}
        ' The text moves one place right and slot 0 stays zero, so the data field begins with a
        ' zero byte.
        Array.Copy(message, 0, tempM, 1, message.Length)
        message = tempM

        ' Nine header bytes, then data, CRC and STP. For "HI", data is 3 bytes and payload_length
        ' is 15, byte 4 is 7 and byte 8 is 3. The CRC sits at 12 and 13 and STP at 14.
        Dim payload_length As Integer = 9 + message.Length + 3
        Dim returnValue As Byte() = New Byte(payload_length - 1) {}
        returnValue(0) = STA
        returnValue(1) = siteAddress
        returnValue(2) = encoderAddress
        returnValue(3) = getNextSeqCounter()
        ' Convert.ToByte throws OverflowException above 255, so text longer than 250 bytes cannot
        ' be encoded.
        returnValue(4) = Convert.ToByte(payload_length - 8)
        returnValue(5) = MEC.RT
        returnValue(6) = DSN
        returnValue(7) = PSN
        returnValue(8) = Convert.ToByte(message.Length)
        For i As Integer = 1 To message.Length
            returnValue(8 + i) = message(i - 1)
        Next
        ' The CRC covers bytes 1 to payload_length-4, from the site address up to the last data
        ' byte, as one hex string.
        Dim crc As Byte() = crcValue(BytesToString(subArray(returnValue, 1, payload_length - 3), ""))

        'crc are 2 bytes
        returnValue(payload_length - 3) = crc(0)
        returnValue(payload_length - 2) = crc(1)
        returnValue(payload_length - 1) = STP
        ' Stuffing runs after the CRC is placed, so CRC bytes are escaped too and the frame can
        ' outgrow payload_length.
        Return byteStuffing(returnValue)
    End Function

    Public Function encodeTPTA(ByVal siteAddress As Byte, ByVal encoderAddress As Byte, ByVal DSN As Byte, ByVal PSN As Byte, ByVal TP As Boolean, ByVal TA As Boolean) As Byte()
        ' The frame is a fixed 12 bytes: byte 4 is 4, the CRC over bytes 1 to 8 sits at 9 and 10,
        ' and STP is at 11.
        Dim payload_length As Integer = 12
        Dim returnValue As Byte() = New Byte(payload_length - 1) {}
        returnValue(0) = STA
        returnValue(1) = siteAddress
        returnValue(2) = encoderAddress
        returnValue(3) = getNextSeqCounter()
        returnValue(4) = Convert.ToByte(payload_length - 8)
        returnValue(5) = MEC.TA
        returnValue(6) = DSN
        returnValue(7) = PSN
        ' TP sets bit 1 and TA bit 0, so TP True with TA False gives 2.
        If (Not TP) And (Not TA) Then
            returnValue(8) = 0
        ElseIf (Not TP) And TA Then
            returnValue(8) = 1
        ElseIf TP And (Not TA) Then
            returnValue(8) = 2
        Else
            returnValue(8) = 3
        End If
        Dim crc As Byte() = crcValue(BytesToString(subArray(returnValue, 1, payload_length - 3), ""))
        'crc are 2 bytes
        returnValue(payload_length - 3) = crc(0)
        returnValue(payload_length - 2) = crc(1)
        returnValue(payload_length - 1) = STP
        Return byteStuffing(returnValue)
    End Function

End Module
