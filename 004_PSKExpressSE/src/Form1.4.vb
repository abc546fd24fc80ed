' Handles the main window's menu commands and logging actions. ProcessADIFLine turns one ADIF
' record line into a log record. The configuration dialogs save the shared settings only when they
' return OK. Several secondary windows (logbook, cluster, floating log, PSK browser) are kept in
' fields or default instances and are built again once disposed. Option toggles keep form-level
' flags in step with their menu check marks and with the visibility of the controls they govern. A
' contact is logged locally or through FENVIDEX, depending on that connection's state.
Imports System.Data.SQLite
Imports AxMMVARILib
Imports System.Threading
Imports System.IO
Imports System.Convert

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Text handed to each new lookup window's Process call when the Lookup menu is used.
    ''' </summary>
    Dim LastLookupResults As String

    ''' <summary>
    ''' Follows the Worked/Confirm menu item: the handler flips the check mark and copies the result
    ''' here, so the two stay equal.
    ''' </summary>
    Dim work_confirm As Boolean

    ''' <summary>
    ''' Replaced by a new lookup window on every Lookup click; the previous window is not closed
    ''' here.
    ''' </summary>
    Dim MyLookupForm As frmlook

    ''' <summary>
    ''' Gates the solar data refresh: the menu starts a background load only while this is True.
    ''' </summary>
    Dim appEnabled As Boolean

    ''' <summary>
    ''' Declared without a type, so it holds an Object; the Field Day toggle flips it, and it is
    ''' converted to Boolean where the menu check and control visibility are set.
    ''' </summary>
    Dim FDMode

    ''' <summary>
    ''' Logbook window kept between uses; FillLogbook builds a new one only when this is Nothing or
    ''' the old one has been disposed.
    ''' </summary>
    Dim mytable As Logtable

    ''' <summary>
    ''' Serial-number option, toggled from the menu; it shows or hides the exchange boxes on the
    ''' floating log.
    ''' </summary>
    Public UseSerialNumber As Boolean

    Dim start As Integer

    ''' <summary>
    ''' When True, logging a contact through FENVIDEX also requests the next serial number from it.
    ''' </summary>
    Dim mSerialNumber As Boolean



    ''' <summary>
    ''' Builds a new record by testing each tag of ADIFTags against the one line, and returns it
    ''' through the function name. Tags missing from the line leave their fields at the record's
    ''' defaults. The datetime field is rebuilt whenever the date or the time is read, so it is
    ''' complete in either order: after a date of 20240101 alone it is "20240101 " with a trailing
    ''' space, and after the time too it is "20240101 1230".
    ''' </summary>
    Private Function ProcessADIFLine(ByVal line As String) As DataAccess.TLogRec
        ProcessADIFLine = New DataAccess.TLogRec
        Dim newdate As String = ""
        Dim newtime As String = ""
        Dim temp As String = ""

        ' ADIFTags order matters. NOTES and COUNTRY only fill a field that is still empty, so NAME
        ' must be tested before NOTES for a real name to win. A DXCC tag overwrites Country
        ' whatever came before it.
        For Each adiftag In ADIFTags
            Select Case adiftag
                Case "<QSO_DATE:"
                    ' Date tags are looked up on lowercased copies of the tag and the line, while
                    ' TIME_ON and the text tags are passed in their original case.
                    newdate = ProcessADIFDate(adiftag.ToLower, line.ToLower)
                    ProcessADIFLine.datetime = newdate & " " & newtime
                Case "<TIME_ON:"
                    newtime = ProcessADIFTime(adiftag, line)
                    ProcessADIFLine.datetime = newdate & " " & newtime
                Case "<CALL:"
                    ProcessADIFLine.Callsign = ProcessAdifTag(adiftag, line)
                Case "<NAME:"
                    ProcessADIFLine.Name = ProcessAdifTag(adiftag, line)
                Case "<NOTES:"
                    If ProcessADIFLine.Name = "" Then
                        ProcessADIFLine.Name = ProcessAdifTag(adiftag, line)
                    End If
                Case "<RST_SENT:"
                    ProcessADIFLine.RstSnt = ProcessAdifTag(adiftag, line)
                Case "<RST_RCVD:"
                    ProcessADIFLine.RstRcv = ProcessAdifTag(adiftag, line)
                Case "<BAND:"
                    ProcessADIFLine.Band = ProcessAdifTag(adiftag, line)
                Case "<MODE:"
                    ProcessADIFLine.Mode = ProcessAdifTag(adiftag, line)
                Case "<STATE:"
                    ProcessADIFLine.State = ProcessAdifTag(adiftag, line)
                Case "<CNTY:"
                    temp = ProcessAdifTag(adiftag, line)
                    If temp.Contains(",") Then
                        ' Keeps only the piece after the first comma: "MA,Middlesex" gives
                        ' "Middlesex", and "A,B,C" gives "B". A value with no comma leaves County
                        ' unset.
                        ProcessADIFLine.County = temp.Split(",")(1)
                    End If
                Case "<GRIDSQUARE:"
                    ' Grid is trimmed so padding in the ADIF value does not reach the record.
                    ProcessADIFLine.grid = ProcessAdifTag(adiftag, line).Trim
                Case "<TEN_TEN:"
                    ProcessADIFLine.tenten = ProcessAdifTag(adiftag, line)
                Case "<QSL_SENT:"
                    temp = ProcessAdifTag(adiftag, line)
                    ' Only "Y", in either case, counts as sent; any other value, including an
                    ' empty one, stores 0. The same rule holds for the other sent and received
                    ' flags below.
                    If temp.ToUpper = "Y" Then ProcessADIFLine.QSLSent = 1 Else ProcessADIFLine.QSLSent = 0
                Case "<QSLSDATE:"
                    ProcessADIFLine.QSLSentDate = ProcessADIFDate(adiftag.ToLower, line.ToLower)
                Case "<QSL_RCVD:"
                    temp = ProcessAdifTag(adiftag, line)
                    If temp.ToUpper = "Y" Then ProcessADIFLine.QSLRcvd = 1 Else ProcessADIFLine.qslrcvd = 0
                Case "<QSLRDATE:"
                    ProcessADIFLine.QSLRcvdDate = ProcessADIFDate(adiftag.ToLower, line.ToLower)
                Case "<EQSL_QSL_SENT:"
                    temp = ProcessAdifTag(adiftag, line)
                    If temp.ToUpper = "Y" Then
                        ProcessADIFLine.EQSLSent = 1
                    Else
                        ProcessADIFLine.EQSLSent = 0
                    End If
                Case "<EQSL_QSLSDATE:"
                    ProcessADIFLine.EQSLSentDate = ProcessADIFDate(adiftag.ToLower, line.ToLower)
                Case "<EQSL_QSL_RCVD:"
                    temp = ProcessAdifTag(adiftag, line)
                    If temp.ToUpper = "Y" Then
                        ProcessADIFLine.EQSLRcvd = 1
                    Else
                        ProcessADIFLine.EQSLRcvd = 0
                    End If
                Case "<EQSL_QSLRDATE:"
                    ProcessADIFLine.EQSLRcvdDate = ProcessADIFDate(adiftag.ToLower, line.ToLower)
                Case "<LOTW_QSL_SENT:"
                    temp = ProcessAdifTag(adiftag, line)
                    If temp.ToUpper = "Y" Then
                        ProcessADIFLine.LOTWSent = 1
                    Else
                        ProcessADIFLine.LOTWSent = 0
                    End If
                Case "<LOTW_QSLSDATE:"
                    ProcessADIFLine.LOTWSentDate = ProcessADIFDate(adiftag.ToLower, line.ToLower)
                Case "<LOTW_QSL_RCVD:"
                    temp = ProcessAdifTag(adiftag, line)
                    If temp.ToUpper = "Y" Then
                        ProcessADIFLine.LOTWRcvd = 1
                    Else
                        ProcessADIFLine.LOTWRcvd = 0
                    End If
                Case "<LOTW_QSLRDATE:"
                    ProcessADIFLine.LOTWRcvdDate = ProcessADIFDate(adiftag.ToLower, line.ToLower)
                Case "<COUNTRY:"
                    If ProcessADIFLine.Country = "" Then
                        ProcessADIFLine.Country = ProcessAdifTag(adiftag, line)
                    End If

                Case "<EPC:"
                    If ProcessADIFLine.epc = "" Then
                        ProcessADIFLine.epc = ProcessAdifTag(adiftag, line)
                    End If
                Case "<VP:"
                    If ProcessADIFLine.vp = "" Then
                        ProcessADIFLine.vp = ProcessAdifTag(adiftag, line)
                    End If
                Case "<070:"
                    If ProcessADIFLine.p070 = "" Then
                        ProcessADIFLine.p070 = ProcessAdifTag(adiftag, line)
                    End If

                Case "<DXCC:"
                    temp = ProcessAdifTag(adiftag, line)
                    If temp <> "" Then
                        ' The DXCC entity number is turned into a country name; an empty DXCC
                        ' value leaves whatever Country already holds.
                        ProcessADIFLine.Country = ClsGlobal.Dxcc2country(temp)
                    End If
            End Select
        Next

    End Function

    Private Sub MnuExport_Click(sender As Object, e As EventArgs) Handles mnuExport.Click

        ExportADIF()

    End Sub

    Private Sub MnuClearCurrentLog_Click(sender As Object, e As EventArgs) Handles mnuClearCurrentLog.Click

        Dim res As MsgBoxResult
        ' The whole table named by Logname in DataBaseName is cleared only on Yes; No closes the
        ' prompt without touching the data.
        res = MsgBox("Are you sure you want to clear everything from this log?", MsgBoxStyle.Critical Or MsgBoxStyle.YesNo, "Confirm Clear")
        If res = MsgBoxResult.Yes Then
            ClsGlobal.myData.ClearTable(ClsGlobal.mySettings.Logname, ClsGlobal.mySettings.DataBaseName)
        End If

    End Sub

    Private Sub MnuUpdateDataFile_Click(sender As Object, e As EventArgs) Handles mnuUpdateDataFile.Click
        Dim x As DialogResult
        x = MessageBox.Show("Are you sure you want to update the EPC, 070, 1010 and VP datafiles?" & vbCrLf & "If you have manual internet conenction, make that is available before you press OK", "Data File Update", MessageBoxButtons.OKCancel, MessageBoxIcon.Question)
        ' Cancel skips the update, so the download runs only after the user has confirmed a
        ' connection is available.
        If x = DialogResult.OK Then
            ClsGlobal.UpdateData()
        End If

    End Sub

    Private Sub MnuConfigAutoCQ_Click(sender As Object, e As EventArgs) Handles mnuConfigAutoCQ.Click

        Dim mydatasetup As New AutoCQSetup
        Dim res As DialogResult

        res = mydatasetup.ShowDialog(Me)
        ' Settings are written only on OK; a cancelled dialog leaves the stored settings file as
        ' it was. The two setup handlers below follow the same pattern.
        If res = Windows.Forms.DialogResult.OK Then
            ClsGlobal.mySettings.Save()
        End If

    End Sub

    Private Sub MnuConfigEQSL_Click(sender As Object, e As EventArgs) Handles mnuConfigEQSL.Click

        Dim mydatasetup As New frmeqslvb
        Dim res As DialogResult

        res = mydatasetup.ShowDialog(Me)
        If res = Windows.Forms.DialogResult.OK Then
            ClsGlobal.mySettings.Save()
        End If

    End Sub

    Private Sub MnuConfigContestSetup_Click(sender As Object, e As EventArgs) Handles mnuConfigContestSetup.Click

        Dim mydatasetup As New ContestSetup
        Dim res As DialogResult

        res = mydatasetup.ShowDialog(Me)
        If res = Windows.Forms.DialogResult.OK Then
            ClsGlobal.mySettings.Save()
        End If

    End Sub

    Private Sub MnuOptionUpdateSolar_Click(sender As Object, e As EventArgs) Handles mnuOptionUpdateSolar.Click

        If appEnabled Then
            ' LoadSolarData runs on its own thread, so the window stays responsive while it works.
            Dim myThread As New Thread(AddressOf LoadSolarData)
            myThread.Start()
        End If

    End Sub

    Private Sub MnuOptionResync_Click(sender As Object, e As EventArgs) Handles mnuOptionResync.Click

        ResyncWaterFall()

    End Sub
    ''' <summary>
    ''' Restarts reception by turning the modem inactive and disabling every enabled channel, then
    ''' reactivating and re-enabling the same channels. Entry i of frmChannelEnable maps to receive
    ''' slot i + 1, so entries 0 to 7 cover slots 1 to 8. Channels that are not enabled are left
    ''' untouched in both passes.
    ''' </summary>
    Private Sub ResyncWaterFall()

        mm.bActive = False
        For i As Integer = 0 To 7
            If (frmChannelEnable(i)) Then
                mm.bRxEnabled(i + 1) = False
            End If
        Next
        mm.bActive = True
        For i As Integer = 0 To 7
            If (frmChannelEnable(i)) Then
                mm.bRxEnabled(i + 1) = True
            End If
        Next

    End Sub

    Private Sub MnuOptionSendDXSpot_Click(sender As Object, e As EventArgs) Handles mnuOptionSendDXSpot.Click
        ' The current QSO as a spot: the call, the radio frequency in kHz and the mode.
        If edCall.Text <> "" Then Cluster.SendDX(edCall.Text, (rigfreq / 1000).ToString("0.0", Globalization.CultureInfo.InvariantCulture), FormatMode(cboMode.SelectedItem, cboSpeed.SelectedItem))
    End Sub


    Private Sub MnuOptionShowradioFreq_Click(sender As Object, e As EventArgs) Handles mnuOptionShowradioFreq.Click
        WaterFallRadioFreq = Not (WaterFallRadioFreq)
    End Sub


    Private Sub MnuOptionFDMode_Click(sender As Object, e As EventArgs) Handles mnuOptionFDMode.Click
        ' The label text is always set to "Field Day"; only its visibility and that of the two
        ' Send-to menu items follow the flag.
        FDMode = Not (FDMode)
        lblContestMode.Text = "Field Day"
        If FDMode = True Then
            mnuOptionFDMode.CheckState = Windows.Forms.CheckState.Checked
        Else
            mnuOptionFDMode.CheckState = Windows.Forms.CheckState.Unchecked
        End If
        lblContestMode.Visible = FDMode
        SendToFDClassToolStripMenuItem.Visible = FDMode
        SendToFDSectToolStripMenuItem.Visible = FDMode



    End Sub

    Private Sub MnuOptionSerialNumber_Click(sender As Object, e As EventArgs) Handles mnuOptionSerialNumber.Click

        UseSerialNumber = Not (UseSerialNumber)
        mnuOptionSerialNumber.Checked = UseSerialNumber

        If UseSerialNumber Then
            ' The current serial is offered as the default. A cancelled prompt returns an empty
            ' string, which is not numeric, so the stored serial is kept; any other non-numeric
            ' entry is ignored the same way.
            Dim s As String = InputBox("Serial Number To start with", "Serial Numebr Setup", mySettings.SerialNumber)
            If IsNumeric(s) Then
                mySettings.SerialNumber = s
            End If

            ' Only a floating log whose window already exists is updated. The 000 format pads a
            ' numeric serial to three digits, so 7 shows as 007.
            If FloatLog.IsHandleCreated Then
                FloatLog.txtExSent.Text = String.Format("{0:000}", mySettings.SerialNumber)
            End If

        End If

        If FloatLog.IsHandleCreated Then
            FloatLog.txtExRcvd.Visible = UseSerialNumber
            FloatLog.txtExSent.Visible = UseSerialNumber
            FloatLog.lblexrcvd.Visible = UseSerialNumber
            FloatLog.lblexsent.Visible = UseSerialNumber
        End If

    End Sub

    Private Sub MnuOptionSaveWaterfallPlatele_Click(sender As Object, e As EventArgs) Handles mnuOptionSaveWaterfallPlatele.Click
        ' Writes seven lines, one per palette entry, each as red, green and blue separated by
        ' tabs. The lines come from entry 1 and then entries 6 to 11 of ColorWater. The file name
        ' is appended directly to UserDataFolder, so that path must end with a separator; an
        ' existing file is overwritten.
        Dim colors(6) As String
        Dim temp As Color
        Dim red As Byte
        Dim green As Byte
        Dim blue As Byte

        temp = mmw.ColorWater(1)
        red = temp.R
        temp = mmw.ColorWater(1)
        green = temp.G
        temp = mmw.ColorWater(1)
        blue = temp.B
        colors(0) = red.ToString & vbTab & green.ToString & vbTab & blue.ToString
        For i As Integer = 1 To 6
            temp = mmw.ColorWater(i + 5)
            red = temp.R
            temp = mmw.ColorWater(i + 5)
            green = temp.G
            temp = mmw.ColorWater(i + 5)
            blue = temp.B
            colors(i) = red.ToString & vbTab & green.ToString & vbTab & blue.ToString
        Next

        System.IO.File.WriteAllLines(ClsGlobal.UserDataFolder & "WaterPalette", colors)

    End Sub

    Private Sub MnuTXDisplayProps_Click(sender As Object, e As EventArgs) Handles mnuTXDisplayProps.Click, DisplayPropertiesToolStripMenuItem.Click
        ' The dialog is preloaded with the TX buffer's current font and colours. On OK they are
        ' applied back to the buffer and copied into the settings object.
        DisplayProperties.TextBox1.Font = txBuffer.Font
        DisplayProperties.TextBox1.ForeColor = txBuffer.ForeColor
        DisplayProperties.TextBox1.BackColor = txBuffer.BackColor
        DisplayProperties.Caption = "TX Buffer Display Properties"

        If DisplayProperties.ShowDialog = DialogResult.OK Then
            txBuffer.Font = DisplayProperties.TextBox1.Font
            txBuffer.BackColor = DisplayProperties.TextBox1.BackColor
            txBuffer.ForeColor = DisplayProperties.TextBox1.ForeColor
            mySettings.TXFont = txBuffer.Font
            mySettings.TXFontColor = txBuffer.ForeColor
            mySettings.TXColor = txBuffer.BackColor
        End If

    End Sub

    ''' <summary>
    ''' Shared by the seven notch items. The first word of the item's text must be a number, for
    ''' example 1500 in "1500 Hz". That value is passed to FindNotchFreq, the notch slot at the
    ''' returned index is set to 0, and the item is hidden. Text that does not start with a number
    ''' does nothing.
    ''' </summary>
    Private Sub MnuNotches1_Click(sender As Object, e As EventArgs) Handles mnuNotches1.Click, mnuNotches2.Click, mnuNotches3.Click, mnuNotches4.Click, mnuNothces5.Click, mnuNotches6.Click, mnuNotches7.Click
        Dim chan As ToolStripMenuItem
        Dim chan1 As Integer
        Dim chan2 As Integer

        chan = sender

        If IsNumeric(chan.Text.Split(" ")(0)) Then
            chan1 = chan.Text.Split(" ")(0)
            chan2 = mm.FindNotchFreq(chan1)
            mm.wNotches(chan2) = 0
            chan.Visible = False
        End If

    End Sub

    Private Sub FloatingLogToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles FloatingLogToolStripMenuItem.Click
        Dim s As FloatLog
        ' The floating log is the form's default instance, the one the Send-to items and the
        ' serial number option fill; a closed one is made anew. It takes the main window's band
        ' after it is shown.
        s = FloatLog
        s.Show()
        s.cboBand.SelectedIndex = s.cboBand.FindStringExact(CStr(cboBand.SelectedItem))
    End Sub

    Private Sub PreviouslyWorkedToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles PreviouslyWorkedToolStripMenuItem.Click

        Pwork.Show()
        If edCall.Text <> "" Then
            ' Previous contacts are looked up only when the call box has text, and the lookup uses
            ' CurrentCallsign.
            GetPreviousWork(CurrentCallsign)
        End If

    End Sub


    Private Sub LookupToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles LookupToolStripMenuItem.Click

        MyLookupForm = New frmlook
        MyLookupForm.Show()
        MyLookupForm.Process(LastLookupResults)

    End Sub


    ''' <summary>
    ''' Opens PKDB, fills a DataSet table named txt from sql, and binds it to the dialog's grid and
    ''' navigator through one BindingSource. The command builder lets the adapter generate update
    ''' commands from the select. The query must return a pkey column, because that column is hidden
    ''' by name and a missing column makes the lookup return Nothing. The dialog is shown modally.
    ''' </summary>
    Private Sub FillDataTable(ByVal sql As String, ByVal txt As String)

        Dim myda As New dbTable

        myda.da = New SQLiteDataAdapter
        myda.Text = txt
        myda.sql = sql
        myda.cn = New SQLiteConnection("Data Source=" & ClsGlobal.PKDB)

        myda.cmd = New SQLiteCommand(sql, myda.cn)

        myda.cn.Open()

        myda.da = New SQLiteDataAdapter(myda.cmd)
        Dim builder As SQLiteCommandBuilder = New SQLiteCommandBuilder(myda.da)

        myda.ds = New DataSet
        myda.da.SelectCommand = New SQLiteCommand(myda.sql, myda.cn)
        myda.da.Fill(myda.ds, txt)
        myda.BindingSource1.DataSource = myda.ds.Tables(txt)
        myda.BindingNavigator1.BindingSource = myda.BindingSource1
        myda.dgv.DataSource = myda.BindingSource1
        myda.dgv.Columns("pkey").Visible = False
        myda.ShowDialog(Me)
        myda = Nothing

    End Sub

    ''' <summary>
    ''' Reuses the logbook window while it is alive and rebuilds it after disposal. RefreshData runs
    ''' after Show, so the data is reloaded on every open, including when the window was already
    ''' visible.
    ''' </summary>
    Private Sub FillLogbook()

        If mytable Is Nothing Then
            mytable = New Logtable
        Else
            If mytable.IsDisposed Then
                mytable = New Logtable
            End If
        End If

        mytable.Show()
        mytable.RefreshData()

    End Sub
    Private Sub LogbookToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles LogbookToolStripMenuItem.Click

        FillLogbook()

    End Sub

    Private Sub QSLStatusToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles QSLStatusToolStripMenuItem.Click

        frmQSLStatus.Show()
        ' The status window is shown first and then filled by DoQSLStatus.
        DoQSLStatus()

    End Sub
    Private Sub ShowInWebBrowser(ByVal url As String)
        ' Hands the url to the shell, which opens it with the default handler for that address.
        System.Diagnostics.Process.Start(url)
    End Sub
    Private Sub GuestOperatorToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles GuestOperatorToolStripMenuItem.Click
        Dim DG As DialogGuest
        DG = New DialogGuest
        ' The dialog is prefilled from guestOp; only OK copies the fields back, so Cancel leaves
        ' the guest operator unchanged.
        DG.TextBox070.Text = guestOp.p070
        DG.TextBoxCallSign.Text = guestOp.Callsign
        DG.TextBoxEPC.Text = guestOp.EPC
        DG.TextBoxName.Text = guestOp.Name
        DG.TextBoxQTH.Text = guestOp.QTH
        DG.TextBoxTenTen.Text = guestOp.TenTen
        DG.TextBoxVP.Text = guestOp.VP

        If DG.ShowDialog = DialogResult.OK Then
            guestOp.Callsign = DG.TextBoxCallSign.Text
            guestOp.EPC = DG.TextBoxEPC.Text
            guestOp.Name = DG.TextBoxName.Text
            guestOp.p070 = DG.TextBox070.Text
            guestOp.QTH = DG.TextBoxQTH.Text
            guestOp.TenTen = DG.TextBoxTenTen.Text
            guestOp.VP = DG.TextBoxVP.Text
        End If

    End Sub


    Private Sub WorkedConfirmToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles WorkedConfirmToolStripMenuItem.Click
        WorkedConfirmToolStripMenuItem.Checked = Not (work_confirm)
        work_confirm = WorkedConfirmToolStripMenuItem.Checked

    End Sub


    Private Sub DXClusterToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles DXClusterToolStripMenuItem.Click

        ' A cluster window is created when none exists or the old one was disposed. Sending a spot
        ' is enabled from then on, since it goes through Cluster.
        If Cluster Is Nothing Then Cluster = New DXCluster
        If Cluster.IsDisposed Then Cluster = New DXCluster

        Cluster.Show()

        mnuOptionSendDXSpot.Enabled = True

    End Sub

    Private Sub PSkBrowserToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles PSkBrowserToolStripMenuItem.Click
        Dim k As Integer
        For k = 0 To 7
            ' The first eight items of the waterfall context menu are disabled while the browser
            ' is open.
            mnuCTXPopWF.Items(k).Enabled = False
        Next
        myChannelBroswer = New FrmPSKBrowser
        ' Clearing the reference when the browser closes lets other code test myChannelBroswer for
        ' Nothing.
        AddHandler myChannelBroswer.FormClosed, Sub() myChannelBroswer = Nothing
        myChannelBroswer.Show()

    End Sub
    ''' <summary>
    ''' Records the browser state in pskbrowser and sets the receive flag of slots 1 to 23. Each
    ''' slot takes the selected mode when the mode index is below 7, and "rtty-L" when it is above
    ''' 7; at exactly 7 the slot modes are left unchanged.
    ''' </summary>
    Public Sub EnableSubChannels(ByVal state As Boolean)
        Dim j As Integer

        pskbrowser = state

        For j = 1 To 23
            mm.bRxEnabled(j) = state
            If cboMode.SelectedIndex < 7 Then
                mm.strMode(j) = cboMode.SelectedItem()
            ElseIf cboMode.SelectedIndex > 7 Then
                mm.strMode(j) = "rtty-L"
            End If
        Next

    End Sub
    Public Sub SetChannel0(ByVal chan)
        ' Channel 0 is tuned to the carrier of the given channel by copying its carrier value.
        mm.wRxCarrier(0) = mm.wRxCarrier(chan)
    End Sub

    Private Sub BtnLog_Click(sender As Object, e As EventArgs) Handles btnLog.Click, LogContactToolStripMenuItem.Click

        ' With FENVIDEX enabled and local logging suspended, the contact is entered in FENVIDEX instead
        ' of the local log. Either way the next serial number is requested from FENVIDEX when
        ' mSerialNumber is set.
        If Not FENVIDEXEnable Then
            ' With FENVIDEX off, the contact always goes to the local log.
            Logme()
        Else
            If FENVIDEXLog.SuspendLocalLogging Then
                FENVIDEXLog.ActionEnter()
            Else
                Logme()
            End If
            If mSerialNumber Then
                FENVIDEXLog.GetNextSerialNumber()
            End If

        End If


    End Sub
    ''' <summary>
    ''' Builds a record from the entry controls. Mode combines the mode and speed selections through
    ''' FormatMode, and grid passes through FormatGrid. All QSL sent and received flags start at 0
    ''' with no dates, so a new contact is logged as unconfirmed. No date or time is set here.
    ''' </summary>
    Private Function FetchLogValues() As DataAccess.TLogRec
        Dim r As DataAccess.TLogRec

        r = New DataAccess.TLogRec

        r.Callsign = edCall.Text
        r.Name = edName.Text
        r.RstRcv = edRSTR.Text
        r.RstSnt = edRSTS.Text
        r.Band = cboBand.Text
        r.Mode = FormatMode(cboMode.SelectedItem, cboSpeed.SelectedItem)
        r.Country = cboCountry.Text
        r.State = cboState.Text
        r.County = cboCounty.Text
        r.grid = FormatGrid(edGrid.Text)
        r.tenten = edTenTen.Text
        r.vp = edVP.Text
        r.epc = edEPC.Text
        r.p070 = ed070.Text
        r.comments = edComments.Text
        r.QSLSent = 0
        r.QSLSentDate = Nothing
        r.QSLRcvd = 0
        r.QSLRcvdDate = Nothing
        r.dmc = edDMC.Text
        r.dmg30 = ed30MDG.Text


        Return (r)

    End Function

    ''' <summary>
    ''' Declared WithEvents so that the Handles clause on the Worked/Confirm click handler can bind
    ''' to this item.
    ''' </summary>
    Friend WithEvents WorkedConfirmToolStripMenuItem As ToolStripMenuItem
End Class
