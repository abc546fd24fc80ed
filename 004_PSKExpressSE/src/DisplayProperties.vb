''' <summary>
''' Picks the font, text colour and background of a text display. The caller puts the display's
''' current look on TextBox1, and on OK reads the new look back from it.
''' </summary>
Public Class DisplayProperties

    ''' <summary>
    ''' The window title, e.g. "TX Buffer Display Properties".
    ''' </summary>
    Public Property Caption As String
        Get
            Return Me.Text
        End Get
        Set(value As String)
            Me.Text = value
        End Set
    End Property

    Private Sub DisplayProperties_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        If mySettings.DisplayProps IsNot Nothing Then
            ReadFormProperties(mySettings.DisplayProps, Me)
        End If
        Me.Icon = Form1.Icon
    End Sub

    Private Sub BtnFont_Click(sender As Object, e As EventArgs) Handles btnFont.Click
        Using dlg As New FontDialog
            dlg.Font = TextBox1.Font
            If dlg.ShowDialog(Me) = DialogResult.OK Then TextBox1.Font = dlg.Font
        End Using
    End Sub

    Private Sub BtnForeColor_Click(sender As Object, e As EventArgs) Handles btnForeColor.Click
        Using dlg As New ColorDialog
            dlg.Color = TextBox1.ForeColor
            If dlg.ShowDialog(Me) = DialogResult.OK Then TextBox1.ForeColor = dlg.Color
        End Using
    End Sub

    Private Sub BtnBackColor_Click(sender As Object, e As EventArgs) Handles btnBackColor.Click
        Using dlg As New ColorDialog
            dlg.Color = TextBox1.BackColor
            If dlg.ShowDialog(Me) = DialogResult.OK Then TextBox1.BackColor = dlg.Color
        End Using
    End Sub

    Private Sub DisplayProperties_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        SaveFormProperties(mySettings.DisplayProps, Me)
    End Sub
End Class
