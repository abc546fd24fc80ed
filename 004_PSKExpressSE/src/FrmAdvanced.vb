''' <summary>
''' The advanced modem settings: sound FIFOs, waterfall display, filters, AFC and the mark cursor.
''' Written on OK only; the caller saves the settings and applies them to the modem.
''' </summary>
Public Class FrmAdvanced

    Private Sub FrmAdvanced_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        If mySettings.FormAdvanceProps IsNot Nothing Then
            ReadFormProperties(mySettings.FormAdvanceProps, Me)
        End If
        Me.Icon = Form1.Icon
        Me.Font = mySettings.FormFont
        Me.BackColor = mySettings.FormBackground
        Me.ForeColor = mySettings.LogLabelFontColor

        SetValue(nudFIFORX, mySettings.SoundFIFORX)
        SetValue(nudFIFOTX, mySettings.SoundFIFOTX)
        cbShowSync.Checked = mySettings.ShowSync
        cbShowErrMsg.Checked = mySettings.ShowErrMsg
        cbHPF.Checked = mySettings.HPFilter
        cbAGC.Checked = mySettings.AGC
        cbMFSKSquelch.Checked = mySettings.MFSKSquelch
        cbMFSKFrequency.Checked = mySettings.MFSKFrequency
        ' The modem takes the RTTY demodulator per channel as 0 (IIR) or 1 (FFT).
        cbRTTYFFT.Checked = mySettings.RTTYDemod <> 0
        SetValue(nudAFCLevel, mySettings.AFCLevel)
        SetValue(nudAFCWidth, mySettings.AFCWidth)
        SetValue(nudCursorMark, mySettings.CursorMarkFreq)
    End Sub

    ''' <summary>
    ''' A stored value outside the box's range shows as the nearest limit.
    ''' </summary>
    Private Shared Sub SetValue(nud As NumericUpDown, value As Integer)
        nud.Value = Math.Max(nud.Minimum, Math.Min(nud.Maximum, value))
    End Sub

    Private Sub BtnOK_Click(sender As Object, e As EventArgs) Handles btnOK.Click
        mySettings.SoundFIFORX = CInt(nudFIFORX.Value)
        mySettings.SoundFIFOTX = CInt(nudFIFOTX.Value)
        mySettings.ShowSync = cbShowSync.Checked
        mySettings.ShowErrMsg = cbShowErrMsg.Checked
        mySettings.HPFilter = cbHPF.Checked
        mySettings.AGC = cbAGC.Checked
        mySettings.MFSKSquelch = cbMFSKSquelch.Checked
        mySettings.MFSKFrequency = cbMFSKFrequency.Checked
        mySettings.RTTYDemod = If(cbRTTYFFT.Checked, 1, 0)
        mySettings.AFCLevel = CInt(nudAFCLevel.Value)
        mySettings.AFCWidth = CInt(nudAFCWidth.Value)
        mySettings.CursorMarkFreq = CInt(nudCursorMark.Value)
    End Sub

    Private Sub FrmAdvanced_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        SaveFormProperties(mySettings.FormAdvanceProps, Me)
    End Sub
End Class
