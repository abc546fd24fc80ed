''' <summary>
''' The previously worked list of the current call. Form1.GetPreviousWork binds the rows to dgv
''' while this window is open, which ClsGlobal.pworkIsHandleCreated tells.
''' </summary>
Public Class Pwork

    Private Sub Pwork_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        If mySettings.PWorkProps IsNot Nothing Then
            ReadFormProperties(mySettings.PWorkProps, Me)
        End If
        Me.Icon = Form1.Icon
        Me.Font = mySettings.FormFont
        Me.BackColor = mySettings.FormBackground
        Me.ForeColor = mySettings.LogLabelFontColor
    End Sub

    Private Sub Pwork_HandleCreated(sender As Object, e As EventArgs) Handles Me.HandleCreated
        ClsGlobal.pworkIsHandleCreated = True
    End Sub

    Private Sub Pwork_HandleDestroyed(sender As Object, e As EventArgs) Handles Me.HandleDestroyed
        ClsGlobal.pworkIsHandleCreated = False
    End Sub

    Private Sub Pwork_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        SaveFormProperties(mySettings.PWorkProps, Me)
    End Sub
End Class
