Imports System.IO
Imports System.Windows.Forms
Imports PSKExpressSE
Imports Xunit

<Collection("WinForms")>
Public Class StartupTests
    <Fact>
    Public Sub MainWindowLoadsOnACleanFolderAndClosingSavesTheSettings()
        ProgramSetup.Start()
        ' The log database is not there yet, and the log named last is of another database.
        ClsGlobal.mySettings.DataBaseName = Path.Combine(ClsGlobal.UserDataFolder, "startup.s3db")
        ClsGlobal.mySettings.Logname = "Contest"
        Using f As New Form1
            f.Show()
            Application.DoEvents()
            ' The load built the reference database from the template and made the log.
            Assert.True(File.Exists(ClsGlobal.PKDB))
            Assert.True(File.Exists(ClsGlobal.mySettings.DataBaseName))
            Assert.Equal("LogBook", ClsGlobal.mySettings.Logname)
            Assert.Contains("LogBook", ClsGlobal.myData.GetTables().Cast(Of String))
            Assert.Contains("United States", f.cboCountry.Items.Cast(Of Object).Select(Function(o) CStr(o)))
            Assert.Equal("bpsk", CStr(f.cboMode.SelectedItem))
            Assert.NotNull(f.mm)
            Assert.True(f.rxBuffer.Visible AndAlso f.txBuffer.Visible AndAlso f.mmw.Visible)
            Assert.Equal(ClsGlobal.mySettings.MacroDef(0, 0), f.btnMacro0.Text)
            ClsGlobal.mySettings.CWID = "startup test"
            f.Close()
        End Using
        Assert.Contains("startup test", File.ReadAllText(ClsGlobal.ConfigFileName))
    End Sub
End Class
