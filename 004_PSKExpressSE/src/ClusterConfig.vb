''' <summary>
''' The DX cluster settings: the telnet address and login, and the serial TNC used when the
''' address names localhost. Written on OK only; the caller saves the settings.
''' </summary>
Public Class ClusterConfig

    ''' <summary>
    ''' The rates are kept as strings so that SelectedItem can match TNCBaud.ToString on load and be
    ''' turned back with CInt on OK; a saved rate that is not in this list, such as 14400, leaves
    ''' nothing selected and the load falls back to "9600".
    ''' </summary>
    Private ReadOnly BaudRates() As String = {"1200", "2400", "4800", "9600", "19200", "38400", "57600", "115200"}
    Private ReadOnly Parities() As String = {"None", "Odd", "Even", "Mark", "Space"}

    ''' <summary>
    ''' The saved window position is applied only when one exists; the icon, font and colours always
    ''' come from the global settings.
    ''' </summary>
    Private Sub ClusterConfig_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        If mySettings.ClusterConfigProps IsNot Nothing Then
            ReadFormProperties(mySettings.ClusterConfigProps, Me)
        End If
        Me.Icon = Form1.Icon
        Me.Font = mySettings.FormFont
        Me.BackColor = mySettings.FormBackground
        Me.ForeColor = mySettings.LogLabelFontColor

        txtAddress.Text = mySettings.ClusterAddress
        txtUserID.Text = mySettings.ClusterUserID
        txtPassword.Text = mySettings.ClusterPassword

        ' The port list is the ports ClsGlobal found plus "None"; a saved port that is no longer
        ' present matches no item, SelectedIndex stays -1, and the next check selects "None".
        cboTNCPort.Items.AddRange(ClsGlobal.Comports)
        cboTNCPort.Items.Add("None")
        cboTNCPort.SelectedItem = mySettings.TNCPortName
        If cboTNCPort.SelectedIndex < 0 Then cboTNCPort.SelectedItem = "None"

        cboTNCBaud.Items.AddRange(BaudRates)
        cboTNCBaud.SelectedItem = mySettings.TNCBaud.ToString
        If cboTNCBaud.SelectedIndex < 0 Then cboTNCBaud.SelectedItem = "9600"

        ' Nothing saved yet (0) means the usual 8 data bits.
        nudTNCBits.Value = Math.Max(nudTNCBits.Minimum, Math.Min(nudTNCBits.Maximum, If(mySettings.TNCBits = 0, 8, mySettings.TNCBits)))

        ' The parity is kept as the name of a System.IO.Ports.Parity value.
        cboTNCParity.Items.AddRange(Parities)
        cboTNCParity.SelectedItem = mySettings.TNCParity
        If cboTNCParity.SelectedIndex < 0 Then cboTNCParity.SelectedItem = "None"

        ' The stored stop bits are clamped into the control's range, so a 0 from settings never
        ' saved becomes the control's minimum.
        nudTNCStop.Value = Math.Max(nudTNCStop.Minimum, Math.Min(nudTNCStop.Maximum, mySettings.TNCStop))
        cbTNCRTS.Checked = mySettings.TNCRTSEnable
        cbTNCDTR.Checked = mySettings.TNCDTREnable
    End Sub

    ''' <summary>
    ''' Load always leaves an item selected in each list, so these conversions get a value; the
    ''' address and user ID are trimmed, the password is kept exactly as typed.
    ''' </summary>
    Private Sub BtnOK_Click(sender As Object, e As EventArgs) Handles btnOK.Click
        mySettings.ClusterAddress = txtAddress.Text.Trim
        mySettings.ClusterUserID = txtUserID.Text.Trim
        mySettings.ClusterPassword = txtPassword.Text
        mySettings.TNCPortName = CStr(cboTNCPort.SelectedItem)
        mySettings.TNCBaud = CInt(cboTNCBaud.SelectedItem)
        mySettings.TNCBits = CInt(nudTNCBits.Value)
        mySettings.TNCParity = CStr(cboTNCParity.SelectedItem)
        mySettings.TNCStop = CInt(nudTNCStop.Value)
        mySettings.TNCRTSEnable = cbTNCRTS.Checked
        mySettings.TNCDTREnable = cbTNCDTR.Checked
    End Sub

    ''' <summary>
    ''' The window position is saved on every close, whether or not OK was pressed.
    ''' </summary>
    Private Sub ClusterConfig_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        SaveFormProperties(mySettings.ClusterConfigProps, Me)
    End Sub
End Class
