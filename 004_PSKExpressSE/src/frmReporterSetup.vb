''' <summary>
''' The PSK Reporter settings: on or off, the server and the station reported as the receiver.
''' Written on OK only; the caller saves the settings and starts the reporter again.
''' </summary>
Public Class frmReporterSetup

    Private Sub FrmReporterSetup_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.Icon = Form1.Icon
        Me.Font = mySettings.FormFont
        Me.BackColor = mySettings.FormBackground
        Me.ForeColor = mySettings.LogLabelFontColor

        cbEnable.Checked = mySettings.Reporter_Enable
        txtHost.Text = mySettings.Reporter_Hostname
        nudPort.Value = Math.Max(nudPort.Minimum, Math.Min(nudPort.Maximum, mySettings.Reporter_Port))
        ' With nothing saved yet, the station's own call and grid are offered.
        txtCallsign.Text = If(String.IsNullOrEmpty(mySettings.Reporter_Callsign), mySettings.Callsign, mySettings.Reporter_Callsign)
        txtGrid.Text = If(String.IsNullOrEmpty(mySettings.Reproter_Grid), mySettings.Grid, mySettings.Reproter_Grid)
        txtAntenna.Text = mySettings.Reporter_Antenna
    End Sub

    Private Sub BtnOK_Click(sender As Object, e As EventArgs) Handles btnOK.Click
        mySettings.Reporter_Enable = cbEnable.Checked
        mySettings.Reporter_Hostname = txtHost.Text.Trim
        mySettings.Reporter_Port = CInt(nudPort.Value)
        mySettings.Reporter_Callsign = txtCallsign.Text.Trim
        mySettings.Reproter_Grid = txtGrid.Text.Trim
        mySettings.Reporter_Antenna = txtAntenna.Text.Trim
    End Sub
End Class
