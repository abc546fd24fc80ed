' A floating entry window for a single contact. Fields are filled by hand or by a background
' callsign lookup, then saved as one log record through DataAccess. Leaving the call field
' normalises the call and asks the main form for previous work. If AutoFill is set, it also starts
' OLookup.Execute on a new thread, whose ThreadComplete event comes back into LookupEventHandler;
' that handler moves to the UI thread and fills name, grid, award numbers, country, state and
' county. Logging can start a second thread that reads back the highest-pkey row and sends it as
' ADIF to the eQSL server.
Imports System.Globalization
Imports System.Net
Imports System.IO

Public Class FloatLog
    ''' <summary>
    ''' Shared by BtnLog_Click, which inserts the record, and RealTimeEQSL, which reads the newest
    ''' row back from the same log and database.
    ''' </summary>
    Public myData As DataAccess = New DataAccess()
    ''' <summary>
    ''' One lookup object is reused for every lookup; DoLookup sets its callsign and type before
    ''' each run, and its ThreadComplete event is handled by LookupEventHandler.
    ''' </summary>
    Private WithEvents OLookup As New LookupClass
    ''' <summary>
    ''' Written only by LookupEventHandler, holding either the formatted lookup summary or a
    ''' not-found message.
    ''' </summary>
    Dim LastLookupResults As String = ""

    Public Sub New()
        ' This call is required by the designer.
        ' The culture is set to en-US before the controls are created.
        ClsGlobal.SetDefaultCulture(New CultureInfo("en-US"))
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub

    ''' <summary>
    ''' Band, mode and country are left alone. When AutoFillRST is set, both reports are reseeded
    ''' with 599, the same default FloatLog_Load applies, so a cleared form is ready for the next
    ''' contact.
    ''' </summary>
    Private Sub BtnClear_Click(sender As Object, e As EventArgs) Handles btnClear.Click
        edcall.Text = ""
        edname.Text = ""
        edrstsnt.Text = ""
        edrstrcv.Text = ""
        cboState.SelectedIndex = -1
        cboCounty.SelectedIndex = -1
        edgrid.Text = ""
        edtenten.Text = ""
        edbvp.Text = ""
        edepc.Text = ""
        ed070.Text = ""
        edcomments.Text = ""
        lblGeo.Text = ""
        txtExRcvd.Text = ""
        If ClsGlobal.mySettings.AutoFillRST Then
            edrstsnt.Text = "599"
            edrstrcv.Text = "599"
        End If
    End Sub

    ''' <summary>
    ''' An index of -1, set by BtnClear_Click or RbUS_Click, skips the rebuild. Any other state
    ''' replaces the county list with that state's counties.
    ''' </summary>
    Private Sub CboState_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboState.SelectedIndexChanged
        If cboState.SelectedIndex <> -1 Then
            cboCounty.Items.Clear()
            cboCounty.Text = ""
            Dim countys() As String
            countys = ClsGlobal.ReadCounty(cboState.SelectedItem)
            cboCounty.Items.AddRange(countys)
        End If
    End Sub

    ''' <summary>
    ''' Checking one radio button unchecks the other, so this runs once for each; both runs read
    ''' rbUS.Checked and reach the same result. US locks the country to United States, while DX
    ''' frees the country and clears state and county.
    ''' </summary>
    Private Sub RbUS_Click(sender As Object, e As EventArgs) Handles rbUS.CheckedChanged, rbdx.CheckedChanged
        If rbUS.Checked = True Then
            cboCountry.SelectedItem = "United States"
            cboCountry.Enabled = False
            cboState.Enabled = True
            cboCounty.Enabled = True
        Else
            cboCountry.Enabled = True
            cboState.Enabled = False
            cboState.SelectedIndex = -1
            cboCounty.Enabled = False
            cboCounty.SelectedIndex = -1
        End If
    End Sub

    ''' <summary>
    ''' Undoes what FloatLog_Load set on the main form: it selects the main radio button and
    ''' disables the float button, then stores the window geometry in the settings.
    ''' </summary>
    Private Sub FloatLog_FormClosing(sender As Object, e As FormClosingEventArgs) Handles MyBase.FormClosing

        Control.CheckForIllegalCrossThreadCalls = False
        Form1.rbMain.Checked = True
        Form1.rbFloat.Enabled = False
        ClsGlobal.SaveFormProperties(ClsGlobal.mySettings.FloatLogProps, Me)

        lblexsent.Visible = Form1.UseSerialNumber
        lblexrcvd.Visible = Form1.UseSerialNumber
        txtExRcvd.Visible = Form1.UseSerialNumber
        txtExSent.Visible = Form1.UseSerialNumber
    End Sub

    ''' <summary>
    ''' Saved geometry is applied only when settings hold it. State and country choices are copied
    ''' from the main form's combo boxes.
    ''' </summary>
    Private Sub FloatLog_Load(sender As Object, e As EventArgs) Handles MyBase.Load


        If ClsGlobal.mySettings.FloatLogProps IsNot Nothing Then
            ClsGlobal.ReadFormProperties(ClsGlobal.mySettings.FloatLogProps, Me)
        End If

        Icon = Form1.Icon
        Font = ClsGlobal.mySettings.FormFont
        BackColor = ClsGlobal.mySettings.FormBackground
        ForeColor = ClsGlobal.mySettings.LogLabelFontColor

        cboState.Items.Clear()
        For Each fitem As Object In Form1.cboState.Items
            cboState.Items.Add(fitem)
        Next
        For Each fitem As Object In Form1.cboCountry.Items
            cboCountry.Items.Add(fitem)
        Next

        Form1.rbFloat.Enabled = True

        If ClsGlobal.mySettings.AutoFillRST Then
            edrstsnt.Text = "599"
            edrstrcv.Text = "599"
        End If

    End Sub

    ''' <summary>
    ''' Uppercases the call and removes trailing spaces, so "w1aw  " becomes "W1AW". The lookup runs
    ''' on its own thread, so this returns before any field is filled.
    ''' </summary>
    Public Sub Edcall_Leave(sender As Object, e As EventArgs) Handles edcall.Leave
        If Not edcall.Text = "" Then
            edcall.Text = edcall.Text.ToUpper.TrimEnd(" "c)
            If ClsGlobal.pworkIsHandleCreated Then
                Form1.GetPreviousWork(edcall.Text)
            End If

            If ClsGlobal.mySettings.AutoFill = True Then
                DoLookup()
            End If

        End If
    End Sub

    ''' <summary>
    ''' Only the ninth entry of cboBand enables the TenTen and VP fields.
    ''' </summary>
    Private Sub CboBand_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboBand.SelectedIndexChanged
        edtenten.Enabled = If(cboBand.SelectedIndex = 8, True, False)
        edbvp.Enabled = edtenten.Enabled
    End Sub

    ''' <summary>
    ''' Mode is built from the main form's mode and speed selections, not from anything on this
    ''' window.
    ''' </summary>
    Private Sub BtnLog_Click(sender As Object, e As EventArgs) Handles btnLog.Click

        Dim logRec As New DataAccess.TLogRec With {.Callsign = edcall.Text,
            .Name = edname.Text,
            .RstRcv = edrstrcv.Text,
            .RstSnt = edrstsnt.Text,
            .Band = cboBand.Text,
            .Mode = Form1.FormatMode(Form1.cboMode.SelectedItem, Form1.cboSpeed.SelectedItem),
            .Country = cboCountry.Text,
            .State = cboState.Text,
            .County = cboCounty.Text,
            .grid = edgrid.Text,
            .tenten = edtenten.Text,
            .vp = edbvp.Text,
            .epc = edepc.Text,
            .p070 = ed070.Text,
            .comments = edcomments.Text
            }

        ' Shows the current serial number padded to three digits, e.g. 7 becomes "007"; the value
        ' is not part of logRec.
        txtExSent.Text = String.Format("{0:000}", ClsGlobal.mySettings.SerialNumber)
        myData.AddRecord(logRec, ClsGlobal.mySettings.Logname, ClsGlobal.mySettings.DataBaseName)

        ' RealTimeEQSL reads the newest row, so it must start only after AddRecord. A separate
        ' thread keeps the window responsive while the network call runs.
        If ClsGlobal.mySettings.EQSLAutoUpload Then
            Dim myThread As New Threading.Thread(AddressOf RealTimeEQSL)
            myThread.Start()
        End If

        If ClsGlobal.mySettings.AutoClearLogFields Then
            BtnClear_Click(Me, Nothing)
        End If
        edcall.Focus()
    End Sub

    ''' <summary>
    ''' Populates the input fields in the ui
    ''' </summary>
    Private Delegate Sub SetControlTextInvoker(ByVal ctl As TextBox, ByVal text As String)
    ''' <summary>
    ''' Handles ThreadComplete from the lookup started in DoLookup. It raises the event on its own
    ''' thread, so the handler runs again through Invoke on the thread that owns the controls.
    ''' </summary>
    Public Sub LookupEventHandler(res As tfccrec) Handles OLookup.ThreadComplete
        Try
            If InvokeRequired Then
                Invoke(Sub() LookupEventHandler(res))
                Exit Sub
            End If
            ' A call the look-up did not find leaves the fields as they are.
            If res.callsign = "" Then
                LastLookupResults = "No record found for " & edcall.Text
                Exit Sub
            End If
            ' The County line is added only when present, and TenTen/VP only when AutoFillTenTen
            ' is set.
            Dim tempstr As String = ""
            tempstr &= res.callsign & vbNewLine
            tempstr &= res.entityname & vbNewLine
            tempstr &= res.address & vbNewLine
            tempstr &= "PO Box: " & res.pobox & vbNewLine
            tempstr &= res.city & " " & res.state & "  " & res.zipcode & vbNewLine
            If res.county <> "" Then
                tempstr &= "County: " & res.county & vbNewLine
            End If
            tempstr &= "Country: " & res.country & "   " & res.grid & vbNewLine
            tempstr &= "Latitude: " & res.latitude & vbNewLine & "Longitude: " & res.longitude & vbNewLine
            tempstr &= vbNewLine
            If ClsGlobal.mySettings.AutoFillTenTen Then
                tempstr &= "TenTen: " & res.tenten & vbTab
                tempstr &= "    VP: " & res.vp & vbNewLine
            End If

            tempstr &= "   EPC: " & res.EPC & vbTab
            tempstr &= "   070: " & res.P070
            LastLookupResults = tempstr

            ' By now the code runs on the UI thread, so each Control.Invoke executes its delegate
            ' directly and synchronously.
            edname.Invoke(New SetControlTextInvoker(AddressOf SetControlText), edname, res.firstname)
            If cboBand.SelectedItem = "10M" And ClsGlobal.mySettings.AutoFillTenTen Then
                edtenten.Invoke(New SetControlTextInvoker(AddressOf SetControlText), edtenten, res.tenten)
                edbvp.Invoke(New SetControlTextInvoker(AddressOf SetControlText), edbvp, res.vp)
            End If
            edgrid.Invoke(New SetControlTextInvoker(AddressOf SetControlText), edgrid, res.grid)
            ed070.Invoke(New SetControlTextInvoker(AddressOf SetControlText), ed070, res.P070)
            edepc.Text = res.EPC
            edepc.Invoke(New SetControlTextInvoker(AddressOf SetControlText), edepc, res.EPC)

            If cboBand.SelectedItem = "10M" And ClsGlobal.mySettings.AutoFillTenTen Then
                edtenten.Invoke(New SetControlTextInvoker(AddressOf SetControlText), edtenten, res.tenten)
                edbvp.Invoke(New SetControlTextInvoker(AddressOf SetControlText), edbvp, res.vp)
            End If

            edcomments.Invoke(New SetControlTextInvoker(AddressOf SetControlText), edcomments, res.comments)

            ' Needs both the home grid and the contact's grid. CInt rounds to the nearest whole
            ' number, e.g. 1234.6 km gives "1235". The label is then right-aligned against the
            ' clear button.
            If Not res.grid = "" And Not ClsGlobal.mySettings.Grid = "" Then
                Dim km As String = CInt(MaidenheadLocator.Distance(ClsGlobal.mySettings.Grid, res.grid)).ToString()
                Dim deg As String = CInt(MaidenheadLocator.Azimuth(ClsGlobal.mySettings.Grid, res.grid)).ToString()
                lblGeo.Invoke(New SetControlLabelInvoker(AddressOf SetlabelText), lblGeo, km & " KM @ " & deg & " Degrees")

                lblGeo.Invoke(Sub() lblGeo.Left = btnClear.Left - lblGeo.Width)
            End If

            ' KG4 and KG6 calls of any length but five are treated as United States, e.g. "KG4ABC"
            ' (six characters), while "KG4AB" keeps the lookup's country.
            Dim csign As String = edcall.Text
            If csign.StartsWith("KG4") And Not csign.Length = 5 Then
                res.country = "United States"
            End If

            If csign.StartsWith("KG6") And Not csign.Length = 5 Then
                res.country = "United States"
            End If

            ' The lookup's country is used when the combo box lists it. Otherwise the country is
            ' found from the callsign's prefix through LocateCountry.
            If Not cboCountry.Items.IndexOf(res.country) = -1 Then
                cboCountry.Invoke(New SetControlSelectedItemInvoker(AddressOf SetSelectedItem), cboCountry, res.country)
            Else
                Dim countryrec As ClsGlobal._country = ClsGlobal.LocateCountry(ClsGlobal.GetPrefix(res.callsign))
                cboCountry.Invoke(New SetControlSelectedItemInvoker(AddressOf SetSelectedItem), cboCountry, countryrec.country)
            End If

            ' This must come before state and county are set. The radio change runs RbUS_Click,
            ' which in DX mode clears both combo boxes and in US mode sets the country.
            If res.country = "United States" Then
                rbUS.Checked = True
            Else
                rbdx.Checked = True
            End If

            ' Selecting the state triggers CboState_SelectedIndexChanged, which reloads the county
            ' list before the county below is selected from it.
            cboState.Invoke(New SetControlSelectedItemInvoker(AddressOf SetSelectedItem), cboState, res.state)
            cboCounty.Invoke(New SetControlSelectedItemInvoker(AddressOf SetSelectedItem), cboCounty, res.county)

        Catch ex As Exception
            ' Any failure is shown with its message and stack trace, and fields already filled
            ' stay as they are.
            Dim msg As New ExceptionHandler
            msg.msg2.Text = ex.Message
            msg.TextBox1.Text = ex.StackTrace
            msg.ShowDialog()
        End Try
    End Sub
    Private Sub SetControlText(ByVal ctl As TextBox, ByVal [text] As String)
        ctl.Text = text
    End Sub

    Private Delegate Sub SetControlLabelInvoker(ByVal ctl As Label, ByVal [text] As String)
    Private Sub SetlabelText(ByVal ctl As Label, ByVal [text] As String)
        ctl.Text = text
    End Sub

    Private Delegate Sub SetControlSelectedItemInvoker(ByVal ctl As ComboBox, ByVal [text] As String)
    Private Sub SetSelectedItem(ByVal ctl As ComboBox, ByVal [text] As String)
        ctl.SelectedItem = text
    End Sub

    ''' <summary>
    ''' The thread is created first but started only after the callsign and lookup type are set, so
    ''' Execute reads the current values.
    ''' </summary>
    Private Sub DoLookup()
        Dim lookupThread As New Threading.Thread(AddressOf OLookup.Execute)
        OLookup.Callsing = edcall.Text
        OLookup.LookupType = ClsGlobal.mySettings.LookUpType
        lookupThread.Start()
    End Sub

    ''' <summary>
    ''' Computes the same distance and bearing as the lookup path, but from a grid typed by hand.
    ''' </summary>
    Private Sub Edgrid_Leave(sender As Object, e As EventArgs) Handles edgrid.Leave
        If edgrid.Text = "" Then Exit Sub
        Dim km As String = CInt(MaidenheadLocator.Distance(ClsGlobal.mySettings.Grid, edgrid.Text)).ToString()
        Dim deg As String = CInt(MaidenheadLocator.Azimuth(ClsGlobal.mySettings.Grid, edgrid.Text)).ToString()
        lblGeo.Text = km & " KM @ " & deg & " Degrees"
        lblGeo.Left = btnClear.Left - lblGeo.Width
    End Sub

    ''' <summary>
    ''' Each ADIF field is written as &lt;NAME:length&gt;value, where length counts the value's
    ''' characters, so a five-character user gives "&lt;EQSL_USER:5&gt;". The QTH nickname is added
    ''' only when set, and the header ends at &lt;EOH&gt;.
    ''' </summary>
    Private Sub RealTimeEQSL()
        Dim EqslData As New ArrayList
        Dim LogData As New ArrayList
        EqslData.Add("<ADIF_VER:4>2.00")
        EqslData.Add("<EQSL_USER:" & ClsGlobal.mySettings.EQSLuser.Length.ToString() & ">" & ClsGlobal.mySettings.EQSLuser)
        EqslData.Add("<EQSL_PSWD:" & ClsGlobal.mySettings.EQSLPass.Length.ToString() & ">" & ClsGlobal.mySettings.EQSLPass)
        If Not ClsGlobal.mySettings.EQSLQTHName = "" Then EqslData.Add("<APP_EQSL_QTH_NICKNAME:" & ClsGlobal.mySettings.EQSLQTHName.Length.ToString() & ">" & ClsGlobal.mySettings.EQSLQTHName)
        EqslData.Add("<EOH>")

        ' Selects only the row with the highest pkey, taken as the record BtnLog_Click just added.
        Dim cmd As String = "SELECT * from " & ClsGlobal.mySettings.Logname & " order by pkey desc limit 1"
        Dim Rows As DataTable
        Dim myDataRow As DataRow
        Rows = myData.GetDataTable(cmd, ClsGlobal.mySettings.DataBaseName, ClsGlobal.mySettings.Logname)
        For Each myDataRow In Rows.Rows
            EqslData.Add(ClsGlobal.DoRowToADIF(myDataRow))
        Next

        Dim str As String = ""
        For Each item As String In EqslData
            str &= item
        Next

        ' The joined ADIF text, after FlushADIFSymbols, is itself the address opened with a GET
        ' request.
        Dim tempstr As String = ClsGlobal.FlushADIFSymbols(str)
        Dim client As New WebClient
        client.Headers.Add("user-agent", "Mozilla/4.0 (compatible; MSIE 6.0; Windows NT 5.2; .NET CLR 1.0.3705;)")
        Dim data As Stream = client.OpenRead(tempstr)
        Dim reply As String = New StreamReader(data).ReadToEnd()
        data.Close()

        ' Success is judged only by the reply containing the one-record-added text; any other
        ' reply is shown in full.
        If Not reply.Contains("1 out of 1 records added") Then
            str = "An error has occured sending data to the EQSL server" & vbNewLine
            str &= "The server returned the follow message" & vbNewLine
            str &= reply
            MessageBox.Show(str, "EQSL Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End If

    End Sub

    ''' <summary>
    ''' Only the background colour is reapplied; font and foreground colour keep the values set at
    ''' load.
    ''' </summary>
    Public Sub ChangeColors()
        BackColor = ClsGlobal.mySettings.FormBackground
    End Sub

End Class
