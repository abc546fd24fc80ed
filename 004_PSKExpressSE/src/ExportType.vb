''' <summary>
''' Dialog for choosing between exporting the whole log or a date range, keeping the chosen bounds
''' as sortable "yyyy-MM-dd HH:mm:ss" strings in the two public fields for the caller to read after
''' it closes. Load restores saved window properties and applies the shared icon, font and colors,
''' and FormClosing stores the window properties again.
''' </summary>
Public Class ExportType
    ''' <summary>
    ''' These defaults span the complete log, so the bounds are already full-range if Button1 is
    ''' never clicked.
    ''' </summary>
    Public ExportDateStart As String = "1900-01-01 00:00:01"
    Public ExportDateStop As String = "2100-12-31 23:59:59"
    Public Sub New()

        Dim _culture As New System.Globalization.CultureInfo("en-US")

        ' Set the criture to en-us 
        ClsGlobal.SetDefaultCulture(New System.Globalization.CultureInfo("en-US"))
        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub

    Private Sub RbQSO_CheckedChanged(sender As Object, e As EventArgs) Handles rbQSO.CheckedChanged
        ' Both group boxes stay usable only while rbQSO is checked.
        GroupBox1.Enabled = rbQSO.Checked
        GroupBox2.Enabled = rbQSO.Checked
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        If rbComplete.Checked Then
            ExportDateStart = "1900-01-01 00:00:01" 'set default to complete logs
            ExportDateStop = "2100-12-31 23:59:59"

        Else
            ' Each part is zero-padded, so month 3 and day 5 become "03" and "05". The range
            ' starts at 00:00:01 on the first day and stops at 23:59:59 on the last, whatever the
            ' current culture.
            ExportDateStart = DateTimePicker1.Value.Year.ToString("D4") & "-" & DateTimePicker1.Value.Month.ToString("D2") & "-" & DateTimePicker1.Value.Day.ToString("D2") & " 00:00:01"
            ExportDateStop = DateTimePicker2.Value.Year.ToString("D4") & "-" & DateTimePicker2.Value.Month.ToString("D2") & "-" & DateTimePicker2.Value.Day.ToString("D2") & " 23:59:59"

        End If

    End Sub

    Private Sub ExportType_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        If mySettings.ExportTypeProps IsNot Nothing Then
            ClsGlobal.ReadFormProperties(mySettings.ExportTypeProps, Me)
        End If


        Me.Icon = Form1.Icon
        Me.Font = mySettings.FormFont
        Me.BackColor = mySettings.FormBackground
        Me.ForeColor = mySettings.LogLabelFontColor

    End Sub

    Private Sub ExportType_FormClosing(sender As Object, e As FormClosingEventArgs) Handles MyBase.FormClosing
        ' Saving on every close lets the next Load restore the same layout.
        ClsGlobal.SaveFormProperties(mySettings.ExportTypeProps, Me)
    End Sub
End Class
