<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCustomModes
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
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.txtMode1 = New System.Windows.Forms.TextBox()
        Me.txtMode6 = New System.Windows.Forms.TextBox()
        Me.txtMode2 = New System.Windows.Forms.TextBox()
        Me.txtMode7 = New System.Windows.Forms.TextBox()
        Me.txtMode3 = New System.Windows.Forms.TextBox()
        Me.txtMode8 = New System.Windows.Forms.TextBox()
        Me.txtMode4 = New System.Windows.Forms.TextBox()
        Me.txtMode9 = New System.Windows.Forms.TextBox()
        Me.txtMode5 = New System.Windows.Forms.TextBox()
        Me.txtMode0 = New System.Windows.Forms.TextBox()
        Me.TableLayoutPanel2 = New System.Windows.Forms.TableLayoutPanel()
        Me.btnInfo = New System.Windows.Forms.Button()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.btnOk = New System.Windows.Forms.Button()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.TableLayoutPanel2.SuspendLayout()
        Me.SuspendLayout()
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.AutoSize = True
        Me.TableLayoutPanel1.ColumnCount = 2
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableLayoutPanel1.Controls.Add(Me.txtMode1, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.txtMode6, 1, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.txtMode2, 0, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.txtMode7, 1, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.txtMode3, 0, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.txtMode8, 1, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.txtMode4, 0, 3)
        Me.TableLayoutPanel1.Controls.Add(Me.txtMode9, 1, 3)
        Me.TableLayoutPanel1.Controls.Add(Me.txtMode5, 0, 4)
        Me.TableLayoutPanel1.Controls.Add(Me.txtMode0, 1, 4)
        Me.TableLayoutPanel1.Controls.Add(Me.TableLayoutPanel2, 0, 5)
        Me.TableLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 6
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(215, 165)
        Me.TableLayoutPanel1.TabIndex = 0
        '
        'txtMode1
        '
        Me.txtMode1.Location = New System.Drawing.Point(3, 3)
        Me.txtMode1.Name = "txtMode1"
        Me.txtMode1.Size = New System.Drawing.Size(100, 20)
        Me.txtMode1.TabIndex = 0
        '
        'txtMode6
        '
        Me.txtMode6.Location = New System.Drawing.Point(109, 3)
        Me.txtMode6.Name = "txtMode6"
        Me.txtMode6.Size = New System.Drawing.Size(100, 20)
        Me.txtMode6.TabIndex = 1
        '
        'txtMode2
        '
        Me.txtMode2.Location = New System.Drawing.Point(3, 29)
        Me.txtMode2.Name = "txtMode2"
        Me.txtMode2.Size = New System.Drawing.Size(100, 20)
        Me.txtMode2.TabIndex = 2
        '
        'txtMode7
        '
        Me.txtMode7.Location = New System.Drawing.Point(109, 29)
        Me.txtMode7.Name = "txtMode7"
        Me.txtMode7.Size = New System.Drawing.Size(100, 20)
        Me.txtMode7.TabIndex = 3
        '
        'txtMode3
        '
        Me.txtMode3.Location = New System.Drawing.Point(3, 55)
        Me.txtMode3.Name = "txtMode3"
        Me.txtMode3.Size = New System.Drawing.Size(100, 20)
        Me.txtMode3.TabIndex = 4
        '
        'txtMode8
        '
        Me.txtMode8.Location = New System.Drawing.Point(109, 55)
        Me.txtMode8.Name = "txtMode8"
        Me.txtMode8.Size = New System.Drawing.Size(100, 20)
        Me.txtMode8.TabIndex = 5
        '
        'txtMode4
        '
        Me.txtMode4.Location = New System.Drawing.Point(3, 81)
        Me.txtMode4.Name = "txtMode4"
        Me.txtMode4.Size = New System.Drawing.Size(100, 20)
        Me.txtMode4.TabIndex = 6
        '
        'txtMode9
        '
        Me.txtMode9.Location = New System.Drawing.Point(109, 81)
        Me.txtMode9.Name = "txtMode9"
        Me.txtMode9.Size = New System.Drawing.Size(100, 20)
        Me.txtMode9.TabIndex = 7
        '
        'txtMode5
        '
        Me.txtMode5.Location = New System.Drawing.Point(3, 107)
        Me.txtMode5.Name = "txtMode5"
        Me.txtMode5.Size = New System.Drawing.Size(100, 20)
        Me.txtMode5.TabIndex = 8
        '
        'txtMode0
        '
        Me.txtMode0.Location = New System.Drawing.Point(109, 107)
        Me.txtMode0.Name = "txtMode0"
        Me.txtMode0.Size = New System.Drawing.Size(100, 20)
        Me.txtMode0.TabIndex = 9
        '
        'TableLayoutPanel2
        '
        Me.TableLayoutPanel2.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.TableLayoutPanel2.AutoSize = True
        Me.TableLayoutPanel2.ColumnCount = 3
        Me.TableLayoutPanel1.SetColumnSpan(Me.TableLayoutPanel2, 2)
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableLayoutPanel2.Controls.Add(Me.btnInfo, 0, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.btnCancel, 1, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.btnOk, 2, 0)
        Me.TableLayoutPanel2.Location = New System.Drawing.Point(69, 133)
        Me.TableLayoutPanel2.Name = "TableLayoutPanel2"
        Me.TableLayoutPanel2.RowCount = 1
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel2.Size = New System.Drawing.Size(143, 29)
        Me.TableLayoutPanel2.TabIndex = 10
        '
        'btnInfo
        '
        Me.btnInfo.AutoSize = True
        Me.btnInfo.Location = New System.Drawing.Point(3, 3)
        Me.btnInfo.Name = "btnInfo"
        Me.btnInfo.Size = New System.Drawing.Size(43, 23)
        Me.btnInfo.TabIndex = 0
        Me.btnInfo.Text = "Info"
        Me.btnInfo.UseVisualStyleBackColor = True
        '
        'btnCancel
        '
        Me.btnCancel.AutoSize = True
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Location = New System.Drawing.Point(52, 3)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(50, 23)
        Me.btnCancel.TabIndex = 1
        Me.btnCancel.Text = "Cancel"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'btnOk
        '
        Me.btnOk.AutoSize = True
        Me.btnOk.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.btnOk.Location = New System.Drawing.Point(108, 3)
        Me.btnOk.Name = "btnOk"
        Me.btnOk.Size = New System.Drawing.Size(32, 23)
        Me.btnOk.TabIndex = 2
        Me.btnOk.Text = "OK"
        Me.btnOk.UseVisualStyleBackColor = True
        '
        'frmCustomModes
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoSize = True
        Me.ClientSize = New System.Drawing.Size(215, 165)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmCustomModes"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "FENVIDEX Custom Radio Modes"
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.TableLayoutPanel1.PerformLayout()
        Me.TableLayoutPanel2.ResumeLayout(False)
        Me.TableLayoutPanel2.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents TableLayoutPanel1 As TableLayoutPanel
    Friend WithEvents txtMode1 As TextBox
    Friend WithEvents txtMode6 As TextBox
    Friend WithEvents txtMode2 As TextBox
    Friend WithEvents txtMode7 As TextBox
    Friend WithEvents txtMode3 As TextBox
    Friend WithEvents txtMode8 As TextBox
    Friend WithEvents txtMode4 As TextBox
    Friend WithEvents txtMode9 As TextBox
    Friend WithEvents txtMode5 As TextBox
    Friend WithEvents txtMode0 As TextBox
    Friend WithEvents TableLayoutPanel2 As TableLayoutPanel
    Friend WithEvents btnInfo As Button
    Friend WithEvents btnCancel As Button
    Friend WithEvents btnOk As Button
End Class
