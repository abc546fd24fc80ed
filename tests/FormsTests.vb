Imports System.IO
Imports System.Windows.Forms
Imports PSKExpressSE
Imports Xunit

' The windows Form1's menus open, filled in and closed with their own buttons.
<Collection("WinForms")>
Public Class FormsTests
    ''' <summary>
    ''' Saves the personal settings through their dialog with OK, then opens the dialog again,
    ''' changes the callsign and cancels.
    ''' </summary>
    <Fact>
    Public Sub PersonalSettingsAreWrittenOnOKOnly()
        ProgramSetup.Start()
        Dim f As Form1 = PSKExpressSE.My.MyProject.Forms.Form1
        f.Show()
        Try
            OnDialog(Of PersonalCocnfig)(Sub() f.PersonalToolStripMenuItem.PerformClick(),
                                         Sub(d)
                                             ' The trailing space is trimmed, because the setting
                                             ' checked below reads "N0CALL".
                                             d.txtCallsign.Text = "N0CALL "
                                             ' A lower-case grid comes back as "EM48ab": the two
                                             ' field letters are upper-cased and the subsquare
                                             ' letters are kept as typed.
                                             d.txtGrid.Text = "em48ab"
                                             d.btnOK.PerformClick()
                                         End Sub)
            Assert.Equal("N0CALL", ClsGlobal.mySettings.Callsign)
            Assert.Equal("EM48ab", ClsGlobal.mySettings.Grid)
            ' OK also writes the callsign to the config file on disk.
            Assert.Contains("N0CALL", File.ReadAllText(ClsGlobal.ConfigFileName))
            OnDialog(Of PersonalCocnfig)(Sub() f.PersonalToolStripMenuItem.PerformClick(),
                                         Sub(d)
                                             ' The reopened dialog shows the callsign that was
                                             ' saved.
                                             Assert.Equal("N0CALL", d.txtCallsign.Text)
                                             d.txtCallsign.Text = "ZZ9ZZ"
                                             d.btnCancel.PerformClick()
                                         End Sub)
            ' After Cancel the edited callsign is dropped.
            Assert.Equal("N0CALL", ClsGlobal.mySettings.Callsign)
        Finally
            f.Close()
        End Try
    End Sub
End Class
