' Lets the user edit the program's settings in settings.ini, which sits in the application's
' startup folder, and test the configured text source. On load, loadINI reads each key of the
' UECP, TPTA and INPUT sections into the form's controls and fills the encoding list from the
' encodings the system reports. On save, saveINI writes the same keys back, and the main form is
' then told to reload them. The local-file and HTTP radio buttons switch which of the path and URL
' controls are enabled, and that choice also decides which reader the two test buttons build. The
' source test reads the source once with the chosen encoding and separator, while the encoding
' test reads it under every available encoding so the first piece of each can be compared.
Imports System.IO
Imports System.Management
Imports System.Text

Public Class frmSettings


    ''' <summary>
    ''' The main form reloads the settings after both success and failure, so it picks up whatever
    ''' keys were written before any error stopped saveINI.
    ''' </summary>
    Private Sub btnSave_Click(sender As System.Object, e As System.EventArgs) Handles btnSave.Click
        If saveINI() Then
            MsgBox("Saved!", MsgBoxStyle.Information)

        Else
            MsgBox("Error on saving!", MsgBoxStyle.Critical)
        End If
        frmMain.loadINI()
    End Sub

    ''' <summary>
    ''' Switching radios raises CheckedChanged on both buttons, so each handler acts only for the
    ''' button that became checked and leaves the other case to its partner.
    ''' </summary>
    Private Sub rdLocalfile_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles rdLocalfile.CheckedChanged
        If rdLocalfile.Checked Then
            lblLocalPath.Enabled = True
            txtLocalPath.Enabled = True
            btnOpenFile.Enabled = True
            lblUrl.Enabled = False
            txtUrl.Enabled = False


        End If
    End Sub

    Private Sub rdHttp_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles rdHttp.CheckedChanged
        If rdHttp.Checked Then
            lblLocalPath.Enabled = False
            txtLocalPath.Enabled = False
            btnOpenFile.Enabled = False
            lblUrl.Enabled = True
            txtUrl.Enabled = True
 
        End If
    End Sub

    ''' <summary>
    ''' The settings are read here once, when the form opens, so the encoding list is filled only
    ''' once.
    ''' </summary>
    Private Sub frmSettings_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        lblCopyright.Text = "© Jonathan Samplewright - info@samplewright-dev.example   Version: " & My.Application.Info.Version.ToString
        loadINI()
    End Sub

    ''' <summary>
    ''' A single dialog is kept for the form's lifetime. loadINI points it at the startup folder, so
    ''' the first browse starts there.
    ''' </summary>
    Dim fd As New OpenFileDialog()

    ''' <summary>
    ''' Every setting is read from the same file path that saveINI writes to, so the key names on
    ''' both sides must match exactly. A string such as "true" or "false" is converted implicitly
    ''' when assigned to a Checked property. CInt and CByte throw on text that is not a number.
    ''' </summary>
    Private Sub loadINI()
        fd.InitialDirectory = Application.StartupPath

        Dim cFileName As String = Application.StartupPath & "\settings.ini"

        chkUDP1.Checked = INI_ReadValueFromFile("UECP", "udp1Active", "false", cFileName)
        txtIP1.Text = INI_ReadValueFromFile("UECP", "receiverIP1", "", cFileName)
        ' NumericUpDown.Value throws ArgumentOutOfRangeException if the stored number lies outside
        ' the control's Minimum and Maximum, so hand-edited values must stay within the ranges set
        ' in the designer.
        numPort1.Value = CInt(INI_ReadValueFromFile("UECP", "receiverPort1", "0", cFileName))
        numTPTAport1.Value = CInt(INI_ReadValueFromFile("UECP", "receiverTPTAport1", "0", cFileName))
        txtRT1.Text = INI_ReadValueFromFile("UECP", "radioText1", "", cFileName)
        txtDT1.Text = INI_ReadValueFromFile("UECP", "defaultText1", "", cFileName)
        chkRemoveSpecialChars1.Checked = INI_ReadValueFromFile("UECP", "removeSpecialChars1", "false", cFileName)

        chkUDP2.Checked = INI_ReadValueFromFile("UECP", "udp2Active", "false", cFileName)
        txtIP2.Text = INI_ReadValueFromFile("UECP", "receiverIP2", "", cFileName)
        numPort2.Value = CInt(INI_ReadValueFromFile("UECP", "receiverPort2", "0", cFileName))
        numTPTAport2.Value = CInt(INI_ReadValueFromFile("UECP", "receiverTPTAport2", "0", cFileName))
        txtRT2.Text = INI_ReadValueFromFile("UECP", "radioText2", "", cFileName)
        txtDT2.Text = INI_ReadValueFromFile("UECP", "defaultText2", "", cFileName)
        chkRemoveSpecialChars2.Checked = INI_ReadValueFromFile("UECP", "removeSpecialChars2", "false", cFileName)

        chkUDP3.Checked = INI_ReadValueFromFile("UECP", "udp3Active", "false", cFileName)
        txtIP3.Text = INI_ReadValueFromFile("UECP", "receiverIP3", "", cFileName)
        numPort3.Value = CInt(INI_ReadValueFromFile("UECP", "receiverPort3", "0", cFileName))
        numTPTAport3.Value = CInt(INI_ReadValueFromFile("UECP", "receiverTPTAport3", "0", cFileName))
        txtRT3.Text = INI_ReadValueFromFile("UECP", "radioText3", "", cFileName)
        txtDT3.Text = INI_ReadValueFromFile("UECP", "defaultText3", "", cFileName)
        chkRemoveSpecialChars3.Checked = INI_ReadValueFromFile("UECP", "removeSpecialChars3", "false", cFileName)

        ' CByte limits the addresses to 0 to 255. A stored value of 300 throws an
        ' OverflowException before it reaches the control.
        numEncoder.Value = CByte(INI_ReadValueFromFile("UECP", "encoderAddress", "0", cFileName))
        numSite.Value = CByte(INI_ReadValueFromFile("UECP", "siteAddress", "0", cFileName))
        chkResend.Checked = INI_ReadValueFromFile("UECP", "periodicResend", "false", cFileName)
        numRTtimeout.Value = CInt(INI_ReadValueFromFile("UECP", "RTtimeout", "1", cFileName))
        numTPTAtimeout.Value = CInt(INI_ReadValueFromFile("UECP", "TAtimeout", "1", cFileName))
        chkUECPlog.Checked = INI_ReadValueFromFile("UECP", "logActive", "0", cFileName)

        chkTP.Checked = INI_ReadValueFromFile("TPTA", "startupTP", "false", cFileName)
        chkTAlistener.Checked = INI_ReadValueFromFile("TPTA", "TAlistener", "false", cFileName)
        numRecPort.Value = CInt(INI_ReadValueFromFile("TPTA", "listenerPort", 3330, cFileName))
        txtTAon.Text = INI_ReadValueFromFile("TPTA", "TAonMessage", "", cFileName)
        txtTAoff.Text = INI_ReadValueFromFile("TPTA", "TAoffMessage", "", cFileName)
        rdTCPserver.Checked = INI_ReadValueFromFile("TPTA", "TCPserver", "false", cFileName)
        rdUDPlistener.Checked = INI_ReadValueFromFile("TPTA", "UDPlistener", "false", cFileName)

        ' The combo box holds the HeaderName of each encoding, which is the same text saveINI
        ' stores and the test buttons pass to the readers.
        Dim encs As EncodingInfo() = Encoding.GetEncodings()

        For i As Integer = 0 To encs.Length - 1
            cmbEncoding.Items.Add(encs(i).GetEncoding().HeaderName)
        Next

        ' If the stored name is not in the list, FindStringExact returns -1 and nothing is
        ' selected. saveINI then fails when it calls SelectedItem.ToString until the user picks an
        ' encoding.
        cmbEncoding.SelectedIndex = cmbEncoding.FindStringExact(INI_ReadValueFromFile("INPUT", "encoding", "utf-8", cFileName))

        Dim readSplit As String = INI_ReadValueFromFile("INPUT", "splitting", "None", cFileName)
        ' The splitting key holds either one of the combo's item names or the user's own separator
        ' text. For example, a stored ";" matches no item, so Custom is selected and ";" goes into
        ' txtCustom.
        If cmbSplitting.FindStringExact(readSplit) = -1 Then
            cmbSplitting.SelectedIndex = cmbSplitting.FindStringExact("Custom") 'select custom if it's nothing else
            txtCustom.Text = readSplit
            groupCustom.Enabled = True
        Else
            cmbSplitting.SelectedIndex = cmbSplitting.FindStringExact(INI_ReadValueFromFile("INPUT", "splitting", "None", cFileName))
            groupCustom.Enabled = False
        End If

        ' A stored 0 selects the local file and 1 selects HTTP; any other value leaves both radios
        ' as the designer set them. Checking a radio runs its CheckedChanged handler, which
        ' enables the matching controls.
        Select Case CInt(INI_ReadValueFromFile("INPUT", "inputType", "0", cFileName))
            Case 0
                rdLocalfile.Checked = True
            Case 1
                rdHttp.Checked = True
        End Select

        txtLocalPath.Text = INI_ReadValueFromFile("INPUT", "inputTXTfile", "", cFileName)
        txtUrl.Text = INI_ReadValueFromFile("INPUT", "inputHTTPurl", "", cFileName)
        numInterval.Value = CInt(INI_ReadValueFromFile("INPUT", "updateInterval", "3000", cFileName))
    End Sub


    ''' <summary>
    ''' Returns True only if every write completes. Any exception is caught, the remaining keys are
    ''' skipped and False is returned, so a failed save can leave the file partly updated.
    ''' </summary>
    Private Function saveINI() As Boolean
        Dim bReturnValue As Boolean = False
        Dim cFileName As String = Application.StartupPath & "\settings.ini"

        ' intType stays 0 when neither radio is checked, so the input type is then saved as local
        ' file.
        Dim intType As Integer

        Try

            INI_WriteValueToFile("UECP", "udp1Active", chkUDP1.Checked, cFileName)
            INI_WriteValueToFile("UECP", "receiverIP1", txtIP1.Text, cFileName)
            INI_WriteValueToFile("UECP", "receiverPort1", numPort1.Value, cFileName)
            INI_WriteValueToFile("UECP", "receiverTPTAport1", numTPTAport1.Value, cFileName)
            INI_WriteValueToFile("UECP", "radioText1", txtRT1.Text, cFileName)
            INI_WriteValueToFile("UECP", "defaultText1", txtDT1.Text, cFileName)
            INI_WriteValueToFile("UECP", "removeSpecialChars1", chkRemoveSpecialChars1.Checked, cFileName)

            INI_WriteValueToFile("UECP", "udp2Active", chkUDP2.Checked, cFileName)
            INI_WriteValueToFile("UECP", "receiverIP2", txtIP2.Text, cFileName)
            INI_WriteValueToFile("UECP", "receiverPort2", numPort2.Value, cFileName)
            INI_WriteValueToFile("UECP", "receiverTPTAport2", numTPTAport2.Value, cFileName)
            INI_WriteValueToFile("UECP", "radioText2", txtRT2.Text, cFileName)
            INI_WriteValueToFile("UECP", "defaultText2", txtDT2.Text, cFileName)
            INI_WriteValueToFile("UECP", "removeSpecialChars2", chkRemoveSpecialChars2.Checked, cFileName)

            INI_WriteValueToFile("UECP", "udp3Active", chkUDP3.Checked, cFileName)
            INI_WriteValueToFile("UECP", "receiverIP3", txtIP3.Text, cFileName)
            INI_WriteValueToFile("UECP", "receiverPort3", numPort3.Value, cFileName)
            INI_WriteValueToFile("UECP", "receiverTPTAport3", numTPTAport3.Value, cFileName)
            INI_WriteValueToFile("UECP", "radioText3", txtRT3.Text, cFileName)
            INI_WriteValueToFile("UECP", "defaultText3", txtDT3.Text, cFileName)
            INI_WriteValueToFile("UECP", "removeSpecialChars3", chkRemoveSpecialChars3.Checked, cFileName)

            INI_WriteValueToFile("UECP", "encoderAddress", numEncoder.Value, cFileName)
            INI_WriteValueToFile("UECP", "siteAddress", numSite.Value, cFileName)
            INI_WriteValueToFile("UECP", "periodicResend", chkResend.Checked, cFileName)
            INI_WriteValueToFile("UECP", "RTtimeout", numRTtimeout.Value, cFileName)
            INI_WriteValueToFile("UECP", "TAtimeout", numTPTAtimeout.Value, cFileName)
            INI_WriteValueToFile("UECP", "logActive", chkUECPlog.Checked, cFileName)

            INI_WriteValueToFile("TPTA", "startupTP", chkTP.Checked, cFileName)
            INI_WriteValueToFile("TPTA", "TAlistener", chkTAlistener.Checked, cFileName)
            INI_WriteValueToFile("TPTA", "listenerPort", numRecPort.Value, cFileName)
            INI_WriteValueToFile("TPTA", "TAonMessage", txtTAon.Text, cFileName)
            INI_WriteValueToFile("TPTA", "TAoffMessage", txtTAoff.Text, cFileName)
            INI_WriteValueToFile("TPTA", "TCPserver", rdTCPserver.Checked, cFileName)
            INI_WriteValueToFile("TPTA", "UDPlistener", rdUDPlistener.Checked, cFileName)

            ' This line throws when no encoding is selected, which sends the save into the catch
            ' block.
            INI_WriteValueToFile("INPUT", "encoding", cmbEncoding.SelectedItem.ToString, cFileName)

            If rdLocalfile.Checked Then
                intType = 0
            ElseIf rdHttp.Checked Then
                intType = 1
            End If

            INI_WriteValueToFile("INPUT", "inputType", intType, cFileName)
            INI_WriteValueToFile("INPUT", "inputTXTfile", txtLocalPath.Text, cFileName)
            INI_WriteValueToFile("INPUT", "inputHTTPurl", txtUrl.Text, cFileName)
            INI_WriteValueToFile("INPUT", "updateInterval", numInterval.Value, cFileName)


            ' For Custom, the separator text itself is stored in place of the word "Custom", and
            ' loadINI recognises it because it matches no item. If the custom text equals an item
            ' name such as "None", loadINI selects that item instead of Custom.
            If cmbSplitting.SelectedItem.ToString.Equals("Custom") Then
                INI_WriteValueToFile("INPUT", "splitting", txtCustom.Text, cFileName)
            Else
                INI_WriteValueToFile("INPUT", "splitting", cmbSplitting.SelectedItem.ToString, cFileName)
            End If

            bReturnValue = True
        Catch ex As Exception

        End Try

        Return bReturnValue
    End Function

    Private Sub btnOpenFile_Click(sender As System.Object, e As System.EventArgs) Handles btnOpenFile.Click
        fd.Title = "Select File"
        fd.Filter = "All files (*.*)|*.*"
        fd.FilterIndex = 1

        If fd.ShowDialog() = DialogResult.OK Then
            txtLocalPath.Text = fd.FileName
        End If
    End Sub

    ''' <summary>
    ''' Builds a reader for the selected source, reads and splits it once, and shows the pieces with
    ''' the time taken. Any error during the read is shown in a message box rather than raised.
    ''' </summary>
    Private Sub btnSourceTest_Click(sender As System.Object, e As System.EventArgs) Handles btnSourceTest.Click
        Dim reader As IDataReader = Nothing
        Dim s As String = Nothing
        Dim sArr() As String = New String() {}

        If cmbEncoding.SelectedIndex < 0 Or cmbSplitting.SelectedIndex < 0 Then
            MsgBox("Please select the encoding and splitting first! ", MsgBoxStyle.Exclamation)
            Exit Sub
        End If

        ' getSplitter turns the chosen item into the separator string. When it gives back the word
        ' "Custom", the text the user typed is used instead.
        s = Splitter.getSplitter(cmbSplitting.SelectedItem.ToString)


        If s.Equals("Custom") Then
            s = txtCustom.Text
        End If

        ' If neither radio is checked, reader stays Nothing and the call to readSplitted throws.
        ' The catch below reports this as an error message.
        If rdLocalfile.Checked Then
            reader = New FileReader(txtLocalPath.Text, cmbEncoding.SelectedItem.ToString, s)
        ElseIf rdHttp.Checked Then
            reader = New HTTPreader(txtUrl.Text, cmbEncoding.SelectedItem.ToString, s)
        End If

        Try
            ' Only the read and split are timed; showing the result form is not included in the
            ' milliseconds reported.
            Dim sw As Stopwatch = Stopwatch.StartNew
            sArr = reader.readSplitted
            sw.Stop()
            frmReadTest.StartPosition = FormStartPosition.CenterParent
            frmReadTest.Show(Me)
            frmReadTest.setText("OK! Time: " & Math.Round(sw.Elapsed.TotalMilliseconds) & "ms")
            frmReadTest.fill(sArr)
        Catch ex As Exception
            MsgBox("Error! " & ex.Message, MsgBoxStyle.Critical)
        End Try


    End Sub

    ''' <summary>
    ''' Reads the source once for each encoding the system offers and lists the first split piece
    ''' under each encoding name. This lets the user pick the encoding whose text looks right. Each
    ''' read blocks the UI thread, so the list appears only after every encoding has been tried.
    ''' </summary>
    Private Sub btnEncodings_Click(sender As System.Object, e As System.EventArgs) Handles btnEncodings.Click
        Dim s As String = ""

        If cmbSplitting.SelectedIndex < 0 Then
            MsgBox("Please select the splitting first! ", MsgBoxStyle.Exclamation)
            Exit Sub
        End If

        ' As in the source test, Custom stands for the user's own separator.
        Dim separator As String = Splitter.getSplitter(cmbSplitting.SelectedItem.ToString)
        ' Custom is resolved before the loop so every read in the loop uses the same separator.
        If separator.Equals("Custom") Then
            separator = txtCustom.Text
        End If

        ' The form is shown and repainted before the loop starts, because the loop keeps the
        ' message queue from running and "Working..." would otherwise not be drawn.
        frmEncodings.Show(Me)
        frmEncodings.setText("Working...")
        frmEncodings.Refresh()

        Dim encs As EncodingInfo() = Encoding.GetEncodings()

        For i As Integer = 0 To encs.Length - 1

            Dim reader As IDataReader = Nothing
            Dim s1 As String = ""

            If rdLocalfile.Checked Then
                reader = New FileReader(txtLocalPath.Text, encs(i).GetEncoding.HeaderName, separator)
            ElseIf rdHttp.Checked Then
                reader = New HTTPreader(txtUrl.Text, encs(i).GetEncoding.HeaderName, separator)
            End If
            ' An encoding that throws, or whose result has no element at index 0, is skipped
            ' silently. The list therefore holds only the encodings that read successfully.
            Try
                s1 = reader.readSplitted(0)
                s &= encs(i).GetEncoding.HeaderName & ": " & s1 & vbCrLf
            Catch ex As Exception

            End Try


        Next
        frmEncodings.setText(s)

    End Sub

    ''' <summary>
    ''' The custom separator box is editable only while Custom is selected, matching the state
    ''' loadINI sets when it finds a custom separator.
    ''' </summary>
    Private Sub cmbSplitting_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles cmbSplitting.SelectedIndexChanged
        If cmbSplitting.SelectedItem.ToString.Equals("Custom") Then
            groupCustom.Enabled = True
        Else
            groupCustom.Enabled = False

        End If

    End Sub

    Private Sub chkRemoveSpecialChars1_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles chkRemoveSpecialChars1.CheckedChanged

    End Sub

    Private Sub chkUDP1_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles chkUDP1.CheckedChanged

    End Sub


End Class
