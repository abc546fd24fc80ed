Imports PSKReporterNET
Imports System.Globalization
Imports System.IO
Imports System.Threading

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ' The audio frequency last clicked with the right button on the waterfall or spectrum.
    Private wfClickFreq As Integer

#Region "Options"
    ''' <summary>
    ''' The flip goes through the AutoCQEnable property rather than the backing field mAutoCQEnable,
    ''' so any work its setter does runs on each click.
    ''' </summary>
    Private Sub ActivateAutoCQToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ActivateAutoCQToolStripMenuItem.Click
        AutoCQEnable = Not AutoCQEnable
    End Sub

    Private Sub Activate10QSOLoggerClientToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles Activate10QSOLoggerClientToolStripMenuItem.Click
        ' The property is written only when it differs from the item's Checked state, so
        ' TenxLoggerActive's setter never runs for a value it already holds.
        If TenxLoggerActive <> Activate10QSOLoggerClientToolStripMenuItem.Checked Then TenxLoggerActive = Activate10QSOLoggerClientToolStripMenuItem.Checked
    End Sub

    Private Sub HideGainsPanelToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles HideGainsPanelToolStripMenuItem.Click
        ' Like the other option toggles, this goes through the property so its setter acts on the
        ' panel, not just the flag.
        HideGains = Not HideGains
    End Sub

    Private Sub MnuRadioEnable_Click(sender As Object, e As EventArgs) Handles mnuRadioEnable.Click
        RadioEnable = Not RadioEnable
    End Sub

    Private Sub MnuOptionTX_Click(sender As Object, e As EventArgs) Handles mnuOptionTX.Click
        ' TXRX with abort False flips the current state: from receive it keys up and sends
        ' txBuffer; from transmit it lets the modem or keyer finish what it already holds before
        ' the PTT drops.
        TXRX(False)
    End Sub

    Private Sub MnuOptionAbort_Click(sender As Object, e As EventArgs) Handles mnuOptionAbort.Click, tsButtonAbort.Click
        ' The TXState check matters because TXRX decides by TXState alone: called while receiving,
        ' TXRX(True) would start a transmission instead of stopping one.
        If TXState Then TXRX(True)
    End Sub

    Private Sub MacroSub_Click(sender As Object, e As EventArgs) Handles Macro11ToolStripMenuItem.Click, Macro12ToolStripMenuItem.Click, Macro13ToolStripMenuItem.Click, Macro14ToolStripMenuItem.Click, Macro15ToolStripMenuItem.Click, Macro16ToolStripMenuItem.Click, Macro17ToolStripMenuItem.Click, Macro18ToolStripMenuItem.Click, Macro19ToolStripMenuItem.Click, Macro20ToolStripMenuItem.Click
        ' Macros 11 to 20 are the second bar's bank; these items carry no Tag, so the slot comes
        ' from the item's place in the list.
        Dim items() As ToolStripMenuItem = {Macro11ToolStripMenuItem, Macro12ToolStripMenuItem, Macro13ToolStripMenuItem, Macro14ToolStripMenuItem, Macro15ToolStripMenuItem, Macro16ToolStripMenuItem, Macro17ToolStripMenuItem, Macro18ToolStripMenuItem, Macro19ToolStripMenuItem, Macro20ToolStripMenuItem}
        ' Array.IndexOf gives 0 for Macro11 through 9 for Macro20, added to MacroIndex_sub; with
        ' MacroIndex_sub at 10, Macro13 would send slot 12. A sender outside the list gives -1,
        ' and CompileMacro drops any slot outside 0 to 99.
        CompileMacro(ClsGlobal.mySettings.MacroIndex_sub + Array.IndexOf(items, sender), False)
    End Sub
#End Region

#Region "Databases"
    Private Sub BandsToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles BandsToolStripMenuItem.Click
        ' Each lookup-table item hands FillDataTable an SQL query and a caption; the order by
        ' clause fixes the row order shown.
        FillDataTable("select * from bands order by pkey", "Bands")
    End Sub

    Private Sub ClusterToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ClusterToolStripMenuItem.Click
        ' There is no cluster table: the cluster's macros, one "label|command" a line (DXCluster edits them).
        Dim f As New frmlook
        ' The window is shown first and filled afterwards; the macros are joined with CRLF so each
        ' "label|command" pair sits on its own line.
        f.Show()
        f.Process(String.Join(vbCrLf, ClsGlobal.ClusterMacros))
    End Sub

    Private Sub TenTenVPToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles TenTenVPToolStripMenuItem.Click
        ' Same pattern as Bands: one table, sorted by its own key column.
        FillDataTable("select * from tenten order by ten", "TenTen")
    End Sub

    Private Sub DMCToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles DMCToolStripMenuItem1.Click
        ' The award tables DMC, DMG30, EPC and P070 are all sorted by their number column.
        FillDataTable("select * from DMC order by number", "DMC")
    End Sub

    Private Sub MDGToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles MDGToolStripMenuItem.Click
        FillDataTable("select * from DMG30 order by number", "DMG30")
    End Sub

    Private Sub EPCToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles EPCToolStripMenuItem.Click
        FillDataTable("select * from EPC order by number", "EPC")
    End Sub

    Private Sub ToolStripMenuItem12_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem12.Click
        FillDataTable("select * from P070 order by number", "P070")
    End Sub
#End Region

#Region "Display and buffers"
    ''' <summary>
    ''' As MnuTXDisplayProps_Click does for the TX buffer: font and colours of the RX pane, applied
    ''' and stored on OK.
    ''' </summary>
    Private Sub MnuRXDisplayProps_Click(sender As Object, e As EventArgs) Handles mnuRXDisplayProps.Click, DisplayPropertiesToolStripMenuItem1.Click
        ' The dialog's sample box starts with the RX pane's current font and colours, so it opens
        ' on what is already showing.
        DisplayProperties.TextBox1.Font = rxBuffer.Font
        DisplayProperties.TextBox1.ForeColor = rxBuffer.ForeColor
        DisplayProperties.TextBox1.BackColor = rxBuffer.BackColor
        DisplayProperties.Caption = "RX Buffer Display Properties"
        ' Only OK applies the choice; Cancel leaves both the pane and the stored settings
        ' unchanged.
        If DisplayProperties.ShowDialog = DialogResult.OK Then
            rxBuffer.Font = DisplayProperties.TextBox1.Font
            rxBuffer.BackColor = DisplayProperties.TextBox1.BackColor
            rxBuffer.ForeColor = DisplayProperties.TextBox1.ForeColor
            ' Copied into mySettings so the choice is kept with the other settings, not only on
            ' the live control.
            ClsGlobal.mySettings.RXFont = rxBuffer.Font
            ClsGlobal.mySettings.RXFontColor = rxBuffer.ForeColor
            ClsGlobal.mySettings.RXColor = rxBuffer.BackColor
        End If
    End Sub

    Private Sub MnuDisplayClearTX_Click(sender As Object, e As EventArgs) Handles mnuDisplayClearTX.Click
        ' Clearing the buffer and zeroing txSent go together, because txSent is an offset into
        ' txBuffer's text.
        txBuffer.Clear()
        ' With txSent left at, say, 40 after the clear, SendTXBuffer would clamp it to each new
        ' shorter length and skip what is typed next while transmitting.
        txSent = 0
    End Sub

    Private Sub MnuDisplayClearAll_Click(sender As Object, e As EventArgs) Handles mnuDisplayClearAll.Click
        rxBuffer.Clear()
        ' Reuses the TX clear so txSent is reset along with the text.
        MnuDisplayClearTX_Click(sender, e)
    End Sub

    ''' <summary>
    ''' Cut, Copy and Paste work on txBuffer's selection through the clipboard.
    ''' </summary>
    Private Sub MnuTXBufferCut_Click(sender As Object, e As EventArgs) Handles mnuTXBufferCut.Click
        txBuffer.Cut()
    End Sub

    Private Sub MnuTXBufferCopy_Click(sender As Object, e As EventArgs) Handles mnuTXBufferCopy.Click
        txBuffer.Copy()
    End Sub

    Private Sub MnuTXbufferPaste_Click(sender As Object, e As EventArgs) Handles mnuTXbufferPaste.Click
        txBuffer.Paste()
    End Sub

    Private Sub MnuTXBufferDelete_Click(sender As Object, e As EventArgs) Handles mnuTXBufferDelete.Click
        ' Setting SelectedText to "" removes the selection without touching the clipboard, unlike
        ' Cut.
        txBuffer.SelectedText = ""
    End Sub

    Private Sub SelectAllToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SelectAllToolStripMenuItem.Click
        txBuffer.SelectAll()
    End Sub

    Private Sub InsertTextFileToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles InsertTextFileToolStripMenuItem.Click
        ' The filter offers .txt first, with all files as the second choice.
        Dim dg As New OpenFileDialog With {.Filter = "Text files (*.txt)|*.txt|All files|*.*", .Title = "Insert a text file"}
        If dg.ShowDialog(Me) = DialogResult.OK Then
            ' Appended at the end, so the file's text lands after txSent and counts as unsent.
            txBuffer.AppendText(File.ReadAllText(dg.FileName))
            ' While transmitting the file goes out at once; otherwise it waits in txBuffer until
            ' TXRX sends the buffer on the next key-up.
            If TXState Then SendTXBuffer()
        End If
    End Sub

    Private Sub SendToClipboardToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SendToClipboardToolStripMenuItem.Click
        ' Clipboard.SetText throws on an empty string, so an empty selection copies nothing.
        If mnuSelectedText.Text <> "" Then Clipboard.SetText(mnuSelectedText.Text)
    End Sub

    Private Sub SendToClipboardToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles SendToClipboardToolStripMenuItem1.Click
        ' Same guard as the RX selection above, for the logger-side selection.
        If FENVIDEXSelectedText.Text <> "" Then Clipboard.SetText(FENVIDEXSelectedText.Text)
    End Sub
#End Region

#Region "Waterfall popup and sub-channels"
    Private Sub Mmw_OnRMouseUp(sender As Object, e As AxMMVARILib._DXMMVViewEvents_OnRMouseUpEvent) Handles mmw.OnRMouseUp, mmv.OnRMouseUp
        ' The popup's items run after this handler returns, so the clicked audio frequency is kept
        ' here for the notch and sub-channel handlers; both the waterfall and the spectrum view
        ' feed it.
        wfClickFreq = e.wFreq
        mnuCTXPopWF.Show(Control.MousePosition)
    End Sub

    ''' <summary>
    ''' A notch at the clicked frequency, listed in the first free notch item: one still "None" or
    ''' hidden by removing its notch (Visible is False for all while the menu is closed).
    ''' </summary>
    Private Sub AddNotchToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles AddNotchToolStripMenuItem.Click
        ' The seven notch items are tried in order; the first that is not Available or whose text
        ' does not begin with a number ("None" rather than "1500 Hz") takes the new notch. If all
        ' seven hold numbers, no notch is added.
        For Each item As ToolStripMenuItem In {mnuNotches1, mnuNotches2, mnuNotches3, mnuNotches4, mnuNothces5, mnuNotches6, mnuNotches7}
            If Not item.Available OrElse Not IsNumeric(item.Text.Split(" "c)(0)) Then
                ' The modem gets the notch before the item is relabelled, so the list shows only
                ' notches that were handed to the modem.
                mm.AddNotchFreq(wfClickFreq)
                item.Text = wfClickFreq.ToString & " Hz"
                item.Visible = True
                Exit Sub
            End If
        Next
    End Sub

    ''' <summary>
    ''' Sub-channel Tag (0-7) is modem channel Tag + 1: checked, its window opens on the clicked
    ''' frequency; unchecked, it closes.
    ''' </summary>
    Private Sub MnuChannel_Click(sender As Object, e As EventArgs) Handles mnuChannel1.Click, mnuChannel2.Click, mnuChannel3.Click, mnuChannel4.Click, mnuChannel5.Click, mnuChannel6.Click, mnuChannel7.Click, mnuChannel8.Click
        ' The handler serves all eight channel items; Tag tells them apart.
        Dim item As ToolStripMenuItem = DirectCast(sender, ToolStripMenuItem)
        Dim idx As Integer = CInt(item.Tag)
        If item.Checked Then
            ' Modem channel 0 is the main receiver (ReportSpot reads wRxCarrier(0)), so
            ' sub-channel Tag 0 drives modem channel 1; Tag 7 drives channel 8.
            mm.wRxCarrier(idx + 1) = wfClickFreq
            ' Only the first seven entries of cboMode are copied to the sub-channel; any other
            ' selection leaves the channel's mode as the modem has it.
            If cboMode.SelectedIndex >= 0 AndAlso cboMode.SelectedIndex < 7 Then mm.strMode(idx + 1) = CStr(cboMode.SelectedItem)
            mm.bRxEnabled(idx + 1) = True
            ' A fresh window is made on each check and stored by Tag, replacing any earlier
            ' reference in frmChannels.
            frmChannels(idx) = New FrmSubChannel With {.Channel = idx}
            frmChannels(idx).Show()
            frmChannelEnable(idx) = True
        ElseIf frmChannels(idx) IsNot Nothing Then
            ' Unchecking only closes the window held for that channel; nothing is created when
            ' none was opened.
            frmChannels(idx).Close()
        End If
    End Sub
#End Region

#Region "Awards"
    ''' <summary>
    ''' The worked/confirmed window for the station in the QSO fields on the current band: DXCC
    ''' awards by its country, WAS by its state, the others by both.
    ''' </summary>
    Private Sub ShowWorked(ByVal country As String, ByVal state As String)
        ' clsWKD bundles the band, the station's country and state, the log table, the database
        ' and the data-access object, so FrmWorked needs no other source for its queries.
        FrmWorked.Execute(New clsWKD With {
            .band = cboBand.Text,
            .country = country,
            .state = state,
            .table = ClsGlobal.mySettings.Logname,
            .database = ClsGlobal.mySettings.DataBaseName,
            .da = ClsGlobal.myData})
    End Sub

    Private Sub DXCCToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles DXCCToolStripMenuItem.Click, DXCCToolStripMenuItem1.Click
        ' DXCC goes by country alone, so the state is passed empty.
        ShowWorked(cboCountry.Text, "")
    End Sub

    Private Sub WASToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles WASToolStripMenuItem.Click, WASToolStripMenuItem1.Click
        ' WAS always counts United States, with the state from the QSO fields.
        ShowWorked("United States", cboState.Text)
    End Sub

    Private Sub OtherAwards_Click(sender As Object, e As EventArgs) Handles mnuEPCAward.Click, mnuDMGAwards.Click, mnuDMCAwards.Click, mnuP070Awards.Click, WorkedToolStripMenuItem.Click
        ' The state goes along only for a United States station; for others it is "" and the award
        ' goes by country alone.
        ShowWorked(cboCountry.Text, If(cboCountry.Text = "United States", cboState.Text, ""))
    End Sub
#End Region

#Region "Logger link"
    Private Sub MnuShowFields_Click(sender As Object, e As EventArgs) Handles mnuShowFields.Click
        ' Each field name is one line of the message; an empty list gives an empty message.
        MessageBox.Show(Me, String.Join(vbCrLf, FENVIDEXVisibleFields), "Logger fields")
    End Sub

    Private Sub FENVIDEXLog_VisibleFields(ByVal fields As List(Of String)) Handles FENVIDEXLog.VisibleFields
        ' The whole list is replaced, not merged.
        FENVIDEXVisibleFields = fields
        ' They can come after the link is up: the serial number shows if the logger's form has one.
        BeginInvoke(Sub() If FENVIDEXStatus Then SerialNumber = FENVIDEXLog.HasSerialNumber)
    End Sub

    Private Sub MnuPopulateFields_Click(sender As Object, e As EventArgs) Handles mnuPopulateFields.Click
        ' This only asks; the values come back later through the AllFields event handled below.
        FENVIDEXLog.FetchFields()
    End Sub

    ''' <summary>
    ''' The logger's entry fields (ALLFIELDS) fill the QSO fields that it holds values for.
    ''' </summary>
    Private Sub FENVIDEXLog_AllFields(ByVal fields As Hashtable) Handles FENVIDEXLog.AllFields
        ' The control updates are queued to the form's thread with BeginInvoke.
        BeginInvoke(Sub()
                        ' Each pair maps a logger entry-field key to the QSO control it fills.
                        Dim pairs = {New KeyValuePair(Of String, Control)("TXTENTRYCALL", edCall), New KeyValuePair(Of String, Control)("TXTENTRYNAMER", edName),
                                     New KeyValuePair(Of String, Control)("TXTENTRYRSTR", edRSTR), New KeyValuePair(Of String, Control)("TXTENTRYRSTS", edRSTS),
                                     New KeyValuePair(Of String, Control)("TXTENTRYGRID", edGrid), New KeyValuePair(Of String, Control)("TXTENTRYCOMMENTS", edComments),
                                     New KeyValuePair(Of String, Control)("TXTENTRY1010", edTenTen)}
                        For Each p In pairs
                            ' Only keys present with a non-empty value overwrite a control, so
                            ' fields the logger leaves blank keep what was typed here.
                            If fields.ContainsKey(p.Key) AndAlso CStr(fields(p.Key)) <> "" Then p.Value.Text = CStr(fields(p.Key))
                        Next
                    End Sub)
    End Sub

    ' The logger's operator info also comes on each connect; it is shown only when asked for.
    Private mOpInfoAsked As Boolean

    Private Sub ShowOpInfoToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ShowOpInfoToolStripMenuItem.Click
        ' The flag is set before the request so the reply that answers it gets shown.
        mOpInfoAsked = True
        FENVIDEXLog.GetOperatorInfo()
    End Sub

    Private Sub FENVIDEXLog_OperatorInfo(ByVal op As LogBridge.LogClient.StruOpInfo) Handles FENVIDEXLog.OperatorInfo
        ' Operator info that arrives unasked, as on a connect, is ignored; clearing the flag means
        ' one request shows one message.
        If Not mOpInfoAsked Then Exit Sub
        mOpInfoAsked = False
        BeginInvoke(Sub() MessageBox.Show(Me, op.Callsign & "  " & op.Name & vbCrLf & op.State & " " & op.Section & " " & op.opClass & vbCrLf &
                                              op.Country & "  CQ " & op.CQZ & "  ITU " & op.ITUZ, "Operator"))
    End Sub

    Private Sub SearchLogToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SearchLogToolStripMenuItem.Click
        ' InputBox returns "" on Cancel, which the trim and empty check turn into no search; the
        ' call field is offered as the default.
        Dim cs As String = InputBox("Call sign to search the logger for", "Search Log", edCall.Text).Trim.ToUpper
        If cs <> "" Then FENVIDEXLog.SearchLog("CALL", cs)
    End Sub

    ''' <summary>
    ''' The lines are built where the event is raised; only the window work goes to the form's
    ''' thread.
    ''' </summary>
    Private Sub FENVIDEXLog_SearchResponse(ByVal data As List(Of LogBridge.LogClient.StruSearch)) Handles FENVIDEXLog.SearchResponse
        Dim lines As New List(Of String)
        For Each s In data
            lines.Add(s.callsign & "  " & s.date & " " & s.time & "  " & s.band & "  " & s.mode)
        Next
        BeginInvoke(Sub()
                        Dim f As New frmlook
                        f.Show()
                        ' An empty result still opens the window, saying that no QSO was found.
                        f.Process(If(lines.Count = 0, "No QSO found", String.Join(vbCrLf, lines)))
                    End Sub)
    End Sub

    Private Sub ShowProgramInfoToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ShowProgramInfoToolStripMenuItem.Click
        ' Name, version and API level of the connected logger in one message.
        MessageBox.Show(Me, FENVIDEXLog.ProgramName & " " & FENVIDEXLog.ProgramVersion & vbCrLf & "API " & FENVIDEXLog.API, "Logger")
    End Sub

    Private Sub MonitorDXSpotsToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles MonitorDXSpotsToolStripMenuItem.Click
        ' DoDXSpot gets the opposite of the logger's own flag, so the menu check, the logger flag
        ' and the spot window move together.
        DoDXSpot(Not FENVIDEXLog.MonitorDXSpot)
    End Sub

    Private Sub FENVIDEXLog_DXSpot(ByVal spot As LogBridge.LogClient.StruDXSpot) Handles FENVIDEXLog.DXSpot
        ' A spot is dropped when the spot window was never opened or has been closed.
        If N3FJPDXSpots IsNot Nothing AndAlso Not N3FJPDXSpots.IsDisposed Then BeginInvoke(Sub() N3FJPDXSpots.AddSpot(spot))
    End Sub

    Private Sub FENVIDEXLog_Status(ByVal state As Boolean) Handles FENVIDEXLog.Status
        ' FENVIDEXStatus is set on the form's thread; the VisibleFields handler reads it to decide
        ' whether to show the serial number.
        BeginInvoke(Sub() FENVIDEXStatus = state)
    End Sub

    Private Sub SetupToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SetupToolStripMenuItem.Click
        ' The setup dialog gets the live logger object rather than a copy of its settings.
        Dim f As New frmLoggerSetup With {.Logger = FENVIDEXLog}
        f.ShowDialog(Me)
    End Sub
#End Region

#Region "PSK Reporter"
    Private Sub PSKReporterToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles PSKReporterToolStripMenuItem.Click
        ' Nothing changes unless the dialog returns OK; the settings are saved before the reporter
        ' is rebuilt.
        If New frmReporterSetup().ShowDialog(Me) <> DialogResult.OK Then Exit Sub
        ClsGlobal.mySettings.Save()
        ' The reporter starts again with the station details as they are now.
        If PSKReproter.isActive Then PSKReproter.Close()
        ClsGlobal.PopulateReporterLocalInfo()
        ' The new reporter is built from LocalReportInfo, just refreshed from the settings.
        PSKReproter = New clsPSKReporter(ClsGlobal.LocalReportInfo)
        If ClsGlobal.mySettings.Reporter_Enable Then
            ' It is started only when reporting is enabled; a failed start shows the reporter's
            ' LastStatus.
            If Not PSKReproter.Initilized(ClsGlobal.mySettings.Reporter_Hostname, ClsGlobal.mySettings.Reporter_Port) Then
                MessageBox.Show(Me, PSKReproter.LastStatus(), "PSK Reporter")
            End If
        End If
    End Sub

    Private Sub PSKReporterToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles PSKReporterToolStripMenuItem1.Click
        ' Reports the call selected in the RX pane.
        ReportSpot(mnuSelectedText.Text)
    End Sub

    Private Sub PSKReporterToolStripMenuItem2_Click(sender As Object, e As EventArgs) Handles PSKReporterToolStripMenuItem2.Click
        ' Reports the call selected on the logger side.
        ReportSpot(FENVIDEXSelectedText.Text)
    End Sub

    ''' <summary>
    ''' Reports a station heard on the main channel: its call, the radio frequency plus the
    ''' channel's audio frequency, and the mode.
    ''' </summary>
    Private Sub ReportSpot(ByVal callsign As String)
        ' Blank selections and an inactive reporter send nothing.
        If callsign.Trim = "" OrElse Not PSKReproter.isActive Then Exit Sub
        ' Radio frequency in Hz plus the main channel's audio carrier: rigfreq 14,070,000 with the
        ' carrier at 1,500 gives 14,071,500 Hz.
        Dim freq As Long = CLng(rigfreq) + mm.wRxCarrier(0)
        ' FormatMode names the mode: "bpsk" at speed 31.25 rounds to 31 and gives "PSK31". The
        ' time is UTC.
        PSKReproter.SendReport(callsign.Trim.ToUpper, freq, FormatMode(cboMode.SelectedItem, cboSpeed.SelectedItem), DateTime.UtcNow)
        ' The tooltip is refreshed after each report so it carries the latest status.
        ToolTip1.SetToolTip(lblReporterStatus, PSKReproter.LastStatus())
    End Sub

    ''' <summary>
    ''' The status label is the reporter's light: enabled while it reports, greyed when not; its
    ''' tip holds the last status.
    ''' </summary>
    Private Sub PSKReproter_Active(ByVal active As Boolean) Handles PSKReproter.Active
        ' The label and tooltip updates are gathered in one lambda so they can run on the form's
        ' thread as a unit.
        Dim show = Sub()
                       lblReporterStatus.Enabled = active
                       lblReporterStatus.Text = "PSKR"
                       lblReporterStatus.ForeColor = Color.Green
                       ToolTip1.SetToolTip(lblReporterStatus, PSKReproter.LastStatus())
                   End Sub
        ' The Active event may arrive from another thread; BeginInvoke queues the update there,
        ' otherwise it runs at once.
        If InvokeRequired Then BeginInvoke(show) Else show()
    End Sub
#End Region

#Region "Serial devices"
    Private Sub WinKeyerToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles WinKeyerToolStripMenuItem.Click
        ' Settings are saved only when the WinKeyer dialog closes with OK.
        If New frmWinKeyer().ShowDialog(Me) = DialogResult.OK Then ClsGlobal.mySettings.Save()
    End Sub
#End Region

#Region "Help"
    Private Sub AboutToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles AboutToolStripMenuItem.Click
        Dim f As New frmAbout
        f.ShowDialog(Me)
    End Sub

    Private Sub VersionInfoToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles VersionInfoToolStripMenuItem.Click
        ' MyVersionInfo is filled from the assembly version and the OS before the message is
        ' built.
        Dim v As Version = My.Application.Info.Version
        ClsGlobal.MyVersionInfo.MajorVersion = v.Major
        ClsGlobal.MyVersionInfo.MinorVersion = v.Minor
        ClsGlobal.MyVersionInfo.Build = v.Build
        ClsGlobal.MyVersionInfo.Revision = v.Revision
        ClsGlobal.MyVersionInfo.PlatformID = CInt(ClsGlobal.os.Platform)
        ClsGlobal.MyVersionInfo.PlatformString = ClsGlobal.osPlatform & " " & ClsGlobal.osVersion
        MessageBox.Show(Me, My.Application.Info.Title & " " & v.ToString & vbCrLf &
                        "MMVARI " & mm.strVersion & vbCrLf &
                        ClsGlobal.MyVersionInfo.PlatformString, "Version")
    End Sub

    Private Sub ContentsToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ContentsToolStripMenuItem.Click
        Try
            ' Starting the browser can throw Win32Exception; it is caught so a missing browser
            ' gives a message instead of an error.
            ShowInWebBrowser(ClsGlobal.mySettings.HelpURL)
        Catch ex As System.ComponentModel.Win32Exception
            ' No web browser on this machine.
            MessageBox.Show(Me, "No web browser could open " & ClsGlobal.mySettings.HelpURL, "Contents")
        End Try
    End Sub

    Private Sub CheckForUpdateToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles CheckForUpdateToolStripMenuItem.Click
        CheckForUpdate(False)
    End Sub

    ''' <summary>
    ''' Compares the published version ("major.minor.build.revision") with this one; quiet (the
    ''' check at the start) says nothing when this one is up to date.
    ''' </summary>
    Private Sub CheckForUpdate(quiet As Boolean)
        Dim published As String = ClsGlobal.GetWebFile(ClsGlobal.mySettings.VersionURL).Trim
        If published.Split("."c).Length <> 4 Then Exit Sub
        Dim current As String = My.Application.Info.Version.ToString
        ' CheckVersion gets both versions as string arrays; True means the published one is newer.
        If ClsGlobal.CheckVersion(published.Split("."c), current.Split("."c)) Then
            MessageBox.Show(Me, "Version " & published & " is available; this is " & current & ".", "Check for Update")
        ElseIf Not quiet Then
            MessageBox.Show(Me, "This version (" & current & ") is up to date.", "Check for Update")
        End If
    End Sub

    ''' <summary>
    ''' WithEvents lets the ThreadComplete handler below receive the lookup result.
    ''' </summary>
    Private WithEvents QuickLookup As New LookupClass

    Private Sub QuickLookupToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles QuickLookupToolStripMenuItem.Click
        ' A cancelled or blank entry ends the lookup before anything is set.
        Dim cs As String = InputBox("Call sign to look up", "Quick Lookup").Trim.ToUpper
        If cs = "" Then Exit Sub
        ' The call sign and lookup type must be set before Execute, which returns its record later
        ' through ThreadComplete.
        QuickLookup.Callsing = cs
        QuickLookup.LookupType = ClsGlobal.mySettings.LookUpType
        QuickLookup.Execute()
    End Sub

    Private Sub QuickLookup_ThreadComplete(ByVal res As tfccrec) Handles QuickLookup.ThreadComplete
        ' The result is shown on the form's thread; a record with an empty callsign means nothing
        ' was found.
        BeginInvoke(Sub()
                        Dim f As New frmlook
                        f.Show()
                        f.Process(If(res.callsign = "", "No record found for " & QuickLookup.Callsing,
                                     res.callsign & vbNewLine & res.entityname & vbNewLine & res.address & vbNewLine &
                                     res.city & " " & res.state & "  " & res.zipcode & vbNewLine & "Country: " & res.country & "   " & res.grid))
                    End Sub)
    End Sub

    Private Sub EditShowConfigurationToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles EditShowConfigurationToolStripMenuItem.Click
        ' Saving first makes the shown file match the settings in memory.
        ClsGlobal.mySettings.Save()
        Dim f As New frmlook
        f.Show()
        f.Text = ClsGlobal.ConfigFileName
        f.Process(File.ReadAllText(ClsGlobal.ConfigFileName))
    End Sub

    Private Sub RegisterToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles RegisterToolStripMenuItem.Click
        Dim f As New frmRegistration
        f.ShowDialog(Me)
    End Sub
#End Region

#Region "Timers"
    Private Sub AutoCqTimer_Tick(sender As Object, e As EventArgs) Handles AutoCqTimer.Tick
        ' With autoCQ True, CompileMacro skips the macro while a transmission is running, but the
        ' alert below still fires.
        CompileMacro(ClsGlobal.mySettings.AutoCQMacro, True)
        DoAutoCQ()
        ' The countdown restarts at the configured interval after each tick.
        AutoCQTimeOut = ClsGlobal.mySettings.AutoCQInterval
    End Sub

    Private Sub SolarTimer_Tick(sender As Object, e As EventArgs) Handles SolarTimer.Tick
        ' The same gate as Update Solar.
        If appEnabled Then
            ' The web fetch runs on its own thread so the window keeps responding; LoadSolarData
            ' Invokes back to set the labels.
            Dim myThread As New Thread(AddressOf LoadSolarData)
            myThread.Start()
        End If
    End Sub

    Private Sub Watchdog_Tick(sender As Object, e As EventArgs) Handles Watchdog.Tick
        ' Polled on each tick, so NetworkIsAvailable follows the machine's network state.
        NetworkIsAvailable = My.Computer.Network.IsAvailable
    End Sub
#End Region

End Class
