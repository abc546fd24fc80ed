''' <summary>
''' The channel browser: one row for each of the modem's sub-channels 1 to 23, showing the text
''' each one decodes. While it is open Form1 keeps the sub-channels on and sends their text here;
''' a click on a row moves the main channel onto that row's signal.
''' </summary>
Public Class FrmPSKBrowser

    ''' <summary>
    ''' How much of each channel's latest text a row keeps.
    ''' </summary>
    Private Const RowTextLength As Integer = 120

    Private Sub FrmPSKBrowser_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        If mySettings.PSKBrowserProps IsNot Nothing Then
            ReadFormProperties(mySettings.PSKBrowserProps, Me)
        End If
        Me.Icon = Form1.Icon
        Me.Font = mySettings.FormFont
        Me.BackColor = mySettings.FormBackground
        Me.ForeColor = mySettings.LogLabelFontColor

        dgvChannels.Columns.Add("Channel", "Ch")
        dgvChannels.Columns.Add("Freq", "Freq")
        dgvChannels.Columns.Add("RxText", "Text")
        dgvChannels.Columns(0).Width = 35
        dgvChannels.Columns(1).Width = 60
        dgvChannels.Columns(2).AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
        For idx As Integer = 1 To 23
            dgvChannels.Rows.Add(idx.ToString, "", "")
        Next

        ' Each sub-channel keeps to its own slot of the passband: Form1 puts a channel that
        ' drifts more than 110 Hz from its slot back there. The slots are 100 Hz apart from
        ' 350 Hz up, unless the program has set them already.
        If Form1.sublowerrFreq Is Nothing OrElse Form1.sublowerrFreq.Length < 24 Then
            ReDim Form1.sublowerrFreq(23)
        End If
        For idx As Integer = 1 To 23
            If Form1.sublowerrFreq(idx) = 0 Then Form1.sublowerrFreq(idx) = CShort(250 + idx * 100)
        Next
        Form1.EnableSubChannels(True)
    End Sub

    ''' <summary>
    ''' Adds one received character of sub-channel idx (1 to 23) to its row, with the backspace
    ''' and new line handling of the main receive window; a new line shows as a space.
    ''' </summary>
    Public Sub PostChar(ByVal ch As Integer, ByVal idx As Int16)
        If Me.IsDisposed OrElse idx < 1 OrElse idx > dgvChannels.Rows.Count Then Exit Sub
        If ch < 0 OrElse ch > 255 Then Exit Sub
        Dim row As DataGridViewRow = dgvChannels.Rows(idx - 1)
        Dim text As String = CStr(row.Cells(2).Value)
        If ch = 8 Then
            If text.Length > 0 Then text = text.Substring(0, text.Length - 1)
        ElseIf ch = 10 Then
            text &= " "
        Else
            text &= Chr(ch)
        End If
        If text.Length > RowTextLength Then text = text.Substring(text.Length - RowTextLength)
        row.Cells(2).Value = text
        row.Cells(1).Value = Form1.mm.wRxCarrier(idx).ToString
    End Sub

    Private Sub DgvChannels_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles dgvChannels.CellClick
        If e.RowIndex >= 0 Then Form1.SetChannel0(e.RowIndex + 1)
    End Sub

    Private Sub FrmPSKBrowser_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        SaveFormProperties(mySettings.PSKBrowserProps, Me)
        Form1.EnableSubChannels(False)
        ' The channel windows' menu items were disabled when the browser opened.
        For k As Integer = 0 To 7
            Form1.mnuCTXPopWF.Items(k).Enabled = True
        Next
    End Sub
End Class
