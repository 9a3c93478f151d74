Imports System.IO
Imports System.Reflection

''' <summary>settings.ini through INIhandler, and the settings window that loads, saves and tests it.</summary>
Public Class SettingsTests

    <Fact>
    Public Sub ValuesWrittenAreReadBack()
        Dim iniPath As String = Folder & "\written.ini"
        File.Delete(Path.Combine(Folder, "written.ini"))
        ' receiverPort1 is written twice; the second write replaces the first.
        INI_WriteValueToFile("UECP", "receiverPort1", "4001", iniPath)
        INI_WriteValueToFile("UECP", "radioText1", "%0 - %1", iniPath)
        INI_WriteValueToFile("TPTA", "startupTP", "True", iniPath)
        INI_WriteValueToFile("UECP", "receiverPort1", "4002", iniPath)

        Assert.Equal("4002", INI_ReadValueFromFile("UECP", "receiverPort1", "0", iniPath))
        ' Section and key are found regardless of case.
        Assert.Equal("%0 - %1", INI_ReadValueFromFile("uecp", "RADIOTEXT1", "", iniPath))
        Assert.Equal("True", INI_ReadValueFromFile("TPTA", "startupTP", "false", iniPath))
        ' Three keys give three lines with "=": the rewrite replaced the line instead of adding
        ' one.
        Assert.Equal(3, File.ReadAllLines(Path.Combine(Folder, "written.ini")).Count(Function(line) line.Contains("=")))
    End Sub

    <Fact>
    Public Sub AMissingKeyGivesTheDefaultAndAnError()
        ' A fresh settings.ini from the shipped file, with no keys given.
        WriteSettings()
        Dim iniPath As String = Folder & "\settings.ini"

        ' A missing key returns the default and leaves a nonzero Err.LastDllError, as a missing
        ' section does.
        Assert.Equal("fallback", INI_ReadValueFromFile2("UECP", "noSuchKey", "fallback", iniPath))
        Assert.NotEqual(0, Err.LastDllError)
        Assert.Equal("x", INI_ReadValueFromFile2("NoSuchSection", "receiverIP1", "x", iniPath))
        Assert.NotEqual(0, Err.LastDllError)
        ' listenerPort comes from the shipped file, and a found key leaves Err.LastDllError at 0.
        Assert.Equal("3330", INI_ReadValueFromFile2("TPTA", "listenerPort", "1", iniPath))
        Assert.Equal(0, Err.LastDllError)
    End Sub

    <Fact>
    Public Sub TheSettingsWindowLoadsAndSavesSettingsIni()
        ' TAlistener with TCPserver selects the TCP server button, and inputType 1 selects HTTP.
        WriteSettings("udp1Active", "True", "receiverIP1", "127.0.0.1", "receiverPort1", "4001", "radioText1", "%1 by %0",
                      "TAlistener", "True", "TCPserver", "True", "splitting", "Dash with spaces ( - )", "inputType", "1")
        Using form As New frmSettings()
            form.Show()
            Assert.True(form.chkUDP1.Checked)
            Assert.Equal("127.0.0.1", form.txtIP1.Text)
            Assert.Equal(4001D, form.numPort1.Value)
            Assert.Equal("%1 by %0", form.txtRT1.Text)
            Assert.True(form.rdTCPserver.Checked)
            Assert.Equal("Dash with spaces ( - )", form.cmbSplitting.SelectedItem)
            Assert.True(form.rdHttp.Checked)

            form.txtRT1.Text = "Edited %0"
            form.cmbSplitting.SelectedItem = "Custom"
            form.txtCustom.Text = " | "
            ' saveINI is private and is called by reflection; it returns True once the file is
            ' written.
            Assert.True(GetType(frmSettings).GetMethod("saveINI", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(form, Nothing))
        End Using
        Dim iniPath As String = Folder & "\settings.ini"
        Assert.Equal("Edited %0", INI_ReadValueFromFile("UECP", "radioText1", "", iniPath))
        ' The custom splitting " | " is stored as "|", without its spaces.
        Assert.Equal("|", INI_ReadValueFromFile("INPUT", "splitting", "", iniPath))
        ' Untouched fields are saved back with their loaded values.
        Assert.Equal("4001", INI_ReadValueFromFile("UECP", "receiverPort1", "", iniPath))
    End Sub

    <Fact>
    Public Sub SourceTestShowsTheSegmentsAndEncodingTestTheFirstOne()
        Dim inputFile As String = Path.Combine(Folder, "source.txt")
        ' Three segments, split on " - ".
        File.WriteAllText(inputFile, "Artist - Title - Album")
        WriteSettings("inputTXTfile", inputFile, "splitting", "Dash with spaces ( - )")
        Using form As New frmSettings()
            form.Show()
            ' The source test reads the input and opens the default frmReadTest, filling its
            ' status line and list.
            form.btnSourceTest.PerformClick()
            Dim result As frmReadTest = Global.UECPEncoder.My.MyProject.Forms.frmReadTest
            ' The status has the form "OK! Time: 3ms".
            Assert.StartsWith("OK! Time: ", result.lblStatus.Text)
            Assert.EndsWith("ms", result.lblStatus.Text)
            Assert.Equal({"Artist", "Title", "Album"}, result.lstItems.Items.Cast(Of String)())

            ' The encoding test shows the first segment once for each encoding, one line each,
            ' such as "utf-8: Artist".
            form.btnEncodings.PerformClick()
            Assert.Contains("utf-8: Artist" & vbCrLf, Global.UECPEncoder.My.MyProject.Forms.frmEncodings.txtBox.Text)
            result.Close()
            Global.UECPEncoder.My.MyProject.Forms.frmEncodings.Close()
        End Using

        ' A listener port of 0 stops the load before a splitting is chosen: the encoding test then
        ' asks for one instead of failing. The timer answers the message box as a user does.
        WriteSettings("listenerPort", "0")
        Using form As New frmSettings(), closer As New Timer With {.Interval = 100}
            form.Show()
            ' Index -1 shows no splitting was chosen.
            Assert.Equal(-1, form.cmbSplitting.SelectedIndex)
            AddHandler closer.Tick, Sub()
                                        ' Each modal form open, the message box here, is closed
                                        ' every 100 ms, so the click returns.
                                        For Each box As Form In Application.OpenForms.Cast(Of Form)().Where(Function(f) f.Modal).ToList()
                                            box.Close()
                                        Next
                                    End Sub
            closer.Start()
            form.btnEncodings.PerformClick()
            ' Without a splitting the encoding test stops at the message box, so frmEncodings
            ' never opens.
            Assert.False(Global.UECPEncoder.My.MyProject.Forms.frmEncodings.Visible)
        End Using
    End Sub

End Class
