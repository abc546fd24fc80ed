Imports System.IO
Imports PSKExpressSE
Imports Xunit

' Builds the data tables as the main window's load does, so it does not run beside the Form1 tests.
<Collection("WinForms")>
Public Class DataTests
    ''' <summary>
    ''' xUnit builds a new instance for each test, so this runs before every test; the database at
    ''' PKDB is built from the SQL script at PKDBTMP only when the file does not exist yet.
    ''' </summary>
    Public Sub New()
        ProgramSetup.Start()
        If Not File.Exists(ClsGlobal.PKDB) Then ClsGlobal.myData.ExecuteNonQuery(File.ReadAllText(ClsGlobal.PKDBTMP), ClsGlobal.PKDB)
    End Sub

    <Fact>
    Public Sub AQsoAddedToANewLogReadsBack()
        ' Each test works in its own file under the user data folder.
        Dim db As String = Path.Combine(ClsGlobal.UserDataFolder, "datatest.s3db")
        ClsGlobal.myData.CreateNewTable("TestLog", db)
        ' The apostrophe in the name checks that such a value is stored and read back as typed.
        Dim rec As New DataAccess.TLogRec With {.Callsign = "G4ABC", .Name = "O'Brien", .Band = "20M", .Mode = "PSK31", .RstSnt = "599"}
        ClsGlobal.myData.AddRecord(rec, "TestLog", db)

        Dim dt As DataTable = ClsGlobal.myData.GetDataTable("select * from TestLog", db, "TestLog")
        Assert.Equal(1, dt.Rows.Count)
        Assert.Equal("O'Brien", dt.Rows(0)("Name"))
        Assert.Equal("PSK31", dt.Rows(0)("Mode"))
        ' An empty date takes the time of logging.
        Assert.Matches("^\d{4}-\d\d-\d\d \d\d:\d\d:\d\d$", CStr(dt.Rows(0)("date_time")))
        ' CreateNewTable gives the log 33 columns.
        Assert.Equal(33, ClsGlobal.myData.GetColumnNames("TestLog", db).Length)
    End Sub

    <Fact>
    Public Sub ACallFindsItsCountryThroughItsPrefix()
        ' The DK prefix of DK1AB leads to Germany, whose grid begins with the field JO.
        Dim c As ClsGlobal._country = ClsGlobal.Callsign2Country("DK1AB")
        Assert.Equal("Germany", c.country)
        Assert.Equal("JO", c.grid.Substring(0, 2))
        ' Going from name to DXCC number and back yields the same name.
        Assert.Equal("Germany", ClsGlobal.Dxcc2country(ClsGlobal.GetDXCC("Germany")))
    End Sub

    <Fact>
    Public Sub AMissingTableOrColumnIsReportedAsAbsent()
        Dim db As String = Path.Combine(ClsGlobal.UserDataFolder, "datatest2.s3db")
        ClsGlobal.myData.CreateNewTable("Log2", db)
        Assert.True(ClsGlobal.myData.CheckForColumn("Callsign", "Log2", db))
        ' A table that does not exist gives False rather than an exception, which would fail the
        ' test.
        Assert.False(ClsGlobal.myData.CheckForColumn("Callsign", "NoSuchLog", db))
        Assert.False(ClsGlobal.myData.CheckForColumn("NoSuchColumn", "Log2", db))
    End Sub
End Class
