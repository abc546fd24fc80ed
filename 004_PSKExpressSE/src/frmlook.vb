''' <summary>
''' Shows the text of the last call look-up.
''' </summary>
Public Class frmlook

    ''' <summary>
    ''' Shows result, one look-up field a line.
    ''' </summary>
    Public Sub Process(ByVal result As String)
        If result Is Nothing Then result = ""
        ' Lines may end in LF alone; the TextBox breaks lines only on CR LF.
        TextBox1.Text = result.Replace(vbCrLf, vbLf).Replace(vbLf, vbCrLf)
        TextBox1.SelectionStart = 0
    End Sub

    Private Sub Frmlook_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        If mySettings.LookupFormProps IsNot Nothing Then
            ReadFormProperties(mySettings.LookupFormProps, Me)
        End If
        Me.Icon = Form1.Icon
        Me.Font = mySettings.FormFont
        Me.BackColor = mySettings.FormBackground
        Me.ForeColor = mySettings.LogLabelFontColor
    End Sub

    Private Sub Frmlook_HandleCreated(sender As Object, e As EventArgs) Handles Me.HandleCreated
        ClsGlobal.frmlookIsHandleCreated = True
    End Sub

    Private Sub Frmlook_HandleDestroyed(sender As Object, e As EventArgs) Handles Me.HandleDestroyed
        ClsGlobal.frmlookIsHandleCreated = False
    End Sub

    Private Sub Frmlook_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        SaveFormProperties(mySettings.LookupFormProps, Me)
    End Sub
End Class
