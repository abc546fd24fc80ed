''' <summary>
''' Shows, for one band and one country or US state, the callsign from the first result row for each
''' of the rtty, psk and mfsk modes under four categories: ARRL, Ten-Ten, EPC and 070. Execute
''' receives a clsWKD, shows the form once and starts a background thread on DoWork. That thread at
''' once re-enters DoWork on the UI thread through Invoke, so the queries and grid updates all run
''' there. DoWork keeps its argument in Worked_stru, fills each SQL template by text substitution,
''' runs it through Worked_stru.da.GetDataTable and adds one grid row per category. Form layout and
''' style are restored on Load and saved on FormClosing through mySettings.
''' </summary>
Public Class FrmWorked
    ''' <summary>
    ''' Query templates. %band% and %DX% get SQL-escaped values, and the word table is replaced with
    ''' the table name. %mode is replaced without its trailing %, so mode like '%mode%' becomes mode
    ''' like 'psk%', a prefix match on any mode value beginning with psk. The dx variants match the
    ''' country column; the us variants match state.
    ''' </summary>
    Dim arrldxsql As String = "select callsign,qslrcvddate,eqslrcvddate,lotwrcvddate from table " & _
                                   "where band='%band%' and mode like '%mode%' and country ='%DX%'"
    Dim arrlussql As String = "select callsign,qslrcvddate,eqslrcvddate,lotwrcvddate from table " & _
                                   "where band='%band%' and mode like '%mode%' and state= '%DX%'"

    ''' <summary>
    ''' Same select as the ARRL pair, plus a filter that keeps only rows whose tenten column is not
    ''' empty; the epc and p070 pairs below follow the same pattern with their own columns.
    ''' </summary>
    Dim tentendxsql = "select callsign,qslrcvddate,eqslrcvddate,lotwrcvddate from table " & _
                                   "where band='%band%' and mode like '%mode%' and country ='%DX%' and " & _
                                   "tenten !=''"
    Dim tentenussql = "select callsign,qslrcvddate,eqslrcvddate,lotwrcvddate from table " & _
                                   "where band='%band%' and mode like '%mode%' and state ='%DX%' and tenten != '';"

    Dim epcdxsql As String = "select callsign,qslrcvddate,eqslrcvddate,lotwrcvddate from table " &
                                  "where band='%band%' and mode like '%mode%' and country='%DX%' and " &
                                  "epc != ''"
    Dim epcussql As String = "select callsign,qslrcvddate,eqslrcvddate,lotwrcvddate from table " &
                                   "where band='%band%' and mode like '%mode%' and state ='%DX%' and " &
                                   "epc != ''"

    Dim p070dxsql As String = "select callsign,qslrcvddate,eqslrcvddate,lotwrcvddate from table " &
                                  "where band='%band%' and mode like '%mode%' and country = '%DX%' and " &
                                  "p070 != ''"
    Dim p070ussql As String = "select callsign,qslrcvddate,eqslrcvddate,lotwrcvddate from table " &
                                   "where band='%band%' and mode like '%mode%' and state = '%DX%' and " &
                                   "p070 != ''"

    ''' <summary>
    ''' True while the form is shown, so Execute calls Show only once; FormClosing sets it back to
    ''' False.
    ''' </summary>
    Dim isShowing As Boolean = False

    ''' <summary>
    ''' Doubles each single quote so the value stays inside its quoted SQL literal, e.g. O'Hare
    ''' becomes O''Hare; Nothing is passed back unchanged. Only band and the country or state go
    ''' through it; the mode constants and the table name are inserted as they are.
    ''' </summary>
    Private Shared Function SqlEscape(value As String) As String
        If value Is Nothing Then Return value
        Return value.Replace("'", "''")
    End Function

    ''' <summary>
    ''' Runs twelve queries (four categories times three modes) and rebuilds the grid from them.
    ''' c.state must not be Nothing, because each branch calls Equals on it; an empty state selects
    ''' the country templates.
    ''' </summary>
    Private Sub DoWork(c As clsWKD)
        ' Invoke blocks the worker thread until the UI-thread run of DoWork has finished, and then
        ' the worker returns; the database queries below therefore run on the UI thread as well.
        If Me.InvokeRequired Then
            Me.Invoke(New Action(Of clsWKD)(AddressOf DoWork), c)
            Return
        End If

        ' The query building and the Invoke lambdas below read this field rather than c.
        Worked_stru = c
        ' Execute starts this on a worker thread, which hands it to the UI thread above, so calls
        ' made in quick succession run one after another.
        Invoke(Sub() DataGridView1.Rows.Clear())
        Invoke(Sub() lblBand.Text = Worked_stru.band)

        Dim rttysql, pskSql, mfsksql As String
        Dim rttyRow, pskrow, mfskrow As DataTable
        ' An empty state means a DX entity: match on country and label with the country alone.
        ' Otherwise match on state and label as country:state, e.g. United States:OH.
        If Worked_stru.state.Equals("") Then
            ' With band 20m and country Japan this gives ... where band='20m' and mode like
            ' 'rtty%' and country ='Japan', run against Worked_stru.table.
            rttysql = arrldxsql.Replace("%band%", SqlEscape(Worked_stru.band)).Replace("%mode", "rtty").Replace("%DX%", SqlEscape(Worked_stru.country)).Replace("table", Worked_stru.table)
            rttyRow = Worked_stru.da.GetDataTable(rttysql, Worked_stru.database, Worked_stru.table)

            pskSql = arrldxsql.Replace("%band%", SqlEscape(Worked_stru.band)).Replace("%mode", "psk").Replace("%DX%", SqlEscape(Worked_stru.country)).Replace("table", Worked_stru.table)
            pskrow = Worked_stru.da.GetDataTable(pskSql, Worked_stru.database, Worked_stru.table)

            mfsksql = arrldxsql.Replace("%band%", SqlEscape(Worked_stru.band)).Replace("%mode", "mfsk").Replace("%DX%", SqlEscape(Worked_stru.country)).Replace("table", Worked_stru.table)
            mfskrow = Worked_stru.da.GetDataTable(mfsksql, Worked_stru.database, Worked_stru.table)
            Invoke(Sub() lblQTH.Text = Worked_stru.country)
        Else
            rttysql = arrlussql.Replace("%band%", SqlEscape(Worked_stru.band)).Replace("%mode", "rtty").Replace("%DX%", SqlEscape(Worked_stru.state)).Replace("table", Worked_stru.table)
            rttyRow = Worked_stru.da.GetDataTable(rttysql, Worked_stru.database, Worked_stru.table)

            pskSql = arrlussql.Replace("%band%", SqlEscape(Worked_stru.band)).Replace("%mode", "psk").Replace("%DX%", SqlEscape(Worked_stru.state)).Replace("table", Worked_stru.table)
            pskrow = Worked_stru.da.GetDataTable(pskSql, Worked_stru.database, Worked_stru.table)

            mfsksql = arrlussql.Replace("%band%", SqlEscape(Worked_stru.band)).Replace("%mode", "mfsk").Replace("%DX%", SqlEscape(Worked_stru.state)).Replace("table", Worked_stru.table)
            mfskrow = Worked_stru.da.GetDataTable(mfsksql, Worked_stru.database, Worked_stru.table)
            Invoke(Sub() lblQTH.Text = Worked_stru.country & ":" & Worked_stru.state)
        End If
        ' Each grid row is built as one comma-joined string: the category label, then the rtty,
        ' psk and mfsk callsigns. Only the first result row of each query is used. An empty result
        ' still adds its field, so later values keep their positions.
        Dim row As String = "ARRL,"
        'Populate an Array
        If rttyRow.Rows.Count > 0 Then
            row += rttyRow.Rows(0)("callsign") + ","
        Else
            row &= ","
        End If

        If pskrow.Rows.Count > 0 Then
            row += pskrow.Rows(0)("callsign") + ","
        Else
            row &= ","
        End If

        If mfskrow.Rows.Count > 0 Then
            row += mfskrow.Rows(0)("callsign")
        Else
            row &= ""
        End If
        ' Split turns, for example, ARRL,,K1ABC, (no rtty or mfsk match) into the four values
        ' ARRL, empty, K1ABC and empty, which fill the new row's cells in order.
        Invoke(Sub() DataGridView1.Rows.Add(row.Split(",")))


        'Repeat for 10-10
        If Worked_stru.state.Equals("") Then
            ' Same query-and-row sequence as ARRL, using the Ten-Ten templates; lblQTH was already
            ' set above, so this branch and the later ones only query.
            rttysql = tentendxsql.Replace("%band%", SqlEscape(Worked_stru.band)).Replace("%mode", "rtty").Replace("%DX%", SqlEscape(Worked_stru.country)).Replace("table", Worked_stru.table)
            rttyRow = Worked_stru.da.GetDataTable(rttysql, Worked_stru.database, Worked_stru.table)

            pskSql = tentendxsql.Replace("%band%", SqlEscape(Worked_stru.band)).Replace("%mode", "psk").Replace("%DX%", SqlEscape(Worked_stru.country)).Replace("table", Worked_stru.table)
            pskrow = Worked_stru.da.GetDataTable(pskSql, Worked_stru.database, Worked_stru.table)

            mfsksql = tentendxsql.Replace("%band%", SqlEscape(Worked_stru.band)).Replace("%mode", "mfsk").Replace("%DX%", SqlEscape(Worked_stru.country)).Replace("table", Worked_stru.table)
            mfskrow = Worked_stru.da.GetDataTable(mfsksql, Worked_stru.database, Worked_stru.table)


        Else
            rttysql = tentenussql.Replace("%band%", SqlEscape(Worked_stru.band)).Replace("%mode", "rtty").Replace("%DX%", SqlEscape(Worked_stru.state)).Replace("table", Worked_stru.table)
            rttyRow = Worked_stru.da.GetDataTable(rttysql, Worked_stru.database, Worked_stru.table)

            pskSql = tentenussql.Replace("%band%", SqlEscape(Worked_stru.band)).Replace("%mode", "psk").Replace("%DX%", SqlEscape(Worked_stru.state)).Replace("table", Worked_stru.table)
            pskrow = Worked_stru.da.GetDataTable(pskSql, Worked_stru.database, Worked_stru.table)

            mfsksql = tentenussql.Replace("%band%", SqlEscape(Worked_stru.band)).Replace("%mode", "mfsk").Replace("%DX%", SqlEscape(Worked_stru.state)).Replace("table", Worked_stru.table)
            mfskrow = Worked_stru.da.GetDataTable(mfsksql, Worked_stru.database, Worked_stru.table)
        End If
        row = "Ten-Ten,"
        'Populate an Array
        If rttyRow.Rows.Count > 0 Then
            row += rttyRow.Rows(0)("callsign") + ","
        Else
            row &= ","
        End If

        If pskrow.Rows.Count > 0 Then
            row += pskrow.Rows(0)("callsign") + ","
        Else
            row &= ","
        End If

        If mfskrow.Rows.Count > 0 Then
            row += mfskrow.Rows(0)("callsign")
        Else
            row &= ""
        End If
        Invoke(Sub() DataGridView1.Rows.Add(row.Split(",")))

        If Worked_stru.state.Equals("") Then
            ' EPC pass, identical to the previous ones apart from the epc filter.
            rttysql = epcdxsql.Replace("%band%", SqlEscape(Worked_stru.band)).Replace("%mode", "rtty").Replace("%DX%", SqlEscape(Worked_stru.country)).Replace("table", Worked_stru.table)
            rttyRow = Worked_stru.da.GetDataTable(rttysql, Worked_stru.database, Worked_stru.table)

            pskSql = epcdxsql.Replace("%band%", SqlEscape(Worked_stru.band)).Replace("%mode", "psk").Replace("%DX%", SqlEscape(Worked_stru.country)).Replace("table", Worked_stru.table)
            pskrow = Worked_stru.da.GetDataTable(pskSql, Worked_stru.database, Worked_stru.table)

            mfsksql = epcdxsql.Replace("%band%", SqlEscape(Worked_stru.band)).Replace("%mode", "mfsk").Replace("%DX%", SqlEscape(Worked_stru.country)).Replace("table", Worked_stru.table)
            mfskrow = Worked_stru.da.GetDataTable(mfsksql, Worked_stru.database, Worked_stru.table)


        Else
            rttysql = epcussql.Replace("%band%", SqlEscape(Worked_stru.band)).Replace("%mode", "rtty").Replace("%DX%", SqlEscape(Worked_stru.state)).Replace("table", Worked_stru.table)
            rttyRow = Worked_stru.da.GetDataTable(rttysql, Worked_stru.database, Worked_stru.table)

            pskSql = epcussql.Replace("%band%", SqlEscape(Worked_stru.band)).Replace("%mode", "psk").Replace("%DX%", SqlEscape(Worked_stru.state)).Replace("table", Worked_stru.table)
            pskrow = Worked_stru.da.GetDataTable(pskSql, Worked_stru.database, Worked_stru.table)

            mfsksql = epcussql.Replace("%band%", SqlEscape(Worked_stru.band)).Replace("%mode", "mfsk").Replace("%DX%", SqlEscape(Worked_stru.state)).Replace("table", Worked_stru.table)
            mfskrow = Worked_stru.da.GetDataTable(mfsksql, Worked_stru.database, Worked_stru.table)
        End If

        row = "EPC,"
        'Populate an Array
        If rttyRow.Rows.Count > 0 Then
            row += rttyRow.Rows(0)("callsign") + ","
        Else
            row &= ","
        End If

        If pskrow.Rows.Count > 0 Then
            row += pskrow.Rows(0)("callsign") + ","
        Else
            row &= ","
        End If

        If mfskrow.Rows.Count > 0 Then
            row += mfskrow.Rows(0)("callsign")
        Else
            row &= ""
        End If
        Invoke(Sub() DataGridView1.Rows.Add(row.Split(",")))

        If Worked_stru.state.Equals("") Then
            ' 070 pass over the p070 templates; its grid row is labelled 070.
            rttysql = p070dxsql.Replace("%band%", SqlEscape(Worked_stru.band)).Replace("%mode", "rtty").Replace("%DX%", SqlEscape(Worked_stru.country)).Replace("table", Worked_stru.table)
            rttyRow = Worked_stru.da.GetDataTable(rttysql, Worked_stru.database, Worked_stru.table)

            pskSql = p070dxsql.Replace("%band%", SqlEscape(Worked_stru.band)).Replace("%mode", "psk").Replace("%DX%", SqlEscape(Worked_stru.country)).Replace("table", Worked_stru.table)
            pskrow = Worked_stru.da.GetDataTable(pskSql, Worked_stru.database, Worked_stru.table)

            mfsksql = p070dxsql.Replace("%band%", SqlEscape(Worked_stru.band)).Replace("%mode", "mfsk").Replace("%DX%", SqlEscape(Worked_stru.country)).Replace("table", Worked_stru.table)
            mfskrow = Worked_stru.da.GetDataTable(mfsksql, Worked_stru.database, Worked_stru.table)


        Else
            rttysql = p070ussql.Replace("%band%", SqlEscape(Worked_stru.band)).Replace("%mode", "rtty").Replace("%DX%", SqlEscape(Worked_stru.state)).Replace("table", Worked_stru.table)
            rttyRow = Worked_stru.da.GetDataTable(rttysql, Worked_stru.database, Worked_stru.table)

            pskSql = p070ussql.Replace("%band%", SqlEscape(Worked_stru.band)).Replace("%mode", "psk").Replace("%DX%", SqlEscape(Worked_stru.state)).Replace("table", Worked_stru.table)
            pskrow = Worked_stru.da.GetDataTable(pskSql, Worked_stru.database, Worked_stru.table)

            mfsksql = p070ussql.Replace("%band%", SqlEscape(Worked_stru.band)).Replace("%mode", "mfsk").Replace("%DX%", SqlEscape(Worked_stru.state)).Replace("table", Worked_stru.table)
            mfskrow = Worked_stru.da.GetDataTable(mfsksql, Worked_stru.database, Worked_stru.table)
        End If
        row = "070,"
        'Populate an Array
        If rttyRow.Rows.Count > 0 Then
            row += rttyRow.Rows(0)("callsign") + ","
        Else
            row &= ","
        End If

        If pskrow.Rows.Count > 0 Then
            row += pskrow.Rows(0)("callsign") + ","
        Else
            row &= ","
        End If

        If mfskrow.Rows.Count > 0 Then
            row += mfskrow.Rows(0)("callsign")
        Else
            row &= ""
        End If
        Invoke(Sub() DataGridView1.Rows.Add(row.Split(",")))


        ' Runs after all four rows are added, so the column widths fit the longest callsign in any
        ' category.
        Invoke(Sub() DataGridView1.AutoResizeColumns())
    End Sub
    ''' <summary>
    ''' Holds the request of the DoWork run in progress; each run overwrites it.
    ''' </summary>
    Private Worked_stru As clsWKD
    Public Sub Execute(c As clsWKD)

        ' A United States entry with no state has nothing to match, so no query runs and the grid
        ' keeps its previous contents. VB's = "" also treats a Nothing state as empty, so that
        ' case exits here too.
        If c.country = "United States" And c.state = "" Then Exit Sub
        ' Show is called only on the first request after the form opens or is closed; later
        ' requests only refresh the grid.
        If Not isShowing Then
            Me.Show()
            isShowing = True
        End If
        ' A background thread does not keep the process alive; Start passes c as the Object
        ' argument that DoWork receives as clsWKD.
        Dim myth As New System.Threading.Thread(AddressOf DoWork)
        myth.IsBackground = True
        myth.Start(c)

    End Sub

    Private Sub FrmWorked_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        ' Reset so that the next Execute calls Show again; the current layout is then saved into
        ' mySettings.FormWorkedProps.
        isShowing = False
        SaveFormProperties(mySettings.FormWorkedProps, Me)
    End Sub

    Private Sub FrmWorked_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Nothing on first use, in which case the designer layout stays.
        If mySettings.FormWorkedProps IsNot Nothing Then
            ReadFormProperties(mySettings.FormWorkedProps, Me)
        End If
        ' The icon is taken from Form1, and the font and colours from mySettings.
        Me.Icon = Form1.Icon
        Me.Font = mySettings.FormFont
        Me.BackColor = mySettings.FormBackground
        Me.ForeColor = mySettings.LogLabelFontColor

    End Sub

    Sub New()

        ' Runs before InitializeComponent, so the culture is set before any control is created.
        ClsGlobal.SetDefaultCulture(New System.Globalization.CultureInfo("en-US"))
        InitializeComponent()
        ' Add any initialization after the InitializeComponent() call.

    End Sub
End Class
