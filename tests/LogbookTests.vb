Imports System.IO
Imports System.Windows.Forms
Imports PSKExpressSE
Imports Xunit

' The logbook's jobs from the program's menus and windows, on a log database of the
' test's own: its dialogs are filled in and closed, Mono's file dialogs given a path.
<Collection("WinForms")>
Public Class LogbookTests
    ''' <summary>
    ''' Runs a test against a shown Form1 that uses a log database of its own. That database is a
    ''' new file in the user data folder, named by a GUID so no two runs share it, and it holds one
    ''' empty "LogBook" table that becomes the current log. The database and log names in force
    ''' before are put back in Finally, even when the test fails.
    ''' </summary>
    Private Shared Sub WithLog(test As Action(Of Form1))
        ProgramSetup.Start()
        Dim f As Form1 = PSKExpressSE.My.MyProject.Forms.Form1
        f.Show()
        ' Lets the freshly shown form work through its queued messages before the settings it
        ' reads are switched under it.
        Application.DoEvents()
        Dim db As String = ClsGlobal.mySettings.DataBaseName
        Dim log As String = ClsGlobal.mySettings.Logname
        ClsGlobal.mySettings.DataBaseName = Path.Combine(ClsGlobal.UserDataFolder, Guid.NewGuid().ToString("N") & ".s3db")
        ClsGlobal.mySettings.Logname = "LogBook"
        ClsGlobal.myData.CreateNewTable("LogBook", ClsGlobal.mySettings.DataBaseName)
        Try
            test(f)
        Finally
            ClsGlobal.mySettings.DataBaseName = db
            ClsGlobal.mySettings.Logname = log
            f.Close()
        End Try
    End Sub

    ' Runs action; each modal window it opens is handed to answer, which fills it in and closes it.
    Friend Shared Sub Answer(action As Action, answer As Action(Of Form))
        ' The forms already open when Answer starts, such as Form1 or a log window, go into
        ' handled first, so only windows opened by action are answered.
        Dim handled As New HashSet(Of Form)(Application.OpenForms.Cast(Of Form))
        ' A Windows Forms timer ticks on the UI thread from the message loop, and that loop keeps
        ' running inside a modal ShowDialog. So the ticks go on while action is blocked in a
        ' dialog, looking for new modal windows every 100 ms. Using stops and disposes the timer
        ' once action returns.
        Using t As New Timer With {.Interval = 100}
            AddHandler t.Tick, Sub()
                                   ' ToList takes the matching windows before any is added to
                                   ' handled, so the query is not evaluated again while the set it
                                   ' filters on changes.
                                   For Each f In Application.OpenForms.Cast(Of Form).Where(Function(x) x.Modal AndAlso Not handled.Contains(x)).ToList
                                       handled.Add(f)
                                       ' A dialog shown again (the new log's name) is answered again.
                                       AddHandler f.VisibleChanged, Sub() If Not f.Visible Then handled.Remove(f)
                                       ' BeginInvoke queues answer to run after this tick returns,
                                       ' so the tick does not wait for the dialog to be filled in
                                       ' and closed.
                                       f.BeginInvoke(Sub() answer(f))
                                   Next
                               End Sub
            t.Start()
            ' Returns only when action does, that is after the last dialog it opened has closed;
            ' dialogs shown one after another are each answered in turn.
            action()
        End Using
    End Sub

    ' Answers a Mono file dialog with path (its name box and its Open or Save button), any other
    ' window with result.
    Friend Shared Sub FileOr(f As Form, path As String, Optional result As DialogResult = DialogResult.OK)
        ' Only a window whose type is named DialogForm is treated as a file dialog; every other
        ' window is closed with result.
        If f.GetType().Name = "DialogForm" Then
            ' OfType also yields controls derived from ComboBox, so the exact type test keeps only
            ' plain combo boxes, and the last of them is taken as the name box.
            f.Controls.OfType(Of ComboBox).Last(Function(c) c.GetType() Is GetType(ComboBox)).Text = path
            ' Matching either "Open" or "Save" lets the same call answer both kinds of file
            ' dialog.
            f.Controls.OfType(Of Button).First(Function(b) b.Text = "Open" OrElse b.Text = "Save").PerformClick()
        Else
            ' Setting DialogResult on a modal form closes it, and ShowDialog returns that value:
            ' OK by default, or Cancel, No or Yes when a test passes one.
            f.DialogResult = result
        End If
    End Sub

    ''' <summary>
    ''' Runs a query on the test's own database, the one WithLog put in the settings.
    ''' </summary>
    Private Shared Function Rows(sql As String) As DataTable
        Return ClsGlobal.myData.GetDataTable(sql, ClsGlobal.mySettings.DataBaseName, "t")
    End Function

    ''' <summary>
    ''' Writes one QSO straight into the current log through the data layer, without the program's
    ''' windows. Every QSO gets the same time, the name "Al" and a received QSL, which are the
    ''' values the ADIF test checks after its round trip. The county is "Middlesex" only when a
    ''' state is given, and empty otherwise.
    ''' </summary>
    Private Shared Sub AddQso(call1 As String, band As String, mode As String, country As String, state As String, Optional tenten As String = "",
                              Optional exchange As String = "")
        ClsGlobal.myData.AddRecord(New DataAccess.TLogRec With {.datetime = "2024-03-01 12:30:00", .Callsign = call1, .Name = "Al", .Band = band,
                                   .ExchangeRcvd = exchange,
                                   .Mode = mode, .Country = country, .State = state, .County = If(state = "", "", "Middlesex"), .tenten = tenten,
                                   .QSLRcvd = 1, .QSLRcvdDate = "2024-04-01"}, ClsGlobal.mySettings.Logname, ClsGlobal.mySettings.DataBaseName)
    End Sub

    <Fact>
    Public Sub AdifExportThenImportGivesTheQsosBackAndCancelExportsNothing()
        WithLog(Sub(f)
                    AddQso("W1AW", "40M", "RTTY", "United States", "MA", exchange:="042")
                    AddQso("DL1ABC", "20M", "PSK31", "Germany", "")
                    Dim file As String = Path.Combine(ClsGlobal.UserDataFolder, "export.adi")
                    ' Cancel in the range dialog exports nothing.
                    Answer(Sub() f.mnuExport.PerformClick(), Sub(d) FileOr(d, file, DialogResult.Cancel))
                    ' The file is checked before the second export, which shows that the cancelled
                    ' run alone wrote nothing.
                    Assert.False(IO.File.Exists(file))
                    Answer(Sub() f.mnuExport.PerformClick(), Sub(d) FileOr(d, file))
                    ' Splitting on "<eor>" gives one piece more than there are markers: two QSOs
                    ' give three pieces, and 3 - 1 = 2.
                    Assert.Equal(2, IO.File.ReadAllText(file).Split({"<eor>"}, StringSplitOptions.None).Length - 1)
                    ' SRX carries the received exchange.
                    Assert.Contains("<srx:3>042<", IO.File.ReadAllText(file))

                    ' The import writes into the table named by Logname, so making a fresh
                    ' "Imported" table current keeps the imported QSOs apart from the two LogBook
                    ' rows they came from.
                    ClsGlobal.myData.CreateNewTable("Imported", ClsGlobal.mySettings.DataBaseName)
                    ClsGlobal.mySettings.Logname = "Imported"
                    Answer(Sub() f.mnuImportADIF.PerformClick(), Sub(d) FileOr(d, file))
                    ' Sorting by callsign puts DL1ABC at row 0 and W1AW at row 1, since D comes
                    ' before W.
                    Dim dt = Rows("select * from Imported order by Callsign")
                    Assert.Equal(2, dt.Rows.Count)
                    Dim dl = dt.Rows(0)
                    Dim w1 = dt.Rows(1)
                    Assert.Equal("DL1ABC", dl("Callsign"))
                    Assert.Equal("Germany", dl("Country"))
                    Assert.Equal("20M", dl("Band"))
                    Assert.Equal("PSK31", dl("Mode"))
                    ' The import keeps values upper-cased and a time to the minute.
                    Assert.Equal("AL", w1("Name"))
                    Assert.Equal("2024-03-01 12:30:00", w1("date_time"))
                    ' Country keeps its mixed case, unlike Name and County.
                    Assert.Equal("United States", w1("Country"))
                    Assert.Equal("MA", w1("State"))
                    Assert.Equal("MIDDLESEX", w1("County"))
                    ' The expected value is written as 1L because the value read back is a boxed
                    ' Long, and a boxed Integer 1 would not equal it.
                    Assert.Equal(1L, w1("QSLRcvd"))
                    Assert.Equal("2024-04-01", w1("QSLRcvdDate"))
                    ' A record's NOTES stand for its name when it has no NAME, and its COUNTRY stays when it has no DXCC.
                    IO.File.WriteAllText(file, "<CALL:5>K9XYZ <QSO_DATE:8>20240301 <TIME_ON:4>1230 <NOTES:4>Fred <COUNTRY:6>Canada <eor>")
                    Answer(Sub() f.mnuImportADIF.PerformClick(), Sub(d) FileOr(d, file))
                    Dim k9 = Rows("select Name, Country from Imported where Callsign = 'K9XYZ'").Rows(0)
                    Assert.Equal("FRED", k9("Name"))
                    Assert.Equal("CANADA", k9("Country"))
                End Sub)
    End Sub

    <Fact>
    Public Sub YgpskImportSkipsTheHeaderAndABlankLine()
        WithLog(Sub(f)
                    Dim file As String = Path.Combine(ClsGlobal.UserDataFolder, "ygpsk.csv")
                    ' The four lines are a header, a QSO, an empty line and a second QSO; the
                    ' first time has three digits, 930.
                    IO.File.WriteAllLines(file, {"DATE,TIME,CALL,NAME", "2024-03-01,930,W1AW,Joe", "", "2024-03-02,1200,DL1ABC,Hans"})
                    Answer(Sub() f.mnuImportYGPSK.PerformClick(), Sub(d) FileOr(d, file))
                    ' Only the two QSOs reach the log, since the header and the blank line add no
                    ' row.
                    Assert.Equal({"DL1ABC", "W1AW"}, Rows("select Callsign from LogBook order by Callsign").Rows.Cast(Of DataRow).Select(Function(r) CStr(r(0))))
                End Sub)
    End Sub

    <Fact>
    Public Sub CsvImportTakesTheMappedFieldsAndRefusesALineThatLacksOne()
        WithLog(Sub(f)
                    Dim good As String = Path.Combine(ClsGlobal.UserDataFolder, "good.csv")
                    Dim bad As String = Path.Combine(ClsGlobal.UserDataFolder, "bad.csv")
                    ' In the good file's second QSO the callsign and the name are quoted, and the
                    ' name holds a comma; the last assert expects "Jordi, Jr" whole and without
                    ' its quotes.
                    IO.File.WriteAllLines(good, {"call,when,band,name", "OH2AA,2024-04-01 10:00:00,20M,Pekka", """EA3BB"",2024-04-02 11:00:00,17M,""Jordi, Jr"""})
                    ' The bad file repeats the good file's first QSO, then has a third line with
                    ' two fields where the header has four.
                    IO.File.WriteAllLines(bad, {"call,when,band,name", "OH2AA,2024-04-01 10:00:00,20M,Pekka", "EA3BB,2024-04-02 11:00:00"})
                    For Each file In {good, bad}
                        Using csv As New csvImport
                            csv.Show()
                            csv.cbHeader.Checked = True
                            Answer(Sub() csv.Button1.PerformClick(), Sub(d) FileOr(d, file))
                            ' Source "when" goes into date_time, "call" into Callsign, "name" into Name; band is left out.
                            For Each pair In {New String() {"when", "date_time"}, New String() {"call", "Callsign"}, New String() {"name", "Name"}}
                                ' With the header call,when,band,name, "call" fills row 1, "when"
                                ' row 2 and "name" row 4, while row 3, for band, stays unmapped.
                                ' Column 0 takes the source name and column 1 the log field.
                                Dim row As Integer = Array.IndexOf({"call", "when", "band", "name"}, pair(0)) + 1
                                csv.tl1.GetControlFromPosition(0, row).Text = pair(0)
                                csv.tl1.GetControlFromPosition(1, row).Text = pair(1)
                            Next
                            Dim seen = AnswerDialogs(Sub() csv.Button2.PerformClick())
                            If file = bad Then Assert.Contains(seen, Function(s) s.Contains("Line 3 has no field name"))
                            ' Opened again, the window keeps the size it closed with, its buttons inside it.
                            Assert.True(csv.Button1.Right <= csv.ClientSize.Width, $"{csv.Button1.Right} > {csv.ClientSize.Width}")
                            csv.Button3.PerformClick()
                        End Using
                    Next
                    ' There are two rows in all, and both come from the good file. The bad file's
                    ' OH2AA line is valid too, but taking it would make a third row, so the bad
                    ' file adds no row at all.
                    Dim dt = Rows("select * from LogBook order by date_time")
                    Assert.Equal(2, dt.Rows.Count)
                    Assert.Equal("OH2AA", dt.Rows(0)("Callsign"))
                    Assert.Equal("2024-04-01 10:00:00", dt.Rows(0)("date_time"))
                    ' Band, mapped to no field, is stored as an empty string rather than null.
                    Assert.Equal("", dt.Rows(0)("Band"))
                    Assert.Equal("Jordi, Jr", dt.Rows(1)("Name"))
                End Sub)
    End Sub

    <Fact>
    Public Sub ANewLogIsNamedListedOpenedAndRemoved()
        WithLog(Sub(f)
                    ' An empty name is refused and asked for again.
                    Dim names As New Queue(Of String)({"", "Field_Day"})
                    Dim seen As New List(Of String)
                    Answer(Sub() f.mnuNewLog.PerformClick(),
                           Sub(d)
                               ' An InputDialog gets the next queued name; any other window, here
                               ' the error, has its caption recorded and is closed with OK.
                               If TypeOf d Is InputDialog Then
                                   CType(d, InputDialog).TextBox1.Text = names.Dequeue()
                                   CType(d, InputDialog).DialogResult = DialogResult.OK
                               Else
                                   seen.Add(d.Text)
                                   d.DialogResult = DialogResult.OK
                               End If
                           End Sub)
                    Assert.Equal({"Naming Error"}, seen)
                    Assert.Equal("Field_Day", ClsGlobal.mySettings.Logname)
                    Dim listed As New List(Of String)
                    ' Used for both opening and removing a log. The table list is recorded and
                    ' LogBook is selected in it, while any other window is answered Yes. listed is
                    ' replaced each time a list is shown, so after the removal it holds the list
                    ' that window showed.
                    Dim pick = Sub(d As Form)
                                   If TypeOf d Is frmTableList Then
                                       Dim l = CType(d, frmTableList).ListBox1
                                       listed = l.Items.Cast(Of String).ToList
                                       l.SelectedItem = "LogBook"
                                   Else
                                       d.DialogResult = DialogResult.Yes
                                   End If
                               End Sub
                    Answer(Sub() f.mnuOpenLog.PerformClick(), pick)
                    ' Both tables are listed, LogBook first, and picking LogBook makes it the
                    ' current log again.
                    Assert.Equal({"LogBook", "Field_Day"}, listed)
                    Assert.Equal("LogBook", ClsGlobal.mySettings.Logname)
                    ' Field_Day is made current again for the removal. The asserts below expect
                    ' the window to list only LogBook, and LogBook to end as the only table and
                    ' the current log.
                    ClsGlobal.mySettings.Logname = "Field_Day"
                    Answer(Sub() f.RemoveLogToolStripMenuItem.PerformClick(), pick)
                    Assert.Equal({"LogBook"}, listed)
                    Assert.Equal({"LogBook"}, ClsGlobal.myData.GetTables().Cast(Of String))
                    Assert.Equal("LogBook", ClsGlobal.mySettings.Logname)
                End Sub)
    End Sub

    <Fact>
    Public Sub LogbookWindowFiltersAndExportsTheRowsShown()
        WithLog(Sub(f)
                    AddQso("W1AW", "40M", "RTTY", "United States", "MA")
                    AddQso("DL1ABC", "20M", "PSK31", "Germany", "")
                    f.LogbookToolStripMenuItem.PerformClick()
                    Dim t = Application.OpenForms.OfType(Of Logtable).Single
                    Try
                        ' Leaving the grid's new row unedited adds no QSO.
                        t.dgv.CurrentCell = t.dgv.Rows(t.dgv.NewRowIndex).Cells("Callsign")
                        t.dgv.CurrentCell = t.dgv.Rows(0).Cells("Callsign")
                        Application.DoEvents()
                        Assert.Equal(2, Rows("select * from LogBook").Rows.Count)
                        ' With filtering on, "DL" in the Callsign column leaves one of the two
                        ' QSOs, DL1ABC, in the binding source.
                        t.btnFilter.PerformClick()
                        t.txtFilter.Text = "DL"
                        t.cboFilter.SelectedItem = "Callsign"
                        Assert.Equal(1, t.BindingSource1.Count)
                        Dim file As String = Path.Combine(ClsGlobal.UserDataFolder, "shown.adi")
                        ' No is ADIF in the export question.
                        Answer(Sub() t.ToolStripButton1.PerformClick(), Sub(d) FileOr(d, file, DialogResult.No))
                        Dim text = IO.File.ReadAllText(file)
                        Assert.Contains("<call:6>DL1ABC", text)
                        ' The export takes only the rows the filter leaves, so W1AW, which is
                        ' hidden, is not in the file.
                        Assert.DoesNotContain("W1AW", text)
                        ' An apostrophe is matched as typed, and a number column takes text as 0.
                        t.txtFilter.Text = "O'B"
                        t.cboFilter.SelectedItem = "Name"
                        ' Neither QSO, both named "Al", matches "O'B", and the quote raises no
                        ' error.
                        Assert.Equal(0, t.BindingSource1.Count)
                        t.cboFilter.SelectedItem = "pkey"
                        Assert.Equal(0, t.BindingSource1.Count)
                    Finally
                        ' Any window raised while the log window closes is answered Cancel; this
                        ' runs whether or not the asserts passed.
                        AnswerDialogs(Sub() t.Close(), DialogResult.Cancel)
                    End Try
                End Sub)
    End Sub

    <Fact>
    Public Sub LogbookSendsTheRightClickedQsoToEqsl()
        WithLog(Sub(f)
                    PointSettings()
                    AddQso("K2EQS", "20M", "PSK31", "United States", "NY")
                    f.LogbookToolStripMenuItem.PerformClick()
                    Dim t = Application.OpenForms.OfType(Of Logtable).Single
                    Try
                        ' Gets the screen rectangle of column 1 in row 0, the only QSO; clicking 5
                        ' pixels in from its top-left corner lands inside the cell.
                        Dim cell = t.dgv.GetCellDisplayRectangle(1, 0, False)
                        MouseClick(t.dgv, MouseButtons.Right, cell.X + 5, cell.Y + 5)
                        ' The menu opened by the right click is closed, and its item is clicked in
                        ' code instead; the right click is what picks the row that is sent.
                        t.ContextMenuStrip1.Close()
                        Dim seen = AnswerDialogs(Sub() t.SendToEQSLToolStripMenuItem.PerformClick())
                        Assert.Contains("The QSO with K2EQS was sent to EQSL", Assert.Single(seen))
                    Finally
                        AnswerDialogs(Sub() t.Close(), DialogResult.Cancel)
                    End Try
                End Sub)
    End Sub

    <Fact>
    Public Sub AwardsFindTheQsoOfAStateAndOfACountry()
        WithLog(Sub(f)
                    AddQso("W1AW", "40M", "RTTY", "United States", "CT", tenten:="1234")
                    AddQso("DL1ABC", "40M", "PSK31", "Germany", "")
                    Dim worked = PSKExpressSE.My.MyProject.Forms.FrmWorked
                    ' The band, country and state chosen on the main window are what the award
                    ' window looks up.
                    f.cboBand.SelectedItem = "40M"
                    f.cboCountry.SelectedItem = "United States"
                    f.cboState.SelectedItem = "CT"
                    f.WASToolStripMenuItem.PerformClick()
                    ' Rows ARRL, Ten-Ten, EPC, 070; columns award, RTTY, PSK, MFSK.
                    Dim filled = Function(qth As String) worked.lblQTH.Text = qth AndAlso worked.DataGridView1.Rows.Count >= 4 AndAlso
                                                         CStr(worked.DataGridView1.Rows(3).Cells(0).Value) = "070"
                    Assert.True(RunUntil(Function() filled("United States:CT")))
                    ' Column 1 is RTTY: W1AW counts for ARRL in row 0 and, having a Ten-Ten
                    ' number, for Ten-Ten in row 1, but not for EPC in row 2.
                    Assert.Equal("W1AW", worked.DataGridView1.Rows(0).Cells(1).Value)
                    Assert.Equal("W1AW", worked.DataGridView1.Rows(1).Cells(1).Value)
                    Assert.Equal("", worked.DataGridView1.Rows(2).Cells(1).Value)
                    f.cboCountry.SelectedItem = "Germany"
                    f.mnuEPCAward.PerformClick()
                    Assert.True(RunUntil(Function() filled("Germany")))
                    ' Column 2 is PSK: DL1ABC counts for ARRL but, having no Ten-Ten number, not
                    ' for Ten-Ten.
                    Assert.Equal("DL1ABC", worked.DataGridView1.Rows(0).Cells(2).Value)
                    Assert.Equal("", worked.DataGridView1.Rows(1).Cells(2).Value)
                    worked.Close()
                End Sub)
    End Sub

    <Fact>
    Public Sub DatabaseTableSavesAnEditAndTableCopyCopiesTheQsos()
        WithLog(Sub(f)
                    AddQso("W1AW", "40M", "RTTY", "United States", "MA")
                    AddQso("DL1ABC", "20M", "PSK31", "Germany", "")
                    ClsGlobal.myData.CreateNewTable("Copy", ClsGlobal.mySettings.DataBaseName)
                    Dim result As String = ""
                    OnDialog(Of TableCopy)(Sub() f.mnuImportTable.PerformClick(),
                                           Sub(d)
                                               d.cboSource.SelectedItem = "LogBook"
                                               d.cboTarget.SelectedItem = "Copy"
                                               d.btnCopy.PerformClick()
                                               result = d.lblResult.Text
                                               d.Close()
                                           End Sub)
                    Assert.Equal("2 QSOs copied from LogBook into Copy.", result)
                    Assert.Equal(2, Rows("select * from Copy where Callsign in ('W1AW','DL1ABC')").Rows.Count)

                    ' Reads the first cell of the first row from a query on ClsGlobal.PKDB, the
                    ' program's own database rather than the test log, so an edit there outlives
                    ' the test.
                    Dim pkdb = Function(sql As String) ClsGlobal.myData.GetDataTable(sql, ClsGlobal.PKDB, "t").Rows(0)(0)
                    Dim first = pkdb("select name from state order by name limit 1")
                    ' The first state by name and its key are kept so that the name can be put
                    ' back at the end.
                    Dim firstKey = pkdb("select pkey from state order by name limit 1")
                    OnDialog(Of dbTable)(Sub() f.mnuDatabasesState.PerformClick(),
                                         Sub(d)
                                             CType(d.BindingSource1.Current, DataRowView)("name") = "Edited"
                                             ' Leaving the row saves it; the grid's new row left unedited adds none.
                                             d.BindingSource1.MoveNext()
                                             d.dgv.CurrentCell = d.dgv.Rows(d.dgv.NewRowIndex).Cells("name")
                                             d.dgv.CurrentCell = d.dgv.Rows(0).Cells("name")
                                             d.Close()
                                         End Sub)
                    ' The edit is saved under the row's own key, and the absence of any row with a
                    ' null name shows that the grid's new row was not saved.
                    Assert.Equal("Edited", pkdb("select name from state where pkey=" & firstKey.ToString))
                    Assert.Equal(0L, pkdb("select count(*) from state where name is null"))
                    ' Puts the first state's name back, since PKDB outlives this test.
                    ClsGlobal.myData.ExecuteNonQuery("update state set name='" & first.ToString & "' where pkey=" & firstKey.ToString, ClsGlobal.PKDB)
                End Sub)
    End Sub

    <Fact>
    Public Sub ContestSetupKeepsItsContestsAcrossSaves()
        WithLog(Sub(f) ContestSetupKeeps())
    End Sub

    Private Shared Sub ContestSetupKeeps()
        ' Opens a new ContestSetup modally and enters a contest with the given name, starting at
        ' the given hour with serial numbers on.
        Dim enter = Sub(name As String, hour As Integer)
                        OnDialog(Of ContestSetup)(Sub() Call New ContestSetup().ShowDialog(),
                                                  Sub(d)
                                                      d.txt_ContestName.Text = name
                                                      d.DateTimePicker_StartDate.Value = New Date(2025, 6, 28)
                                                      d.DateTimePicker_StartTime.Value = New Date(2025, 6, 28, hour, 0, 0)
                                                      d.cb_SerialNumber.Checked = True
                                                      d.btn_ok.PerformClick()
                                                      ' A contest needs a name: the dialog stays open.
                                                      If d.Visible Then d.Close()
                                                  End Sub)
                    End Sub
        ' Both the list in memory and the saved file are emptied, so only the contests entered
        ' below count.
        ClsGlobal.ContestItems.Clear()
        IO.File.Delete(ClsGlobal.UserDataFolder & "\ContestItems")
        enter("Field Day", 18)
        enter("", 9)
        enter("Sprint", 2)
        ' A third save finds the backup of the second.
        enter("Field Day", 19)
        ' The list is read back from disk, so the asserts check what was saved and not only what
        ' is in memory.
        ClsGlobal.ReadContestItems()
        ' The second "Field Day" replaced the first rather than adding one, and the empty name
        ' added none, leaving two contests with Sprint second.
        Assert.Equal({"Field Day", "Sprint"}, ClsGlobal.ContestItems.Select(Function(c) c.ContestName))
        ' Field Day holds the later start hour, 19, from its second entry, and it is the current
        ' contest at index 0.
        Assert.Equal(New Date(2025, 6, 28, 19, 0, 0), ClsGlobal.ContestItems(0).StartDateTime)
        Assert.True(ClsGlobal.ContestItems(0).SerialNumber)
        Assert.Equal(0, ClsGlobal.mySettings.CurrentContest)
        ' The dialog shows the current contest.
        Dim shown As String = ""
        OnDialog(Of ContestSetup)(Sub() Call New ContestSetup().ShowDialog(),
                                  Sub(d)
                                      shown = d.txt_ContestName.Text & " " & d.DateTimePicker_StartTime.Value.Hour
                                      d.Close()
                                  End Sub)
        ' The name and start hour shown, "Field Day" and 19, are those of the current contest.
        Assert.Equal("Field Day 19", shown)
    End Sub
End Class
