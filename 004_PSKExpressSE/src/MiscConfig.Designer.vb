<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class MiscConfig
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
        Me.cbAutoFill = New System.Windows.Forms.CheckBox()
        Me.cbAutoFillRST = New System.Windows.Forms.CheckBox()
        Me.cbAutoFillTenTen = New System.Windows.Forms.CheckBox()
        Me.cbAutoClearLogFields = New System.Windows.Forms.CheckBox()
        Me.cbShowUTC = New System.Windows.Forms.CheckBox()
        Me.cbSlashZero = New System.Windows.Forms.CheckBox()
        Me.cbHighlightCQ = New System.Windows.Forms.CheckBox()
        Me.cbCheckForUpdate = New System.Windows.Forms.CheckBox()
        Me.cbAutoSolar = New System.Windows.Forms.CheckBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.cboDistType = New System.Windows.Forms.ComboBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtSolarURL = New System.Windows.Forms.TextBox()
        Me.btnFont = New System.Windows.Forms.Button()
        Me.btnBackground = New System.Windows.Forms.Button()
        Me.btnLabelColor = New System.Windows.Forms.Button()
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
        Me.TableLayoutPanel1.Controls.Add(Me.cbAutoFill, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.cbAutoFillRST, 0, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.cbAutoFillTenTen, 0, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.cbAutoClearLogFields, 0, 3)
        Me.TableLayoutPanel1.Controls.Add(Me.cbShowUTC, 0, 4)
        Me.TableLayoutPanel1.Controls.Add(Me.cbSlashZero, 0, 5)
        Me.TableLayoutPanel1.Controls.Add(Me.cbHighlightCQ, 0, 6)
        Me.TableLayoutPanel1.Controls.Add(Me.cbCheckForUpdate, 0, 7)
        Me.TableLayoutPanel1.Controls.Add(Me.cbAutoSolar, 0, 8)
        Me.TableLayoutPanel1.Controls.Add(Me.Label1, 0, 9)
        Me.TableLayoutPanel1.Controls.Add(Me.cboDistType, 1, 9)
        Me.TableLayoutPanel1.Controls.Add(Me.Label2, 0, 10)
        Me.TableLayoutPanel1.Controls.Add(Me.txtSolarURL, 1, 10)
        Me.TableLayoutPanel1.Controls.Add(Me.btnFont, 0, 11)
        Me.TableLayoutPanel1.Controls.Add(Me.btnBackground, 0, 12)
        Me.TableLayoutPanel1.Controls.Add(Me.btnLabelColor, 0, 13)
        Me.TableLayoutPanel1.SetColumnSpan(Me.cbAutoFill, 2)
        Me.TableLayoutPanel1.SetColumnSpan(Me.cbAutoFillRST, 2)
        Me.TableLayoutPanel1.SetColumnSpan(Me.cbAutoFillTenTen, 2)
        Me.TableLayoutPanel1.SetColumnSpan(Me.cbAutoClearLogFields, 2)
        Me.TableLayoutPanel1.SetColumnSpan(Me.cbShowUTC, 2)
        Me.TableLayoutPanel1.SetColumnSpan(Me.cbSlashZero, 2)
        Me.TableLayoutPanel1.SetColumnSpan(Me.cbHighlightCQ, 2)
        Me.TableLayoutPanel1.SetColumnSpan(Me.cbCheckForUpdate, 2)
        Me.TableLayoutPanel1.SetColumnSpan(Me.cbAutoSolar, 2)
        Me.TableLayoutPanel1.SetColumnSpan(Me.btnFont, 2)
        Me.TableLayoutPanel1.SetColumnSpan(Me.btnBackground, 2)
        Me.TableLayoutPanel1.SetColumnSpan(Me.btnLabelColor, 2)
        Me.TableLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 15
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
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 29.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 29.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(380, 412)
        Me.TableLayoutPanel1.TabIndex = 0
        '
        'cbAutoFill
        '
        Me.cbAutoFill.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.cbAutoFill.AutoSize = True
        Me.cbAutoFill.Name = "cbAutoFill"
        Me.cbAutoFill.TabIndex = 0
        Me.cbAutoFill.Text = "Auto fill the log fields from the look-up"
        Me.cbAutoFill.UseVisualStyleBackColor = True
        '
        'cbAutoFillRST
        '
        Me.cbAutoFillRST.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.cbAutoFillRST.AutoSize = True
        Me.cbAutoFillRST.Name = "cbAutoFillRST"
        Me.cbAutoFillRST.TabIndex = 1
        Me.cbAutoFillRST.Text = "Auto fill RST (599)"
        Me.cbAutoFillRST.UseVisualStyleBackColor = True
        '
        'cbAutoFillTenTen
        '
        Me.cbAutoFillTenTen.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.cbAutoFillTenTen.AutoSize = True
        Me.cbAutoFillTenTen.Name = "cbAutoFillTenTen"
        Me.cbAutoFillTenTen.TabIndex = 2
        Me.cbAutoFillTenTen.Text = "Auto fill 10-10"
        Me.cbAutoFillTenTen.UseVisualStyleBackColor = True
        '
        'cbAutoClearLogFields
        '
        Me.cbAutoClearLogFields.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.cbAutoClearLogFields.AutoSize = True
        Me.cbAutoClearLogFields.Name = "cbAutoClearLogFields"
        Me.cbAutoClearLogFields.TabIndex = 3
        Me.cbAutoClearLogFields.Text = "Clear the log fields after logging"
        Me.cbAutoClearLogFields.UseVisualStyleBackColor = True
        '
        'cbShowUTC
        '
        Me.cbShowUTC.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.cbShowUTC.AutoSize = True
        Me.cbShowUTC.Name = "cbShowUTC"
        Me.cbShowUTC.TabIndex = 4
        Me.cbShowUTC.Text = "Show UTC time"
        Me.cbShowUTC.UseVisualStyleBackColor = True
        '
        'cbSlashZero
        '
        Me.cbSlashZero.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.cbSlashZero.AutoSize = True
        Me.cbSlashZero.Name = "cbSlashZero"
        Me.cbSlashZero.TabIndex = 5
        Me.cbSlashZero.Text = "Slashed zero"
        Me.cbSlashZero.UseVisualStyleBackColor = True
        '
        'cbHighlightCQ
        '
        Me.cbHighlightCQ.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.cbHighlightCQ.AutoSize = True
        Me.cbHighlightCQ.Name = "cbHighlightCQ"
        Me.cbHighlightCQ.TabIndex = 6
        Me.cbHighlightCQ.Text = "Highlight CQ"
        Me.cbHighlightCQ.UseVisualStyleBackColor = True
        '
        'cbCheckForUpdate
        '
        Me.cbCheckForUpdate.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.cbCheckForUpdate.AutoSize = True
        Me.cbCheckForUpdate.Name = "cbCheckForUpdate"
        Me.cbCheckForUpdate.TabIndex = 7
        Me.cbCheckForUpdate.Text = "Check for updates"
        Me.cbCheckForUpdate.UseVisualStyleBackColor = True
        '
        'cbAutoSolar
        '
        Me.cbAutoSolar.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.cbAutoSolar.AutoSize = True
        Me.cbAutoSolar.Name = "cbAutoSolar"
        Me.cbAutoSolar.TabIndex = 8
        Me.cbAutoSolar.Text = "Update solar data automatically"
        Me.cbAutoSolar.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Label1.AutoSize = True
        Me.Label1.Name = "Label1"
        Me.Label1.Text = "Distance unit"
        '
        'cboDistType
        '
        Me.cboDistType.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cboDistType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboDistType.FormattingEnabled = True
        Me.cboDistType.Name = "cboDistType"
        Me.cboDistType.TabIndex = 9
        '
        'Label2
        '
        Me.Label2.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Label2.AutoSize = True
        Me.Label2.Name = "Label2"
        Me.Label2.Text = "Solar data URL"
        '
        'txtSolarURL
        '
        Me.txtSolarURL.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtSolarURL.Name = "txtSolarURL"
        Me.txtSolarURL.TabIndex = 10
        '
        'btnFont
        '
        Me.btnFont.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.btnFont.Size = New System.Drawing.Size(150, 23)
        Me.btnFont.Name = "btnFont"
        Me.btnFont.TabIndex = 11
        Me.btnFont.Text = "Form font..."
        Me.btnFont.UseVisualStyleBackColor = True
        '
        'btnBackground
        '
        Me.btnBackground.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.btnBackground.Size = New System.Drawing.Size(150, 23)
        Me.btnBackground.Name = "btnBackground"
        Me.btnBackground.TabIndex = 12
        Me.btnBackground.Text = "Form background..."
        Me.btnBackground.UseVisualStyleBackColor = True
        '
        'btnLabelColor
        '
        Me.btnLabelColor.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.btnLabelColor.Size = New System.Drawing.Size(150, 23)
        Me.btnLabelColor.Name = "btnLabelColor"
        Me.btnLabelColor.TabIndex = 13
        Me.btnLabelColor.Text = "Label font colour..."
        Me.btnLabelColor.UseVisualStyleBackColor = True
        '
        'FlowLayoutPanel1
        '
        Me.FlowLayoutPanel1.Controls.Add(Me.btnCancel)
        Me.FlowLayoutPanel1.Controls.Add(Me.btnOK)
        Me.FlowLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.FlowLayoutPanel1.FlowDirection = System.Windows.Forms.FlowDirection.RightToLeft
        Me.FlowLayoutPanel1.Location = New System.Drawing.Point(0, 412)
        Me.FlowLayoutPanel1.Name = "FlowLayoutPanel1"
        Me.FlowLayoutPanel1.Size = New System.Drawing.Size(380, 32)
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
        'MiscConfig
        '
        Me.AcceptButton = Me.btnOK
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(380, 444)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.Controls.Add(Me.FlowLayoutPanel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "MiscConfig"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Misc Setup"
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.TableLayoutPanel1.PerformLayout()
        Me.FlowLayoutPanel1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents TableLayoutPanel1 As TableLayoutPanel
    Friend WithEvents cbAutoFill As CheckBox
    Friend WithEvents cbAutoFillRST As CheckBox
    Friend WithEvents cbAutoFillTenTen As CheckBox
    Friend WithEvents cbAutoClearLogFields As CheckBox
    Friend WithEvents cbShowUTC As CheckBox
    Friend WithEvents cbSlashZero As CheckBox
    Friend WithEvents cbHighlightCQ As CheckBox
    Friend WithEvents cbCheckForUpdate As CheckBox
    Friend WithEvents cbAutoSolar As CheckBox
    Friend WithEvents Label1 As Label
    Friend WithEvents cboDistType As ComboBox
    Friend WithEvents Label2 As Label
    Friend WithEvents txtSolarURL As TextBox
    Friend WithEvents btnFont As Button
    Friend WithEvents btnBackground As Button
    Friend WithEvents btnLabelColor As Button
    Friend WithEvents FlowLayoutPanel1 As FlowLayoutPanel
    Friend WithEvents btnCancel As Button
    Friend WithEvents btnOK As Button
End Class
