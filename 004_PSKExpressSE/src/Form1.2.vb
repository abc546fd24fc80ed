' Runs the main window of a sound-card digital-mode terminal built around the mm modem control.
' Form1_Load creates the helper objects and the macro and sub-channel arrays, then AfterLoad reads
' the databases and settings into the controls and pushes them into mm, and RestoreSettings runs
' after that. While running, mm raises OnDrawFFT to repaint the level, spectrum, waterfall and AFC
' views and any enabled sub-channel windows, and OnRxChar to deliver decoded characters, which
' HandleChar routes to rxBuffer or to a sub-channel. Toolbar handlers change view width, filter
' and display modes and write each choice back to mySettings, while Timer1 drives the clock and
' the countdowns.
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

#Region "Variables"

    ''' <summary>
    ''' Built around txBuffer in Form1_Load.
    ''' </summary>
    Private rc As ResizeableControl
    ''' <summary>
    ''' When this is set, HandleChar sends every sub-channel character to it instead of to
    ''' frmChannels.
    ''' </summary>
    Private myChannelBroswer As FrmPSKBrowser
    ''' <summary>
    ''' Timer1 drops RTS and DTR on this port when AutoCQPortTimer counts down to zero.
    ''' </summary>
    Private MySerialPort As IO.Ports.SerialPort
    ''' <summary>
    ''' Twenty buttons, assigned in Form1_Load; AfterLoad labels only the first ten, from row 0 of
    ''' MacroDef.
    ''' </summary>
    Private MacroButtons() As Button
    ''' <summary>
    ''' Eight flags; flag i covers frmChannels(i), which shows modem channel i + 1. OnDrawFFT and
    ''' HandleChar touch a window only when its flag is True.
    ''' </summary>
    Public frmChannelEnable() As Boolean
    Public frmChannels() As FrmSubChannel
    Private pskbrowser As Boolean
    ''' <summary>
    ''' Filled from mm.strModeList with exactly wModeMax entries.
    ''' </summary>
    Public modelist() As String
    Private AutoCQPortEnable As Boolean
    ''' <summary>
    ''' Decremented once per Timer1 tick while AutoCQPortEnable is True.
    ''' </summary>
    Private AutoCQPortTimer As Integer
    ''' <summary>
    ''' Decremented and displayed once per Timer1 tick while AutoCQEnable is True.
    ''' </summary>
    Private AutoCQTimeOut As Integer
    ''' <summary>
    ''' One entry per modem channel 0–23; OnDrawFFT reads entries 1–23 as the carriers the browser
    ''' channels are held to.
    ''' </summary>
    Public sublowerrFreq() As Int16
    Public TXState As Boolean         'Is Transmitting
    Private isSlashZero As Boolean
    Private SlashZero As String
    ''' <summary>
    ''' Length of rxBuffer's text just before the last line break HandleChar appended, or 0 while
    ''' the buffer has no more than one line.
    ''' </summary>
    Public EOL_PTR As Integer
    ''' <summary>
    ''' Highest main-channel S/N seen; OnDrawFFT only raises it.
    ''' </summary>
    Private MaxDB As Integer

    Friend WithEvents mml As AxMMVARILib.AxXMMVLvl
    Friend WithEvents mmw As AxMMVARILib.AxXMMVView
    Friend WithEvents mmv As AxMMVARILib.AxXMMVView
    Friend WithEvents mmafc As AxMMVARILib.AxXMMVView
    Friend WithEvents cboMacroBanks As ComboBox
    Friend WithEvents cboMacroBanksSub As ComboBox
    ''' <summary>
    ''' Its dwHandle is passed to mmw, mml, mmv, mmafc and the sub-channel views on every OnDrawFFT
    ''' so they draw from the modem's current data.
    ''' </summary>
    Friend WithEvents mm As AxMMVARILib.AxMMVARI
    Friend WithEvents DigitalGain As gTrackBar.gTrackBar
    Friend WithEvents NetworkStatus As ToolStripMenuItem
#End Region

#Region "Form Load"

    ''' <summary>
    ''' Expects Form1_Load to have created MacroButtons and the lookup and log objects first; it
    ''' fills the form from stored data and configures mm.
    ''' </summary>
    Private Sub AfterLoad()
        ' The template script builds PKDB only when it is missing, before anything reads it.
        ' Later queries on the bands table depend on that file.
        If Not ClsGlobal.FileExists(ClsGlobal.PKDB) Then
            ClsGlobal.myData.ExecuteNonQuery(IO.File.ReadAllText(ClsGlobal.PKDBTMP), ClsGlobal.PKDB)
        End If
        ClsGlobal.ReadData()
        SetFonts()
        If ClsGlobal.FileExists(ClsGlobal.UserDataFolder & "clustermacros.txt") Then
            ClsGlobal.ClusterMacros = IO.File.ReadAllLines(ClsGlobal.UserDataFolder & "clustermacros.txt")
        End If

        ' The valid port names are the present COM ports plus three fixed entries; a saved PTT,
        ' FSK or WinKey port not in this list falls back to "None".
        Dim ports As New List(Of String)
        ports.AddRange(ClsGlobal.Comports)
        ports.Add("None")
        ports.Add("EXTFSK")
        ports.Add("EXTFSK64")
        If ports.IndexOf(ClsGlobal.mySettings.PTTPort) < 0 Then
            ClsGlobal.mySettings.PTTPort = "None"
        End If
        If ports.IndexOf(ClsGlobal.mySettings.TFSKCOMPort) < 0 Then
            ClsGlobal.mySettings.TFSKCOMPort = "None"
        End If
        If ports.IndexOf(ClsGlobal.mySettings.WinKeyCOMPort) < 0 Then
            ClsGlobal.mySettings.WinKeyCOMPort = "None"
        End If
        ' An upper bound of wModeMax - 1 gives exactly wModeMax zero-based slots.
        ReDim modelist(mm.wModeMax - 1)
        Dim i As Integer
        For i = 0 To mm.wModeMax - 1
            modelist(i) = mm.strModeList(i)
        Next
        ' Adds a GEN row when it is missing, so the band list read next always contains it.
        Dim sql = "Select name from bands where name='GEN'"
        Dim dt As DataTable = ClsGlobal.myData.GetDataTable(sql, ClsGlobal.PKDB, "Band")
        If dt.Rows.Count = 0 Then
            sql = "insert into bands (name) values('GEN')"
            ClsGlobal.myData.ExecuteNonQuery(sql, ClsGlobal.PKDB)
        End If
        sql = "Select name from bands"
        dt = ClsGlobal.myData.GetDataTable(sql, ClsGlobal.PKDB, "Band")
        For Each r As DataRow In dt.Rows
            cboBand.Items.Add(r.Item("name").ToString)
        Next
        For i = 0 To 9
            MacroButtons(i).Text = ClsGlobal.mySettings.MacroDef(0, i)
        Next
        ClsGlobal.mylookup.CDDrive = ClsGlobal.mySettings.CDDrive
        ClsGlobal.myData.CommonFolder = ClsGlobal.UserDataFolder
        ClsGlobal.myData.UserDataFolder = ClsGlobal.UserDataFolder
        mnuOpenDatabase.DropDownItems.Clear()
        ' A missing database file gets a new LogBook table, which becomes the current log;
        ' otherwise the existing tables are listed. TableListMaster is read in both cases.
        If IO.File.Exists(ClsGlobal.mySettings.DataBaseName) Then
            ClsGlobal.TableList = ClsGlobal.myData.GetTables
        Else
            ClsGlobal.myData.CreateNewTable("LogBook", ClsGlobal.mySettings.DataBaseName, False, True)
            ClsGlobal.mySettings.Logname = "LogBook"
        End If
        ClsGlobal.TableListMaster = ClsGlobal.myData.GetTablesMaster

        Me.Text = "PSKExpressSE - Database: " & ClsGlobal.mySettings.DataBaseName & " - Log: " & ClsGlobal.mySettings.Logname
        If ClsGlobal.mySettings.AutoFillRST Then
            edRSTS.Text = "599"
            edRSTR.Text = "599"
        End If

        'Fonts
        rxBuffer.Font = ClsGlobal.mySettings.RXFont
        rxBuffer.ForeColor = ClsGlobal.mySettings.RXFontColor
        rxBuffer.BackColor = ClsGlobal.mySettings.RXColor
        tsCopyright.Text = My.Application.Info.Copyright
        txBuffer.Font = ClsGlobal.mySettings.TXFont
        txBuffer.ForeColor = ClsGlobal.mySettings.TXFontColor
        txBuffer.BackColor = ClsGlobal.mySettings.TXColor
        txBuffer.Height = ClsGlobal.mySettings.TXBufferHeight

        mm.wModGain = ClsGlobal.mySettings.DigitalGain
        mm.strPTTPort = "NONE"
        mm.wCWSpeed = ClsGlobal.mySettings.CWSpeed
        TXRXNet = ClsGlobal.mySettings.TXRXNet
        cboCountry.Items.AddRange(ClsGlobal.CountryList)
        cboCountry.Items.RemoveAt(0)
        cboCountry.SelectedItem = "United States"
        cboState.Items.AddRange(ClsGlobal.USStateList)

        'with syncro version 20.0xx you need to activate the rx and tellit tx is allowed
        mm.bRxEnabled(0) = 1

        ' make sure mmvari samplig frequency is same as saund card, soundcard might adjust it.
        mm.dblSampleFreq = ClsGlobal.mySettings.SampleFreq
        ' convert ms to sound card timings. Important for syncro desire NOT to reset. It will
        ' drift slightly of center as you work from S&P machine per OT setting
        mm.SetClockAdjust(ClsGlobal.mySettings.OffsetTiming, ClsGlobal.mySettings.SampleFreq)
        ' Relies on the saved band index matching the order of rows just added; an index beyond
        ' them throws ArgumentOutOfRangeException.
        cboBand.SelectedIndex = ClsGlobal.mySettings.Band
        CheckColumns()
        BtnClear_Click(Me, Nothing)
        cboMacroBanks.Items.Clear()
        cboMacroBanks.Items.AddRange(ClsGlobal.mySettings.MacroBankNames)
        cboMacroBanks.Items.Add("Hide Macro Bar")
        ' Each bank holds ten macros, so MacroIndex 20 selects bank 2. "Hide Macro Bar" follows
        ' the bank names, so its index equals the bank count.
        cboMacroBanks.SelectedIndex = ClsGlobal.mySettings.MacroIndex / 10
        cboMacroBanksSub.Items.Clear()
        cboMacroBanksSub.Items.AddRange(ClsGlobal.mySettings.MacroBankNames)
        cboMacroBanksSub.Items.Add("Hide Macro Bar")
        cboMacroBanksSub.SelectedIndex = ClsGlobal.mySettings.MacroIndex_sub / 10

        ChangeColors()
        ' wSQLevel is scaled by 100 for display, so a level of 300 shows as "3 dB".
        Dim i_sq As String = CStr(mm.wSQLevel(0) / 100) & " dB"
        ToolTip1.SetToolTip(mmv, i_sq)
        tsVersion.Text = "Version: " & My.Application.Info.Version.ToString
        If ClsGlobal.mySettings.LookUpType = 7 Then
            ClsGlobal.mySettings.LookUpType = 0
        End If
        isSlashZero = ClsGlobal.mySettings.SlashZero
        HighlightCQToolStripMenuItem.Checked = ClsGlobal.mySettings.HighlightCQ
        SetSoundAdvanced()
        ' Saved window properties are applied only when some were stored.
        If ClsGlobal.mySettings.MainFormProps IsNot Nothing Then
            ClsGlobal.ReadFormProperties(ClsGlobal.mySettings.MainFormProps, Me)
        End If

        DigitalGain.Value = DigiGain

        Dim chan As Integer
        ' One squelch threshold for all 24 modem channels, main channel 0 included.
        For chan = 0 To 23
            mm.wSQLevel(chan) = ClsGlobal.mySettings.SquelchThreshold
        Next

        Me.Font = ClsGlobal.mySettings.FormFont
        Me.BackColor = ClsGlobal.mySettings.FormBackground
        Me.ForeColor = ClsGlobal.mySettings.LogLabelFontColor

        NetworkStatus.ForeColor = Color.Red
    End Sub

    ''' <summary>
    ''' The order matters: the objects and arrays below must exist before AfterLoad reads them, and
    ''' RestoreSettings runs on the fully loaded form.
    ''' </summary>
    Private Sub Form1_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        ' The objects the form works through, before anything below reads them.
        myrig = New RigCat.RigCat
        FENVIDEXLog = New LogBridge.LogClient("PSKExpressSE")
        PSKReproter = New PSKReporterNET.clsPSKReporter(ClsGlobal.LocalReportInfo)
        OLookup = New LookupClass
        MacroButtons = {btnMacro0, btnMacro1, btnMacro2, btnMacro3, btnMacro4, btnMacro5, btnMacro6, btnMacro7, btnMacro8, btnMacro9,
                        btnMacro10, btnMacro11, btnMacro12, btnMacro13, btnMacro14, btnMacro15, btnMacro16, btnMacro17, btnMacro18, btnMacro19}
        ' Eight sub-channel windows with their enable flags, and 24 held carrier frequencies, one
        ' per modem channel.
        frmChannelEnable = New Boolean(7) {}
        frmChannels = New FrmSubChannel(7) {}
        sublowerrFreq = New Int16(23) {}
        ' Paired by index: factor 1.0 goes with " KM " and 0.621371 with " Miles ", so 100 km
        ' shows as about 62.1 miles.
        distCVT = {1.0, 0.621371}
        distCVS = {" KM ", " Miles "}
        rc = New ResizeableControl(txBuffer)
        ' Process-wide .NET setting that makes later HTTPS requests use TLS 1.2.
        Net.ServicePointManager.Expect100Continue = True
        Net.ServicePointManager.SecurityProtocol = Net.SecurityProtocolType.Tls12
        lblMMVersion.Text = "MMVARI Version " & mm.strVersion

        NotifyIcon1.Icon = Me.Icon
        AfterLoad()
        RestoreSettings()
        ' Misc and Other's check for update, once the window is up.
        If ClsGlobal.mySettings.CheckForupdate Then BeginInvoke(Sub() CheckForUpdate(True))
    End Sub

    ''' <summary>
    ''' Applies the form background and font; the tool strip gets a bold copy of the same face and
    ''' size, and the combo widths are set after the font changes.
    ''' </summary>
    Private Sub SetFonts()

        Dim cl = ClsGlobal.mySettings.FormBackground
        pnlMain.BackColor = cl
        TableLayoutMain.BackColor = cl
        Dim f = ClsGlobal.mySettings.FormFont
        Me.Font = f
        Dim f2 As New Font(f.Name, f.Size, FontStyle.Bold)
        ToolStrip1.Font = f2
        SetComboBoxWidth(cboBand)
        SetComboBoxWidth(cboCountry)
        SetComboBoxWidth(cboCounty)
    End Sub

    ''' <summary>
    ''' Copies the stored demodulator, AFC, FIFO and display settings into mm, mmw and mmv; it can
    ''' be called again to re-apply changed settings.
    ''' </summary>
    Private Sub SetSoundAdvanced()
        AFC = ClsGlobal.mySettings.AFC
        mm.bHPF = ClsGlobal.mySettings.HPFilter

        Dim chan As Integer
        For chan = 0 To 23
            ' The RTTY demodulator choice is set on each of the 24 channels.
            mm.bRTTYFFT(chan) = ClsGlobal.mySettings.RTTYDemod
        Next
        mmw.bWaterAGC = ClsGlobal.mySettings.AGC
        mmw.bShowSync = ClsGlobal.mySettings.ShowSync
        mmw.bShowErrorMsg = ClsGlobal.mySettings.ShowErrMsg
        mm.wSoundRxFIFO = ClsGlobal.mySettings.SoundFIFORX
        mm.wSoundTxFIFO = ClsGlobal.mySettings.SoundFIFOTX
        mm.bMetricSqMFSK = ClsGlobal.mySettings.MFSKSquelch
        mm.bTreatCenterMFSK = ClsGlobal.mySettings.MFSKFrequency
        mm.dblSampleFreq = ClsGlobal.mySettings.SampleFreq
        mm.bCOMFSKINV = ClsGlobal.mySettings.FSKInvert
        mm.wAFCLevel = ClsGlobal.mySettings.AFCLevel
        mm.wAFCWidth = ClsGlobal.mySettings.AFCWidth
        mm.bATC = ClsGlobal.mySettings.ATC

        mm.dblTxOffset = ClsGlobal.mySettings.OffsetTiming
        mm.wModGain = ClsGlobal.mySettings.DigitalGain
        ' Six spectrum colours and levels. Stored colours are ARGB integers and are converted to
        ' OLE order for the control, so Color.Red becomes 255 (0x000000FF).
        Dim lvls As Integer() = ClsGlobal.mySettings.GetScopeLevels
        For chan = 0 To 5
            Dim s As Color = Color.FromArgb(ClsGlobal.mySettings.GetSpectrumScope(chan))
            Dim colorvalue As Integer = ColorTranslator.ToOle(s)
            mmv.ColorFFT(chan) = CType(colorvalue, UInteger)
            mmv.wWaterLevel(chan) = lvls(chan)
        Next

        ' Eleven waterfall colours, converted the same way.
        For chan = 0 To 10
            Dim s As Color = Color.FromArgb(ClsGlobal.mySettings.GetWaterFallScope(chan))
            Dim colorvalue As Integer = ColorTranslator.ToOle(s)
            mmw.ColorWater(chan) = CType(colorvalue, UInteger)
        Next
    End Sub

    ''' <summary>
    ''' Empty device names are first filled from the saved indexes; then the indexes are looked up
    ''' again by name. The result goes to mm as "in,out", for example "2,3", with the PTT port and
    ''' lines.
    ''' </summary>
    Private Sub SetSoundCard()
        Dim strID As String
        If ClsGlobal.mySettings.DeviceInName = "" Then
            ClsGlobal.mySettings.DeviceInName = ClsGlobal.Sound.DeviceListIn(ClsGlobal.mySettings.DeviceIn)
        End If
        If ClsGlobal.mySettings.DevicOutName = "" Then
            ClsGlobal.mySettings.DevicOutName = ClsGlobal.Sound.DeviceListOut(ClsGlobal.mySettings.DeviceOut)
        End If

        ' A Boolean True converts to -1 in VB, so negating gives 1 and False gives 0; Math.Abs
        ' below keeps the PTT line flags at 0 or 1.
        Dim RTSON As Integer = -(ClsGlobal.mySettings.PTTRTS)
        Dim DTROn As Integer = -(ClsGlobal.mySettings.PTTDTR)
        Dim sIN = ClsGlobal.Sound.InputDeviceIndex(ClsGlobal.mySettings.DeviceInName).ToString
        Dim sOut = ClsGlobal.Sound.OutputDeviceIndex(ClsGlobal.mySettings.DevicOutName).ToString
        strID = sIN & "," & sOut
        mm.strSoundID = strID
        mm.bCOMFSKINV = ClsGlobal.mySettings.FSKInvert
        mm.strPTTPort = ClsGlobal.mySettings.PTTPort
        mm.bPTTLines(0) = Math.Abs(RTSON)
        mm.bPTTLines(1) = Math.Abs(DTROn)
        WaterFallFFT = ClsGlobal.mySettings.WaterFallFFTType
        WFViewType = ClsGlobal.mySettings.WaterFallType
    End Sub

    ''' <summary>
    ''' Skipped entirely while transmitting with TinyFSK. Otherwise channel 0 feeds the main views,
    ''' and sub-channel window i is drawn from modem channel i + 1.
    ''' </summary>
    Private Sub MM_OnDrawFFT(sender As Object, e As AxMMVARILib._DMMVARIEvents_OnDrawFFTEvent) Handles mm.OnDrawFFT
        If TXState = True And IsTinyFSK = True Then Exit Sub

        mmw.Draw(mm.dwHandle)
        mml.Draw(mm.dwHandle, 0)
        mmv.Draw(mm.dwHandle)
        mmafc.DrawFreqErr(mm.dwHandle, 0)
        For i As Integer = 0 To 7
            If frmChannelEnable(i) Then
                frmChannels(i).mmv.DrawSmallWater(mm.dwHandle, i + 1)
                frmChannels(i).mml.Draw(mm.dwHandle, i + 1)
                frmChannels(i).lblSignal.Text = "S/N=" & mm.wSN(i + 1).ToString & " dB"
                frmChannels(i).lblFreq.Text = mm.wRxCarrier(i + 1).ToString & "Hz"
                ' An open squelch (bSQ = 1) marks the sub-channel's mode label orange; otherwise
                ' the label returns to the default colour.
                If mm.bSQ(i + 1) = 1 Then
                    frmChannels(i).lblMode.BackColor = Color.DarkOrange
                Else
                    frmChannels(i).lblMode.BackColor = Windows.Forms.Control.DefaultBackColor
                End If
            End If
        Next

        lblSNStatus.Text = "S/N=" & mm.wSN(0).ToString & " dB"
        If (mm.wSN(0) > MaxDB) Then MaxDB = mm.wSN(0)
        ' In browser mode, any of carriers 1–23 that FreqBetween reports as outside 110 of its
        ' held frequency is set back to that frequency on each redraw.
        If pskbrowser Then
            For i As Int16 = 1 To 23
                If ClsGlobal.FreqBetween(mm.wRxCarrier(i), sublowerrFreq(i), 110) = False Then
                    mm.wRxCarrier(i) = sublowerrFreq(i)
                End If
            Next
        End If
    End Sub

    Private Sub MM_OnRxChar(sender As Object, e As AxMMVARILib._DMMVARIEvents_OnRxCharEvent) Handles mm.OnRxChar
        ' Rx character command
        If InvokeRequired Then
            Me.Invoke(Sub() HandleChar(e.wChar, e.nIndex))
            Exit Sub
        End If
        HandleChar(e.wChar, e.nIndex)
    End Sub

    ''' <summary>
    ''' Maps raw modem character codes, collapses line-break pairs, then writes main-channel text to
    ''' rxBuffer and sub-channel text to the browser or the matching window.
    ''' </summary>
    Public Sub HandleChar(ByVal e As System.Int16, ByVal idx As Int16)
        Dim i_char As Integer
        ' Static, so it keeps the last raw code between calls; only main-channel characters and
        ' the filter below update it, but the filter applies to every channel.
        Static EOL_Char As Integer

        '======== invalid characters & enter home return replacement ============
        If ((e = 13) Or (e = 125)) Then 'Carriage Return
            i_char = 10
        ElseIf ((e = 91) Or (e = 93) Or (e = 196) Or (e = 192)) Then 'ENTER, HOME, DEL, RETURN
            i_char = 0
        Else
            i_char = e
        End If

        '======== filters repeated carriage returns ============
        If ((i_char = 10) And (EOL_Char = 13)) Then 'Repeated Carriage Return
            EOL_Char = e
            Exit Sub
        End If

        '======== RX main channel or sub channels =============
        Select Case idx
            Case 0
                ' Codes outside the byte range are ignored.
                If ((i_char < 0) Or (i_char > 255)) Then
                    Exit Sub
                ElseIf (i_char = 8) Then 'BackSpace
                    ' Backspace is shown as a « mark rather than deleting the previous character.
                    rxBuffer.AppendText("«")
                ElseIf (i_char = 10) Then 'Carriage Return
                    ' EOL_PTR is taken before the break is appended, so it is the text position
                    ' where that break starts.
                    If (rxBuffer.Lines.Count > 1) Then
                        EOL_PTR = rxBuffer.Text.Length
                    Else
                        EOL_PTR = 0
                    End If
                    rxBuffer.AppendText(vbCr + vbLf)
                    If FENVIDEXLog.HighlightDupe And FENVIDEXLog.Enabled Then
                        Dim lineCnt As Integer = rxBuffer.Lines.Count
                        Dim L = rxBuffer.Lines(lineCnt - 2)
                    End If
                Else
                    rxBuffer.AppendText(Chr(i_char))
                End If
                EOL_Char = e
            Case Else
                ' An open channel browser takes every sub-channel character. Otherwise channel idx
                ' goes to frmChannels(idx - 1), and only when that window is enabled.
                If myChannelBroswer Is Nothing = False Then
                    myChannelBroswer.PostChar(i_char, idx)
                Else
                    If (frmChannelEnable(idx - 1) = True) Then 'Error Catch
                        frmChannels(idx - 1).PostChar(i_char)
                    End If
                End If
        End Select
    End Sub

#End Region


    Private Sub TsbtnFFT_Click(sender As Object, e As EventArgs) Handles tsbtnFFT.Click
        ' Steps through view types 0, 1 and 2, then back to 0.
        Me.WFViewType = (Me.WFViewType + 1) Mod 3
    End Sub

    Private Sub TsbtnDB_Click(sender As Object, e As EventArgs) Handles tsbtnDB.Click
        Me.WaterFallFFT = 0
    End Sub

    Private Sub TsbtnSQ_Click(sender As Object, e As EventArgs) Handles tsbtnSQ.Click
        Me.WaterFallFFT = 1
    End Sub

    Private Sub TsbtnNET_Click(sender As Object, e As EventArgs) Handles tsbtnNET.Click
        Me.TXRXNet = Not Me.TXRXNet
    End Sub

    Private Sub TsbtnAFC_Click(sender As Object, e As EventArgs) Handles tsbtnAFC.Click
        Me.AFC = Not Me.AFC
    End Sub

    Private Sub Tsbtn3K_Click(sender As Object, e As EventArgs) Handles tsbtn3K.Click
        ' Each width button sets both the spectrum and the waterfall, checks only itself among the
        ' four, and stores the width in the settings.
        mmv.wWidthFreq = 3000
        mmw.wWidthFreq = 3000
        tsbtn3K.Checked = True
        tsbtn2K.Checked = False
        tsbtn1K.Checked = False
        tsbtn05k.Checked = False
        ClsGlobal.mySettings.WaterFallWidth = 3000
    End Sub

    Private Sub Tsbtn2K_Click(sender As Object, e As EventArgs) Handles tsbtn2K.Click
        mmv.wWidthFreq = 2000
        mmw.wWidthFreq = 2000
        tsbtn2K.Checked = True
        tsbtn3K.Checked = False
        tsbtn1K.Checked = False
        tsbtn05k.Checked = False
        ClsGlobal.mySettings.WaterFallWidth = 2000
    End Sub

    Private Sub Tsbtn1K_Click(sender As Object, e As EventArgs) Handles tsbtn1K.Click
        mmv.wWidthFreq = 1000
        mmw.wWidthFreq = 1000
        tsbtn1K.Checked = True
        tsbtn2K.Checked = False
        tsbtn3K.Checked = False
        tsbtn05k.Checked = False
        ClsGlobal.mySettings.WaterFallWidth = 1000
    End Sub

    Private Sub Tsbtn05k_Click(sender As Object, e As EventArgs) Handles tsbtn05k.Click
        mmv.wWidthFreq = 500
        mmw.wWidthFreq = 500
        tsbtn05k.Checked = True
        tsbtn2K.Checked = False
        tsbtn1K.Checked = False
        tsbtn3K.Checked = False
        ClsGlobal.mySettings.WaterFallWidth = 500
    End Sub

    ''' <summary>
    ''' idx 1–4 toggles the wide, medium, narrow or thin button. Turning one on unchecks the others
    ''' and builds a passband centred on the main carrier at that moment; turning it off removes the
    ''' filter. The choice is stored as FilterSelection, 0 meaning none.
    ''' </summary>
    Private Sub SetFilter(idx As Integer)
        Dim wLo As Double
        Dim wHi As Double
        Select Case idx
            Case 1
                btnFilterWide.Checked = Not btnFilterWide.Checked
                If btnFilterWide.Checked Then
                    btnFilterMedium.Checked = False
                    btnFilterNarrow.Checked = False
                    btnFilterThin.Checked = False
                    ' With the carrier at 1500 Hz this passes 1000–2000 Hz.
                    wLo = mm.wRxCarrier(0) - 500
                    wHi = wLo + 1000
                    ' 60dB +/- 16 bit, centered on wRxCarrier, Sharp Filter
                    mm.CreateCustomFilterByKW(&H2, &H80, wLo, wHi, 60)
                    lblFilterStatus.Text = "Filter: 1000 Hz"
                    ClsGlobal.mySettings.FilterSelection = 1
                Else
                    mm.DeleteCustomFilter()
                    lblFilterStatus.Text = "Filter: NONE"
                    ClsGlobal.mySettings.FilterSelection = 0
                End If
            Case 2
                btnFilterMedium.Checked = Not btnFilterMedium.Checked
                If btnFilterMedium.Checked Then
                    btnFilterWide.Checked = False
                    btnFilterNarrow.Checked = False
                    btnFilterThin.Checked = False
                    wLo = mm.wRxCarrier(0) - 250
                    wHi = wLo + 500
                    ' 60dB +/- 16 bit, centered on wRxCarrier, Sharp Filter
                    mm.CreateCustomFilterByKW(2, &H80, wLo, wHi, 60)
                    lblFilterStatus.Text = "Filter: 500 Hz"
                    ClsGlobal.mySettings.FilterSelection = 2
                Else
                    mm.DeleteCustomFilter()
                    lblFilterStatus.Text = "Filter: NONE"
                    ClsGlobal.mySettings.FilterSelection = 0
                End If
            Case 3
                btnFilterNarrow.Checked = Not btnFilterNarrow.Checked
                If btnFilterNarrow.Checked Then
                    btnFilterMedium.Checked = False
                    btnFilterWide.Checked = False
                    btnFilterThin.Checked = False
                    ' With the carrier at 1500 Hz this passes 1375–1625 Hz.
                    wLo = mm.wRxCarrier(0) - 125
                    wHi = wLo + 250
                    ' 60dB +/- 16 bit, centered on wRxCarrier, Sharp Filter
                    mm.CreateCustomFilterByKW(2, &H80, wLo, wHi, 60)
                    lblFilterStatus.Text = "Filter: 250 Hz"
                    ClsGlobal.mySettings.FilterSelection = 3
                Else
                    mm.DeleteCustomFilter()
                    lblFilterStatus.Text = "Filter: NONE"
                    ClsGlobal.mySettings.FilterSelection = 0
                End If
            Case 4
                btnFilterThin.Checked = Not btnFilterThin.Checked
                If btnFilterThin.Checked Then
                    btnFilterMedium.Checked = False
                    btnFilterNarrow.Checked = False
                    btnFilterWide.Checked = False
                    ' With the carrier at 1500 Hz this passes 1425–1575 Hz.
                    wLo = mm.wRxCarrier(0) - 75
                    wHi = wLo + 150
                    ' 60dB +/- 16 bit, centered on wRxCarrier, Sharp Filter
                    mm.CreateCustomFilterByKW(2, &H80, wLo, wHi, 60)
                    lblFilterStatus.Text = "Filter: 150 Hz"
                    ClsGlobal.mySettings.FilterSelection = 4
                Else
                    mm.DeleteCustomFilter()
                    lblFilterStatus.Text = "Filter: NONE"
                    ClsGlobal.mySettings.FilterSelection = 0
                End If
            ' Any other index removes the custom filter and records no filter.
            Case Else
                mm.DeleteCustomFilter()
                lblFilterStatus.Text = "Filter: NONE"
                ClsGlobal.mySettings.FilterSelection = 0
        End Select
    End Sub

    Private Sub BtnFilterWide_Click(sender As Object, e As EventArgs) Handles btnFilterWide.Click
        SetFilter(1)
    End Sub

    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        ' The clock shows UTC or local time depending on the setting, and is marked with the
        ' matching suffix.
        If ClsGlobal.mySettings.ShowUTC Then
            lblDate.Text = DateTime.UtcNow.ToString("MMMM dd yyyy, HH:mm:ss") & " UTC"
        Else
            lblDate.Text = DateTime.Now.ToString("MMMM dd yyyy, HH:mm:ss") & " LCL"
        End If
        If AutoCQEnable Then
            AutoCQTimeOut -= 1
            lblAutoCqTime.Text = AutoCQTimeOut.ToString
        End If
        If AutoCQPortEnable Then
            AutoCQPortTimer -= 1
            ' The test is for exactly zero, so the lines are released once, on the tick that
            ' reaches zero, and AutoCQPortEnable stops further counting.
            If AutoCQPortTimer = 0 Then
                AutoCQPortEnable = False
                MySerialPort.RtsEnable = False
                MySerialPort.DtrEnable = False

            End If
        End If
    End Sub


    Private Sub ExitToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ExitToolStripMenuItem.Click
        Me.Close()
    End Sub


End Class
