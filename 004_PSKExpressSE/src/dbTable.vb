Imports System.Data.SQLite

''' <summary>
''' The members FillDataTable sets on the grid window (dataform.vb): the adapter, connection,
''' command, data set and query of one PKDB table. Edits are written back through the adapter's
''' command builder when the user leaves a row and when the window closes, as Logtable does.
''' </summary>
Partial Public Class dbTable
    Public da As SQLiteDataAdapter
    Public cn As SQLiteConnection
    Public cmd As SQLiteCommand
    Public ds As DataSet
    Public sql As String

    ''' <summary>
    ''' The grid the table is bound to.
    ''' </summary>
    Public ReadOnly Property dgv As DataGridView
        Get
            Return DataGridView1
        End Get
    End Property

    ''' <summary>
    ''' Writes the changed rows of the filled table back to the database.
    ''' </summary>
    Private Sub SaveChanges()
        If ds Is Nothing Then Exit Sub
        ' Mono's grid keeps a new row that is left without input; a row with nothing in it is dropped.
        For Each r As DataRow In ds.Tables(0).Select("", "", DataViewRowState.Added)
            If r.ItemArray.All(Function(v) IsDBNull(v)) Then r.Delete()
        Next
        If da IsNot Nothing AndAlso ds.HasChanges Then
            da.Update(ds, ds.Tables(0).TableName)
        End If
    End Sub

    ''' <summary>
    ''' Mono's grid fails to size its columns to all cells while they are being bound, so the
    ''' columns are sized once the binding is complete, to the same all-cells width. The grid
    ''' binds again when the window is first shown, which makes new columns: the key column,
    ''' hidden by FillDataTable, is hidden again then.
    ''' </summary>
    Private Sub BindingSource1_DataSourceChanged(sender As Object, e As EventArgs) Handles BindingSource1.DataSourceChanged
        DataGridView1.AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.None
    End Sub

    Private Sub DataGridView1_DataBindingComplete(sender As Object, e As DataGridViewBindingCompleteEventArgs) Handles DataGridView1.DataBindingComplete
        DataGridView1.AutoResizeColumns(DataGridViewAutoSizeColumnsMode.AllCells)
        If DataGridView1.Columns.Contains("pkey") Then DataGridView1.Columns("pkey").Visible = False
    End Sub

    Private Sub BindingSource1_CurrentChanged(sender As Object, e As EventArgs) Handles BindingSource1.CurrentChanged
        SaveChanges()
    End Sub

    Private Sub DbTable_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        ' An edit still open in the grid is ended first, so it counts as a change.
        Me.Validate()
        BindingSource1.EndEdit()
        If ds IsNot Nothing AndAlso ds.HasChanges Then
            If MessageBox.Show("Do you want to save the changes to this Table?", "Database Changes",
                               MessageBoxButtons.OKCancel, MessageBoxIcon.Exclamation) = DialogResult.OK Then
                SaveChanges()
            End If
        End If
        If cn IsNot Nothing Then cn.Close()
    End Sub
End Class
