Imports System.Data.SQLite
Imports System.Globalization
Imports System.Net.Sockets
Imports System.Text.RegularExpressions
Imports System.Threading

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

#Region "Backing fields"
    Private mAutoCQEnable As Boolean
    Private mFENVIDEXVisibleFields As New List(Of String)
    Private _opSerialNum As String = ""
    Private mIsTinyFSK As Boolean
    Private mIsWinKey As Boolean
    Private mShowVector As Boolean
    Private mFSKInvert As Boolean
    Private mTenxLoggerActive As Boolean
    Private fRadioEnable As Boolean
    Private mRigNum As Integer = 1
    Private fCenterInPassband As Boolean
    Private fWaterFallRadioFreq As Boolean
    Private fWFViewType As Viewtype
    Private fWaterFallFFT As Integer
    Private fTXRXnet As Boolean
    Private fAFC As Boolean
    Private fFENVIDEXEnable As Boolean
    Private fFENVIDEXStatus As Boolean
    Private mHideGains As Boolean
    Private mShowTXDisplay As Boolean = True
    Private mRigAPIFreq As Double
    Private mShowMarkCursor As Boolean
    Private mEnableHints As Boolean
    Private mDigitalGain As Integer
    Private mInGain As Double
    Private mOutGain As Double
    Private _NetworkIsAvailable As Boolean = True
#End Region

#Region "State"
    ' The 10-QSO logger is told HELLO and .bye over UDP.
    Private LoggerClient As UdpClient
    ' The word under the mouse in the RX pane and the two after it.
    Private currWord() As String = {"", "", ""}
    ' Eight x,y pairs for the vector display, each -1000 to 1000.
    Private vdata(15) As Integer
    ' Radio frequency in Hz, as the rig or the logger last reported it.
    Private rigfreq As Double
    Private isLSB As Boolean
    Private isCTRLPressed As Boolean
    ' In CW the characters go to the modem with 256 added.
    Private CWMode As Boolean
    ' BPSK, RTTY or another mode's name: picks the band buttons' anchor frequencies.
    Private macromode As String = "BPSK"
    Private CurrentSerialNumber As String = ""
    ' How much of txBuffer has been handed to the modem or keyer.
    Private txSent As Integer
#End Region

#Region "Transmit"
    ''' <summary>
    ''' Switches between receive and transmit. Going to transmit keys the rig or the logger's rig
    ''' (PTT by CAT) and sends what is waiting in txBuffer. Going back to receive lets the modem
    ''' finish what it holds, or with abort stops at once and drops the rest.
    ''' </summary>
    Private Sub TXRX(ByVal abort As Boolean)
        If Not TXState Then
            TXState = True
            btnTXRX.Text = "TX"
            btnTXRX.BackColor = Color.Red
            SetPTT(True)
            If Not IsTinyFSK AndAlso Not IsWinKey Then mm.SetTX(1)
            ' TinyFSK keys its transmitter on "[", sends what follows, and unkeys on "]" once its
            ' buffer is sent, or at once on "\".
            If IsTinyFSK Then TinyFSK.Write("[")
            SendTXBuffer()
        Else
            TXState = False
            btnTXRX.Text = "RX"
            btnTXRX.BackColor = Color.LimeGreen
            If abort Then
                txSent = txBuffer.TextLength
                If Not IsTinyFSK AndAlso Not IsWinKey Then mm.SetTX(0)
                If IsTinyFSK Then TinyFSK.Write("\")
                SetPTT(False)
            ElseIf IsTinyFSK OrElse IsWinKey Then
                If IsTinyFSK Then TinyFSK.Write("]")
                SetPTT(False)
            Else
                ' The PTT drops when the modem reports that it is back on receive.
                mm.SetTX(2)
            End If
        End If
    End Sub

    Private Sub SetPTT(ByVal state As Boolean)
        If RadioEnable AndAlso ClsGlobal.mySettings.SoftwarePTT Then myrig.SetTXRX(state)
        If FENVIDEXEnable AndAlso FENVIDEXLog.CATTransmit Then FENVIDEXLog.TXRX(state)
    End Sub

    Private Sub MM_OnTxState(ByVal sender As Object, ByVal e As AxMMVARILib._DMMVARIEvents_OnTxStateEvent) Handles mm.OnTxState
        If e.wState = 0 AndAlso Not TXState Then
            If InvokeRequired Then
                BeginInvoke(Sub() SetPTT(False))
            Else
                SetPTT(False)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Hands what txBuffer holds beyond txSent to the modem or keyer.
    ''' </summary>
    Private Sub SendTXBuffer()
        If txSent > txBuffer.TextLength Then txSent = txBuffer.TextLength
        Dim pending As String = txBuffer.Text.Substring(txSent)
        txSent = txBuffer.TextLength
        For Each c As Char In pending
            Dim ic As Integer = AscW(c)
            If CWMode Then ic += 256
            Queue_Char(ic)
        Next
    End Sub

    Private Sub TxBuffer_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txBuffer.KeyPress
        ' While transmitting, what is typed goes out as it is typed.
        If TXState Then BeginInvoke(Sub() SendTXBuffer())
    End Sub

    ''' <summary>
    ''' One character to the device that sends in the current mode: the TinyFSK box, the
    ''' WinKeyer, or the sound-card modem (which takes CW as the code plus 256).
    ''' </summary>
    Private Sub Queue_Char(ByVal c As Integer)
        If IsTinyFSK Then
            TinyFSK.Write(ChrW(c And &HFF).ToString.ToUpper)
        ElseIf IsWinKey Then
            WinKeySend(ChrW(c And &HFF))
        Else
            mm.SendChar(c)
        End If
    End Sub
#End Region

#Region "Macros"
    ''' <summary>
    ''' Sends macro slot index: its fields in angle brackets are filled from the QSO fields and the
    ''' station's settings, &lt;TX&gt; and &lt;RX&gt; switch the transmitter, and the rest goes to
    ''' txBuffer and out. An Auto CQ macro (autoCQ) is skipped while a transmission is running.
    ''' </summary>
    Private Sub CompileMacro(ByVal index As Integer, ByVal autoCQ As Boolean)
        If index < 0 OrElse index > 99 Then Exit Sub
        If autoCQ AndAlso TXState Then Exit Sub
        Dim text As String = ExpandMacro(ClsGlobal.mySettings.MacroDef(1, index))
        Dim parts() As String = Regex.Split(text, "(<TX>|<RX>)", RegexOptions.IgnoreCase)
        For Each part As String In parts
            Select Case part.ToUpper
                Case "<TX>"
                    If Not TXState Then TXRX(False)
                Case "<RX>"
                    If TXState Then TXRX(False)
                Case Else
                    txBuffer.AppendText(part)
                    If TXState Then SendTXBuffer()
            End Select
        Next
    End Sub

    Private Function ExpandMacro(ByVal text As String) As String
        If text Is Nothing Then Return ""
        Dim s As Config = ClsGlobal.mySettings
        Dim fields As New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase) From {
            {"CALL", edCall.Text}, {"NAME", edName.Text}, {"RST", edRSTS.Text}, {"RSTR", edRSTR.Text},
            {"GRID", edGrid.Text}, {"STATE", cboState.Text}, {"COUNTY", cboCounty.Text},
            {"TENTEN", edTenTen.Text}, {"VP", edVP.Text}, {"EPC", edEPC.Text}, {"070", ed070.Text},
            {"MYCALL", s.Callsign}, {"MYNAME", s.FirstName}, {"MYQTH", s.QTH}, {"MYGRID", s.Grid},
            {"MYSTATE", s.County}, {"MYTENTEN", s.TenTen}, {"MYVP", s.VP}, {"MYEPC", s.EPC},
            {"MY070", s.P070}, {"CWID", s.CWID},
            {"SERIAL", If(CurrentSerialNumber <> "", CurrentSerialNumber, String.Format("{0:000}", s.SerialNumber))},
            {"DATE", DateTime.UtcNow.ToString("yyyy-MM-dd")}, {"TIME", DateTime.UtcNow.ToString("HH:mm")},
            {"BAND", cboBand.Text}, {"MODE", CStr(cboMode.SelectedItem)}}
        Return Regex.Replace(text, "<([A-Z0-9]+)>",
            Function(m) If(fields.ContainsKey(m.Groups(1).Value), fields(m.Groups(1).Value), m.Value),
            RegexOptions.IgnoreCase)
    End Function
#End Region

#Region "QSO fields and log"
    Private Sub BtnClear_Click(sender As Object, e As EventArgs) Handles btnClear.Click
        edCall.Text = ""
        edName.Text = ""
        edRSTS.Text = ""
        edRSTR.Text = ""
        cboState.SelectedIndex = -1
        cboCounty.SelectedIndex = -1
        edGrid.Text = ""
        edTenTen.Text = ""
        edVP.Text = ""
        edEPC.Text = ""
        ed070.Text = ""
        edDMC.Text = ""
        ed30MDG.Text = ""
        edComments.Text = ""
        lblGeo.Text = ""
        ClsGlobal.CurrentCallsign = ""
        If ClsGlobal.mySettings.AutoFillRST Then
            edRSTS.Text = "599"
            edRSTR.Text = "599"
        End If
    End Sub

    ''' <summary>
    ''' "bpsk" at 31.25 gives PSK31, "mfsk-U" at 15.625 MFSK16, any RTTY RTTY; other modes keep
    ''' their name in capitals. The log and the award queries (mode like 'psk%') read this.
    ''' </summary>
    Public Function FormatMode(ByVal mode As Object, ByVal speed As Object) As String
        Dim m As String = CStr(mode)
        If m Is Nothing Then Return ""
        Dim rate As Double
        Dim hasRate As Boolean = Double.TryParse(CStr(speed), NumberStyles.Float, CultureInfo.InvariantCulture, rate)
        Dim baud As String = If(hasRate, Math.Round(rate, MidpointRounding.AwayFromZero).ToString, "")
        Select Case m.Split("-"c)(0).ToUpper
            Case "BPSK"
                Return "PSK" & baud
            Case "QPSK"
                Return "QPSK" & baud
            Case "MFSK"
                Return "MFSK" & baud
            Case "RTTY", "FSK", "TINYFSK"
                Return "RTTY"
            Case "WINKEY"
                Return If(CWMode, "CW", "RTTY")
            Case Else
                Return m.ToUpper
        End Select
    End Function

    ''' <summary>
    ''' Lists the earlier QSOs with a call in the Previously Worked window.
    ''' </summary>
    Public Sub GetPreviousWork(ByVal callsign As String)
        Dim dt As New DataTable(ClsGlobal.mySettings.Logname)
        Try
            Using conn As New SQLiteConnection("Data Source=" & ClsGlobal.mySettings.DataBaseName)
                conn.Open()
                Using cmd As New SQLiteCommand("select date_time, Callsign, Name, Band, Mode, RSTSNT, RSTRCV, Country, State, Comments from [" & ClsGlobal.mySettings.Logname & "] where Callsign=@call order by date_time desc", conn)
                    cmd.Parameters.AddWithValue("@call", callsign)
                    Using rd As SQLiteDataReader = cmd.ExecuteReader()
                        dt.Load(rd)
                    End Using
                End Using
            End Using
        Catch ex As SQLiteException
            ' A log without the table shows an empty list.
        End Try
        Pwork.Text = "Previously worked: " & callsign & " (" & dt.Rows.Count.ToString & ")"
        Pwork.dgv.DataSource = dt
    End Sub

    Private Sub Logme()
        Dim r As DataAccess.TLogRec = FetchLogValues()
        If UseSerialNumber Then
            r.ExchangeSent = String.Format("{0:000}", ClsGlobal.mySettings.SerialNumber)
            ClsGlobal.mySettings.SerialNumber += 1
        End If
        ClsGlobal.myData.AddRecord(r, ClsGlobal.mySettings.Logname, ClsGlobal.mySettings.DataBaseName)
        If ClsGlobal.mySettings.AutoClearLogFields Then BtnClear_Click(Me, Nothing)
        edCall.Focus()
    End Sub

    ''' <summary>
    ''' Lets the user pick the log table of the current database.
    ''' </summary>
    Private Sub OpenTable()
        ClsGlobal.TableList = ClsGlobal.myData.GetTables
        Dim frm As New frmTableList
        frm.ListBox1.Items.AddRange(ClsGlobal.TableList.ToArray)
        If frm.ShowDialog(Me) = DialogResult.OK AndAlso frm.tablename <> "" Then
            ClsGlobal.mySettings.Logname = frm.tablename
            Text = "PSKExpressSE - Database: " & ClsGlobal.mySettings.DataBaseName & " - Log: " & ClsGlobal.mySettings.Logname
            CheckColumns()
        End If
    End Sub

    ''' <summary>
    ''' Logs made by older versions lack the later columns; they are added empty.
    ''' </summary>
    Private Sub CheckColumns()
        Dim db As String = ClsGlobal.mySettings.DataBaseName
        Dim log As String = ClsGlobal.mySettings.Logname
        If Not ClsGlobal.myData.CheckForColumn("Callsign", log, db) Then Exit Sub
        For Each col As String In {"DMG30", "DMC", "Exchange_Sent", "Exchange_Rcvd"}
            If Not ClsGlobal.myData.CheckForColumn(col, log, db) Then
                ClsGlobal.myData.ExecuteNonQuery("ALTER TABLE [" & log & "] ADD COLUMN [" & col & "] TEXT", db)
            End If
        Next
    End Sub
#End Region

#Region "Display"
    ''' <summary>
    ''' Applies the colour settings here and in the other open windows that take them.
    ''' </summary>
    Private Sub ChangeColors()
        BackColor = ClsGlobal.mySettings.FormBackground
        pnlMain.BackColor = ClsGlobal.mySettings.FormBackground
        TableLayoutMain.BackColor = ClsGlobal.mySettings.FormBackground
        For Each frm As Form In Application.OpenForms
            If TypeOf frm Is FloatLog Then DirectCast(frm, FloatLog).ChangeColors()
            If TypeOf frm Is DXCluster Then DirectCast(frm, DXCluster).ChangeColors()
            If TypeOf frm Is ExceptionHandler Then DirectCast(frm, ExceptionHandler).ChangeColors()
        Next
    End Sub

    ''' <summary>
    ''' The word under the point (x, y) of rtb and the two words after it; missing words are "".
    ''' </summary>
    Private Function GetWordUnderMouse(ByVal rtb As RichTextBox, ByVal x As Integer, ByVal y As Integer) As String()
        Dim words() As String = {"", "", ""}
        Dim text As String = rtb.Text
        If text.Length = 0 Then Return words
        Dim pos As Integer = Math.Min(rtb.GetCharIndexFromPosition(New Point(x, y)), text.Length - 1)
        Do While pos > 0 AndAlso Not Char.IsWhiteSpace(text(pos - 1))
            pos -= 1
        Loop
        Dim rest() As String = text.Substring(pos).Split(New Char() {" "c, ControlChars.Cr, ControlChars.Lf, ControlChars.Tab}, StringSplitOptions.RemoveEmptyEntries)
        For i As Integer = 0 To Math.Min(2, rest.Length - 1)
            words(i) = rest(i)
        Next
        Return words
    End Function

    ''' <summary>
    ''' Fetches the solar data (flux, A and K index, sunspots) from mySettings.SolarURL and shows
    ''' it. Runs on its own thread.
    ''' </summary>
    Private Sub LoadSolarData()
        Dim xml As String = ClsGlobal.GetWebFile(ClsGlobal.mySettings.SolarURL)
        If xml = "" Then Exit Sub
        Dim doc As New Xml.XmlDocument
        Try
            doc.LoadXml(xml)
        Catch ex As Xml.XmlException
            Exit Sub
        End Try
        Dim value = Function(name As String) As String
                        Dim n As Xml.XmlNode = doc.SelectSingleNode("//" & name)
                        Return If(n Is Nothing, "", n.InnerText.Trim)
                    End Function
        Dim flux As String = value("solarflux"), a As String = value("aindex"), k As String = value("kindex"), spots As String = value("sunspots")
        Invoke(Sub()
                   lblFlux.Text = "SFI: " & flux
                   lblAIndex.Text = "A: " & a
                   lblKIndex.Text = "K: " & k
                   lblSolar.Text = "SN: " & spots
               End Sub)
    End Sub
#End Region

#Region "Start"
    ''' <summary>
    ''' After AfterLoad: the mode, shift, sound card, waterfall and filter as they were saved, the
    ''' modem started, and the switches whose setters act on the devices and the menus.
    ''' </summary>
    Private Sub RestoreSettings()
        Dim s As Config = ClsGlobal.mySettings
        cboMode.SelectedIndex = If(s.DigitalMode >= 0 AndAlso s.DigitalMode < cboMode.Items.Count, s.DigitalMode, 0)
        cboShift.SelectedIndex = If(s.DigitalShift >= 0 AndAlso s.DigitalShift < cboShift.Items.Count, s.DigitalShift, 1)
        SetSoundCard()
        mm.bActive = True
        Select Case s.WaterFallWidth
            Case 500 : Tsbtn05k_Click(Me, EventArgs.Empty)
            Case 1000 : Tsbtn1K_Click(Me, EventArgs.Empty)
            Case 2000 : Tsbtn2K_Click(Me, EventArgs.Empty)
            Case Else : Tsbtn3K_Click(Me, EventArgs.Empty)
        End Select
        If s.FilterSelection > 0 Then SetFilter(s.FilterSelection)
        HideGains = s.HideGainPanel
        ShowMarkCursor = s.ShowCursorMark
        EnableHints = s.MacroHints
        CenterInPassband = s.CenterInPassband
        mnuCulture.Checked = My.Settings.SetCulture
        InputGain.Value = CInt(InGain)
        OutPutGain.Value = CInt(OutGain)
        RadioEnable = s.RadioEnable
        FENVIDEXEnable = FENVIDEXLog.Enabled
        SolarTimer.Enabled = s.AutoSolar
        NetworkIsAvailable = My.Computer.Network.IsAvailable
    End Sub
#End Region

#Region "Rig"
    Private Sub UpdateFrequency(ByVal freq As Double)
        rigfreq = freq
        lblContestFreq.Text = (freq / 1000000).ToString("0.00000", CultureInfo.CreateSpecificCulture("en-US"))
        If fWaterFallRadioFreq Then
            mmw.dwFreqHz = rigfreq
            mmv.dwFreqHz = rigfreq
        End If
        Dim band As String = ClsGlobal.Freq2Band(freq / 1000000) & "M"
        If cboBand.Items.Contains(band) Then cboBand.SelectedItem = band
        RigAPIfreq = freq / 1000000
    End Sub

    Private Sub UpdateMode(ByVal mode As String)
        lblContestMode.Text = mode
        isLSB = (mode = "LSB" OrElse mode = "DATL" OrElse mode = "CWR")
    End Sub

    Private Sub UpdateRadioName(ByVal name As String)
        lblRigName.Text = name
    End Sub
#End Region

#Region "Auto CQ and DX spots"
    ''' <summary>
    ''' The alert chosen in Auto CQ setup: a wave file, a message, RTS/DTR on a COM port for a few
    ''' seconds (Timer1 drops them), or a beep.
    ''' </summary>
    Public Sub DoAutoCQ()
        Select Case ClsGlobal.mySettings.AutoCQAlert
            Case 1
                If IO.File.Exists(ClsGlobal.mySettings.AutoCQWaveFile) Then
                    Try
                        My.Computer.Audio.Play(ClsGlobal.mySettings.AutoCQWaveFile)
                    Catch ex As Exception
                        Beep()
                    End Try
                End If
            Case 2
                MessageBox.Show(Me, "Auto CQ", "Auto CQ", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Case 3
                If ClsGlobal.mySettings.AutoCQPort.ToUpper.StartsWith("COM") Then
                    Try
                        If MySerialPort Is Nothing Then MySerialPort = New IO.Ports.SerialPort(ClsGlobal.mySettings.AutoCQPort)
                        If Not MySerialPort.IsOpen Then MySerialPort.Open()
                        MySerialPort.RtsEnable = ClsGlobal.mySettings.AutoCQRTS
                        MySerialPort.DtrEnable = ClsGlobal.mySettings.AutoCQDTR
                        AutoCQPortTimer = 3
                        AutoCQPortEnable = True
                    Catch ex As Exception
                        MessageBox.Show(Me, ex.Message, "Auto CQ")
                    End Try
                End If
            Case 4
                Try
                    ClsGlobal.ABeep(800, 300)
                Catch ex As Exception
                    ' No Windows beep here.
                    Beep()
                End Try
        End Select
    End Sub

    ''' <summary>
    ''' Turns the logger's DX spots on or off, with the window that lists them.
    ''' </summary>
    Private Sub DoDXSpot(ByVal state As Boolean)
        MonitorDXSpotsToolStripMenuItem.Checked = state
        FENVIDEXLog.MonitorDXSpot = state
        If state Then
            If N3FJPDXSpots Is Nothing OrElse N3FJPDXSpots.IsDisposed Then N3FJPDXSpots = New frmN3FJPDX
            N3FJPDXSpots.Show()
        ElseIf N3FJPDXSpots IsNot Nothing AndAlso Not N3FJPDXSpots.IsDisposed Then
            N3FJPDXSpots.Close()
        End If
    End Sub
#End Region

End Class
