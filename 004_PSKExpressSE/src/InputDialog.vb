''' <summary>
''' Asks for one line of text. The caller sets Label1 and TextBox1 and reads TextBox1 on OK.
''' </summary>
Public Class InputDialog

    Private Sub InputDialog_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.Icon = Form1.Icon
        Me.Font = mySettings.FormFont
        Me.BackColor = mySettings.FormBackground
        Me.ForeColor = mySettings.LogLabelFontColor
    End Sub

    Private Sub InputDialog_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        TextBox1.SelectAll()
        TextBox1.Focus()
    End Sub
End Class
