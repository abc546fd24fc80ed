''' <summary>
''' Shows and saves the registration details that clsRegistration keeps. It makes no key and
''' checks none: whether the program counts as registered stays as clsRegistration holds it.
''' </summary>
Public Class frmRegistration

    Private Sub FrmRegistration_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.Icon = Form1.Icon
        Me.Font = mySettings.FormFont
        Me.BackColor = mySettings.FormBackground
        Me.ForeColor = mySettings.LogLabelFontColor
        MyRegistration.ReadValues()
        txtCallsign.Text = MyRegistration.Callsign
        txtFirstName.Text = MyRegistration.FirstName
        txtLastName.Text = MyRegistration.LastName
        txtEmail.Text = MyRegistration.EmailAddress
        lblStatus.Text = If(MyRegistration.Registered, "Registered", "Not registered")
    End Sub

    Private Sub BtnOK_Click(sender As Object, e As EventArgs) Handles btnOK.Click
        MyRegistration.Callsign = txtCallsign.Text.Trim.ToUpper
        MyRegistration.FirstName = txtFirstName.Text.Trim
        MyRegistration.LastName = txtLastName.Text.Trim
        MyRegistration.EmailAddress = txtEmail.Text.Trim
        MyRegistration.SaveValues()
        Me.DialogResult = DialogResult.OK
    End Sub
End Class
