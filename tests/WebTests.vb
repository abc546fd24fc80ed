Imports System.IO
Imports System.Net
Imports System.Net.Sockets
Imports System.Windows.Forms
Imports PSKExpressSE
Imports Xunit

' The stand-in web server, started once for the test run, and the program's settings pointed at it.
Friend Module WebStandIn
    ''' <summary>
    ''' The server is shared by the whole run. It starts on the first PointSettings call and is not
    ''' stopped.
    ''' </summary>
    Private mServer As WebServer.StubWebServer

    Public Sub PointSettings()
        ProgramSetup.Start()
        If mServer Is Nothing Then
            ' Port 0 yields a free port. The listener is stopped so the server can bind that port.
            Dim l As New TcpListener(IPAddress.Loopback, 0)
            l.Start()
            Dim port As Integer = CType(l.LocalEndpoint, IPEndPoint).Port
            l.Stop()
            mServer = New WebServer.StubWebServer(port)
            mServer.Start()
        End If
        ' mySettings is global, so every later test sees these URLs and logins.
        Dim s As Config = ClsGlobal.mySettings, web As String = mServer.BaseAddress
        s.QRZXMLURL = web & "xml/current/"
        s.HamQTHURL = web & "xml.php"
        s.EQSLURL = web & "qslcard/importADIF.cfm"
        s.VersionURL = web & "pskexpress/version.txt"
        s.CountryUpdateVersionURL = web & "pskexpress/pske_country_update.version"
        s.CountryUpdateURL = web & "pskexpress/pske_country_update.txt"
        s.SolarURL = web & "solarxml.php"
        s.QRZXMLid = "TESTUSER"
        ' The QRZ password is stored in the form ClsGlobal.Encrypt returns.
        s.QRZXMLpass = ClsGlobal.Encrypt("test123", "ENCRYPTION_KEY_PLACEHOLDER")
        s.EQSLuser = "TESTUSER"
        s.EQSLPass = "test123"
        s.Grid = "FN31pr"
    End Sub
End Module

' The program's other web calls on the stand-in: eQSL uploads, the update check, the solar data
' and the country-table update.
<Collection("WinForms")>
Public Class WebTests
    ''' <summary>
    ''' The number after each ADIF field name is the length of its value. For example, TESTUSER is 8
    ''' and test123 is 7.
    ''' </summary>
    Private Const Qso As String = "<ADIF_VER:4>2.00<EQSL_USER:8>TESTUSER<EQSL_PSWD:7>test123<EOH>" &
        "<qso_date:8:d>20261201<time_on:4>1200<call:5>G4ABC<band:3>20M<mode:5>PSK31<eor>"

    <Fact>
    Public Sub AnEQSLUploadIsAcceptedADuplicateCountsAsSentAndAWrongLoginIsReported()
        PointSettings()
        Dim ok As Boolean
        ' AnswerDialogs returns one entry per modal window, so an empty list means the upload
        ' opened none.
        Assert.Empty(AnswerDialogs(Sub() ok = ClsGlobal.SendEQSL(Qso)))
        Assert.True(ok)
        ' The same QSO sent again still returns True and opens no window.
        Assert.Empty(AnswerDialogs(Sub() ok = ClsGlobal.SendEQSL(Qso)))
        Assert.True(ok)
        ' "wrong12" has the same 7 characters, so the length in EQSL_PSWD:7 stays right.
        Dim seen = AnswerDialogs(Sub() ok = ClsGlobal.SendEQSL(Qso.Replace("test123", "wrong12")))
        Assert.False(ok)
        Assert.Contains("No match on eQSL_User/eQSL_Pswd", Assert.Single(seen))
    End Sub

    <Fact>
    Public Sub TheFloatingLogUploadsEachLoggedQSOAndReportsADuplicate()
        PointSettings()
        ' With auto upload on, each QSO logged from the floating log is sent at once.
        ClsGlobal.mySettings.EQSLAutoUpload = True
        Dim f = PSKExpressSE.My.MyProject.Forms.Form1
        Try
            f.Show()
            f.FloatingLogToolStripMenuItem.PerformClick()
            Dim fl = PSKExpressSE.My.MyProject.Forms.FloatLog
            fl.edcall.Text = "JA1ABC"
            fl.cboBand.SelectedItem = "15M"
            ' Both QSOs fall in one minute, the time an upload carries.
            If Date.Now.Second > 50 Then Threading.Thread.Sleep((61 - Date.Now.Second) * 1000)
            Assert.Empty(AnswerDialogs(Sub()
                                           fl.btnLog.PerformClick()
                                           ' Nothing is awaited here; this only pumps messages for
                                           ' 3 s so the upload and any box happen inside
                                           ' AnswerDialogs.
                                           RunUntil(Function() False, 3)
                                       End Sub))
            fl.edcall.Text = "JA1ABC"
            Dim seen = AnswerDialogs(Sub()
                                         fl.btnLog.PerformClick()
                                         RunUntil(Function() False, 3)
                                     End Sub)
            ' The second QSO gives exactly one window, naming the call and saying Duplicate.
            Assert.Contains("JA1ABC", Assert.Single(seen))
            Assert.Contains("Duplicate", seen(0))
            fl.Close()
        Finally
            ClsGlobal.mySettings.EQSLAutoUpload = False
            f.Close()
        End Try
    End Sub

    <Fact>
    Public Sub TheMainWindowChecksForAnUpdateAndShowsTheSolarData()
        ' CheckVersion is True only when the first version is newer. It is False for equal
        ' versions and for an older major part even when the later parts are higher.
        Assert.True(ClsGlobal.CheckVersion({"2", "1", "0", "0"}, {"2", "0", "9", "9"}))
        Assert.True(ClsGlobal.CheckVersion({"1", "0", "0", "1"}, {"1", "0", "0", "0"}))
        Assert.False(ClsGlobal.CheckVersion({"1", "0", "0", "0"}, {"1", "0", "0", "0"}))
        Assert.False(ClsGlobal.CheckVersion({"1", "9", "9", "9"}, {"2", "0", "0", "0"}))
        PointSettings()
        Using f As New Form1
            f.Show()
            ' The stand-in publishes 2.1.0.0; this build is 1.0.0.0.
            Dim seen = AnswerDialogs(Sub() f.CheckForUpdateToolStripMenuItem.PerformClick())
            Assert.Contains("Version 2.1.0.0 is available", Assert.Single(seen))
            ' Update Solar and the timer wait for appEnabled, which nothing sets; the fetch itself:
            GetType(Form1).GetMethod("LoadSolarData", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(f, Nothing)
            Assert.Equal({"SFI: 152", "A: 6", "K: 2", "SN: 118"}, {f.lblFlux.Text, f.lblAIndex.Text, f.lblKIndex.Text, f.lblSolar.Text})
            f.Close()
        End Using
    End Sub

    <Fact>
    Public Sub TheStartChecksForAnUpdateWhenMiscAndOtherSaysSo()
        PointSettings()
        ' start opens a Form1, pumps messages for 2 s, closes it, and returns the text of every
        ' modal window that appeared.
        Dim start As Func(Of List(Of String)) = Function() AnswerDialogs(Sub()
                                                                             Using f As New Form1
                                                                                 f.Show()
                                                                                 RunUntil(Function() False, 2)
                                                                                 f.Close()
                                                                             End Using
                                                                         End Sub)
        Try
            ClsGlobal.mySettings.CheckForupdate = True
            Assert.Contains("Version 2.1.0.0 is available", Assert.Single(start()))
            ' A stand-in that publishes this version: up to date, nothing is said.
            Dim folder = Directory.CreateDirectory(Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString("N"))).FullName
            ' The second server serves this folder. Its webdata.txt gives the version of the
            ' assembly that holds Form1.
            File.WriteAllText(Path.Combine(folder, "webdata.txt"), "version" & vbTab & GetType(Form1).Assembly.GetName().Version.ToString)
            Dim l As New TcpListener(IPAddress.Loopback, 0)
            l.Start()
            Dim same As New WebServer.StubWebServer(CType(l.LocalEndpoint, IPEndPoint).Port, folder)
            ' The port is read first, then the listener is stopped so the new server can bind it.
            l.Stop()
            same.Start()
            Dim published = ClsGlobal.mySettings.VersionURL
            ClsGlobal.mySettings.VersionURL = same.BaseAddress & "pskexpress/version.txt"
            ' When the published version matches this build, no window appears.
            Assert.Empty(start())
            same.Stop()
            ClsGlobal.mySettings.VersionURL = published
            ClsGlobal.mySettings.CheckForupdate = False
            ' With CheckForupdate off, the start checks nothing.
            Assert.Empty(start())
        Finally
            ClsGlobal.mySettings.CheckForupdate = False
        End Try
    End Sub

    <Fact>
    Public Sub TheCountryUpdateRunsThePublishedScriptIntoTheCountryTable()
        PointSettings()
        ' The stamp records the last country update applied. Deleting it makes the published one
        ' count as new.
        Dim stamp As String = ClsGlobal.UserDataFolder & "pske_country_update"
        If File.Exists(stamp) Then File.Delete(stamp)
        ' The program's start builds the country table.
        Using f As New Form1
            f.Show()
            f.Close()
        End Using
        ' Yes answers the question. The expected two windows are the question and then the
        ' completion message.
        Dim seen = AnswerDialogs(AddressOf ClsGlobal.CheckCountryUpdate, DialogResult.Yes)
        Assert.Equal(2, seen.Count)
        Assert.Contains("Update is complete", seen(1))
        ' After the update, the stamp holds the published version string.
        Assert.Equal("20261201", File.ReadAllText(stamp))
        ' The script's rows go into the country table of the reference database.
        Dim dt = ClsGlobal.myData.GetDataTable("select name, dxcc from country where prefix='Z6'", ClsGlobal.PKDB, "country")
        Assert.Equal("Republic of Kosovo", Assert.Single(dt.Rows.Cast(Of DataRow))(0))
        ' The same version again asks nothing.
        Assert.Empty(AnswerDialogs(AddressOf ClsGlobal.CheckCountryUpdate))
        ' A newer version sent chunked, with no length, is read too.
        Dim l As New TcpListener(IPAddress.Loopback, 0)
        l.Start()
        Dim port As Integer = CType(l.LocalEndpoint, IPEndPoint).Port
        l.Stop()
        Dim published = ClsGlobal.mySettings.CountryUpdateVersionURL
        Using http As New HttpListener
            http.Prefixes.Add($"http://127.0.0.1:{port}/")
            http.Start()
            ' The callback answers one request. It sends a later version string chunked, with no
            ' Content-Length.
            http.BeginGetContext(Sub(ar)
                                     Dim response = http.EndGetContext(ar).Response
                                     response.SendChunked = True
                                     Dim body = Text.Encoding.ASCII.GetBytes("20261202")
                                     response.OutputStream.Write(body, 0, body.Length)
                                     response.Close()
                                 End Sub, Nothing)
            ClsGlobal.mySettings.CountryUpdateVersionURL = $"http://127.0.0.1:{port}/version"
            Try
                ' No declines the offer, so only the question window is expected.
                seen = AnswerDialogs(AddressOf ClsGlobal.CheckCountryUpdate, DialogResult.No)
            Finally
                ' The URL is restored in Finally so later tests use the shared server again.
                ClsGlobal.mySettings.CountryUpdateVersionURL = published
            End Try
        End Using
        Assert.Contains("An updated country file is available", Assert.Single(seen))
    End Sub
End Class
