Imports System.Data.SQLite
Imports System.Data.Common
Imports Config
Public Class Logtable
    Public cn As SQLiteConnection
    Public da As SQLiteDataAdapter
    Public ds As DataSet
    Public cmd As SQLiteCommand
    Public sql As String
    Dim SelectedRow As Integer
    Dim filter As String
    Dim props As FormProps = mySettings.LogTableProps
    Dim NumberFields As String() = {"number", "pkey", "zone", "latitude", "longitude", "dxcc", "_points", "_mobile",
                                    "_dxcc", "submit_bar", "submit_digital", "submit_county"}
    Dim ColWidths() As Integer = New Integer() {137, 100, 100, 100, 100, 100, 100, 100, 100, 125, 100, 147, 100, 100, 100,
                          100, 100, 100, 100, 100, 100, 100, 100, 100, 100, 100, 100, 100, 100, 100,
                          100, 100, 100, 100, 100, 100, 100}
    Public Sub New()
        Dim myCI As New Globalization.CultureInfo("en-US")
        Dim ci As New System.Globalization.CultureInfo("en-US")
        SetDefaultCulture(ci)
        ' This call is required by the designer.
        InitializeComponent()
        ' Add any initialization after the InitializeComponent() call.
        ' Mono sizes a tool strip text box by its text, which leaves the empty filter box no width:
        ' it keeps the designer's 100.
        txtFilter.TextBox.MinimumSize = New Size(100, 0)
    End Sub
    Private Sub Logtable_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        If props IsNot Nothing Then
            ReadFormProperties(props, Me)
        End If
        Me.Icon = Form1.Icon
        Me.Font = mySettings.FormFont
        Me.BackColor = mySettings.FormBackground
        Me.ForeColor = mySettings.LogLabelFontColor
    End Sub
    Private Sub Logtable_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        Dim cb As SQLiteCommandBuilder
        ' ds, da and cn are set only by RefreshData, so it has to run before the form closes.
        If ds.HasChanges Then
            Dim rvalue As DialogResult
            rvalue = MessageBox.Show("Do you want to save the changes to this Table?", "Database Changes",
            MessageBoxButtons.OKCancel, MessageBoxIcon.Exclamation)
            If rvalue = DialogResult.OK Then
                cb = New SQLiteCommandBuilder(da)
                da.Update(ds, mySettings.Logname)
            End If
        End If
        cn.Close()
        SaveFormProperties(mySettings.LogTableProps, Me)
    End Sub
    Private Sub BtnUpdate_Click(sender As Object, e As EventArgs) Handles btnUpdate.Click
        Cursor = Cursors.AppStarting
        Dim cb As New SQLiteCommandBuilder(da)
        da.Update(ds, mySettings.Logname)
        Cursor = Cursors.Default
    End Sub
    Private Sub ToolStripButton1_Click(sender As Object, e As EventArgs) Handles ToolStripButton1.Click
        Dim ans = MessageBox.Show("Export as CSV, Click Yes, Export as ADIF, Click No, Otherwise Click Cancel",
                                  "Export Table", MessageBoxButtons.YesNoCancel, MessageBoxIcon.Information)
        If ans = DialogResult.Yes Then
            ExportCSV(dgv)
        ElseIf ans = DialogResult.No Then
            ' This passes the filter string built from the column list, which is Nothing while
            ' none is applied.
            ExportADIF(dgv, filter)
        End If
    End Sub
    Private Sub BtnFilter_Click(sender As Object, e As EventArgs) Handles btnFilter.Click
        If btnFilter.Checked Then
            btnFilter.Text = "Filter ON"
            txtFilter.Enabled = True
            cboFilter.Enabled = True
        Else
            btnFilter.Text = "Filter OFF"
            txtFilter.Enabled = False
            cboFilter.Enabled = False
            BindingSource1.Filter = String.Empty
            filter = Nothing
            txtFilter.Clear()
            cboFilter.Text = String.Empty
        End If
    End Sub
    Private Sub CboFilter_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboFilter.SelectedIndexChanged
        If txtFilter.Text <> String.Empty Then
            ' Number columns match exactly and all others by substring. For example, dxcc with 291
            ' gives "dxcc=291", and call with K1 gives "call LIKE '%K1%'". Text that is no number
            ' counts as 0 in a number column, and an apostrophe is doubled inside the quotes. The
            ' filter is rebuilt only when the column choice changes.
            If NumberFields.Contains(cboFilter.SelectedItem) Then
                filter = cboFilter.SelectedItem + "=" & Val(txtFilter.Text)
            Else
                filter = cboFilter.SelectedItem + " LIKE '%" + txtFilter.Text.Replace("'", "''") + "%'"
            End If
            BindingSource1.Filter = filter
        End If
    End Sub
    Private Sub DataGridView1_CellMouseDown(sender As Object, e As DataGridViewCellMouseEventArgs) Handles dgv.CellMouseDown
        If e.Button = MouseButtons.Right Then
            SelectedRow = e.RowIndex
            ' This makes the right-clicked row current before the context menu opens.
            BindingNavigator1.BindingSource.Position = e.RowIndex
        End If
    End Sub
    Private Sub Logtable_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        If mySettings.LogTableProps IsNot Nothing Then
            ' A nonzero saved width counts as True and means a saved size and position exist.
            If props.width Then
                Me.Top = props.top
                Me.Left = props.left
                Me.Height = props.height
                Me.Width = props.width
                Me.FormBorderStyle = props.BorderStyle
            End If
        End If
        ' Widths are applied by column position from ColWidths, which holds 37 entries.
        For c = 0 To dgv.Columns.Count - 1
            dgv.Columns(c).Width = ColWidths(c)
        Next
    End Sub
    Public Sub RefreshData()
        Me.Text = mySettings.Logname
        sql = "select * from " + mySettings.Logname + " order by date_time DESC"
        cn = New SQLiteConnection("Data Source=" + mySettings.DataBaseName)
        cn.Open()
        cmd = New SQLiteCommand(sql, cn)
        da = New SQLiteDataAdapter(cmd)
        ' The builder gives the adapter its insert, update and delete commands, and da.Update in
        ' the other handlers relies on it.
        Dim cb As New SQLiteCommandBuilder(da)
        ds = New DataSet
        da.Fill(ds, mySettings.Logname)
        BindingSource1.DataSource = ds.Tables(mySettings.Logname)
        BindingNavigator1.BindingSource = BindingSource1
        dgv.DataSource = BindingSource1
        ' The table needs pkey and DMG30 columns, because a missing name makes the column lookup
        ' return Nothing.
        dgv.Columns("pkey").Visible = False
        ' The adapter reopens a closed connection for each Update, so the connection can stay
        ' closed between saves.
        cn.Close()
        ' A refresh lists the columns anew.
        cboFilter.Items.Clear()
        For c = 0 To dgv.Columns.Count - 1
            cboFilter.Items.Add(dgv.Columns(c).Name)
        Next
        Me.Text = "Logbook for " + mySettings.Logname + " -- " + dgv.RowCount.ToString + " Records"
        dgv.Columns("DMG30").HeaderText = "30MDG"
    End Sub
    ''' <summary>
    ''' Any pending edit is written to the database as soon as the current row changes, so moving
    ''' between rows saves without pressing Update.
    ''' </summary>
    Private Sub BindingSource1_CurrentChanged(sender As Object, e As EventArgs) Handles BindingSource1.CurrentChanged
        ' Mono's grid keeps a new row that is left without input; a row with no call is dropped.
        For Each r As DataRow In ds.Tables(mySettings.Logname).Select("Callsign IS NULL", "", DataViewRowState.Added)
            r.Delete()
        Next
        If ds.HasChanges Then
            ' Update DB
            da.Update(ds, mySettings.Logname)
        End If
    End Sub

    ''' <summary>
    ''' Uploads the right-clicked QSO to eQSL with the account's header, as the floating log's
    ''' real-time upload does.
    ''' </summary>
    Private Sub SendToEQSLToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SendToEQSLToolStripMenuItem.Click
        If SelectedRow < 0 OrElse SelectedRow >= dgv.Rows.Count OrElse dgv.Rows(SelectedRow).IsNewRow Then Exit Sub
        Dim row As DataRowView = dgv.Rows(SelectedRow).DataBoundItem
        Dim adif As String = "<ADIF_VER:4>2.00"
        adif &= "<EQSL_USER:" & Len(mySettings.EQSLuser).ToString() & ">" & mySettings.EQSLuser
        adif &= "<EQSL_PSWD:" & Len(mySettings.EQSLPass).ToString() & ">" & mySettings.EQSLPass
        If Len(mySettings.EQSLQTHName) > 0 Then adif &= "<APP_EQSL_QTH_NICKNAME:" & mySettings.EQSLQTHName.Length.ToString() & ">" & mySettings.EQSLQTHName
        adif &= "<EOH>" & DoRowToADIF(row.Row)
        If SendEQSL(adif) Then MessageBox.Show("The QSO with " & row("Callsign").ToString & " was sent to EQSL", "EQSL")
    End Sub
End Class
