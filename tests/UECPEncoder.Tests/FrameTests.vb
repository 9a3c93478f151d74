Imports System.Reflection

''' <summary>The UECP frames: layout, checksum through crc.exe, and byte stuffing.</summary>
Public Class FrameTests

    <Fact>
    Public Sub TpTaFrameForSite2Encoder1()
        GetType(frmMain).Assembly.GetType("UECPEncoder.UECP").GetField("_seqCounter", BindingFlags.NonPublic Or BindingFlags.Static).SetValue(Nothing, 0)

        ' Resetting the private counter to 0 makes the sequence byte (index 3) a fixed 1. Bytes 1
        ' and 2 are site 2 and encoder 1, byte 5 the MEC and byte 8 the flags; the two bytes
        ' before FFh are the checksum.
        Assert.Equal({&HFE, 2, 1, 1, 4, 3, 0, 0, 2, &H8E, &H3E, &HFF}.Select(Function(b) CByte(b)), UECP.encodeTPTA(2, 1, 0, 0, True, False))
    End Sub

    <Fact>
    Public Sub RtFrameIsByteStuffedOutsideStaAndStp()
        ' The two special letters map into the RDS table at FEh and FDh, the values that must be
        ' stuffed.
        Dim frame As Byte() = UECP.encodeRT(0, 0, 0, 0, UECP.stringToByteArray("ŧźA"))

        Assert.Equal(&HFE, frame.First())
        Assert.Equal(&HFF, frame.Last())
        Dim inner As Byte() = frame.Skip(1).Take(frame.Length - 2).ToArray()
        Assert.DoesNotContain(CByte(&HFE), inner)
        Assert.DoesNotContain(CByte(&HFF), inner)
        Dim unstuffed As New List(Of Byte)
        ' Reverses the stuffing: FDh and the byte after it stand for FDh plus that byte, so FD 01
        ' is FEh, FD 00 is FDh.
        For i As Integer = 0 To inner.Length - 1
            If inner(i) = &HFD Then
                i += 1
                unstuffed.Add(&HFD + inner(i))
            Else
                unstuffed.Add(inner(i))
            End If
        Next
        ' Unstuffed index 9 is the first text byte, after the header and the leading zero byte.
        Assert.Equal({CByte(&HFE), CByte(&HFD), CByte(&H41)}, unstuffed.Skip(9).Take(3))
        ' The checksum covers the unstuffed bytes from the address to the end of the text, so it
        ' is taken before stuffing.
        Assert.Equal(crcValue(BytesToString(unstuffed.Take(unstuffed.Count - 2).ToArray(), "")), unstuffed.Skip(unstuffed.Count - 2))
    End Sub

End Class
