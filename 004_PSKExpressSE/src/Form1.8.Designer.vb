Partial Class Form1
    Inherits System.Windows.Forms.Form

    Friend WithEvents SendToClipboardToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ToolStripSeparator8 As ToolStripSeparator
    Friend WithEvents DisplayPropertiesToolStripMenuItem1 As ToolStripMenuItem
    Friend WithEvents ARRLToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents DXCCToolStripMenuItem1 As ToolStripMenuItem
    Friend WithEvents WASToolStripMenuItem1 As ToolStripMenuItem
    Friend WithEvents TenTenToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents DXCCToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents WASToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents DigitalToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents mnuEPCAward As ToolStripMenuItem
    Friend WithEvents mnuDMGAwards As ToolStripMenuItem
    Friend WithEvents mnuDMCAwards As ToolStripMenuItem
    Friend WithEvents WorkedToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents Activate10QSOLoggerClientToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ActivateAutoCQToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ClusterToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents BandsToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents TenTenVPToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents DMCToolStripMenuItem1 As ToolStripMenuItem
    Friend WithEvents MDGToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents EPCToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem12 As ToolStripMenuItem
    Friend WithEvents EditShowConfigurationToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents FENVIDEXToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents SetupToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ShowOpInfoToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents MonitorDXSpotsToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents SearchLogToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents SendToFDClassToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents SendToFDSectToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ShowProgramInfoToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents SendToCQZoneToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents lblSerialNumber As ToolStripLabel
    Friend WithEvents SendToSerailNumberToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents SendToClassToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents IndividualToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ClubToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents SchoolToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents SendToAgeToolStripMenuItem As ToolStripMenuItem
End Class
