Partial Class Form1
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart2()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form1))
        Me.mnuNotches3.Image = CType(resources.GetObject("mnuNotches3.Image"), System.Drawing.Image)
        Me.mnuNotches3.Name = "mnuNotches3"
        Me.mnuNotches3.Size = New System.Drawing.Size(103, 22)
        Me.mnuNotches3.Text = "None"
        '
        'mnuNotches4
        '
        Me.mnuNotches4.Image = CType(resources.GetObject("mnuNotches4.Image"), System.Drawing.Image)
        Me.mnuNotches4.Name = "mnuNotches4"
        Me.mnuNotches4.Size = New System.Drawing.Size(103, 22)
        Me.mnuNotches4.Text = "None"
        '
        'mnuNothces5
        '
        Me.mnuNothces5.Image = CType(resources.GetObject("mnuNothces5.Image"), System.Drawing.Image)
        Me.mnuNothces5.Name = "mnuNothces5"
        Me.mnuNothces5.Size = New System.Drawing.Size(103, 22)
        Me.mnuNothces5.Text = "None"
        '
        'mnuNotches6
        '
        Me.mnuNotches6.Image = CType(resources.GetObject("mnuNotches6.Image"), System.Drawing.Image)
        Me.mnuNotches6.Name = "mnuNotches6"
        Me.mnuNotches6.Size = New System.Drawing.Size(103, 22)
        Me.mnuNotches6.Text = "None"
        '
        'mnuNotches7
        '
        Me.mnuNotches7.Image = CType(resources.GetObject("mnuNotches7.Image"), System.Drawing.Image)
        Me.mnuNotches7.Name = "mnuNotches7"
        Me.mnuNotches7.Size = New System.Drawing.Size(103, 22)
        Me.mnuNotches7.Text = "None"
        '
        'mnuRadioControl
        '
        Me.mnuRadioControl.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuRadioConfigure, Me.mnuRadioEnable})
        Me.mnuRadioControl.Name = "mnuRadioControl"
        Me.mnuRadioControl.Size = New System.Drawing.Size(89, 20)
        Me.mnuRadioControl.Text = "RadioControl"
        '
        'mnuRadioConfigure
        '
        Me.mnuRadioConfigure.Image = My.Resources.Resources.mnuRCConfigure_Image
        Me.mnuRadioConfigure.Name = "mnuRadioConfigure"
        Me.mnuRadioConfigure.ShortcutKeys = CType((System.Windows.Forms.Keys.Shift Or System.Windows.Forms.Keys.F10), System.Windows.Forms.Keys)
        Me.mnuRadioConfigure.Size = New System.Drawing.Size(184, 22)
        Me.mnuRadioConfigure.Text = "Configure"
        '
        'mnuRadioEnable
        '
        Me.mnuRadioEnable.Image = My.Resources.Resources.mnuRCEnable_Image
        Me.mnuRadioEnable.Name = "mnuRadioEnable"
        Me.mnuRadioEnable.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.F10), System.Windows.Forms.Keys)
        Me.mnuRadioEnable.Size = New System.Drawing.Size(184, 22)
        Me.mnuRadioEnable.Text = "Enable"
        '
        'FENVIDEXToolStripMenuItem
        '
        Me.FENVIDEXToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.SetupToolStripMenuItem, Me.ShowOpInfoToolStripMenuItem, Me.MonitorDXSpotsToolStripMenuItem, Me.SearchLogToolStripMenuItem, Me.ShowProgramInfoToolStripMenuItem, Me.tsEnableFENVIDEX, Me.ToolStripMenuItem15, Me.mnuShowFields, Me.mnuPopulateFields})
        Me.FENVIDEXToolStripMenuItem.Name = "FENVIDEXToolStripMenuItem"
        Me.FENVIDEXToolStripMenuItem.Size = New System.Drawing.Size(51, 20)
        Me.FENVIDEXToolStripMenuItem.Text = "FENVIDEX"
        '
        'SetupToolStripMenuItem
        '
        Me.SetupToolStripMenuItem.Name = "SetupToolStripMenuItem"
        Me.SetupToolStripMenuItem.ShortcutKeys = CType(((System.Windows.Forms.Keys.Shift Or System.Windows.Forms.Keys.Alt) _
            Or System.Windows.Forms.Keys.S), System.Windows.Forms.Keys)
        Me.SetupToolStripMenuItem.Size = New System.Drawing.Size(257, 22)
        Me.SetupToolStripMenuItem.Text = "Setup"
        '
        'ShowOpInfoToolStripMenuItem
        '
        Me.ShowOpInfoToolStripMenuItem.Enabled = False
        Me.ShowOpInfoToolStripMenuItem.Name = "ShowOpInfoToolStripMenuItem"
        Me.ShowOpInfoToolStripMenuItem.Size = New System.Drawing.Size(257, 22)
        Me.ShowOpInfoToolStripMenuItem.Text = "Show Operator Info"
        '
        'MonitorDXSpotsToolStripMenuItem
        '
        Me.MonitorDXSpotsToolStripMenuItem.Enabled = False
        Me.MonitorDXSpotsToolStripMenuItem.Name = "MonitorDXSpotsToolStripMenuItem"
        Me.MonitorDXSpotsToolStripMenuItem.Size = New System.Drawing.Size(257, 22)
        Me.MonitorDXSpotsToolStripMenuItem.Text = "Monitor DX Spots"
        '
        'SearchLogToolStripMenuItem
        '
        Me.SearchLogToolStripMenuItem.Enabled = False
        Me.SearchLogToolStripMenuItem.Name = "SearchLogToolStripMenuItem"
        Me.SearchLogToolStripMenuItem.Size = New System.Drawing.Size(257, 22)
        Me.SearchLogToolStripMenuItem.Text = "Search Log"
        '
        'ShowProgramInfoToolStripMenuItem
        '
        Me.ShowProgramInfoToolStripMenuItem.Enabled = False
        Me.ShowProgramInfoToolStripMenuItem.Name = "ShowProgramInfoToolStripMenuItem"
        Me.ShowProgramInfoToolStripMenuItem.Size = New System.Drawing.Size(257, 22)
        Me.ShowProgramInfoToolStripMenuItem.Text = "Show Program Info"
        '
        'tsEnableFENVIDEX
        '
        Me.tsEnableFENVIDEX.Name = "tsEnableFENVIDEX"
        Me.tsEnableFENVIDEX.ShortcutKeys = CType(((System.Windows.Forms.Keys.Shift Or System.Windows.Forms.Keys.Alt) _
            Or System.Windows.Forms.Keys.N), System.Windows.Forms.Keys)
        Me.tsEnableFENVIDEX.Size = New System.Drawing.Size(257, 22)
        Me.tsEnableFENVIDEX.Text = "Enable"
        '
        'ToolStripMenuItem15
        '
        Me.ToolStripMenuItem15.Name = "ToolStripMenuItem15"
        Me.ToolStripMenuItem15.Size = New System.Drawing.Size(254, 6)
        Me.ToolStripMenuItem15.Visible = False
        '
        'mnuShowFields
        '
        Me.mnuShowFields.Name = "mnuShowFields"
        Me.mnuShowFields.ShortcutKeys = CType(((System.Windows.Forms.Keys.Shift Or System.Windows.Forms.Keys.Alt) _
            Or System.Windows.Forms.Keys.F), System.Windows.Forms.Keys)
        Me.mnuShowFields.Size = New System.Drawing.Size(257, 22)
        Me.mnuShowFields.Text = "Show Fields List"
        Me.mnuShowFields.Visible = False
        '
        'mnuPopulateFields
        '
        Me.mnuPopulateFields.Name = "mnuPopulateFields"
        Me.mnuPopulateFields.ShortcutKeys = CType(((System.Windows.Forms.Keys.Shift Or System.Windows.Forms.Keys.Alt) _
            Or System.Windows.Forms.Keys.R), System.Windows.Forms.Keys)
        Me.mnuPopulateFields.Size = New System.Drawing.Size(257, 22)
        Me.mnuPopulateFields.Text = "Repopulate Fields List"
        Me.mnuPopulateFields.Visible = False
        '
        'mnuWindows
        '
        Me.mnuWindows.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FloatingLogToolStripMenuItem, Me.PreviouslyWorkedToolStripMenuItem, Me.LookupToolStripMenuItem, Me.LogbookToolStripMenuItem, Me.QSLStatusToolStripMenuItem, Me.GuestOperatorToolStripMenuItem, Me.WorkedConfirmToolStripMenuItem, Me.DXClusterToolStripMenuItem, Me.PSkBrowserToolStripMenuItem})
        Me.mnuWindows.Name = "mnuWindows"
        Me.mnuWindows.Size = New System.Drawing.Size(68, 20)
        Me.mnuWindows.Text = "Windows"
        '
        'FloatingLogToolStripMenuItem
        '
        Me.FloatingLogToolStripMenuItem.Image = My.Resources.Resources.FloatingLogToolStripMenuItem_Image
        Me.FloatingLogToolStripMenuItem.Name = "FloatingLogToolStripMenuItem"
        Me.FloatingLogToolStripMenuItem.ShortcutKeys = System.Windows.Forms.Keys.F9
        Me.FloatingLogToolStripMenuItem.Size = New System.Drawing.Size(247, 22)
        Me.FloatingLogToolStripMenuItem.Text = "Floating Log"
        '
        'PreviouslyWorkedToolStripMenuItem
        '
        Me.PreviouslyWorkedToolStripMenuItem.Image = My.Resources.Resources.PreviouslyWorkedToolStripMenuItem_Image
        Me.PreviouslyWorkedToolStripMenuItem.Name = "PreviouslyWorkedToolStripMenuItem"
        Me.PreviouslyWorkedToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.F9), System.Windows.Forms.Keys)
        Me.PreviouslyWorkedToolStripMenuItem.Size = New System.Drawing.Size(247, 22)
        Me.PreviouslyWorkedToolStripMenuItem.Text = "Previously Worked"
        '
        'LookupToolStripMenuItem
        '
        Me.LookupToolStripMenuItem.Image = My.Resources.Resources.LookupToolStripMenuItem_Image
        Me.LookupToolStripMenuItem.Name = "LookupToolStripMenuItem"
        Me.LookupToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.F9), System.Windows.Forms.Keys)
        Me.LookupToolStripMenuItem.Size = New System.Drawing.Size(247, 22)
        Me.LookupToolStripMenuItem.Text = "Lookup"
        '
        'LogbookToolStripMenuItem
        '
        Me.LogbookToolStripMenuItem.Image = My.Resources.Resources.LoogbookToolStripMenuItem_Image
        Me.LogbookToolStripMenuItem.Name = "LogbookToolStripMenuItem"
        Me.LogbookToolStripMenuItem.ShortcutKeys = System.Windows.Forms.Keys.F10
        Me.LogbookToolStripMenuItem.Size = New System.Drawing.Size(247, 22)
        Me.LogbookToolStripMenuItem.Text = "Logbook"
        '
        'QSLStatusToolStripMenuItem
        '
        Me.QSLStatusToolStripMenuItem.Image = My.Resources.Resources.QSLStatusToolStripMenuItem_Image
        Me.QSLStatusToolStripMenuItem.Name = "QSLStatusToolStripMenuItem"
        Me.QSLStatusToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.F10), System.Windows.Forms.Keys)
        Me.QSLStatusToolStripMenuItem.Size = New System.Drawing.Size(247, 22)
        Me.QSLStatusToolStripMenuItem.Text = "QSL Status"
        '
        'GuestOperatorToolStripMenuItem
        '
        Me.GuestOperatorToolStripMenuItem.Enabled = False
        Me.GuestOperatorToolStripMenuItem.Image = My.Resources.Resources.GuestOperatorToolStripMenuItem_Image
        Me.GuestOperatorToolStripMenuItem.Name = "GuestOperatorToolStripMenuItem"
        Me.GuestOperatorToolStripMenuItem.ShortcutKeys = System.Windows.Forms.Keys.F11
        Me.GuestOperatorToolStripMenuItem.Size = New System.Drawing.Size(247, 22)
        Me.GuestOperatorToolStripMenuItem.Text = "Guest Operator"
        '
        'WorkedConfirmToolStripMenuItem
        '
        Me.WorkedConfirmToolStripMenuItem.Name = "WorkedConfirmToolStripMenuItem"
        Me.WorkedConfirmToolStripMenuItem.Size = New System.Drawing.Size(247, 22)
        Me.WorkedConfirmToolStripMenuItem.Text = "Worked/Confirm"
        '
        'DXClusterToolStripMenuItem
        '
        Me.DXClusterToolStripMenuItem.Image = My.Resources.Resources.DXClusterToolStripMenuItem_Image
        Me.DXClusterToolStripMenuItem.Name = "DXClusterToolStripMenuItem"
        Me.DXClusterToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.F11), System.Windows.Forms.Keys)
        Me.DXClusterToolStripMenuItem.Size = New System.Drawing.Size(247, 22)
        Me.DXClusterToolStripMenuItem.Text = "DX Cluster"
        '
        'PSkBrowserToolStripMenuItem
        '
        Me.PSkBrowserToolStripMenuItem.Image = My.Resources.Resources.PSkBrowserToolStripMenuItem_Image
        Me.PSkBrowserToolStripMenuItem.Name = "PSkBrowserToolStripMenuItem"
        Me.PSkBrowserToolStripMenuItem.ShortcutKeys = CType(((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Shift) _
            Or System.Windows.Forms.Keys.F11), System.Windows.Forms.Keys)
        Me.PSkBrowserToolStripMenuItem.Size = New System.Drawing.Size(247, 22)
        Me.PSkBrowserToolStripMenuItem.Text = "Channel Browser"
        '
        'mnuAwards
        '
        Me.mnuAwards.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ARRLToolStripMenuItem, Me.TenTenToolStripMenuItem, Me.mnuEPCAward, Me.mnuDMGAwards, Me.mnuDMCAwards, Me.mnuP070Awards})
        Me.mnuAwards.Name = "mnuAwards"
        Me.mnuAwards.Size = New System.Drawing.Size(58, 20)
        Me.mnuAwards.Text = "Awards"
        '
        'ARRLToolStripMenuItem
        '
        Me.ARRLToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.DXCCToolStripMenuItem1, Me.WASToolStripMenuItem1})
        Me.ARRLToolStripMenuItem.Image = My.Resources.Resources.ArrlToolStripMenuItem_Image
        Me.ARRLToolStripMenuItem.Name = "ARRLToolStripMenuItem"
        Me.ARRLToolStripMenuItem.Size = New System.Drawing.Size(115, 22)
        Me.ARRLToolStripMenuItem.Text = "ARRL"
        '
        'DXCCToolStripMenuItem1
        '
        Me.DXCCToolStripMenuItem1.Name = "DXCCToolStripMenuItem1"
        Me.DXCCToolStripMenuItem1.Size = New System.Drawing.Size(105, 22)
        Me.DXCCToolStripMenuItem1.Text = "DXCC"
        '
        'WASToolStripMenuItem1
        '
        Me.WASToolStripMenuItem1.Name = "WASToolStripMenuItem1"
        Me.WASToolStripMenuItem1.Size = New System.Drawing.Size(105, 22)
        Me.WASToolStripMenuItem1.Text = "WAS"
        '
        'TenTenToolStripMenuItem
        '
        Me.TenTenToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.DXCCToolStripMenuItem, Me.WASToolStripMenuItem, Me.DigitalToolStripMenuItem})
        Me.TenTenToolStripMenuItem.Image = My.Resources.Resources.TenTenToolStripMenuItem_Image
        Me.TenTenToolStripMenuItem.Name = "TenTenToolStripMenuItem"
        Me.TenTenToolStripMenuItem.Size = New System.Drawing.Size(115, 22)
        Me.TenTenToolStripMenuItem.Text = "Ten-Ten"
        '
        'DXCCToolStripMenuItem
        '
        Me.DXCCToolStripMenuItem.Name = "DXCCToolStripMenuItem"
        Me.DXCCToolStripMenuItem.Size = New System.Drawing.Size(108, 22)
        Me.DXCCToolStripMenuItem.Text = "DXCC"
        '
        'WASToolStripMenuItem
        '
        Me.WASToolStripMenuItem.Name = "WASToolStripMenuItem"
        Me.WASToolStripMenuItem.Size = New System.Drawing.Size(108, 22)
        Me.WASToolStripMenuItem.Text = "WAS"
        '
        'DigitalToolStripMenuItem
        '
        Me.DigitalToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.WorkedToolStripMenuItem})
        Me.DigitalToolStripMenuItem.Name = "DigitalToolStripMenuItem"
        Me.DigitalToolStripMenuItem.Size = New System.Drawing.Size(108, 22)
        Me.DigitalToolStripMenuItem.Text = "Digital"
        '
        'WorkedToolStripMenuItem
        '
        Me.WorkedToolStripMenuItem.Name = "WorkedToolStripMenuItem"
        Me.WorkedToolStripMenuItem.Size = New System.Drawing.Size(115, 22)
        Me.WorkedToolStripMenuItem.Text = "Worked"
        '
        'mnuEPCAward
        '
        Me.mnuEPCAward.Image = My.Resources.Resources.EPCToolStripMenuItem_Image
        Me.mnuEPCAward.Name = "mnuEPCAward"
        Me.mnuEPCAward.Size = New System.Drawing.Size(115, 22)
        Me.mnuEPCAward.Text = "EPC"
        '
        'mnuDMGAwards
        '
        Me.mnuDMGAwards.Name = "mnuDMGAwards"
        Me.mnuDMGAwards.Size = New System.Drawing.Size(115, 22)
        Me.mnuDMGAwards.Text = "30MDG"
        '
        'mnuDMCAwards
        '
        Me.mnuDMCAwards.Name = "mnuDMCAwards"
        Me.mnuDMCAwards.Size = New System.Drawing.Size(115, 22)
        Me.mnuDMCAwards.Text = "DMC"
        '
        'mnuP070Awards
        '
        Me.mnuP070Awards.Name = "mnuP070Awards"
        Me.mnuP070Awards.Size = New System.Drawing.Size(115, 22)
        Me.mnuP070Awards.Text = "P070"
        '
        'mnuHelp
        '
        Me.mnuHelp.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ContentsToolStripMenuItem, Me.VersionInfoToolStripMenuItem, Me.QuickLookupToolStripMenuItem, Me.RegisterToolStripMenuItem, Me.CheckForUpdateToolStripMenuItem, Me.AboutToolStripMenuItem})
        Me.mnuHelp.Name = "mnuHelp"
        Me.mnuHelp.Size = New System.Drawing.Size(44, 20)
        Me.mnuHelp.Text = "Help"
        '
        'ContentsToolStripMenuItem
        '
        Me.ContentsToolStripMenuItem.Image = My.Resources.Resources.ContentsToolStripMenuItem_Image
        Me.ContentsToolStripMenuItem.Name = "ContentsToolStripMenuItem"
        Me.ContentsToolStripMenuItem.Size = New System.Drawing.Size(188, 30)
        Me.ContentsToolStripMenuItem.Text = "Contents"
        '
        'VersionInfoToolStripMenuItem
        '
        Me.VersionInfoToolStripMenuItem.Image = My.Resources.Resources.VersionInfoToolStripMenuItem_Image
        Me.VersionInfoToolStripMenuItem.Name = "VersionInfoToolStripMenuItem"
        Me.VersionInfoToolStripMenuItem.Size = New System.Drawing.Size(188, 30)
        Me.VersionInfoToolStripMenuItem.Text = "Version Info"
        '
        'QuickLookupToolStripMenuItem
        '
        Me.QuickLookupToolStripMenuItem.Image = My.Resources.Resources.QuickLookupToolStripMenuItem_Image
        Me.QuickLookupToolStripMenuItem.Name = "QuickLookupToolStripMenuItem"
        Me.QuickLookupToolStripMenuItem.Size = New System.Drawing.Size(188, 30)
        Me.QuickLookupToolStripMenuItem.Text = "Quick Lookup"
        '
        'RegisterToolStripMenuItem
        '
        Me.RegisterToolStripMenuItem.Enabled = False
        Me.RegisterToolStripMenuItem.Image = My.Resources.Resources.RegisterToolStripMenuItem_Image
        Me.RegisterToolStripMenuItem.Name = "RegisterToolStripMenuItem"
        Me.RegisterToolStripMenuItem.Size = New System.Drawing.Size(188, 30)
        Me.RegisterToolStripMenuItem.Text = "Register"
        Me.RegisterToolStripMenuItem.Visible = False
        '
        'CheckForUpdateToolStripMenuItem
        '
        Me.CheckForUpdateToolStripMenuItem.Image = My.Resources.Resources.CheckForUpdateToolStripMenuItem_Image
        Me.CheckForUpdateToolStripMenuItem.Name = "CheckForUpdateToolStripMenuItem"
        Me.CheckForUpdateToolStripMenuItem.Size = New System.Drawing.Size(188, 30)
        Me.CheckForUpdateToolStripMenuItem.Text = "Check For Update"
        '
        'AboutToolStripMenuItem
        '
        Me.AboutToolStripMenuItem.Image = My.Resources.Resources.AboutToolStripMenuItem_Image
        Me.AboutToolStripMenuItem.Name = "AboutToolStripMenuItem"
        Me.AboutToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.F1), System.Windows.Forms.Keys)
        Me.AboutToolStripMenuItem.Size = New System.Drawing.Size(188, 30)
        Me.AboutToolStripMenuItem.Text = "About"
        '
        'MacrosToolStripMenuItem
        '
        Me.MacrosToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Macro1ToolStripMenuItem, Me.Macro2ToolStripMenuItem, Me.Macro3ToolStripMenuItem, Me.Macro4ToolStripMenuItem, Me.Macro5ToolStripMenuItem, Me.Macro6ToolStripMenuItem, Me.Macro7ToolStripMenuItem, Me.Macor8ToolStripMenuItem, Me.Macro9ToolStripMenuItem, Me.Macro10ToolStripMenuItem, Me.ToolStripMenuItem14, Me.Macro11ToolStripMenuItem, Me.Macro12ToolStripMenuItem, Me.Macro13ToolStripMenuItem, Me.Macro14ToolStripMenuItem, Me.Macro15ToolStripMenuItem, Me.Macro16ToolStripMenuItem, Me.Macro17ToolStripMenuItem, Me.Macro18ToolStripMenuItem, Me.Macro19ToolStripMenuItem, Me.Macro20ToolStripMenuItem})
        Me.MacrosToolStripMenuItem.Name = "MacrosToolStripMenuItem"
        Me.MacrosToolStripMenuItem.ShortcutKeys = CType(((System.Windows.Forms.Keys.Shift Or System.Windows.Forms.Keys.Alt) _
            Or System.Windows.Forms.Keys.D1), System.Windows.Forms.Keys)
        Me.MacrosToolStripMenuItem.Size = New System.Drawing.Size(58, 20)
        Me.MacrosToolStripMenuItem.Text = "Macros"
        Me.MacrosToolStripMenuItem.Visible = False
        '
        'Macro1ToolStripMenuItem
        '
        Me.Macro1ToolStripMenuItem.Name = "Macro1ToolStripMenuItem"
        Me.Macro1ToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.D1), System.Windows.Forms.Keys)
        Me.Macro1ToolStripMenuItem.Size = New System.Drawing.Size(191, 22)
        Me.Macro1ToolStripMenuItem.Tag = "0"
        Me.Macro1ToolStripMenuItem.Text = "Macro1"
        '
        'Macro2ToolStripMenuItem
        '
        Me.Macro2ToolStripMenuItem.Name = "Macro2ToolStripMenuItem"
        Me.Macro2ToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.D2), System.Windows.Forms.Keys)
        Me.Macro2ToolStripMenuItem.Size = New System.Drawing.Size(191, 22)
        Me.Macro2ToolStripMenuItem.Tag = "1"
        Me.Macro2ToolStripMenuItem.Text = "Macro2"
        '
        'Macro3ToolStripMenuItem
        '
        Me.Macro3ToolStripMenuItem.Name = "Macro3ToolStripMenuItem"
        Me.Macro3ToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.D3), System.Windows.Forms.Keys)
        Me.Macro3ToolStripMenuItem.Size = New System.Drawing.Size(191, 22)
        Me.Macro3ToolStripMenuItem.Tag = "2"
        Me.Macro3ToolStripMenuItem.Text = "Macro3"
        '
        'Macro4ToolStripMenuItem
        '
        Me.Macro4ToolStripMenuItem.Name = "Macro4ToolStripMenuItem"
        Me.Macro4ToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.D4), System.Windows.Forms.Keys)
        Me.Macro4ToolStripMenuItem.Size = New System.Drawing.Size(191, 22)
        Me.Macro4ToolStripMenuItem.Tag = "3"
        Me.Macro4ToolStripMenuItem.Text = "Macro4"
        '
        'Macro5ToolStripMenuItem
        '
        Me.Macro5ToolStripMenuItem.Name = "Macro5ToolStripMenuItem"
        Me.Macro5ToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.D5), System.Windows.Forms.Keys)
        Me.Macro5ToolStripMenuItem.Size = New System.Drawing.Size(191, 22)
        Me.Macro5ToolStripMenuItem.Tag = "4"
        Me.Macro5ToolStripMenuItem.Text = "Macro5"
        '
        'Macro6ToolStripMenuItem
        '
        Me.Macro6ToolStripMenuItem.Name = "Macro6ToolStripMenuItem"
        Me.Macro6ToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.D6), System.Windows.Forms.Keys)
        Me.Macro6ToolStripMenuItem.Size = New System.Drawing.Size(191, 22)
        Me.Macro6ToolStripMenuItem.Tag = "5"
        Me.Macro6ToolStripMenuItem.Text = "Macro6"
        '
        'Macro7ToolStripMenuItem
        '
        Me.Macro7ToolStripMenuItem.Name = "Macro7ToolStripMenuItem"
        Me.Macro7ToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.D7), System.Windows.Forms.Keys)
        Me.Macro7ToolStripMenuItem.Size = New System.Drawing.Size(191, 22)
        Me.Macro7ToolStripMenuItem.Tag = "6"
        Me.Macro7ToolStripMenuItem.Text = "Macro7"
        '
        'Macor8ToolStripMenuItem
        '
        Me.Macor8ToolStripMenuItem.Name = "Macor8ToolStripMenuItem"
        Me.Macor8ToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.D8), System.Windows.Forms.Keys)
        Me.Macor8ToolStripMenuItem.Size = New System.Drawing.Size(191, 22)
        Me.Macor8ToolStripMenuItem.Tag = "7"
        Me.Macor8ToolStripMenuItem.Text = "Macor8"
        '
        'Macro9ToolStripMenuItem
        '
        Me.Macro9ToolStripMenuItem.Name = "Macro9ToolStripMenuItem"
        Me.Macro9ToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.D9), System.Windows.Forms.Keys)
        Me.Macro9ToolStripMenuItem.Size = New System.Drawing.Size(191, 22)
        Me.Macro9ToolStripMenuItem.Tag = "8"
        Me.Macro9ToolStripMenuItem.Text = "Macro9"
        '
        'Macro10ToolStripMenuItem
        '
        Me.Macro10ToolStripMenuItem.Name = "Macro10ToolStripMenuItem"
        Me.Macro10ToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.D0), System.Windows.Forms.Keys)
        Me.Macro10ToolStripMenuItem.Size = New System.Drawing.Size(191, 22)
        Me.Macro10ToolStripMenuItem.Tag = "9"
        Me.Macro10ToolStripMenuItem.Text = "Macro10"
        '
        'ToolStripMenuItem14
        '
        Me.ToolStripMenuItem14.Name = "ToolStripMenuItem14"
        Me.ToolStripMenuItem14.Size = New System.Drawing.Size(188, 6)
        '
        'Macro11ToolStripMenuItem
        '
        Me.Macro11ToolStripMenuItem.Name = "Macro11ToolStripMenuItem"
        Me.Macro11ToolStripMenuItem.ShortcutKeys = CType(((System.Windows.Forms.Keys.Shift Or System.Windows.Forms.Keys.Alt) _
            Or System.Windows.Forms.Keys.D1), System.Windows.Forms.Keys)
        Me.Macro11ToolStripMenuItem.Size = New System.Drawing.Size(191, 22)
        Me.Macro11ToolStripMenuItem.Text = "Macro 11"
        '
        'Macro12ToolStripMenuItem
        '
        Me.Macro12ToolStripMenuItem.Name = "Macro12ToolStripMenuItem"
        Me.Macro12ToolStripMenuItem.ShortcutKeys = CType(((System.Windows.Forms.Keys.Shift Or System.Windows.Forms.Keys.Alt) _
            Or System.Windows.Forms.Keys.D2), System.Windows.Forms.Keys)
        Me.Macro12ToolStripMenuItem.Size = New System.Drawing.Size(191, 22)
        Me.Macro12ToolStripMenuItem.Text = "Macro 12"
        '
        'Macro13ToolStripMenuItem
        '
        Me.Macro13ToolStripMenuItem.Name = "Macro13ToolStripMenuItem"
        Me.Macro13ToolStripMenuItem.ShortcutKeys = CType(((System.Windows.Forms.Keys.Shift Or System.Windows.Forms.Keys.Alt) _
            Or System.Windows.Forms.Keys.D3), System.Windows.Forms.Keys)
        Me.Macro13ToolStripMenuItem.Size = New System.Drawing.Size(191, 22)
        Me.Macro13ToolStripMenuItem.Text = "Macro 13"
        '
        'Macro14ToolStripMenuItem
        '
        Me.Macro14ToolStripMenuItem.Name = "Macro14ToolStripMenuItem"
        Me.Macro14ToolStripMenuItem.ShortcutKeys = CType(((System.Windows.Forms.Keys.Shift Or System.Windows.Forms.Keys.Alt) _
            Or System.Windows.Forms.Keys.D4), System.Windows.Forms.Keys)
        Me.Macro14ToolStripMenuItem.Size = New System.Drawing.Size(191, 22)
        Me.Macro14ToolStripMenuItem.Text = "Macro 14"
        '
        'Macro15ToolStripMenuItem
        '
        Me.Macro15ToolStripMenuItem.Name = "Macro15ToolStripMenuItem"
        Me.Macro15ToolStripMenuItem.ShortcutKeys = CType(((System.Windows.Forms.Keys.Shift Or System.Windows.Forms.Keys.Alt) _
            Or System.Windows.Forms.Keys.D5), System.Windows.Forms.Keys)
        Me.Macro15ToolStripMenuItem.Size = New System.Drawing.Size(191, 22)
        Me.Macro15ToolStripMenuItem.Text = "Macro 15"
        '
        'Macro16ToolStripMenuItem
        '
        Me.Macro16ToolStripMenuItem.Name = "Macro16ToolStripMenuItem"
        Me.Macro16ToolStripMenuItem.ShortcutKeys = CType(((System.Windows.Forms.Keys.Shift Or System.Windows.Forms.Keys.Alt) _
            Or System.Windows.Forms.Keys.D6), System.Windows.Forms.Keys)
        Me.Macro16ToolStripMenuItem.Size = New System.Drawing.Size(191, 22)
        Me.Macro16ToolStripMenuItem.Text = "Macro 16"
        '
        'Macro17ToolStripMenuItem
        '
        Me.Macro17ToolStripMenuItem.Name = "Macro17ToolStripMenuItem"
        Me.Macro17ToolStripMenuItem.ShortcutKeys = CType(((System.Windows.Forms.Keys.Shift Or System.Windows.Forms.Keys.Alt) _
            Or System.Windows.Forms.Keys.D7), System.Windows.Forms.Keys)
        Me.Macro17ToolStripMenuItem.Size = New System.Drawing.Size(191, 22)
        Me.Macro17ToolStripMenuItem.Text = "Macro 17"
        '
        'Macro18ToolStripMenuItem
        '
        Me.Macro18ToolStripMenuItem.Name = "Macro18ToolStripMenuItem"
        Me.Macro18ToolStripMenuItem.ShortcutKeys = CType(((System.Windows.Forms.Keys.Shift Or System.Windows.Forms.Keys.Alt) _
            Or System.Windows.Forms.Keys.D8), System.Windows.Forms.Keys)
        Me.Macro18ToolStripMenuItem.Size = New System.Drawing.Size(191, 22)
        Me.Macro18ToolStripMenuItem.Text = "Macro 18"
        '
        'Macro19ToolStripMenuItem
        '
        Me.Macro19ToolStripMenuItem.Name = "Macro19ToolStripMenuItem"
        Me.Macro19ToolStripMenuItem.ShortcutKeys = CType(((System.Windows.Forms.Keys.Shift Or System.Windows.Forms.Keys.Alt) _
            Or System.Windows.Forms.Keys.D9), System.Windows.Forms.Keys)
        Me.Macro19ToolStripMenuItem.Size = New System.Drawing.Size(191, 22)
        Me.Macro19ToolStripMenuItem.Text = "Macro 19"
        '
        'Macro20ToolStripMenuItem
        '
        Me.Macro20ToolStripMenuItem.Name = "Macro20ToolStripMenuItem"
        Me.Macro20ToolStripMenuItem.ShortcutKeys = CType(((System.Windows.Forms.Keys.Shift Or System.Windows.Forms.Keys.Alt) _
            Or System.Windows.Forms.Keys.D0), System.Windows.Forms.Keys)
        Me.Macro20ToolStripMenuItem.Size = New System.Drawing.Size(191, 22)
        Me.Macro20ToolStripMenuItem.Text = "Macro 20"
        '
        'NetworkStatus
        '
        Me.NetworkStatus.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NetworkStatus.ForeColor = System.Drawing.Color.Red
        Me.NetworkStatus.Name = "NetworkStatus"
        Me.NetworkStatus.Size = New System.Drawing.Size(146, 20)
        Me.NetworkStatus.Text = "Network Not Available"
        '
        'mnuWinkey
        '
        Me.mnuWinkey.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.mnuWinkey.Enabled = False
        Me.mnuWinkey.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold)
        Me.mnuWinkey.Name = "mnuWinkey"
        Me.mnuWinkey.Size = New System.Drawing.Size(105, 20)
        Me.mnuWinkey.Text = "Winkey Version"
        Me.mnuWinkey.Visible = False
        '
        'pnlMain
        '
        Me.pnlMain.AutoSize = True
        Me.pnlMain.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.pnlMain.BackColor = System.Drawing.Color.Transparent
        Me.pnlMain.Controls.Add(Me.TableLayoutMain)
        Me.pnlMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlMain.Location = New System.Drawing.Point(0, 24)
        Me.pnlMain.Name = "pnlMain"
        Me.pnlMain.Size = New System.Drawing.Size(1247, 645)
        Me.pnlMain.TabIndex = 2
        '
        'TableLayoutMain
        '
        Me.TableLayoutMain.AutoSize = True
        Me.TableLayoutMain.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.TableLayoutMain.ColumnCount = 2
        Me.TableLayoutMain.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableLayoutMain.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutMain.Controls.Add(Me.ToolStrip1, 0, 7)
        Me.TableLayoutMain.Controls.Add(Me.pnlWaterfall, 0, 8)
        Me.TableLayoutMain.Controls.Add(Me.pnlButtonBar1, 0, 4)
        Me.TableLayoutMain.Controls.Add(Me.txBuffer, 0, 3)
        Me.TableLayoutMain.Controls.Add(Me.rxBuffer, 0, 2)
        Me.TableLayoutMain.Controls.Add(Me.TableLayoutStatus, 0, 9)
        Me.TableLayoutMain.Controls.Add(Me.TableLayoutLog, 0, 1)
        Me.TableLayoutMain.Controls.Add(Me.TableLayoutMisc, 0, 5)
        Me.TableLayoutMain.Controls.Add(Me.pnlButtonBar2, 0, 6)
        Me.TableLayoutMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutMain.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutMain.Name = "TableLayoutMain"
        Me.TableLayoutMain.RowCount = 10
        Me.TableLayoutMain.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutMain.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutMain.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutMain.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutMain.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutMain.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutMain.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutMain.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutMain.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutMain.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutMain.Size = New System.Drawing.Size(1247, 645)
        Me.TableLayoutMain.TabIndex = 0
        '
        'ToolStrip1
        '
        Me.ToolStrip1.AutoSize = False
        Me.ToolStrip1.BackColor = System.Drawing.SystemColors.Control
        Me.TableLayoutMain.SetColumnSpan(Me.ToolStrip1, 2)
        Me.ToolStrip1.ImageScalingSize = New System.Drawing.Size(24, 24)
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsButtonAbort, Me.tsBtnMKR, Me.tsbtnFFT, Me.ToolStripSeparator1, Me.tsbtnDB, Me.tsbtnSQ, Me.ToolStripSeparator2, Me.tsbtnNET, Me.tsbtnAFC, Me.tsCenterInPassband, Me.ToolStripSeparator3, Me.tsbtn3K, Me.tsbtn2K, Me.tsbtn1K, Me.tsbtn05k, Me.ToolStripSeparator4, Me.btnFilterWide, Me.btnFilterMedium, Me.btnFilterNarrow, Me.btnFilterThin, Me.ToolStripSeparator5, Me.cboMode, Me.cboSpeed, Me.ToolStripSeparator6, Me.progressBar1, Me.tsBtnFSKINV, Me.ts10qsologger, Me.lblSerialNumber, Me.lblContestName})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 493)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(1247, 31)
        Me.ToolStrip1.TabIndex = 0
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'tsButtonAbort
        '
        Me.tsButtonAbort.BackColor = System.Drawing.Color.Red
        Me.tsButtonAbort.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.tsButtonAbort.Image = CType(resources.GetObject("tsButtonAbort.Image"), System.Drawing.Image)
        Me.tsButtonAbort.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsButtonAbort.Name = "tsButtonAbort"
        Me.tsButtonAbort.Size = New System.Drawing.Size(47, 28)
        Me.tsButtonAbort.Text = "ABORT"
        '
        'tsBtnMKR
        '
        Me.tsBtnMKR.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.tsBtnMKR.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsBtnMKR.Name = "tsBtnMKR"
        Me.tsBtnMKR.Size = New System.Drawing.Size(36, 28)
        Me.tsBtnMKR.Text = "MKR"
        Me.tsBtnMKR.ToolTipText = "Show frequency marker"
        '
        'tsbtnFFT
        '
        Me.tsbtnFFT.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.tsbtnFFT.Image = CType(resources.GetObject("tsbtnFFT.Image"), System.Drawing.Image)
        Me.tsbtnFFT.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbtnFFT.Name = "tsbtnFFT"
        Me.tsbtnFFT.Size = New System.Drawing.Size(29, 28)
        Me.tsbtnFFT.Text = "FFT"
        Me.tsbtnFFT.ToolTipText = "Click to toggle spectrum display"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 31)
        '
        'tsbtnDB
        '
        Me.tsbtnDB.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.tsbtnDB.Image = CType(resources.GetObject("tsbtnDB.Image"), System.Drawing.Image)
        Me.tsbtnDB.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbtnDB.Name = "tsbtnDB"
        Me.tsbtnDB.Size = New System.Drawing.Size(25, 28)
        Me.tsbtnDB.Text = "dB"
        Me.tsbtnDB.ToolTipText = "dB Noise Mode"
        '
        'tsbtnSQ
        '
        Me.tsbtnSQ.Checked = True
        Me.tsbtnSQ.CheckState = System.Windows.Forms.CheckState.Checked
        Me.tsbtnSQ.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.tsbtnSQ.Image = CType(resources.GetObject("tsbtnSQ.Image"), System.Drawing.Image)
        Me.tsbtnSQ.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbtnSQ.Name = "tsbtnSQ"
        Me.tsbtnSQ.Size = New System.Drawing.Size(26, 28)
        Me.tsbtnSQ.Text = "SQ"
        Me.tsbtnSQ.ToolTipText = "Root Square Log Mode"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 31)
        '
        'tsbtnNET
        '
        Me.tsbtnNET.Checked = True
        Me.tsbtnNET.CheckState = System.Windows.Forms.CheckState.Checked
        Me.tsbtnNET.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.tsbtnNET.Image = CType(resources.GetObject("tsbtnNET.Image"), System.Drawing.Image)
        Me.tsbtnNET.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbtnNET.Name = "tsbtnNET"
        Me.tsbtnNET.Size = New System.Drawing.Size(32, 28)
        Me.tsbtnNET.Text = "NET"
        Me.tsbtnNET.ToolTipText = "Sync RX and TX audio frequency"
        '
        'tsbtnAFC
        '
        Me.tsbtnAFC.Checked = True
        Me.tsbtnAFC.CheckState = System.Windows.Forms.CheckState.Checked
        Me.tsbtnAFC.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.tsbtnAFC.Image = CType(resources.GetObject("tsbtnAFC.Image"), System.Drawing.Image)
        Me.tsbtnAFC.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbtnAFC.Name = "tsbtnAFC"
        Me.tsbtnAFC.Size = New System.Drawing.Size(33, 28)
        Me.tsbtnAFC.Text = "AFC"
        Me.tsbtnAFC.ToolTipText = "Automatic frequency control"
        '
        'tsCenterInPassband
        '
        Me.tsCenterInPassband.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsCenterInPassband.Enabled = False
        Me.tsCenterInPassband.Image = My.Resources.Resources.joystick
        Me.tsCenterInPassband.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsCenterInPassband.Name = "tsCenterInPassband"
        Me.tsCenterInPassband.Size = New System.Drawing.Size(28, 28)
        Me.tsCenterInPassband.Text = "btnSlave"
        Me.tsCenterInPassband.ToolTipText = "Center in Passband"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(6, 31)
        '
        'tsbtn3K
        '
        Me.tsbtn3K.Checked = True
        Me.tsbtn3K.CheckState = System.Windows.Forms.CheckState.Checked
        Me.tsbtn3K.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.tsbtn3K.Image = CType(resources.GetObject("tsbtn3K.Image"), System.Drawing.Image)
        Me.tsbtn3K.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbtn3K.Name = "tsbtn3K"
        Me.tsbtn3K.Size = New System.Drawing.Size(24, 28)
        Me.tsbtn3K.Text = "3K"
        Me.tsbtn3K.ToolTipText = "3000 Hz Bandwidth"
        '
        'tsbtn2K
        '
        Me.tsbtn2K.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.tsbtn2K.Image = CType(resources.GetObject("tsbtn2K.Image"), System.Drawing.Image)
        Me.tsbtn2K.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbtn2K.Name = "tsbtn2K"
        Me.tsbtn2K.Size = New System.Drawing.Size(24, 28)
        Me.tsbtn2K.Text = "2K"
        Me.tsbtn2K.ToolTipText = "2000 Herrtz bandwidth"
        '
        'tsbtn1K
        '
        Me.tsbtn1K.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.tsbtn1K.Image = CType(resources.GetObject("tsbtn1K.Image"), System.Drawing.Image)
        Me.tsbtn1K.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbtn1K.Name = "tsbtn1K"
        Me.tsbtn1K.Size = New System.Drawing.Size(24, 28)
        Me.tsbtn1K.Text = "1K"
        Me.tsbtn1K.ToolTipText = "1000 Hertz bandwidth"
        '
        'tsbtn05k
        '
        Me.tsbtn05k.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.tsbtn05k.Image = CType(resources.GetObject("tsbtn05k.Image"), System.Drawing.Image)
        Me.tsbtn05k.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbtn05k.Name = "tsbtn05k"
        Me.tsbtn05k.Size = New System.Drawing.Size(33, 28)
        Me.tsbtn05k.Text = "0.5K"
        Me.tsbtn05k.ToolTipText = "500 Hertz Bandwidth"
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(6, 31)
        '
        'btnFilterWide
        '
        Me.btnFilterWide.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnFilterWide.Image = My.Resources.Resources.btnFilterWide_Image
        Me.btnFilterWide.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnFilterWide.Name = "btnFilterWide"
        Me.btnFilterWide.Size = New System.Drawing.Size(28, 28)
        Me.btnFilterWide.Text = "ToolStripButton11"
        Me.btnFilterWide.ToolTipText = "Wide Filter"
        '
        'btnFilterMedium
        '
        Me.btnFilterMedium.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnFilterMedium.Image = My.Resources.Resources.btnFilterMedium_Image
        Me.btnFilterMedium.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnFilterMedium.Name = "btnFilterMedium"
        Me.btnFilterMedium.Size = New System.Drawing.Size(28, 28)
        Me.btnFilterMedium.Text = "ToolStripButton12"
        Me.btnFilterMedium.ToolTipText = "Medium Filter"
        '
        'btnFilterNarrow
        '
        Me.btnFilterNarrow.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnFilterNarrow.Image = My.Resources.Resources.btnFilterNarrow_Image
        Me.btnFilterNarrow.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnFilterNarrow.Name = "btnFilterNarrow"
        Me.btnFilterNarrow.Size = New System.Drawing.Size(28, 28)
        Me.btnFilterNarrow.Text = "ToolStripButton13"
        Me.btnFilterNarrow.ToolTipText = "Narrow Filter"
        '
        'btnFilterThin
        '
        Me.btnFilterThin.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnFilterThin.Image = My.Resources.Resources.btnFilterThin_Image
        Me.btnFilterThin.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnFilterThin.Name = "btnFilterThin"
        Me.btnFilterThin.Size = New System.Drawing.Size(28, 28)
        Me.btnFilterThin.Text = "ToolStripButton14"
        Me.btnFilterThin.ToolTipText = "Thin Filter"
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(6, 31)
        '
        'cboMode
        '
        Me.cboMode.AutoCompleteCustomSource.AddRange(New String() {"bpsk", "rtty-L", "rtty-U", "mfsk-L", "mfsk-U", "qpsk-L", "qpsk-U", "CW", "FSK", "TINYFSK"})
        Me.cboMode.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboMode.Items.AddRange(New Object() {"bpsk", "rtty-L", "rtty-U", "mfsk-L", "mfsk-U", "qpsk-L", "qpsk-U", "CW", "FSK", "GMSK", "TINYFSK", "WINKEY"})
        Me.cboMode.Name = "cboMode"
        Me.cboMode.Size = New System.Drawing.Size(75, 31)
        '
        'cboSpeed
        '
        Me.cboSpeed.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSpeed.Name = "cboSpeed"
        Me.cboSpeed.Size = New System.Drawing.Size(75, 31)
        '
        'ToolStripSeparator6
        '
        Me.ToolStripSeparator6.Name = "ToolStripSeparator6"
        Me.ToolStripSeparator6.Size = New System.Drawing.Size(6, 31)
        '
        'progressBar1
        '
        Me.progressBar1.Name = "progressBar1"
        Me.progressBar1.Size = New System.Drawing.Size(100, 28)
        Me.progressBar1.Visible = False
        '
        'tsBtnFSKINV
        '
        Me.tsBtnFSKINV.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.tsBtnFSKINV.Image = CType(resources.GetObject("tsBtnFSKINV.Image"), System.Drawing.Image)
        Me.tsBtnFSKINV.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsBtnFSKINV.Name = "tsBtnFSKINV"
        Me.tsBtnFSKINV.Size = New System.Drawing.Size(49, 28)
        Me.tsBtnFSKINV.Text = "FSKINV"
        '
        'ts10qsologger
        '
        Me.ts10qsologger.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ts10qsologger.ForeColor = System.Drawing.Color.Green
        Me.ts10qsologger.Image = CType(resources.GetObject("ts10qsologger.Image"), System.Drawing.Image)
        Me.ts10qsologger.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ts10qsologger.Name = "ts10qsologger"
        Me.ts10qsologger.Size = New System.Drawing.Size(90, 28)
        Me.ts10qsologger.Text = "10 QSO Logger"
        Me.ts10qsologger.Visible = False
        '
        'lblSerialNumber
        '
        Me.lblSerialNumber.ForeColor = System.Drawing.Color.MidnightBlue
        Me.lblSerialNumber.Name = "lblSerialNumber"
        Me.lblSerialNumber.Size = New System.Drawing.Size(25, 28)
        Me.lblSerialNumber.Text = "000"
        Me.lblSerialNumber.Visible = False
        '
        'lblContestName
        '
        Me.lblContestName.BackColor = System.Drawing.SystemColors.Control
        Me.lblContestName.ForeColor = System.Drawing.Color.OrangeRed
        Me.lblContestName.Name = "lblContestName"
        Me.lblContestName.Size = New System.Drawing.Size(39, 28)
        Me.lblContestName.Text = "FENVIDEX"
        Me.lblContestName.Visible = False
        '
        'pnlWaterfall
        '
        Me.TableLayoutMain.SetColumnSpan(Me.pnlWaterfall, 2)
        Me.pnlWaterfall.Controls.Add(Me.TableLayoutPanel4)
        Me.pnlWaterfall.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlWaterfall.Location = New System.Drawing.Point(3, 527)
        Me.pnlWaterfall.Name = "pnlWaterfall"
        Me.pnlWaterfall.Size = New System.Drawing.Size(1241, 94)
        Me.pnlWaterfall.TabIndex = 1
        '
        'TableLayoutPanel4
        '
        Me.TableLayoutPanel4.ColumnCount = 3
        Me.TableLayoutPanel4.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel4.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel4.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableLayoutPanel4.Controls.Add(Me.mml, 0, 0)
        Me.TableLayoutPanel4.Controls.Add(Me.mmw, 1, 0)
        Me.TableLayoutPanel4.Controls.Add(Me.mmv, 1, 1)
        Me.TableLayoutPanel4.Controls.Add(Me.VectorDisplay, 2, 0)
        Me.TableLayoutPanel4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel4.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanel4.Margin = New System.Windows.Forms.Padding(1)
        Me.TableLayoutPanel4.Name = "TableLayoutPanel4"
        Me.TableLayoutPanel4.RowCount = 2
        Me.TableLayoutPanel4.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel4.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel4.Size = New System.Drawing.Size(1241, 94)
        Me.TableLayoutPanel4.TabIndex = 0
        '
        'mml
        '
        Me.mml.Dock = System.Windows.Forms.DockStyle.Fill
        Me.mml.Enabled = True
        Me.mml.Location = New System.Drawing.Point(1, 1)
        Me.mml.Margin = New System.Windows.Forms.Padding(1)
        Me.mml.Name = "mml"
        Me.mml.OcxState = CType(resources.GetObject("mml.OcxState"), System.Windows.Forms.AxHost.State)
        Me.TableLayoutPanel4.SetRowSpan(Me.mml, 2)
        Me.mml.Size = New System.Drawing.Size(18, 92)
        Me.mml.TabIndex = 0
        '
        'mmw
        '
        Me.mmw.Dock = System.Windows.Forms.DockStyle.Fill
        Me.mmw.Enabled = True
        Me.mmw.Location = New System.Drawing.Point(21, 1)
        Me.mmw.Margin = New System.Windows.Forms.Padding(1)
        Me.mmw.Name = "mmw"
        Me.mmw.OcxState = CType(resources.GetObject("mmw.OcxState"), System.Windows.Forms.AxHost.State)
        Me.mmw.Size = New System.Drawing.Size(1125, 45)
        Me.mmw.TabIndex = 1
        '
        'mmv
        '
        Me.mmv.Dock = System.Windows.Forms.DockStyle.Fill
        Me.mmv.Enabled = True
        Me.mmv.Location = New System.Drawing.Point(21, 48)
        Me.mmv.Margin = New System.Windows.Forms.Padding(1)
        Me.mmv.Name = "mmv"
        Me.mmv.OcxState = CType(resources.GetObject("mmv.OcxState"), System.Windows.Forms.AxHost.State)
        Me.mmv.Size = New System.Drawing.Size(1125, 45)
        Me.mmv.TabIndex = 2
        '
        'VectorDisplay
        '
        Me.VectorDisplay.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.VectorDisplay.BackColor = System.Drawing.Color.Black
        Me.VectorDisplay.Location = New System.Drawing.Point(1148, 1)
        Me.VectorDisplay.Margin = New System.Windows.Forms.Padding(1)
        Me.VectorDisplay.Name = "VectorDisplay"
        Me.TableLayoutPanel4.SetRowSpan(Me.VectorDisplay, 2)
        Me.VectorDisplay.Size = New System.Drawing.Size(92, 92)
        Me.VectorDisplay.TabIndex = 3
        Me.VectorDisplay.TabStop = False
        Me.VectorDisplay.Visible = False
        '
        'pnlButtonBar1
        '
        Me.pnlButtonBar1.AutoSize = True
        Me.pnlButtonBar1.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.TableLayoutMain.SetColumnSpan(Me.pnlButtonBar1, 2)
        Me.pnlButtonBar1.Controls.Add(Me.TableMacroButtons)
        Me.pnlButtonBar1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlButtonBar1.Location = New System.Drawing.Point(1, 328)
        Me.pnlButtonBar1.Margin = New System.Windows.Forms.Padding(1)
        Me.pnlButtonBar1.Name = "pnlButtonBar1"
        Me.pnlButtonBar1.Size = New System.Drawing.Size(1245, 29)
        Me.pnlButtonBar1.TabIndex = 2
        '
        'TableMacroButtons
        '
        Me.TableMacroButtons.AutoSize = True
        Me.TableMacroButtons.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.TableMacroButtons.ColumnCount = 11
        Me.TableMacroButtons.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 10.0!))
        Me.TableMacroButtons.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 10.0!))
        Me.TableMacroButtons.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 10.0!))
        Me.TableMacroButtons.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 10.0!))
        Me.TableMacroButtons.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 10.0!))
        Me.TableMacroButtons.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 10.0!))
        Me.TableMacroButtons.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 10.0!))
        Me.TableMacroButtons.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 10.0!))
        Me.TableMacroButtons.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 10.0!))
        Me.TableMacroButtons.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 10.0!))
        Me.TableMacroButtons.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 50.0!))
        Me.TableMacroButtons.Controls.Add(Me.btnMacro0, 0, 0)
        Me.TableMacroButtons.Controls.Add(Me.btnMacro1, 1, 0)
        Me.TableMacroButtons.Controls.Add(Me.btnMacro2, 2, 0)
        Me.TableMacroButtons.Controls.Add(Me.btnMacro3, 3, 0)
        Me.TableMacroButtons.Controls.Add(Me.btnMacro4, 4, 0)
        Me.TableMacroButtons.Controls.Add(Me.btnMacro5, 5, 0)
        Me.TableMacroButtons.Controls.Add(Me.btnMacro6, 6, 0)
        Me.TableMacroButtons.Controls.Add(Me.btnMacro7, 7, 0)
        Me.TableMacroButtons.Controls.Add(Me.btnMacro8, 8, 0)
        Me.TableMacroButtons.Controls.Add(Me.btnMacro9, 9, 0)
        Me.TableMacroButtons.Controls.Add(Me.lblAutoCqTime, 10, 0)
        Me.TableMacroButtons.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableMacroButtons.Location = New System.Drawing.Point(0, 0)
        Me.TableMacroButtons.Name = "TableMacroButtons"
        Me.TableMacroButtons.RowCount = 2
        Me.TableMacroButtons.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableMacroButtons.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableMacroButtons.Size = New System.Drawing.Size(1245, 29)
        Me.TableMacroButtons.TabIndex = 0
        '
        'btnMacro0
        '
        Me.btnMacro0.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnMacro0.Location = New System.Drawing.Point(1, 1)
        Me.btnMacro0.Margin = New System.Windows.Forms.Padding(1)
        Me.btnMacro0.Name = "btnMacro0"
        Me.btnMacro0.Size = New System.Drawing.Size(117, 27)
        Me.btnMacro0.TabIndex = 0
        Me.btnMacro0.Tag = "0"
        Me.btnMacro0.Text = "Button1"
        Me.ToolTip1.SetToolTip(Me.btnMacro0, "Alt-1")
        Me.btnMacro0.UseVisualStyleBackColor = True
        '
        'btnMacro1
        '
        Me.btnMacro1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnMacro1.Location = New System.Drawing.Point(120, 1)
        Me.btnMacro1.Margin = New System.Windows.Forms.Padding(1)
        Me.btnMacro1.Name = "btnMacro1"
        Me.btnMacro1.Size = New System.Drawing.Size(117, 27)
        Me.btnMacro1.TabIndex = 1
        Me.btnMacro1.Tag = "1"
        Me.btnMacro1.Text = "Button2"
        Me.ToolTip1.SetToolTip(Me.btnMacro1, "Alt-2")
        Me.btnMacro1.UseVisualStyleBackColor = True
        '
        'btnMacro2
        '
        Me.btnMacro2.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnMacro2.Location = New System.Drawing.Point(239, 1)
        Me.btnMacro2.Margin = New System.Windows.Forms.Padding(1)
        Me.btnMacro2.Name = "btnMacro2"
        Me.btnMacro2.Size = New System.Drawing.Size(117, 27)
        Me.btnMacro2.TabIndex = 2
        Me.btnMacro2.Tag = "2"
        Me.btnMacro2.Text = "Button3"
        Me.ToolTip1.SetToolTip(Me.btnMacro2, "Alt-3")
        Me.btnMacro2.UseVisualStyleBackColor = True
        '
        'btnMacro3
        '
        Me.btnMacro3.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnMacro3.Location = New System.Drawing.Point(358, 1)
        Me.btnMacro3.Margin = New System.Windows.Forms.Padding(1)
        Me.btnMacro3.Name = "btnMacro3"
        Me.btnMacro3.Size = New System.Drawing.Size(117, 27)
        Me.btnMacro3.TabIndex = 3
        Me.btnMacro3.Tag = "3"
        Me.btnMacro3.Text = "Button4"
        Me.ToolTip1.SetToolTip(Me.btnMacro3, "Alt-4")
        Me.btnMacro3.UseVisualStyleBackColor = True
        '
        'btnMacro4
        '
        Me.btnMacro4.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnMacro4.Location = New System.Drawing.Point(477, 1)
        Me.btnMacro4.Margin = New System.Windows.Forms.Padding(1)
        Me.btnMacro4.Name = "btnMacro4"
        Me.btnMacro4.Size = New System.Drawing.Size(117, 27)
        Me.btnMacro4.TabIndex = 4
        Me.btnMacro4.Tag = "4"
        Me.btnMacro4.Text = "Button5"
        Me.ToolTip1.SetToolTip(Me.btnMacro4, "Alt-5")
        Me.btnMacro4.UseVisualStyleBackColor = True
        '
        'btnMacro5
        '
        Me.btnMacro5.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnMacro5.Location = New System.Drawing.Point(596, 1)
        Me.btnMacro5.Margin = New System.Windows.Forms.Padding(1)
        Me.btnMacro5.Name = "btnMacro5"
        Me.btnMacro5.Size = New System.Drawing.Size(117, 27)
        Me.btnMacro5.TabIndex = 5
        Me.btnMacro5.Tag = "5"
        Me.btnMacro5.Text = "Button6"
        Me.ToolTip1.SetToolTip(Me.btnMacro5, "Alt-6")
        Me.btnMacro5.UseVisualStyleBackColor = True
        '
        'btnMacro6
        '
        Me.btnMacro6.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnMacro6.Location = New System.Drawing.Point(715, 1)
        Me.btnMacro6.Margin = New System.Windows.Forms.Padding(1)
        Me.btnMacro6.Name = "btnMacro6"
        Me.btnMacro6.Size = New System.Drawing.Size(117, 27)
        Me.btnMacro6.TabIndex = 6
        Me.btnMacro6.Tag = "6"
        Me.btnMacro6.Text = "Button7"
        Me.ToolTip1.SetToolTip(Me.btnMacro6, "Alt-7")
        Me.btnMacro6.UseVisualStyleBackColor = True
        '
        'btnMacro7
        '
        Me.btnMacro7.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnMacro7.Location = New System.Drawing.Point(834, 1)
        Me.btnMacro7.Margin = New System.Windows.Forms.Padding(1)
        Me.btnMacro7.Name = "btnMacro7"
        Me.btnMacro7.Size = New System.Drawing.Size(117, 27)
        Me.btnMacro7.TabIndex = 7
        Me.btnMacro7.Tag = "7"
        Me.btnMacro7.Text = "Button8"
        Me.ToolTip1.SetToolTip(Me.btnMacro7, "Alt-8")
        Me.btnMacro7.UseVisualStyleBackColor = True
        '
        'btnMacro8
        '
        Me.btnMacro8.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnMacro8.Location = New System.Drawing.Point(953, 1)
        Me.btnMacro8.Margin = New System.Windows.Forms.Padding(1)
        Me.btnMacro8.Name = "btnMacro8"
        Me.btnMacro8.Size = New System.Drawing.Size(117, 27)
        Me.btnMacro8.TabIndex = 8
        Me.btnMacro8.Tag = "8"
        Me.btnMacro8.Text = "Button9"
        Me.ToolTip1.SetToolTip(Me.btnMacro8, "Alt-9")
        Me.btnMacro8.UseVisualStyleBackColor = True
        '
        'btnMacro9
        '
        Me.btnMacro9.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnMacro9.Location = New System.Drawing.Point(1072, 1)
        Me.btnMacro9.Margin = New System.Windows.Forms.Padding(1)
        Me.btnMacro9.Name = "btnMacro9"
        Me.btnMacro9.Size = New System.Drawing.Size(117, 27)
        Me.btnMacro9.TabIndex = 9
        Me.btnMacro9.Tag = "9"
        Me.btnMacro9.Text = "Button10"
        Me.ToolTip1.SetToolTip(Me.btnMacro9, "Alt-0")
        Me.btnMacro9.UseVisualStyleBackColor = True
        '
        'lblAutoCqTime
        '
        Me.lblAutoCqTime.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblAutoCqTime.AutoSize = True
        Me.lblAutoCqTime.BackColor = System.Drawing.Color.LightSteelBlue
        Me.lblAutoCqTime.Location = New System.Drawing.Point(1191, 1)
        Me.lblAutoCqTime.Margin = New System.Windows.Forms.Padding(1)
        Me.lblAutoCqTime.Name = "lblAutoCqTime"
        Me.lblAutoCqTime.Size = New System.Drawing.Size(53, 27)
        Me.lblAutoCqTime.TabIndex = 10
        Me.lblAutoCqTime.Text = "00"
        Me.lblAutoCqTime.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ToolTip1.SetToolTip(Me.lblAutoCqTime, "Click to toggle AutoCQ Function")
        '
        'txBuffer
        '
        Me.txBuffer.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TableLayoutMain.SetColumnSpan(Me.txBuffer, 2)
        Me.txBuffer.ContextMenuStrip = Me.mnuCTXTXBufferPopup
        Me.txBuffer.Location = New System.Drawing.Point(3, 194)
        Me.txBuffer.Name = "txBuffer"
        Me.txBuffer.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.Vertical
        Me.txBuffer.Size = New System.Drawing.Size(1241, 130)
        Me.txBuffer.TabIndex = 4
        Me.txBuffer.Text = ""
        '
    End Sub

End Class
