' Event handlers for the main form connect menu picks, received text, waterfall clicks and band
' buttons to an external logger client (FENVIDEXLog), a rig object (myrig) and the shared settings
' in mySettings. Frequencies travel in two forms: as MHz strings parsed and written with the en-US
' culture, and as Hz doubles, so every hand-off multiplies or divides by 1,000,000. When the
' logger is enabled and reports rig responses it is usually preferred for tuning; otherwise the
' rig is driven directly when RadioEnable is set. Logger and rig events are moved onto the form's
' thread with Me.Invoke before any control is touched. Configuration dialogs save settings only
' when closed with OK and then reapply the matching part of the setup.
Imports System.Data
Imports System.Globalization
Imports System.IO

Imports nucs.JsonSettings.VisualBasic
Imports PSKExpressSE.ClsGlobal

Partial Public Class Form1
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Copies the selected word into the CQ zone exchange. Without the logger the text goes into
    ''' edDMC unchecked; with it, a numeric value is padded to two digits (5 becomes "05"), sent to
    ''' the logger's exchange field, and shown locally only while local logging is not suspended.
    ''' </summary>
    Private Sub SendToCQZoneToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SendToCQZoneToolStripMenuItem.Click
        If FENVIDEXEnable = False Then
            edDMC.Text = mnuSelectedText.Text
            Exit Sub
        End If
        Dim strVal As String = mnuSelectedText.Text
        If IsNumeric(strVal) Then
            Dim cqZone As Integer = Integer.Parse(strVal)
            FENVIDEXLog.UpdateLogField(LogBridge.LogClient.EnuFields.ExchangeField, cqZone.ToString("D2"))
            If FENVIDEXLog.SuspendLocalLogging = False Then
                edDMC.Text = cqZone.ToString("D2")
            End If
        End If
    End Sub

    ''' <summary>
    ''' The selected index picks both the stored setting and the entry in rttyshift. The same shift
    ''' value is written for receive channel 0 and for transmit, and the label echoes the combo
    ''' text.
    ''' </summary>
    Private Sub CboShift_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboShift.SelectedIndexChanged
        mySettings.DigitalShift = cboShift.SelectedIndex
        mm.dblRxShift(0) = rttyshift(mySettings.DigitalShift)
        mm.dblTxShift = rttyshift(mySettings.DigitalShift)
        lblShift.Text = CStr(cboShift.SelectedItem)
    End Sub

    Private Sub FENVIDEXLog_BandModeFreq(ByVal band As String, ByVal Mode As String, ByVal contestMode As String, ByVal Freq As String) Handles FENVIDEXLog.BandModeFreq
        ' Me.Invoke runs the update on the thread that owns the form's controls and blocks until
        ' it has finished.
        Me.Invoke(Sub() UpdateBandModeFreq(band, Mode, contestMode, Freq))
    End Sub
    Private mBandFromLogger As Boolean
    ''' <summary>
    ''' Ignored unless the logger reports rig responses. Freq arrives in MHz and is parsed with the
    ''' en-US culture, so "14.070" gives 14,070,000 Hz whatever the user's decimal separator. When
    ''' no rig is enabled the rig bar is shown (unless hidden by setting) and its menu disabled,
    ''' because the logger is then the frequency source.
    ''' </summary>
    Private Sub UpdateBandModeFreq(ByVal band As String, ByVal Mode As String, ByVal contestMode As String, ByVal Freq As String)
        If Not FENVIDEXLog.IsRigResponse Then Exit Sub
        If Not RadioEnable AndAlso Not pnlRadio.Visible Then
            pnlRadio.Visible = Not mySettings.HideRigControlBar
            mnuRadioControl.Enabled = False
        End If
        rigfreq = Double.Parse(Freq, CultureInfo.CreateSpecificCulture("en-US")) * 1000000
        ' The waterfall displays receive the dial frequency only when fWaterFallRadioFreq is set.
        If fWaterFallRadioFreq Then
            mmw.dwFreqHz = rigfreq
            mmv.dwFreqHz = rigfreq
        End If
        ' The logger's band "20" must match the combo item "20M". The change is not sent back,
        ' which would put this program's mode over the logger's.
        mBandFromLogger = True
        cboBand.SelectedItem = band & "M"
        mBandFromLogger = False
        lblContestFreq.Text = Freq
        lblContestMode.Text = Mode

    End Sub
    ''' <summary>
    ''' Rejects non-numeric selections with a message before anything is sent. For the NAQPSPRINT
    ''' contest the number goes to the sent serial field, for every other contest to the sent
    ''' exchange field; nothing is sent while the logger is disabled.
    ''' </summary>
    Private Sub SendToSerailNumberToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SendToSerailNumberToolStripMenuItem.Click
        Dim strval As String = mnuSelectedText.Text
        If IsNumeric(strval) = False Then
            Dim msg As String = "Serial number must be a numerical value. Reselct or enter manually in the log"
            MessageBox.Show(Me, msg, "Serial Number Error", MessageBoxButtons.OK, MessageBoxIcon.Hand)
            Exit Sub
        End If
        If FENVIDEXEnable Then
            If FENVIDEXLog.CurrentProgram = LogBridge.LogClient.EnuContestName.NAQPSPRINT Then
                FENVIDEXLog.UpdateLogField(LogBridge.LogClient.EnuFields.SerialNumberSent, strval)

            Else
                FENVIDEXLog.UpdateLogField(LogBridge.LogClient.EnuFields.ExchangeSent, strval)
            End If
        End If
    End Sub

    ''' <summary>
    ''' The three section items send the single-letter codes I, C and S to the logger's section
    ''' field.
    ''' </summary>
    Private Sub IndividualToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles IndividualToolStripMenuItem.Click
        FENVIDEXLog.UpdateLogField(LogBridge.LogClient.EnuFields.Section, "I")
    End Sub

    Private Sub ClubToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ClubToolStripMenuItem.Click
        FENVIDEXLog.UpdateLogField(LogBridge.LogClient.EnuFields.Section, "C")
    End Sub

    Private Sub SchoolToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SchoolToolStripMenuItem.Click
        FENVIDEXLog.UpdateLogField(LogBridge.LogClient.EnuFields.Section, "S")
    End Sub

    Private Sub SendToAgeToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SendToAgeToolStripMenuItem.Click
        If FENVIDEXEnable Then
            FENVIDEXLog.UpdateLogField(LogBridge.LogClient.EnuFields.Age, mnuSelectedText.Text)
        End If
    End Sub

    Private Sub SendToCheckToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SendToCheckToolStripMenuItem.Click
        If FENVIDEXEnable Then
            FENVIDEXLog.UpdateLogField(LogBridge.LogClient.EnuFields.Check, mnuSelectedText.Text)
        End If
    End Sub

    ''' <summary>
    ''' A click on either waterfall retunes so the clicked tone lands on CenterFrequency. With
    ''' center 1500 Hz and a click at 1200 Hz the offset is 300; on USB the dial drops by 300 Hz
    ''' (14.070000 MHz becomes 14.069700 MHz), on LSB it rises, because audio pitch runs the
    ''' opposite way on the lower sideband.
    ''' </summary>
    Private Sub MMV_OnLMouseUp(ByVal sender As System.Object, ByVal e As AxMMVARILib._DXMMVViewEvents_OnLMouseUpEvent) Handles mmv.OnLMouseUp, mmw.OnLMouseUp
        ' MaxDB is reset on every click, even when centering is off.
        MaxDB = 0
        If mySettings.CenterInPassband Then
            Dim offset As Integer = mySettings.CenterFrequency - e.wFreq
            Dim newFreq As Double
            ' The rig path takes the current dial from the frequency label, not from the rig.
            If RadioEnable Then
                Dim freq As Double = Double.Parse(lblContestFreq.Text, CultureInfo.CreateSpecificCulture("en-US")) * 1000000
                If isLSB = True Then
                    newFreq = freq + offset
                Else
                    newFreq = freq - offset
                End If
                myrig.SetFreq(newFreq)
            ElseIf FENVIDEXEnable And FENVIDEXLog.IsRigResponse Then
                Dim freq As Double = Double.Parse(FENVIDEXLog.GetFrequency, CultureInfo.CreateSpecificCulture("en-US")) * 1000000
                If isLSB = True Then
                    newFreq = freq + offset
                Else
                    newFreq = freq - offset
                End If
                Dim mode = FENVIDEXLog.GetMode
                ' The logger expects MHz with five decimals, so 14,069,700 Hz is sent as
                ' "14.06970".
                Dim mynewfreq As String = (newFreq / 1000000).ToString("F5", CultureInfo.CreateSpecificCulture("en-US"))
                FENVIDEXLog.UpdateFrequency(mynewfreq)
            Else
                ' Neither the rig nor the logger moved: the carrier stays on the clicked tone.
                Exit Sub
            End If
            ' Reached only after the rig or the logger was told to move, so the receive carrier is
            ' set to the center and the rig's recorded frequency kept in step with the new dial.
            mm.wRxCarrier(0) = mySettings.CenterFrequency
            myrig.CurrentFreq = newFreq

        End If

    End Sub

    Private Sub TsCenterInPassband_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsCenterInPassband.Click, mnuCenterInPassband.Click
        CenterInPassband = Not CenterInPassband
    End Sub

    Private Sub ClearDisplayToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ClearDisplayToolStripMenuItem.Click, mnuDisplayClearRX.Click
        rxBuffer.Clear()
    End Sub


    ''' <summary>
    ''' Marshals the logger's next serial number onto the form thread.
    ''' </summary>
    Private Sub FENVIDEXLog_NextSeriallNumber(ByVal nextSerialNumber As Integer) Handles FENVIDEXLog.NextSeriallNumber
        Me.Invoke(Sub() UpdateNextSerailNumber(nextSerialNumber))
    End Sub
    ''' <summary>
    ''' The number is padded to three digits (7 becomes "007") both for the label and for
    ''' CurrentSerialNumber.
    ''' </summary>
    Private Sub UpdateNextSerailNumber(ByVal nextSerialNumber As Integer)
        lblSerialNumber.Text = "Next S/N: " & nextSerialNumber.ToString("D3")
        CurrentSerialNumber = nextSerialNumber.ToString("D3")
    End Sub
    ''' <summary>
    ''' Settings are saved and the advanced sound options reapplied only when the dialog returns OK;
    ''' Cancel leaves everything unsaved.
    ''' </summary>
    Private Sub AdvancedToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AdvancedToolStripMenuItem.Click
        Dim frmA As New FrmAdvanced
        If frmA.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
            mySettings.Save()
            SetSoundAdvanced()

        End If
    End Sub

    ''' <summary>
    ''' After an OK close, RadioEnable is reloaded from the saved settings so rig control follows
    ''' the new setup at once.
    ''' </summary>
    Private Sub MnuRadioConfigure_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuRadioConfigure.Click
        Dim frm As New FrmRigSetup
        If frm.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
            mySettings.Save()
            RadioEnable = mySettings.RadioEnable
        End If
    End Sub


    ''' <summary>
    ''' On the logger's enter event a new serial number is requested only while SerialNumber is set;
    ''' UpdateNextSerailNumber shows what the logger reports through NextSeriallNumber.
    ''' </summary>
    Private Sub FENVIDEXLog_EnterEvent() Handles FENVIDEXLog.EnterEvent

        If SerialNumber = True Then
            FENVIDEXLog.GetNextSerialNumber()
        End If
    End Sub

    Private Sub LblContestFreq_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblContestFreq.MouseEnter
    End Sub

    Private Sub LblContestFreq_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblContestFreq.MouseLeave
    End Sub

    Private Sub TsEnableFENVIDEX_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsEnableFENVIDEX.Click
        FENVIDEXEnable = Not FENVIDEXEnable
    End Sub

    Private Sub Form1_MouseWheel(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)

    End Sub


    ''' <summary>
    ''' A spot frequency goes to the logger as the MHz string it arrived as when the logger answers
    ''' for the rig; otherwise, with a rig enabled, it is parsed as MHz and sent in Hz. With
    ''' neither, the spot is ignored.
    ''' </summary>
    Private Sub Cluster_OnFrequency(ByVal freq As String) Handles Cluster.OnFrequency
        If FENVIDEXEnable = True And FENVIDEXLog.IsRigResponse Then
            FENVIDEXLog.UpdateFrequency(freq)

        ElseIf RadioEnable Then
            myrig.SetFreq(Double.Parse(freq, CultureInfo.CreateSpecificCulture("en-US")) * 1000000)
        End If


    End Sub

    ''' <summary>
    ''' When the spot window closes, the menu check and the logger's spot monitoring are both
    ''' cleared so they match the closed window.
    ''' </summary>
    Private Sub N3FJPDXSpots_isClosing() Handles N3FJPDXSpots.IsClosing
        MonitorDXSpotsToolStripMenuItem.Checked = False
        FENVIDEXLog.MonitorDXSpot = False
    End Sub


    ''' <summary>
    ''' Rig events arrive on another thread from the form's, so each is passed through Me.Invoke to
    ''' its update routine.
    ''' </summary>
    Private Sub Rig_onFrequency(ByVal freq As Double) Handles myrig.OnFreq
        Me.Invoke(Sub() UpdateFrequency(freq))

    End Sub


    ''' <summary>
    ''' The menu item's Tag is its position within the bank and MacroIndex is added to it; Tag 3
    ''' with MacroIndex 20 compiles macro 23. Tag must hold an integer or CInt throws.
    ''' </summary>
    Private Sub Macro1ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Macro1ToolStripMenuItem.Click, Macro2ToolStripMenuItem.Click, Macro3ToolStripMenuItem.Click, Macro4ToolStripMenuItem.Click, Macro5ToolStripMenuItem.Click, Macro6ToolStripMenuItem.Click, Macro7ToolStripMenuItem.Click, Macor8ToolStripMenuItem.Click, Macro9ToolStripMenuItem.Click, Macro10ToolStripMenuItem.Click

        Dim index As Integer = CInt(DirectCast(sender, ToolStripMenuItem).Tag) + mySettings.MacroIndex
        Me.CompileMacro(index, False)
    End Sub

    ''' <summary>
    ''' The sound card is set up before the advanced sound options are applied, then settings are
    ''' saved; all three happen only on OK.
    ''' </summary>
    Private Sub SoundAndPTTToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SoundAndPTTToolStripMenuItem.Click
        Dim frm As New SoundConfig
        If frm.ShowDialog = DialogResult.OK Then
            SetSoundCard()
            SetSoundAdvanced()
            mySettings.Save()

        End If
    End Sub

    Private Sub LookupToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles LookupToolStripMenuItem1.Click
        Dim frm As New LookpConfig
        If frm.ShowDialog = DialogResult.OK Then
            mySettings.Save()
        End If
    End Sub

    Private Sub DXClusterToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles DXClusterToolStripMenuItem1.Click
        Dim frm As New ClusterConfig
        If frm.ShowDialog = DialogResult.OK Then
            mySettings.Save()
        End If
    End Sub

    Private Sub PersonalToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles PersonalToolStripMenuItem.Click
        Dim frm As New PersonalCocnfig
        If frm.ShowDialog = DialogResult.OK Then
            mySettings.Save()
        End If
    End Sub

    ''' <summary>
    ''' After an OK close, settings are saved and fonts reapplied.
    ''' </summary>
    Private Sub MiscAndOtherToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles MiscAndOtherToolStripMenuItem.Click
        Dim frm As New MiscConfig
        If frm.ShowDialog = DialogResult.OK Then
            mySettings.Save()
            SetFonts()

        End If
    End Sub

    Private Sub Rig_onMode(ByVal mode As String) Handles myrig.OnMode
        Me.Invoke(Sub() UpdateMode(mode))

    End Sub

    Private Sub Rig_RigName(ByVal naem As String) Handles myrig.onRigType
        Me.Invoke(Sub() UpdateRadioName(naem))
    End Sub

    Private Sub HideTXDisplayToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles HideTXDisplayToolStripMenuItem.Click
        ShowTXDisplay = Not ShowTXDisplay
    End Sub

    ''' <summary>
    ''' Band buttons share one handler; each button's Tag selects the band slot. macromode picks the
    ''' anchor table: "BPSK" uses PSK, "RTTY" uses RTTY, any other mode uses MFSK.
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button14.Click, Button13.Click, Button12.Click, Button11.Click, Button10.Click, Button9.Click, Button8.Click, Button7.Click, Button6.Click, Button5.Click, Button4.Click, Button3.Click, Button2.Click, Button1.Click
        Dim tag As Integer = CType(sender, Button).Tag
        Dim bandfreq As String
        Select Case macromode
            Case "BPSK"
                bandfreq = ClsGlobal.mySettings.GetAnchorFreq(Config.EnuFreq.PSK, tag)
            Case "RTTY"
                bandfreq = ClsGlobal.mySettings.GetAnchorFreq(Config.EnuFreq.RTTY, tag)
            Case Else
                bandfreq = ClsGlobal.mySettings.GetAnchorFreq(Config.EnuFreq.MFSK, tag)
        End Select

        Dim freq As Double = Double.Parse(bandfreq, CultureInfo.CreateSpecificCulture("en-US")) * 1000000
        ' Unlike the spot and waterfall handlers, the rig comes before the logger here. For the
        ' logger the Hz value is turned back into a five-decimal MHz string, so "7.07" becomes
        ' 7,070,000 Hz and then "7.07000".
        If RadioEnable Then
            myrig.SetFreq(freq)
        ElseIf FENVIDEXLog.Enabled And FENVIDEXLog.IsRigResponse Then
            Dim newfreq As String = (freq / 1000000).ToString("F5", CultureInfo.CreateSpecificCulture("en-US"))
            FENVIDEXLog.UpdateFrequency(newfreq)

        End If


    End Sub


    ''' <summary>
    ''' Sizes a combo box to its longest item: length in characters times font size in points, so 10
    ''' characters at 9 points gives 90 pixels. An empty list leaves the width unchanged.
    ''' </summary>
    Private Sub SetComboBoxWidth(ByVal cbox As ComboBox)
        Dim maxlen As Integer = 0
        For Each s As String In cbox.Items
            maxlen = Math.Max(maxlen, s.Length)
        Next
        If maxlen > 0 Then
            cbox.Width = maxlen * CInt(cbox.Font.SizeInPoints)
            cbox.SelectedValue = cbox.SelectedText
        End If
    End Sub

    ''' <summary>
    ''' Runs after every change and looks only at the last four characters, so each CQ is caught as
    ''' it arrives and earlier text is not scanned again. With 20 characters, start is 16 and only a
    ''' "CQ " beginning at 16 or later counts; IndexOf returns -1 when nothing is found, which also
    ''' fails the start test.
    ''' </summary>
    Private Sub RxBuffer_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles rxBuffer.TextChanged
        If mySettings.HighlightCQ = False Then Exit Sub
        If rxBuffer.TextLength = 0 Then Exit Sub
        Dim cqi As Integer = 0
        Dim length As Integer = 2
        If rxBuffer.Text.Length <= 3 Then Exit Sub
        start = rxBuffer.TextLength - 4
        cqi = rxBuffer.Text.ToUpper.IndexOf("CQ ", start)
        If cqi < start Then Exit Sub
        ' Only the two letters "CQ" are selected, and their colours are swapped with the box's own
        ' fore and back colours.
        rxBuffer.Select(cqi, length)
        rxBuffer.SelectionColor = rxBuffer.BackColor
        rxBuffer.SelectionBackColor = rxBuffer.ForeColor

    End Sub

    ''' <summary>
    ''' The menu check mark follows the setting after each toggle.
    ''' </summary>
    Private Sub HighlightCQToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles HighlightCQToolStripMenuItem.Click
        mySettings.HighlightCQ = Not mySettings.HighlightCQ
        HighlightCQToolStripMenuItem.Checked = mySettings.HighlightCQ
    End Sub

    Private Sub FENVIDEXLog_SendQTC(ByVal msg As String) Handles FENVIDEXLog.SendQTC
        Me.Invoke(Sub() UpdateSendQTC(msg))

    End Sub
    ''' <summary>
    ''' A line break is added to the logger's QTC text, and the callsign is put in front when the
    ''' text holds "QTC". The text is shown in the transmit box and every character is queued, with
    ''' 256 added to its code in CW mode.
    ''' </summary>
    Private Sub UpdateSendQTC(ByVal msg As String)
        Dim newmsg As String = msg + vbCrLf
        If msg.Contains("QTC") Then newmsg = mySettings.Callsign & " " & newmsg
        If TXState = False Then TXRX(False)
        txBuffer.Focus()
        txBuffer.AppendText(newmsg)
        For Each c As Char In newmsg
            Dim ic As Integer
            ic = Asc(c)
            If CWMode = True Then ic = ic + 256
            Queue_Char(ic)
        Next
        TXRX(False)
    End Sub
    Private Sub MnuSendQTC_Click(sender As Object, e As EventArgs) Handles mnuSendQTC.Click
        FENVIDEXLog.QTCText(mnuQTCText.Text)
    End Sub

    ''' <summary>
    ''' Each log menu item's Tag supplies the number passed with the QTC text; the Tag must convert
    ''' to an integer.
    ''' </summary>
    Private Sub LogQTG2ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles LogQTG1ToolStripMenuItem.Click, LogQTG2ToolStripMenuItem.Click, LogQTG3ToolStripMenuItem.Click, LogQTG4ToolStripMenuItem.Click, LogQTC10ToolStripMenuItem.Click, LogQTC9ToolStripMenuItem.Click, LogQTG8ToolStripMenuItem.Click, LogQTC7ToolStripMenuItem.Click, LogQTC6ToolStripMenuItem.Click, LogQTC5ToolStripMenuItem.Click
        Dim log As Integer = sender.tag
        FENVIDEXLog.QTCText(mnuQTCText.Text, log)
    End Sub

    Private Sub RxBuffer_KeyUp(ByVal sender As Object, ByVal e As KeyEventArgs) Handles rxBuffer.KeyUp
        isCTRLPressed = False
    End Sub

    ''' <summary>
    ''' isCTRLPressed is true only while Ctrl itself is the key down; any key release clears it.
    ''' </summary>
    Private Sub RxBuffer_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles rxBuffer.KeyDown
        isCTRLPressed = e.KeyCode = Keys.ControlKey
    End Sub

    ''' <summary>
    ''' A right click shows the Insert Text File item and stores the transmit box's name in the
    ''' popup's Tag, recording which box opened the shared menu.
    ''' </summary>
    Private Sub TxBuffer_MouseUp(ByVal sender As Object, ByVal e As MouseEventArgs) Handles txBuffer.MouseUp
        If e.Button = Windows.Forms.MouseButtons.Right Then
            InsertTextFileToolStripMenuItem.Visible = True
            mnuCTXTXBufferPopup.Tag = txBuffer.Name
        End If

    End Sub

    ''' <summary>
    ''' Colons are removed, and when the text does not start with "QTC" only what follows the last
    ''' "QTC" and one more character is kept. "AB QTC 3/10" gives "3/10"; Math.Min stops the
    ''' substring from running past a trailing "QTC".
    ''' </summary>
    Private Sub MnuQTGHeader_Click(sender As Object, e As EventArgs) Handles mnuQTGHeader.Click
        Dim tmptext As String = mnuQTCText.Text.Replace(":", "")
        If tmptext.StartsWith("QTC") = False Then
            Dim i As Integer = tmptext.LastIndexOf("QTC")
            If i >= 0 Then tmptext = tmptext.Substring(Math.Min(i + 4, tmptext.Length)).Trim
        End If

        FENVIDEXLog.QTCHeader(tmptext)
    End Sub

    Private Sub ShowMarkCursorToolStripMenuItem_Click(sender As Object, e As EventArgs)
        ShowMarkCursor = Not ShowMarkCursor
    End Sub

    Private Sub EnableMacroButtonHintsToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles EnableMacroButtonHintsToolStripMenuItem.Click
        EnableHints = Not EnableHints
    End Sub

    ''' <summary>
    ''' The word under the pointer is captured at mouse down; the county menus build their entries
    ''' from currWord.
    ''' </summary>
    Private Sub RxBuffer_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles rxBuffer.MouseDown
        currWord = GetWordUnderMouse(rxBuffer, e.X, e.Y)

    End Sub

    Private Sub TsBtnMKR_Click(sender As Object, e As EventArgs) Handles tsBtnMKR.Click
        ShowMarkCursor = Not ShowMarkCursor
    End Sub

    Private Sub MnuCTXTXBufferPopup_Opening(sender As Object, e As ComponentModel.CancelEventArgs) Handles mnuCTXTXBufferPopup.Opening
    End Sub

    Private Sub TsBtnFSKINV_Click(sender As Object, e As EventArgs) Handles tsBtnFSKINV.Click
        FSKInvert = Not FSKInvert
    End Sub
    ''' <summary>
    ''' Draws a red circle whose radius is half the panel height, then eight yellow lines from the
    ''' center, one for each (x, y) pair in vdata elements 0 to 15. A value of 1000 reaches the
    ''' circle, so with radius 50 a value of 500 ends 25 pixels out; y is subtracted because screen
    ''' y grows downward.
    ''' </summary>
    Private Sub VectorDisplay_Paint(sender As Object, e As PaintEventArgs) Handles VectorDisplay.Paint
        If appEnabled = False Then Exit Sub
        Dim width As Integer = VectorDisplay.Width \ 2
        Dim height As Integer = VectorDisplay.Height \ 2
        Dim radius As Integer = height
        e.Graphics.DrawEllipse(Pens.Red, width - radius, height - radius, radius * 2, radius * 2)

        For i As Integer = 0 To 15 Step 2
            Dim x1 As Single = width
            Dim y1 As Single = height
            Dim x2 As Single = width + ((radius * vdata(i)) / 1000)
            Dim y2 As Single = height - ((radius * vdata(i + 1)) / 1000)
            e.Graphics.DrawLine(Pens.Yellow, x1, y1, x2, y2)

        Next
    End Sub

    Private Sub ShowVectorDisplayToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles mnuShowVector.Click
        ShowVector = Not ShowVector
    End Sub

    ''' <summary>
    ''' Shows a description of the new mode in message slot 1 of the waterfall and starts a
    ''' five-second timer that clears it. Mode names without a case give an empty message; for MFSK
    ''' the speed comes from the speed combo.
    ''' </summary>
    Private Sub MM_OnMode(ByVal sender As Object, ByVal e As AxMMVARILib._DMMVARIEvents_OnModeEvent) Handles mm.OnMode
        Dim msg As String = ""
        Dim mfsk As String = CStr(cboSpeed.SelectedItem)
        Select Case e.strMode
            Case "bpsk"
                msg = "BPSK - Compatible with conventional VARICODE"
            Case "rtty-L"
                msg = "RTTY(LSB) BAUDOT"
            Case "rtty-U"
                msg = "RTTY(USB) BAUDOT"
            Case "mfsk-L"
                msg = "MFSK" & mfsk & "(LSB)"
            Case "mfsk-U"
                msg = "MFSK" & mfsk & "(USB)"
            Case "qpsk-L", "qpsk-U"
                msg = "QPSK - Compatible with converntional VARICODE"
            Case "GMSK"
                msg = "GMSK - For MCBS Languages"


        End Select
        mmw.strMsg(1) = msg
        StatusTimer.Interval = 5000
        StatusTimer.Enabled = True
    End Sub

    Private Sub StatusTimer_Tick(sender As Object, e As EventArgs) Handles StatusTimer.Tick
        mmw.strMsg(1) = ""
        StatusTimer.Enabled = False
    End Sub

    ''' <summary>
    ''' Error codes 1 to 4 map to text in error slot 4 of the waterfall; any other code writes an
    ''' empty message. The text stays until the clear menu item empties it.
    ''' </summary>
    Private Sub MM_OnError(ByVal sender As Object, ByVal e As AxMMVARILib._DMMVARIEvents_OnErrorEvent) Handles mm.OnError
        Dim msg As String = ""
        Select Case e.nErrorCode
            Case 1
                msg = "Lost RX Sound"
            Case 2
                msg = "Lost TX Sound"
            Case 3
                msg = "Failed to open the Sound Card"
            Case 4
                msg = "Failed to open the COM port"
        End Select
        mmw.strErrorMsg(4) = msg

    End Sub


    Private Sub ClearErrorMessageToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ClearErrorMessageToolStripMenuItem.Click
        mmw.strErrorMsg(4) = ""
    End Sub

    ''' <summary>
    ''' The culture flag is saved at once but only read at start-up, so the user is told to restart.
    ''' </summary>
    Private Sub MnuCulture_Click(sender As Object, e As EventArgs) Handles mnuCulture.Click
        My.Settings.SetCulture = Not My.Settings.SetCulture
        mnuCulture.Checked = My.Settings.SetCulture
        My.Settings.Save()
        Dim msg As String = "The program must be restarted for this parameter to take effect"
        MessageBox.Show(Me, msg)
    End Sub

    Private Sub ExportMacrosToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ExportMacrosToolStripMenuItem.Click
        ExportMacros()
    End Sub
    ''' <summary>
    ''' Writes a single text file with no line breaks: the bank names joined by commas and ended
    ''' with "*", then one record per macro 0 to 99 as "index:name:text*". The trailing "*" makes a
    ''' split of the file give 102 pieces with an empty last one, which MacroRecordsValid accepts.
    ''' </summary>
    Private Sub ExportMacros()
        Dim strSample As String = "This routine will export your currently  saved and in-use macros and maco bank names to an external text file.  "
        strSample = strSample + "This file can them be used to import your macros into this program, or CALNEBEXDigital Engine.  The file  can also be used to cut and paste "
        strSample = strSample + "macros into other programs." + vbCrLf + vbCrLf
        strSample = strSample + "The first line of the file will be a comma seperated list of the macro bank names.  The rest of the file will be formaated as:" + vbCrLf
        strSample = strSample + "Macro Number:Macro ID:MacroText* where the * character will signify the end of the macro." + vbCrLf + vbCrLf
        strSample = strSample + "This file will be save at: " + MacroExportFile
        Dim dr As DialogResult = MessageBox.Show(Me, strSample, "Macro Export", MessageBoxButtons.OKCancel)
        If dr = DialogResult.Cancel Then Exit Sub
        Dim strbuf As New Text.StringBuilder
        strbuf.Append(Join(mySettings.MacroBankNames, ",") & "*")
        Dim i As Integer
        For i = 0 To 99

            Dim strline As String = i.ToString & ":" & mySettings.MacroDef(0, i) & ":" & mySettings.MacroDef(1, i) & "*"
            strbuf.Append(strline)
        Next
        File.WriteAllText(MacroExportFile, strbuf.ToString)
        MessageBox.Show(Me, "Operation Compelted")

    End Sub
    Private Sub ImportMacrosToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ImportMacrosToolStripMenuItem.Click
        ImportMacros()
    End Sub
    ''' <summary>
    ''' Opens the edit dialog with the current mode and frequency. A changed, numeric frequency goes
    ''' to the logger when it answers for the rig; otherwise to the rig, rounded to whole Hz, with
    ''' the logger also told when it is enabled. A changed mode follows the same order, and nothing
    ''' is sent when neither target is available.
    ''' </summary>
    Private Sub LblContestMode_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblContestFreq.DoubleClick, lblContestMode.DoubleClick
        Dim frm As New RadioEdit
        frm.Mode = lblContestMode.Text
        frm.Frequency = lblContestFreq.Text
        Dim dr As DialogResult = frm.ShowDialog(Me)

        If dr = Windows.Forms.DialogResult.OK Then
            Dim k As String = frm.Frequency
            If k <> lblContestFreq.Text AndAlso IsNumeric(frm.Frequency) Then
                Dim newpskfreq As Double = Double.Parse(frm.Frequency, CultureInfo.CreateSpecificCulture("en-US")) * 1000000
                Dim n3fjpfreq As Double = newpskfreq / 1000000
                If FENVIDEXEnable And FENVIDEXLog.IsRigResponse Then
                    FENVIDEXLog.UpdateFrequency(n3fjpfreq.ToString("F5", CultureInfo.CreateSpecificCulture("en-US")))
                ElseIf RadioEnable Then
                    myrig.SetFreq(CInt(Math.Round(newpskfreq)))
                    If FENVIDEXEnable Then FENVIDEXLog.UpdateFrequency(n3fjpfreq.ToString("F5", CultureInfo.CreateSpecificCulture("en-US")))
                End If

            End If
            k = frm.Mode
            If k <> lblContestMode.Text Then
                If FENVIDEXEnable And FENVIDEXLog.IsRigResponse Then
                    FENVIDEXLog.ChangeMode(frm.Mode)
                ElseIf RadioEnable Then
                    myrig.SetModeStr(frm.Mode)
                End If
            End If
        End If

    End Sub

    ''' <summary>
    ''' Overwrites all bank names and macros from a file in the export layout, after a confirmation
    ''' and a file pick that start in the user data folder.
    ''' </summary>
    Private Sub ImportMacros()
        Dim strSample As String = "Ths action will import an exported macro file from this program or CALNEBEXDigital Engine and overwirte your currnet macros and macro bank names. Are you sure?"
        Dim dr As DialogResult = MessageBox.Show(Me, strSample, "Macro Import", MessageBoxButtons.OKCancel)
        If dr = Windows.Forms.DialogResult.Cancel Then Exit Sub
        Dim ofg As New OpenFileDialog
        ofg.InitialDirectory = UserDataFolder
        ofg.FileName = MacroExportFile
        dr = ofg.ShowDialog(Me)
        If dr = Windows.Forms.DialogResult.Cancel Then Exit Sub
        Dim buf As String = File.ReadAllText(ofg.FileName)
        ' records(0) holds the bank names and records(1) to records(100) the macros. A file that
        ' does not match this layout is rejected before anything is replaced.
        Dim records() As String = buf.Split("*"c)
        If Not MacroRecordsValid(records) Then
            MessageBox.Show(Me, "The macro file is not in the expected format. Nothing was imported.")
            Exit Sub
        End If
        mySettings.MacroBankNames = records(0).Split(","c)
        For i As Integer = 1 To 100

            ' Splitting into at most three parts keeps colons inside the macro text: "5:CQ:CQ de
            ' X: k" gives "5", "CQ" and "CQ de X: k". The slot comes from the record's own index,
            ' not its position, so if two records share an index the later one wins.
            Dim macrobuf() As String = records(i).Split(New Char() {":"c}, 3)
            Dim Macroindex As Integer = Integer.Parse(macrobuf(0))
            Dim macroname As String = macrobuf(1)
            Dim macrodef As String = macrobuf(2)
            mySettings.MacroDef(0, Macroindex) = macroname
            mySettings.MacroDef(1, Macroindex) = macrodef
        Next
        ' The bank combo is refilled with the imported names and the previous index is reselected.
        Dim selectedindex = Me.cboMacroBanks.SelectedIndex
        Me.cboMacroBanks.Items.Clear()

        Me.cboMacroBanks.Items.AddRange(mySettings.MacroBankNames)
        Me.cboMacroBanks.SelectedIndex = selectedindex
        MessageBox.Show(Me, "Import Completed")


    End Sub

    ''' <summary>
    ''' Accepts at least 101 pieces where every piece past 100 is blank, which allows the empty
    ''' piece after the final "*". Records 1 to 100 must each have three colon-separated parts and
    ''' an index from 0 to 99; duplicate indexes are not checked.
    ''' </summary>
    Private Shared Function MacroRecordsValid(ByVal records() As String) As Boolean
        If records.Length < 101 Then Return False
        For i As Integer = 101 To records.Length - 1
            If records(i).Trim.Length > 0 Then Return False
        Next
        For i As Integer = 1 To 100
            Dim parts() As String = records(i).Split(New Char() {":"c}, 3)
            Dim idx As Integer
            If parts.Length < 3 OrElse Not Integer.TryParse(parts(0), idx) OrElse idx < 0 OrElse idx > 99 Then Return False
        Next
        Return True
    End Function

    ''' <summary>
    ''' Offers the first one, two and three captured words as county choices; currWord must hold at
    ''' least three entries.
    ''' </summary>
    Private Sub SendToCountyToolStripMenuItem_DropDownOpening(sender As Object, e As EventArgs) Handles SendToCountyToolStripMenuItem.DropDownOpening
        SendToCounty1.Text = currWord(0)

        SendToCounty2.Text = currWord(0) & " " & currWord(1)
        SendToCounty3.Text = currWord(0) & " " & currWord(1) & " " & currWord(2)
    End Sub

    ''' <summary>
    ''' The chosen name goes to the county combo on the main form or on the floating log, depending
    ''' on rbMain.
    ''' </summary>
    Private Sub SendToCounty2_Click(sender As Object, e As EventArgs) Handles SendToCounty2.Click
        Dim v As String = currWord(0) & " " & currWord(1)
        If rbMain.Checked Then
            cboCounty.SelectedItem = v
        Else
            My.Forms.FloatLog.cboCounty.SelectedItem = v
        End If

    End Sub

    Private Sub MnuSendToCounty_DropDownOpening(sender As Object, e As EventArgs) Handles SendToCounty.DropDownOpening
        mnuSendToCounty1.Text = currWord(0)

        mnuSendToCounty2.Text = currWord(0) & " " & currWord(1)
        mnuSendToCounty3.Text = currWord(0) & " " & currWord(1) & " " & currWord(2)
    End Sub

    Private Sub SendToCounty3_Click(sender As Object, e As EventArgs) Handles SendToCounty3.Click
        Dim v As String = currWord(0) & " " & currWord(1) & " " & currWord(2)
        If rbMain.Checked Then
            cboCounty.SelectedItem = v
        Else
            My.Forms.FloatLog.cboCounty.SelectedItem = v
        End If
    End Sub

    ''' <summary>
    ''' Turns the 0 to 100 percent gain into the 0 to 32767 range, so 50 gives about 16383.
    ''' </summary>
    Private Sub TbDigiGain_Scroll(sender As Object, e As EventArgs) Handles DigitalGain.ValueChanged
        DigiGain = DigitalGain.Value
        mm.wModGain = DigiGain * 32767 / 100
    End Sub

    ''' <summary>
    ''' After the level control is clicked, the squelch level at index 0 is saved as the threshold
    ''' and copied to indexes 1 through 23, so all of them share one squelch setting.
    ''' </summary>
    Private Sub Mml_OnLMouseUp(ByVal sender As Object, ByVal e As AxMMVARILib._DXMMVLvlEvents_OnLMouseUpEvent) Handles mml.OnLMouseUp
        mySettings.SquelchThreshold = mm.wSQLevel(0)
        For i As Integer = 1 To 23
            mm.wSQLevel(i) = mySettings.SquelchThreshold
        Next

    End Sub

End Class
