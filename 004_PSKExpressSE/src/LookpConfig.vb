' A dialog where the user picks the callsign lookup source and enters its credentials and file
' path, backed by the shared mySettings object. Load restores the saved layout and checks the
' radio button matching the stored lookup type. Checking a radio button shows its matching panel.
' On an OK close, FormClosing writes the choice, the path, the ID and the encrypted password back
' to the settings.
Imports System.Globalization

Public Class LookpConfig

    Public Sub New()

        ' This call is required by the Windows Form Designer.

        ClsGlobal.SetDefaultCulture(New CultureInfo("en-US"))

        InitializeComponent()
        ' Mono sizes these auto-sized, docked group boxes far too tall, which pushes Accept off the form.
        GroupBox1.AutoSize = False : gbBuck.AutoSize = False : gbQRZ.AutoSize = False

        ' This only disables the button; Load still checks it if that source was stored earlier.
        rbFCCLookup.Enabled = System.IO.File.Exists(fccDatabaseName)

        ' Add any initialization after the InitializeComponent() call.

    End Sub

    Private Sub RbQRZXML_CheckedChanged(sender As Object, e As EventArgs) Handles rbQRZXML.CheckedChanged
        ' This handler also runs on uncheck and while Load sets Checked, so the ID and password
        ' boxes are refilled from settings each time, replacing anything typed.
        gbQRZ.Visible = rbQRZXML.Checked

        ' This key must match the one used by Encrypt in FormClosing, or the saved password will
        ' not read back.
        txtqrzxmlpass.Text = Decrypt(mySettings.QRZXMLpass, "ENCRYPTION_KEY_PLACEHOLDER")
        txtqrzxmlid.Text = mySettings.QRZXMLid

    End Sub

    Private Sub RbBuck_CheckedChanged(sender As Object, e As EventArgs) Handles rbBuck.CheckedChanged
        gbBuck.Visible = rbBuck.Checked
    End Sub

    Private Sub Label38_Click(sender As Object, e As EventArgs) Handles Label38.Click
        Process.Start("https://shop.qrz.com/collections/home-page/products/xml-logbook-data-subscription-1-year")
    End Sub
    ''' <summary>
    ''' This is shared by both link labels, so the hand cursor shows over either one.
    ''' </summary>
    Private Sub Label38_MouseEnter(sender As Object, e As EventArgs) Handles Label38.MouseEnter, Label40.MouseEnter
        Me.Cursor = Cursors.Hand
    End Sub
    Private Sub Label38_MouseLeave(sender As Object, e As EventArgs) Handles Label38.MouseLeave, Label40.MouseLeave
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub Label40_Click(sender As Object, e As EventArgs) Handles Label40.Click
        Process.Start("http://hamcall.net/haminfo.html")
    End Sub

    Private Sub LookpConfig_Load(sender As Object, e As EventArgs) Handles Me.Load
        ' The saved layout is restored only if some was stored before.
        If mySettings.LookupConfigProps IsNot Nothing Then
            ReadFormProperties(mySettings.LookupConfigProps, Me)
        End If

        Font = mySettings.FormFont
        BackColor = mySettings.FormBackground
        ForeColor = mySettings.LogLabelFontColor

        ' A stored 7 is changed to 0 in the settings object itself before the buttons are matched.
        If mySettings.LookUpType = 7 Then mySettings.LookUpType = 0

        rbNone.Checked = mySettings.LookUpType = LookupType.None
        rbHamcallLocal.Checked = mySettings.LookUpType = LookupType.HamcallLocal
        rbHamcallRemote.Checked = mySettings.LookUpType = LookupType.HamcallRemote
        rbFCCLookup.Checked = mySettings.LookUpType = LookupType.FCCLookup
        rbQRZ.Checked = mySettings.LookUpType = LookupType.QRZ
        rbBuck.Checked = mySettings.LookUpType = LookupType.Buck
        rbQRZXML.Checked = mySettings.LookUpType = LookupType.QRZXML
        rbHamQTH.Checked = mySettings.LookUpType = LookupType.HamQTH

        txtBuckLoc.Text = mySettings.BuckPath

    End Sub

    ''' <summary>
    ''' This runs on every close, Accept, Cancel or the close box; only Accept keeps the edited
    ''' settings, and the layout is saved on each close. The stored value is the checked button's
    ''' Tag, so each Tag must match the LookupType numbering that Load compares against.
    ''' </summary>
    Private Sub LookpConfig_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        If DialogResult <> DialogResult.OK Then
            SaveFormProperties(mySettings.LookupConfigProps, Me)
            Exit Sub
        End If
        ' The first checked button in this chain wins; if none is checked, the stored type is left
        ' as it was.
        If rbNone.Checked Then
            mySettings.LookUpType = CInt(rbNone.Tag)
        ElseIf rbFCCLookup.Checked Then
            mySettings.LookUpType = CInt(rbFCCLookup.Tag)
        ElseIf rbHamcallLocal.Checked Then
            mySettings.LookUpType = CInt(rbHamcallLocal.Tag)
        ElseIf rbHamcallRemote.Checked Then
            mySettings.LookUpType = CInt(rbHamcallRemote.Tag)
        ElseIf rbBuck.Checked Then
            mySettings.LookUpType = CInt(rbBuck.Tag)
        ElseIf rbQRZ.Checked Then
            mySettings.LookUpType = CInt(rbQRZ.Tag)
        ElseIf rbQRZXML.Checked Then
            mySettings.LookUpType = CInt(rbQRZXML.Tag)
        ElseIf rbHamQTH.Checked Then
            mySettings.LookUpType = CInt(rbHamQTH.Tag)
        End If

        mySettings.BuckPath = txtBuckLoc.Text
        mySettings.QRZXMLid = txtqrzxmlid.Text

        ' Encrypt is given the same key as Decrypt in RbQRZXML_CheckedChanged.
        mySettings.QRZXMLpass = Encrypt(txtqrzxmlpass.Text, "ENCRYPTION_KEY_PLACEHOLDER")

        SaveFormProperties(mySettings.LookupConfigProps, Me)
    End Sub

    Private Sub txtqrzxmlpass_KeyUp(sender As Object, e As KeyEventArgs) Handles txtqrzxmlpass.KeyUp

        ' Keys.Menu is the Alt key, so releasing Alt over the box switches between masked and
        ' plain text.
        If e.KeyValue = Keys.Menu Then
            'toggle plain text and password

            If txtqrzxmlpass.PasswordChar = "*" Then
                ' Nothing gives the Char default, so the box shows its text unmasked.
                txtqrzxmlpass.PasswordChar = Nothing
            Else
                txtqrzxmlpass.PasswordChar = "*"
            End If


        End If

    End Sub

End Class
