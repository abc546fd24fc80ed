Imports System.Data.SQLite
Imports System.Windows.Forms
Imports PSKExpressSE
Imports Xunit

' Call-sign look-ups: grid locators, the two call-book clients on the stand-in web server, the
' look-up thread, the main window and floating log filled from a look-up, and the FCC database.
<Collection("WinForms")>
Public Class LookupTests
    ' Runs a call that may show a message box and asserts that none was shown.
    Private Shared Function NoDialog(Of T)(f As Func(Of T)) As T
        Dim r As T
        ' r is assigned inside the lambda so that the value is still returned after AnswerDialogs
        ' checks for message boxes.
        Assert.Empty(AnswerDialogs(Sub() r = f()))
        Return r
    End Function

    <Fact>
    Public Sub AGridLocatorStandsForItsCentreAndGivesDistanceAndBearing()
        ' FN31pr spans 74°W plus 15×5′ to 72.75°W, and 41°N plus 17×2.5′ to 41.7083°N; its centre
        ' adds half a cell, giving (41.729, -72.708).
        Dim p = MaidenheadLocator.LocatorToLatLong("FN31pr")
        Assert.Equal(41.729, p.Lat, 3)
        Assert.Equal(-72.708, p.Long, 3)
        Assert.Equal("FN31pr", MaidenheadLocator.LatLongToLocator(p.Lat, p.Long))
        Assert.Equal("JO65gq", MaidenheadLocator.LatLongToLocator(55.6761, 12.5683))
        ' Lower-case letters are accepted, and a four-character square gives its own centre: JJ is
        ' the 0°,0° field, and half of a 2°×1° square is (0.5, 1.0).
        Dim sq = MaidenheadLocator.LocatorToLatLong("jj00")
        Assert.Equal({0.5, 1.0}, {sq.Lat, sq.Long})
        ' Nine degrees along a meridian, north and back south; twenty degrees east near the equator.
        Assert.Equal(1000.8, MaidenheadLocator.Distance("JJ00", "JJ09"), 1)
        Assert.Equal(0.0, MaidenheadLocator.Azimuth("JJ00", "JJ09"), 6)
        Assert.Equal(180.0, MaidenheadLocator.Azimuth("JJ09", "JJ00"), 6)
        ' JJ10's centre lies 2° east at the same northern latitude; the great circle bends toward
        ' the pole, so the starting bearing falls just under 90.
        Assert.InRange(MaidenheadLocator.Azimuth("JJ00", "JJ10"), 89.5, 90.0)
        ' A locator without field letters is rejected with an ArgumentException.
        Assert.Throws(Of ArgumentException)(Sub() MaidenheadLocator.LocatorToLatLong("99"))
    End Sub

    <Fact>
    Public Sub QrzXmlFindsACallAnswersEmptyForAnUnknownOneAndReportsABadLogin()
        PointSettings()
        Using q As New clsQRZXML
            ' A good login shows no message box and leaves the client online.
            Assert.Empty(AnswerDialogs(Sub() q.doLogin("TESTUSER", "test123")))
            Assert.True(q.isOnline)
            Dim r = NoDialog(Function() q.getCallsign("K1ABC"))
            Assert.Equal({"K1ABC", "John", "Smith", "FN31nq", "United States", "CT", "Hartford"},
                         {r.callsign, r.firstname, r.lastname, r.grid, r.country, r.state, r.county})
            ' An unknown call yields a record whose callsign is empty, with no message box shown.
            Assert.Equal("", NoDialog(Function() q.getCallsign("K9XYZ")).callsign)
            ' Each reply is closed, so more requests than the runtime's two connections a host go through.
            Assert.Equal("Mary", NoDialog(Function() q.getCallsign("G4ABC")).firstname)
            Assert.Equal("Taro", NoDialog(Function() q.getCallsign("JA1ABC")).firstname)
        End Using
        Using bad As New clsQRZXML
            ' A failed login is reported only through a message box, and its text is collected
            ' here.
            Dim seen = AnswerDialogs(Sub() bad.doLogin("TESTUSER", "wrong"))
            Assert.False(bad.isOnline)
            Assert.Contains(seen, Function(t) t.Contains("Username/password incorrect"))
        End Using
    End Sub

    <Fact>
    Public Sub HamQTHFindsACallAnswersEmptyForAnUnknownOneAndReportsABadLogin()
        PointSettings()
        Using h As New clsHamQTH
            Assert.Empty(AnswerDialogs(Sub() h.doLogin("TESTUSER", "test123")))
            Assert.True(h.isOnline)
            Dim r = NoDialog(Function() h.getCallsign("G4ABC"))
            Assert.Equal({"G4ABC", "Mary", "IO81qk", "England"}, {r.callsign, r.firstname, r.grid, r.country})
            ' The record's latitude is the centre of its grid square, written with six decimals.
            Assert.Equal(MaidenheadLocator.LocatorToLatLong("IO81qk").Lat.ToString("n6"), r.latitude)
            Assert.Equal("", NoDialog(Function() h.getCallsign("K9XYZ")).callsign)
        End Using
        Using bad As New clsHamQTH
            Dim seen = AnswerDialogs(Sub() bad.doLogin("TESTUSER", "wrong"))
            Assert.False(bad.isOnline)
            ' A failed login shows exactly one message box.
            Assert.Contains("Wrong user name or password", Assert.Single(seen))
        End Using
    End Sub

    <Fact>
    Public Sub TheLookupThreadRaisesTheRecordOfTheChosenService()
        PointSettings()
        ' The call is given in lower case, and the record comes back with it upper-cased.
        Dim lk As New LookupClass With {.Callsing = "ve3abc", .LookupType = LookupType.QRZXML}
        Dim got As tfccrec = Nothing
        AddHandler lk.ThreadComplete, Sub(r) got = r
        ' Execute returns before the look-up finishes, so the wait sits inside AnswerDialogs to
        ' catch any message box the worker thread raises.
        Assert.Empty(AnswerDialogs(Sub()
                                       lk.Execute()
                                       RunUntil(Function() got IsNot Nothing)
                                   End Sub))
        Assert.Equal({"VE3ABC", "Pierre", "FN03hp"}, {got.callsign, got.firstname, got.grid})
        ' A type with nothing behind it answers an empty record.
        got = Nothing
        ' Buck is a look-up type with no service behind it, yet ThreadComplete is still raised.
        lk.LookupType = LookupType.Buck
        lk.Execute()
        Assert.True(RunUntil(Function() got IsNot Nothing))
        Assert.Equal("", got.callsign)
    End Sub

    <Fact>
    Public Sub ACallLeftInTheMainWindowOrTheFloatingLogFillsItsFields()
        PointSettings()
        ClsGlobal.mySettings.LookUpType = LookupType.QRZXML
        ClsGlobal.mySettings.AutoFill = True
        ' Form1's default instance is used, so the Finally block must close it for the next test.
        Dim f = PSKExpressSE.My.MyProject.Forms.Form1
        Try
            f.Show()
            ' Send to > Callsign from the receive pane leaves the call box as typing does.
            f.mnuSelectedText.Text = "k1abc"
            Assert.Empty(AnswerDialogs(Sub()
                                           f.SendToCallsignToolStripMenuItem.PerformClick()
                                           RunUntil(Function() f.edName.Text = "John")
                                       End Sub))
            ' lblGeo shows distance and bearing from the station's own grid, in kilometres and
            ' whole degrees.
            Assert.Equal({"John", "FN31nq", "United States", "CT", "Hartford", "15 KM @ 252 Degrees"},
                         {f.edName.Text, f.edGrid.Text, f.cboCountry.Text, f.cboState.Text, f.cboCounty.Text, f.lblGeo.Text})
            ' An unknown call leaves the fields, and Windows > Lookup says so.
            f.mnuSelectedText.Text = "k9xyz"
            Assert.Empty(AnswerDialogs(Sub()
                                           f.SendToCallsignToolStripMenuItem.PerformClick()
                                           ' The condition is never true, so the window simply
                                           ' runs for 2 s while the look-up completes.
                                           RunUntil(Function() False, 2)
                                       End Sub))
            ' The call box is upper-cased, while the name and grid keep the values from the
            ' previous call.
            Assert.Equal({"K9XYZ", "John", "FN31nq"}, {f.edCall.Text, f.edName.Text, f.edGrid.Text})
            f.LookupToolStripMenuItem.PerformClick()
            Assert.Equal("No record found for K9XYZ", Application.OpenForms.OfType(Of frmlook).Last.TextBox1.Text)

            f.FloatingLogToolStripMenuItem.PerformClick()
            Dim fl = PSKExpressSE.My.MyProject.Forms.FloatLog
            ' The floating log's handler fills its fields one by one, the county last, on the
            ' window's own thread; on 10M its Ten-Ten box only when the setting says so.
            Control.CheckForIllegalCrossThreadCalls = True
            fl.cboBand.SelectedItem = "10M"
            ClsGlobal.mySettings.AutoFillTenTen = False
            ' A DX call comes first, then a US one, to check the switch back; each wait ends on
            ' the field filled last for its case.
            For Each c In {"G4ABC", "K1ABC"}
                fl.edcall.Text = c
                Assert.Empty(AnswerDialogs(Sub()
                                               fl.Edcall_Leave(fl.edcall, EventArgs.Empty)
                                               ' The wait for G4ABC ends on the country, and the
                                               ' wait for K1ABC ends on the county, which is filled
                                               ' last.
                                               RunUntil(Function() If(c = "G4ABC", fl.cboCountry.Text = "England", fl.cboCounty.Text = "Hartford"))
                                           End Sub))
            Next
            ' From DX back to a US station: the US button selects the country the list holds.
            Assert.Equal({"John", "FN31nq", "United States", "CT", "Hartford", "15 KM @ 252 Degrees"},
                         {fl.edname.Text, fl.edgrid.Text, fl.cboCountry.Text, fl.cboState.Text, fl.cboCounty.Text, fl.lblGeo.Text})
            Assert.True(fl.rbUS.Checked)
            ' The Ten-Ten box stays empty because the setting that fills it is off, even on 10M.
            Assert.Equal("", fl.edtenten.Text)
            ' The geo label must fit inside the window's client area.
            Assert.InRange(fl.lblGeo.Right, 0, fl.ClientSize.Width)
            fl.edcall.Text = "K9XYZ"
            Assert.Empty(AnswerDialogs(Sub()
                                           fl.Edcall_Leave(fl.edcall, EventArgs.Empty)
                                           RunUntil(Function() False, 2)
                                       End Sub))
            Assert.Equal({"John", "FN31nq", "United States"}, {fl.edname.Text, fl.edgrid.Text, fl.cboCountry.Text})
            fl.Close()
        Finally
            ' The cross-thread check and the look-up type are reset so later tests start from the
            ' defaults.
            Control.CheckForIllegalCrossThreadCalls = False
            ClsGlobal.mySettings.LookUpType = LookupType.None
            f.Close()
        End Try
    End Sub

    ' The FCC database made from the stand-in script in a folder of the test's own, then chosen in
    ' Configuration > Program > Lookup, which offers it once the file is there.
    Private Shared Function ChooseFcc() As Form1
        ProgramSetup.Start()
        ' A new GUID in the folder name gives each call a database of its own.
        Dim folder = IO.Path.Combine(IO.Path.GetTempPath(), "pske-fcc-" & Guid.NewGuid().ToString("N"))
        IO.Directory.CreateDirectory(folder)
        ' The path is set before the connection opens, so opening it creates the file there for
        ' the script to fill.
        ClsGlobal.fccDatabaseName = IO.Path.Combine(folder, "FCCdata.db")
        Using c As New SQLiteConnection("Data Source=" & ClsGlobal.fccDatabaseName), cmd As New SQLiteCommand(IO.File.ReadAllText("fccdata.sql"), c)
            c.Open()
            cmd.ExecuteNonQuery()
        End Using
        ClsGlobal.mySettings.AutoFill = True
        Dim f = PSKExpressSE.My.MyProject.Forms.Form1
        f.Show()
        Dim offered As Boolean
        ' The dialog callback records whether the FCC option was enabled before choosing it and
        ' accepting.
        OnDialog(Of LookpConfig)(Sub() f.LookupToolStripMenuItem1.PerformClick(),
                                 Sub(d)
                                     offered = d.rbFCCLookup.Enabled
                                     d.rbFCCLookup.Checked = True
                                     d.btnAccept.PerformClick()
                                 End Sub)
        Assert.True(offered)
        ' LookUpType is cast back to LookupType for the comparison.
        Assert.Equal(LookupType.FCCLookup, CType(ClsGlobal.mySettings.LookUpType, LookupType))
        Return f
    End Function

    ' Types the call into the call box and leaves it for the name box.
    Private Shared Sub LeaveCall(f As Form1, c As String)
        ' Putting focus in the call box and then moving it to the name box raises the call box's
        ' Leave, just as tabbing out of it would.
        f.ActiveControl = f.edCall
        f.edCall.Text = c
        f.ActiveControl = f.edName
    End Sub

    <Fact>
    Public Sub AnActiveCallLeftInTheCallBoxIsFilledFromTheFccDatabase()
        Dim f = ChooseFcc()
        Try
            Assert.Empty(AnswerDialogs(Sub()
                                           LeaveCall(f, "w1xyz")
                                           RunUntil(Function() f.edName.Text = "Alice")
                                       End Sub))
            Assert.Equal({"Alice", "United States", "CT"}, {f.edName.Text, f.cboCountry.Text, f.cboState.Text})
            ' Cancel keeps the saved choice.
            OnDialog(Of LookpConfig)(Sub() f.LookupToolStripMenuItem1.PerformClick(),
                                     Sub(d)
                                         d.rbNone.Checked = True
                                         d.btnCancel.PerformClick()
                                     End Sub)
            Assert.Equal(LookupType.FCCLookup, CType(ClsGlobal.mySettings.LookUpType, LookupType))
            f.LookupToolStripMenuItem.PerformClick()
            Dim look = Application.OpenForms.OfType(Of frmlook).Last
            Assert.Contains("12 Main St", look.TextBox1.Text)
            Assert.Contains("Newington CT  06111", look.TextBox1.Text)
            look.Close()
        Finally
            ClsGlobal.mySettings.LookUpType = LookupType.None
            f.Close()
        End Try
    End Sub

    <Fact>
    Public Sub ACallNotActiveOrNotInTheFccDatabaseLeavesTheFields()
        Dim f = ChooseFcc()
        Try
            ' These values are set first so the check below can prove that a failed look-up leaves
            ' them untouched.
            f.edName.Text = "Pat"
            f.cboState.SelectedItem = "CT"
            ' N0OLD's licence has expired; K0ZZZ is not in the file.
            For Each c In {"N0OLD", "K0ZZZ"}
                Assert.Empty(AnswerDialogs(Sub()
                                               LeaveCall(f, c)
                                               RunUntil(Function() False, 2)
                                           End Sub))
                ' The call stays as typed, and the preset name and state survive.
                Assert.Equal({c, "Pat", "CT"}, {f.edCall.Text, f.edName.Text, f.cboState.Text})
                f.LookupToolStripMenuItem.PerformClick()
                Dim look = Application.OpenForms.OfType(Of frmlook).Last
                Assert.Equal("No record found for " & c, look.TextBox1.Text)
                look.Close()
            Next
        Finally
            ClsGlobal.mySettings.LookUpType = LookupType.None
            f.Close()
        End Try
    End Sub
End Class
