<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class SoundConfig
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
        Me.cboDeviceIn = New System.Windows.Forms.ComboBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.cboDeviceOut = New System.Windows.Forms.ComboBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.cboPTTPort = New System.Windows.Forms.ComboBox()
        Me.cbPTTRTS = New System.Windows.Forms.CheckBox()
        Me.cbPTTDTR = New System.Windows.Forms.CheckBox()
        Me.cbSoftwarePTT = New System.Windows.Forms.CheckBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.cboTFSKPort = New System.Windows.Forms.ComboBox()
        Me.FlowLayoutPanel1 = New System.Windows.Forms.FlowLayoutPanel()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.btnOK = New System.Windows.Forms.Button()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.FlowLayoutPanel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.AutoScroll = True
        Me.TableLayoutPanel1.ColumnCount = 2
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 120.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.Label1, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.cboDeviceIn, 1, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Label2, 0, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.cboDeviceOut, 1, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.Label3, 0, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.cboPTTPort, 1, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.cbPTTRTS, 0, 3)
        Me.TableLayoutPanel1.Controls.Add(Me.cbPTTDTR, 0, 4)
        Me.TableLayoutPanel1.Controls.Add(Me.cbSoftwarePTT, 1, 4)
        Me.TableLayoutPanel1.Controls.Add(Me.Label4, 0, 5)
        Me.TableLayoutPanel1.Controls.Add(Me.cboTFSKPort, 1, 5)
        Me.TableLayoutPanel1.SetColumnSpan(Me.cbPTTRTS, 2)
        Me.TableLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 7
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 29.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 29.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 29.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 29.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 29.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 29.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(400, 180)
        Me.TableLayoutPanel1.TabIndex = 0
        '
        'Label1
        '
        Me.Label1.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Label1.AutoSize = True
        Me.Label1.Name = "Label1"
        Me.Label1.Text = "Sound input"
        '
        'cboDeviceIn
        '
        Me.cboDeviceIn.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cboDeviceIn.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboDeviceIn.FormattingEnabled = True
        Me.cboDeviceIn.Name = "cboDeviceIn"
        Me.cboDeviceIn.TabIndex = 0
        '
        'Label2
        '
        Me.Label2.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Label2.AutoSize = True
        Me.Label2.Name = "Label2"
        Me.Label2.Text = "Sound output"
        '
        'cboDeviceOut
        '
        Me.cboDeviceOut.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cboDeviceOut.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboDeviceOut.FormattingEnabled = True
        Me.cboDeviceOut.Name = "cboDeviceOut"
        Me.cboDeviceOut.TabIndex = 1
        '
        'Label3
        '
        Me.Label3.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Label3.AutoSize = True
        Me.Label3.Name = "Label3"
        Me.Label3.Text = "PTT port"
        '
        'cboPTTPort
        '
        Me.cboPTTPort.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cboPTTPort.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboPTTPort.FormattingEnabled = True
        Me.cboPTTPort.Name = "cboPTTPort"
        Me.cboPTTPort.TabIndex = 2
        '
        'cbPTTRTS
        '
        Me.cbPTTRTS.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.cbPTTRTS.AutoSize = True
        Me.cbPTTRTS.Name = "cbPTTRTS"
        Me.cbPTTRTS.TabIndex = 3
        Me.cbPTTRTS.Text = "PTT on RTS"
        Me.cbPTTRTS.UseVisualStyleBackColor = True
        '
        'cbPTTDTR
        '
        Me.cbPTTDTR.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.cbPTTDTR.AutoSize = True
        Me.cbPTTDTR.Name = "cbPTTDTR"
        Me.cbPTTDTR.TabIndex = 4
        Me.cbPTTDTR.Text = "PTT on DTR"
        Me.cbPTTDTR.UseVisualStyleBackColor = True
        '
        'cbSoftwarePTT
        '
        Me.cbSoftwarePTT.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.cbSoftwarePTT.AutoSize = True
        Me.cbSoftwarePTT.Name = "cbSoftwarePTT"
        Me.cbSoftwarePTT.TabIndex = 5
        Me.cbSoftwarePTT.Text = "PTT by CAT"
        Me.cbSoftwarePTT.UseVisualStyleBackColor = True
        '
        'Label4
        '
        Me.Label4.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Label4.AutoSize = True
        Me.Label4.Name = "Label4"
        Me.Label4.Text = "TinyFSK COM port"
        '
        'cboTFSKPort
        '
        Me.cboTFSKPort.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cboTFSKPort.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboTFSKPort.FormattingEnabled = True
        Me.cboTFSKPort.Name = "cboTFSKPort"
        Me.cboTFSKPort.TabIndex = 6
        '
        'FlowLayoutPanel1
        '
        Me.FlowLayoutPanel1.Controls.Add(Me.btnCancel)
        Me.FlowLayoutPanel1.Controls.Add(Me.btnOK)
        Me.FlowLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.FlowLayoutPanel1.FlowDirection = System.Windows.Forms.FlowDirection.RightToLeft
        Me.FlowLayoutPanel1.Location = New System.Drawing.Point(0, 180)
        Me.FlowLayoutPanel1.Name = "FlowLayoutPanel1"
        Me.FlowLayoutPanel1.Size = New System.Drawing.Size(400, 32)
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
        'SoundConfig
        '
        Me.AcceptButton = Me.btnOK
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(400, 212)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.Controls.Add(Me.FlowLayoutPanel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "SoundConfig"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Sound Card and PTT Setup"
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.TableLayoutPanel1.PerformLayout()
        Me.FlowLayoutPanel1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents TableLayoutPanel1 As TableLayoutPanel
    Friend WithEvents Label1 As Label
    Friend WithEvents cboDeviceIn As ComboBox
    Friend WithEvents Label2 As Label
    Friend WithEvents cboDeviceOut As ComboBox
    Friend WithEvents Label3 As Label
    Friend WithEvents cboPTTPort As ComboBox
    Friend WithEvents cbPTTRTS As CheckBox
    Friend WithEvents cbPTTDTR As CheckBox
    Friend WithEvents cbSoftwarePTT As CheckBox
    Friend WithEvents Label4 As Label
    Friend WithEvents cboTFSKPort As ComboBox
    Friend WithEvents FlowLayoutPanel1 As FlowLayoutPanel
    Friend WithEvents btnCancel As Button
    Friend WithEvents btnOK As Button
End Class
