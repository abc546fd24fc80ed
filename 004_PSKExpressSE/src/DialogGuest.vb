''' <summary>
''' Edits the guest operator's details. The caller fills the boxes and reads them back on OK.
''' </summary>
Public Class DialogGuest

    Private Sub DialogGuest_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.Icon = Form1.Icon
        Me.Font = mySettings.FormFont
        Me.BackColor = mySettings.FormBackground
        Me.ForeColor = mySettings.LogLabelFontColor
    End Sub
End Class
