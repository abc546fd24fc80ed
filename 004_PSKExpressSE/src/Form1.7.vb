' Declares, as Friend WithEvents fields of the Form1 window, its menu items, separators, buttons,
' a picture box, a context menu and two timers. Because each field is WithEvents, any Form1 method
' with a Handles clause naming it is attached to whatever control the field holds at that moment.
' Assigning another control to the field moves those handlers to it, and assigning Nothing
' detaches them. Every field starts as Nothing, so no event fires until a control is assigned.
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    Friend WithEvents LogQTC7ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents LogQTG8ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents LogQTC9ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents LogQTC10ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EnableMacroButtonHintsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' A ToolStripSeparator only draws a divider line between neighbouring items, so its WithEvents
    ''' binding normally carries no handler.
    ''' </summary>
    Friend WithEvents ToolStripMenuItem11 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsBtnFSKINV As System.Windows.Forms.ToolStripButton
    Friend WithEvents Button13 As System.Windows.Forms.Button
    Friend WithEvents Button14 As System.Windows.Forms.Button
    Friend WithEvents VectorDisplay As System.Windows.Forms.PictureBox
    Friend WithEvents mnuShowVector As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' A Windows Forms Timer raises Tick on the UI thread, so handlers may update controls
    ''' directly, but a slow handler freezes the form; it stays idle until Enabled is True or Start
    ''' is called.
    ''' </summary>
    Friend WithEvents StatusTimer As System.Windows.Forms.Timer
    Friend WithEvents ClearErrorMessageToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuCulture As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem13 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ImportMacrosToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ExportMacrosToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SendToCounty1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SendToCounty2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SendToCounty3 As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' A ContextMenuStrip appears only after it is assigned to a control's ContextMenuStrip
    ''' property or shown by code.
    ''' </summary>
    Friend WithEvents mnuFENVIDEX As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents FENVIDEXSelectedText As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Sep1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents SendToCounty As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuSendToCounty1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuSendToCounty2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuSendToCounty3 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem17 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents SendToClipboardToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem18 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents LogContactToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' Like StatusTimer, SolarTimer ticks on the UI thread.
    ''' </summary>
    Friend WithEvents SolarTimer As System.Windows.Forms.Timer
    ''' <summary>
    ''' btnMacro10 through btnMacro17 are separate fields, not an array, so code working on them by
    ''' number must name each one.
    ''' </summary>
    Friend WithEvents btnMacro10 As System.Windows.Forms.Button
    Friend WithEvents btnMacro11 As System.Windows.Forms.Button
    Friend WithEvents btnMacro12 As System.Windows.Forms.Button
    Friend WithEvents btnMacro13 As System.Windows.Forms.Button
    Friend WithEvents btnMacro14 As System.Windows.Forms.Button
    Friend WithEvents btnMacro15 As System.Windows.Forms.Button
    Friend WithEvents btnMacro16 As System.Windows.Forms.Button
    Friend WithEvents btnMacro17 As System.Windows.Forms.Button

End Class
