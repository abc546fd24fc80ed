Public Class RadioEdit
    'Simple change frequency if using CAT control.
    'Sometimes you need to set the frequency of your rig to do a scheduled active transmission. 
    'If you must use audio VOX you can use this to QSY during the time between qso's

    'Private fields
    Private mFrequency As String
    Private mMode As String

    'Public Properties
    Public Property Frequency As String
        Get
            Return mFrequency
        End Get
        Set(value As String)
            mFrequency = value
            txtFreq.Text = value
        End Set
    End Property
    Public Property Mode As String
        Get
            Return mMode
        End Get
        Set(value As String)
            mMode = value
            ' Only a value matching one of the mode list entries shows as selected.
            cboMode.SelectedItem = value
        End Set
    End Property

    Private Sub RadioEdit_Load(sender As Object, e As EventArgs) Handles Me.Load
        Me.Icon = My.Forms.Form1.Icon
        Me.Font = ClsGlobal.mySettings.FormFont
        Me.BackColor = ClsGlobal.mySettings.FormBackground
        Me.ForeColor = ClsGlobal.mySettings.LogLabelFontColor
    End Sub

    Private Sub btnOK_Click(sender As Object, e As EventArgs) Handles btnOK.Click
        mFrequency = txtFreq.Text
        mMode = CStr(cboMode.SelectedItem)
        ' The OK button has no DialogResult of its own, so setting it here is what closes the
        ' dialog; Cancel closes without touching the fields.
        Me.DialogResult = DialogResult.OK
    End Sub
End Class
