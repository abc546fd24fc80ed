''' <summary>
''' The EQSL settings: user, password, QTH nickname and the upload of each logged QSO. The fields
''' are written on OK only; the caller saves the settings.
''' </summary>
Public Class frmeqslvb

    Private Sub Frmeqslvb_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.Icon = Form1.Icon
        Me.Font = mySettings.FormFont
        Me.BackColor = mySettings.FormBackground
        Me.ForeColor = mySettings.LogLabelFontColor

        txtUser.Text = mySettings.EQSLuser
        txtPassword.Text = mySettings.EQSLPass
        txtQTHName.Text = mySettings.EQSLQTHName
        cbAutoUpload.Checked = mySettings.EQSLAutoUpload
    End Sub

    Private Sub BtnOK_Click(sender As Object, e As EventArgs) Handles btnOK.Click
        ' The password is kept as typed: the upload sends it as it is stored.
        mySettings.EQSLuser = txtUser.Text.Trim
        mySettings.EQSLPass = txtPassword.Text
        mySettings.EQSLQTHName = txtQTHName.Text.Trim
        mySettings.EQSLAutoUpload = cbAutoUpload.Checked
    End Sub
End Class
