''' <summary>
''' Dialog that lets the user pick a table name from ListBox1 and hands it back through tablename.
''' Load applies any stored form properties plus the shared font and colors, and selecting an entry
''' closes the dialog with OK.
''' </summary>
Public Class frmTableList
    Public tablename As String = ""

    Public Sub New()

        ClsGlobal.SetDefaultCulture(New System.Globalization.CultureInfo("en-US"))

        InitializeComponent()

    End Sub

    Private Sub ListBox1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ListBox1.SelectedIndexChanged
        tablename = ListBox1.SelectedItem
        ' Setting DialogResult closes a form shown with ShowDialog, so the first selection returns
        ' at once.
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
    End Sub

    Private Sub FrmTableList_Load(sender As Object, e As EventArgs) Handles Me.Load
        ' Stored form properties are applied only when some exist.
        If ClsGlobal.mySettings.FormTableList IsNot Nothing Then
            ClsGlobal.ReadFormProperties(ClsGlobal.mySettings.FormTableList, Me)
        End If

        ' Infos aus Form1
        Icon = Form1.Icon
        Font = ClsGlobal.mySettings.FormFont
        BackColor = ClsGlobal.mySettings.FormBackground
        ForeColor = ClsGlobal.mySettings.LogLabelFontColor
    End Sub

    Private Sub FrmTableList_HandleCreated(sender As Object, e As EventArgs) Handles Me.HandleCreated
        ClsGlobal.SaveFormProperties(ClsGlobal.mySettings.FormTableList, Me)
    End Sub

End Class
