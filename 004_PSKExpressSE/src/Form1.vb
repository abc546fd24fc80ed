' Acts as the main window's state layer: each property setter writes its value to
' ClsGlobal.mySettings, updates the matching menu items, toolbar buttons and panels, and drives
' the attached device or service. These include the TinyFSK and WinKeyer serial ports, the rig
' control, the logger bridge, the UDP logger and the spot reporter. Many getters reload from the
' settings first, so the saved setting, not the backing field, decides what is returned. Setters
' depend on one another: turning off the radio or the logger link also clears CenterInPassband.
' FormClosing shuts these down in order and then saves the settings.
Imports PSKReporterNET
Imports RigCat
Imports System.Data.SQLite
Imports System.Net.Sockets
Imports FENVIDEX
Imports System.IO
Imports System.IO.Ports
Imports gTrackBar
Imports AudioSwitcher.AudioApi.CoreAudio
Imports System.Threading
Imports System.Data
Imports AudioSwitcher.AudioApi
Imports PSKExpressSE.WinKeySpace

Partial Public Class Form1
    Inherits Form

    ''' <summary>
    ''' Declared WithEvents so that event handlers with Handles clauses attach to whichever instance
    ''' is assigned later, including the serial ports that IsTinyFSK and IsWinKey create each time
    ''' they are switched on.
    ''' </summary>
    Public WithEvents myrig As RigCat.RigCat
    Public WithEvents TinyFSK As System.IO.Ports.SerialPort
    Public WithEvents WinKey As System.IO.Ports.SerialPort
    Public WithEvents PSKReproter As clsPSKReporter
    Private WithEvents OLookup As LookupClass
    Public WithEvents FENVIDEXLog As LogBridge.LogClient
    Private WithEvents N3FJPDXSpots As frmN3FJPDX
    Private WithEvents Cluster As DXCluster

    ''' <summary>
    ''' Starts or stops the automatic CQ timer; the label colour shows the state, yellow when
    ''' running and blue when stopped.
    ''' </summary>
    Public Property AutoCQEnable() As Boolean
        Get
            Return mAutoCQEnable
        End Get
        Set(ByVal Value As Boolean)
            mAutoCQEnable = Value
            If (Value = True) Then
                lblAutoCqTime.BackColor = Color.Yellow
                ' The setting is in seconds and the timer needs milliseconds, so an interval of 30
                ' gives 30000; AutoCQTimeOut starts from the same count in seconds.
                AutoCqTimer.Interval = ClsGlobal.mySettings.AutoCQInterval * 1000
                AutoCQTimeOut = ClsGlobal.mySettings.AutoCQInterval
            Else
                lblAutoCqTime.BackColor = Color.Blue
            End If
            AutoCqTimer.Enabled = Value
            ActivateAutoCQToolStripMenuItem.Checked = Value
        End Set
    End Property

    Public Property FENVIDEXVisibleFields() As List(Of String)
        Get
            Return mFENVIDEXVisibleFields
        End Get
        Set(ByVal Value As List(Of String))
            mFENVIDEXVisibleFields = Value
        End Set
    End Property

    Public Property opSerialNum() As String
        Get
            Return _opSerialNum
        End Get
        Set(ByVal Value As String)
            _opSerialNum = Value
        End Set
    End Property

    ''' <summary>
    ''' Opens the TinyFSK port only when turned on and the configured port name starts with "COM";
    ''' if either check fails, the else branch runs and releases any existing port.
    ''' </summary>
    Public Property IsTinyFSK() As Boolean
        Get
            Return mIsTinyFSK
        End Get
        Set(ByVal Value As Boolean)
            mIsTinyFSK = Value

            ' VB's And does not short-circuit, so the port name is read and upper-cased even when
            ' Value is False.
            If Value = True And ClsGlobal.mySettings.TFSKCOMPort.ToUpper.StartsWith("COM") Then
                ' Fixed at 9600 baud, 8 data bits, no parity and one stop bit, with DTR raised,
                ' RTS low and XON/XOFF flow control.
                TinyFSK = New System.IO.Ports.SerialPort(ClsGlobal.mySettings.TFSKCOMPort, 9600, IO.Ports.Parity.None, 8, IO.Ports.StopBits.One)
                TinyFSK.DtrEnable = True
                TinyFSK.RtsEnable = False
                TinyFSK.Handshake = IO.Ports.Handshake.XOnXOff
                Try
                    TinyFSK.Open()
                Catch ex As Exception
                    ' A busy or missing port leaves the mode off, as the keyer's does.
                    MessageBox.Show(ex.Message)
                    mIsTinyFSK = False
                    Exit Property
                End Try
                ' Waits half a second after opening before writing the first command to the
                ' device.
                Thread.Sleep(500)
                TinyFSK.Write("~?")

            Else
                ' The port is closed and disposed but the reference is kept, so later code decides
                ' whether the mode is active from mIsTinyFSK, not from TinyFSK.
                If Not TinyFSK Is Nothing Then
                    TinyFSK.Close()
                    TinyFSK.Dispose()
                End If

                ' With no COM port configured, the mode combo falls back to "rtty-L".
                If Not ClsGlobal.mySettings.TFSKCOMPort.ToUpper.StartsWith("COM") Then
                    cboMode.SelectedItem = "rtty-L"
                End If
            End If
        End Set
    End Property

    ''' <summary>
    ''' Opens and checks the WinKeyer port when turned on with a configured COM port; on an open or
    ''' communication failure the flag is cleared, so the getter reports the mode as off.
    ''' </summary>
    Public Property IsWinKey() As Boolean
        Get
            Return mIsWinKey
        End Get
        Set(ByVal Value As Boolean)
            mIsWinKey = Value

            If Value = True And ClsGlobal.mySettings.WinKeyCOMPort.ToUpper.StartsWith("COM") Then
                Try
                    ' Same line settings as TinyFSK except the rate, which is 1200 baud.
                    WinKey = New System.IO.Ports.SerialPort(ClsGlobal.mySettings.WinKeyCOMPort, 1200, IO.Ports.Parity.None, 8, IO.Ports.StopBits.One)
                    WinKey.DtrEnable = True
                    WinKey.RtsEnable = False
                    WinKey.Handshake = IO.Ports.Handshake.XOnXOff
                    WinKey.Open()
                    Thread.Sleep(500)
                    If WinKeyTest() Then
                        ' And does not short-circuit here either, so WinKeyOpen runs before the
                        ' version check. Defaults are written and the menu shows the chip name and
                        ' version, formatted for example as name, 31, ".", "05", only for major
                        ' version 31 or higher.
                        If WinKeyOpen() And wk_majorversion >= 31 Then
                            WinKeyWriteDefaults()
                            mnuWinkey.Text = wk_chipname & wk_majorversion.ToString & "." & wk_minorversion.ToString("00")
                            mnuWinkey.Visible = True
                        Else
                            Dim msg As String = "Winkey firmware version is " & wk_majorversion.ToString & " and FSK is not supportd with this device.  Please update the firmware."
                            MessageBox.Show(Me, msg)
                        End If
                    Else
                        MessageBox.Show("An error has occured with the communications path to your WinKeyer device.")
                        ' A failed communications test closes and disposes the port and clears the
                        ' flag so the mode reads as off.
                        WinKeyClose()
                        WinKey.Dispose()
                        mIsWinKey = False
                    End If
                Catch ex As Exception
                    MessageBox.Show(ex.Message)
                    mIsWinKey = False
                End Try

            Else
                If Not WinKey Is Nothing Then
                    ' Pending input and output are discarded before closing so no queued bytes are
                    ' sent during shutdown, and the reference is cleared afterwards.
                    WinKey.DiscardInBuffer()
                    WinKey.DiscardOutBuffer()
                    WinKeyClose()
                    WinKey.Dispose()
                    WinKey = Nothing
                End If
                mnuWinkey.Visible = False
                If Not ClsGlobal.mySettings.WinKeyCOMPort.ToUpper.StartsWith("COM") Then
                    cboMode.SelectedItem = "rtty-L"
                End If
            End If
            ' The WinKeyer setup menu can only be used while the keyer is not active.
            WinKeyerToolStripMenuItem.Enabled = Not mIsWinKey
        End Set
    End Property

    Public Property ShowVector() As Boolean
        Get
            Return mShowVector
        End Get
        Set(ByVal Value As Boolean)
            mShowVector = Value
            VectorDisplay.Visible = mShowVector
            mnuShowVector.Checked = mShowVector
        End Set
    End Property

    ''' <summary>
    ''' The getter always reloads from settings, so a value set while TinyFSK is off is not kept by
    ''' the field for long.
    ''' </summary>
    Public Property FSKInvert() As Boolean
        Get
            mFSKInvert = ClsGlobal.mySettings.FSKInvert
            Return mFSKInvert
        End Get
        Set(ByVal Value As Boolean)
            mFSKInvert = Value

            ' The inversion command, the flag mirrored into mm, the toolbar button and the saved
            ' setting are all updated only while TinyFSK is active.
            If IsTinyFSK Then
                If mFSKInvert Then
                    TinyFSK.Write("~0")
                Else
                    TinyFSK.Write("~1")
                End If
                mm.bCOMFSKINV = mFSKInvert
                tsBtnFSKINV.Checked = mFSKInvert
                ClsGlobal.mySettings.FSKInvert = mFSKInvert
            End If
        End Set
    End Property

    ''' <summary>
    ''' Each activation creates a new UdpClient and announces itself with a "HELLO" datagram to the
    ''' configured host and port; deactivation sends ".bye" and drops the client.
    ''' </summary>
    Public Property TenxLoggerActive() As Boolean
        Get
            Return mTenxLoggerActive
        End Get
        Set(ByVal Value As Boolean)
            mTenxLoggerActive = Value

            If Value = True Then
                LoggerClient = New UdpClient
                LoggerClient.DontFragment = True
                Dim bytes() As Byte = System.Text.Encoding.ASCII.GetBytes("HELLO")
                ' The byte count passed matches the ASCII length of the message, one byte per
                ' character: 5 for "HELLO" and 4 for ".bye".
                LoggerClient.Send(bytes, 5, ClsGlobal.mySettings.TenxHost, ClsGlobal.mySettings.TenxPort)
            Else
                Dim bytes() As Byte = System.Text.Encoding.ASCII.GetBytes(".bye")
                LoggerClient.Send(bytes, 4, ClsGlobal.mySettings.TenxHost, ClsGlobal.mySettings.TenxPort)
                LoggerClient = Nothing
            End If
            ts10qsologger.Visible = Value
        End Set
    End Property

    ''' <summary>
    ''' Shows or hides the serial number label and menu item; turning it on also asks the logger
    ''' bridge for the next serial number.
    ''' </summary>
    Public Property SerialNumber() As Boolean
        Get
            Return mSerialNumber
        End Get
        Set(ByVal Value As Boolean)
            mSerialNumber = Value
            lblSerialNumber.Visible = mSerialNumber
            SendToSerailNumberToolStripMenuItem.Visible = mSerialNumber
            If Value Then
                FENVIDEXLog.GetNextSerialNumber()
            End If
        End Set
    End Property

    ''' <summary>
    ''' Persists the radio setting and switches the radio panel and menus. The band combo is locked
    ''' while the radio is enabled.
    ''' </summary>
    Public Property RadioEnable() As Boolean
        Get
            fRadioEnable = ClsGlobal.mySettings.RadioEnable
            Return fRadioEnable
        End Get
        Set(ByVal Value As Boolean)
            fRadioEnable = Value
            ClsGlobal.mySettings.RadioEnable = fRadioEnable
            pnlRadio.Visible = fRadioEnable
            mnuRadioEnable.Checked = fRadioEnable
            cboBand.Enabled = Not fRadioEnable
            mnuCenterInPassband.Enabled = fRadioEnable
            tsCenterInPassband.Enabled = fRadioEnable
            ' Disabling the radio also turns off CenterInPassband through its property, so its
            ' saved setting and both toggle controls are cleared.
            If Value = False Then
                CenterInPassband = False
            End If

            ' The rig is enabled or disabled first and then pointed at the current RigNum.
            myrig.Enable(fRadioEnable)
            myrig.SetRadio(RigNum)
        End Set
    End Property

    Public Property RigNum() As Integer
        Get
            Return mRigNum
        End Get
        Set(ByVal Value As Integer)
            mRigNum = Value
            myrig.SetRadio(mRigNum)
        End Set
    End Property

    ''' <summary>
    ''' Only persists the flag and keeps the menu item and toolbar button checked together; it
    ''' drives no device directly.
    ''' </summary>
    Public Property CenterInPassband() As Boolean
        Get
            fCenterInPassband = ClsGlobal.mySettings.CenterInPassband
            Return fCenterInPassband
        End Get
        Set(ByVal Value As Boolean)
            fCenterInPassband = Value
            ClsGlobal.mySettings.CenterInPassband = fCenterInPassband
            tsCenterInPassband.Checked = fCenterInPassband
            mnuCenterInPassband.Checked = fCenterInPassband

        End Set
    End Property

    ''' <summary>
    ''' Passes the radio frequency in Hz to both displays, or 0 when the option is off.
    ''' </summary>
    Public Property WaterFallRadioFreq() As Boolean
        Get
            Return fWaterFallRadioFreq
        End Get
        Set(ByVal Value As Boolean)
            fWaterFallRadioFreq = Value
            mnuOptionShowradioFreq.Checked = fWaterFallRadioFreq

            Dim radiofreq As Double
            If Not fWaterFallRadioFreq Then
                radiofreq = 0
            Else
                If lblContestFreq.Visible Then
                    ' The label is parsed with en-US rules, so a dot is the decimal point whatever
                    ' the system culture: "14.070" becomes 14.07 × 1000000 = 14070000. If the
                    ' label is hidden, radiofreq stays at its default of 0.
                    radiofreq = Double.Parse(lblContestFreq.Text, System.Globalization.CultureInfo.CreateSpecificCulture("en-US")) * 1000000
                End If
            End If
            ' Invoke runs each assignment on the thread that owns the control.
            mmv.Invoke(DirectCast(Sub() mmv.Radiofreq = radiofreq, MethodInvoker))
            mmw.Invoke(DirectCast(Sub() mmw.RadioFreq = radiofreq, MethodInvoker))

        End Set
    End Property

#Region "WaterFall/FFT"
    ''' <summary>
    ''' Chooses which display is shown and splits TableLayoutPanel4's two rows: 50/50 for BOTH, all
    ''' of row 1 for FFT and all of row 0 for WATER.
    ''' </summary>
    Public Property WFViewType() As Viewtype
        Get
            fWFViewType = ClsGlobal.mySettings.WaterFallType
            Return fWFViewType
        End Get
        Set(ByVal Value As Viewtype)
            fWFViewType = Value
            ClsGlobal.mySettings.WaterFallType = fWFViewType
            Select Case fWFViewType
                Case Viewtype.BOTH
                    mmv.Visible = True
                    mmw.Visible = True
                    tsbtnFFT.Text = "BOTH"
                    Me.TableLayoutPanel4.RowStyles(0).Height = 50
                    Me.TableLayoutPanel4.RowStyles(1).Height = 50
                Case Viewtype.FFT
                    mmw.Visible = False
                    mmv.Visible = True
                    tsbtnFFT.Text = "FFT"
                    Me.TableLayoutPanel4.RowStyles(0).Height = 0
                    Me.TableLayoutPanel4.RowStyles(1).Height = 100
                Case Viewtype.WATER
                    mmw.Visible = True
                    mmv.Visible = False
                    tsbtnFFT.Text = "WF"
                    Me.TableLayoutPanel4.RowStyles(0).Height = 100
                    Me.TableLayoutPanel4.RowStyles(1).Height = 0
            End Select
        End Set
    End Property

    ''' <summary>
    ''' A value of 0 checks the dB button; any other value checks the SQ button. The value is then
    ''' passed to mm.wFFTType and saved.
    ''' </summary>
    Public Property WaterFallFFT() As Integer
        Get
            fWaterFallFFT = ClsGlobal.mySettings.WaterFallFFTType
            Return fWaterFallFFT
        End Get
        Set(ByVal Value As Integer)
            fWaterFallFFT = Value
            If fWaterFallFFT = 0 Then
                tsbtnDB.Checked = True
                tsbtnSQ.Checked = False
            Else
                tsbtnDB.Checked = False
                tsbtnSQ.Checked = True
            End If
            mm.wFFTType = fWaterFallFFT
            ClsGlobal.mySettings.WaterFallFFTType = fWaterFallFFT
        End Set
    End Property
#End Region

    Public Property TXRXNet() As Boolean
        Get
            fTXRXnet = ClsGlobal.mySettings.TXRXNet
            Return fTXRXnet
        End Get
        Set(ByVal Value As Boolean)
            fTXRXnet = Value
            tsbtnNET.Checked = fTXRXnet

            mm.bNET = fTXRXnet
            ClsGlobal.mySettings.TXRXNet = fTXRXnet
        End Set
    End Property

    ''' <summary>
    ''' The same flag is copied into all 25 entries of mm.bAFC, indexes 0 to 24.
    ''' </summary>
    Public Property AFC() As Boolean
        Get
            fAFC = ClsGlobal.mySettings.AFC
            Return fAFC
        End Get
        Set(ByVal Value As Boolean)
            fAFC = Value
            Dim afcval As Boolean
            If fAFC Then
                afcval = True
            Else
                afcval = False
            End If
            tsbtnAFC.Checked = fAFC
            For I As Integer = 0 To 24
                mm.bAFC(I) = afcval
            Next
            ClsGlobal.mySettings.AFC = fAFC
        End Set
    End Property

    ''' <summary>
    ''' Turning the logger link off also clears CenterInPassband and hides the serial number. If the
    ''' radio is not enabled either, the radio panel is hidden and its menu re-enabled. The bridge's
    ''' Enabled flag is set last.
    ''' </summary>
    Public Property FENVIDEXEnable() As Boolean
        Get
            ' The state lives in FENVIDEXLog.Enabled, not in the field.
            fFENVIDEXEnable = FENVIDEXLog.Enabled
            Return fFENVIDEXEnable
        End Get
        Set(ByVal Value As Boolean)
            fFENVIDEXEnable = Value
            tsEnableFENVIDEX.Checked = fFENVIDEXEnable
            mnuShowFields.Visible = fFENVIDEXEnable
            mnuPopulateFields.Visible = fFENVIDEXEnable
            ToolStripMenuItem15.Visible = fFENVIDEXEnable
            If Value = False Then
                CenterInPassband = False
                lblSerialNumber.Visible = False
                If RadioEnable = False Then
                    pnlRadio.Visible = False
                    mnuRadioControl.Enabled = True
                End If
            End If
            FENVIDEXLog.Enabled = fFENVIDEXEnable
        End Set
    End Property

    ''' <summary>
    ''' Holds the logger connection state. When connected it syncs serial numbering and reads the
    ''' rig. If the bridge accepts band and mode updates, it pushes the current band and mode, and
    ''' the rig frequency when the radio is enabled.
    ''' </summary>
    Public Property FENVIDEXStatus() As Boolean
        Get
            Return fFENVIDEXStatus
        End Get
        Set(ByVal Value As Boolean)
            fFENVIDEXStatus = Value
            ' A link the logger dropped is no longer enabled.
            tsEnableFENVIDEX.Checked = FENVIDEXEnable
            If fFENVIDEXStatus Then
                SerialNumber = FENVIDEXLog.HasSerialNumber
                FENVIDEXLog.ReadRig()
                If FENVIDEXLog.UpdateBandMode Then
                    ' The band text is stripped through ClsGlobal.StripCharacters and the mode is
                    ' built by FormatMode from the mode and speed selections before being sent.
                    Dim band As String = ClsGlobal.StripCharacters(cboBand.SelectedItem)
                    Dim mode As String = FormatMode(cboMode.SelectedItem, cboSpeed.SelectedItem)
                    FENVIDEXLog.UpdateBM(band, mode)
                    If RadioEnable Then
                        FENVIDEXLog.UpdateFrequency(RigAPIfreq.ToString)
                    End If
                End If
            End If
            ' The logger menu items and contest name label follow the connection state; the
            ' center-in-passband controls also need a rig response from the logger.
            ShowOpInfoToolStripMenuItem.Enabled = FENVIDEXStatus
            MonitorDXSpotsToolStripMenuItem.Enabled = FENVIDEXStatus
            SearchLogToolStripMenuItem.Enabled = FENVIDEXStatus
            ShowProgramInfoToolStripMenuItem.Enabled = FENVIDEXStatus
            lblContestName.Visible = FENVIDEXStatus
            mnuCenterInPassband.Enabled = FENVIDEXLog.IsRigResponse And FENVIDEXStatus
            tsCenterInPassband.Enabled = FENVIDEXLog.IsRigResponse And FENVIDEXStatus
        End Set
    End Property

    Public Property HideGains() As Boolean
        Get
            mHideGains = ClsGlobal.mySettings.HideGainPanel
            Return mHideGains
        End Get
        Set(ByVal Value As Boolean)
            mHideGains = Value
            TableLayoutGains.Visible = Not mHideGains
            ClsGlobal.mySettings.HideGainPanel = Value
            HideGainsPanelToolStripMenuItem.Checked = Value
        End Set
    End Property

    ''' <summary>
    ''' Declared without a type, so the property and its value are Object; the hide menu item is
    ''' checked when the display is not shown.
    ''' </summary>
    Public Property ShowTXDisplay()
        Get
            Return mShowTXDisplay
        End Get
        Set(ByVal Value)
            mShowTXDisplay = Value
            txBuffer.Visible = mShowTXDisplay
            HideTXDisplayToolStripMenuItem.Checked = Not mShowTXDisplay
        End Set
    End Property

    ''' <summary>
    ''' The new frequency is sent to the logger before it is stored, and only when the logger link
    ''' is enabled and accepts band and mode updates.
    ''' </summary>
    Public Property RigAPIfreq() As Double
        Get
            Return mRigAPIFreq
        End Get
        Set(ByVal Value As Double)
            If FENVIDEXEnable And FENVIDEXLog.UpdateBandMode Then
                FENVIDEXLog.UpdateFrequency(Value.ToString)
            End If
            mRigAPIFreq = Value

        End Set
    End Property

    ''' <summary>
    ''' A cursor frequency of 0 is passed to mmw when the marker is off; otherwise the saved marker
    ''' frequency is used.
    ''' </summary>
    Public Property ShowMarkCursor() As Boolean
        Get
            mShowMarkCursor = ClsGlobal.mySettings.ShowCursorMark
            Return mShowMarkCursor
        End Get
        Set(ByVal Value As Boolean)
            mShowMarkCursor = Value
            ClsGlobal.mySettings.ShowCursorMark = mShowMarkCursor
            tsBtnMKR.Checked = mShowMarkCursor
            If mShowMarkCursor Then
                mmw.wCursorFreq = ClsGlobal.mySettings.CursorMarkFreq
            Else
                mmw.wCursorFreq = 0
            End If
        End Set
    End Property

    Public Property EnableHints() As Boolean
        Get
            mEnableHints = ClsGlobal.mySettings.MacroHints
            Return mEnableHints
        End Get
        Set(ByVal Value As Boolean)
            mEnableHints = Value
            ClsGlobal.mySettings.MacroHints = mEnableHints
            EnableMacroButtonHintsToolStripMenuItem.Checked = mEnableHints
            ' Deactivating ToolTip1 turns off every tooltip it manages, not only the macro hints.
            Me.ToolTip1.Active = mEnableHints
        End Set
    End Property

    ''' <summary>
    ''' A saved value above 100 is treated as being on a 0 to 32767 scale, converted to a percentage
    ''' and saved back, so the conversion happens only once: 32767 becomes 100 and 16384 becomes
    ''' about 50.
    ''' </summary>
    Public Property DigiGain() As Integer
        Get
            mDigitalGain = ClsGlobal.mySettings.DigitalGain
            If mDigitalGain > 100 Then
                mDigitalGain = 100 * (ClsGlobal.mySettings.DigitalGain / 32767)
                ClsGlobal.mySettings.DigitalGain = mDigitalGain
            End If
            Return mDigitalGain
        End Get
        Set(ByVal Value As Integer)
            mDigitalGain = Value
            ClsGlobal.mySettings.DigitalGain = mDigitalGain
        End Set
    End Property

    Public Property InGain() As Double
        Get
            mInGain = ClsGlobal.mySettings.InGain
            ' -1 in the settings means no saved level, so the device's current input volume is
            ' used; that reading is not saved back.
            If mInGain = -1 Then mInGain = ClsGlobal.MyMixer.GetDeviceInVolume(ClsGlobal.mySettings.DeviceIn)
            Return mInGain
        End Get
        Set(ByVal Value As Double)
            mInGain = Value
            ClsGlobal.mySettings.InGain = Value
            ClsGlobal.MyMixer.SetDeviceInVolume(ClsGlobal.mySettings.DeviceIn, mInGain)
        End Set
    End Property

    Public Property OutGain() As Double
        Get
            mOutGain = ClsGlobal.mySettings.OutGain
            ' Same -1 rule as InGain, using the output device's current volume.
            If mOutGain = -1 Then mOutGain = ClsGlobal.MyMixer.GetDeviceOutVolume(ClsGlobal.mySettings.DeviceOut)
            Return mOutGain
        End Get
        Set(ByVal Value As Double)
            mOutGain = Value
            ClsGlobal.mySettings.OutGain = Value
            ClsGlobal.MyMixer.SetDeviceOutVolume(ClsGlobal.mySettings.DeviceOut, mOutGain)
        End Set
    End Property

    ''' <summary>
    ''' The red network status label is visible only while the network is unavailable. Online
    ''' services in the menus follow the value.
    ''' </summary>
    Public Property NetworkIsAvailable() As Boolean
        Get
            Return _NetworkIsAvailable
        End Get
        Set(ByVal Value As Boolean)
            _NetworkIsAvailable = Value
            NetworkStatus.Visible = Not Value
            NetworkStatus.ForeColor = Color.Red
            mnuOptionUpdateSolar.Enabled = Value
            QuickLookupToolStripMenuItem.Enabled = Value
            mnuUpdateDataFile.Enabled = Value
            If Value = True Then
                ' When the network comes back, the spot reporter is started if it is enabled in
                ' settings and not yet active. Its last status is shown when Initilized returns
                ' True.
                If ClsGlobal.mySettings.Reporter_Enable And Not PSKReproter.isActive Then
                    If PSKReproter.Initilized(ClsGlobal.mySettings.Reporter_Hostname, ClsGlobal.mySettings.Reporter_Port) Then
                        Dim msg As String = PSKReproter.LastStatus()
                        MessageBox.Show(Me, msg)
                    End If

                End If
            End If
        End Set
    End Property

    ''' <summary>
    ''' Saves window state and releases devices and services before the settings are written.
    ''' Settings.Save runs last so that values stored earlier in this handler, such as the TX buffer
    ''' height and the digital gain, are included.
    ''' </summary>
    Private Sub Form1_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing

        Console.WriteLine("Form Closing")
        ClsGlobal.mySettings.TXBufferHeight = txBuffer.Height

        If RadioEnable Then
            ' The rig is released here, not through the property, so that the RadioEnable and
            ' CenterInPassband settings stay as they are for the next start.
            myrig.Enable(False)
        End If

        If FENVIDEXEnable Then
            ' Spot monitoring is stopped while the logger bridge is still alive, because the
            ' bridge is disposed on the next line.
            DoDXSpot(False)
        End If
        FENVIDEXLog.Dispose()
        If PSKReproter.isActive Then
            PSKReproter.Close()
        End If

        ' The gain currently set on mm is saved in place of whatever the DigiGain property last
        ' stored.
        ClsGlobal.mySettings.DigitalGain = mm.wModGain

        ' OpenForms is copied first, because closing a form removes it from that collection, and
        ' changing a collection while looping over it with For Each throws.
        Dim formList As ArrayList = New ArrayList
        formList.AddRange(My.Application.OpenForms)
        ' Invoke Close on every open form
        For Each frmChild As Form In formList
            If frmChild.Name <> Me.Name Then
                frmChild.Close()
            End If
        Next

        ClsGlobal.SaveFormProperties(ClsGlobal.mySettings.MainFormProps, Me)
        ClsGlobal.mySettings.Save()
        ' Hiding the tray icon removes it from the taskbar now, rather than leaving it until the
        ' area is redrawn.
        NotifyIcon1.Visible = False
    End Sub

End Class
