''' <summary>
''' A modal dialog that asks for a frequency. It accepts the text only if IsNumeric passes, stores
''' it in NewFreq as a Single and sets DialogResult to OK, which closes the dialog so the caller can
''' read the value. Otherwise it shows an error and clears the box for another try. On load it
''' restores the saved position, border style and, for sizable borders only, the size, and applies
''' the shared font, colours and icon. On closing it saves its placement back.
''' </summary>
Public Class InputQuery
    Public NewFreq As Single
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Dim frequency As String = TextBox1.Text
        If IsNumeric(frequency) Then
            NewFreq = frequency
            DialogResult = DialogResult.OK
        Else
            MessageBox.Show("This is not a numeric value, try again", "", MessageBoxButtons.OK, MessageBoxIcon.Error)
            TextBox1.Clear()
            TextBox1.Focus()
        End If

    End Sub

    Private Sub InputQuery_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        If mySettings.InputQueryProps IsNot Nothing Then
            Dim FormProps = mySettings.InputQueryProps
            If Not FormProps.width = 0 Then
                Top = FormProps.top
                Left = FormProps.left
                FormBorderStyle = FormProps.BorderStyle
                If FormBorderStyle = System.Windows.Forms.FormBorderStyle.Sizable Then
                    Height = FormProps.height
                    Width = FormProps.width
                End If
            End If
        End If
        Icon = Form1.Icon
        Font = mySettings.FormFont
        BackColor = mySettings.FormBackground
        ForeColor = mySettings.LogLabelFontColor
    End Sub

    Private Sub InputQuery_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        SaveFormProperties(mySettings.InputQueryProps, Me)
    End Sub

End Class
