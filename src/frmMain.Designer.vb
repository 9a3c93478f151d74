<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMain
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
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

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMain))
        Me.btnReloadSettings = New System.Windows.Forms.Button()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.lblLastUpdate = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.groupManual = New System.Windows.Forms.GroupBox()
        Me.cmdRefreshText = New System.Windows.Forms.Button()
        Me.txtManual = New System.Windows.Forms.TextBox()
        Me.rdManualInput = New System.Windows.Forms.RadioButton()
        Me.rdAutomaticRead = New System.Windows.Forms.RadioButton()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.lblText1 = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.rtxtLog = New System.Windows.Forms.RichTextBox()
        Me.tmrReadFiles = New System.Windows.Forms.Timer(Me.components)
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.chkTA = New System.Windows.Forms.CheckBox()
        Me.chkTP = New System.Windows.Forms.CheckBox()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.lblText2 = New System.Windows.Forms.Label()
        Me.GroupBox6 = New System.Windows.Forms.GroupBox()
        Me.lblText3 = New System.Windows.Forms.Label()
        Me.GroupBox5.SuspendLayout()
        Me.groupManual.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox6.SuspendLayout()
        Me.SuspendLayout()
        '
        'btnReloadSettings
        '
        Me.btnReloadSettings.Location = New System.Drawing.Point(1208, 422)
        Me.btnReloadSettings.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.btnReloadSettings.Name = "btnReloadSettings"
        Me.btnReloadSettings.Size = New System.Drawing.Size(101, 28)
        Me.btnReloadSettings.TabIndex = 33
        Me.btnReloadSettings.Text = "Settings"
        Me.btnReloadSettings.UseVisualStyleBackColor = True
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.lblLastUpdate)
        Me.GroupBox5.Controls.Add(Me.Label1)
        Me.GroupBox5.Controls.Add(Me.groupManual)
        Me.GroupBox5.Controls.Add(Me.rdManualInput)
        Me.GroupBox5.Controls.Add(Me.rdAutomaticRead)
        Me.GroupBox5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox5.Location = New System.Drawing.Point(12, 215)
        Me.GroupBox5.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Padding = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.GroupBox5.Size = New System.Drawing.Size(436, 214)
        Me.GroupBox5.TabIndex = 31
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "Text"
        '
        'lblLastUpdate
        '
        Me.lblLastUpdate.AutoSize = True
        Me.lblLastUpdate.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLastUpdate.Location = New System.Drawing.Point(245, 55)
        Me.lblLastUpdate.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblLastUpdate.Name = "lblLastUpdate"
        Me.lblLastUpdate.Size = New System.Drawing.Size(0, 17)
        Me.lblLastUpdate.TabIndex = 4
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(157, 55)
        Me.Label1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(87, 17)
        Me.Label1.TabIndex = 3
        Me.Label1.Text = "Last update:"
        '
        'groupManual
        '
        Me.groupManual.Controls.Add(Me.cmdRefreshText)
        Me.groupManual.Controls.Add(Me.txtManual)
        Me.groupManual.Enabled = False
        Me.groupManual.Location = New System.Drawing.Point(15, 102)
        Me.groupManual.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.groupManual.Name = "groupManual"
        Me.groupManual.Padding = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.groupManual.Size = New System.Drawing.Size(407, 101)
        Me.groupManual.TabIndex = 2
        Me.groupManual.TabStop = False
        Me.groupManual.Text = "Manual input"
        '
        'cmdRefreshText
        '
        Me.cmdRefreshText.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdRefreshText.Location = New System.Drawing.Point(259, 55)
        Me.cmdRefreshText.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.cmdRefreshText.Name = "cmdRefreshText"
        Me.cmdRefreshText.Size = New System.Drawing.Size(133, 32)
        Me.cmdRefreshText.TabIndex = 6
        Me.cmdRefreshText.Text = "Refresh"
        Me.cmdRefreshText.UseVisualStyleBackColor = True
        '
        'txtManual
        '
        Me.txtManual.Location = New System.Drawing.Point(8, 23)
        Me.txtManual.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.txtManual.Name = "txtManual"
        Me.txtManual.Size = New System.Drawing.Size(383, 23)
        Me.txtManual.TabIndex = 4
        '
        'rdManualInput
        '
        Me.rdManualInput.AutoSize = True
        Me.rdManualInput.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rdManualInput.Location = New System.Drawing.Point(15, 69)
        Me.rdManualInput.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.rdManualInput.Name = "rdManualInput"
        Me.rdManualInput.Size = New System.Drawing.Size(110, 21)
        Me.rdManualInput.TabIndex = 1
        Me.rdManualInput.Text = "Manual input"
        Me.rdManualInput.UseVisualStyleBackColor = True
        '
        'rdAutomaticRead
        '
        Me.rdAutomaticRead.AutoSize = True
        Me.rdAutomaticRead.Checked = True
        Me.rdAutomaticRead.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rdAutomaticRead.Location = New System.Drawing.Point(15, 34)
        Me.rdAutomaticRead.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.rdAutomaticRead.Name = "rdAutomaticRead"
        Me.rdAutomaticRead.Size = New System.Drawing.Size(91, 21)
        Me.rdAutomaticRead.TabIndex = 0
        Me.rdAutomaticRead.TabStop = True
        Me.rdAutomaticRead.Text = "Automatic"
        Me.rdAutomaticRead.UseVisualStyleBackColor = True
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.lblText1)
        Me.GroupBox4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox4.Location = New System.Drawing.Point(12, 17)
        Me.GroupBox4.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Padding = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.GroupBox4.Size = New System.Drawing.Size(1207, 55)
        Me.GroupBox4.TabIndex = 30
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Actual Text UDP 1"
        '
        'lblText1
        '
        Me.lblText1.Font = New System.Drawing.Font("Consolas", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblText1.Location = New System.Drawing.Point(15, 20)
        Me.lblText1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblText1.Name = "lblText1"
        Me.lblText1.Size = New System.Drawing.Size(1184, 26)
        Me.lblText1.TabIndex = 5
        Me.lblText1.UseMnemonic = False
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.rtxtLog)
        Me.GroupBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(456, 215)
        Me.GroupBox1.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Padding = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.GroupBox1.Size = New System.Drawing.Size(853, 199)
        Me.GroupBox1.TabIndex = 31
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Log"
        '
        'rtxtLog
        '
        Me.rtxtLog.Font = New System.Drawing.Font("Consolas", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rtxtLog.Location = New System.Drawing.Point(8, 21)
        Me.rtxtLog.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.rtxtLog.Name = "rtxtLog"
        Me.rtxtLog.ReadOnly = True
        Me.rtxtLog.Size = New System.Drawing.Size(836, 168)
        Me.rtxtLog.TabIndex = 36
        Me.rtxtLog.Text = ""
        '
        'tmrReadFiles
        '
        Me.tmrReadFiles.Interval = 1000
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.chkTA)
        Me.GroupBox2.Controls.Add(Me.chkTP)
        Me.GroupBox2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox2.Location = New System.Drawing.Point(1227, 15)
        Me.GroupBox2.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Padding = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.GroupBox2.Size = New System.Drawing.Size(83, 78)
        Me.GroupBox2.TabIndex = 39
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "TP/TA"
        '
        'chkTA
        '
        Me.chkTA.AutoSize = True
        Me.chkTA.Location = New System.Drawing.Point(13, 52)
        Me.chkTA.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.chkTA.Name = "chkTA"
        Me.chkTA.Size = New System.Drawing.Size(50, 21)
        Me.chkTA.TabIndex = 25
        Me.chkTA.Text = "TA"
        Me.chkTA.UseVisualStyleBackColor = True
        '
        'chkTP
        '
        Me.chkTP.AutoSize = True
        Me.chkTP.Location = New System.Drawing.Point(13, 23)
        Me.chkTP.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.chkTP.Name = "chkTP"
        Me.chkTP.Size = New System.Drawing.Size(50, 21)
        Me.chkTP.TabIndex = 24
        Me.chkTP.Text = "TP"
        Me.chkTP.UseVisualStyleBackColor = True
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.lblText2)
        Me.GroupBox3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox3.Location = New System.Drawing.Point(12, 80)
        Me.GroupBox3.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Padding = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.GroupBox3.Size = New System.Drawing.Size(1207, 55)
        Me.GroupBox3.TabIndex = 31
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Actual Text UDP 2"
        '
        'lblText2
        '
        Me.lblText2.Font = New System.Drawing.Font("Consolas", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblText2.Location = New System.Drawing.Point(15, 20)
        Me.lblText2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblText2.Name = "lblText2"
        Me.lblText2.Size = New System.Drawing.Size(1184, 26)
        Me.lblText2.TabIndex = 5
        Me.lblText2.UseMnemonic = False
        '
        'GroupBox6
        '
        Me.GroupBox6.Controls.Add(Me.lblText3)
        Me.GroupBox6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox6.Location = New System.Drawing.Point(12, 143)
        Me.GroupBox6.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Padding = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.GroupBox6.Size = New System.Drawing.Size(1207, 55)
        Me.GroupBox6.TabIndex = 40
        Me.GroupBox6.TabStop = False
        Me.GroupBox6.Text = "Actual Text UDP 3"
        '
        'lblText3
        '
        Me.lblText3.Font = New System.Drawing.Font("Consolas", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblText3.Location = New System.Drawing.Point(15, 20)
        Me.lblText3.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblText3.Name = "lblText3"
        Me.lblText3.Size = New System.Drawing.Size(1184, 26)
        Me.lblText3.TabIndex = 5
        Me.lblText3.UseMnemonic = False
        '
        'frmMain
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1325, 457)
        Me.Controls.Add(Me.GroupBox6)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.btnReloadSettings)
        Me.Controls.Add(Me.GroupBox5)
        Me.Controls.Add(Me.GroupBox4)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.MaximizeBox = False
        Me.Name = "frmMain"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "UECP Encoder & Sender"
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        Me.groupManual.ResumeLayout(False)
        Me.groupManual.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox6.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents btnReloadSettings As System.Windows.Forms.Button
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents lblLastUpdate As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents groupManual As System.Windows.Forms.GroupBox
    Friend WithEvents cmdRefreshText As System.Windows.Forms.Button
    Friend WithEvents txtManual As System.Windows.Forms.TextBox
    Friend WithEvents rdManualInput As System.Windows.Forms.RadioButton
    Friend WithEvents rdAutomaticRead As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents lblText1 As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents rtxtLog As System.Windows.Forms.RichTextBox
    Friend WithEvents tmrReadFiles As System.Windows.Forms.Timer
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents chkTA As System.Windows.Forms.CheckBox
    Friend WithEvents chkTP As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents lblText2 As System.Windows.Forms.Label
    Friend WithEvents GroupBox6 As System.Windows.Forms.GroupBox
    Friend WithEvents lblText3 As System.Windows.Forms.Label

End Class
