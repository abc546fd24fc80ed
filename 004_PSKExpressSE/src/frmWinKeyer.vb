''' <summary>
''' The WinKeyer settings: the COM port the keyer is on, or None. Written on OK only; the caller
''' saves the settings.
''' </summary>
Public Class frmWinKeyer

    Private Sub FrmWinKeyer_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.Icon = Form1.Icon
        Me.Font = mySettings.FormFont
        Me.BackColor = mySettings.FormBackground
        Me.ForeColor = mySettings.LogLabelFontColor

        cboPort.Items.AddRange(ClsGlobal.Comports)
        cboPort.Items.Add("None")
        ' A saved port that is no longer on the machine shows as None.
        cboPort.SelectedItem = mySettings.WinKeyCOMPort
        If cboPort.SelectedIndex < 0 Then cboPort.SelectedItem = "None"
    End Sub

    Private Sub BtnOK_Click(sender As Object, e As EventArgs) Handles btnOK.Click
        mySettings.WinKeyCOMPort = CStr(cboPort.SelectedItem)
    End Sub
End Class
