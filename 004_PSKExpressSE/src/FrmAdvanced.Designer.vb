<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class FrmAdvanced
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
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
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.nudFIFORX = New System.Windows.Forms.NumericUpDown()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.nudFIFOTX = New System.Windows.Forms.NumericUpDown()
        Me.cbShowSync = New System.Windows.Forms.CheckBox()
        Me.cbShowErrMsg = New System.Windows.Forms.CheckBox()
        Me.cbHPF = New System.Windows.Forms.CheckBox()
        Me.cbAGC = New System.Windows.Forms.CheckBox()
        Me.cbMFSKSquelch = New System.Windows.Forms.CheckBox()
        Me.cbMFSKFrequency = New System.Windows.Forms.CheckBox()
        Me.cbRTTYFFT = New System.Windows.Forms.CheckBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.nudAFCLevel = New System.Windows.Forms.NumericUpDown()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.nudAFCWidth = New System.Windows.Forms.NumericUpDown()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.nudCursorMark = New System.Windows.Forms.NumericUpDown()
        Me.FlowLayoutPanel1 = New System.Windows.Forms.FlowLayoutPanel()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.btnOK = New System.Windows.Forms.Button()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.FlowLayoutPanel1.SuspendLayout()
        CType(Me.nudFIFORX, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudFIFOTX, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudAFCLevel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudAFCWidth, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudCursorMark, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.AutoScroll = True
        Me.TableLayoutPanel1.ColumnCount = 2
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 140.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.Label1, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.nudFIFORX, 1, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Label2, 0, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.nudFIFOTX, 1, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.cbShowSync, 0, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.cbShowErrMsg, 0, 3)
        Me.TableLayoutPanel1.Controls.Add(Me.cbHPF, 0, 4)
        Me.TableLayoutPanel1.Controls.Add(Me.cbAGC, 0, 5)
        Me.TableLayoutPanel1.Controls.Add(Me.cbMFSKSquelch, 0, 6)
        Me.TableLayoutPanel1.Controls.Add(Me.cbMFSKFrequency, 0, 7)
        Me.TableLayoutPanel1.Controls.Add(Me.cbRTTYFFT, 0, 8)
        Me.TableLayoutPanel1.Controls.Add(Me.Label3, 0, 9)
        Me.TableLayoutPanel1.Controls.Add(Me.nudAFCLevel, 1, 9)
        Me.TableLayoutPanel1.Controls.Add(Me.Label4, 0, 10)
        Me.TableLayoutPanel1.Controls.Add(Me.nudAFCWidth, 1, 10)
        Me.TableLayoutPanel1.Controls.Add(Me.Label5, 0, 11)
        Me.TableLayoutPanel1.Controls.Add(Me.nudCursorMark, 1, 11)
        Me.TableLayoutPanel1.SetColumnSpan(Me.cbShowSync, 2)
        Me.TableLayoutPanel1.SetColumnSpan(Me.cbShowErrMsg, 2)
        Me.TableLayoutPanel1.SetColumnSpan(Me.cbHPF, 2)
        Me.TableLayoutPanel1.SetColumnSpan(Me.cbAGC, 2)
        Me.TableLayoutPanel1.SetColumnSpan(Me.cbMFSKSquelch, 2)
        Me.TableLayoutPanel1.SetColumnSpan(Me.cbMFSKFrequency, 2)
        Me.TableLayoutPanel1.SetColumnSpan(Me.cbRTTYFFT, 2)
        Me.TableLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 13
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 29.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 29.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 29.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 29.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 29.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 29.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 29.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 29.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 29.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 29.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 29.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 29.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(320, 354)
        Me.TableLayoutPanel1.TabIndex = 0
        '
        'Label1
        '
        Me.Label1.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Label1.AutoSize = True
        Me.Label1.Name = "Label1"
        Me.Label1.Text = "Sound FIFO RX"
        '
        'nudFIFORX
        '
        Me.nudFIFORX.Dock = System.Windows.Forms.DockStyle.Fill
        Me.nudFIFORX.Maximum = New Decimal(New Integer() {32, 0, 0, 0})
        Me.nudFIFORX.Minimum = New Decimal(New Integer() {2, 0, 0, 0})
        Me.nudFIFORX.Name = "nudFIFORX"
        Me.nudFIFORX.TabIndex = 0
        '
        'Label2
        '
        Me.Label2.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Label2.AutoSize = True
        Me.Label2.Name = "Label2"
        Me.Label2.Text = "Sound FIFO TX"
        '
        'nudFIFOTX
        '
        Me.nudFIFOTX.Dock = System.Windows.Forms.DockStyle.Fill
        Me.nudFIFOTX.Maximum = New Decimal(New Integer() {32, 0, 0, 0})
        Me.nudFIFOTX.Minimum = New Decimal(New Integer() {2, 0, 0, 0})
        Me.nudFIFOTX.Name = "nudFIFOTX"
        Me.nudFIFOTX.TabIndex = 1
        '
        'cbShowSync
        '
        Me.cbShowSync.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.cbShowSync.AutoSize = True
        Me.cbShowSync.Name = "cbShowSync"
        Me.cbShowSync.TabIndex = 2
        Me.cbShowSync.Text = "Show sync"
        Me.cbShowSync.UseVisualStyleBackColor = True
        '
        'cbShowErrMsg
        '
        Me.cbShowErrMsg.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.cbShowErrMsg.AutoSize = True
        Me.cbShowErrMsg.Name = "cbShowErrMsg"
        Me.cbShowErrMsg.TabIndex = 3
        Me.cbShowErrMsg.Text = "Show error messages"
        Me.cbShowErrMsg.UseVisualStyleBackColor = True
        '
        'cbHPF
        '
        Me.cbHPF.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.cbHPF.AutoSize = True
        Me.cbHPF.Name = "cbHPF"
        Me.cbHPF.TabIndex = 4
        Me.cbHPF.Text = "High-pass filter"
        Me.cbHPF.UseVisualStyleBackColor = True
        '
        'cbAGC
        '
        Me.cbAGC.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.cbAGC.AutoSize = True
        Me.cbAGC.Name = "cbAGC"
        Me.cbAGC.TabIndex = 5
        Me.cbAGC.Text = "Waterfall AGC"
        Me.cbAGC.UseVisualStyleBackColor = True
        '
        'cbMFSKSquelch
        '
        Me.cbMFSKSquelch.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.cbMFSKSquelch.AutoSize = True
        Me.cbMFSKSquelch.Name = "cbMFSKSquelch"
        Me.cbMFSKSquelch.TabIndex = 6
        Me.cbMFSKSquelch.Text = "MFSK metric squelch"
        Me.cbMFSKSquelch.UseVisualStyleBackColor = True
        '
        'cbMFSKFrequency
        '
        Me.cbMFSKFrequency.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.cbMFSKFrequency.AutoSize = True
        Me.cbMFSKFrequency.Name = "cbMFSKFrequency"
        Me.cbMFSKFrequency.TabIndex = 7
        Me.cbMFSKFrequency.Text = "MFSK centre frequency"
        Me.cbMFSKFrequency.UseVisualStyleBackColor = True
        '
        'cbRTTYFFT
        '
        Me.cbRTTYFFT.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.cbRTTYFFT.AutoSize = True
        Me.cbRTTYFFT.Name = "cbRTTYFFT"
        Me.cbRTTYFFT.TabIndex = 8
        Me.cbRTTYFFT.Text = "RTTY FFT demodulator"
        Me.cbRTTYFFT.UseVisualStyleBackColor = True
        '
        'Label3
        '
        Me.Label3.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Label3.AutoSize = True
        Me.Label3.Name = "Label3"
        Me.Label3.Text = "AFC level"
        '
        'nudAFCLevel
        '
        Me.nudAFCLevel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.nudAFCLevel.Maximum = New Decimal(New Integer() {100, 0, 0, 0})
        Me.nudAFCLevel.Minimum = New Decimal(New Integer() {0, 0, 0, 0})
        Me.nudAFCLevel.Name = "nudAFCLevel"
        Me.nudAFCLevel.TabIndex = 9
        '
        'Label4
        '
        Me.Label4.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Label4.AutoSize = True
        Me.Label4.Name = "Label4"
        Me.Label4.Text = "AFC width (Hz)"
        '
        'nudAFCWidth
        '
        Me.nudAFCWidth.Dock = System.Windows.Forms.DockStyle.Fill
        Me.nudAFCWidth.Maximum = New Decimal(New Integer() {1000, 0, 0, 0})
        Me.nudAFCWidth.Minimum = New Decimal(New Integer() {0, 0, 0, 0})
        Me.nudAFCWidth.Name = "nudAFCWidth"
        Me.nudAFCWidth.TabIndex = 10
        '
        'Label5
        '
        Me.Label5.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Label5.AutoSize = True
        Me.Label5.Name = "Label5"
        Me.Label5.Text = "Mark cursor (Hz)"
        '
        'nudCursorMark
        '
        Me.nudCursorMark.Dock = System.Windows.Forms.DockStyle.Fill
        Me.nudCursorMark.Maximum = New Decimal(New Integer() {3000, 0, 0, 0})
        Me.nudCursorMark.Minimum = New Decimal(New Integer() {0, 0, 0, 0})
        Me.nudCursorMark.Name = "nudCursorMark"
        Me.nudCursorMark.TabIndex = 11
        '
        'FlowLayoutPanel1
        '
        Me.FlowLayoutPanel1.Controls.Add(Me.btnCancel)
        Me.FlowLayoutPanel1.Controls.Add(Me.btnOK)
        Me.FlowLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.FlowLayoutPanel1.FlowDirection = System.Windows.Forms.FlowDirection.RightToLeft
        Me.FlowLayoutPanel1.Location = New System.Drawing.Point(0, 354)
        Me.FlowLayoutPanel1.Name = "FlowLayoutPanel1"
        Me.FlowLayoutPanel1.Size = New System.Drawing.Size(320, 32)
        Me.FlowLayoutPanel1.TabIndex = 1
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 0
        Me.btnCancel.Text = "Cancel"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'btnOK
        '
        Me.btnOK.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(75, 23)
        Me.btnOK.TabIndex = 1
        Me.btnOK.Text = "OK"
        Me.btnOK.UseVisualStyleBackColor = True
        '
        'FrmAdvanced
        '
        Me.AcceptButton = Me.btnOK
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(320, 386)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.Controls.Add(Me.FlowLayoutPanel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmAdvanced"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Advanced Setup"
        CType(Me.nudFIFORX, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudFIFOTX, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudAFCLevel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudAFCWidth, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudCursorMark, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.TableLayoutPanel1.PerformLayout()
        Me.FlowLayoutPanel1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents TableLayoutPanel1 As TableLayoutPanel
    Friend WithEvents Label1 As Label
    Friend WithEvents nudFIFORX As NumericUpDown
    Friend WithEvents Label2 As Label
    Friend WithEvents nudFIFOTX As NumericUpDown
    Friend WithEvents cbShowSync As CheckBox
    Friend WithEvents cbShowErrMsg As CheckBox
    Friend WithEvents cbHPF As CheckBox
    Friend WithEvents cbAGC As CheckBox
    Friend WithEvents cbMFSKSquelch As CheckBox
    Friend WithEvents cbMFSKFrequency As CheckBox
    Friend WithEvents cbRTTYFFT As CheckBox
    Friend WithEvents Label3 As Label
    Friend WithEvents nudAFCLevel As NumericUpDown
    Friend WithEvents Label4 As Label
    Friend WithEvents nudAFCWidth As NumericUpDown
    Friend WithEvents Label5 As Label
    Friend WithEvents nudCursorMark As NumericUpDown
    Friend WithEvents FlowLayoutPanel1 As FlowLayoutPanel
    Friend WithEvents btnCancel As Button
    Friend WithEvents btnOK As Button
End Class
