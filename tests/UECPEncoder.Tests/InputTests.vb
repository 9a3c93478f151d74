Imports System.IO

''' <summary>Reading and splitting the input, folding special characters and the RDS character table.</summary>
Public Class InputTests

    <Fact>
    Public Sub FileReaderSplitsWithTheChosenSplitting()
        Dim inputFile As String = Path.Combine(Folder, "split.txt")
        File.WriteAllText(inputFile, "Artist - Title")

        ' The named splitting resolves to " - ", giving two segments.
        Assert.Equal({"Artist", "Title"}, New FileReader(inputFile, "utf-8", Splitter.getSplitter("Dash with spaces ( - )")).readSplitted())
        ' A custom splitting is its own text.
        Assert.Equal({"Artist", "itle"}, New FileReader(inputFile, "utf-8", Splitter.getSplitter(" - T")).readSplitted())
        ' With no splitting the whole line is one segment.
        Assert.Equal({"Artist - Title"}, New FileReader(inputFile, "utf-8", Splitter.getSplitter("None")).readSplitted())
    End Sub

    <Fact>
    Public Sub AMissingFileIsAnError()
        Assert.Throws(Of FileNotFoundException)(Function() New FileReader(Path.Combine(Folder, "none.txt"), "utf-8", "None").readSplitted())
    End Sub

    <Fact>
    Public Sub PlaceholdersAreFilledByTheirWholeNumberAndUnfilledOnesSendTheDefaultText()
        Using rx = NewReceiver()
            ' "%1 by %0" needs two segments; with only "Artist", %1 stays unfilled and the default
            ' text is returned and sent.
            Dim sender As New UECPsender("UDP 1", "%1 by %0", "Default text", 0, 0, True, False, 1, 1, "127.0.0.1", PortOf(rx), 0, False, Nothing)

            Assert.Equal("Default text", sender.sendRT({"Artist"}))
            Assert.Equal(Ascii("Default text"), TextBytes(NextFrame(rx)))
            ' %1 does not take the start of %10.
            Dim tenth As New UECPsender("UDP 1", "%10 / %1", "Default text", 0, 0, True, False, 1, 1, "127.0.0.1", PortOf(rx), 0, False, Nothing)
            ' Segments are counted from zero: with "a" to "k", %10 is "k" and %1 is "b".
            Assert.Equal("k / b", tenth.sendRT("abcdefghijk".Select(Function(c) c.ToString()).ToArray()))
            ' Two segments fill %1 but leave %10 unfilled, so the default text goes out.
            Assert.Equal("Default text", tenth.sendRT({"a", "b"}))
        End Using
    End Sub

    <Fact>
    Public Sub StrToRdsFoldsSpecialCharactersAndCutsTo62()
        Dim sender As New UECPsender("UDP 1", "", "", 0, 0, False, False, 1, 1, "127.0.0.1", 0, 0, True, Nothing)

        ' Umlauts and ß fold to two letters (ü to ue, Ä to Ae, ß to ss), accents are dropped and €
        ' becomes E.
        Assert.Equal("Muessige Aerger-Cafe a la creme, Oel, ss, E", sender.strToRds("Müßige Ärger-Café à la crème, Öl, ß, €"))
        ' The cut comes after folding: 60 + 2 letters grow to 64.
        Assert.Equal(New String("x"c, 59) & "...", sender.strToRds(New String("x"c, 60) & "ää"))
        ' Exactly 62 characters pass whole.
        Assert.Equal(New String("x"c, 62), sender.strToRds(New String("x"c, 62)))
    End Sub

    <Fact>
    Public Sub CharsetMapsTheCharactersThatDifferFromTheirCodePoint()
        ' A keeps its code point; ¤ and $ swap places, ¤ going to 24h and $ to ABh.
        Assert.Equal(&H41, Charset.CharToByte("A"c))
        Assert.Equal(&H24, Charset.CharToByte("¤"c))
        Assert.Equal(&HAB, Charset.CharToByte("$"c))
        ' Characters outside the table become a space.
        Assert.Equal(&H20, Charset.CharToByte("☃"c))
    End Sub

End Class
