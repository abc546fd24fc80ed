''' <summary>
''' Edits one macro slot: its label (the button text) and its text, written on OK.
''' </summary>
Public Class frmMacroEditor
    ''' <summary>
    ''' The MacroDef slot (0-99); set it before showing the dialog.
    ''' </summary>
    Public MacroId As Integer

    Private Sub FrmMacroEditor_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ReadFormProperties(mySettings.MacroEditorProps, Me)
        Me.Icon = Form1.Icon
        Me.Font = mySettings.FormFont
        Me.BackColor = mySettings.FormBackground
        Me.ForeColor = mySettings.LogLabelFontColor
        Me.Text = "Macro " & (MacroId + 1).ToString
        txtLabel.Text = mySettings.MacroDef(0, MacroId)
        txtMacro.Text = mySettings.MacroDef(1, MacroId)
    End Sub

    Private Sub BtnOK_Click(sender As Object, e As EventArgs) Handles btnOK.Click
        mySettings.MacroDef(0, MacroId) = txtLabel.Text
        mySettings.MacroDef(1, MacroId) = txtMacro.Text
        Me.DialogResult = DialogResult.OK
    End Sub

    Private Sub FrmMacroEditor_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        SaveFormProperties(mySettings.MacroEditorProps, Me)
    End Sub
End Class
