<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class AutoCQSetup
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
        Me.udInterval = New System.Windows.Forms.NumericUpDown()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.rbBeepSpeaker = New System.Windows.Forms.RadioButton()
        Me.rbComPort = New System.Windows.Forms.RadioButton()
        Me.rbMessageBox = New System.Windows.Forms.RadioButton()
        Me.rbWave = New System.Windows.Forms.RadioButton()
        Me.rbNone = New System.Windows.Forms.RadioButton()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.cboComPort = New System.Windows.Forms.ComboBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.cbRTS = New System.Windows.Forms.CheckBox()
        Me.cbDTR = New System.Windows.Forms.CheckBox()
        Me.btnBrowse = New System.Windows.Forms.Button()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.btnTest = New System.Windows.Forms.Button()
        Me.btnAccept = New System.Windows.Forms.Button()
        Me.btnDismiss = New System.Windows.Forms.Button()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.cboBankName = New System.Windows.Forms.ComboBox()
        Me.cboMacroName = New System.Windows.Forms.ComboBox()
        CType(Me.udInterval, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.SuspendLayout()
        '
        'udInterval
        '
        Me.udInterval.Location = New System.Drawing.Point(17, 28)
        Me.udInterval.Maximum = New Decimal(New Integer() {120, 0, 0, 0})
        Me.udInterval.Minimum = New Decimal(New Integer() {30, 0, 0, 0})
        Me.udInterval.Name = "udInterval"
        Me.udInterval.Size = New System.Drawing.Size(60, 20)
        Me.udInterval.TabIndex = 0
        Me.udInterval.Value = New Decimal(New Integer() {60, 0, 0, 0})
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(14, 12)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(60, 13)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "CQ Interval"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(83, 30)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(68, 13)
        Me.Label2.TabIndex = 3
        Me.Label2.Text = "30 - 120 Sec"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(155, 57)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(77, 13)
        Me.Label3.TabIndex = 4
        Me.Label3.Text = "Macro Number"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.rbBeepSpeaker)
        Me.GroupBox1.Controls.Add(Me.rbComPort)
        Me.GroupBox1.Controls.Add(Me.rbMessageBox)
        Me.GroupBox1.Controls.Add(Me.rbWave)
        Me.GroupBox1.Controls.Add(Me.rbNone)
        Me.GroupBox1.Location = New System.Drawing.Point(17, 58)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(104, 136)
        Me.GroupBox1.TabIndex = 6
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Alert Type"
        '
        'rbBeepSpeaker
        '
        Me.rbBeepSpeaker.AutoSize = True
        Me.rbBeepSpeaker.Location = New System.Drawing.Point(8, 109)
        Me.rbBeepSpeaker.Name = "rbBeepSpeaker"
        Me.rbBeepSpeaker.Size = New System.Drawing.Size(93, 17)
        Me.rbBeepSpeaker.TabIndex = 4
        Me.rbBeepSpeaker.Text = "Beep Speaker"
        Me.rbBeepSpeaker.UseVisualStyleBackColor = True
        '
        'rbComPort
        '
        Me.rbComPort.AutoSize = True
        Me.rbComPort.Location = New System.Drawing.Point(8, 86)
        Me.rbComPort.Name = "rbComPort"
        Me.rbComPort.Size = New System.Drawing.Size(71, 17)
        Me.rbComPort.TabIndex = 3
        Me.rbComPort.Text = "COM Port"
        Me.rbComPort.UseVisualStyleBackColor = True
        '
        'rbMessageBox
        '
        Me.rbMessageBox.AutoSize = True
        Me.rbMessageBox.Location = New System.Drawing.Point(8, 63)
        Me.rbMessageBox.Name = "rbMessageBox"
        Me.rbMessageBox.Size = New System.Drawing.Size(89, 17)
        Me.rbMessageBox.TabIndex = 2
        Me.rbMessageBox.Text = "Message Box"
        Me.rbMessageBox.UseVisualStyleBackColor = True
        '
        'rbWave
        '
        Me.rbWave.AutoSize = True
        Me.rbWave.Location = New System.Drawing.Point(8, 40)
        Me.rbWave.Name = "rbWave"
        Me.rbWave.Size = New System.Drawing.Size(54, 17)
        Me.rbWave.TabIndex = 1
        Me.rbWave.Text = "Wave"
        Me.rbWave.UseVisualStyleBackColor = True
        '
        'rbNone
        '
        Me.rbNone.AutoSize = True
        Me.rbNone.Checked = True
        Me.rbNone.Location = New System.Drawing.Point(8, 17)
        Me.rbNone.Name = "rbNone"
        Me.rbNone.Size = New System.Drawing.Size(51, 17)
        Me.rbNone.TabIndex = 0
        Me.rbNone.TabStop = True
        Me.rbNone.Text = "None"
        Me.rbNone.UseVisualStyleBackColor = True
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.cboComPort)
        Me.GroupBox2.Controls.Add(Me.Label6)
        Me.GroupBox2.Controls.Add(Me.cbRTS)
        Me.GroupBox2.Controls.Add(Me.cbDTR)
        Me.GroupBox2.Enabled = False
        Me.GroupBox2.Location = New System.Drawing.Point(127, 107)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(135, 87)
        Me.GroupBox2.TabIndex = 7
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Port Setup"
        '
        'cboComPort
        '
        Me.cboComPort.FormattingEnabled = True
        Me.cboComPort.Location = New System.Drawing.Point(22, 33)
        Me.cboComPort.Name = "cboComPort"
        Me.cboComPort.Size = New System.Drawing.Size(83, 21)
        Me.cboComPort.TabIndex = 12
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(21, 17)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(50, 13)
        Me.Label6.TabIndex = 11
        Me.Label6.Text = "Com Port"
        '
        'cbRTS
        '
        Me.cbRTS.AutoSize = True
        Me.cbRTS.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cbRTS.Location = New System.Drawing.Point(6, 60)
        Me.cbRTS.Name = "cbRTS"
        Me.cbRTS.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.cbRTS.Size = New System.Drawing.Size(48, 17)
        Me.cbRTS.TabIndex = 10
        Me.cbRTS.Text = "RTS"
        Me.cbRTS.UseVisualStyleBackColor = True
        '
        'cbDTR
        '
        Me.cbDTR.AutoSize = True
        Me.cbDTR.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cbDTR.Location = New System.Drawing.Point(70, 62)
        Me.cbDTR.Name = "cbDTR"
        Me.cbDTR.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.cbDTR.Size = New System.Drawing.Size(49, 17)
        Me.cbDTR.TabIndex = 9
        Me.cbDTR.Text = "DTR"
        Me.cbDTR.UseVisualStyleBackColor = True
        '
        'btnBrowse
        '
        Me.btnBrowse.Enabled = False
        Me.btnBrowse.Location = New System.Drawing.Point(210, 211)
        Me.btnBrowse.Name = "btnBrowse"
        Me.btnBrowse.Size = New System.Drawing.Size(52, 23)
        Me.btnBrowse.TabIndex = 8
        Me.btnBrowse.Text = "Browse"
        Me.btnBrowse.UseVisualStyleBackColor = True
        '
        'TextBox1
        '
        Me.TextBox1.Enabled = False
        Me.TextBox1.Location = New System.Drawing.Point(17, 214)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(187, 20)
        Me.TextBox1.TabIndex = 9
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Enabled = False
        Me.Label5.Location = New System.Drawing.Point(14, 198)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(99, 13)
        Me.Label5.TabIndex = 10
        Me.Label5.Text = "Wave File Location"
        '
        'btnTest
        '
        Me.btnTest.Enabled = False
        Me.btnTest.Location = New System.Drawing.Point(17, 240)
        Me.btnTest.Name = "btnTest"
        Me.btnTest.Size = New System.Drawing.Size(75, 23)
        Me.btnTest.TabIndex = 11
        Me.btnTest.Text = "Test"
        Me.btnTest.UseVisualStyleBackColor = True
        '
        'btnAccept
        '
        Me.btnAccept.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.btnAccept.Location = New System.Drawing.Point(102, 240)
        Me.btnAccept.Name = "btnAccept"
        Me.btnAccept.Size = New System.Drawing.Size(75, 23)
        Me.btnAccept.TabIndex = 12
        Me.btnAccept.Text = "Accept"
        Me.btnAccept.UseVisualStyleBackColor = True
        '
        'btnDismiss
        '
        Me.btnDismiss.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnDismiss.Location = New System.Drawing.Point(187, 240)
        Me.btnDismiss.Name = "btnDismiss"
        Me.btnDismiss.Size = New System.Drawing.Size(75, 23)
        Me.btnDismiss.TabIndex = 13
        Me.btnDismiss.Text = "Dismiss"
        Me.btnDismiss.UseVisualStyleBackColor = True
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(155, 12)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(63, 13)
        Me.Label4.TabIndex = 15
        Me.Label4.Text = "Bank Name"
        '
        'cboBankName
        '
        Me.cboBankName.FormattingEnabled = True
        Me.cboBankName.Location = New System.Drawing.Point(155, 28)
        Me.cboBankName.Name = "cboBankName"
        Me.cboBankName.Size = New System.Drawing.Size(110, 21)
        Me.cboBankName.TabIndex = 16
        '
        'cboMacroName
        '
        Me.cboMacroName.FormattingEnabled = True
        Me.cboMacroName.Location = New System.Drawing.Point(155, 73)
        Me.cboMacroName.Name = "cboMacroName"
        Me.cboMacroName.Size = New System.Drawing.Size(106, 21)
        Me.cboMacroName.TabIndex = 17
        '
        'AutoCQSetup
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(278, 266)
        Me.Controls.Add(Me.cboMacroName)
        Me.Controls.Add(Me.cboBankName)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.btnDismiss)
        Me.Controls.Add(Me.btnAccept)
        Me.Controls.Add(Me.btnTest)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.TextBox1)
        Me.Controls.Add(Me.btnBrowse)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.udInterval)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "AutoCQSetup"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Auto CQ Setup"
        CType(Me.udInterval, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents udInterval As NumericUpDown
    Friend WithEvents Label1 As Label
    Friend WithEvents Label2 As Label
    Friend WithEvents Label3 As Label
    Friend WithEvents GroupBox1 As GroupBox
    Friend WithEvents rbBeepSpeaker As RadioButton
    Friend WithEvents rbComPort As RadioButton
    Friend WithEvents rbMessageBox As RadioButton
    Friend WithEvents rbWave As RadioButton
    Friend WithEvents rbNone As RadioButton
    Friend WithEvents GroupBox2 As GroupBox
    Friend WithEvents cbRTS As CheckBox
    Friend WithEvents cbDTR As CheckBox
    Friend WithEvents btnBrowse As Button
    Friend WithEvents TextBox1 As TextBox
    Friend WithEvents Label5 As Label
    Friend WithEvents btnTest As Button
    Friend WithEvents btnAccept As Button
    Friend WithEvents btnDismiss As Button
    Friend WithEvents cboComPort As ComboBox
    Friend WithEvents Label6 As Label
    Friend WithEvents Label4 As Label
    Friend WithEvents cboBankName As ComboBox
    Friend WithEvents cboMacroName As ComboBox
End Class
