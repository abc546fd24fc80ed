''' <summary>
''' The station's own details: call, name, address, grid and award numbers. Written on OK only;
''' the caller saves the settings.
''' </summary>
Public Class PersonalCocnfig

    Private Sub PersonalCocnfig_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' When no properties have been stored yet, the window keeps its designer layout;
        ' FormClosing stores them on each close.
        If mySettings.PersonalConfigProps IsNot Nothing Then
            ReadFormProperties(mySettings.PersonalConfigProps, Me)
        End If
        Me.Icon = Form1.Icon
        Me.Font = mySettings.FormFont
        Me.BackColor = mySettings.FormBackground
        Me.ForeColor = mySettings.LogLabelFontColor

        ' The values are shown exactly as stored; trimming happens only on OK.
        txtCallsign.Text = mySettings.Callsign
        txtFirstName.Text = mySettings.FirstName
        txtLastName.Text = mySettings.LastName
        txtAddress.Text = mySettings.Address
        txtQTH.Text = mySettings.QTH
        txtCounty.Text = mySettings.County
        txtZipCode.Text = mySettings.ZipCode
        txtGrid.Text = mySettings.Grid
        txtEmail.Text = mySettings.Email
        txtWebSite.Text = mySettings.WebSite
        txtTenTen.Text = mySettings.TenTen
        txtVP.Text = mySettings.VP
        txtEPC.Text = mySettings.EPC
        txtP070.Text = mySettings.P070
        txtMDG30.Text = mySettings.MDG30
        txtDMC.Text = mySettings.DMC
        txtCWID.Text = mySettings.CWID
    End Sub

    Private Sub BtnOK_Click(sender As Object, e As EventArgs) Handles btnOK.Click
        ' Each value is only trimmed, never changed in case, so " k1abc " is stored as "k1abc".
        mySettings.Callsign = txtCallsign.Text.Trim
        mySettings.FirstName = txtFirstName.Text.Trim
        mySettings.LastName = txtLastName.Text.Trim
        mySettings.Address = txtAddress.Text.Trim
        mySettings.QTH = txtQTH.Text.Trim
        mySettings.County = txtCounty.Text.Trim
        mySettings.ZipCode = txtZipCode.Text.Trim
        ' The grid is kept in the same form as the log's grids (e.g. FN42aa).
        mySettings.Grid = FormatGrid(txtGrid.Text.Trim)
        mySettings.Email = txtEmail.Text.Trim
        mySettings.WebSite = txtWebSite.Text.Trim
        mySettings.TenTen = txtTenTen.Text.Trim
        mySettings.VP = txtVP.Text.Trim
        mySettings.EPC = txtEPC.Text.Trim
        mySettings.P070 = txtP070.Text.Trim
        mySettings.MDG30 = txtMDG30.Text.Trim
        mySettings.DMC = txtDMC.Text.Trim
        mySettings.CWID = txtCWID.Text.Trim
    End Sub

    Private Sub PersonalCocnfig_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        ' The layout is saved on every close, whether or not OK wrote the details.
        SaveFormProperties(mySettings.PersonalConfigProps, Me)
    End Sub
End Class
