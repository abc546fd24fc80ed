' Sends unhandled exceptions from three sources (the AppDomain, Windows Forms thread exceptions
' and the application framework's own event) to ShowDebugOutput, which shows the exception text in
' a modal debug form. Startup attaches the first two handlers and then loads the global settings.
Imports Microsoft.VisualBasic.ApplicationServices

Namespace My
    Partial Class MyApplication

        ''' <summary>
        ''' ToString gives the type, message and stack trace; ShowDialog blocks until the user
        ''' closes the form.
        ''' </summary>
        Private Sub ShowDebugOutput(ex As Exception)
            Dim debugForm As New frmDebug

            debugForm.PostDebug(ex.ToString)
            debugForm.ShowDialog()

        End Sub

        Private Sub MyApplication_Startup(sender As Object, e As StartupEventArgs) Handles Me.Startup
            AddHandler AppDomain.CurrentDomain.UnhandledException, AddressOf AppDomain_UnhandledException
            AddHandler System.Windows.Forms.Application.ThreadException, AddressOf App_ThreadException
            ClsGlobal.LoadSettings()
        End Sub

        ''' <summary>
        ''' Its signature matches App_ThreadException, so that handler can pass itself to Invoke.
        ''' </summary>
        Private Delegate Sub SafeApplicationThreadException(ByVal sender As Object,
                                       ByVal e As System.Threading.ThreadExceptionEventArgs)

        Private Sub App_ThreadException(ByVal sender As Object, e As System.Threading.ThreadExceptionEventArgs)

            ' Off the UI thread, the same call is re-run on MainForm's thread, where
            ' InvokeRequired is false and the Else branch shows the dialog.
            If MainForm.InvokeRequired = True Then
                MainForm.Invoke(New SafeApplicationThreadException(AddressOf App_ThreadException), New Object() {sender, e})
            Else
                ShowDebugOutput(e.Exception)
            End If

        End Sub

        Private Sub AppDomain_UnhandledException(sender As Object, e As System.UnhandledExceptionEventArgs)
            ' ExceptionObject is typed Object, so it is cast before being passed on.
            ShowDebugOutput(CType(e.ExceptionObject, Exception))
        End Sub

        Private Sub MyApplication_UnhandledException(sender As Object, e As ApplicationServices.UnhandledExceptionEventArgs) Handles Me.UnhandledException
            ShowDebugOutput(e.Exception)
        End Sub
    End Class
End Namespace
