''' <summary>
''' The sound card and PTT settings: input and output devices, the PTT port and lines, PTT by CAT and the
''' TinyFSK port. Written on OK only; the caller saves the settings and applies them to the modem.
''' </summary>
Public Class SoundConfig

    Private Sub SoundConfig_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        If mySettings.SoundConfigProps IsNot Nothing Then
            ReadFormProperties(mySettings.SoundConfigProps, Me)
        End If
        Me.Icon = Form1.Icon
        Me.Font = mySettings.FormFont
        Me.BackColor = mySettings.FormBackground
        Me.ForeColor = mySettings.LogLabelFontColor

        If ClsGlobal.Sound IsNot Nothing Then
            For i As Integer = 0 To ClsGlobal.Sound.DeviceCountIn - 1
                cboDeviceIn.Items.Add(ClsGlobal.Sound.DeviceListIn(i))
            Next
            For i As Integer = 0 To ClsGlobal.Sound.DeviceCountOut - 1
                cboDeviceOut.Items.Add(ClsGlobal.Sound.DeviceListOut(i))
            Next
        End If
        ' A device is found by its saved name first, as SetSoundCard does, then by its index.
        SelectDevice(cboDeviceIn, mySettings.DeviceInName, mySettings.DeviceIn)
        SelectDevice(cboDeviceOut, mySettings.DevicOutName, mySettings.DeviceOut)

        ' The same port list as Form1's start-up check of the saved PTT port.
        cboPTTPort.Items.AddRange(ClsGlobal.Comports)
        cboPTTPort.Items.AddRange(New String() {"None", "EXTFSK", "EXTFSK64"})
        cboPTTPort.SelectedItem = mySettings.PTTPort
        If cboPTTPort.SelectedIndex < 0 Then cboPTTPort.SelectedItem = "None"
        cbPTTRTS.Checked = mySettings.PTTRTS
        cbPTTDTR.Checked = mySettings.PTTDTR
        cbSoftwarePTT.Checked = mySettings.SoftwarePTT

        cboTFSKPort.Items.AddRange(ClsGlobal.Comports)
        cboTFSKPort.Items.Add("None")
        cboTFSKPort.SelectedItem = mySettings.TFSKCOMPort
        If cboTFSKPort.SelectedIndex < 0 Then cboTFSKPort.SelectedItem = "None"
    End Sub

    Private Shared Sub SelectDevice(cbo As ComboBox, name As String, index As Integer)
        If Not String.IsNullOrEmpty(name) Then cbo.SelectedItem = name
        If cbo.SelectedIndex < 0 AndAlso index >= 0 AndAlso index < cbo.Items.Count Then cbo.SelectedIndex = index
    End Sub

    Private Sub BtnOK_Click(sender As Object, e As EventArgs) Handles btnOK.Click
        ' With no device chosen (none listed), the stored device stays as it was.
        If cboDeviceIn.SelectedIndex >= 0 Then
            mySettings.DeviceIn = cboDeviceIn.SelectedIndex
            mySettings.DeviceInName = CStr(cboDeviceIn.SelectedItem)
        End If
        If cboDeviceOut.SelectedIndex >= 0 Then
            mySettings.DeviceOut = cboDeviceOut.SelectedIndex
            mySettings.DevicOutName = CStr(cboDeviceOut.SelectedItem)
        End If
        mySettings.PTTPort = CStr(cboPTTPort.SelectedItem)
        mySettings.PTTRTS = cbPTTRTS.Checked
        mySettings.PTTDTR = cbPTTDTR.Checked
        mySettings.SoftwarePTT = cbSoftwarePTT.Checked
        mySettings.TFSKCOMPort = CStr(cboTFSKPort.SelectedItem)
    End Sub

    Private Sub SoundConfig_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        SaveFormProperties(mySettings.SoundConfigProps, Me)
    End Sub
End Class
