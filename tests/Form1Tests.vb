Imports System.Windows.Forms
Imports PSKExpressSE
Imports Xunit

' Form1's jobs as the program joins them: its controls are clicked, typed into and left, and its
' menu items performed, on the window the program opens (My.Forms' Form1, which the sub-channel
' and award windows reach back to). The modem stand-in loops what is sent back into rxBuffer.
<Collection("WinForms")>
Public Class Form1Tests
    ''' <summary>
    ''' Each test gets Form1 through My.Forms, shown and with its pending messages handled by
    ''' DoEvents before the test body runs; Close in Finally runs even when an assertion fails, and
    ''' because closing a shown form disposes it, the next access through My.Forms creates a new
    ''' Form1.
    ''' </summary>
    Private Shared Sub WithForm(test As Action(Of Form1))
        ProgramSetup.Start()
        Dim f As Form1 = PSKExpressSE.My.MyProject.Forms.Form1
        f.Show()
        Application.DoEvents()
        Try
            test(f)
        Finally
            f.Close()
        End Try
    End Sub

    ''' <summary>
    ''' MacroDef row 1 holds the text a macro sends and row 0 its caption; with the values set here,
    ''' macro 0 expands &lt;CALL&gt; to W1AW, &lt;MYCALL&gt; to K1ABC, &lt;NAME&gt; to Joe and
    ''' &lt;RST&gt; to 579, giving "cq W1AW de K1ABC Joe 579".
    ''' </summary>
    <Fact>
    Public Sub MacroButtonsAndMenuSendTheExpandedMacroAndRightClickEditsIt()
        WithForm(Sub(f)
                     ClsGlobal.mySettings.Callsign = "K1ABC"
                     ClsGlobal.mySettings.MacroDef(1, 0) = "<TX>cq <CALL> de <MYCALL> <NAME> <RST><RX>"
                     ' The Macro11 menu item is expected to send the macro stored at index
                     ' MacroIndex_sub.
                     ClsGlobal.mySettings.MacroDef(1, ClsGlobal.mySettings.MacroIndex_sub) = "<TX>eleven<RX>"
                     f.edCall.Text = "W1AW"
                     f.edName.Text = "Joe"
                     f.edRSTS.Text = "579"
                     MouseClick(f.btnMacro0, MouseButtons.Left)
                     Assert.True(RunUntil(Function() f.rxBuffer.Text.Contains("cq W1AW de K1ABC Joe 579")))
                     ' <RX> returns to receive once the modem has sent it all.
                     Assert.True(RunUntil(Function() f.btnTXRX.Text = "RX"))
                     f.Macro11ToolStripMenuItem.PerformClick()
                     Assert.True(RunUntil(Function() f.rxBuffer.Text.Contains("eleven")))
                     ' A right click opens the macro for editing instead of sending it; the dialog
                     ' is answered with Cancel, and the texts it showed still hold the unexpanded
                     ' tags.
                     Dim seen = AnswerDialogs(Sub() MouseClick(f.btnMacro0, MouseButtons.Right), DialogResult.Cancel)
                     Assert.Contains(seen, Function(s) s.Contains("cq <CALL> de <MYCALL>"))
                 End Sub)
    End Sub

    ''' <summary>
    ''' Two clicks on TX/RX start and end a transmission of the buffer; then 2000 characters are
    ''' queued and Abort is pressed at once.
    ''' </summary>
    <Fact>
    Public Sub TXButtonSendsTheBufferAndAbortDropsTheRest()
        WithForm(Sub(f)
                     f.txBuffer.Text = "abc"
                     f.btnTXRX.PerformClick()
                     Assert.True(RunUntil(Function() f.rxBuffer.Text.Contains("abc")))
                     f.btnTXRX.PerformClick()
                     Assert.True(RunUntil(Function() f.btnTXRX.Text = "RX"))
                     f.txBuffer.AppendText(New String("x"c, 2000))
                     f.mnuOptionTX.PerformClick()
                     f.tsButtonAbort.PerformClick()
                     ' Abort is checked without waiting: it must return the button to RX
                     ' immediately.
                     Assert.Equal("RX", f.btnTXRX.Text)
                     RunUntil(Function() False, 1)
                     ' After a second, fewer than 1000 characters have reached rxBuffer, so most
                     ' of the 2000 were dropped rather than sent.
                     Assert.True(f.rxBuffer.Text.Length < 1000)
                 End Sub)
    End Sub

    <Fact>
    Public Sub AutoCQSendsItsMacroEachInterval()
        WithForm(Sub(f)
                     ' An interval of 1 and no alert make the auto CQ macro go out within the
                     ' test's wait; the second click on the same item turns it off and disables
                     ' AutoCqTimer.
                     ClsGlobal.mySettings.AutoCQInterval = 1
                     ClsGlobal.mySettings.AutoCQAlert = 0
                     ClsGlobal.mySettings.MacroDef(1, ClsGlobal.mySettings.AutoCQMacro) = "<TX>cq auto<RX>"
                     f.ActivateAutoCQToolStripMenuItem.PerformClick()
                     Assert.True(RunUntil(Function() f.rxBuffer.Text.Contains("cq auto")))
                     f.ActivateAutoCQToolStripMenuItem.PerformClick()
                     Assert.False(f.AutoCqTimer.Enabled)
                 End Sub)
    End Sub

    <Fact>
    Public Sub FormatModeNamesTheModeAsTheLogKeepsIt()
        WithForm(Sub(f)
                     ' FormatMode turns the modem's mode and speed into the log's name: bpsk at
                     ' 31.25 becomes PSK31, qpsk at 62.5 QPSK63 and mfsk at 15.625 MFSK16, with
                     ' the speed rounded and any -L or -U sideband suffix dropped, while RTTY and
                     ' CW are named without a speed.
                     Assert.Equal("PSK31", f.FormatMode("bpsk", "31.25"))
                     Assert.Equal("QPSK63", f.FormatMode("qpsk-L", "62.5"))
                     Assert.Equal("MFSK16", f.FormatMode("mfsk-U", "15.625"))
                     Assert.Equal("RTTY", f.FormatMode("rtty-L", "45.45"))
                     Assert.Equal("CW", f.FormatMode("CW", "20"))
                 End Sub)
    End Sub

    <Fact>
    Public Sub CallLeftFillsTheCountryAndBandAndModeReachTheModem()
        WithForm(Sub(f)
                     ' Moving focus from edCall to edName triggers the call box's leave handling,
                     ' which upper-cases the call, looks up its country and sets
                     ' ClsGlobal.CurrentCallsign.
                     f.edCall.Focus()
                     f.edCall.Text = "dl1abc"
                     f.edName.Focus()
                     Assert.Equal("DL1ABC", f.edCall.Text)
                     Assert.Equal("Germany", f.cboCountry.Text)
                     Assert.Equal("DL1ABC", ClsGlobal.CurrentCallsign)
                     ' Only the 10M band enables the Ten-Ten and VP boxes; choosing 20M disables
                     ' both again.
                     f.cboBand.SelectedItem = "10M"
                     Assert.True(f.edTenTen.Enabled AndAlso f.edVP.Enabled)
                     f.cboBand.SelectedItem = "20M"
                     Assert.False(f.edTenTen.Enabled OrElse f.edVP.Enabled)
                     ' A mode change reaches the modem at once and replaces the speed list with
                     ' that mode's rates, four for RTTY.
                     f.cboMode.SelectedItem = "rtty-L"
                     Assert.Equal("rtty-L", f.mm.strMode(0))
                     Assert.Equal({"45.45", "50", "75", "100"}, f.cboSpeed.Items.Cast(Of String))
                     f.cboSpeed.SelectedItem = "75"
                     ' The chosen speed is passed to the modem as a number.
                     Assert.Equal(75.0, f.mm.dblSpeed(0))
                     ' The mode message names the new mode's speed, not the one before it.
                     f.cboMode.SelectedItem = "mfsk-U"
                     Assert.Equal("MFSK" & CStr(f.cboSpeed.SelectedItem) & "(USB)", f.mmw.strMsg(1))
                     ' The gain slider's value is written to the settings as InGain.
                     f.InputGain.Value = 30
                     Assert.Equal(30.0, ClsGlobal.mySettings.InGain)
                     ' Choosing United States fills the state and county lists; Clear then empties
                     ' the call and both selections.
                     f.cboCountry.SelectedItem = "United States"
                     f.cboState.SelectedIndex = 1
                     f.cboCounty.SelectedIndex = 0
                     f.btnClear.PerformClick()
                     Assert.Equal("", f.edCall.Text)
                     Assert.Equal("", f.cboState.Text & f.cboCounty.Text)
                 End Sub)
    End Sub

    <Fact>
    Public Sub RightClickedWordGoesToTheChosenField()
        WithForm(Sub(f)
                     f.rxBuffer.Text = "w1aw op joe rst 579"
                     ' The index one past the start of "joe" lands inside the word, and two pixels
                     ' below the line's top keeps the click on that line.
                     Dim at = f.rxBuffer.GetPositionFromCharIndex(f.rxBuffer.Text.IndexOf("joe") + 1)
                     MouseClick(f.rxBuffer, MouseButtons.Right, at.X, at.Y + 2)
                     ' The right click opens the text popup, whose mnuSelectedText item holds the
                     ' clicked word.
                     Assert.True(f.mnuCTXPopupText.Visible)
                     Assert.Equal("joe", f.mnuSelectedText.Text)
                     f.SendToNameToolStripMenuItem.PerformClick()
                     Assert.Equal("joe", f.edName.Text)
                     ' The popup's word is set directly instead of right-clicking again; a call
                     ' sent to the callsign field is looked up, so w1aw gives United States.
                     f.mnuSelectedText.Text = "w1aw"
                     f.SendToCallsignToolStripMenuItem.PerformClick()
                     Assert.Equal("United States", f.cboCountry.Text)
                     f.mnuSelectedText.Text = "579"
                     ' 579 is not a grid locator, so no location is shown.
                     f.SendToGridToolStripMenuItem.PerformClick()
                     Assert.Equal("", f.lblGeo.Text)
                     ' With rbFloat checked the word goes to the floating log instead; rbMain is
                     ' checked again afterwards so later steps fill the main window.
                     f.rbFloat.Checked = True
                     f.SendToRSTToolStripMenuItem.PerformClick()
                     Assert.Equal("579", PSKExpressSE.My.MyProject.Forms.FloatLog.edrstrcv.Text)
                     f.rbMain.Checked = True
                     f.mnuCTXPopupText.Close()
                 End Sub)
    End Sub

    <Fact>
    Public Sub PreviousWorkAndAwardsReadTheLog()
        WithForm(Sub(f)
                     f.cboBand.SelectedItem = "20M"
                     f.cboMode.SelectedItem = "bpsk"
                     f.edCall.Text = "JA1XYZ"
                     f.cboCountry.SelectedItem = "Japan"
                     ' A QSO with JA1XYZ on 20M bpsk is logged; previous work then lists one row
                     ' for that call and none for a call never logged.
                     f.btnLog.PerformClick()
                     f.GetPreviousWork("JA1XYZ")
                     Dim pwork = PSKExpressSE.My.MyProject.Forms.Pwork
                     Assert.Equal(1, DirectCast(pwork.dgv.DataSource, DataTable).Rows.Count)
                     f.GetPreviousWork("JA9ZZZ")
                     Assert.Equal(0, DirectCast(pwork.dgv.DataSource, DataTable).Rows.Count)
                     f.cboCountry.SelectedItem = "Japan"
                     ' The DXCC item lists the worked table for the country shown, Japan, with the
                     ' logged call in the third column of the first row.
                     f.DXCCToolStripMenuItem1.PerformClick()
                     Dim worked = PSKExpressSE.My.MyProject.Forms.FrmWorked
                     ' FrmWorked fills its grid after Execute has returned: its window is not
                     ' painted until the rows are there.
                     Threading.SpinWait.SpinUntil(Function() worked.DataGridView1.Rows.Count >= 4, 3000)
                     Threading.Thread.Sleep(300)
                     Assert.True(RunUntil(Function() worked.DataGridView1.Rows.Count >= 4 AndAlso
                                              CStr(worked.DataGridView1.Rows(0).Cells(2).Value) = "JA1XYZ"))
                     Assert.Equal("Japan", worked.lblQTH.Text)
                     worked.Close()
                 End Sub)
    End Sub

    <Fact>
    Public Sub DatabaseItemsOpenTheirTables()
        WithForm(Sub(f)
                     ' Each of these six items must open a dbTable with rows; rows starts at -1,
                     ' so an item whose dialog never appears fails the check with the item's text
                     ' as the message.
                     For Each item In {f.BandsToolStripMenuItem, f.TenTenVPToolStripMenuItem, f.DMCToolStripMenuItem1,
                                       f.MDGToolStripMenuItem, f.EPCToolStripMenuItem, f.ToolStripMenuItem12}
                         Dim rows As Integer = -1
                         OnDialog(Of dbTable)(Sub() item.PerformClick(),
                                              Sub(t)
                                                  rows = t.ds.Tables(0).Rows.Count
                                                  t.Close()
                                              End Sub)
                         Assert.True(rows > 0, item.Text)
                     Next
                 End Sub)
    End Sub

    <Fact>
    Public Sub BufferPopupsAndDisplayItemsActOnTheirPane()
        WithForm(Sub(f)
                     f.txBuffer.Text = "alpha beta"
                     f.SelectAllToolStripMenuItem.PerformClick()
                     ' Select all covers the ten characters of "alpha beta".
                     Assert.Equal(10, f.txBuffer.SelectionLength)
                     f.mnuTXBufferCut.PerformClick()
                     Assert.Equal("", f.txBuffer.Text)
                     f.mnuTXbufferPaste.PerformClick()
                     ' Two pastes of the cut text give "alpha betaalpha beta".
                     f.mnuTXbufferPaste.PerformClick()
                     ' Mono's paste ends the text with a new line.
                     Assert.Equal("alpha betaalpha beta", f.txBuffer.Text.TrimEnd())
                     f.txBuffer.Select(0, 6)
                     ' Deleting the first six characters, "alpha ", leaves "betaalpha beta".
                     f.mnuTXBufferDelete.PerformClick()
                     Assert.Equal("betaalpha beta", f.txBuffer.Text.TrimEnd())
                     ' The RX pane's properties apply on OK only.
                     Dim before = f.rxBuffer.BackColor
                     ' Cancel from the properties dialog leaves the pane's colour unchanged; the
                     ' same change with OK sets both the pane and the saved RXColor.
                     OnDialog(Of DisplayProperties)(Sub() f.mnuRXDisplayProps.PerformClick(),
                                                    Sub(d)
                                                        d.TextBox1.BackColor = Drawing.Color.Yellow
                                                        d.DialogResult = DialogResult.Cancel
                                                    End Sub)
                     Assert.Equal(before, f.rxBuffer.BackColor)
                     OnDialog(Of DisplayProperties)(Sub() f.mnuRXDisplayProps.PerformClick(),
                                                    Sub(d)
                                                        d.TextBox1.BackColor = Drawing.Color.Yellow
                                                        d.DialogResult = DialogResult.OK
                                                    End Sub)
                     Assert.Equal(Drawing.Color.Yellow, f.rxBuffer.BackColor)
                     Assert.Equal(Drawing.Color.Yellow, ClsGlobal.mySettings.RXColor)
                     f.rxBuffer.Text = "rx"
                     ' Clear All empties both the receive pane and the send pane.
                     f.mnuDisplayClearAll.PerformClick()
                     Assert.Equal("", f.rxBuffer.Text & f.txBuffer.Text)
                 End Sub)
    End Sub

    <Fact>
    Public Sub WaterfallPopupAddsAndRemovesNotchesAndOpensSubChannels()
        WithForm(Sub(f)
                     Dim view = DirectCast(f.mmw.GetOcx(), Control)
                     ' A right click at mid width near the top of the waterfall opens its popup,
                     ' which is closed before its items are performed directly.
                     MouseClick(view, MouseButtons.Right, view.Width \ 2, 2)
                     Assert.True(f.mnuCTXPopWF.Visible)
                     f.mnuCTXPopWF.Close()
                     ' Add Notch places a notch at a frequency above zero, which the first notch
                     ' item shows as "<freq> Hz"; FindNotchFreq gives that notch's index, 0.
                     f.AddNotchToolStripMenuItem.PerformClick()
                     Dim freq As Short = CShort(f.mnuNotches1.Text.Split(" "c)(0))
                     Assert.True(freq > 0)
                     Assert.Equal(0S, f.mm.FindNotchFreq(freq))
                     ' A second Add Notch at the same point appears as the second item with the
                     ' same frequency.
                     f.AddNotchToolStripMenuItem.PerformClick()
                     Assert.Equal(freq & " Hz", f.mnuNotches2.Text)
                     ' Clicking a notch item removes that notch, which clears wNotches(0).
                     f.mnuNotches1.PerformClick()
                     Assert.Equal(0S, f.mm.wNotches(0))
                     ' Channel 3's item opens the sub-channel window at frmChannels(2) and enables
                     ' modem receive channel 3 on the notch's frequency; a second click disposes
                     ' the window and disables the channel.
                     f.mnuChannel3.PerformClick()
                     Assert.True(f.frmChannels(2).Visible AndAlso f.mm.bRxEnabled(3) <> 0)
                     Assert.Equal(CInt(freq), CInt(f.mm.wRxCarrier(3)))
                     f.mnuChannel3.PerformClick()
                     Assert.True(f.frmChannels(2).IsDisposed)
                     Assert.Equal(0S, f.mm.bRxEnabled(3))
                     ' The palette is saved in the data folder, one entry a line.
                     f.mnuOptionSaveWaterfallPlatele.PerformClick()
                     ' The saved palette file holds seven lines.
                     Assert.Equal(7, IO.File.ReadAllLines(ClsGlobal.UserDataFolder & "WaterPalette").Length)
                 End Sub)
    End Sub

    ' Clicks at 1800 Hz on the waterfall, once the program has drawn it for its modem.
    Private Shared Sub ClickWaterfallAt1800(f As Form1)
        Dim view = DirectCast(f.mmw.GetOcx(), Control)
        ' Moving the carrier to 1000 first means a change to about 1800 can only come from the
        ' click.
        f.mm.wRxCarrier(0) = 1000
        RunUntil(Function() False, 1)
        ' The x position is the view width times 1800 divided by the Hz span wWidthFreq, using
        ' integer division; for example, a 400-pixel view over 3000 Hz clicks at 240, and rounding
        ' down to a whole pixel can land a little under 1800, so callers accept 1790 to 1800.
        MouseClick(view, MouseButtons.Left, view.Width * 1800 \ f.mmw.wWidthFreq)
    End Sub

    <Fact>
    Public Sub WaterfallClickTunesTheCarrierAndMeterClickSetsTheSquelch()
        WithForm(Sub(f)
                     ClickWaterfallAt1800(f)
                     Assert.InRange(CInt(f.mm.wRxCarrier(0)), 1790, 1800)
                     ' A click at the top-left corner of the level meter sets the squelch
                     ' threshold above 2000 and sends the same value to the modem as wSQLevel(5).
                     MouseClick(DirectCast(f.mml.GetOcx(), Control), MouseButtons.Left, 2, 2)
                     Assert.True(ClsGlobal.mySettings.SquelchThreshold > 2000)
                     Assert.Equal(ClsGlobal.mySettings.SquelchThreshold, CInt(f.mm.wSQLevel(5)))
                 End Sub)
    End Sub

    <Fact>
    Public Sub CenterInPassbandWithNoRigLeavesTheFrequencyAndTheClickedTone()
        WithForm(Sub(f)
                     ' CenterInPassband is turned off again in Finally so the rest of the test
                     ' body does not leave it on.
                     f.CenterInPassband = True
                     Try
                         Dim before = f.lblContestFreq.Text
                         ClickWaterfallAt1800(f)
                         ' The frequency label gets up to a second to change and must not, since
                         ' no rig is enabled.
                         RunUntil(Function() f.lblContestFreq.Text <> before, 1)
                         Assert.Equal(before, f.lblContestFreq.Text)
                         Assert.InRange(CInt(f.mm.wRxCarrier(0)), 1790, 1800)
                     Finally
                         f.CenterInPassband = False
                     End Try
                 End Sub)
    End Sub

    <Fact>
    Public Sub MacroBankShowsItsMacrosAndItsLastEntryHidesTheBar()
        WithForm(Sub(f)
                     ClsGlobal.mySettings.MacroDef(0, 20) = "Bank3 first"
                     ' The third bank starts at macro index 20, so its first button shows
                     ' MacroDef(0, 20) as its caption.
                     f.cboMacroBanks.SelectedIndex = 2
                     Assert.Equal(20, ClsGlobal.mySettings.MacroIndex)
                     Assert.Equal("Bank3 first", f.btnMacro0.Text)
                     ' The list's last entry hides the button bar; choosing the first bank shows
                     ' it again.
                     f.cboMacroBanks.SelectedIndex = f.cboMacroBanks.Items.Count - 1
                     Assert.False(f.pnlButtonBar1.Visible)
                     f.cboMacroBanks.SelectedIndex = 0
                     Assert.True(f.pnlButtonBar1.Visible)
                     ' Imported bank names take the place of the list's entries: the last bank shows its macros.
                     AnswerDialogs(Sub() f.ExportMacrosToolStripMenuItem.PerformClick())
                     ' The exported macros are imported again, with the file dialog answered with
                     ' ClsGlobal.MacroExportFile through the LogbookTests helpers; after that the
                     ' last entry is a bank whose first caption is MacroDef(0, 90).
                     LogbookTests.Answer(Sub() f.ImportMacrosToolStripMenuItem.PerformClick(), Sub(d) LogbookTests.FileOr(d, ClsGlobal.MacroExportFile))
                     f.cboMacroBanks.SelectedIndex = f.cboMacroBanks.Items.Count - 1
                     Assert.True(f.pnlButtonBar1.Visible)
                     Assert.Equal(ClsGlobal.mySettings.MacroDef(0, 90), f.btnMacro0.Text)
                 End Sub)
    End Sub

    <Fact>
    Public Sub FloatingLogTakesTheMainWindowsBandAndClearEmptiesStateAndCounty()
        WithForm(Sub(f)
                     ' Each band is set on the main window before the floating log opens, and the
                     ' log's band must match it.
                     For Each band In {"20M", "40M"}
                         f.cboBand.SelectedItem = band
                         f.FloatingLogToolStripMenuItem.PerformClick()
                         Dim fl = PSKExpressSE.My.MyProject.Forms.FloatLog
                         Assert.Equal(band, fl.cboBand.Text)
                         ' Each report box stands under its own caption, the sent one under RptSnt.
                         For Each box In {fl.edrstsnt, fl.edrstrcv}
                             ' The nearest label is the one with the smallest sum of horizontal
                             ' and vertical distance between its top-left corner and the box's.
                             Dim caption = fl.GroupBox5.Controls.OfType(Of Label).OrderBy(Function(l) Math.Abs(l.Left - box.Left) + Math.Abs(l.Top - box.Top)).First()
                             Assert.Equal(If(box Is fl.edrstsnt, "RptSnt", "RptRcv"), caption.Text)
                         Next
                         ' The US choice fills the state and county lists, which Clear empties
                         ' again.
                         fl.rbUS.PerformClick()
                         fl.cboState.SelectedIndex = 1
                         fl.cboCounty.SelectedIndex = 0
                         fl.btnClear.PerformClick()
                         Assert.Equal("", fl.cboState.Text & fl.cboCounty.Text)
                         fl.Close()
                     Next
                 End Sub)
    End Sub

    <Fact>
    Public Sub HelpItemsShowTheProgramAndItsSettings()
        WithForm(Sub(f)
                     ' The About and Version dialogs are answered and their texts collected: one
                     ' must name the program and its version, another MMVARI.
                     Dim seen = AnswerDialogs(Sub()
                                                  f.AboutToolStripMenuItem.PerformClick()
                                                  f.VersionInfoToolStripMenuItem.PerformClick()
                                              End Sub)
                     Assert.Contains(seen, Function(s) s.Contains("PSKExpressSE") AndAlso s.Contains("Version"))
                     Assert.Contains(seen, Function(s) s.Contains("MMVARI"))
                     ' A CWID value set just before the configuration view opens must appear in
                     ' its text, so the view shows the current settings.
                     ClsGlobal.mySettings.CWID = "shown in the file"
                     f.EditShowConfigurationToolStripMenuItem.PerformClick()
                     Dim look = Application.OpenForms.OfType(Of frmlook).Single()
                     Assert.Contains("shown in the file", look.TextBox1.Text)
                     look.Close()
                 End Sub)
    End Sub
End Class
