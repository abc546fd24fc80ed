Namespace FENVIDEX
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmDebug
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
        Me.txtDebugOut = New System.Windows.Forms.TextBox()
        Me.SuspendLayout()
        '
        'txtDebugOut
        '
        Me.txtDebugOut.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtDebugOut.Location = New System.Drawing.Point(0, 0)
        Me.txtDebugOut.Multiline = True
        Me.txtDebugOut.Name = "txtDebugOut"
        Me.txtDebugOut.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.txtDebugOut.Size = New System.Drawing.Size(584, 361)
        Me.txtDebugOut.TabIndex = 0
        '
        'frmDebug
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(584, 361)
        Me.Controls.Add(Me.txtDebugOut)
        Me.Name = "frmDebug"
        Me.Text = "FENVIDEX Debug Output"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents txtDebugOut As Windows.Forms.TextBox
End Class
End Namespace
