''' <summary>
''' The logging-program link's settings (LogClient's, kept in its own settings file), written on
''' OK only.
''' </summary>
Public Class frmLoggerSetup
    ''' <summary>
    ''' Must be set before the window is shown: Load reads every value from it without checking for
    ''' Nothing.
    ''' </summary>
    Public Logger As LogBridge.LogClient

    Private Sub FrmLoggerSetup_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.Icon = Form1.Icon
        Me.Font = mySettings.FormFont
        Me.BackColor = mySettings.FormBackground
        Me.ForeColor = mySettings.LogLabelFontColor
        txtHost.Text = Logger.Host
        txtPort.Text = Logger.Port.ToString
        cbSendMode.Checked = Logger.SendMode
        cbAutoTab.Checked = Logger.AutoTab
        cbAutoBand.Checked = Logger.AutoBand
        cbSuspendLocal.Checked = Logger.SuspendLocalLogging
        cbCATTransmit.Checked = Logger.CATTransmit
        cbShowPrevious.Checked = Logger.ShowPreviouslyWorked
        cbUpdateBandMode.Checked = Logger.UpdateBandMode
        cbHighlightDupe.Checked = Logger.HighlightDupe
        cbReadback.Checked = Logger.CallSignReadback
        cbShowDebug.Checked = Logger.ShowDebug
        ' Delay has to lie between udDelay's Minimum and Maximum, or setting Value throws and the
        ' rest of Load is not run.
        udDelay.Value = Logger.Delay
    End Sub

    Private Sub BtnOK_Click(sender As Object, e As EventArgs) Handles btnOK.Click
        ' IsNumeric accepts any number form, so "8080.5" passes and CInt rounds it to the even
        ' 8080, while a value beyond Integer range passes here but throws in CInt.
        If Not IsNumeric(txtPort.Text) Then
            MessageBox.Show(Me, "The port must be a number.", Text)
            ' The check runs before any assignment, so a rejected port leaves Logger untouched and
            ' the dialog open.
            Exit Sub
        End If
        Logger.Host = txtHost.Text.Trim
        Logger.Port = CInt(txtPort.Text)
        Logger.SendMode = cbSendMode.Checked
        Logger.AutoTab = cbAutoTab.Checked
        Logger.AutoBand = cbAutoBand.Checked
        Logger.SuspendLocalLogging = cbSuspendLocal.Checked
        Logger.CATTransmit = cbCATTransmit.Checked
        Logger.ShowPreviouslyWorked = cbShowPrevious.Checked
        Logger.UpdateBandMode = cbUpdateBandMode.Checked
        Logger.HighlightDupe = cbHighlightDupe.Checked
        Logger.CallSignReadback = cbReadback.Checked
        Logger.ShowDebug = cbShowDebug.Checked
        Logger.Delay = CInt(udDelay.Value)
        Me.DialogResult = DialogResult.OK
    End Sub
End Class
