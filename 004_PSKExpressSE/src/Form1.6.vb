' Declares the Windows Forms controls that this part of Form1 holds: a label, a button, a set of
' menu items, a context menu strip and two separators. Each field is declared WithEvents, so any
' Form1 method written with a Handles clause naming one of these fields is attached when a control
' is assigned to the field and detached when the field is reassigned. Option Strict On rejects
' implicit narrowing conversions and late binding in this file.
Option Strict On

Partial Public Class Form1
    Inherits System.Windows.Forms.Form


#Region "---------------UI----------------"

    ''' <summary>
    ''' These fields are Nothing until controls are created and assigned to them, so no handler runs
    ''' and any member access fails before that assignment. Friend makes them reachable from
    ''' anywhere in the same assembly, not only from Form1.
    ''' </summary>
    Friend WithEvents lblComments As Label
    Friend WithEvents btnTXRX As Button

    ''' <summary>
    ''' Seven notch menu items, numbered one to seven; the fifth is named mnuNothces5, and Handles
    ''' clauses and other references must use that exact spelling.
    ''' </summary>
    Friend WithEvents mnuNotches1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuNotches2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuNotches3 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuNotches4 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuNothces5 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuNotches6 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuNotches7 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuRadioConfigure As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuRadioEnable As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FloatingLogToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PreviouslyWorkedToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents LookupToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents LogbookToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents QSLStatusToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GuestOperatorToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DXClusterToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PSkBrowserToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ContentsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents VersionInfoToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents QuickLookupToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RegisterToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CheckForUpdateToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AboutToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' A ContextMenuStrip is a separate component, not a menu item; it appears only when it is
    ''' assigned to a control or shown explicitly.
    ''' </summary>
    Friend WithEvents mnuCTXPopupText As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents mnuSelectedText As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator10 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents SendToCallsignToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SendToNameToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SendToRSTToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SendToStateToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SendToCountyToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SendToGridToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SendToTenTenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SendToVPToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SendToEPCToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SendTo070ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator11 As System.Windows.Forms.ToolStripSeparator
#End Region

End Class
