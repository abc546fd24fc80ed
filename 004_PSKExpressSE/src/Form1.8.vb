' Declares one group of the form's controls and components as Friend WithEvents fields: macro
' buttons and menu items, gain sliders, labels, timers, reporter and keyer menu entries, and two
' rig radio buttons. Because each field is WithEvents, a method in the class with a Handles clause
' naming it is attached to whatever object is assigned to that field, and detached from the object
' it replaces. Setting a field to Nothing therefore stops those handlers from running.
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Friend access lets any code in the same assembly reach these controls directly, not only
    ''' Form1.
    ''' </summary>
    Friend WithEvents btnMacro18 As Button
    Friend WithEvents btnMacro19 As Button
    Friend WithEvents ToolStripMenuItem14 As ToolStripSeparator
    Friend WithEvents Macro11ToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents Macro12ToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents Macro13ToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents Macro14ToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents Macro15ToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents Macro16ToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents Macro17ToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents Macro18ToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents Macro19ToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents Macro20ToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents Label8 As Label
    Friend WithEvents Label9 As Label
    Friend WithEvents TableLayoutGains As TableLayoutPanel
    ''' <summary>
    ''' InputGain and OutPutGain use gTrackBar.gTrackBar rather than the standard TrackBar, so the
    ''' events their handlers can name come from that type.
    ''' </summary>
    Friend WithEvents InputGain As gTrackBar.gTrackBar
    Friend WithEvents OutPutGain As gTrackBar.gTrackBar
    Friend WithEvents Label7 As Label
    Friend WithEvents Label10 As Label
    Friend WithEvents Label11 As Label
    Friend WithEvents tsButtonAbort As ToolStripButton
    Friend WithEvents ToolStripMenuItem15 As ToolStripSeparator
    Friend WithEvents mnuShowFields As ToolStripMenuItem
    Friend WithEvents mnuPopulateFields As ToolStripMenuItem
    ''' <summary>
    ''' Timer2 and Watchdog are separate fields, so a handler for one never fires for the other.
    ''' </summary>
    Friend WithEvents Timer2 As Timer
    Friend WithEvents pnlButtonBar2 As Panel
    Friend WithEvents TableLayoutButtons2 As TableLayoutPanel
    Friend WithEvents HideGainsPanelToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents PSKReporterToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents PSKReporterToolStripMenuItem1 As ToolStripMenuItem
    Friend WithEvents lblReporterStatus As Label
    Friend WithEvents Watchdog As Timer
    Friend WithEvents PSKReporterToolStripMenuItem2 As ToolStripMenuItem
    Friend WithEvents WinKeyerToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents mnuWinkey As ToolStripMenuItem
    Friend WithEvents rbRig1 As RadioButton
    Friend WithEvents rbRig2 As RadioButton
End Class
