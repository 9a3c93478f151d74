<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSettings
    Inherits System.Windows.Forms.Form

    'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmSettings))
        Me.btnSave = New System.Windows.Forms.Button()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.groupCustom = New System.Windows.Forms.GroupBox()
        Me.txtCustom = New System.Windows.Forms.TextBox()
        Me.cmbSplitting = New System.Windows.Forms.ComboBox()
        Me.btnEncodings = New System.Windows.Forms.Button()
        Me.btnSourceTest = New System.Windows.Forms.Button()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.lblUrl = New System.Windows.Forms.Label()
        Me.txtUrl = New System.Windows.Forms.TextBox()
        Me.lblLocalPath = New System.Windows.Forms.Label()
        Me.btnOpenFile = New System.Windows.Forms.Button()
        Me.txtLocalPath = New System.Windows.Forms.TextBox()
        Me.rdLocalfile = New System.Windows.Forms.RadioButton()
        Me.numInterval = New System.Windows.Forms.NumericUpDown()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.cmbEncoding = New System.Windows.Forms.ComboBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.rdHttp = New System.Windows.Forms.RadioButton()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.GroupBox10 = New System.Windows.Forms.GroupBox()
        Me.chkRemoveSpecialChars3 = New System.Windows.Forms.CheckBox()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.numTPTAport3 = New System.Windows.Forms.NumericUpDown()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.txtDT3 = New System.Windows.Forms.TextBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.txtRT3 = New System.Windows.Forms.TextBox()
        Me.chkUDP3 = New System.Windows.Forms.CheckBox()
        Me.numPort3 = New System.Windows.Forms.NumericUpDown()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.txtIP3 = New System.Windows.Forms.TextBox()
        Me.GroupBox9 = New System.Windows.Forms.GroupBox()
        Me.chkUECPlog = New System.Windows.Forms.CheckBox()
        Me.numTPTAtimeout = New System.Windows.Forms.NumericUpDown()
        Me.numRTtimeout = New System.Windows.Forms.NumericUpDown()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.chkResend = New System.Windows.Forms.CheckBox()
        Me.numEncoder = New System.Windows.Forms.NumericUpDown()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.numSite = New System.Windows.Forms.NumericUpDown()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.GroupBox8 = New System.Windows.Forms.GroupBox()
        Me.chkRemoveSpecialChars2 = New System.Windows.Forms.CheckBox()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.numTPTAport2 = New System.Windows.Forms.NumericUpDown()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.txtDT2 = New System.Windows.Forms.TextBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.txtRT2 = New System.Windows.Forms.TextBox()
        Me.chkUDP2 = New System.Windows.Forms.CheckBox()
        Me.numPort2 = New System.Windows.Forms.NumericUpDown()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.txtIP2 = New System.Windows.Forms.TextBox()
        Me.GroupBox7 = New System.Windows.Forms.GroupBox()
        Me.chkRemoveSpecialChars1 = New System.Windows.Forms.CheckBox()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.numTPTAport1 = New System.Windows.Forms.NumericUpDown()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.txtDT1 = New System.Windows.Forms.TextBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.txtRT1 = New System.Windows.Forms.TextBox()
        Me.numPort1 = New System.Windows.Forms.NumericUpDown()
        Me.chkUDP1 = New System.Windows.Forms.CheckBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtIP1 = New System.Windows.Forms.TextBox()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.chkTAlistener = New System.Windows.Forms.CheckBox()
        Me.numRecPort = New System.Windows.Forms.NumericUpDown()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.rdUDPlistener = New System.Windows.Forms.RadioButton()
        Me.rdTCPserver = New System.Windows.Forms.RadioButton()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.txtTAon = New System.Windows.Forms.TextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.txtTAoff = New System.Windows.Forms.TextBox()
        Me.chkTP = New System.Windows.Forms.CheckBox()
        Me.lblCopyright = New System.Windows.Forms.LinkLabel()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.groupCustom.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        CType(Me.numInterval, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox10.SuspendLayout()
        CType(Me.numTPTAport3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numPort3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox9.SuspendLayout()
        CType(Me.numTPTAtimeout, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numRTtimeout, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numEncoder, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numSite, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox8.SuspendLayout()
        CType(Me.numTPTAport2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numPort2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox7.SuspendLayout()
        CType(Me.numTPTAport1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numPort1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox3.SuspendLayout()
        CType(Me.numRecPort, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'btnSave
        '
        Me.btnSave.Location = New System.Drawing.Point(1049, 467)
        Me.btnSave.Margin = New System.Windows.Forms.Padding(4)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(162, 69)
        Me.btnSave.TabIndex = 20
        Me.btnSave.Text = "Save"
        Me.btnSave.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.GroupBox5)
        Me.GroupBox1.Controls.Add(Me.btnEncodings)
        Me.GroupBox1.Controls.Add(Me.btnSourceTest)
        Me.GroupBox1.Controls.Add(Me.GroupBox4)
        Me.GroupBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(16, 15)
        Me.GroupBox1.Margin = New System.Windows.Forms.Padding(4)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Padding = New System.Windows.Forms.Padding(4)
        Me.GroupBox1.Size = New System.Drawing.Size(321, 521)
        Me.GroupBox1.TabIndex = 32
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Data Source"
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.groupCustom)
        Me.GroupBox5.Controls.Add(Me.cmbSplitting)
        Me.GroupBox5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox5.Location = New System.Drawing.Point(8, 340)
        Me.GroupBox5.Margin = New System.Windows.Forms.Padding(4)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Padding = New System.Windows.Forms.Padding(4)
        Me.GroupBox5.Size = New System.Drawing.Size(304, 126)
        Me.GroupBox5.TabIndex = 42
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "Splitting"
        '
        'groupCustom
        '
        Me.groupCustom.Controls.Add(Me.txtCustom)
        Me.groupCustom.Enabled = False
        Me.groupCustom.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.groupCustom.Location = New System.Drawing.Point(8, 58)
        Me.groupCustom.Margin = New System.Windows.Forms.Padding(4)
        Me.groupCustom.Name = "groupCustom"
        Me.groupCustom.Padding = New System.Windows.Forms.Padding(4)
        Me.groupCustom.Size = New System.Drawing.Size(251, 57)
        Me.groupCustom.TabIndex = 11
        Me.groupCustom.TabStop = False
        Me.groupCustom.Text = "Custom"
        '
        'txtCustom
        '
        Me.txtCustom.Location = New System.Drawing.Point(9, 25)
        Me.txtCustom.Margin = New System.Windows.Forms.Padding(4)
        Me.txtCustom.Name = "txtCustom"
        Me.txtCustom.Size = New System.Drawing.Size(232, 23)
        Me.txtCustom.TabIndex = 0
        '
        'cmbSplitting
        '
        Me.cmbSplitting.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbSplitting.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbSplitting.FormattingEnabled = True
        Me.cmbSplitting.Items.AddRange(New Object() {"None", "Newline html (<br>)", "Newline Windows (\r\n)", "Newline others (\n)", "Dash with spaces ( - )", "Dash without spaces (-)", "Slash with spaces ( / )", "Slash without spaces (/)", "Custom"})
        Me.cmbSplitting.Location = New System.Drawing.Point(8, 23)
        Me.cmbSplitting.Margin = New System.Windows.Forms.Padding(4)
        Me.cmbSplitting.Name = "cmbSplitting"
        Me.cmbSplitting.Size = New System.Drawing.Size(249, 25)
        Me.cmbSplitting.TabIndex = 10
        '
        'btnEncodings
        '
        Me.btnEncodings.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnEncodings.Location = New System.Drawing.Point(181, 480)
        Me.btnEncodings.Margin = New System.Windows.Forms.Padding(4)
        Me.btnEncodings.Name = "btnEncodings"
        Me.btnEncodings.Size = New System.Drawing.Size(132, 31)
        Me.btnEncodings.TabIndex = 41
        Me.btnEncodings.Text = "Test encodings"
        Me.btnEncodings.UseVisualStyleBackColor = True
        '
        'btnSourceTest
        '
        Me.btnSourceTest.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSourceTest.Location = New System.Drawing.Point(8, 480)
        Me.btnSourceTest.Margin = New System.Windows.Forms.Padding(4)
        Me.btnSourceTest.Name = "btnSourceTest"
        Me.btnSourceTest.Size = New System.Drawing.Size(164, 31)
        Me.btnSourceTest.TabIndex = 40
        Me.btnSourceTest.Text = "Test"
        Me.btnSourceTest.UseVisualStyleBackColor = True
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.lblUrl)
        Me.GroupBox4.Controls.Add(Me.txtUrl)
        Me.GroupBox4.Controls.Add(Me.lblLocalPath)
        Me.GroupBox4.Controls.Add(Me.btnOpenFile)
        Me.GroupBox4.Controls.Add(Me.txtLocalPath)
        Me.GroupBox4.Controls.Add(Me.rdLocalfile)
        Me.GroupBox4.Controls.Add(Me.numInterval)
        Me.GroupBox4.Controls.Add(Me.Label8)
        Me.GroupBox4.Controls.Add(Me.cmbEncoding)
        Me.GroupBox4.Controls.Add(Me.Label7)
        Me.GroupBox4.Controls.Add(Me.rdHttp)
        Me.GroupBox4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox4.Location = New System.Drawing.Point(8, 23)
        Me.GroupBox4.Margin = New System.Windows.Forms.Padding(4)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Padding = New System.Windows.Forms.Padding(4)
        Me.GroupBox4.Size = New System.Drawing.Size(304, 309)
        Me.GroupBox4.TabIndex = 38
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Source"
        '
        'lblUrl
        '
        Me.lblUrl.AutoSize = True
        Me.lblUrl.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblUrl.Location = New System.Drawing.Point(61, 132)
        Me.lblUrl.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblUrl.Name = "lblUrl"
        Me.lblUrl.Size = New System.Drawing.Size(36, 17)
        Me.lblUrl.TabIndex = 104
        Me.lblUrl.Text = "URL"
        '
        'txtUrl
        '
        Me.txtUrl.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtUrl.Location = New System.Drawing.Point(65, 151)
        Me.txtUrl.Margin = New System.Windows.Forms.Padding(4)
        Me.txtUrl.Name = "txtUrl"
        Me.txtUrl.Size = New System.Drawing.Size(211, 23)
        Me.txtUrl.TabIndex = 103
        '
        'lblLocalPath
        '
        Me.lblLocalPath.AutoSize = True
        Me.lblLocalPath.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLocalPath.Location = New System.Drawing.Point(61, 52)
        Me.lblLocalPath.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblLocalPath.Name = "lblLocalPath"
        Me.lblLocalPath.Size = New System.Drawing.Size(37, 17)
        Me.lblLocalPath.TabIndex = 102
        Me.lblLocalPath.Text = "Path"
        '
        'btnOpenFile
        '
        Me.btnOpenFile.Location = New System.Drawing.Point(253, 73)
        Me.btnOpenFile.Margin = New System.Windows.Forms.Padding(4)
        Me.btnOpenFile.Name = "btnOpenFile"
        Me.btnOpenFile.Size = New System.Drawing.Size(28, 23)
        Me.btnOpenFile.TabIndex = 101
        Me.btnOpenFile.Text = "..."
        Me.btnOpenFile.UseVisualStyleBackColor = True
        '
        'txtLocalPath
        '
        Me.txtLocalPath.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLocalPath.Location = New System.Drawing.Point(65, 71)
        Me.txtLocalPath.Margin = New System.Windows.Forms.Padding(4)
        Me.txtLocalPath.Name = "txtLocalPath"
        Me.txtLocalPath.Size = New System.Drawing.Size(184, 23)
        Me.txtLocalPath.TabIndex = 100
        '
        'rdLocalfile
        '
        Me.rdLocalfile.AutoSize = True
        Me.rdLocalfile.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rdLocalfile.Location = New System.Drawing.Point(8, 25)
        Me.rdLocalfile.Margin = New System.Windows.Forms.Padding(4)
        Me.rdLocalfile.Name = "rdLocalfile"
        Me.rdLocalfile.Size = New System.Drawing.Size(107, 21)
        Me.rdLocalfile.TabIndex = 11
        Me.rdLocalfile.TabStop = True
        Me.rdLocalfile.Text = "Local textfile"
        Me.rdLocalfile.UseVisualStyleBackColor = True
        '
        'numInterval
        '
        Me.numInterval.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.numInterval.Location = New System.Drawing.Point(8, 266)
        Me.numInterval.Margin = New System.Windows.Forms.Padding(4)
        Me.numInterval.Maximum = New Decimal(New Integer() {600000, 0, 0, 0})
        Me.numInterval.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.numInterval.Name = "numInterval"
        Me.numInterval.Size = New System.Drawing.Size(83, 23)
        Me.numInterval.TabIndex = 10
        Me.numInterval.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(4, 244)
        Me.Label8.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(141, 17)
        Me.Label8.TabIndex = 14
        Me.Label8.Text = "Update interval in ms"
        '
        'cmbEncoding
        '
        Me.cmbEncoding.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbEncoding.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbEncoding.FormattingEnabled = True
        Me.cmbEncoding.Location = New System.Drawing.Point(8, 208)
        Me.cmbEncoding.Margin = New System.Windows.Forms.Padding(4)
        Me.cmbEncoding.Name = "cmbEncoding"
        Me.cmbEncoding.Size = New System.Drawing.Size(169, 25)
        Me.cmbEncoding.TabIndex = 9
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(4, 188)
        Me.Label7.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(67, 17)
        Me.Label7.TabIndex = 12
        Me.Label7.Text = "Encoding"
        '
        'rdHttp
        '
        Me.rdHttp.AutoSize = True
        Me.rdHttp.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rdHttp.Location = New System.Drawing.Point(8, 107)
        Me.rdHttp.Margin = New System.Windows.Forms.Padding(4)
        Me.rdHttp.Name = "rdHttp"
        Me.rdHttp.Size = New System.Drawing.Size(113, 21)
        Me.rdHttp.TabIndex = 13
        Me.rdHttp.TabStop = True
        Me.rdHttp.Text = "HTTP source"
        Me.rdHttp.UseVisualStyleBackColor = True
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.GroupBox10)
        Me.GroupBox2.Controls.Add(Me.GroupBox9)
        Me.GroupBox2.Controls.Add(Me.GroupBox8)
        Me.GroupBox2.Controls.Add(Me.GroupBox7)
        Me.GroupBox2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox2.Location = New System.Drawing.Point(362, 15)
        Me.GroupBox2.Margin = New System.Windows.Forms.Padding(4)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Padding = New System.Windows.Forms.Padding(4)
        Me.GroupBox2.Size = New System.Drawing.Size(661, 480)
        Me.GroupBox2.TabIndex = 33
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "UECP"
        '
        'GroupBox10
        '
        Me.GroupBox10.Controls.Add(Me.chkRemoveSpecialChars3)
        Me.GroupBox10.Controls.Add(Me.Label24)
        Me.GroupBox10.Controls.Add(Me.numTPTAport3)
        Me.GroupBox10.Controls.Add(Me.Label17)
        Me.GroupBox10.Controls.Add(Me.txtDT3)
        Me.GroupBox10.Controls.Add(Me.Label18)
        Me.GroupBox10.Controls.Add(Me.txtRT3)
        Me.GroupBox10.Controls.Add(Me.chkUDP3)
        Me.GroupBox10.Controls.Add(Me.numPort3)
        Me.GroupBox10.Controls.Add(Me.Label19)
        Me.GroupBox10.Controls.Add(Me.Label20)
        Me.GroupBox10.Controls.Add(Me.txtIP3)
        Me.GroupBox10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox10.Location = New System.Drawing.Point(333, 250)
        Me.GroupBox10.Margin = New System.Windows.Forms.Padding(4)
        Me.GroupBox10.Name = "GroupBox10"
        Me.GroupBox10.Padding = New System.Windows.Forms.Padding(4)
        Me.GroupBox10.Size = New System.Drawing.Size(317, 219)
        Me.GroupBox10.TabIndex = 44
        Me.GroupBox10.TabStop = False
        Me.GroupBox10.Text = "UDP 3"
        '
        'chkRemoveSpecialChars3
        '
        Me.chkRemoveSpecialChars3.AutoSize = True
        Me.chkRemoveSpecialChars3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkRemoveSpecialChars3.Location = New System.Drawing.Point(96, 21)
        Me.chkRemoveSpecialChars3.Margin = New System.Windows.Forms.Padding(4)
        Me.chkRemoveSpecialChars3.Name = "chkRemoveSpecialChars3"
        Me.chkRemoveSpecialChars3.Size = New System.Drawing.Size(201, 21)
        Me.chkRemoveSpecialChars3.TabIndex = 56
        Me.chkRemoveSpecialChars3.Text = "Remove special characters"
        Me.chkRemoveSpecialChars3.UseVisualStyleBackColor = True
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label24.Location = New System.Drawing.Point(234, 47)
        Me.Label24.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(78, 17)
        Me.Label24.TabIndex = 55
        Me.Label24.Text = "TP/TA Port"
        '
        'numTPTAport3
        '
        Me.numTPTAport3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.numTPTAport3.Location = New System.Drawing.Point(237, 65)
        Me.numTPTAport3.Margin = New System.Windows.Forms.Padding(4)
        Me.numTPTAport3.Maximum = New Decimal(New Integer() {65535, 0, 0, 0})
        Me.numTPTAport3.Name = "numTPTAport3"
        Me.numTPTAport3.Size = New System.Drawing.Size(65, 23)
        Me.numTPTAport3.TabIndex = 54
        Me.numTPTAport3.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.Location = New System.Drawing.Point(11, 162)
        Me.Label17.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(79, 17)
        Me.Label17.TabIndex = 48
        Me.Label17.Text = "Default text"
        '
        'txtDT3
        '
        Me.txtDT3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDT3.Location = New System.Drawing.Point(15, 182)
        Me.txtDT3.Margin = New System.Windows.Forms.Padding(4)
        Me.txtDT3.Name = "txtDT3"
        Me.txtDT3.Size = New System.Drawing.Size(287, 23)
        Me.txtDT3.TabIndex = 49
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.Location = New System.Drawing.Point(11, 105)
        Me.Label18.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(71, 17)
        Me.Label18.TabIndex = 46
        Me.Label18.Text = "Radio text"
        '
        'txtRT3
        '
        Me.txtRT3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRT3.Location = New System.Drawing.Point(15, 124)
        Me.txtRT3.Margin = New System.Windows.Forms.Padding(4)
        Me.txtRT3.Name = "txtRT3"
        Me.txtRT3.Size = New System.Drawing.Size(287, 23)
        Me.txtRT3.TabIndex = 47
        '
        'chkUDP3
        '
        Me.chkUDP3.AutoSize = True
        Me.chkUDP3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkUDP3.Location = New System.Drawing.Point(15, 21)
        Me.chkUDP3.Margin = New System.Windows.Forms.Padding(4)
        Me.chkUDP3.Name = "chkUDP3"
        Me.chkUDP3.Size = New System.Drawing.Size(68, 21)
        Me.chkUDP3.TabIndex = 41
        Me.chkUDP3.Text = "Active"
        Me.chkUDP3.UseVisualStyleBackColor = True
        '
        'numPort3
        '
        Me.numPort3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.numPort3.Location = New System.Drawing.Point(164, 66)
        Me.numPort3.Margin = New System.Windows.Forms.Padding(4)
        Me.numPort3.Maximum = New Decimal(New Integer() {65535, 0, 0, 0})
        Me.numPort3.Name = "numPort3"
        Me.numPort3.Size = New System.Drawing.Size(65, 23)
        Me.numPort3.TabIndex = 43
        Me.numPort3.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.Location = New System.Drawing.Point(165, 47)
        Me.Label19.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(34, 17)
        Me.Label19.TabIndex = 45
        Me.Label19.Text = "Port"
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.Location = New System.Drawing.Point(11, 46)
        Me.Label20.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(111, 17)
        Me.Label20.TabIndex = 44
        Me.Label20.Text = "Receiver IP/host"
        '
        'txtIP3
        '
        Me.txtIP3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtIP3.Location = New System.Drawing.Point(15, 66)
        Me.txtIP3.Margin = New System.Windows.Forms.Padding(4)
        Me.txtIP3.Name = "txtIP3"
        Me.txtIP3.Size = New System.Drawing.Size(141, 23)
        Me.txtIP3.TabIndex = 42
        '
        'GroupBox9
        '
        Me.GroupBox9.Controls.Add(Me.chkUECPlog)
        Me.GroupBox9.Controls.Add(Me.numTPTAtimeout)
        Me.GroupBox9.Controls.Add(Me.numRTtimeout)
        Me.GroupBox9.Controls.Add(Me.Label6)
        Me.GroupBox9.Controls.Add(Me.Label5)
        Me.GroupBox9.Controls.Add(Me.chkResend)
        Me.GroupBox9.Controls.Add(Me.numEncoder)
        Me.GroupBox9.Controls.Add(Me.Label4)
        Me.GroupBox9.Controls.Add(Me.numSite)
        Me.GroupBox9.Controls.Add(Me.Label3)
        Me.GroupBox9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox9.Location = New System.Drawing.Point(8, 23)
        Me.GroupBox9.Margin = New System.Windows.Forms.Padding(4)
        Me.GroupBox9.Name = "GroupBox9"
        Me.GroupBox9.Padding = New System.Windows.Forms.Padding(4)
        Me.GroupBox9.Size = New System.Drawing.Size(317, 219)
        Me.GroupBox9.TabIndex = 43
        Me.GroupBox9.TabStop = False
        Me.GroupBox9.Text = "General settings"
        '
        'chkUECPlog
        '
        Me.chkUECPlog.AutoSize = True
        Me.chkUECPlog.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkUECPlog.Location = New System.Drawing.Point(12, 185)
        Me.chkUECPlog.Margin = New System.Windows.Forms.Padding(4)
        Me.chkUECPlog.Name = "chkUECPlog"
        Me.chkUECPlog.Size = New System.Drawing.Size(142, 21)
        Me.chkUECPlog.TabIndex = 44
        Me.chkUECPlog.Text = "Log UECP activity"
        Me.chkUECPlog.UseVisualStyleBackColor = True
        '
        'numTPTAtimeout
        '
        Me.numTPTAtimeout.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.numTPTAtimeout.Location = New System.Drawing.Point(136, 142)
        Me.numTPTAtimeout.Margin = New System.Windows.Forms.Padding(4)
        Me.numTPTAtimeout.Maximum = New Decimal(New Integer() {12000, 0, 0, 0})
        Me.numTPTAtimeout.Name = "numTPTAtimeout"
        Me.numTPTAtimeout.Size = New System.Drawing.Size(96, 23)
        Me.numTPTAtimeout.TabIndex = 43
        '
        'numRTtimeout
        '
        Me.numRTtimeout.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.numRTtimeout.Location = New System.Drawing.Point(12, 142)
        Me.numRTtimeout.Margin = New System.Windows.Forms.Padding(4)
        Me.numRTtimeout.Maximum = New Decimal(New Integer() {12000, 0, 0, 0})
        Me.numRTtimeout.Name = "numRTtimeout"
        Me.numRTtimeout.Size = New System.Drawing.Size(96, 23)
        Me.numRTtimeout.TabIndex = 42
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(132, 122)
        Me.Label6.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(120, 17)
        Me.Label6.TabIndex = 45
        Me.Label6.Text = "TPTA timeout in s"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(8, 122)
        Me.Label5.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(103, 17)
        Me.Label5.TabIndex = 38
        Me.Label5.Text = "RT timeout in s"
        '
        'chkResend
        '
        Me.chkResend.AutoSize = True
        Me.chkResend.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkResend.Location = New System.Drawing.Point(12, 97)
        Me.chkResend.Margin = New System.Windows.Forms.Padding(4)
        Me.chkResend.Name = "chkResend"
        Me.chkResend.Size = New System.Drawing.Size(129, 21)
        Me.chkResend.TabIndex = 41
        Me.chkResend.Text = "Periodic resend"
        Me.chkResend.UseVisualStyleBackColor = True
        '
        'numEncoder
        '
        Me.numEncoder.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.numEncoder.Location = New System.Drawing.Point(129, 52)
        Me.numEncoder.Margin = New System.Windows.Forms.Padding(4)
        Me.numEncoder.Name = "numEncoder"
        Me.numEncoder.Size = New System.Drawing.Size(96, 23)
        Me.numEncoder.TabIndex = 40
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(125, 32)
        Me.Label4.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(116, 17)
        Me.Label4.TabIndex = 37
        Me.Label4.Text = "Encoder address"
        '
        'numSite
        '
        Me.numSite.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.numSite.Location = New System.Drawing.Point(12, 52)
        Me.numSite.Margin = New System.Windows.Forms.Padding(4)
        Me.numSite.Name = "numSite"
        Me.numSite.Size = New System.Drawing.Size(96, 23)
        Me.numSite.TabIndex = 39
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(8, 32)
        Me.Label3.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(87, 17)
        Me.Label3.TabIndex = 36
        Me.Label3.Text = "Site address"
        '
        'GroupBox8
        '
        Me.GroupBox8.Controls.Add(Me.chkRemoveSpecialChars2)
        Me.GroupBox8.Controls.Add(Me.Label22)
        Me.GroupBox8.Controls.Add(Me.numTPTAport2)
        Me.GroupBox8.Controls.Add(Me.Label15)
        Me.GroupBox8.Controls.Add(Me.txtDT2)
        Me.GroupBox8.Controls.Add(Me.Label16)
        Me.GroupBox8.Controls.Add(Me.txtRT2)
        Me.GroupBox8.Controls.Add(Me.chkUDP2)
        Me.GroupBox8.Controls.Add(Me.numPort2)
        Me.GroupBox8.Controls.Add(Me.Label9)
        Me.GroupBox8.Controls.Add(Me.Label10)
        Me.GroupBox8.Controls.Add(Me.txtIP2)
        Me.GroupBox8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox8.Location = New System.Drawing.Point(8, 250)
        Me.GroupBox8.Margin = New System.Windows.Forms.Padding(4)
        Me.GroupBox8.Name = "GroupBox8"
        Me.GroupBox8.Padding = New System.Windows.Forms.Padding(4)
        Me.GroupBox8.Size = New System.Drawing.Size(317, 219)
        Me.GroupBox8.TabIndex = 42
        Me.GroupBox8.TabStop = False
        Me.GroupBox8.Text = "UDP 2"
        '
        'chkRemoveSpecialChars2
        '
        Me.chkRemoveSpecialChars2.AutoSize = True
        Me.chkRemoveSpecialChars2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkRemoveSpecialChars2.Location = New System.Drawing.Point(95, 21)
        Me.chkRemoveSpecialChars2.Margin = New System.Windows.Forms.Padding(4)
        Me.chkRemoveSpecialChars2.Name = "chkRemoveSpecialChars2"
        Me.chkRemoveSpecialChars2.Size = New System.Drawing.Size(201, 21)
        Me.chkRemoveSpecialChars2.TabIndex = 55
        Me.chkRemoveSpecialChars2.Text = "Remove special characters"
        Me.chkRemoveSpecialChars2.UseVisualStyleBackColor = True
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.Location = New System.Drawing.Point(232, 47)
        Me.Label22.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(78, 17)
        Me.Label22.TabIndex = 51
        Me.Label22.Text = "TP/TA Port"
        '
        'numTPTAport2
        '
        Me.numTPTAport2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.numTPTAport2.Location = New System.Drawing.Point(235, 66)
        Me.numTPTAport2.Margin = New System.Windows.Forms.Padding(4)
        Me.numTPTAport2.Maximum = New Decimal(New Integer() {65535, 0, 0, 0})
        Me.numTPTAport2.Name = "numTPTAport2"
        Me.numTPTAport2.Size = New System.Drawing.Size(65, 23)
        Me.numTPTAport2.TabIndex = 50
        Me.numTPTAport2.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.Location = New System.Drawing.Point(9, 162)
        Me.Label15.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(79, 17)
        Me.Label15.TabIndex = 48
        Me.Label15.Text = "Default text"
        '
        'txtDT2
        '
        Me.txtDT2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDT2.Location = New System.Drawing.Point(13, 182)
        Me.txtDT2.Margin = New System.Windows.Forms.Padding(4)
        Me.txtDT2.Name = "txtDT2"
        Me.txtDT2.Size = New System.Drawing.Size(287, 23)
        Me.txtDT2.TabIndex = 49
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.Location = New System.Drawing.Point(9, 105)
        Me.Label16.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(71, 17)
        Me.Label16.TabIndex = 46
        Me.Label16.Text = "Radio text"
        '
        'txtRT2
        '
        Me.txtRT2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRT2.Location = New System.Drawing.Point(13, 124)
        Me.txtRT2.Margin = New System.Windows.Forms.Padding(4)
        Me.txtRT2.Name = "txtRT2"
        Me.txtRT2.Size = New System.Drawing.Size(287, 23)
        Me.txtRT2.TabIndex = 47
        '
        'chkUDP2
        '
        Me.chkUDP2.AutoSize = True
        Me.chkUDP2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkUDP2.Location = New System.Drawing.Point(13, 21)
        Me.chkUDP2.Margin = New System.Windows.Forms.Padding(4)
        Me.chkUDP2.Name = "chkUDP2"
        Me.chkUDP2.Size = New System.Drawing.Size(68, 21)
        Me.chkUDP2.TabIndex = 41
        Me.chkUDP2.Text = "Active"
        Me.chkUDP2.UseVisualStyleBackColor = True
        '
        'numPort2
        '
        Me.numPort2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.numPort2.Location = New System.Drawing.Point(162, 66)
        Me.numPort2.Margin = New System.Windows.Forms.Padding(4)
        Me.numPort2.Maximum = New Decimal(New Integer() {65535, 0, 0, 0})
        Me.numPort2.Name = "numPort2"
        Me.numPort2.Size = New System.Drawing.Size(65, 23)
        Me.numPort2.TabIndex = 43
        Me.numPort2.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(159, 45)
        Me.Label9.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(34, 17)
        Me.Label9.TabIndex = 45
        Me.Label9.Text = "Port"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(9, 46)
        Me.Label10.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(111, 17)
        Me.Label10.TabIndex = 44
        Me.Label10.Text = "Receiver IP/host"
        '
        'txtIP2
        '
        Me.txtIP2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtIP2.Location = New System.Drawing.Point(13, 65)
        Me.txtIP2.Margin = New System.Windows.Forms.Padding(4)
        Me.txtIP2.Name = "txtIP2"
        Me.txtIP2.Size = New System.Drawing.Size(141, 23)
        Me.txtIP2.TabIndex = 42
        '
        'GroupBox7
        '
        Me.GroupBox7.Controls.Add(Me.chkRemoveSpecialChars1)
        Me.GroupBox7.Controls.Add(Me.Label23)
        Me.GroupBox7.Controls.Add(Me.numTPTAport1)
        Me.GroupBox7.Controls.Add(Me.Label14)
        Me.GroupBox7.Controls.Add(Me.txtDT1)
        Me.GroupBox7.Controls.Add(Me.Label13)
        Me.GroupBox7.Controls.Add(Me.txtRT1)
        Me.GroupBox7.Controls.Add(Me.numPort1)
        Me.GroupBox7.Controls.Add(Me.chkUDP1)
        Me.GroupBox7.Controls.Add(Me.Label2)
        Me.GroupBox7.Controls.Add(Me.Label1)
        Me.GroupBox7.Controls.Add(Me.txtIP1)
        Me.GroupBox7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox7.Location = New System.Drawing.Point(333, 23)
        Me.GroupBox7.Margin = New System.Windows.Forms.Padding(4)
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.Padding = New System.Windows.Forms.Padding(4)
        Me.GroupBox7.Size = New System.Drawing.Size(317, 219)
        Me.GroupBox7.TabIndex = 41
        Me.GroupBox7.TabStop = False
        Me.GroupBox7.Text = "UDP 1"
        '
        'chkRemoveSpecialChars1
        '
        Me.chkRemoveSpecialChars1.AutoSize = True
        Me.chkRemoveSpecialChars1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkRemoveSpecialChars1.Location = New System.Drawing.Point(97, 24)
        Me.chkRemoveSpecialChars1.Margin = New System.Windows.Forms.Padding(4)
        Me.chkRemoveSpecialChars1.Name = "chkRemoveSpecialChars1"
        Me.chkRemoveSpecialChars1.Size = New System.Drawing.Size(201, 21)
        Me.chkRemoveSpecialChars1.TabIndex = 54
        Me.chkRemoveSpecialChars1.Text = "Remove special characters"
        Me.chkRemoveSpecialChars1.UseVisualStyleBackColor = True
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label23.Location = New System.Drawing.Point(233, 51)
        Me.Label23.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(78, 17)
        Me.Label23.TabIndex = 53
        Me.Label23.Text = "TP/TA Port"
        '
        'numTPTAport1
        '
        Me.numTPTAport1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.numTPTAport1.Location = New System.Drawing.Point(236, 71)
        Me.numTPTAport1.Margin = New System.Windows.Forms.Padding(4)
        Me.numTPTAport1.Maximum = New Decimal(New Integer() {65535, 0, 0, 0})
        Me.numTPTAport1.Name = "numTPTAport1"
        Me.numTPTAport1.Size = New System.Drawing.Size(65, 23)
        Me.numTPTAport1.TabIndex = 52
        Me.numTPTAport1.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.Location = New System.Drawing.Point(10, 161)
        Me.Label14.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(79, 17)
        Me.Label14.TabIndex = 16
        Me.Label14.Text = "Default text"
        '
        'txtDT1
        '
        Me.txtDT1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDT1.Location = New System.Drawing.Point(14, 181)
        Me.txtDT1.Margin = New System.Windows.Forms.Padding(4)
        Me.txtDT1.Name = "txtDT1"
        Me.txtDT1.Size = New System.Drawing.Size(287, 23)
        Me.txtDT1.TabIndex = 17
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(10, 104)
        Me.Label13.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(71, 17)
        Me.Label13.TabIndex = 14
        Me.Label13.Text = "Radio text"
        '
        'txtRT1
        '
        Me.txtRT1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRT1.Location = New System.Drawing.Point(14, 123)
        Me.txtRT1.Margin = New System.Windows.Forms.Padding(4)
        Me.txtRT1.Name = "txtRT1"
        Me.txtRT1.Size = New System.Drawing.Size(287, 23)
        Me.txtRT1.TabIndex = 15
        '
        'numPort1
        '
        Me.numPort1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.numPort1.Location = New System.Drawing.Point(163, 72)
        Me.numPort1.Margin = New System.Windows.Forms.Padding(4)
        Me.numPort1.Maximum = New Decimal(New Integer() {65535, 0, 0, 0})
        Me.numPort1.Name = "numPort1"
        Me.numPort1.Size = New System.Drawing.Size(65, 23)
        Me.numPort1.TabIndex = 13
        Me.numPort1.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'chkUDP1
        '
        Me.chkUDP1.AutoSize = True
        Me.chkUDP1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkUDP1.Location = New System.Drawing.Point(14, 26)
        Me.chkUDP1.Margin = New System.Windows.Forms.Padding(4)
        Me.chkUDP1.Name = "chkUDP1"
        Me.chkUDP1.Size = New System.Drawing.Size(68, 21)
        Me.chkUDP1.TabIndex = 11
        Me.chkUDP1.Text = "Active"
        Me.chkUDP1.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(159, 51)
        Me.Label2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(34, 17)
        Me.Label2.TabIndex = 10
        Me.Label2.Text = "Port"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(10, 51)
        Me.Label1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(111, 17)
        Me.Label1.TabIndex = 9
        Me.Label1.Text = "Receiver IP/host"
        '
        'txtIP1
        '
        Me.txtIP1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtIP1.Location = New System.Drawing.Point(14, 70)
        Me.txtIP1.Margin = New System.Windows.Forms.Padding(4)
        Me.txtIP1.Name = "txtIP1"
        Me.txtIP1.Size = New System.Drawing.Size(141, 23)
        Me.txtIP1.TabIndex = 12
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.chkTAlistener)
        Me.GroupBox3.Controls.Add(Me.numRecPort)
        Me.GroupBox3.Controls.Add(Me.Label21)
        Me.GroupBox3.Controls.Add(Me.rdUDPlistener)
        Me.GroupBox3.Controls.Add(Me.rdTCPserver)
        Me.GroupBox3.Controls.Add(Me.Label12)
        Me.GroupBox3.Controls.Add(Me.txtTAon)
        Me.GroupBox3.Controls.Add(Me.Label11)
        Me.GroupBox3.Controls.Add(Me.txtTAoff)
        Me.GroupBox3.Controls.Add(Me.chkTP)
        Me.GroupBox3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox3.Location = New System.Drawing.Point(1049, 15)
        Me.GroupBox3.Margin = New System.Windows.Forms.Padding(4)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Padding = New System.Windows.Forms.Padding(4)
        Me.GroupBox3.Size = New System.Drawing.Size(162, 312)
        Me.GroupBox3.TabIndex = 34
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "TP/TA"
        '
        'chkTAlistener
        '
        Me.chkTAlistener.AutoSize = True
        Me.chkTAlistener.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkTAlistener.Location = New System.Drawing.Point(15, 71)
        Me.chkTAlistener.Margin = New System.Windows.Forms.Padding(4)
        Me.chkTAlistener.Name = "chkTAlistener"
        Me.chkTAlistener.Size = New System.Drawing.Size(139, 21)
        Me.chkTAlistener.TabIndex = 53
        Me.chkTAlistener.Text = "TA listener active"
        Me.chkTAlistener.UseVisualStyleBackColor = True
        '
        'numRecPort
        '
        Me.numRecPort.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.numRecPort.Location = New System.Drawing.Point(18, 166)
        Me.numRecPort.Margin = New System.Windows.Forms.Padding(4)
        Me.numRecPort.Maximum = New Decimal(New Integer() {65535, 0, 0, 0})
        Me.numRecPort.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.numRecPort.Name = "numRecPort"
        Me.numRecPort.Size = New System.Drawing.Size(96, 23)
        Me.numRecPort.TabIndex = 51
        Me.numRecPort.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.Location = New System.Drawing.Point(14, 147)
        Me.Label21.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(93, 17)
        Me.Label21.TabIndex = 52
        Me.Label21.Text = "Receiver port"
        '
        'rdUDPlistener
        '
        Me.rdUDPlistener.AutoSize = True
        Me.rdUDPlistener.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rdUDPlistener.Location = New System.Drawing.Point(18, 121)
        Me.rdUDPlistener.Name = "rdUDPlistener"
        Me.rdUDPlistener.Size = New System.Drawing.Size(113, 21)
        Me.rdUDPlistener.TabIndex = 50
        Me.rdUDPlistener.TabStop = True
        Me.rdUDPlistener.Text = "UDP Listener"
        Me.rdUDPlistener.UseVisualStyleBackColor = True
        '
        'rdTCPserver
        '
        Me.rdTCPserver.AutoSize = True
        Me.rdTCPserver.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rdTCPserver.Location = New System.Drawing.Point(18, 99)
        Me.rdTCPserver.Name = "rdTCPserver"
        Me.rdTCPserver.Size = New System.Drawing.Size(102, 21)
        Me.rdTCPserver.TabIndex = 49
        Me.rdTCPserver.TabStop = True
        Me.rdTCPserver.Text = "TCP Server"
        Me.rdTCPserver.UseVisualStyleBackColor = True
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(11, 206)
        Me.Label12.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(110, 17)
        Me.Label12.TabIndex = 48
        Me.Label12.Text = "TA On message"
        '
        'txtTAon
        '
        Me.txtTAon.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTAon.Location = New System.Drawing.Point(15, 225)
        Me.txtTAon.Margin = New System.Windows.Forms.Padding(4)
        Me.txtTAon.Name = "txtTAon"
        Me.txtTAon.Size = New System.Drawing.Size(132, 23)
        Me.txtTAon.TabIndex = 47
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(11, 252)
        Me.Label11.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(110, 17)
        Me.Label11.TabIndex = 46
        Me.Label11.Text = "TA Off message"
        '
        'txtTAoff
        '
        Me.txtTAoff.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTAoff.Location = New System.Drawing.Point(15, 271)
        Me.txtTAoff.Margin = New System.Windows.Forms.Padding(4)
        Me.txtTAoff.Name = "txtTAoff"
        Me.txtTAoff.Size = New System.Drawing.Size(132, 23)
        Me.txtTAoff.TabIndex = 45
        '
        'chkTP
        '
        Me.chkTP.AutoSize = True
        Me.chkTP.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkTP.Location = New System.Drawing.Point(15, 30)
        Me.chkTP.Margin = New System.Windows.Forms.Padding(4)
        Me.chkTP.Name = "chkTP"
        Me.chkTP.Size = New System.Drawing.Size(132, 21)
        Me.chkTP.TabIndex = 18
        Me.chkTP.Text = "TP on at startup"
        Me.chkTP.UseVisualStyleBackColor = True
        '
        'lblCopyright
        '
        Me.lblCopyright.AutoSize = True
        Me.lblCopyright.LinkArea = New System.Windows.Forms.LinkArea(26, 29)
        Me.lblCopyright.Location = New System.Drawing.Point(362, 516)
        Me.lblCopyright.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblCopyright.Name = "lblCopyright"
        Me.lblCopyright.Size = New System.Drawing.Size(428, 20)
        Me.lblCopyright.TabIndex = 36
        Me.lblCopyright.TabStop = True
        Me.lblCopyright.Text = "© Jonathan Samplewright - info@samplewright-dev.example   Version: "
        Me.lblCopyright.UseCompatibleTextRendering = True
        '
        'frmSettings
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1233, 549)
        Me.Controls.Add(Me.lblCopyright)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.btnSave)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.MaximizeBox = False
        Me.Name = "frmSettings"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Settings"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox5.ResumeLayout(False)
        Me.groupCustom.ResumeLayout(False)
        Me.groupCustom.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        CType(Me.numInterval, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox10.ResumeLayout(False)
        Me.GroupBox10.PerformLayout()
        CType(Me.numTPTAport3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numPort3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox9.ResumeLayout(False)
        Me.GroupBox9.PerformLayout()
        CType(Me.numTPTAtimeout, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numRTtimeout, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numEncoder, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numSite, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox8.ResumeLayout(False)
        Me.GroupBox8.PerformLayout()
        CType(Me.numTPTAport2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numPort2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox7.ResumeLayout(False)
        Me.GroupBox7.PerformLayout()
        CType(Me.numTPTAport1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numPort1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        CType(Me.numRecPort, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents btnSave As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents chkTP As System.Windows.Forms.CheckBox
    Friend WithEvents btnEncodings As System.Windows.Forms.Button
    Friend WithEvents btnSourceTest As System.Windows.Forms.Button
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents rdLocalfile As System.Windows.Forms.RadioButton
    Friend WithEvents numInterval As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents cmbEncoding As System.Windows.Forms.ComboBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents rdHttp As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents cmbSplitting As System.Windows.Forms.ComboBox
    Friend WithEvents groupCustom As System.Windows.Forms.GroupBox
    Friend WithEvents txtCustom As System.Windows.Forms.TextBox
    Friend WithEvents lblUrl As System.Windows.Forms.Label
    Friend WithEvents txtUrl As System.Windows.Forms.TextBox
    Friend WithEvents lblLocalPath As System.Windows.Forms.Label
    Friend WithEvents btnOpenFile As System.Windows.Forms.Button
    Friend WithEvents txtLocalPath As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox7 As System.Windows.Forms.GroupBox
    Friend WithEvents numPort1 As System.Windows.Forms.NumericUpDown
    Friend WithEvents chkUDP1 As System.Windows.Forms.CheckBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtIP1 As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox10 As System.Windows.Forms.GroupBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents txtDT3 As System.Windows.Forms.TextBox
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents txtRT3 As System.Windows.Forms.TextBox
    Friend WithEvents chkUDP3 As System.Windows.Forms.CheckBox
    Friend WithEvents numPort3 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents txtIP3 As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox9 As System.Windows.Forms.GroupBox
    Friend WithEvents chkUECPlog As System.Windows.Forms.CheckBox
    Friend WithEvents numTPTAtimeout As System.Windows.Forms.NumericUpDown
    Friend WithEvents numRTtimeout As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents chkResend As System.Windows.Forms.CheckBox
    Friend WithEvents numEncoder As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents numSite As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents GroupBox8 As System.Windows.Forms.GroupBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents txtDT2 As System.Windows.Forms.TextBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents txtRT2 As System.Windows.Forms.TextBox
    Friend WithEvents chkUDP2 As System.Windows.Forms.CheckBox
    Friend WithEvents numPort2 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents txtIP2 As System.Windows.Forms.TextBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents txtDT1 As System.Windows.Forms.TextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents txtRT1 As System.Windows.Forms.TextBox
    Friend WithEvents lblCopyright As System.Windows.Forms.LinkLabel
    Friend WithEvents numRecPort As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents rdUDPlistener As System.Windows.Forms.RadioButton
    Friend WithEvents rdTCPserver As System.Windows.Forms.RadioButton
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents txtTAon As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents txtTAoff As System.Windows.Forms.TextBox
    Friend WithEvents chkTAlistener As System.Windows.Forms.CheckBox
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents numTPTAport3 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents numTPTAport2 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents numTPTAport1 As System.Windows.Forms.NumericUpDown
    Friend WithEvents chkRemoveSpecialChars3 As System.Windows.Forms.CheckBox
    Friend WithEvents chkRemoveSpecialChars2 As System.Windows.Forms.CheckBox
    Friend WithEvents chkRemoveSpecialChars1 As System.Windows.Forms.CheckBox
End Class
