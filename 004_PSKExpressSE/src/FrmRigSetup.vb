''' <summary>
''' The radio settings: CAT control on or off and the audio frequency that "Center in Passband"
''' moves a signal to. Written on OK only; the rig program's own dialog sets up the rig itself.
''' </summary>
Public Class FrmRigSetup

    Private Sub FrmRigSetup_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        If mySettings.RigSetupProps IsNot Nothing Then
            ReadFormProperties(mySettings.RigSetupProps, Me)
        End If
        Me.Icon = Form1.Icon
        Me.Font = mySettings.FormFont
        Me.BackColor = mySettings.FormBackground
        Me.ForeColor = mySettings.LogLabelFontColor

        cbRadioEnable.Checked = mySettings.RadioEnable
        nudCenterFreq.Value = Math.Max(nudCenterFreq.Minimum, Math.Min(nudCenterFreq.Maximum, mySettings.CenterFrequency))
    End Sub

    Private Sub BtnOK_Click(sender As Object, e As EventArgs) Handles btnOK.Click
        mySettings.RadioEnable = cbRadioEnable.Checked
        mySettings.CenterFrequency = CInt(nudCenterFreq.Value)
    End Sub

    Private Sub FrmRigSetup_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        SaveFormProperties(mySettings.RigSetupProps, Me)
    End Sub
End Class
