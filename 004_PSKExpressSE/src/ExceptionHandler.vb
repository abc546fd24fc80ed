''' <summary>
''' Define a public class for the global Form for exception handling and initialize it
''' </summary>
Public Class ExceptionHandler

    ''' <summary>
    ''' Culture is switched to en-US before InitializeComponent, so the controls are built under it.
    ''' </summary>
    Public Sub New()
        Dim _culture As New System.Globalization.CultureInfo("en-US")

        ' Set the criture to en-us 
        ClsGlobal.SetDefaultCulture(New System.Globalization.CultureInfo("en-US"))
        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub

    Private Sub ExceptionHandler_FormClosed(sender As Object, e As FormClosedEventArgs) Handles MyBase.FormClosed
        ' Save Form properties.

        Dim _form As New Config.FormProps
        _form.top = Me.Top
        _form.BorderStyle = Me.FormBorderStyle
        _form.height = Me.Height
        _form.left = Me.Left
        _form.width = Me.Width
        mySettings.ExceptionProps = _form
    End Sub

    Private Sub ExceptionHandler_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        If (Not mySettings.ExceptionProps Is Nothing) Then

            With mySettings.ExceptionProps
                ' A zero width is treated as no saved layout, so the designer position and size
                ' are kept.
                If .width <> 0 Then
                    Me.Top = .top
                    Me.Left = .left
                    ' The border style must be restored before the check below, which reads it.
                    Me.FormBorderStyle = .BorderStyle
                    ' Saved height and width apply only to a sizable border; otherwise the
                    ' designer size stays.
                    If Me.FormBorderStyle = FormBorderStyle.Sizable Then
                        Me.Height = .height
                        Me.Width = .width
                    End If
                End If
            End With
        End If

        Me.Icon = Form1.Icon
        Me.Font = mySettings.FormFont
        Me.BackColor = mySettings.FormBackground
        Me.ForeColor = mySettings.LogLabelFontColor

    End Sub
    Public Sub ChangeColors() 'notification from form1 global sub change colors then notifies all the rest
        Me.BackColor = mySettings.FormBackground
    End Sub

End Class
