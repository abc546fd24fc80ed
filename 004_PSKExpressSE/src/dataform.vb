Public Class dbTable

    Public Sub New()
        Dim ci As New System.Globalization.CultureInfo("en-US")
        ClsGlobal.SetDefaultCulture(ci)

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub

    Private Sub DataForm_Load(sender As Object, e As EventArgs) Handles Me.Load
        ' With no saved properties, the window keeps its designer size and position.
        If Not mySettings.DataFormProps Is Nothing Then
            ReadFormProperties(mySettings.DataFormProps, Me)
        End If

        Me.Icon = Form1.Icon
        ' AutoScaleMode is Font, so this font change can rescale the restored window size.
        Me.Font = mySettings.FormFont
        Me.BackColor = mySettings.FormBackground
        Me.ForeColor = mySettings.LogLabelFontColor
    End Sub

    Private Sub DataForm_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        '  Save Window position And size
        SaveFormProperties(mySettings.DataFormProps, Me)
    End Sub
End Class
