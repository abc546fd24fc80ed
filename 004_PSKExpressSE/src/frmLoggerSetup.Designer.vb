<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmLoggerSetup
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
        Me.lblHost = New System.Windows.Forms.Label()
        Me.txtHost = New System.Windows.Forms.TextBox()
        Me.lblPort = New System.Windows.Forms.Label()
        Me.txtPort = New System.Windows.Forms.TextBox()
        Me.cbSendMode = New System.Windows.Forms.CheckBox()
        Me.cbAutoTab = New System.Windows.Forms.CheckBox()
        Me.cbAutoBand = New System.Windows.Forms.CheckBox()
        Me.cbSuspendLocal = New System.Windows.Forms.CheckBox()
        Me.cbCATTransmit = New System.Windows.Forms.CheckBox()
        Me.cbShowPrevious = New System.Windows.Forms.CheckBox()
        Me.cbUpdateBandMode = New System.Windows.Forms.CheckBox()
        Me.cbHighlightDupe = New System.Windows.Forms.CheckBox()
        Me.cbReadback = New System.Windows.Forms.CheckBox()
        Me.cbShowDebug = New System.Windows.Forms.CheckBox()
        Me.lblDelay = New System.Windows.Forms.Label()
        Me.udDelay = New System.Windows.Forms.NumericUpDown()
        Me.btnOK = New System.Windows.Forms.Button()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'lblHost
        '
        Me.lblHost.AutoSize = True
        Me.lblHost.Location = New System.Drawing.Point(12, 15)
        Me.lblHost.Name = "lblHost"
        Me.lblHost.Text = "Logger host:"
        '
        'txtHost
        '
        Me.txtHost.Location = New System.Drawing.Point(110, 12)
        Me.txtHost.Name = "txtHost"
        Me.txtHost.Size = New System.Drawing.Size(150, 20)
        Me.txtHost.TabIndex = 0
        '
        'lblPort
        '
        Me.lblPort.AutoSize = True
        Me.lblPort.Location = New System.Drawing.Point(12, 41)
        Me.lblPort.Name = "lblPort"
        Me.lblPort.Text = "Port:"
        '
        'txtPort
        '
        Me.txtPort.Location = New System.Drawing.Point(110, 38)
        Me.txtPort.Name = "txtPort"
        Me.txtPort.Size = New System.Drawing.Size(60, 20)
        Me.txtPort.TabIndex = 1
        '
        'cbSendMode
        '
        Me.cbSendMode.AutoSize = True
        Me.cbSendMode.Location = New System.Drawing.Point(12, 66)
        Me.cbSendMode.Name = "cbSendMode"
        Me.cbSendMode.Text = "Send fields as they are typed"
        Me.cbSendMode.TabIndex = 2
        '
        'cbAutoTab
        '
        Me.cbAutoTab.AutoSize = True
        Me.cbAutoTab.Location = New System.Drawing.Point(12, 90)
        Me.cbAutoTab.Name = "cbAutoTab"
        Me.cbAutoTab.Text = "Auto tab"
        Me.cbAutoTab.TabIndex = 3
        '
        'cbAutoBand
        '
        Me.cbAutoBand.AutoSize = True
        Me.cbAutoBand.Location = New System.Drawing.Point(12, 114)
        Me.cbAutoBand.Name = "cbAutoBand"
        Me.cbAutoBand.Text = "Follow the logger's band"
        Me.cbAutoBand.TabIndex = 4
        '
        'cbSuspendLocal
        '
        Me.cbSuspendLocal.AutoSize = True
        Me.cbSuspendLocal.Location = New System.Drawing.Point(12, 138)
        Me.cbSuspendLocal.Name = "cbSuspendLocal"
        Me.cbSuspendLocal.Text = "Log in the logger only"
        Me.cbSuspendLocal.TabIndex = 5
        '
        'cbCATTransmit
        '
        Me.cbCATTransmit.AutoSize = True
        Me.cbCATTransmit.Location = New System.Drawing.Point(12, 162)
        Me.cbCATTransmit.Name = "cbCATTransmit"
        Me.cbCATTransmit.Text = "PTT through the logger's rig"
        Me.cbCATTransmit.TabIndex = 6
        '
        'cbShowPrevious
        '
        Me.cbShowPrevious.AutoSize = True
        Me.cbShowPrevious.Location = New System.Drawing.Point(12, 186)
        Me.cbShowPrevious.Name = "cbShowPrevious"
        Me.cbShowPrevious.Text = "Show previously worked"
        Me.cbShowPrevious.TabIndex = 7
        '
        'cbUpdateBandMode
        '
        Me.cbUpdateBandMode.AutoSize = True
        Me.cbUpdateBandMode.Location = New System.Drawing.Point(12, 210)
        Me.cbUpdateBandMode.Name = "cbUpdateBandMode"
        Me.cbUpdateBandMode.Text = "Send band and mode to the logger"
        Me.cbUpdateBandMode.TabIndex = 8
        '
        'cbHighlightDupe
        '
        Me.cbHighlightDupe.AutoSize = True
        Me.cbHighlightDupe.Location = New System.Drawing.Point(12, 234)
        Me.cbHighlightDupe.Name = "cbHighlightDupe"
        Me.cbHighlightDupe.Text = "Highlight dupes"
        Me.cbHighlightDupe.TabIndex = 9
        '
        'cbReadback
        '
        Me.cbReadback.AutoSize = True
        Me.cbReadback.Location = New System.Drawing.Point(12, 258)
        Me.cbReadback.Name = "cbReadback"
        Me.cbReadback.Text = "Call sign read-back"
        Me.cbReadback.TabIndex = 10
        '
        'cbShowDebug
        '
        Me.cbShowDebug.AutoSize = True
        Me.cbShowDebug.Location = New System.Drawing.Point(12, 282)
        Me.cbShowDebug.Name = "cbShowDebug"
        Me.cbShowDebug.Text = "Show the link's debug window"
        Me.cbShowDebug.TabIndex = 11
        '
        'lblDelay
        '
        Me.lblDelay.AutoSize = True
        Me.lblDelay.Location = New System.Drawing.Point(12, 309)
        Me.lblDelay.Name = "lblDelay"
        Me.lblDelay.Text = "Delay (1-10):"
        '
        'udDelay
        '
        Me.udDelay.Location = New System.Drawing.Point(110, 306)
        Me.udDelay.Name = "udDelay"
        Me.udDelay.Size = New System.Drawing.Size(60, 20)
        Me.udDelay.Minimum = New Decimal(1)
        Me.udDelay.Maximum = New Decimal(10)
        Me.udDelay.Value = New Decimal(5)
        Me.udDelay.TabIndex = 12
        '
        'btnOK
        '
        Me.btnOK.Location = New System.Drawing.Point(110, 340)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(75, 23)
        Me.btnOK.Text = "OK"
        Me.btnOK.TabIndex = 13
        '
        'btnCancel
        '
        Me.btnCancel.Location = New System.Drawing.Point(191, 340)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.Text = "Cancel"
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.TabIndex = 14
        '
        'frmLoggerSetup
        '
        Me.AcceptButton = Me.btnOK
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(280, 375)
        Me.Controls.Add(Me.lblHost)
        Me.Controls.Add(Me.txtHost)
        Me.Controls.Add(Me.lblPort)
        Me.Controls.Add(Me.txtPort)
        Me.Controls.Add(Me.cbSendMode)
        Me.Controls.Add(Me.cbAutoTab)
        Me.Controls.Add(Me.cbAutoBand)
        Me.Controls.Add(Me.cbSuspendLocal)
        Me.Controls.Add(Me.cbCATTransmit)
        Me.Controls.Add(Me.cbShowPrevious)
        Me.Controls.Add(Me.cbUpdateBandMode)
        Me.Controls.Add(Me.cbHighlightDupe)
        Me.Controls.Add(Me.cbReadback)
        Me.Controls.Add(Me.cbShowDebug)
        Me.Controls.Add(Me.lblDelay)
        Me.Controls.Add(Me.udDelay)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.btnCancel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmLoggerSetup"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Logger Link Setup"
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub

    Friend WithEvents lblHost As System.Windows.Forms.Label
    Friend WithEvents txtHost As System.Windows.Forms.TextBox
    Friend WithEvents lblPort As System.Windows.Forms.Label
    Friend WithEvents txtPort As System.Windows.Forms.TextBox
    Friend WithEvents cbSendMode As System.Windows.Forms.CheckBox
    Friend WithEvents cbAutoTab As System.Windows.Forms.CheckBox
    Friend WithEvents cbAutoBand As System.Windows.Forms.CheckBox
    Friend WithEvents cbSuspendLocal As System.Windows.Forms.CheckBox
    Friend WithEvents cbCATTransmit As System.Windows.Forms.CheckBox
    Friend WithEvents cbShowPrevious As System.Windows.Forms.CheckBox
    Friend WithEvents cbUpdateBandMode As System.Windows.Forms.CheckBox
    Friend WithEvents cbHighlightDupe As System.Windows.Forms.CheckBox
    Friend WithEvents cbReadback As System.Windows.Forms.CheckBox
    Friend WithEvents cbShowDebug As System.Windows.Forms.CheckBox
    Friend WithEvents lblDelay As System.Windows.Forms.Label
    Friend WithEvents udDelay As System.Windows.Forms.NumericUpDown
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
End Class
