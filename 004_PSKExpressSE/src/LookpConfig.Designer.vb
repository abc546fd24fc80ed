<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class LookpConfig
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
        Me.components = New System.ComponentModel.Container
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel
        Me.btnCancel = New System.Windows.Forms.Button
        Me.btnAccept = New System.Windows.Forms.Button
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.TableLayoutPanel4 = New System.Windows.Forms.TableLayoutPanel
        Me.rbHamQTH = New System.Windows.Forms.RadioButton
        Me.rbBuck = New System.Windows.Forms.RadioButton
        Me.rbQRZXML = New System.Windows.Forms.RadioButton
        Me.rbQRZ = New System.Windows.Forms.RadioButton
        Me.rbFCCLookup = New System.Windows.Forms.RadioButton
        Me.rbHamcallRemote = New System.Windows.Forms.RadioButton
        Me.rbHamcallLocal = New System.Windows.Forms.RadioButton
        Me.rbNone = New System.Windows.Forms.RadioButton
        Me.gbBuck = New System.Windows.Forms.GroupBox
        Me.TableLayoutPanel3 = New System.Windows.Forms.TableLayoutPanel
        Me.Label40 = New System.Windows.Forms.Label
        Me.txtBuckLoc = New System.Windows.Forms.TextBox
        Me.btnBuck = New System.Windows.Forms.Button
        Me.Label3 = New System.Windows.Forms.Label
        Me.gbQRZ = New System.Windows.Forms.GroupBox
        Me.TableLayoutPanel2 = New System.Windows.Forms.TableLayoutPanel
        Me.txtqrzxmlpass = New System.Windows.Forms.TextBox
        Me.txtqrzxmlid = New System.Windows.Forms.TextBox
        Me.Label38 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.TableLayoutPanel1.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.TableLayoutPanel4.SuspendLayout()
        Me.gbBuck.SuspendLayout()
        Me.TableLayoutPanel3.SuspendLayout()
        Me.gbQRZ.SuspendLayout()
        Me.TableLayoutPanel2.SuspendLayout()
        Me.SuspendLayout()
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.AutoSize = True
        Me.TableLayoutPanel1.ColumnCount = 2
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle)
        Me.TableLayoutPanel1.Controls.Add(Me.btnCancel, 1, 3)
        Me.TableLayoutPanel1.Controls.Add(Me.btnAccept, 0, 3)
        Me.TableLayoutPanel1.Controls.Add(Me.GroupBox1, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.gbBuck, 0, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.gbQRZ, 0, 2)
        Me.TableLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 4
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle)
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle)
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle)
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle)
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(283, 309)
        Me.TableLayoutPanel1.TabIndex = 0
        '
        'btnCancel
        '
        Me.btnCancel.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Location = New System.Drawing.Point(205, 304)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 0
        Me.btnCancel.Text = "Cancel"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'btnAccept
        '
        Me.btnAccept.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.btnAccept.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.btnAccept.Location = New System.Drawing.Point(124, 304)
        Me.btnAccept.Name = "btnAccept"
        Me.btnAccept.Size = New System.Drawing.Size(75, 23)
        Me.btnAccept.TabIndex = 1
        Me.btnAccept.Text = "Accept"
        Me.btnAccept.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.AutoSize = True
        Me.TableLayoutPanel1.SetColumnSpan(Me.GroupBox1, 2)
        Me.GroupBox1.Controls.Add(Me.TableLayoutPanel4)
        Me.GroupBox1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox1.Location = New System.Drawing.Point(3, 3)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(277, 111)
        Me.GroupBox1.TabIndex = 2
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Loockup"
        '
        'TableLayoutPanel4
        '
        Me.TableLayoutPanel4.AutoSize = True
        Me.TableLayoutPanel4.ColumnCount = 2
        Me.TableLayoutPanel4.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel4.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel4.Controls.Add(Me.rbHamQTH, 0, 3)
        Me.TableLayoutPanel4.Controls.Add(Me.rbBuck, 0, 2)
        Me.TableLayoutPanel4.Controls.Add(Me.rbQRZXML, 0, 1)
        Me.TableLayoutPanel4.Controls.Add(Me.rbQRZ, 0, 0)
        Me.TableLayoutPanel4.Controls.Add(Me.rbFCCLookup, 0, 3)
        Me.TableLayoutPanel4.Controls.Add(Me.rbHamcallRemote, 0, 2)
        Me.TableLayoutPanel4.Controls.Add(Me.rbHamcallLocal, 0, 1)
        Me.TableLayoutPanel4.Controls.Add(Me.rbNone, 0, 0)
        Me.TableLayoutPanel4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel4.Location = New System.Drawing.Point(3, 16)
        Me.TableLayoutPanel4.Name = "TableLayoutPanel4"
        Me.TableLayoutPanel4.RowCount = 4
        Me.TableLayoutPanel4.RowStyles.Add(New System.Windows.Forms.RowStyle)
        Me.TableLayoutPanel4.RowStyles.Add(New System.Windows.Forms.RowStyle)
        Me.TableLayoutPanel4.RowStyles.Add(New System.Windows.Forms.RowStyle)
        Me.TableLayoutPanel4.RowStyles.Add(New System.Windows.Forms.RowStyle)
        Me.TableLayoutPanel4.Size = New System.Drawing.Size(271, 92)
        Me.TableLayoutPanel4.TabIndex = 0
        '
        'rbHamQTH
        '
        Me.rbHamQTH.AutoSize = True
        Me.rbHamQTH.Location = New System.Drawing.Point(3, 72)
        Me.rbHamQTH.Name = "rbHamQTH"
        Me.rbHamQTH.Size = New System.Drawing.Size(70, 17)
        Me.rbHamQTH.TabIndex = 8
        Me.rbHamQTH.TabStop = True
        Me.rbHamQTH.Tag = "7"
        Me.rbHamQTH.Text = "HamQTH"
        Me.rbHamQTH.UseVisualStyleBackColor = True
        Me.rbHamQTH.Visible = False
        '
        'rbBuck
        '
        Me.rbBuck.AutoSize = True
        Me.rbBuck.Location = New System.Drawing.Point(138, 49)
        Me.rbBuck.Name = "rbBuck"
        Me.rbBuck.Size = New System.Drawing.Size(68, 17)
        Me.rbBuck.TabIndex = 7
        Me.rbBuck.TabStop = True
        Me.rbBuck.Tag = "5"
        Me.rbBuck.Text = "Buck CD"
        Me.rbBuck.UseVisualStyleBackColor = True
        '
        'rbQRZXML
        '
        Me.rbQRZXML.AutoSize = True
        Me.rbQRZXML.Location = New System.Drawing.Point(138, 26)
        Me.rbQRZXML.Name = "rbQRZXML"
        Me.rbQRZXML.Size = New System.Drawing.Size(73, 17)
        Me.rbQRZXML.TabIndex = 6
        Me.rbQRZXML.TabStop = True
        Me.rbQRZXML.Tag = "6"
        Me.rbQRZXML.Text = "QRZ XML"
        Me.rbQRZXML.UseVisualStyleBackColor = True
        '
        'rbQRZ
        '
        Me.rbQRZ.AutoSize = True
        Me.rbQRZ.Location = New System.Drawing.Point(138, 3)
        Me.rbQRZ.Name = "rbQRZ"
        Me.rbQRZ.Size = New System.Drawing.Size(66, 17)
        Me.rbQRZ.TabIndex = 5
        Me.rbQRZ.TabStop = True
        Me.rbQRZ.Tag = "4"
        Me.rbQRZ.Text = "QRZ CD"
        Me.rbQRZ.UseVisualStyleBackColor = True
        '
        'rbFCCLookup
        '
        Me.rbFCCLookup.AutoSize = True
        Me.rbFCCLookup.Location = New System.Drawing.Point(138, 72)
        Me.rbFCCLookup.Name = "rbFCCLookup"
        Me.rbFCCLookup.Size = New System.Drawing.Size(81, 17)
        Me.rbFCCLookup.TabIndex = 4
        Me.rbFCCLookup.TabStop = True
        Me.rbFCCLookup.Tag = "3"
        Me.rbFCCLookup.Text = "FCCLookup"
        Me.rbFCCLookup.UseVisualStyleBackColor = True
        '
        'rbHamcallRemote
        '
        Me.rbHamcallRemote.AutoSize = True
        Me.rbHamcallRemote.Location = New System.Drawing.Point(3, 49)
        Me.rbHamcallRemote.Name = "rbHamcallRemote"
        Me.rbHamcallRemote.Size = New System.Drawing.Size(91, 17)
        Me.rbHamcallRemote.TabIndex = 3
        Me.rbHamcallRemote.Tag = "2"
        Me.rbHamcallRemote.Text = "Hamcall (Rmt)"
        Me.rbHamcallRemote.UseVisualStyleBackColor = True
        '
        'rbHamcallLocal
        '
        Me.rbHamcallLocal.AutoSize = True
        Me.rbHamcallLocal.Location = New System.Drawing.Point(3, 26)
        Me.rbHamcallLocal.Name = "rbHamcallLocal"
        Me.rbHamcallLocal.Size = New System.Drawing.Size(98, 17)
        Me.rbHamcallLocal.TabIndex = 2
        Me.rbHamcallLocal.Tag = "1"
        Me.rbHamcallLocal.Text = "Hamcall (Local)"
        Me.rbHamcallLocal.UseVisualStyleBackColor = True
        '
        'rbNone
        '
        Me.rbNone.AutoSize = True
        Me.rbNone.Checked = True
        Me.rbNone.Location = New System.Drawing.Point(3, 3)
        Me.rbNone.Name = "rbNone"
        Me.rbNone.Size = New System.Drawing.Size(51, 17)
        Me.rbNone.TabIndex = 1
        Me.rbNone.TabStop = True
        Me.rbNone.Tag = "0"
        Me.rbNone.Text = "None"
        Me.rbNone.UseVisualStyleBackColor = True
        '
        'gbBuck
        '
        Me.gbBuck.AutoSize = True
        Me.TableLayoutPanel1.SetColumnSpan(Me.gbBuck, 2)
        Me.gbBuck.Controls.Add(Me.TableLayoutPanel3)
        Me.gbBuck.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gbBuck.Location = New System.Drawing.Point(3, 120)
        Me.gbBuck.Name = "gbBuck"
        Me.gbBuck.Size = New System.Drawing.Size(277, 81)
        Me.gbBuck.TabIndex = 3
        Me.gbBuck.TabStop = False
        Me.gbBuck.Text = "Buckmaster Configuration"
        Me.gbBuck.Visible = False
        '
        'TableLayoutPanel3
        '
        Me.TableLayoutPanel3.AutoSize = True
        Me.TableLayoutPanel3.ColumnCount = 2
        Me.TableLayoutPanel3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle)
        Me.TableLayoutPanel3.Controls.Add(Me.Label40, 0, 2)
        Me.TableLayoutPanel3.Controls.Add(Me.txtBuckLoc, 0, 1)
        Me.TableLayoutPanel3.Controls.Add(Me.btnBuck, 1, 1)
        Me.TableLayoutPanel3.Controls.Add(Me.Label3, 0, 0)
        Me.TableLayoutPanel3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel3.Location = New System.Drawing.Point(3, 16)
        Me.TableLayoutPanel3.Name = "TableLayoutPanel3"
        Me.TableLayoutPanel3.RowCount = 3
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle)
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle)
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel3.Size = New System.Drawing.Size(271, 62)
        Me.TableLayoutPanel3.TabIndex = 0
        '
        'Label40
        '
        Me.Label40.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label40.AutoSize = True
        Me.TableLayoutPanel3.SetColumnSpan(Me.Label40, 2)
        Me.Label40.ForeColor = System.Drawing.Color.Blue
        Me.Label40.Location = New System.Drawing.Point(3, 45)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(265, 13)
        Me.Label40.TabIndex = 5
        Me.Label40.Text = "Visit the Buckmaster Web Site"
        Me.Label40.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtBuckLoc
        '
        Me.txtBuckLoc.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtBuckLoc.Location = New System.Drawing.Point(3, 17)
        Me.txtBuckLoc.Name = "txtBuckLoc"
        Me.txtBuckLoc.Size = New System.Drawing.Size(235, 20)
        Me.txtBuckLoc.TabIndex = 4
        '
        'btnBuck
        '
        Me.btnBuck.Location = New System.Drawing.Point(244, 16)
        Me.btnBuck.Name = "btnBuck"
        Me.btnBuck.Size = New System.Drawing.Size(24, 23)
        Me.btnBuck.TabIndex = 3
        Me.btnBuck.Text = "..."
        Me.btnBuck.UseVisualStyleBackColor = True
        '
        'Label3
        '
        Me.Label3.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Label3.AutoSize = True
        Me.TableLayoutPanel3.SetColumnSpan(Me.Label3, 2)
        Me.Label3.Location = New System.Drawing.Point(3, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(226, 13)
        Me.Label3.TabIndex = 0
        Me.Label3.Text = "Location of the Buckmaster Database (\ham0)"
        '
        'gbQRZ
        '
        Me.gbQRZ.AutoSize = True
        Me.TableLayoutPanel1.SetColumnSpan(Me.gbQRZ, 2)
        Me.gbQRZ.Controls.Add(Me.TableLayoutPanel2)
        Me.gbQRZ.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gbQRZ.Location = New System.Drawing.Point(3, 207)
        Me.gbQRZ.Name = "gbQRZ"
        Me.gbQRZ.Size = New System.Drawing.Size(277, 91)
        Me.gbQRZ.TabIndex = 4
        Me.gbQRZ.TabStop = False
        Me.gbQRZ.Text = "QRZ XML Database Subscription Login"
        Me.gbQRZ.Visible = False
        '
        'TableLayoutPanel2
        '
        Me.TableLayoutPanel2.AutoSize = True
        Me.TableLayoutPanel2.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.TableLayoutPanel2.ColumnCount = 2
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel2.Controls.Add(Me.txtqrzxmlpass, 1, 1)
        Me.TableLayoutPanel2.Controls.Add(Me.txtqrzxmlid, 0, 1)
        Me.TableLayoutPanel2.Controls.Add(Me.Label38, 0, 2)
        Me.TableLayoutPanel2.Controls.Add(Me.Label1, 0, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.Label2, 1, 0)
        Me.TableLayoutPanel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel2.Location = New System.Drawing.Point(3, 16)
        Me.TableLayoutPanel2.Name = "TableLayoutPanel2"
        Me.TableLayoutPanel2.RowCount = 4
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle)
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle)
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle)
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel2.Size = New System.Drawing.Size(271, 72)
        Me.TableLayoutPanel2.TabIndex = 0
        '
        'txtqrzxmlpass
        '
        Me.txtqrzxmlpass.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtqrzxmlpass.Location = New System.Drawing.Point(138, 16)
        Me.txtqrzxmlpass.Name = "txtqrzxmlpass"
        Me.txtqrzxmlpass.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtqrzxmlpass.Size = New System.Drawing.Size(130, 20)
        Me.txtqrzxmlpass.TabIndex = 7
        Me.ToolTip1.SetToolTip(Me.txtqrzxmlpass, "With cursor inside this box, press the Alt key to toggle the password to plain te" & _
                "xt and back")
        '
        'txtqrzxmlid
        '
        Me.txtqrzxmlid.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtqrzxmlid.Location = New System.Drawing.Point(3, 16)
        Me.txtqrzxmlid.Name = "txtqrzxmlid"
        Me.txtqrzxmlid.Size = New System.Drawing.Size(129, 20)
        Me.txtqrzxmlid.TabIndex = 6
        '
        'Label38
        '
        Me.Label38.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label38.AutoSize = True
        Me.TableLayoutPanel2.SetColumnSpan(Me.Label38, 2)
        Me.Label38.ForeColor = System.Drawing.Color.Blue
        Me.Label38.Location = New System.Drawing.Point(3, 39)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(265, 13)
        Me.Label38.TabIndex = 5
        Me.Label38.Text = "Visit the QRZ XML Data Subscription Page"
        Me.Label38.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label1
        '
        Me.Label1.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(3, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(47, 13)
        Me.Label1.TabIndex = 8
        Me.Label1.Text = "Login ID"
        '
        'Label2
        '
        Me.Label2.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(138, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(53, 13)
        Me.Label2.TabIndex = 9
        Me.Label2.Text = "Password"
        '
        'LookpConfig
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoSize = True
        Me.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.ClientSize = New System.Drawing.Size(283, 309)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Name = "LookpConfig"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Lookup Config"
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.TableLayoutPanel1.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.TableLayoutPanel4.ResumeLayout(False)
        Me.TableLayoutPanel4.PerformLayout()
        Me.gbBuck.ResumeLayout(False)
        Me.gbBuck.PerformLayout()
        Me.TableLayoutPanel3.ResumeLayout(False)
        Me.TableLayoutPanel3.PerformLayout()
        Me.gbQRZ.ResumeLayout(False)
        Me.gbQRZ.PerformLayout()
        Me.TableLayoutPanel2.ResumeLayout(False)
        Me.TableLayoutPanel2.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents btnAccept As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents gbBuck As System.Windows.Forms.GroupBox
    Friend WithEvents gbQRZ As System.Windows.Forms.GroupBox
    Friend WithEvents TableLayoutPanel3 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents TableLayoutPanel2 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents TableLayoutPanel4 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Label38 As System.Windows.Forms.Label
    Friend WithEvents txtqrzxmlid As System.Windows.Forms.TextBox
    Friend WithEvents txtqrzxmlpass As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents btnBuck As System.Windows.Forms.Button
    Friend WithEvents txtBuckLoc As System.Windows.Forms.TextBox
    Friend WithEvents Label40 As System.Windows.Forms.Label
    Friend WithEvents rbNone As System.Windows.Forms.RadioButton
    Friend WithEvents rbHamcallLocal As System.Windows.Forms.RadioButton
    Friend WithEvents rbHamcallRemote As System.Windows.Forms.RadioButton
    Friend WithEvents rbFCCLookup As System.Windows.Forms.RadioButton
    Friend WithEvents rbQRZ As System.Windows.Forms.RadioButton
    Friend WithEvents rbQRZXML As System.Windows.Forms.RadioButton
    Friend WithEvents rbBuck As System.Windows.Forms.RadioButton
    Friend WithEvents rbHamQTH As System.Windows.Forms.RadioButton
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
End Class
