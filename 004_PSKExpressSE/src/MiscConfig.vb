''' <summary>
''' The misc settings: log field auto fill, clock, display and the window font and colours. The
''' font and colours picked are shown on this window at once but written, with the rest, on OK
''' only; the caller saves the settings and applies the fonts.
''' </summary>
Public Class MiscConfig

    Private newFont As Font
    Private newBackground As Color
    Private newLabelColor As Color

    Private Sub MiscConfig_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' ReadFormProperties runs only when there are stored properties for this window; they are
        ' stored again on every close through SaveFormProperties in FormClosing.
        If mySettings.MisConfigProps IsNot Nothing Then
            ReadFormProperties(mySettings.MisConfigProps, Me)
        End If
        Me.Icon = Form1.Icon
        Me.Font = mySettings.FormFont
        Me.BackColor = mySettings.FormBackground
        Me.ForeColor = mySettings.LogLabelFontColor

        cbAutoFill.Checked = mySettings.AutoFill
        cbAutoFillRST.Checked = mySettings.AutoFillRST
        cbAutoFillTenTen.Checked = mySettings.AutoFillTenTen
        cbAutoClearLogFields.Checked = mySettings.AutoClearLogFields
        cbShowUTC.Checked = mySettings.ShowUTC
        cbSlashZero.Checked = mySettings.SlashZero
        cbHighlightCQ.Checked = mySettings.HighlightCQ
        cbCheckForUpdate.Checked = mySettings.CheckForupdate
        cbAutoSolar.Checked = mySettings.AutoSolar
        ' DistType indexes Form1's distance factors: 0 kilometres, 1 miles.
        cboDistType.Items.AddRange(New String() {"Kilometers", "Miles"})
        ' Any stored DistType other than 1 shows as Kilometers. For example, 0 and an out-of-range
        ' 5 both select index 0, so the combo always opens with a selection for OK to write back.
        cboDistType.SelectedIndex = If(mySettings.DistType = 1, 1, 0)
        txtSolarURL.Text = mySettings.SolarURL

        ' Seeding the pending values with the saved ones means OK without any dialog pick writes
        ' back what was already there, rather than an empty colour or no font.
        newFont = mySettings.FormFont
        newBackground = mySettings.FormBackground
        newLabelColor = mySettings.LogLabelFontColor
    End Sub

    Private Sub BtnFont_Click(sender As Object, e As EventArgs) Handles btnFont.Click
        Using dlg As New FontDialog
            ' The dialog opens on the font shown now, which is the last accepted pick or else the
            ' saved font.
            dlg.Font = Me.Font
            If dlg.ShowDialog(Me) = DialogResult.OK Then
                newFont = dlg.Font
                ' Setting the form's font previews the pick at once, because controls without a
                ' font of their own take the form's font.
                Me.Font = newFont
            End If
        End Using
    End Sub

    Private Sub BtnBackground_Click(sender As Object, e As EventArgs) Handles btnBackground.Click
        Using dlg As New ColorDialog
            dlg.Color = Me.BackColor
            ' Cancel leaves both the preview and the pending value unchanged.
            If dlg.ShowDialog(Me) = DialogResult.OK Then
                newBackground = dlg.Color
                Me.BackColor = newBackground
            End If
        End Using
    End Sub

    Private Sub BtnLabelColor_Click(sender As Object, e As EventArgs) Handles btnLabelColor.Click
        Using dlg As New ColorDialog
            dlg.Color = Me.ForeColor
            If dlg.ShowDialog(Me) = DialogResult.OK Then
                newLabelColor = dlg.Color
                ' The label colour is previewed as the window's ForeColor, which labels without
                ' their own colour take on.
                Me.ForeColor = newLabelColor
            End If
        End Using
    End Sub

    Private Sub BtnOK_Click(sender As Object, e As EventArgs) Handles btnOK.Click
        mySettings.AutoFill = cbAutoFill.Checked
        mySettings.AutoFillRST = cbAutoFillRST.Checked
        mySettings.AutoFillTenTen = cbAutoFillTenTen.Checked
        mySettings.AutoClearLogFields = cbAutoClearLogFields.Checked
        mySettings.ShowUTC = cbShowUTC.Checked
        mySettings.SlashZero = cbSlashZero.Checked
        mySettings.HighlightCQ = cbHighlightCQ.Checked
        mySettings.CheckForupdate = cbCheckForUpdate.Checked
        mySettings.AutoSolar = cbAutoSolar.Checked
        mySettings.DistType = cboDistType.SelectedIndex
        ' Only the URL is trimmed here; every other value is copied as the control holds it.
        mySettings.SolarURL = txtSolarURL.Text.Trim
        ' The pending picks go to the settings only here; closing without OK discards them, even
        ' though the window showed them.
        mySettings.FormFont = newFont
        mySettings.FormBackground = newBackground
        mySettings.LogLabelFontColor = newLabelColor
    End Sub

    Private Sub MiscConfig_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        ' This runs on every close, with or without OK, so the window's layout is kept even when
        ' its settings are not.
        SaveFormProperties(mySettings.MisConfigProps, Me)
    End Sub
End Class
