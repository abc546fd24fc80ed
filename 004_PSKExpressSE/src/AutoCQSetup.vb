' Settings dialog for the auto-CQ alert, kept in mySettings. Radio buttons pick an alert mode
' stored as a code from 0 to 4 and enable only the controls that mode uses, while the other
' controls write their values back to mySettings as they change or lose focus. On load the form
' restores its geometry, fills the bank, macro and COM port lists, and replays the saved mode's
' radio handler so enablement matches. On close it saves the geometry and the chosen macro,
' encoded as bank index times ten plus macro index.
Imports System.IO.Ports
Imports System.Windows.Forms

Public Class AutoCQSetup

    Private Sub RbNone_Click(sender As Object, e As EventArgs) Handles rbNone.Click
        ' Each mode handler stores its code and sets enablement, and the test button stays enabled
        ' in every mode.
        mySettings.AutoCQAlert = 0
        GroupBox2.Enabled = False
        Label5.Enabled = False
        TextBox1.Enabled = False
        btnBrowse.Enabled = False
        btnTest.Enabled = True
    End Sub

    Private Sub Rbwave_Click(sender As Object, e As EventArgs) Handles rbWave.Click
        mySettings.AutoCQAlert = 1
        GroupBox2.Enabled = False
        ' Wave mode is the only one that enables the file name box and the browse button.
        Label5.Enabled = True
        TextBox1.Enabled = True
        btnBrowse.Enabled = True
        btnTest.Enabled = True
    End Sub

    Private Sub RbMessageBox_Click(sender As Object, e As EventArgs) Handles rbMessageBox.Click
        mySettings.AutoCQAlert = 2
        GroupBox2.Enabled = False
        Label5.Enabled = False
        TextBox1.Enabled = False
        btnBrowse.Enabled = False
        btnTest.Enabled = True
    End Sub

    Private Sub RbComPort_Click(sender As Object, e As EventArgs) Handles rbComPort.Click
        mySettings.AutoCQAlert = 3
        ' COM port mode is the only one that enables GroupBox2, which holds the port controls.
        GroupBox2.Enabled = True
        Label5.Enabled = False
        TextBox1.Enabled = False
        btnBrowse.Enabled = False
        btnTest.Enabled = True
    End Sub

    Private Sub RbBeepSpeaker_Click(sender As Object, e As EventArgs) Handles rbBeepSpeaker.Click
        mySettings.AutoCQAlert = 4
        GroupBox2.Enabled = False
        Label5.Enabled = False
        TextBox1.Enabled = False
        btnBrowse.Enabled = False
        btnTest.Enabled = True
    End Sub

    Private Sub TextBox1_Leave(sender As Object, e As EventArgs) Handles TextBox1.Leave
        ' A typed path is stored only when focus leaves the box, while a browsed path is stored at
        ' once.
        mySettings.AutoCQWaveFile = TextBox1.Text
    End Sub

    Private Sub BtnBrowse_Click(sender As Object, e As EventArgs) Handles btnBrowse.Click
        Dim myOpenFile As OpenFileDialog = New OpenFileDialog With {
            .Filter = "Wave Files|*.wav|Midi Files|*.mid|All Files|*.*",
            .Title = "Fetch a wave file",
            .FilterIndex = 1
        }
        Dim retval As DialogResult = myOpenFile.ShowDialog()
        ' Cancelling the dialog leaves both the box and the setting unchanged.
        If retval = DialogResult.OK Then
            TextBox1.Text = myOpenFile.FileName
            mySettings.AutoCQWaveFile = myOpenFile.FileName
        End If
    End Sub

    Private Sub UdInterval_Leave(sender As Object, e As EventArgs) Handles udInterval.Leave
        mySettings.AutoCQInterval = CInt(udInterval.Value)
    End Sub

    Private Sub CbRTS_Click(sender As Object, e As EventArgs) Handles cbRTS.Click
        mySettings.AutoCQRTS = cbRTS.Checked
    End Sub

    Private Sub CbDTR_Click(sender As Object, e As EventArgs) Handles cbDTR.Click
        mySettings.AutoCQDTR = cbDTR.Checked
    End Sub

    Private Sub AutoCQSetup_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        ' Save our current properties when we leave this dialog
        Dim props As FormProps = New FormProps
        props.top = Me.Top
        props.BorderStyle = Me.FormBorderStyle
        props.height = Me.Height
        props.left = Me.Left
        props.width = Me.Width
        mySettings.AutoCQProps = props

        ' Save which macro we used for future auto QSOs
        If cboMacroName.SelectedIndex >= 0 Then
            ' With bank 2 and macro 7 this stores 27, and with no macro selected the earlier value
            ' is kept.
            mySettings.AutoCQMacro = cboBankName.SelectedIndex * 10 + cboMacroName.SelectedIndex
        End If
    End Sub

    Private Sub AutoCQSetup_Load(sender As Object, e As EventArgs) Handles Me.Load

        If Not mySettings.AutoCQProps Is Nothing Then
            ReadFormProperties(mySettings.AutoCQProps, Me)
        End If

        Me.Icon = Form1.Icon
        Me.Font = mySettings.FormFont
        Me.BackColor = mySettings.FormBackground
        Me.ForeColor = mySettings.LogLabelFontColor

        ' Get the setting from the last time that we ran it
        udInterval.Value = mySettings.AutoCQInterval

        ' Identify the bank setup from Macros
        cboBankName.Items.Clear()
        cboMacroName.Items.Clear()
        cboBankName.Items.AddRange(mySettings.MacroBankNames)
        ' Setting the bank index raises CboBankName_SelectedIndexChanged, which refills the macro
        ' list, so the macro index can only be set afterwards; 27 gives bank 2, macro 7.
        cboBankName.SelectedIndex = mySettings.AutoCQMacro \ 10
        cboMacroName.SelectedIndex = mySettings.AutoCQMacro Mod 10

        ' Feed on the available COM Ports
        cboComPort.Items.Clear()
        cboComPort.Items.AddRange(ClsGlobal.Comports)
        ' The "None" entry is inserted after the ports are added so that it heads the list.
        cboComPort.Items.Insert(0, "None")

        Select Case mySettings.AutoCQAlert
            Case 0 ' None
                rbNone.Checked = True
                ' Setting Checked does not raise Click, so the handler is called directly to
                ' reapply enablement, and a code outside 0 to 4 matches no case.
                RbNone_Click(Me, Nothing)
            Case 1 ' Wave
                rbWave.Checked = True
                Rbwave_Click(Me, Nothing)
            Case 2
                rbMessageBox.Checked = True
                RbMessageBox_Click(Me, Nothing)
            Case 3
                rbComPort.Checked = True
                RbComPort_Click(Me, Nothing)
            Case 4
                rbBeepSpeaker.Checked = True
                RbBeepSpeaker_Click(Me, Nothing)
        End Select
        ' A matching selection raises CboComPort_SelectedIndexChanged, which writes the same port
        ' back.
        cboComPort.SelectedItem = mySettings.AutoCQPort
        cbDTR.Checked = mySettings.AutoCQDTR
        cbRTS.Checked = mySettings.AutoCQRTS
        TextBox1.Text = mySettings.AutoCQWaveFile
    End Sub

    Private Sub BtnTest_Click(sender As Object, e As EventArgs) Handles btnTest.Click
        ' The test fires the main form's alert routine with the settings as they are now.
        Form1.DoAutoCQ()
    End Sub

    Private Sub CboComPort_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboComPort.SelectedIndexChanged
        ' Choosing "None" stores that literal text as the port.
        mySettings.AutoCQPort = CStr(cboComPort.SelectedItem)
    End Sub

    Private Sub CboBankName_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboBankName.SelectedIndexChanged

        cboMacroName.Items.Clear()
        ' The old selection and text are cleared so a name from the previous bank isn't left
        ' showing.
        cboMacroName.SelectedIndex = -1
        cboMacroName.Text = ""
        Dim n As Integer = cboBankName.SelectedIndex * 10
        For c As Integer = 0 To 9
            ' Slots run from bank index times ten, so bank 3 lists macros 30 to 39.
            cboMacroName.Items.Add(mySettings.MacroDef(0, c + n))
        Next c

    End Sub

End Class
