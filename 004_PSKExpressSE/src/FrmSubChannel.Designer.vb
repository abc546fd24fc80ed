<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class FrmSubChannel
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
        Me.mml = New AxMMVARILib.AxXMMVLvl()
        Me.mmv = New AxMMVARILib.AxXMMVView()
        Me.FlowLayoutPanel1 = New System.Windows.Forms.FlowLayoutPanel()
        Me.lblMode = New System.Windows.Forms.Label()
        Me.lblSignal = New System.Windows.Forms.Label()
        Me.lblFreq = New System.Windows.Forms.Label()
        Me.rxBuffer = New System.Windows.Forms.RichTextBox()
        CType(Me.mml, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.mmv, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.FlowLayoutPanel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'mml
        '
        Me.mml.Dock = System.Windows.Forms.DockStyle.Left
        Me.mml.Enabled = True
        Me.mml.Location = New System.Drawing.Point(0, 0)
        Me.mml.Name = "mml"
        Me.mml.Size = New System.Drawing.Size(18, 200)
        Me.mml.TabIndex = 0
        '
        'mmv
        '
        Me.mmv.Dock = System.Windows.Forms.DockStyle.Top
        Me.mmv.Enabled = True
        Me.mmv.Location = New System.Drawing.Point(18, 0)
        Me.mmv.Name = "mmv"
        Me.mmv.Size = New System.Drawing.Size(342, 45)
        Me.mmv.TabIndex = 1
        '
        'FlowLayoutPanel1
        '
        Me.FlowLayoutPanel1.AutoSize = True
        Me.FlowLayoutPanel1.Controls.Add(Me.lblMode)
        Me.FlowLayoutPanel1.Controls.Add(Me.lblSignal)
        Me.FlowLayoutPanel1.Controls.Add(Me.lblFreq)
        Me.FlowLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.FlowLayoutPanel1.Location = New System.Drawing.Point(18, 181)
        Me.FlowLayoutPanel1.Name = "FlowLayoutPanel1"
        Me.FlowLayoutPanel1.Size = New System.Drawing.Size(342, 19)
        Me.FlowLayoutPanel1.TabIndex = 2
        '
        'lblMode
        '
        Me.lblMode.AutoSize = True
        Me.lblMode.Name = "lblMode"
        Me.lblMode.TabIndex = 0
        '
        'lblSignal
        '
        Me.lblSignal.AutoSize = True
        Me.lblSignal.Name = "lblSignal"
        Me.lblSignal.TabIndex = 1
        Me.lblSignal.Text = "S/N="
        '
        'lblFreq
        '
        Me.lblFreq.AutoSize = True
        Me.lblFreq.Name = "lblFreq"
        Me.lblFreq.TabIndex = 2
        Me.lblFreq.Text = "Hz"
        '
        'rxBuffer
        '
        Me.rxBuffer.Dock = System.Windows.Forms.DockStyle.Fill
        Me.rxBuffer.Location = New System.Drawing.Point(18, 45)
        Me.rxBuffer.Name = "rxBuffer"
        Me.rxBuffer.ReadOnly = True
        Me.rxBuffer.Size = New System.Drawing.Size(342, 136)
        Me.rxBuffer.TabIndex = 3
        Me.rxBuffer.Text = ""
        '
        'FrmSubChannel
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(360, 200)
        Me.Controls.Add(Me.rxBuffer)
        Me.Controls.Add(Me.mmv)
        Me.Controls.Add(Me.FlowLayoutPanel1)
        Me.Controls.Add(Me.mml)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.SizableToolWindow
        Me.Name = "FrmSubChannel"
        Me.Text = "Channel"
        CType(Me.mml, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.mmv, System.ComponentModel.ISupportInitialize).EndInit()
        Me.FlowLayoutPanel1.ResumeLayout(False)
        Me.FlowLayoutPanel1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents mml As AxMMVARILib.AxXMMVLvl
    Friend WithEvents mmv As AxMMVARILib.AxXMMVView
    Friend WithEvents FlowLayoutPanel1 As FlowLayoutPanel
    Friend WithEvents lblMode As Label
    Friend WithEvents lblSignal As Label
    Friend WithEvents lblFreq As Label
    Friend WithEvents rxBuffer As RichTextBox
End Class
