<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class frmQSLStatus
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
        Me.cbQSLSnt = New System.Windows.Forms.CheckBox()
        Me.edQSLSntDate = New System.Windows.Forms.TextBox()
        Me.cbQSLRcvd = New System.Windows.Forms.CheckBox()
        Me.edQSLRcvdDate = New System.Windows.Forms.TextBox()
        Me.cbEQSLSnt = New System.Windows.Forms.CheckBox()
        Me.edEQSLSentDate = New System.Windows.Forms.TextBox()
        Me.cbEQSLRcvd = New System.Windows.Forms.CheckBox()
        Me.edEQSLRcvdDate = New System.Windows.Forms.TextBox()
        Me.cbLOTWQSLSent = New System.Windows.Forms.CheckBox()
        Me.edLOTWQSLSentDate = New System.Windows.Forms.TextBox()
        Me.cbLOTWQSLRcvd = New System.Windows.Forms.CheckBox()
        Me.edLOTWQSLRcvdDate = New System.Windows.Forms.TextBox()
        Me.btnClose = New System.Windows.Forms.Button()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.ColumnCount = 2
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 130.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.cbQSLSnt, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.edQSLSntDate, 1, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.cbQSLRcvd, 0, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.edQSLRcvdDate, 1, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.cbEQSLSnt, 0, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.edEQSLSentDate, 1, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.cbEQSLRcvd, 0, 3)
        Me.TableLayoutPanel1.Controls.Add(Me.edEQSLRcvdDate, 1, 3)
        Me.TableLayoutPanel1.Controls.Add(Me.cbLOTWQSLSent, 0, 4)
        Me.TableLayoutPanel1.Controls.Add(Me.edLOTWQSLSentDate, 1, 4)
        Me.TableLayoutPanel1.Controls.Add(Me.cbLOTWQSLRcvd, 0, 5)
        Me.TableLayoutPanel1.Controls.Add(Me.edLOTWQSLRcvdDate, 1, 5)
        Me.TableLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 6
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(300, 162)
        Me.TableLayoutPanel1.TabIndex = 0
        '
        'cbQSLSnt
        '
        Me.cbQSLSnt.AutoCheck = False
        Me.cbQSLSnt.AutoSize = True
        Me.cbQSLSnt.Name = "cbQSLSnt"
        Me.cbQSLSnt.TabIndex = 0
        Me.cbQSLSnt.Text = "QSL Sent"
        '
        'edQSLSntDate
        '
        Me.edQSLSntDate.Dock = System.Windows.Forms.DockStyle.Fill
        Me.edQSLSntDate.Name = "edQSLSntDate"
        Me.edQSLSntDate.ReadOnly = True
        Me.edQSLSntDate.TabIndex = 1
        '
        'cbQSLRcvd
        '
        Me.cbQSLRcvd.AutoCheck = False
        Me.cbQSLRcvd.AutoSize = True
        Me.cbQSLRcvd.Name = "cbQSLRcvd"
        Me.cbQSLRcvd.TabIndex = 2
        Me.cbQSLRcvd.Text = "QSL Received"
        '
        'edQSLRcvdDate
        '
        Me.edQSLRcvdDate.Dock = System.Windows.Forms.DockStyle.Fill
        Me.edQSLRcvdDate.Name = "edQSLRcvdDate"
        Me.edQSLRcvdDate.ReadOnly = True
        Me.edQSLRcvdDate.TabIndex = 3
        '
        'cbEQSLSnt
        '
        Me.cbEQSLSnt.AutoCheck = False
        Me.cbEQSLSnt.AutoSize = True
        Me.cbEQSLSnt.Name = "cbEQSLSnt"
        Me.cbEQSLSnt.TabIndex = 4
        Me.cbEQSLSnt.Text = "EQSL Sent"
        '
        'edEQSLSentDate
        '
        Me.edEQSLSentDate.Dock = System.Windows.Forms.DockStyle.Fill
        Me.edEQSLSentDate.Name = "edEQSLSentDate"
        Me.edEQSLSentDate.ReadOnly = True
        Me.edEQSLSentDate.TabIndex = 5
        '
        'cbEQSLRcvd
        '
        Me.cbEQSLRcvd.AutoCheck = False
        Me.cbEQSLRcvd.AutoSize = True
        Me.cbEQSLRcvd.Name = "cbEQSLRcvd"
        Me.cbEQSLRcvd.TabIndex = 6
        Me.cbEQSLRcvd.Text = "EQSL Received"
        '
        'edEQSLRcvdDate
        '
        Me.edEQSLRcvdDate.Dock = System.Windows.Forms.DockStyle.Fill
        Me.edEQSLRcvdDate.Name = "edEQSLRcvdDate"
        Me.edEQSLRcvdDate.ReadOnly = True
        Me.edEQSLRcvdDate.TabIndex = 7
        '
        'cbLOTWQSLSent
        '
        Me.cbLOTWQSLSent.AutoCheck = False
        Me.cbLOTWQSLSent.AutoSize = True
        Me.cbLOTWQSLSent.Name = "cbLOTWQSLSent"
        Me.cbLOTWQSLSent.TabIndex = 8
        Me.cbLOTWQSLSent.Text = "LOTW Sent"
        '
        'edLOTWQSLSentDate
        '
        Me.edLOTWQSLSentDate.Dock = System.Windows.Forms.DockStyle.Fill
        Me.edLOTWQSLSentDate.Name = "edLOTWQSLSentDate"
        Me.edLOTWQSLSentDate.ReadOnly = True
        Me.edLOTWQSLSentDate.TabIndex = 9
        '
        'cbLOTWQSLRcvd
        '
        Me.cbLOTWQSLRcvd.AutoCheck = False
        Me.cbLOTWQSLRcvd.AutoSize = True
        Me.cbLOTWQSLRcvd.Name = "cbLOTWQSLRcvd"
        Me.cbLOTWQSLRcvd.TabIndex = 10
        Me.cbLOTWQSLRcvd.Text = "LOTW Received"
        '
        'edLOTWQSLRcvdDate
        '
        Me.edLOTWQSLRcvdDate.Dock = System.Windows.Forms.DockStyle.Fill
        Me.edLOTWQSLRcvdDate.Name = "edLOTWQSLRcvdDate"
        Me.edLOTWQSLRcvdDate.ReadOnly = True
        Me.edLOTWQSLRcvdDate.TabIndex = 11
        '
        'btnClose
        '
        Me.btnClose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnClose.Location = New System.Drawing.Point(113, 170)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(75, 23)
        Me.btnClose.TabIndex = 1
        Me.btnClose.Text = "Close"
        Me.btnClose.UseVisualStyleBackColor = True
        '
        'frmQSLStatus
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnClose
        Me.ClientSize = New System.Drawing.Size(300, 202)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "frmQSLStatus"
        Me.Text = "QSL Status"
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.TableLayoutPanel1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents TableLayoutPanel1 As TableLayoutPanel
    Friend WithEvents cbQSLSnt As CheckBox
    Friend WithEvents edQSLSntDate As TextBox
    Friend WithEvents cbQSLRcvd As CheckBox
    Friend WithEvents edQSLRcvdDate As TextBox
    Friend WithEvents cbEQSLSnt As CheckBox
    Friend WithEvents edEQSLSentDate As TextBox
    Friend WithEvents cbEQSLRcvd As CheckBox
    Friend WithEvents edEQSLRcvdDate As TextBox
    Friend WithEvents cbLOTWQSLSent As CheckBox
    Friend WithEvents edLOTWQSLSentDate As TextBox
    Friend WithEvents cbLOTWQSLRcvd As CheckBox
    Friend WithEvents edLOTWQSLRcvdDate As TextBox
    Friend WithEvents btnClose As Button
End Class
