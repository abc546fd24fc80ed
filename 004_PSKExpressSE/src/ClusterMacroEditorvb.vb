Imports System.Globalization

Public Class ClusterMacroEditorvb
    ''' <summary>
    ''' Index into ClusterMacros; set it before showing the dialog.
    ''' </summary>
    Public MacroId As Integer

    Public Sub New()
        SetDefaultCulture(New CultureInfo("en-US"))
        ' This call is required by the designer.
        InitializeComponent()

    End Sub


    Private Sub ClusterMacroEditorvb_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' With no saved layout, designer position and size stay.
        If mySettings.ClusterEditorProps IsNot Nothing Then
            ReadFormProperties(mySettings.ClusterEditorProps, Me)
        End If

        Me.Icon = Form1.Icon

        Me.Font = mySettings.FormFont
        Me.BackColor = mySettings.FormBackground
        Me.ForeColor = mySettings.LogLabelFontColor
        'load the current macro id and macro text

        TextBoxMacroID.Text = ClusterMacros(MacroId).Split("|")(0)

        ' Entries are stored as "ID|text". An entry without a pipe throws here; everything after
        ' the first pipe is the text, pipes included.
        TextBoxMacroText.Text = ClusterMacros(MacroId).Split(New Char() {"|"c}, 2)(1)

    End Sub


    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        'save the updated macro information
        ClusterMacros(MacroId) = TextBoxMacroID.Text + "|" + TextBoxMacroText.Text
        ' Setting DialogResult closes the modal dialog, so FormClosing still saves the layout.
        Me.DialogResult = DialogResult.OK

    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
    End Sub

    Private Sub ClusterMacroEditorvb_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        SaveFormProperties(mySettings.ClusterEditorProps, Me)

    End Sub
End Class
