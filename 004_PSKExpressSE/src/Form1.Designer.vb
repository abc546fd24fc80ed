<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form1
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
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form1))
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.mnuFile = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuNewDataBase = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuOpenDatabase = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuBackupDatabase = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuNewLog = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuOpenLog = New System.Windows.Forms.ToolStripMenuItem()
        Me.RemoveLogToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuDatabases = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuDatabasesCountry = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuDataBasesCounty = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuDatabasesState = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuDataBasesPrefix = New System.Windows.Forms.ToolStripMenuItem()
        Me.ClusterToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.BandsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TenTenVPToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DMCToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MDGToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.EPCToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem12 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuImport = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuImportADIF = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuImportYGPSK = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuImportCSV = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuImportTable = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuExport = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuClearCurrentLog = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuUpdateDataFile = New System.Windows.Forms.ToolStripMenuItem()
        Me.EditShowConfigurationToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem3 = New System.Windows.Forms.ToolStripSeparator()
        Me.ExitToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuConfiguration = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuConfigProgram = New System.Windows.Forms.ToolStripMenuItem()
        Me.PersonalToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SoundAndPTTToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.LookupToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.DXClusterToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MiscAndOtherToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AdvancedToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuConfigAutoCQ = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuConfigEQSL = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuConfigContestSetup = New System.Windows.Forms.ToolStripMenuItem()
        Me.PSKReporterToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.WinKeyerToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuOptions = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuOptionTX = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuOptionAbort = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem4 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuOptionResync = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuCenterInPassband = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuOptionUpdateSolar = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem5 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuOptionCBORTTYShift = New System.Windows.Forms.ToolStripMenuItem()
        Me.cboShift = New System.Windows.Forms.ToolStripComboBox()
        Me.EnableMacroButtonHintsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem11 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuOptionSendDXSpot = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuOptionShowradioFreq = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuOptionFDMode = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuOptionSerialNumber = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuOptionSaveWaterfallPlatele = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem6 = New System.Windows.Forms.ToolStripSeparator()
        Me.Activate10QSOLoggerClientToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ActivateAutoCQToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.HighlightCQToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuShowVector = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuCulture = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem13 = New System.Windows.Forms.ToolStripSeparator()
        Me.ImportMacrosToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ExportMacrosToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuDisplay = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuRXDisplayProps = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuTXDisplayProps = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem7 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuDisplayClearRX = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuDisplayClearTX = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuDisplayClearAll = New System.Windows.Forms.ToolStripMenuItem()
        Me.HideTXDisplayToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.HideGainsPanelToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuNotches = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuNotches1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuNotches2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuNotches3 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuNotches4 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuNothces5 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuNotches6 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuNotches7 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuRadioControl = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuRadioConfigure = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuRadioEnable = New System.Windows.Forms.ToolStripMenuItem()
        Me.FENVIDEXToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SetupToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ShowOpInfoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MonitorDXSpotsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SearchLogToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ShowProgramInfoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsEnableFENVIDEX = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem15 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuShowFields = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuPopulateFields = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuWindows = New System.Windows.Forms.ToolStripMenuItem()
        Me.FloatingLogToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PreviouslyWorkedToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.LookupToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.LogbookToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.QSLStatusToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.GuestOperatorToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.WorkedConfirmToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DXClusterToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PSkBrowserToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuAwards = New System.Windows.Forms.ToolStripMenuItem()
        Me.ARRLToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DXCCToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.WASToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.TenTenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DXCCToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.WASToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DigitalToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.WorkedToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuEPCAward = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuDMGAwards = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuDMCAwards = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuP070Awards = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuHelp = New System.Windows.Forms.ToolStripMenuItem()
        Me.ContentsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.VersionInfoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.QuickLookupToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.RegisterToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CheckForUpdateToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AboutToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MacrosToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Macro1ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Macro2ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Macro3ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Macro4ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Macro5ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Macro6ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Macro7ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Macor8ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Macro9ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Macro10ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem14 = New System.Windows.Forms.ToolStripSeparator()
        Me.Macro11ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Macro12ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Macro13ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Macro14ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Macro15ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Macro16ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Macro17ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Macro18ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Macro19ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Macro20ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.NetworkStatus = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuWinkey = New System.Windows.Forms.ToolStripMenuItem()
        Me.pnlMain = New System.Windows.Forms.Panel()
        Me.TableLayoutMain = New System.Windows.Forms.TableLayoutPanel()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.tsButtonAbort = New System.Windows.Forms.ToolStripButton()
        Me.tsBtnMKR = New System.Windows.Forms.ToolStripButton()
        Me.tsbtnFFT = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsbtnDB = New System.Windows.Forms.ToolStripButton()
        Me.tsbtnSQ = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsbtnNET = New System.Windows.Forms.ToolStripButton()
        Me.tsbtnAFC = New System.Windows.Forms.ToolStripButton()
        Me.tsCenterInPassband = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsbtn3K = New System.Windows.Forms.ToolStripButton()
        Me.tsbtn2K = New System.Windows.Forms.ToolStripButton()
        Me.tsbtn1K = New System.Windows.Forms.ToolStripButton()
        Me.tsbtn05k = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnFilterWide = New System.Windows.Forms.ToolStripButton()
        Me.btnFilterMedium = New System.Windows.Forms.ToolStripButton()
        Me.btnFilterNarrow = New System.Windows.Forms.ToolStripButton()
        Me.btnFilterThin = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.cboMode = New System.Windows.Forms.ToolStripComboBox()
        Me.cboSpeed = New System.Windows.Forms.ToolStripComboBox()
        Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator()
        Me.progressBar1 = New System.Windows.Forms.ToolStripProgressBar()
        Me.tsBtnFSKINV = New System.Windows.Forms.ToolStripButton()
        Me.ts10qsologger = New System.Windows.Forms.ToolStripButton()
        Me.lblSerialNumber = New System.Windows.Forms.ToolStripLabel()
        Me.lblContestName = New System.Windows.Forms.ToolStripLabel()
        Me.pnlWaterfall = New System.Windows.Forms.Panel()
        Me.TableLayoutPanel4 = New System.Windows.Forms.TableLayoutPanel()
        Me.mml = New AxMMVARILib.AxXMMVLvl()
        Me.mmw = New AxMMVARILib.AxXMMVView()
        Me.mmv = New AxMMVARILib.AxXMMVView()
        Me.VectorDisplay = New System.Windows.Forms.PictureBox()
        Me.pnlButtonBar1 = New System.Windows.Forms.Panel()
        Me.TableMacroButtons = New System.Windows.Forms.TableLayoutPanel()
        Me.btnMacro0 = New System.Windows.Forms.Button()
        Me.btnMacro1 = New System.Windows.Forms.Button()
        Me.btnMacro2 = New System.Windows.Forms.Button()
        Me.btnMacro3 = New System.Windows.Forms.Button()
        Me.btnMacro4 = New System.Windows.Forms.Button()
        Me.btnMacro5 = New System.Windows.Forms.Button()
        Me.btnMacro6 = New System.Windows.Forms.Button()
        Me.btnMacro7 = New System.Windows.Forms.Button()
        Me.btnMacro8 = New System.Windows.Forms.Button()
        Me.btnMacro9 = New System.Windows.Forms.Button()
        Me.lblAutoCqTime = New System.Windows.Forms.Label()
        Me.txBuffer = New System.Windows.Forms.RichTextBox()
        Me.mnuCTXTXBufferPopup = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.mnuTXBufferCut = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuTXBufferCopy = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuTXbufferPaste = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuTXBufferDelete = New System.Windows.Forms.ToolStripMenuItem()
        Me.SelectAllToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem16 = New System.Windows.Forms.ToolStripSeparator()
        Me.DisplayPropertiesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.InsertTextFileToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.rxBuffer = New System.Windows.Forms.RichTextBox()
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ToolStripMenuItem8 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem9 = New System.Windows.Forms.ToolStripMenuItem()
        Me.TableLayoutStatus = New System.Windows.Forms.TableLayoutPanel()
        Me.lblMMVersion = New System.Windows.Forms.Label()
        Me.lblFrequencyStatus = New System.Windows.Forms.Label()
        Me.lblSNStatus = New System.Windows.Forms.Label()
        Me.lblDate = New System.Windows.Forms.Label()
        Me.lblFilterStatus = New System.Windows.Forms.Label()
        Me.lblShift = New System.Windows.Forms.Label()
        Me.tsCopyright = New System.Windows.Forms.Label()
        Me.tsVersion = New System.Windows.Forms.Label()
        Me.TableLayoutLog = New System.Windows.Forms.TableLayoutPanel()
        Me.TableLayoutSolar = New System.Windows.Forms.TableLayoutPanel()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.label6 = New System.Windows.Forms.Label()
        Me.lblFlux = New System.Windows.Forms.Label()
        Me.lblAIndex = New System.Windows.Forms.Label()
        Me.lblKIndex = New System.Windows.Forms.Label()
        Me.lblSolar = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.TableLayoutLoggingTop = New System.Windows.Forms.TableLayoutPanel()
        Me.edGrid = New System.Windows.Forms.TextBox()
        Me.cboCounty = New System.Windows.Forms.ComboBox()
        Me.cboState = New System.Windows.Forms.ComboBox()
        Me.cboCountry = New System.Windows.Forms.ComboBox()
        Me.cboBand = New System.Windows.Forms.ComboBox()
        Me.edRSTR = New System.Windows.Forms.TextBox()
        Me.edRSTS = New System.Windows.Forms.TextBox()
        Me.lblRSTR = New System.Windows.Forms.Label()
        Me.lblGrid = New System.Windows.Forms.Label()
        Me.edName = New System.Windows.Forms.TextBox()
        Me.lblRSTS = New System.Windows.Forms.Label()
        Me.edCall = New System.Windows.Forms.TextBox()
        Me.lblName = New System.Windows.Forms.Label()
        Me.lblCall = New System.Windows.Forms.Label()
        Me.lblCounty = New System.Windows.Forms.Label()
        Me.lblState = New System.Windows.Forms.Label()
        Me.lblCountry = New System.Windows.Forms.Label()
        Me.lblBand = New System.Windows.Forms.Label()
        Me.TableLayoutLogginBottom = New System.Windows.Forms.TableLayoutPanel()
        Me.btnClear = New System.Windows.Forms.Button()
        Me.edComments = New System.Windows.Forms.TextBox()
        Me.btnLog = New System.Windows.Forms.Button()
        Me.edDMC = New System.Windows.Forms.TextBox()
        Me.ed30MDG = New System.Windows.Forms.TextBox()
        Me.ed070 = New System.Windows.Forms.TextBox()
        Me.edEPC = New System.Windows.Forms.TextBox()
        Me.edVP = New System.Windows.Forms.TextBox()
        Me.edTenTen = New System.Windows.Forms.TextBox()
        Me.lblTenTen = New System.Windows.Forms.Label()
        Me.lblVP = New System.Windows.Forms.Label()
        Me.lblEPC = New System.Windows.Forms.Label()
        Me.lbl070 = New System.Windows.Forms.Label()
        Me.lbl30MDG = New System.Windows.Forms.Label()
        Me.lblGeo = New System.Windows.Forms.Label()
        Me.lblDMC = New System.Windows.Forms.Label()
        Me.lblComments = New System.Windows.Forms.Label()
        Me.mm = New AxMMVARILib.AxMMVARI()
        Me.lblReporterStatus = New System.Windows.Forms.Label()
        Me.TableLayoutMisc = New System.Windows.Forms.TableLayoutPanel()
        Me.rbFloat = New System.Windows.Forms.RadioButton()
        Me.rbMain = New System.Windows.Forms.RadioButton()
        Me.pnlRadio = New System.Windows.Forms.Panel()
        Me.TableLayoutRadio = New System.Windows.Forms.TableLayoutPanel()
        Me.lblRigName = New System.Windows.Forms.Label()
        Me.lblContestFreq = New System.Windows.Forms.Label()
        Me.lblContestMode = New System.Windows.Forms.Label()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.Button4 = New System.Windows.Forms.Button()
        Me.Button5 = New System.Windows.Forms.Button()
        Me.Button6 = New System.Windows.Forms.Button()
        Me.Button7 = New System.Windows.Forms.Button()
        Me.Button8 = New System.Windows.Forms.Button()
        Me.Button9 = New System.Windows.Forms.Button()
        Me.Button10 = New System.Windows.Forms.Button()
        Me.Button11 = New System.Windows.Forms.Button()
        Me.Button12 = New System.Windows.Forms.Button()
        Me.Button13 = New System.Windows.Forms.Button()
        Me.Button14 = New System.Windows.Forms.Button()
        Me.rbRig1 = New System.Windows.Forms.RadioButton()
        Me.rbRig2 = New System.Windows.Forms.RadioButton()
        Me.mmafc = New AxMMVARILib.AxXMMVView()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.cboMacroBanks = New System.Windows.Forms.ComboBox()
        Me.cboMacroBanksSub = New System.Windows.Forms.ComboBox()
        Me.TableLayoutGains = New System.Windows.Forms.TableLayoutPanel()
        Me.InputGain = New gTrackBar.gTrackBar()
        Me.OutPutGain = New gTrackBar.gTrackBar()
        Me.DigitalGain = New gTrackBar.gTrackBar()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.pnlButtonBar2 = New System.Windows.Forms.Panel()
        Me.TableLayoutButtons2 = New System.Windows.Forms.TableLayoutPanel()
        Me.btnMacro10 = New System.Windows.Forms.Button()
        Me.btnMacro11 = New System.Windows.Forms.Button()
        Me.btnTXRX = New System.Windows.Forms.Button()
        Me.btnMacro12 = New System.Windows.Forms.Button()
        Me.btnMacro13 = New System.Windows.Forms.Button()
        Me.btnMacro14 = New System.Windows.Forms.Button()
        Me.btnMacro15 = New System.Windows.Forms.Button()
        Me.btnMacro16 = New System.Windows.Forms.Button()
        Me.btnMacro17 = New System.Windows.Forms.Button()
        Me.btnMacro18 = New System.Windows.Forms.Button()
        Me.btnMacro19 = New System.Windows.Forms.Button()
        Me.mnuCTXPopupText = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.mnuSelectedText = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator10 = New System.Windows.Forms.ToolStripSeparator()
        Me.SendToCallsignToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SendToNameToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SendToRSTToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SendToStateToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SendToCountyToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SendToCounty1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.SendToCounty2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.SendToCounty3 = New System.Windows.Forms.ToolStripMenuItem()
        Me.SendToGridToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SendToTenTenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SendToVPToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SendToEPCToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SendTo070ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SendToFDClassToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SendToFDSectToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SendToCQZoneToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SendToSerailNumberToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SendToAgeToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SendToCheckToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SendToClassToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.IndividualToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ClubToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SchoolToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator11 = New System.Windows.Forms.ToolStripSeparator()
        Me.SendToClipboardToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator8 = New System.Windows.Forms.ToolStripSeparator()
        Me.DisplayPropertiesToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ClearDisplayToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PSKReporterToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.mnuCTXPopWF = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.mnuChannel1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuChannel2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuChannel3 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuChannel4 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuChannel5 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuChannel6 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuChannel7 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuChannel8 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator7 = New System.Windows.Forms.ToolStripSeparator()
        Me.AddNotchToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ClearErrorMessageToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.AutoCqTimer = New System.Windows.Forms.Timer(Me.components)
        Me.NotifyIcon1 = New System.Windows.Forms.NotifyIcon(Me.components)
        Me.mnuQTC = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.mnuQTCText = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem10 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuQTGHeader = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuSendQTC = New System.Windows.Forms.ToolStripMenuItem()
        Me.LogResentQTCToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.LogQTG1ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.LogQTG2ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.LogQTG3ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.LogQTG4ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.LogQTC5ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.LogQTC6ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.LogQTC7ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.LogQTG8ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.LogQTC9ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.LogQTC10ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.StatusTimer = New System.Windows.Forms.Timer(Me.components)
        Me.mnuFENVIDEX = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.FENVIDEXSelectedText = New System.Windows.Forms.ToolStripMenuItem()
        Me.Sep1 = New System.Windows.Forms.ToolStripSeparator()
        Me.SendToCounty = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuSendToCounty1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuSendToCounty2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuSendToCounty3 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem17 = New System.Windows.Forms.ToolStripSeparator()
        Me.SendToClipboardToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem18 = New System.Windows.Forms.ToolStripSeparator()
        Me.LogContactToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PSKReporterToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.SolarTimer = New System.Windows.Forms.Timer(Me.components)
        Me.Timer2 = New System.Windows.Forms.Timer(Me.components)
        Me.Watchdog = New System.Windows.Forms.Timer(Me.components)
        Me.MenuStrip1.SuspendLayout()
        Me.pnlMain.SuspendLayout()
        Me.TableLayoutMain.SuspendLayout()
        Me.ToolStrip1.SuspendLayout()
        Me.pnlWaterfall.SuspendLayout()
        Me.TableLayoutPanel4.SuspendLayout()
        CType(Me.mml, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.mmw, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.mmv, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.VectorDisplay, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlButtonBar1.SuspendLayout()
        Me.TableMacroButtons.SuspendLayout()
        Me.mnuCTXTXBufferPopup.SuspendLayout()
        Me.ContextMenuStrip1.SuspendLayout()
        Me.TableLayoutStatus.SuspendLayout()
        Me.TableLayoutLog.SuspendLayout()
        Me.TableLayoutSolar.SuspendLayout()
        Me.TableLayoutLoggingTop.SuspendLayout()
        Me.TableLayoutLogginBottom.SuspendLayout()
        CType(Me.mm, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TableLayoutMisc.SuspendLayout()
        Me.pnlRadio.SuspendLayout()
        Me.TableLayoutRadio.SuspendLayout()
        CType(Me.mmafc, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TableLayoutGains.SuspendLayout()
        Me.pnlButtonBar2.SuspendLayout()
        Me.TableLayoutButtons2.SuspendLayout()
        Me.mnuCTXPopupText.SuspendLayout()
        Me.mnuCTXPopWF.SuspendLayout()
        Me.mnuQTC.SuspendLayout()
        Me.mnuFENVIDEX.SuspendLayout()
        Me.SuspendLayout()
        '
        'MenuStrip1
        '
        Me.MenuStrip1.ImageScalingSize = New System.Drawing.Size(24, 24)
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuFile, Me.mnuConfiguration, Me.mnuOptions, Me.mnuDisplay, Me.mnuNotches, Me.mnuRadioControl, Me.FENVIDEXToolStripMenuItem, Me.mnuWindows, Me.mnuAwards, Me.mnuHelp, Me.MacrosToolStripMenuItem, Me.NetworkStatus, Me.mnuWinkey})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(1247, 24)
        Me.MenuStrip1.TabIndex = 1
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'mnuFile
        '
        Me.mnuFile.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuNewDataBase, Me.mnuOpenDatabase, Me.mnuBackupDatabase, Me.ToolStripMenuItem1, Me.mnuNewLog, Me.mnuOpenLog, Me.RemoveLogToolStripMenuItem, Me.mnuDatabases, Me.ToolStripMenuItem2, Me.mnuImport, Me.mnuExport, Me.mnuClearCurrentLog, Me.mnuUpdateDataFile, Me.EditShowConfigurationToolStripMenuItem, Me.ToolStripMenuItem3, Me.ExitToolStripMenuItem})
        Me.mnuFile.Name = "mnuFile"
        Me.mnuFile.Size = New System.Drawing.Size(37, 20)
        Me.mnuFile.Text = "File"
        '
        'mnuNewDataBase
        '
        Me.mnuNewDataBase.Image = My.Resources.Resources.mnuFileNew_Image
        Me.mnuNewDataBase.Name = "mnuNewDataBase"
        Me.mnuNewDataBase.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.N), System.Windows.Forms.Keys)
        Me.mnuNewDataBase.Size = New System.Drawing.Size(247, 22)
        Me.mnuNewDataBase.Text = "New Database"
        '
        'mnuOpenDatabase
        '
        Me.mnuOpenDatabase.Image = My.Resources.Resources.mnuOpen_Image
        Me.mnuOpenDatabase.Name = "mnuOpenDatabase"
        Me.mnuOpenDatabase.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.O), System.Windows.Forms.Keys)
        Me.mnuOpenDatabase.Size = New System.Drawing.Size(247, 22)
        Me.mnuOpenDatabase.Text = "Open Database"
        '
        'mnuBackupDatabase
        '
        Me.mnuBackupDatabase.Image = My.Resources.Resources.BackupDatabaseToolStripMenuItem_Image
        Me.mnuBackupDatabase.Name = "mnuBackupDatabase"
        Me.mnuBackupDatabase.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.B), System.Windows.Forms.Keys)
        Me.mnuBackupDatabase.Size = New System.Drawing.Size(247, 22)
        Me.mnuBackupDatabase.Text = "Backup Database"
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(244, 6)
        '
        'mnuNewLog
        '
        Me.mnuNewLog.Image = My.Resources.Resources.NewLogToolStripMenuItem_Image
        Me.mnuNewLog.Name = "mnuNewLog"
        Me.mnuNewLog.ShortcutKeys = CType(((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Shift) _
            Or System.Windows.Forms.Keys.N), System.Windows.Forms.Keys)
        Me.mnuNewLog.Size = New System.Drawing.Size(247, 22)
        Me.mnuNewLog.Text = "New Log"
        '
        'mnuOpenLog
        '
        Me.mnuOpenLog.Image = My.Resources.Resources.OpenLogToolStripMenuItem_Image
        Me.mnuOpenLog.Name = "mnuOpenLog"
        Me.mnuOpenLog.ShortcutKeys = CType(((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Shift) _
            Or System.Windows.Forms.Keys.O), System.Windows.Forms.Keys)
        Me.mnuOpenLog.Size = New System.Drawing.Size(247, 22)
        Me.mnuOpenLog.Text = "Open Log"
        '
        'RemoveLogToolStripMenuItem
        '
        Me.RemoveLogToolStripMenuItem.Image = My.Resources.Resources.RemoveLogToolStripMenuItem_Image
        Me.RemoveLogToolStripMenuItem.Name = "RemoveLogToolStripMenuItem"
        Me.RemoveLogToolStripMenuItem.ShortcutKeys = CType(((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Shift) _
            Or System.Windows.Forms.Keys.D), System.Windows.Forms.Keys)
        Me.RemoveLogToolStripMenuItem.Size = New System.Drawing.Size(247, 22)
        Me.RemoveLogToolStripMenuItem.Text = "Remove Log"
        '
        'mnuDatabases
        '
        Me.mnuDatabases.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuDatabasesCountry, Me.mnuDataBasesCounty, Me.mnuDatabasesState, Me.mnuDataBasesPrefix, Me.ClusterToolStripMenuItem, Me.BandsToolStripMenuItem, Me.TenTenVPToolStripMenuItem, Me.DMCToolStripMenuItem1, Me.MDGToolStripMenuItem, Me.EPCToolStripMenuItem, Me.ToolStripMenuItem12})
        Me.mnuDatabases.Name = "mnuDatabases"
        Me.mnuDatabases.Size = New System.Drawing.Size(247, 22)
        Me.mnuDatabases.Text = "Databases"
        '
        'mnuDatabasesCountry
        '
        Me.mnuDatabasesCountry.Name = "mnuDatabasesCountry"
        Me.mnuDatabasesCountry.Size = New System.Drawing.Size(134, 22)
        Me.mnuDatabasesCountry.Text = "Country"
        '
        'mnuDataBasesCounty
        '
        Me.mnuDataBasesCounty.Name = "mnuDataBasesCounty"
        Me.mnuDataBasesCounty.Size = New System.Drawing.Size(134, 22)
        Me.mnuDataBasesCounty.Text = "County"
        '
        'mnuDatabasesState
        '
        Me.mnuDatabasesState.Name = "mnuDatabasesState"
        Me.mnuDatabasesState.Size = New System.Drawing.Size(134, 22)
        Me.mnuDatabasesState.Text = "State"
        '
        'mnuDataBasesPrefix
        '
        Me.mnuDataBasesPrefix.Name = "mnuDataBasesPrefix"
        Me.mnuDataBasesPrefix.Size = New System.Drawing.Size(134, 22)
        Me.mnuDataBasesPrefix.Text = "Prefix"
        '
        'ClusterToolStripMenuItem
        '
        Me.ClusterToolStripMenuItem.Name = "ClusterToolStripMenuItem"
        Me.ClusterToolStripMenuItem.Size = New System.Drawing.Size(134, 22)
        Me.ClusterToolStripMenuItem.Text = "Cluster"
        '
        'BandsToolStripMenuItem
        '
        Me.BandsToolStripMenuItem.Name = "BandsToolStripMenuItem"
        Me.BandsToolStripMenuItem.Size = New System.Drawing.Size(134, 22)
        Me.BandsToolStripMenuItem.Text = "Bands"
        '
        'TenTenVPToolStripMenuItem
        '
        Me.TenTenVPToolStripMenuItem.Name = "TenTenVPToolStripMenuItem"
        Me.TenTenVPToolStripMenuItem.Size = New System.Drawing.Size(134, 22)
        Me.TenTenVPToolStripMenuItem.Text = "Ten-Ten/VP"
        '
        'DMCToolStripMenuItem1
        '
        Me.DMCToolStripMenuItem1.Name = "DMCToolStripMenuItem1"
        Me.DMCToolStripMenuItem1.Size = New System.Drawing.Size(134, 22)
        Me.DMCToolStripMenuItem1.Text = "DMC"
        '
        'MDGToolStripMenuItem
        '
        Me.MDGToolStripMenuItem.Name = "MDGToolStripMenuItem"
        Me.MDGToolStripMenuItem.Size = New System.Drawing.Size(134, 22)
        Me.MDGToolStripMenuItem.Text = "30MDG"
        '
        'EPCToolStripMenuItem
        '
        Me.EPCToolStripMenuItem.Name = "EPCToolStripMenuItem"
        Me.EPCToolStripMenuItem.Size = New System.Drawing.Size(134, 22)
        Me.EPCToolStripMenuItem.Text = "EPC"
        '
        'ToolStripMenuItem12
        '
        Me.ToolStripMenuItem12.Name = "ToolStripMenuItem12"
        Me.ToolStripMenuItem12.Size = New System.Drawing.Size(134, 22)
        Me.ToolStripMenuItem12.Text = "070"
        '
        'ToolStripMenuItem2
        '
        Me.ToolStripMenuItem2.Name = "ToolStripMenuItem2"
        Me.ToolStripMenuItem2.Size = New System.Drawing.Size(244, 6)
        '
        'mnuImport
        '
        Me.mnuImport.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuImportADIF, Me.mnuImportYGPSK, Me.mnuImportCSV, Me.mnuImportTable})
        Me.mnuImport.Image = My.Resources.Resources.ImportToolStripMenuItem_Image
        Me.mnuImport.Name = "mnuImport"
        Me.mnuImport.Size = New System.Drawing.Size(247, 22)
        Me.mnuImport.Text = "Import"
        '
        'mnuImportADIF
        '
        Me.mnuImportADIF.Name = "mnuImportADIF"
        Me.mnuImportADIF.Size = New System.Drawing.Size(109, 22)
        Me.mnuImportADIF.Text = "ADIF"
        '
        'mnuImportYGPSK
        '
        Me.mnuImportYGPSK.Name = "mnuImportYGPSK"
        Me.mnuImportYGPSK.Size = New System.Drawing.Size(109, 22)
        Me.mnuImportYGPSK.Text = "YGPSK"
        '
        'mnuImportCSV
        '
        Me.mnuImportCSV.Name = "mnuImportCSV"
        Me.mnuImportCSV.Size = New System.Drawing.Size(109, 22)
        Me.mnuImportCSV.Text = "CSV"
        '
        'mnuImportTable
        '
        Me.mnuImportTable.Name = "mnuImportTable"
        Me.mnuImportTable.Size = New System.Drawing.Size(109, 22)
        Me.mnuImportTable.Text = "Table"
        '
        'mnuExport
        '
        Me.mnuExport.Image = My.Resources.Resources.ExportToolStripMenuItem_Image
        Me.mnuExport.Name = "mnuExport"
        Me.mnuExport.ShortcutKeys = CType((System.Windows.Forms.Keys.Shift Or System.Windows.Forms.Keys.F3), System.Windows.Forms.Keys)
        Me.mnuExport.Size = New System.Drawing.Size(247, 22)
        Me.mnuExport.Text = "Export"
        '
        'mnuClearCurrentLog
        '
        Me.mnuClearCurrentLog.Image = My.Resources.Resources.ClearCurrentLogToolStripMenuItem_Image
        Me.mnuClearCurrentLog.Name = "mnuClearCurrentLog"
        Me.mnuClearCurrentLog.Size = New System.Drawing.Size(247, 22)
        Me.mnuClearCurrentLog.Text = "Clear Current Log"
        '
        'mnuUpdateDataFile
        '
        Me.mnuUpdateDataFile.Image = My.Resources.Resources.UpdateDatafileToolStripMenuItem_Image
        Me.mnuUpdateDataFile.Name = "mnuUpdateDataFile"
        Me.mnuUpdateDataFile.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.D), System.Windows.Forms.Keys)
        Me.mnuUpdateDataFile.Size = New System.Drawing.Size(247, 22)
        Me.mnuUpdateDataFile.Text = "Update Datafile"
        '
        'EditShowConfigurationToolStripMenuItem
        '
        Me.EditShowConfigurationToolStripMenuItem.Name = "EditShowConfigurationToolStripMenuItem"
        Me.EditShowConfigurationToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.F1), System.Windows.Forms.Keys)
        Me.EditShowConfigurationToolStripMenuItem.Size = New System.Drawing.Size(247, 22)
        Me.EditShowConfigurationToolStripMenuItem.Text = "Edit/Show Configuration"
        '
        'ToolStripMenuItem3
        '
        Me.ToolStripMenuItem3.Name = "ToolStripMenuItem3"
        Me.ToolStripMenuItem3.Size = New System.Drawing.Size(244, 6)
        '
        'ExitToolStripMenuItem
        '
        Me.ExitToolStripMenuItem.Image = My.Resources.Resources.ExitToolStripMenuItem_Image
        Me.ExitToolStripMenuItem.Name = "ExitToolStripMenuItem"
        Me.ExitToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.E), System.Windows.Forms.Keys)
        Me.ExitToolStripMenuItem.Size = New System.Drawing.Size(247, 22)
        Me.ExitToolStripMenuItem.Text = "Exit"
        '
        'mnuConfiguration
        '
        Me.mnuConfiguration.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuConfigProgram, Me.AdvancedToolStripMenuItem, Me.mnuConfigAutoCQ, Me.mnuConfigEQSL, Me.mnuConfigContestSetup, Me.PSKReporterToolStripMenuItem, Me.WinKeyerToolStripMenuItem})
        Me.mnuConfiguration.Name = "mnuConfiguration"
        Me.mnuConfiguration.Size = New System.Drawing.Size(93, 20)
        Me.mnuConfiguration.Text = "Configuration"
        '
        'mnuConfigProgram
        '
        Me.mnuConfigProgram.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.PersonalToolStripMenuItem, Me.SoundAndPTTToolStripMenuItem, Me.LookupToolStripMenuItem1, Me.DXClusterToolStripMenuItem1, Me.MiscAndOtherToolStripMenuItem})
        Me.mnuConfigProgram.Name = "mnuConfigProgram"
        Me.mnuConfigProgram.Size = New System.Drawing.Size(162, 22)
        Me.mnuConfigProgram.Text = "Program"
        '
        'PersonalToolStripMenuItem
        '
        Me.PersonalToolStripMenuItem.Name = "PersonalToolStripMenuItem"
        Me.PersonalToolStripMenuItem.ShortcutKeys = CType(((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Shift) _
            Or System.Windows.Forms.Keys.P), System.Windows.Forms.Keys)
        Me.PersonalToolStripMenuItem.Size = New System.Drawing.Size(232, 22)
        Me.PersonalToolStripMenuItem.Text = "Personal"
        '
        'SoundAndPTTToolStripMenuItem
        '
        Me.SoundAndPTTToolStripMenuItem.Name = "SoundAndPTTToolStripMenuItem"
        Me.SoundAndPTTToolStripMenuItem.ShortcutKeys = CType(((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Shift) _
            Or System.Windows.Forms.Keys.S), System.Windows.Forms.Keys)
        Me.SoundAndPTTToolStripMenuItem.Size = New System.Drawing.Size(232, 22)
        Me.SoundAndPTTToolStripMenuItem.Text = "Sound and PTT"
        '
        'LookupToolStripMenuItem1
        '
        Me.LookupToolStripMenuItem1.Name = "LookupToolStripMenuItem1"
        Me.LookupToolStripMenuItem1.ShortcutKeys = CType(((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Shift) _
            Or System.Windows.Forms.Keys.L), System.Windows.Forms.Keys)
        Me.LookupToolStripMenuItem1.Size = New System.Drawing.Size(232, 22)
        Me.LookupToolStripMenuItem1.Text = "Lookup"
        '
        'DXClusterToolStripMenuItem1
        '
        Me.DXClusterToolStripMenuItem1.Name = "DXClusterToolStripMenuItem1"
        Me.DXClusterToolStripMenuItem1.ShortcutKeys = CType(((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Shift) _
            Or System.Windows.Forms.Keys.C), System.Windows.Forms.Keys)
        Me.DXClusterToolStripMenuItem1.Size = New System.Drawing.Size(232, 22)
        Me.DXClusterToolStripMenuItem1.Text = "DX Cluster"
        '
        'MiscAndOtherToolStripMenuItem
        '
        Me.MiscAndOtherToolStripMenuItem.Name = "MiscAndOtherToolStripMenuItem"
        Me.MiscAndOtherToolStripMenuItem.ShortcutKeys = CType(((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Shift) _
            Or System.Windows.Forms.Keys.M), System.Windows.Forms.Keys)
        Me.MiscAndOtherToolStripMenuItem.Size = New System.Drawing.Size(232, 22)
        Me.MiscAndOtherToolStripMenuItem.Text = "Misc and Other"
        '
        'AdvancedToolStripMenuItem
        '
        Me.AdvancedToolStripMenuItem.Image = My.Resources.Resources.stock_3d_effects
        Me.AdvancedToolStripMenuItem.Name = "AdvancedToolStripMenuItem"
        Me.AdvancedToolStripMenuItem.Size = New System.Drawing.Size(162, 22)
        Me.AdvancedToolStripMenuItem.Text = "Advanced"
        '
        'mnuConfigAutoCQ
        '
        Me.mnuConfigAutoCQ.Image = My.Resources.Resources.AutoCQToolStripMenuItem_Image
        Me.mnuConfigAutoCQ.Name = "mnuConfigAutoCQ"
        Me.mnuConfigAutoCQ.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.A), System.Windows.Forms.Keys)
        Me.mnuConfigAutoCQ.Size = New System.Drawing.Size(162, 22)
        Me.mnuConfigAutoCQ.Text = "Auto CQ"
        '
        'mnuConfigEQSL
        '
        Me.mnuConfigEQSL.Image = My.Resources.Resources.EQSLToolStripMenuItem_Image
        Me.mnuConfigEQSL.Name = "mnuConfigEQSL"
        Me.mnuConfigEQSL.Size = New System.Drawing.Size(162, 22)
        Me.mnuConfigEQSL.Text = "EQSL"
        '
        'mnuConfigContestSetup
        '
        Me.mnuConfigContestSetup.Image = My.Resources.Resources.desktop
        Me.mnuConfigContestSetup.Name = "mnuConfigContestSetup"
        Me.mnuConfigContestSetup.Size = New System.Drawing.Size(162, 22)
        Me.mnuConfigContestSetup.Text = "Contest Setup"
        Me.mnuConfigContestSetup.Visible = False
        '
        'PSKReporterToolStripMenuItem
        '
        Me.PSKReporterToolStripMenuItem.Image = My.Resources.Resources.CheckPropNETToolStripMenuItem_Image
        Me.PSKReporterToolStripMenuItem.Name = "PSKReporterToolStripMenuItem"
        Me.PSKReporterToolStripMenuItem.Size = New System.Drawing.Size(162, 22)
        Me.PSKReporterToolStripMenuItem.Text = "PSK Reporter"
        '
        'WinKeyerToolStripMenuItem
        '
        Me.WinKeyerToolStripMenuItem.Image = My.Resources.Resources.WinKey
        Me.WinKeyerToolStripMenuItem.Name = "WinKeyerToolStripMenuItem"
        Me.WinKeyerToolStripMenuItem.Size = New System.Drawing.Size(162, 22)
        Me.WinKeyerToolStripMenuItem.Text = "WinKeyer"
        '
        'mnuOptions
        '
        Me.mnuOptions.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuOptionTX, Me.mnuOptionAbort, Me.ToolStripMenuItem4, Me.mnuOptionResync, Me.mnuCenterInPassband, Me.mnuOptionUpdateSolar, Me.ToolStripMenuItem5, Me.mnuOptionCBORTTYShift, Me.EnableMacroButtonHintsToolStripMenuItem, Me.ToolStripMenuItem11, Me.mnuOptionSendDXSpot, Me.mnuOptionShowradioFreq, Me.mnuOptionFDMode, Me.mnuOptionSerialNumber, Me.mnuOptionSaveWaterfallPlatele, Me.ToolStripMenuItem6, Me.Activate10QSOLoggerClientToolStripMenuItem, Me.ActivateAutoCQToolStripMenuItem, Me.HighlightCQToolStripMenuItem, Me.mnuShowVector, Me.mnuCulture, Me.ToolStripMenuItem13, Me.ImportMacrosToolStripMenuItem, Me.ExportMacrosToolStripMenuItem})
        Me.mnuOptions.Name = "mnuOptions"
        Me.mnuOptions.Size = New System.Drawing.Size(61, 20)
        Me.mnuOptions.Text = "Options"
        '
        'mnuOptionTX
        '
        Me.mnuOptionTX.Image = My.Resources.Resources.TXToolStripMenuItem_Image
        Me.mnuOptionTX.Name = "mnuOptionTX"
        Me.mnuOptionTX.ShortcutKeys = System.Windows.Forms.Keys.F4
        Me.mnuOptionTX.Size = New System.Drawing.Size(297, 22)
        Me.mnuOptionTX.Text = "TX/RX"
        '
        'mnuOptionAbort
        '
        Me.mnuOptionAbort.Image = My.Resources.Resources.AbortToolStripMenuItem_Image
        Me.mnuOptionAbort.Name = "mnuOptionAbort"
        Me.mnuOptionAbort.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.F5), System.Windows.Forms.Keys)
        Me.mnuOptionAbort.Size = New System.Drawing.Size(297, 22)
        Me.mnuOptionAbort.Text = "Abort"
        '
        'ToolStripMenuItem4
        '
        Me.ToolStripMenuItem4.Name = "ToolStripMenuItem4"
        Me.ToolStripMenuItem4.Size = New System.Drawing.Size(294, 6)
        '
        'mnuOptionResync
        '
        Me.mnuOptionResync.Image = My.Resources.Resources.ResyncWaterfallToolStripMenuItem_Image
        Me.mnuOptionResync.Name = "mnuOptionResync"
        Me.mnuOptionResync.ShortcutKeys = System.Windows.Forms.Keys.F5
        Me.mnuOptionResync.Size = New System.Drawing.Size(297, 22)
        Me.mnuOptionResync.Text = "Resync Waterfall"
        '
        'mnuCenterInPassband
        '
        Me.mnuCenterInPassband.Enabled = False
        Me.mnuCenterInPassband.Image = My.Resources.Resources.joystick
        Me.mnuCenterInPassband.Name = "mnuCenterInPassband"
        Me.mnuCenterInPassband.ShortcutKeys = System.Windows.Forms.Keys.F6
        Me.mnuCenterInPassband.Size = New System.Drawing.Size(297, 22)
        Me.mnuCenterInPassband.Text = "Center In Passband"
        '
        'mnuOptionUpdateSolar
        '
        Me.mnuOptionUpdateSolar.Image = My.Resources.Resources.UpdateSolarForcastToolStripMenuItem_Image
        Me.mnuOptionUpdateSolar.Name = "mnuOptionUpdateSolar"
        Me.mnuOptionUpdateSolar.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.U), System.Windows.Forms.Keys)
        Me.mnuOptionUpdateSolar.Size = New System.Drawing.Size(297, 22)
        Me.mnuOptionUpdateSolar.Text = "Update Solar Forcast"
        '
        'ToolStripMenuItem5
        '
        Me.ToolStripMenuItem5.Name = "ToolStripMenuItem5"
        Me.ToolStripMenuItem5.Size = New System.Drawing.Size(294, 6)
        '
        'mnuOptionCBORTTYShift
        '
        Me.mnuOptionCBORTTYShift.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.cboShift})
        Me.mnuOptionCBORTTYShift.Name = "mnuOptionCBORTTYShift"
        Me.mnuOptionCBORTTYShift.Size = New System.Drawing.Size(297, 22)
        Me.mnuOptionCBORTTYShift.Text = "RTTY Shift"
        '
        'cboShift
        '
        Me.cboShift.Items.AddRange(New Object() {"85 Hz", "170 Hz", "185 Hz", "200 hz", "425 hz", "450 hz", "850 hz"})
        Me.cboShift.Name = "cboShift"
        Me.cboShift.Size = New System.Drawing.Size(121, 23)
        '
        'EnableMacroButtonHintsToolStripMenuItem
        '
        Me.EnableMacroButtonHintsToolStripMenuItem.Name = "EnableMacroButtonHintsToolStripMenuItem"
        Me.EnableMacroButtonHintsToolStripMenuItem.ShortcutKeys = CType(((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Alt) _
            Or System.Windows.Forms.Keys.M), System.Windows.Forms.Keys)
        Me.EnableMacroButtonHintsToolStripMenuItem.Size = New System.Drawing.Size(297, 22)
        Me.EnableMacroButtonHintsToolStripMenuItem.Text = "Enable Macro Button Hints"
        '
        'ToolStripMenuItem11
        '
        Me.ToolStripMenuItem11.Name = "ToolStripMenuItem11"
        Me.ToolStripMenuItem11.Size = New System.Drawing.Size(294, 6)
        '
        'mnuOptionSendDXSpot
        '
        Me.mnuOptionSendDXSpot.Enabled = False
        Me.mnuOptionSendDXSpot.Image = My.Resources.Resources.mnuOptionsDXSpot_Image
        Me.mnuOptionSendDXSpot.Name = "mnuOptionSendDXSpot"
        Me.mnuOptionSendDXSpot.ShortcutKeys = CType(((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Shift) _
            Or System.Windows.Forms.Keys.F7), System.Windows.Forms.Keys)
        Me.mnuOptionSendDXSpot.Size = New System.Drawing.Size(297, 22)
        Me.mnuOptionSendDXSpot.Text = "Send DX Spot"
        '
        'mnuOptionShowradioFreq
        '
        Me.mnuOptionShowradioFreq.Image = My.Resources.Resources.mnuShowRadioFreq_Image
        Me.mnuOptionShowradioFreq.Name = "mnuOptionShowradioFreq"
        Me.mnuOptionShowradioFreq.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.F), System.Windows.Forms.Keys)
        Me.mnuOptionShowradioFreq.Size = New System.Drawing.Size(297, 22)
        Me.mnuOptionShowradioFreq.Text = "Show Radio Frequency in Waterfall"
        '
        'mnuOptionFDMode
        '
        Me.mnuOptionFDMode.Name = "mnuOptionFDMode"
        Me.mnuOptionFDMode.Size = New System.Drawing.Size(297, 22)
        Me.mnuOptionFDMode.Text = "Activate Field Day Mode"
        Me.mnuOptionFDMode.Visible = False
        '
        'mnuOptionSerialNumber
        '
        Me.mnuOptionSerialNumber.Name = "mnuOptionSerialNumber"
        Me.mnuOptionSerialNumber.Size = New System.Drawing.Size(297, 22)
        Me.mnuOptionSerialNumber.Text = "Use Serial Number"
        Me.mnuOptionSerialNumber.Visible = False
        '
        'mnuOptionSaveWaterfallPlatele
        '
        Me.mnuOptionSaveWaterfallPlatele.Name = "mnuOptionSaveWaterfallPlatele"
        Me.mnuOptionSaveWaterfallPlatele.Size = New System.Drawing.Size(297, 22)
        Me.mnuOptionSaveWaterfallPlatele.Text = "Save Water Platele"
        '
        'ToolStripMenuItem6
        '
        Me.ToolStripMenuItem6.Name = "ToolStripMenuItem6"
        Me.ToolStripMenuItem6.Size = New System.Drawing.Size(294, 6)
        '
        'Activate10QSOLoggerClientToolStripMenuItem
        '
        Me.Activate10QSOLoggerClientToolStripMenuItem.CheckOnClick = True
        Me.Activate10QSOLoggerClientToolStripMenuItem.Name = "Activate10QSOLoggerClientToolStripMenuItem"
        Me.Activate10QSOLoggerClientToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.S), System.Windows.Forms.Keys)
        Me.Activate10QSOLoggerClientToolStripMenuItem.Size = New System.Drawing.Size(297, 22)
        Me.Activate10QSOLoggerClientToolStripMenuItem.Text = "Activate Tenx Logger Client"
        '
        'ActivateAutoCQToolStripMenuItem
        '
        Me.ActivateAutoCQToolStripMenuItem.Name = "ActivateAutoCQToolStripMenuItem"
        Me.ActivateAutoCQToolStripMenuItem.ShortcutKeys = System.Windows.Forms.Keys.F3
        Me.ActivateAutoCQToolStripMenuItem.Size = New System.Drawing.Size(297, 22)
        Me.ActivateAutoCQToolStripMenuItem.Text = "Activate AutoCQ"
        '
        'HighlightCQToolStripMenuItem
        '
        Me.HighlightCQToolStripMenuItem.Name = "HighlightCQToolStripMenuItem"
        Me.HighlightCQToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.F3), System.Windows.Forms.Keys)
        Me.HighlightCQToolStripMenuItem.Size = New System.Drawing.Size(297, 22)
        Me.HighlightCQToolStripMenuItem.Text = "Highlight CQ"
        '
        'mnuShowVector
        '
        Me.mnuShowVector.Name = "mnuShowVector"
        Me.mnuShowVector.ShortcutKeys = CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.V), System.Windows.Forms.Keys)
        Me.mnuShowVector.Size = New System.Drawing.Size(297, 22)
        Me.mnuShowVector.Text = "Show Vector Display"
        Me.mnuShowVector.Visible = False
        '
        'mnuCulture
        '
        Me.mnuCulture.Name = "mnuCulture"
        Me.mnuCulture.ShortcutKeys = CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.U), System.Windows.Forms.Keys)
        Me.mnuCulture.Size = New System.Drawing.Size(297, 22)
        Me.mnuCulture.Text = "Set Culture=US-English"
        Me.mnuCulture.Visible = False
        '
        'ToolStripMenuItem13
        '
        Me.ToolStripMenuItem13.Name = "ToolStripMenuItem13"
        Me.ToolStripMenuItem13.Size = New System.Drawing.Size(294, 6)
        '
        'ImportMacrosToolStripMenuItem
        '
        Me.ImportMacrosToolStripMenuItem.Name = "ImportMacrosToolStripMenuItem"
        Me.ImportMacrosToolStripMenuItem.ShortcutKeys = CType(((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Shift) _
            Or System.Windows.Forms.Keys.F5), System.Windows.Forms.Keys)
        Me.ImportMacrosToolStripMenuItem.Size = New System.Drawing.Size(297, 22)
        Me.ImportMacrosToolStripMenuItem.Text = "Import Macros"
        '
        'ExportMacrosToolStripMenuItem
        '
        Me.ExportMacrosToolStripMenuItem.Name = "ExportMacrosToolStripMenuItem"
        Me.ExportMacrosToolStripMenuItem.ShortcutKeys = CType(((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Shift) _
            Or System.Windows.Forms.Keys.D6), System.Windows.Forms.Keys)
        Me.ExportMacrosToolStripMenuItem.Size = New System.Drawing.Size(297, 22)
        Me.ExportMacrosToolStripMenuItem.Text = "Export Macros"
        '
        'mnuDisplay
        '
        Me.mnuDisplay.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuRXDisplayProps, Me.mnuTXDisplayProps, Me.ToolStripMenuItem7, Me.mnuDisplayClearRX, Me.mnuDisplayClearTX, Me.mnuDisplayClearAll, Me.HideTXDisplayToolStripMenuItem, Me.HideGainsPanelToolStripMenuItem})
        Me.mnuDisplay.Name = "mnuDisplay"
        Me.mnuDisplay.Size = New System.Drawing.Size(57, 20)
        Me.mnuDisplay.Text = "Display"
        '
        'mnuRXDisplayProps
        '
        Me.mnuRXDisplayProps.Image = My.Resources.Resources.RXDisplayPropertiesToolStripMenuItem_Image
        Me.mnuRXDisplayProps.Name = "mnuRXDisplayProps"
        Me.mnuRXDisplayProps.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.R), System.Windows.Forms.Keys)
        Me.mnuRXDisplayProps.Size = New System.Drawing.Size(232, 22)
        Me.mnuRXDisplayProps.Text = "RX Display Properties"
        '
        'mnuTXDisplayProps
        '
        Me.mnuTXDisplayProps.Image = My.Resources.Resources.TXDisplayPropertiesToolStripMenuItem_Image
        Me.mnuTXDisplayProps.Name = "mnuTXDisplayProps"
        Me.mnuTXDisplayProps.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.T), System.Windows.Forms.Keys)
        Me.mnuTXDisplayProps.Size = New System.Drawing.Size(232, 22)
        Me.mnuTXDisplayProps.Text = "TX Display Properties"
        '
        'ToolStripMenuItem7
        '
        Me.ToolStripMenuItem7.Name = "ToolStripMenuItem7"
        Me.ToolStripMenuItem7.Size = New System.Drawing.Size(229, 6)
        '
        'mnuDisplayClearRX
        '
        Me.mnuDisplayClearRX.Image = My.Resources.Resources.ClearRXDisplayToolStripMenuItem_Image
        Me.mnuDisplayClearRX.Name = "mnuDisplayClearRX"
        Me.mnuDisplayClearRX.ShortcutKeys = CType(((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Shift) _
            Or System.Windows.Forms.Keys.R), System.Windows.Forms.Keys)
        Me.mnuDisplayClearRX.Size = New System.Drawing.Size(232, 22)
        Me.mnuDisplayClearRX.Text = "Clear RX Display"
        '
        'mnuDisplayClearTX
        '
        Me.mnuDisplayClearTX.Image = My.Resources.Resources.ClearTXDisplayToolStripMenuItem_Image
        Me.mnuDisplayClearTX.Name = "mnuDisplayClearTX"
        Me.mnuDisplayClearTX.ShortcutKeys = CType(((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Shift) _
            Or System.Windows.Forms.Keys.T), System.Windows.Forms.Keys)
        Me.mnuDisplayClearTX.Size = New System.Drawing.Size(232, 22)
        Me.mnuDisplayClearTX.Text = "Clear TX Display"
        '
        'mnuDisplayClearAll
        '
        Me.mnuDisplayClearAll.Image = My.Resources.Resources.ClearAllToolStripMenuItem_Image
        Me.mnuDisplayClearAll.Name = "mnuDisplayClearAll"
        Me.mnuDisplayClearAll.ShortcutKeys = CType(((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Shift) _
            Or System.Windows.Forms.Keys.A), System.Windows.Forms.Keys)
        Me.mnuDisplayClearAll.Size = New System.Drawing.Size(232, 22)
        Me.mnuDisplayClearAll.Text = "Clear All"
        '
        'HideTXDisplayToolStripMenuItem
        '
        Me.HideTXDisplayToolStripMenuItem.Name = "HideTXDisplayToolStripMenuItem"
        Me.HideTXDisplayToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.T), System.Windows.Forms.Keys)
        Me.HideTXDisplayToolStripMenuItem.Size = New System.Drawing.Size(232, 22)
        Me.HideTXDisplayToolStripMenuItem.Text = "Hide TX Display"
        '
        'HideGainsPanelToolStripMenuItem
        '
        Me.HideGainsPanelToolStripMenuItem.Name = "HideGainsPanelToolStripMenuItem"
        Me.HideGainsPanelToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.G), System.Windows.Forms.Keys)
        Me.HideGainsPanelToolStripMenuItem.Size = New System.Drawing.Size(232, 22)
        Me.HideGainsPanelToolStripMenuItem.Text = "Hide Gains Panel"
        '
        'mnuNotches
        '
        Me.mnuNotches.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuNotches1, Me.mnuNotches2, Me.mnuNotches3, Me.mnuNotches4, Me.mnuNothces5, Me.mnuNotches6, Me.mnuNotches7})
        Me.mnuNotches.Name = "mnuNotches"
        Me.mnuNotches.Size = New System.Drawing.Size(63, 20)
        Me.mnuNotches.Text = "Notches"
        '
        'mnuNotches1
        '
        Me.mnuNotches1.Image = My.Resources.Resources.mnuNotches1_Image
        Me.mnuNotches1.Name = "mnuNotches1"
        Me.mnuNotches1.Size = New System.Drawing.Size(103, 22)
        Me.mnuNotches1.Text = "None"
        '
        'mnuNotches2
        '
        Me.mnuNotches2.Image = CType(resources.GetObject("mnuNotches2.Image"), System.Drawing.Image)
        Me.mnuNotches2.Name = "mnuNotches2"
        Me.mnuNotches2.Size = New System.Drawing.Size(103, 22)
        Me.mnuNotches2.Text = "None"
        InitializeComponentPart2()
        InitializeComponentPart3()
        InitializeComponentPart4()
    End Sub

End Class
