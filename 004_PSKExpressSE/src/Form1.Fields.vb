Imports System.Globalization

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

#Region "Buttons"
    Private Sub BtnTXRX_Click(sender As Object, e As EventArgs) Handles btnTXRX.Click
        TXRX(False)
    End Sub

    Private Sub BtnFilterMedium_Click(sender As Object, e As EventArgs) Handles btnFilterMedium.Click
        SetFilter(2)
    End Sub

    Private Sub BtnFilterNarrow_Click(sender As Object, e As EventArgs) Handles btnFilterNarrow.Click
        SetFilter(3)
    End Sub

    Private Sub BtnFilterThin_Click(sender As Object, e As EventArgs) Handles btnFilterThin.Click
        SetFilter(4)
    End Sub

    ''' <summary>
    ''' A left click sends the button's macro, a right click edits it. Bar 1 (buttons 0-9) shows
    ''' the bank at MacroIndex, bar 2 (buttons 10-19, Tags 0-9) the bank at MacroIndex_sub.
    ''' </summary>
    Private Sub BtnMacro_MouseUp(sender As Object, e As MouseEventArgs) Handles btnMacro0.MouseUp, btnMacro1.MouseUp, btnMacro2.MouseUp, btnMacro3.MouseUp, btnMacro4.MouseUp, btnMacro5.MouseUp, btnMacro6.MouseUp, btnMacro7.MouseUp, btnMacro8.MouseUp, btnMacro9.MouseUp,
            btnMacro10.MouseUp, btnMacro11.MouseUp, btnMacro12.MouseUp, btnMacro13.MouseUp, btnMacro14.MouseUp, btnMacro15.MouseUp, btnMacro16.MouseUp, btnMacro17.MouseUp, btnMacro18.MouseUp, btnMacro19.MouseUp
        ' Which bank applies comes from the button's position in MacroButtons, the slot within the
        ' bank from its Tag: a button at position 13 with Tag 3 while MacroIndex_sub is 40 uses
        ' slot 43.
        Dim btn As Button = DirectCast(sender, Button)
        Dim bank As Integer = If(Array.IndexOf(MacroButtons, btn) < 10, ClsGlobal.mySettings.MacroIndex, ClsGlobal.mySettings.MacroIndex_sub)
        Dim index As Integer = bank + CInt(btn.Tag)
        ' Any other mouse button does nothing.
        If e.Button = MouseButtons.Left Then
            CompileMacro(index, False)
        ElseIf e.Button = MouseButtons.Right Then
            Dim editor As New frmMacroEditor With {.MacroId = index}
            ' Only an OK from the editor refreshes the caption, read back from row 0 of MacroDef.
            If editor.ShowDialog(Me) = DialogResult.OK Then btn.Text = ClsGlobal.mySettings.MacroDef(0, index)
        End If
    End Sub

    Private Sub LblAutoCqTime_Click(sender As Object, e As EventArgs) Handles lblAutoCqTime.Click
        AutoCQEnable = Not AutoCQEnable
    End Sub

    Private Sub RbRig1_Click(sender As Object, e As EventArgs) Handles rbRig1.Click
        RigNum = 1
    End Sub

    Private Sub RbRig2_Click(sender As Object, e As EventArgs) Handles rbRig2.Click
        RigNum = 2
    End Sub

    ''' <summary>
    ''' Calling the handler directly also sends the state to the logger again.
    ''' </summary>
    Private Sub LblCounty_Click(sender As Object, e As EventArgs) Handles lblCounty.Click
        ' Reloads the county list of the chosen state.
        If cboState.SelectedIndex >= 0 Then CboState_SelectedIndexChanged(cboState, EventArgs.Empty)
    End Sub

    Private Sub InputGain_ValueChanged(sender As Object, e As EventArgs) Handles InputGain.ValueChanged
        InGain = InputGain.Value
    End Sub

    Private Sub OutPutGain_ValueChanged(sender As Object, e As EventArgs) Handles OutPutGain.ValueChanged
        OutGain = OutPutGain.Value
    End Sub
#End Region

#Region "Band, mode and speed"
    Private Sub CboBand_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboBand.SelectedIndexChanged
        ' The band is stored as the list index, so reordering cboBand's items changes what a saved
        ' band means.
        If ClsGlobal.mySettings Is Nothing OrElse cboBand.SelectedIndex < 0 Then Exit Sub
        ClsGlobal.mySettings.Band = cboBand.SelectedIndex
        ' Ten-Ten and VP numbers belong to 10 metres only.
        edTenTen.Enabled = CStr(cboBand.SelectedItem) = "10M"
        edVP.Enabled = edTenTen.Enabled
        UpdateLoggerBandMode()
    End Sub

    ''' <summary>
    ''' The mode goes to the modem (TinyFSK and the WinKeyer key RTTY from the modem's rtty-L
    ''' setting); CW, TINYFSK and WINKEY switch the devices; the speed list follows the mode.
    ''' </summary>
    Private Sub CboMode_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboMode.SelectedIndexChanged
        ' As with the band, the mode is stored by list position, not by name.
        If ClsGlobal.mySettings Is Nothing OrElse cboMode.SelectedIndex < 0 Then Exit Sub
        Dim mode As String = CStr(cboMode.SelectedItem)
        ClsGlobal.mySettings.DigitalMode = cboMode.SelectedIndex
        CWMode = (mode = "CW")
        ' Each flag is written only when it differs, so going from one PSK mode to another leaves
        ' both untouched.
        If IsTinyFSK <> (mode = "TINYFSK") Then IsTinyFSK = (mode = "TINYFSK")
        If IsWinKey <> (mode = "WINKEY") Then IsWinKey = (mode = "WINKEY")
        Dim speeds() As String
        Dim saved As Integer
        ' The family is the text before the first hyphen, the whole name when there is none:
        ' "rtty-L" gives "rtty", "mfsk-16" falls to Case Else and gives macromode "MFSK".
        Select Case mode.Split("-"c)(0)
            Case "bpsk", "qpsk"
                macromode = "BPSK"
                speeds = {"31.25", "62.5", "125", "250"}
                saved = ClsGlobal.mySettings.DigitalSpeedPSK
            Case "rtty", "FSK", "TINYFSK", "WINKEY"
                macromode = "RTTY"
                speeds = {"45.45", "50", "75", "100"}
                saved = ClsGlobal.mySettings.DigitalSpeedRTTY
            Case "CW"
                macromode = "CW"
                speeds = {"15", "20", "25", "30", "35"}
                ' For CW the saved value is a speed, not an index, so its position is looked up:
                ' 25 gives index 2; a speed not listed, such as 22, gives -1, clamped to 0, and
                ' "15" is selected.
                saved = Math.Max(0, Array.IndexOf(speeds, ClsGlobal.mySettings.CWSpeed.ToString))
            Case Else
                macromode = mode.Split("-"c)(0).ToUpper
                speeds = {"7.8125", "15.625", "31.25", "62.5", "125", "250"}
                saved = ClsGlobal.mySettings.DigitalSpeedMFSK
        End Select
        ' Clear leaves SelectedIndex at -1, so setting it below always counts as a change:
        ' CboSpeed_SelectedIndexChanged runs and writes the chosen speed back into the settings
        ' and the modem, which replaces a CW speed of 22 with 15.
        cboSpeed.Items.Clear()
        cboSpeed.Items.AddRange(speeds)
        ' A stored index past the end of the new list falls back to the first speed.
        cboSpeed.SelectedIndex = If(saved >= 0 AndAlso saved < speeds.Length, saved, 0)
        If mode <> "CW" Then
            ' CW leaves the modem's mode as it is; any name missing from modelist goes to the
            ' modem as "rtty-L".
            mm.strMode(0) = If(Array.IndexOf(modelist, mode) >= 0, mode, "rtty-L")
        End If
        UpdateLoggerBandMode()
    End Sub

    Private Sub CboSpeed_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboSpeed.SelectedIndexChanged
        If ClsGlobal.mySettings Is Nothing OrElse cboSpeed.SelectedIndex < 0 Then Exit Sub
        ' The invariant culture reads "45.45" as 45.45 even where the comma is the decimal mark.
        Dim speed As Double = Double.Parse(CStr(cboSpeed.SelectedItem), CultureInfo.InvariantCulture)
        ' CW keeps the speed itself while the other families keep the list index, which is what
        ' CboMode_SelectedIndexChanged expects when it restores them.
        Select Case macromode
            Case "CW"
                ClsGlobal.mySettings.CWSpeed = CInt(speed)
                mm.wCWSpeed = CInt(speed)
            Case "BPSK"
                ClsGlobal.mySettings.DigitalSpeedPSK = cboSpeed.SelectedIndex
                mm.dblSpeed(0) = speed
            Case "RTTY"
                ClsGlobal.mySettings.DigitalSpeedRTTY = cboSpeed.SelectedIndex
                mm.dblSpeed(0) = speed
            Case Else
                ClsGlobal.mySettings.DigitalSpeedMFSK = cboSpeed.SelectedIndex
                mm.dblSpeed(0) = speed
        End Select
        UpdateLoggerBandMode()
    End Sub

    ''' <summary>
    ''' Tells the logger the band and mode when it follows this program's band and mode, once the
    ''' link is up: a send before that fails and takes the link down.
    ''' </summary>
    Private Sub UpdateLoggerBandMode()
        ' Nothing is sent without a logger, while mBandFromLogger is set, while the link is down,
        ' or when the logger's UpdateBandMode setting is off.
        If FENVIDEXLog Is Nothing OrElse mBandFromLogger OrElse Not FENVIDEXStatus OrElse Not FENVIDEXLog.UpdateBandMode Then Exit Sub
        If cboBand.SelectedItem Is Nothing Then Exit Sub
        ' The mode sent combines the mode and speed through FormatMode; the band text first passes
        ' through StripCharacters.
        FENVIDEXLog.UpdateBM(ClsGlobal.StripCharacters(CStr(cboBand.SelectedItem)), FormatMode(cboMode.SelectedItem, cboSpeed.SelectedItem))
    End Sub
#End Region

#Region "Country, state and county"
    ''' <summary>
    ''' States and counties are offered for the United States only.
    ''' </summary>
    Private Sub CboCountry_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboCountry.SelectedIndexChanged
        ' The match is on the exact item text "United States".
        Dim us As Boolean = CStr(cboCountry.SelectedItem) = "United States"
        cboState.Enabled = us
        cboCounty.Enabled = us
        If Not us Then
            ' Resetting the state raises CboState_SelectedIndexChanged, whose -1 check stops it
            ' from reloading counties or sending a state to the logger.
            cboState.SelectedIndex = -1
            cboCounty.Items.Clear()
            cboCounty.Text = ""
        End If
    End Sub

    Private Sub CboState_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboState.SelectedIndexChanged
        If cboState.SelectedIndex = -1 Then Exit Sub
        cboCounty.Items.Clear()
        cboCounty.Text = ""
        ' The county list is filled before the state goes to the logger.
        cboCounty.Items.AddRange(ClsGlobal.ReadCounty(CStr(cboState.SelectedItem)))
        SendToLogger(LogBridge.LogClient.EnuFields.State, CStr(cboState.SelectedItem))
    End Sub

    Private Sub CboCounty_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboCounty.SelectedIndexChanged
        ' Text, not SelectedItem, is sent, so a county typed into the box reaches the logger too.
        SendToLogger(LogBridge.LogClient.EnuFields.CountyR, cboCounty.Text)
    End Sub

    Private Sub CboMacroBanks_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboMacroBanks.SelectedIndexChanged
        SelectMacroBank(cboMacroBanks, pnlButtonBar1, 0)
    End Sub

    Private Sub CboMacroBanksSub_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboMacroBanksSub.SelectedIndexChanged
        SelectMacroBank(cboMacroBanksSub, pnlButtonBar2, 10)
    End Sub

    ''' <summary>
    ''' Shows bank n on one macro bar (its ten buttons start at firstButton); the entry
    ''' "Hide Macro Bar" hides the bar.
    ''' </summary>
    Private Sub SelectMacroBank(ByVal combo As ComboBox, ByVal bar As Panel, ByVal firstButton As Integer)
        ' Before MacroButtons is set up, a bank change is ignored.
        If combo.SelectedIndex < 0 OrElse MacroButtons Is Nothing Then Exit Sub
        If CStr(combo.SelectedItem) = "Hide Macro Bar" Then
            bar.Visible = False
            Exit Sub
        End If
        bar.Visible = True
        ' The bank follows the entry's position: index 3 shows slots 30 to 39, so bank entries
        ' must stay in bank order.
        Dim bank As Integer = combo.SelectedIndex * 10
        ' The two bars keep separate bank indexes, and both may show the same bank.
        If firstButton = 0 Then ClsGlobal.mySettings.MacroIndex = bank Else ClsGlobal.mySettings.MacroIndex_sub = bank
        For i As Integer = 0 To 9
            MacroButtons(firstButton + i).Text = ClsGlobal.mySettings.MacroDef(0, bank + i)
            ' The tooltip shows the macro's text, row 1 of MacroDef.
            ToolTip1.SetToolTip(MacroButtons(firstButton + i), ClsGlobal.mySettings.MacroDef(1, bank + i))
        Next
    End Sub
#End Region

#Region "QSO fields"
    ''' <summary>
    ''' With the logger linked, a field goes to it; fields the logger has no box for (VP, EPC, 070,
    ''' 30MDG, DMC) go to the Other field its settings assign.
    ''' </summary>
    Private Sub SendToLogger(ByVal field As LogBridge.LogClient.EnuFields, ByVal value As String)
        ' When the logger is not linked, the value is dropped without any message.
        If FENVIDEXLog IsNot Nothing AndAlso FENVIDEXStatus Then FENVIDEXLog.UpdateLogField(field, value)
    End Sub

    Private Sub SendOtherToLogger(ByVal award As String, ByVal value As String)
        If FENVIDEXLog Is Nothing OrElse Not FENVIDEXStatus Then Exit Sub
        ' An empty field name means the logger's settings assign no Other field to this award, so
        ' nothing is sent.
        Dim field As String = FENVIDEXLog.FetchOtherFields(award)
        If field <> "" Then FENVIDEXLog.UpdateOtherField(field, value)
    End Sub

    ''' <summary>
    ''' As it is typed, a field reaches the logger only when the logger's send mode is on; leaving
    ''' the field sends it otherwise.
    ''' </summary>
    Private ReadOnly Property LiveSend As Boolean
        Get
            ' Every TextChanged handler below checks this before it sends.
            Return FENVIDEXLog IsNot Nothing AndAlso FENVIDEXStatus AndAlso FENVIDEXLog.SendMode
        End Get
    End Property

    Private Sub EdCall_Leave(sender As Object, e As EventArgs) Handles edCall.Leave
        ' An empty call is skipped, so leaving a blank box neither clears the logger's call nor
        ' starts a look-up.
        If edCall.Text = "" Then Exit Sub
        ' The cleaned call, e.g. "k1abc " becoming "K1ABC", is what gets stored, looked up and
        ' sent.
        edCall.Text = edCall.Text.ToUpper.TrimEnd(" "c)
        ClsGlobal.CurrentCallsign = edCall.Text
        Dim country As ClsGlobal._country = ClsGlobal.Callsign2Country(edCall.Text)
        ' The country is chosen only when the list holds it; selecting it runs
        ' CboCountry_SelectedIndexChanged.
        If country.country <> "" AndAlso cboCountry.Items.Contains(country.country) Then cboCountry.SelectedItem = country.country
        If ClsGlobal.pworkIsHandleCreated Then GetPreviousWork(edCall.Text)
        SendToLogger(LogBridge.LogClient.EnuFields.Call, edCall.Text)
        ' The look-up answers later through OLookup_ThreadComplete.
        If ClsGlobal.mySettings.AutoFill Then DoLookup()
    End Sub

    Private Sub EdCall_TextChanged(sender As Object, e As EventArgs) Handles edCall.TextChanged
        ' While typing, the call goes out as typed; EdCall_Leave sends it upper-cased and trimmed.
        If LiveSend Then FENVIDEXLog.UpdateLogField(LogBridge.LogClient.EnuFields.Call, edCall.Text)
    End Sub

    Private Sub EdCall_DoubleClick(sender As Object, e As EventArgs) Handles edCall.DoubleClick
        ' A double click looks the call up whatever the auto-fill setting is.
        If edCall.Text <> "" Then DoLookup()
    End Sub

    Private Sub DoLookup()
        OLookup.Callsing = edCall.Text.ToUpper.Trim
        OLookup.LookupType = ClsGlobal.mySettings.LookUpType
        OLookup.Execute()
    End Sub

    Private Sub EdName_Leave(sender As Object, e As EventArgs) Handles edName.Leave
        SendToLogger(LogBridge.LogClient.EnuFields.NameR, edName.Text)
    End Sub

    Private Sub EdRSTR_Leave(sender As Object, e As EventArgs) Handles edRSTR.Leave
        SendToLogger(LogBridge.LogClient.EnuFields.RSTR, edRSTR.Text)
    End Sub

    Private Sub EdRSTS_Leave(sender As Object, e As EventArgs) Handles edRSTS.Leave
        SendToLogger(LogBridge.LogClient.EnuFields.RSTS, edRSTS.Text)
    End Sub

    Private Sub EdComments_Leave(sender As Object, e As EventArgs) Handles edComments.Leave
        SendToLogger(LogBridge.LogClient.EnuFields.Comments, edComments.Text)
    End Sub

    Private Sub EdTenTen_Leave(sender As Object, e As EventArgs) Handles edTenTen.Leave
        SendToLogger(LogBridge.LogClient.EnuFields.TenTen, edTenTen.Text)
    End Sub

    Private Sub EdVP_Leave(sender As Object, e As EventArgs) Handles edVP.Leave
        SendOtherToLogger("VP", edVP.Text)
    End Sub

    Private Sub EdEPC_Leave(sender As Object, e As EventArgs) Handles edEPC.Leave
        SendOtherToLogger("EPC", edEPC.Text)
    End Sub

    Private Sub Ed070_Leave(sender As Object, e As EventArgs) Handles ed070.Leave
        SendOtherToLogger("P070", ed070.Text)
    End Sub

    Private Sub Ed30MDG_Leave(sender As Object, e As EventArgs) Handles ed30MDG.Leave
        SendOtherToLogger("30MDG", ed30MDG.Text)
    End Sub

    Private Sub EdDMC_Leave(sender As Object, e As EventArgs) Handles edDMC.Leave
        SendOtherToLogger("DMC", edDMC.Text)
    End Sub

    Private Sub EdName_TextChanged(sender As Object, e As EventArgs) Handles edName.TextChanged
        If LiveSend Then EdName_Leave(sender, e)
    End Sub

    Private Sub EdRSTR_TextChanged(sender As Object, e As EventArgs) Handles edRSTR.TextChanged
        If LiveSend Then EdRSTR_Leave(sender, e)
    End Sub

    Private Sub EdRSTS_TextChanged(sender As Object, e As EventArgs) Handles edRSTS.TextChanged
        If LiveSend Then EdRSTS_Leave(sender, e)
    End Sub

    Private Sub EdGrid_TextChanged(sender As Object, e As EventArgs) Handles edGrid.TextChanged
        If LiveSend Then FENVIDEXLog.UpdateLogField(LogBridge.LogClient.EnuFields.Grid, edGrid.Text)
    End Sub

    Private Sub EdTenTen_TextChanged(sender As Object, e As EventArgs) Handles edTenTen.TextChanged
        If LiveSend Then EdTenTen_Leave(sender, e)
    End Sub

    Private Sub EdVP_TextChanged(sender As Object, e As EventArgs) Handles edVP.TextChanged
        If LiveSend Then EdVP_Leave(sender, e)
    End Sub

    Private Sub EdEPC_TextChanged(sender As Object, e As EventArgs) Handles edEPC.TextChanged
        If LiveSend Then EdEPC_Leave(sender, e)
    End Sub

    Private Sub Ed070_TextChanged(sender As Object, e As EventArgs) Handles ed070.TextChanged
        If LiveSend Then Ed070_Leave(sender, e)
    End Sub

    Private Sub Ed30MDG_TextChanged(sender As Object, e As EventArgs) Handles ed30MDG.TextChanged
        If LiveSend Then Ed30MDG_Leave(sender, e)
    End Sub

    Private Sub EdDMC_TextChanged(sender As Object, e As EventArgs) Handles edDMC.TextChanged
        If LiveSend Then EdDMC_Leave(sender, e)
    End Sub

    ''' <summary>
    ''' Fills the QSO fields from a look-up; a call the look-up did not find leaves them as they are.
    ''' </summary>
    Private Sub OLookup_ThreadComplete(ByVal res As tfccrec) Handles OLookup.ThreadComplete
        ' The look-up finishes on another thread, so the call is posted to the UI thread and
        ' re-entered there, where InvokeRequired is False.
        If InvokeRequired Then
            BeginInvoke(Sub() OLookup_ThreadComplete(res))
            Exit Sub
        End If
        ' An empty callsign is how the look-up reports that it found nothing.
        If res.callsign = "" Then
            LastLookupResults = "No record found for " & edCall.Text
            Exit Sub
        End If
        LastLookupResults = res.callsign & vbNewLine & res.entityname & vbNewLine & res.address & vbNewLine &
            res.city & " " & res.state & "  " & res.zipcode & vbNewLine & "Country: " & res.country & "   " & res.grid & vbNewLine &
            "Latitude: " & res.latitude & vbNewLine & "Longitude: " & res.longitude & vbNewLine &
            "TenTen: " & res.tenten & "    VP: " & res.vp & vbNewLine & "EPC: " & res.EPC & "   070: " & res.P070
        ' The name is always overwritten, even with an empty one; grid and comments change only
        ' when the result has them.
        edName.Text = res.firstname
        If res.grid <> "" Then
            edGrid.Text = res.grid
            ' Setting Text does not raise Leave, so the grid's Leave handler is run by hand; the
            ' other boxes reach the logger only through their TextChanged handlers while LiveSend
            ' holds.
            EdGrid_Leave(edGrid, EventArgs.Empty)
        End If
        ed070.Text = res.P070
        edEPC.Text = res.EPC
        ' Ten-Ten and VP are filled only on 10 metres, where CboBand_SelectedIndexChanged enables
        ' their boxes.
        If CStr(cboBand.SelectedItem) = "10M" Then
            edTenTen.Text = res.tenten
            edVP.Text = res.vp
        End If
        If res.comments <> "" Then edComments.Text = res.comments
        ' The order matters: a country other than the United States clears the state, and choosing
        ' a state reloads the county list, so country, state and county are set in that order.
        If cboCountry.Items.Contains(res.country) Then cboCountry.SelectedItem = res.country
        If res.state <> "" AndAlso cboState.Items.Contains(res.state) Then cboState.SelectedItem = res.state
        If res.county <> "" AndAlso cboCounty.Items.Contains(res.county) Then cboCounty.SelectedItem = res.county
    End Sub
#End Region

#Region "RX pane and its popups"
    ''' <summary>
    ''' A right click offers the word under the mouse (or the selection) to the Send-to popup;
    ''' with Ctrl held and the logger on, the line goes to the QTC popup instead, and while the
    ''' logger takes the logging, its own popup opens.
    ''' </summary>
    Private Sub RxBuffer_MouseUp(sender As Object, e As MouseEventArgs) Handles rxBuffer.MouseUp
        If e.Button <> MouseButtons.Right Then Exit Sub
        ' A selection takes precedence over the word under the mouse.
        Dim word As String = If(rxBuffer.SelectionLength > 0, rxBuffer.SelectedText.Trim, currWord(0))
        If isCTRLPressed AndAlso FENVIDEXEnable Then
            ' The index is checked against Lines, so a line number past the end of the array
            ' yields empty text.
            Dim line As Integer = rxBuffer.GetLineFromCharIndex(rxBuffer.GetCharIndexFromPosition(e.Location))
            mnuQTCText.Text = If(line < rxBuffer.Lines.Length, rxBuffer.Lines(line).Trim, "")
            mnuQTC.Show(rxBuffer, e.Location)
        ElseIf FENVIDEXEnable AndAlso FENVIDEXLog.SuspendLocalLogging Then
            FENVIDEXSelectedText.Text = word
            mnuFENVIDEX.Show(rxBuffer, e.Location)
        Else
            mnuSelectedText.Text = word
            mnuCTXPopupText.Show(rxBuffer, e.Location)
        End If
    End Sub

    Private Sub ContextMenuStrip1_Opening(sender As Object, e As ComponentModel.CancelEventArgs) Handles ContextMenuStrip1.Opening
        ' The tray menu (Restore/Exit) is not the RX pane's: RxBuffer_MouseUp opens its popups.
        If ContextMenuStrip1.SourceControl Is rxBuffer Then e.Cancel = True
    End Sub

    ''' <summary>
    ''' Puts text into a field of the main form or, with rbFloat chosen, of the floating log.
    ''' </summary>
    Private Sub SendTo(ByVal mainField As Control, ByVal floatField As Control, ByVal text As String)
        ' The main form is used when it is chosen or when the floating log has no matching field.
        Dim target As Control = If(rbMain.Checked OrElse floatField Is Nothing, mainField, floatField)
        ' A DropDownList combo cannot take arbitrary Text, so the text is chosen as an item and
        ' must match one.
        If TypeOf target Is ComboBox AndAlso DirectCast(target, ComboBox).DropDownStyle = ComboBoxStyle.DropDownList Then
            DirectCast(target, ComboBox).SelectedItem = text
        Else
            target.Text = text
        End If
    End Sub

    Private Sub SendToCallsignToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SendToCallsignToolStripMenuItem.Click
        SendTo(edCall, My.Forms.FloatLog.edcall, mnuSelectedText.Text.ToUpper)
        ' The Leave handler runs only for the main form; with the floating log chosen, nothing
        ' goes to the logger and no look-up starts from here.
        If rbMain.Checked Then EdCall_Leave(edCall, EventArgs.Empty)
    End Sub

    Private Sub SendToNameToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SendToNameToolStripMenuItem.Click
        SendTo(edName, My.Forms.FloatLog.edname, mnuSelectedText.Text)
        If rbMain.Checked Then EdName_Leave(edName, EventArgs.Empty)
    End Sub

    Private Sub SendToRSTToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SendToRSTToolStripMenuItem.Click
        SendTo(edRSTR, My.Forms.FloatLog.edrstrcv, mnuSelectedText.Text)
        If rbMain.Checked Then EdRSTR_Leave(edRSTR, EventArgs.Empty)
    End Sub

    Private Sub SendToStateToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SendToStateToolStripMenuItem.Click
        ' No Leave call is needed: selecting a state on the main form raises
        ' CboState_SelectedIndexChanged, which sends it.
        SendTo(cboState, My.Forms.FloatLog.cboState, mnuSelectedText.Text.ToUpper)
    End Sub

    Private Sub SendToGridToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SendToGridToolStripMenuItem.Click
        SendTo(edGrid, My.Forms.FloatLog.edgrid, mnuSelectedText.Text)
        If rbMain.Checked Then EdGrid_Leave(edGrid, EventArgs.Empty)
    End Sub

    Private Sub SendToTenTenToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SendToTenTenToolStripMenuItem.Click
        SendTo(edTenTen, My.Forms.FloatLog.edtenten, mnuSelectedText.Text)
        If rbMain.Checked Then EdTenTen_Leave(edTenTen, EventArgs.Empty)
    End Sub

    Private Sub SendToVPToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SendToVPToolStripMenuItem.Click
        SendTo(edVP, My.Forms.FloatLog.edbvp, mnuSelectedText.Text)
        If rbMain.Checked Then EdVP_Leave(edVP, EventArgs.Empty)
    End Sub

    Private Sub SendToEPCToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SendToEPCToolStripMenuItem.Click
        SendTo(edEPC, My.Forms.FloatLog.edepc, mnuSelectedText.Text)
        If rbMain.Checked Then EdEPC_Leave(edEPC, EventArgs.Empty)
    End Sub

    Private Sub SendTo070ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SendTo070ToolStripMenuItem.Click
        SendTo(ed070, My.Forms.FloatLog.ed070, mnuSelectedText.Text)
        If rbMain.Checked Then Ed070_Leave(ed070, EventArgs.Empty)
    End Sub

    ''' <summary>
    ''' Field Day class and section exist only in the logger.
    ''' </summary>
    Private Sub SendToFDClassToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SendToFDClassToolStripMenuItem.Click
        ' Like the other logger-only fields, it is sent only while the link is up.
        SendToLogger(LogBridge.LogClient.EnuFields.fdClass, mnuSelectedText.Text.ToUpper)
    End Sub

    Private Sub SendToFDSectToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SendToFDSectToolStripMenuItem.Click
        SendToLogger(LogBridge.LogClient.EnuFields.Section, mnuSelectedText.Text.ToUpper)
    End Sub

    Private Sub SendToCounty1_Click(sender As Object, e As EventArgs) Handles SendToCounty1.Click
        If rbMain.Checked Then
            ' The word under the mouse is used, not mnuSelectedText, so a selection plays no part
            ' here.
            cboCounty.SelectedItem = currWord(0)
        Else
            My.Forms.FloatLog.cboCounty.SelectedItem = currWord(0)
        End If
    End Sub

    Private Sub MnuSendToCounty_Click(sender As Object, e As EventArgs) Handles mnuSendToCounty1.Click, mnuSendToCounty2.Click, mnuSendToCounty3.Click
        ' The clicked item's own text is the county that is sent.
        SendToLogger(LogBridge.LogClient.EnuFields.CountyR, DirectCast(sender, ToolStripMenuItem).Text)
    End Sub
#End Region

End Class
