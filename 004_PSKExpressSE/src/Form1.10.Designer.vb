Partial Class Form1
    Inherits System.Windows.Forms.Form

    Friend WithEvents cboState As ComboBox
    Friend WithEvents cboCountry As ComboBox
    Friend WithEvents cboBand As ComboBox
    Friend WithEvents edRSTR As TextBox
    Friend WithEvents edRSTS As TextBox
    Friend WithEvents edName As TextBox
    Friend WithEvents edCall As TextBox
    Friend WithEvents TableLayoutLogginBottom As TableLayoutPanel
    Friend WithEvents edComments As TextBox
    Friend WithEvents edDMC As TextBox
    Friend WithEvents ed30MDG As TextBox
    Friend WithEvents ed070 As TextBox
    Friend WithEvents edEPC As TextBox
    Friend WithEvents edVP As TextBox
    Friend WithEvents edTenTen As TextBox
    Friend WithEvents TableLayoutMisc As TableLayoutPanel
    Friend WithEvents rbFloat As RadioButton
    Friend WithEvents rbMain As RadioButton
    Friend WithEvents HideTXDisplayToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents pnlRadio As Panel
    Friend WithEvents TableLayoutRadio As TableLayoutPanel
    Friend WithEvents Button1 As Button
    Friend WithEvents Button2 As Button
    Friend WithEvents Button3 As Button
    Friend WithEvents Button4 As Button
    Friend WithEvents Button5 As Button
    Friend WithEvents Button6 As Button
    Friend WithEvents Button7 As Button
    Friend WithEvents Button8 As Button
    Friend WithEvents Button9 As Button
    Friend WithEvents Button10 As Button
    Friend WithEvents Button11 As Button
    Friend WithEvents Button12 As Button
    Friend WithEvents HighlightCQToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents mnuQTC As ContextMenuStrip
    Friend WithEvents mnuQTCText As ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem10 As ToolStripSeparator
    Friend WithEvents mnuQTGHeader As ToolStripMenuItem
    Friend WithEvents mnuSendQTC As ToolStripMenuItem
    Friend WithEvents LogResentQTCToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents LogQTG1ToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents LogQTG2ToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents LogQTG3ToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents LogQTG4ToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents LogQTC5ToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents LogQTC6ToolStripMenuItem As ToolStripMenuItem

End Class
