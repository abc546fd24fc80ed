''' <summary>
''' Help > About: the program's name, version, copyright and description.
''' </summary>
Public Class frmAbout

    Private Sub FrmAbout_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.Icon = Form1.Icon
        ' An empty Title falls back to the assembly name, and the caption set just below reuses
        ' this text.
        ApplicationTitle.Text = If(My.Application.Info.Title <> "", My.Application.Info.Title, My.Application.Info.AssemblyName)
        Me.Text = "About " & ApplicationTitle.Text
        Version.Text = "Version " & My.Application.Info.Version.ToString
        Copyright.Text = My.Application.Info.Copyright
        Description.Text = My.Application.Info.Description
    End Sub
End Class
