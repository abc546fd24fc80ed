<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMacroEditor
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

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.lblLabel = New System.Windows.Forms.Label()
        Me.txtLabel = New System.Windows.Forms.TextBox()
        Me.lblMacro = New System.Windows.Forms.Label()
        Me.txtMacro = New System.Windows.Forms.TextBox()
        Me.btnOK = New System.Windows.Forms.Button()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'lblLabel
        '
        Me.lblLabel.AutoSize = True
        Me.lblLabel.Location = New System.Drawing.Point(12, 12)
        Me.lblLabel.Name = "lblLabel"
        Me.lblLabel.Text = "Button label:"
        '
        'txtLabel
        '
        Me.txtLabel.Location = New System.Drawing.Point(12, 30)
        Me.txtLabel.Name = "txtLabel"
        Me.txtLabel.Size = New System.Drawing.Size(150, 20)
        Me.txtLabel.TabIndex = 0
        '
        'lblMacro
        '
        Me.lblMacro.AutoSize = True
        Me.lblMacro.Location = New System.Drawing.Point(12, 60)
        Me.lblMacro.Name = "lblMacro"
        Me.lblMacro.Text = "Macro text (<TX> <RX> <CALL> <NAME> <RST> <MYCALL> ...):"
        '
        'txtMacro
        '
        Me.txtMacro.Location = New System.Drawing.Point(12, 78)
        Me.txtMacro.Multiline = True
        Me.txtMacro.Name = "txtMacro"
        Me.txtMacro.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtMacro.Size = New System.Drawing.Size(400, 120)
        Me.txtMacro.TabIndex = 1
        '
        'btnOK
        '
        Me.btnOK.Location = New System.Drawing.Point(256, 210)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(75, 23)
        Me.btnOK.TabIndex = 2
        Me.btnOK.Text = "OK"
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Location = New System.Drawing.Point(337, 210)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 3
        Me.btnCancel.Text = "Cancel"
        '
        'frmMacroEditor
        '
        Me.AcceptButton = Me.btnOK
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(424, 245)
        Me.Controls.Add(Me.lblLabel)
        Me.Controls.Add(Me.txtLabel)
        Me.Controls.Add(Me.lblMacro)
        Me.Controls.Add(Me.txtMacro)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.btnCancel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmMacroEditor"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Macro"
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub

    Friend WithEvents lblLabel As System.Windows.Forms.Label
    Friend WithEvents txtLabel As System.Windows.Forms.TextBox
    Friend WithEvents lblMacro As System.Windows.Forms.Label
    Friend WithEvents txtMacro As System.Windows.Forms.TextBox
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
End Class
