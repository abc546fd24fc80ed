''' <summary>
''' Shows the QSL, EQSL and LOTW sent and received state of the call on the main window. Form1's
''' DoQSLStatus fills the boxes through the default instance; the window itself only displays them.
''' </summary>
Public Class frmQSLStatus

    Private Sub FrmQSLStatus_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.Icon = Form1.Icon
        Me.Font = mySettings.FormFont
        Me.BackColor = mySettings.FormBackground
        Me.ForeColor = mySettings.LogLabelFontColor
    End Sub

    Private Sub BtnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub
End Class
