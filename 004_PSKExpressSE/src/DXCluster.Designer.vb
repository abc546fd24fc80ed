<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class DXCluster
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
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.txbuffer = New System.Windows.Forms.TextBox()
        Me.btnMacro1 = New System.Windows.Forms.Button()
        Me.btnMacro2 = New System.Windows.Forms.Button()
        Me.btnMacro3 = New System.Windows.Forms.Button()
        Me.btnMacro4 = New System.Windows.Forms.Button()
        Me.btnMacro5 = New System.Windows.Forms.Button()
        Me.btnMacro6 = New System.Windows.Forms.Button()
        Me.btnMacro7 = New System.Windows.Forms.Button()
        Me.btnMacro8 = New System.Windows.Forms.Button()
        Me.btnMacro9 = New System.Windows.Forms.Button()
        Me.btnMacro10 = New System.Windows.Forms.Button()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.rxBuffer = New System.Windows.Forms.RichTextBox()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.ListView1 = New System.Windows.Forms.ListView()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.TableLayoutPanel1.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.SuspendLayout()
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.AutoSize = True
        Me.TableLayoutPanel1.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.TableLayoutPanel1.ColumnCount = 10
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 10.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 10.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 10.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 10.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 10.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 10.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 10.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 10.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 10.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 10.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.txbuffer, 0, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.btnMacro1, 0, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.btnMacro2, 1, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.btnMacro3, 2, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.btnMacro4, 3, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.btnMacro5, 4, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.btnMacro6, 5, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.btnMacro7, 6, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.btnMacro8, 7, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.btnMacro9, 8, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.btnMacro10, 9, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.Panel1, 0, 0)
        Me.TableLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 3
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 75.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(667, 357)
        Me.TableLayoutPanel1.TabIndex = 0
        '
        'txbuffer
        '
        Me.TableLayoutPanel1.SetColumnSpan(Me.txbuffer, 10)
        Me.txbuffer.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txbuffer.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txbuffer.Location = New System.Drawing.Point(3, 248)
        Me.txbuffer.Multiline = True
        Me.txbuffer.Name = "txbuffer"
        Me.txbuffer.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txbuffer.Size = New System.Drawing.Size(661, 75)
        Me.txbuffer.TabIndex = 0
        '
        'btnMacro1
        '
        Me.btnMacro1.AutoSize = True
        Me.btnMacro1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnMacro1.Location = New System.Drawing.Point(3, 329)
        Me.btnMacro1.Name = "btnMacro1"
        Me.btnMacro1.Size = New System.Drawing.Size(60, 25)
        Me.btnMacro1.TabIndex = 2
        Me.btnMacro1.Tag = "0"
        Me.btnMacro1.Text = "Button1"
        Me.btnMacro1.UseVisualStyleBackColor = True
        '
        'btnMacro2
        '
        Me.btnMacro2.AutoSize = True
        Me.btnMacro2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnMacro2.Location = New System.Drawing.Point(69, 329)
        Me.btnMacro2.Name = "btnMacro2"
        Me.btnMacro2.Size = New System.Drawing.Size(60, 25)
        Me.btnMacro2.TabIndex = 3
        Me.btnMacro2.Tag = "1"
        Me.btnMacro2.Text = "Button2"
        Me.btnMacro2.UseVisualStyleBackColor = True
        '
        'btnMacro3
        '
        Me.btnMacro3.AutoSize = True
        Me.btnMacro3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnMacro3.Location = New System.Drawing.Point(135, 329)
        Me.btnMacro3.Name = "btnMacro3"
        Me.btnMacro3.Size = New System.Drawing.Size(60, 25)
        Me.btnMacro3.TabIndex = 4
        Me.btnMacro3.Tag = "2"
        Me.btnMacro3.Text = "Button3"
        Me.btnMacro3.UseVisualStyleBackColor = True
        '
        'btnMacro4
        '
        Me.btnMacro4.AutoSize = True
        Me.btnMacro4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnMacro4.Location = New System.Drawing.Point(201, 329)
        Me.btnMacro4.Name = "btnMacro4"
        Me.btnMacro4.Size = New System.Drawing.Size(60, 25)
        Me.btnMacro4.TabIndex = 5
        Me.btnMacro4.Tag = "3"
        Me.btnMacro4.Text = "Button4"
        Me.btnMacro4.UseVisualStyleBackColor = True
        '
        'btnMacro5
        '
        Me.btnMacro5.AutoSize = True
        Me.btnMacro5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnMacro5.Location = New System.Drawing.Point(267, 329)
        Me.btnMacro5.Name = "btnMacro5"
        Me.btnMacro5.Size = New System.Drawing.Size(60, 25)
        Me.btnMacro5.TabIndex = 6
        Me.btnMacro5.Tag = "4"
        Me.btnMacro5.Text = "Button5"
        Me.btnMacro5.UseVisualStyleBackColor = True
        '
        'btnMacro6
        '
        Me.btnMacro6.AutoSize = True
        Me.btnMacro6.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnMacro6.Location = New System.Drawing.Point(333, 329)
        Me.btnMacro6.Name = "btnMacro6"
        Me.btnMacro6.Size = New System.Drawing.Size(60, 25)
        Me.btnMacro6.TabIndex = 7
        Me.btnMacro6.Tag = "5"
        Me.btnMacro6.Text = "Button6"
        Me.btnMacro6.UseVisualStyleBackColor = True
        '
        'btnMacro7
        '
        Me.btnMacro7.AutoSize = True
        Me.btnMacro7.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnMacro7.Location = New System.Drawing.Point(399, 329)
        Me.btnMacro7.Name = "btnMacro7"
        Me.btnMacro7.Size = New System.Drawing.Size(60, 25)
        Me.btnMacro7.TabIndex = 8
        Me.btnMacro7.Tag = "6"
        Me.btnMacro7.Text = "Button7"
        Me.btnMacro7.UseVisualStyleBackColor = True
        '
        'btnMacro8
        '
        Me.btnMacro8.AutoSize = True
        Me.btnMacro8.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnMacro8.Location = New System.Drawing.Point(465, 329)
        Me.btnMacro8.Name = "btnMacro8"
        Me.btnMacro8.Size = New System.Drawing.Size(60, 25)
        Me.btnMacro8.TabIndex = 9
        Me.btnMacro8.Tag = "7"
        Me.btnMacro8.Text = "Button8"
        Me.btnMacro8.UseVisualStyleBackColor = True
        '
        'btnMacro9
        '
        Me.btnMacro9.AutoSize = True
        Me.btnMacro9.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnMacro9.Location = New System.Drawing.Point(531, 329)
        Me.btnMacro9.Name = "btnMacro9"
        Me.btnMacro9.Size = New System.Drawing.Size(60, 25)
        Me.btnMacro9.TabIndex = 10
        Me.btnMacro9.Tag = "8"
        Me.btnMacro9.Text = "Button9"
        Me.btnMacro9.UseVisualStyleBackColor = True
        '
        'btnMacro10
        '
        Me.btnMacro10.AutoSize = True
        Me.btnMacro10.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnMacro10.Location = New System.Drawing.Point(597, 329)
        Me.btnMacro10.Name = "btnMacro10"
        Me.btnMacro10.Size = New System.Drawing.Size(67, 25)
        Me.btnMacro10.TabIndex = 11
        Me.btnMacro10.Tag = "9"
        Me.btnMacro10.Text = "Button10"
        Me.btnMacro10.UseVisualStyleBackColor = True
        '
        'Panel1
        '
        Me.Panel1.AutoSize = True
        Me.Panel1.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.TableLayoutPanel1.SetColumnSpan(Me.Panel1, 10)
        Me.Panel1.Controls.Add(Me.TabControl1)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(3, 3)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(661, 239)
        Me.Panel1.TabIndex = 12
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControl1.Location = New System.Drawing.Point(0, 0)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(661, 239)
        Me.TabControl1.TabIndex = 0
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.rxBuffer)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(653, 213)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Cluster"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'rxBuffer
        '
        Me.rxBuffer.Dock = System.Windows.Forms.DockStyle.Fill
        Me.rxBuffer.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rxBuffer.Location = New System.Drawing.Point(3, 3)
        Me.rxBuffer.Name = "rxBuffer"
        Me.rxBuffer.Size = New System.Drawing.Size(647, 207)
        Me.rxBuffer.TabIndex = 13
        Me.rxBuffer.Text = ""
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.ListView1)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(653, 213)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Spots"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'ListView1
        '
        Me.ListView1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ListView1.GridLines = True
        Me.ListView1.HideSelection = False
        Me.ListView1.Location = New System.Drawing.Point(3, 3)
        Me.ListView1.MultiSelect = False
        Me.ListView1.Name = "ListView1"
        Me.ListView1.Size = New System.Drawing.Size(647, 207)
        Me.ListView1.TabIndex = 15
        Me.ListView1.UseCompatibleStateImageBehavior = False
        Me.ListView1.View = System.Windows.Forms.View.Details
        '
        'Timer1
        '
        '
        'DXCluster
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoSize = True
        Me.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(667, 357)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.Name = "DXCluster"
        Me.Text = "DXCluster"
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.TableLayoutPanel1.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage2.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents txbuffer As System.Windows.Forms.TextBox
    Friend WithEvents btnMacro1 As System.Windows.Forms.Button
    Friend WithEvents btnMacro2 As System.Windows.Forms.Button
    Friend WithEvents btnMacro3 As System.Windows.Forms.Button
    Friend WithEvents btnMacro4 As System.Windows.Forms.Button
    Friend WithEvents btnMacro5 As System.Windows.Forms.Button
    Friend WithEvents btnMacro6 As System.Windows.Forms.Button
    Friend WithEvents btnMacro7 As System.Windows.Forms.Button
    Friend WithEvents btnMacro8 As System.Windows.Forms.Button
    Friend WithEvents btnMacro9 As System.Windows.Forms.Button
    Friend WithEvents btnMacro10 As System.Windows.Forms.Button
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents rxBuffer As System.Windows.Forms.RichTextBox
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents ListView1 As System.Windows.Forms.ListView
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
End Class
