''' <summary>
''' File > Import > Table: copies every QSO of one log table of the open database into another.
''' </summary>
Public Class TableCopy

    Private Sub TableCopy_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.Icon = Form1.Icon
        Me.Font = mySettings.FormFont
        Me.BackColor = mySettings.FormBackground
        Me.ForeColor = mySettings.LogLabelFontColor

        For Each t In myData.GetTables()
            cboSource.Items.Add(t)
            cboTarget.Items.Add(t)
        Next
        ' The QSOs go into the open log unless another is chosen.
        cboTarget.SelectedItem = mySettings.Logname
    End Sub

    Private Sub BtnCopy_Click(sender As Object, e As EventArgs) Handles btnCopy.Click
        Dim source As String = CStr(cboSource.SelectedItem)
        Dim target As String = CStr(cboTarget.SelectedItem)
        ' Table names go into the SQL text, so only names that pass the program's own check do.
        If Not (CheckTableName(source) AndAlso CheckTableName(target)) Then
            lblResult.Text = "Choose a source and a target log."
        ElseIf source = target Then
            lblResult.Text = "The source and the target are the same log."
        Else
            Dim count As Integer = CopyQSOs(source, target)
            lblResult.Text = count.ToString & " QSOs copied from " & source & " into " & target & "."
        End If
    End Sub

    ''' <summary>
    ''' Appends the QSOs of source to target, both tables of the open database, and returns how
    ''' many were copied. The keys are not copied: target numbers its rows itself.
    ''' </summary>
    Friend Shared Function CopyQSOs(ByVal source As String, ByVal target As String) As Integer
        Dim dt As DataTable = myData.GetDataTable("select * from [" & source & "]", mySettings.DataBaseName, source)
        Dim batch As New List(Of String)
        For Each r As DataRow In dt.Rows
            Dim rec As New DataAccess.TLogRec
            rec.datetime = Field(r, "date_time")
            rec.Callsign = Field(r, "Callsign")
            rec.Name = Field(r, "Name")
            rec.RstRcv = Field(r, "RSTRCV")
            rec.RstSnt = Field(r, "RSTSNT")
            rec.Band = Field(r, "Band")
            rec.Mode = Field(r, "Mode")
            rec.Country = Field(r, "Country")
            rec.State = Field(r, "State")
            rec.County = Field(r, "County")
            rec.grid = Field(r, "Grid")
            rec.tenten = Field(r, "TenTen")
            rec.vp = Field(r, "VP")
            rec.epc = Field(r, "EPC")
            rec.p070 = Field(r, "P070")
            rec.dmg30 = Field(r, "DMG30")
            rec.dmc = Field(r, "DMC")
            rec.comments = Field(r, "Comments")
            rec.QSLSent = CInt(Val(Field(r, "QSLSent")))
            rec.QSLSentDate = Field(r, "QSLSentDate")
            rec.QSLRcvd = CInt(Val(Field(r, "QSLRcvd")))
            rec.QSLRcvdDate = Field(r, "QSLRcvdDate")
            rec.EQSLSent = CInt(Val(Field(r, "EQSLSent")))
            rec.EQSLSentDate = Field(r, "EQSLSentDate")
            rec.EQSLRcvd = CInt(Val(Field(r, "EQSLRcvd")))
            rec.EQSLRcvdDate = Field(r, "EQSLRcvdDate")
            rec.LOTWSent = CInt(Val(Field(r, "LOTWSent")))
            rec.LOTWSentDate = Field(r, "LOTWSentDate")
            rec.LOTWRcvd = CInt(Val(Field(r, "LOTWRcvd")))
            rec.LOTWRcvdDate = Field(r, "LOTWRcvdDate")
            rec.ExchangeSent = Field(r, "Exchange_Sent")
            rec.ExchangeRcvd = Field(r, "Exchange_Rcvd")
            batch.Add(myData.FormatRecord(rec, target))
        Next
        If batch.Count > 0 Then myData.ExecuteBatch(batch, mySettings.DataBaseName)
        Return batch.Count
    End Function

    ''' <summary>
    ''' The column's text, or "" where the row has no such column (an older log) or holds NULL.
    ''' </summary>
    Private Shared Function Field(ByVal r As DataRow, ByVal column As String) As String
        If Not r.Table.Columns.Contains(column) OrElse IsDBNull(r(column)) Then Return ""
        Return r(column).ToString
    End Function
End Class
