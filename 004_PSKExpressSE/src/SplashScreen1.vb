''' <summary>
''' The window shown while the program starts: its name, version and copyright.
''' </summary>
Public NotInheritable Class SplashScreen1

    Private Sub SplashScreen1_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ApplicationTitle.Text = If(My.Application.Info.Title <> "", My.Application.Info.Title, My.Application.Info.AssemblyName)
        Version.Text = "Version " & My.Application.Info.Version.ToString
        Copyright.Text = My.Application.Info.Copyright
    End Sub
End Class
