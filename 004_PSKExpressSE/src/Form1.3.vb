' Keeps a contact log in database files and moves records in and out of it. Menu handlers call
' private routines that create, open, back up or drop a database file or log table. All of these
' share two settings: mySettings.DataBaseName names the file and mySettings.Logname names the
' table. Every query reads them, so each routine sets them before it calls the code that uses
' them. ImportADIF and ImportYGPSK parse text files into DataAccess.TLogRec records, and the small
' ADIF helpers at the end pull single tagged values out of a record. ExportADIF writes the chosen
' rows as ADIF and can then stamp their sent dates. DoQSLStatus and EdGrid_Leave fill status and
' distance fields for the callsign and grid being entered.
Imports System.IO
Imports System.Data.SQLite
Imports MySql.Data.MySqlClient
Imports System.Xml.Serialization
Imports FENVIDEX.FENVIDEX
Imports AudioSwitcher.AudioApi.CoreAudio
Imports AudioSwitcher.AudioApi
Imports nucs.JsonSettings
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Multiplier for the locator distance, indexed by mySettings.DistType in step with distCVS,
    ''' which holds the unit text shown after the number; the same index must be valid in both
    ''' arrays.
    ''' </summary>
    Dim distCVT() As Double
    Dim distCVS() As String

    ''' <summary>
    ''' Shows distance and bearing to the entered grid; EdGrid_Leave right-aligns it on x = 650.
    ''' </summary>
    Friend WithEvents lblGeo As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label


    ''' <summary>
    ''' Fills frmQSLStatus without showing it. It runs six queries, one per date column, each
    ''' matching the callsign and the selected band. A query that returns rows checks its box and
    ''' shows the first row's date; an empty result clears the box and the date. An empty call box
    ''' exits at once and leaves the form as it was.
    ''' </summary>
    Private Sub DoQSLStatus()
        Dim aline As String = ""
        Dim dt As DataTable
        If edCall.Text = "" Then Exit Sub
        frmQSLStatus.Text = "QSL Status for " + edCall.Text + " on " + cboBand.SelectedItem
        'check QSL Sent
        aline = "SELECT QSLSentDate from " & mySettings.Logname
        ' Doubling single quotes keeps a callsign such as O'X inside the SQL literal as 'O''X'.
        aline = aline & " WHERE Callsign='" & edCall.Text.Replace("'", "''") & "' AND "
        aline += "Band='" + cboBand.SelectedItem + "' AND "
        ' Rows whose date is empty fail this test, and so do rows where it is NULL, because
        ' NULL<>'' is not true in SQL; either way the contact counts as not sent.
        aline = aline & "QSLSentDate<>''"
        dt = New DataTable
        dt = myData.GetDataTable(aline, mySettings.DataBaseName, mySettings.Logname)
        If dt.Rows.Count > 0 Then
            frmQSLStatus.cbQSLSnt.Checked = True
            ' With several matching contacts and no ORDER BY, the date shown is whichever row the
            ' database returns first.
            frmQSLStatus.edQSLSntDate.Text = dt.Rows(0)(0).ToString
        Else
            frmQSLStatus.cbQSLSnt.Checked = False
            frmQSLStatus.edQSLSntDate.Text = ""
        End If
        'check QSL rcvd
        aline = "SELECT QSLRcvdDate from " & mySettings.Logname
        aline = aline & " WHERE Callsign='" & edCall.Text.Replace("'", "''") & "' AND "
        aline += "Band='" + cboBand.SelectedItem + "' AND "
        aline = aline & "QSLRcvdDate<>''"
        ' The same pattern repeats for received, eQSL and LoTW dates; only the column and the
        ' target controls change.
        dt = myData.GetDataTable(aline, mySettings.DataBaseName, mySettings.Logname)
        If dt.Rows.Count > 0 Then
            frmQSLStatus.cbQSLRcvd.Checked = True
            frmQSLStatus.edQSLRcvdDate.Text = dt.Rows(0)(0).ToString
        Else
            frmQSLStatus.cbQSLRcvd.Checked = False
            frmQSLStatus.edQSLRcvdDate.Text = ""
        End If
        'check EQSL Sent
        aline = "SELECT EQSLSentDate from " & mySettings.Logname
        aline = aline & " WHERE Callsign='" & edCall.Text.Replace("'", "''") & "' AND "
        aline += "Band='" + cboBand.SelectedItem + "' AND "
        aline = aline & "EQSLSentDate<>''"
        dt = myData.GetDataTable(aline, mySettings.DataBaseName, mySettings.Logname)
        If dt.Rows.Count > 0 Then
            frmQSLStatus.cbEQSLSnt.Checked = True
            frmQSLStatus.edEQSLSentDate.Text = dt.Rows(0)(0).ToString
        Else
            frmQSLStatus.cbEQSLSnt.Checked = False
            frmQSLStatus.edEQSLSentDate.Text = ""
        End If
        'check EQSL Rcvd
        aline = "SELECT EQSLRcvdDate from " & mySettings.Logname
        aline = aline & " WHERE Callsign='" & edCall.Text.Replace("'", "''") & "' AND "
        aline += "Band='" + cboBand.SelectedItem + "' AND "
        aline = aline & "EQSLRcvdDate<>''"
        dt = myData.GetDataTable(aline, mySettings.DataBaseName, mySettings.Logname)
        If dt.Rows.Count > 0 Then
            frmQSLStatus.cbEQSLRcvd.Checked = True
            frmQSLStatus.edEQSLRcvdDate.Text = dt.Rows(0)(0).ToString
        Else
            frmQSLStatus.cbEQSLRcvd.Checked = False
            frmQSLStatus.edEQSLRcvdDate.Text = ""
        End If

        'check LOTW Send
        aline = "SELECT LOTWSentDate from " & mySettings.Logname
        aline = aline & " WHERE Callsign='" & edCall.Text.Replace("'", "''") & "' AND "
        aline += "Band='" + cboBand.SelectedItem + "' AND "
        aline = aline & "LOTWSentDate<>''"
        dt = myData.GetDataTable(aline, mySettings.DataBaseName, mySettings.Logname)
        If dt.Rows.Count > 0 Then
            frmQSLStatus.cbLOTWQSLSent.Checked = True
            frmQSLStatus.edLOTWQSLSentDate.Text = dt.Rows(0)(0).ToString
        Else
            frmQSLStatus.cbLOTWQSLSent.Checked = False
            frmQSLStatus.edLOTWQSLSentDate.Text = ""
        End If
        'check LOTW rcvd
        aline = "SELECT LOTWRcvdDate from " & mySettings.Logname
        aline = aline & " WHERE Callsign='" & edCall.Text.Replace("'", "''") & "' AND "
        aline += "Band='" + cboBand.SelectedItem + "' AND "
        aline = aline & "LOTWRcvdDate<>''"
        dt = myData.GetDataTable(aline, mySettings.DataBaseName, mySettings.Logname)
        If dt.Rows.Count > 0 Then
            frmQSLStatus.cbLOTWQSLRcvd.Checked = True
            frmQSLStatus.edLOTWQSLRcvdDate.Text = dt.Rows(0)(0).ToString
        Else
            frmQSLStatus.cbLOTWQSLRcvd.Checked = False
            frmQSLStatus.edLOTWQSLRcvdDate.Text = ""
        End If

    End Sub

    ''' <summary>
    ''' FormatGrid normalises the entry, then distance and azimuth are measured from the station's
    ''' own grid, mySettings.Grid. Example: a distance of 1234.5 with multiplier 1 goes through
    ''' CInt, which rounds half to even, and gives "1234"; with azimuth 87 the label reads "1234" +
    ''' unit text + "@ 87 Degrees".
    ''' </summary>
    Private Sub EdGrid_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles edGrid.Leave
        Dim dt As String
        Dim az As String

        edGrid.Text = FormatGrid(edGrid.Text)
        ' A grid that formats to empty leaves lblGeo with its previous text and skips the FENVIDEX
        ' update.
        If edGrid.Text = "" Then Exit Sub
        Try
            dt = CInt(MaidenheadLocator.Distance(mySettings.Grid, edGrid.Text) * distCVT(mySettings.DistType)).ToString()
            az = CInt(MaidenheadLocator.Azimuth(mySettings.Grid, edGrid.Text)).ToString()
            lblGeo.Text = dt & distCVS(mySettings.DistType) & "@ " & az & " Degrees"
            ' Moving Left by the new width keeps the label's right edge at 650 pixels whatever the
            ' text length.
            lblGeo.Left = 650 - lblGeo.Width
        Catch ex As ArgumentException
            ' No grid of our own (Personal setup), or this one is no locator: no distance.
            lblGeo.Text = ""
        End Try

        ' This runs after the Try, so the grid is sent to the FENVIDEX log client even when no
        ' distance could be computed.
        If FENVIDEXEnable Then
            FENVIDEXLog.UpdateLogField(LogBridge.LogClient.EnuFields.Grid, edGrid.Text)
        End If
    End Sub

    Private Sub MnuNewDataBase_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuNewDataBase.Click
        CreateNewDatabase()
    End Sub

    ''' <summary>
    ''' DataBaseName is set before CreatNewTable runs, so the new table is created in the new file.
    ''' If the name dialog is then cancelled, DataBaseName still holds the new path and no log table
    ''' exists in it.
    ''' </summary>
    Private Sub CreateNewDatabase()
        Try
            Dim saveFileDialog1 As New SaveFileDialog() With {
                .Filter = DialogFilter,
                .FilterIndex = 0,
                .DefaultExt = "s3db",
                .AddExtension = True,
                .InitialDirectory = MyDocumentsFolder,
                .Title = "Type a name for the new Database"
            }

            If saveFileDialog1.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
                mySettings.DataBaseName = saveFileDialog1.FileName

                ' Removing an existing file of that name means the new log starts in an empty
                ' database rather than one with old tables.
                If FileExists(saveFileDialog1.FileName) Then
                    File.Delete(saveFileDialog1.FileName)
                End If
                CreatNewTable()
            End If
        Catch ex As Exception
            ' Errors are shown in the ExceptionHandler dialog with message and stack trace and are
            ' not rethrown; the same pattern closes the other routines here.
            Dim msg As New ExceptionHandler()
            msg.msg1.Text = "An error has occured creating the database.  Please report this to the development team."
            msg.msg2.Text = ex.Message
            msg.TextBox1.Text = ex.StackTrace
            msg.ShowDialog()

        End Try
    End Sub

    ''' <summary>
    ''' Points the settings at the chosen file first, then lets OpenTable pick a log table inside
    ''' it.
    ''' </summary>
    Private Sub OpenDataBase()
        Try

            Dim dg As New OpenFileDialog() With {
                .Filter = DialogFilter,
                .FilterIndex = 0,
                .Title = "Open Database File",
                .InitialDirectory = MyDocumentsFolder,
                .DefaultExt = "s3db"
            }

            If dg.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
                mySettings.DataBaseName = dg.FileName
                OpenTable()

            End If

        Catch ex As Exception
            Dim msg As New ExceptionHandler()
            msg.msg1.Text = "An error has occured opening the database"
            msg.msg2.Text = ex.Message
            msg.TextBox1.Text = ex.StackTrace
            msg.ShowDialog()

        End Try


    End Sub
    ''' <summary>
    ''' Copies the current database file as it is on disk.
    ''' </summary>
    Private Sub BackupDatabase()
        Try
            Dim SaveFileDialog1 As New SaveFileDialog() With {
                .Filter = DialogFilter,
                .FilterIndex = 0,
                .InitialDirectory = MyDocumentsFolder,
                .Title = "Backup database to a file",
                .DefaultExt = "s3db",
                .AddExtension = True
            }

            If SaveFileDialog1.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
                Dim FileName As String = SaveFileDialog1.FileName
                ' File.Copy is called without the overwrite flag, so picking a file that already
                ' exists ends in the error dialog instead of replacing it.
                File.Copy(mySettings.DataBaseName, FileName)
            End If
        Catch ex As Exception
            Dim msg As New ExceptionHandler()
            msg.msg1.Text = "An error has occured in the database backup routine.  Please report this to the development team"
            msg.msg2.Text = ex.Message
            msg.TextBox1.Text = ex.StackTrace
            msg.ShowDialog()

        End Try

    End Sub

    ''' <summary>
    ''' Asks for a log table name until one passes CheckTableName or the user cancels. Label and
    ''' default text are reset on each pass, so a retry starts from "LogBook" again.
    ''' </summary>
    Private Sub CreatNewTable()
        Dim dg As New InputDialog()
        Do
            dg.Label1.Text = "Select a log name"
            dg.TextBox1.Text = "LogBook"
            dg.TextBox1.Focus()
            If dg.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
                Dim TableName As String = dg.TextBox1.Text
                If CheckTableName(TableName) Then
                    ' A clashing name gets "_1" added once; "LogBook" becomes "LogBook_1", and
                    ' that name is not checked against TableList again.
                    If TableList.Contains(TableName) Then
                        TableName = TableName & "_1"
                    End If
                    ' Logname is set before the table is created, and the window title then shows
                    ' both the file and the log.
                    mySettings.Logname = TableName
                    myData.CreateNewTable(TableName, mySettings.DataBaseName, False, True)

                    Text = "PSKExpress - Database: " & mySettings.DataBaseName & " - Log: " & mySettings.Logname
                    Exit Sub
                Else
                    ' The message lists InvaldiCharacters joined by spaces, so the user sees the
                    ' rejected characters.
                    Dim results As MsgBoxResult = MsgBox("Invald characters in the table name" & vbCrLf & _
                                                         String.Join(" ", InvaldiCharacters) & vbCrLf & _
                                                         " are not allowable character including the space." & vbCrLf & _
                                                         " First character can not be a number", _
                                                         MsgBoxStyle.Critical, _
                                                         "Naming Error")
                    ' OK loops back to the name prompt; any other result ends without creating a
                    ' table.
                    If results = MsgBoxResult.Ok Then
                        Continue Do
                    Else
                        Exit Sub
                    End If
                End If
            Else
                Exit Sub
            End If
        Loop
    End Sub

    Private Sub MnuOpenDatabase_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuOpenDatabase.Click
        OpenDataBase()
    End Sub

    Private Sub MnuBackupDatabase_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuBackupDatabase.Click
        BackupDatabase()
    End Sub

    Private Sub MnuNewLog_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuNewLog.Click
        CreatNewTable()
    End Sub

    Private Sub MnuOpenLog_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuOpenLog.Click
        OpenTable()
    End Sub

    ''' <summary>
    ''' Drops the current log table after a Yes/No confirmation.
    ''' </summary>
    Private Sub RemoveLogToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RemoveLogToolStripMenuItem.Click
        Dim aline As String
        If MessageBox.Show("This is a destructive action and will remove this table completly from the database. Are you sure?", _
                           "Delete Table", _
                           MessageBoxButtons.YesNo, _
                           MessageBoxIcon.Exclamation) = System.Windows.Forms.DialogResult.Yes Then
            aline = "drop table " & mySettings.Logname
            myData.ExecuteNonQuery(aline, mySettings.DataBaseName)
            ' The table list is refreshed before OpenTable, so the user chooses from the logs that
            ' remain; Logname still names the dropped table until then.
            myData.GetTables()
            OpenTable()
        End If

    End Sub

    ''' <summary>
    ''' Each of these handlers shows one reference table through FillDataTable, sorted as its query
    ''' states.
    ''' </summary>
    Private Sub MnuDatabasesCountry_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuDatabasesCountry.Click
        FillDataTable("select * from country order by prefix,name", "Country")
    End Sub

    Private Sub MnuDataBasesCounty_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuDataBasesCounty.Click
        FillDataTable("select * from county order by state,name", "County")

    End Sub

    Private Sub MnuDatabasesState_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuDatabasesState.Click
        FillDataTable("select * from state order by name", "State")
    End Sub

    Private Sub MnuDataBasesPrefix_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuDataBasesPrefix.Click
        FillDataTable("select * from prefix order by old", "Prefix")
    End Sub

    Private Sub MnuImportADIF_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuImportADIF.Click
        ImportADIF()
    End Sub

    Private Sub MnuImportYGPSK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuImportYGPSK.Click
        ImportYGPSK()
    End Sub

    Private Sub MnuImportCSV_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuImportCSV.Click
        ' Opens the CSV importer modally, owned by this form.
        Dim csv As New csvImport()
        csv.ShowDialog(Me)
    End Sub

    Private Sub MnuImportTable_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuImportTable.Click
        Dim aTable As New TableCopy
        aTable.ShowDialog(Me)
    End Sub

    ''' <summary>
    ''' Reads the whole file and removes every apostrophe, so no imported field contains one. It
    ''' splits on "&lt;eor&gt;" or "&lt;EOR&gt;" only; other casings are not split. Any header text
    ''' before the first record stays in the first chunk.
    ''' </summary>
    Private Sub ImportADIF()
        Dim aline(1) As String
        Dim counter As Integer = 0
        Dim LogEntry As String
        Dim entries As List(Of String)

        aline(0) = "<eor>"
        aline(1) = "<EOR>"
        OpenFileDialog1.FileName = ""
        OpenFileDialog1.FilterIndex = 1
        OpenFileDialog1.Title = "Import ADIF File"
        If OpenFileDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            MessageBox.Show("You have selected the import function.  This could take some time depending on how many records are to be processed")
            Dim lines As String() = File.ReadAllText(OpenFileDialog1.FileName).Replace("'", "").Split(aline, StringSplitOptions.RemoveEmptyEntries)
            entries = New List(Of String)
            progressBar1.Visible = True
            ' The bar's maximum is the chunk count, and counter never goes past it because only
            ' kept chunks raise it.
            progressBar1.Maximum = lines.Length
            For Each LogEntry In lines
                progressBar1.Value = counter
                Application.DoEvents()
                Dim atLogRec As DataAccess.TLogRec = Nothing
                ' Chunks of ten characters or fewer after trimming spaces are skipped, such as the
                ' line break after the last record marker.
                If LogEntry.Trim(" "c).Length > 10 Then
                    atLogRec = ProcessADIFLine(LogEntry)
                    entries.Add(myData.FormatRecord(atLogRec, mySettings.Logname))
                    counter += 1
                End If
            Next
            ' All records are written in one batch after parsing, so nothing reaches the database
            ' until the whole file has been read.
            myData.ExecuteBatch(entries, mySettings.DataBaseName)
            progressBar1.Visible = False
            MessageBox.Show("Import complete with " & counter.ToString & " records", "Import Complete", MessageBoxButtons.OK, MessageBoxIcon.Information)

        End If

    End Sub

    ''' <summary>
    ''' Reads one record per line and writes each one at once with AddRecord. Unlike the ADIF
    ''' import, it ends without a count message.
    ''' </summary>
    Private Sub ImportYGPSK()
        Dim counter As Integer = 0
        OpenFileDialog1.FileName = ""
        OpenFileDialog1.FilterIndex = 2
        OpenFileDialog1.Title = "Import YGPSK/CSV File"
        If OpenFileDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            MessageBox.Show("You have selected the import function.  This could take some time depending on how many records are to be processed")
            Dim lines As String() = File.ReadAllLines(OpenFileDialog1.FileName)
            Dim atLogRec = New DataAccess.TLogRec()
            progressBar1.Visible = True

            For Each line As String In lines
                ' A line starting with "DATE" is treated as the header and skipped, and so is a
                ' line shorter than four characters, such as a blank one.
                If line.Length < 4 OrElse line.Substring(0, 4).ToUpper = "DATE" Then
                    Continue For
                End If
                ' The bar cycles through 0 to 99 because the line count is not known as a maximum
                ' here.
                progressBar1.Value = counter Mod 100
                Application.DoEvents()
                atLogRec = ProcessYGPSK(line)
                myData.AddRecord(atLogRec, mySettings.Logname, mySettings.DataBaseName)
                counter += 1
            Next
            progressBar1.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Splits on plain commas, so a comma inside a field shifts every later column. Columns in
    ''' order are date, time, callsign, name, RST sent, RST received, band, mode, state, county,
    ''' country and grid, followed by tenten, vp, comments, p070 and epc. Missing trailing columns
    ''' leave those fields as TLogRec sets them.
    ''' </summary>
    Private Function ProcessYGPSK(line As String) As DataAccess.TLogRec
        Dim arecord As New DataAccess.TLogRec
        Dim adate As String
        Dim atime As String
        Dim newtime As String = ""
        Dim data() As String
        line = line.Replace("'", "")
        data = line.Split(","c)
        adate = data(0)
        ' The time is padded to four digits before the colon is added: "930" becomes "0930", then
        ' "09:30"; an empty field gives "00:00". A line with no comma has no data(1) and throws
        ' here.
        Select Case data(1).Length
            Case 0
                newtime = "0000"
            Case 1
                newtime = "000" & data(1)
            Case 2
                newtime = "00" & data(1)
            Case 3
                newtime = "0" & data(1)
            Case Else
                newtime = data(1)
        End Select
        atime = newtime
        atime = atime.Insert(2, ":")
        arecord.datetime = adate & " " & atime
        If data.Length > 2 Then
            arecord.Callsign = data(2)
        End If
        If data.Length > 3 Then
            arecord.Name = data(3)
        End If
        If data.Length > 4 Then
            arecord.RstSnt = data(4)
        End If
        If data.Length > 5 Then
            arecord.RstRcv = data(5)
        End If
        If data.Length > 6 Then
            arecord.Band = data(6)
        End If
        If data.Length > 7 Then
            arecord.Mode = data(7)
        End If
        If data.Length > 8 Then
            arecord.State = data(8)
        End If
        If data.Length > 9 Then
            arecord.County = data(9)
        End If
        If data.Length > 10 Then
            arecord.Country = data(10)
        End If
        If data.Length > 11 Then
            arecord.grid = data(11)
        End If
        If data.Length > 12 Then
            arecord.tenten = data(12)
        End If
        If data.Length > 13 Then
            arecord.vp = data(13)
        End If
        If data.Length > 14 Then
            arecord.comments = data(14)
        End If
        If data.Length > 15 Then
            arecord.p070 = data(15)
        End If
        If data.Length > 16 Then
            arecord.epc = data(16)
        End If
        Return arecord
    End Function

    ''' <summary>
    ''' Saving first asks for a file name and then for ExportType's date range and update options;
    ''' cancelling ExportType writes nothing. Selected rows become ADIF lines, and the file is
    ''' written before any update runs. If an update then fails, the file exists but only some rows
    ''' are stamped.
    ''' </summary>
    Private Sub ExportADIF()
        Try
            Dim adate As String
            Dim bdate As String
            Dim aline As String = ""
            Dim alist As New ArrayList
            Dim adata As DataTable
            Dim arow As DataRow
            Dim saveFileDialog1 As SaveFileDialog
            Dim fName As String = ""
            saveFileDialog1 = New SaveFileDialog()
            Dim UpdateLOTW, UpdateEQSL As Boolean
            Dim LOTWDate As String

            saveFileDialog1.DefaultExt = "adi"
            saveFileDialog1.FileName = mySettings.Logname & ".adi"

            Dim result = saveFileDialog1.ShowDialog()
            If result = DialogResult.OK Then
                If ExportType.ShowDialog() <> DialogResult.OK Then Exit Sub
                adate = ExportType.ExportDateStart
                bdate = ExportType.ExportDateStop
                UpdateLOTW = ExportType.cbUpdateLOTW.Checked
                UpdateEQSL = ExportType.cbUpdateEQSL.Checked

                ' One UTC date in yyyy-MM-dd form is used for both the eQSL and the LoTW stamps.
                LOTWDate = Format(System.DateTime.UtcNow, "yyyy-MM-dd")

                fName = saveFileDialog1.FileName
                ' The header ends with <EOH>; the 4 in <ADIF_VER:4> is the length of "2.00".
                Dim elines As New List(Of String) From {
                    "ADIF Export from PSK Express Version " & My.Application.Info.Version.ToString(),
                    "<ADIF_VER:4>2.00",
                    "<EOH>"
                }
                ' date_time is compared as text and both ends are exclusive, so rows exactly at
                ' either bound are not exported.
                aline = "select * from " & mySettings.Logname & " where date_time>'" & adate & "' and date_time <'" & bdate & "'"
                adata = New DataTable
                adata = myData.GetDataTable(aline, mySettings.DataBaseName, mySettings.Logname)
                For Each arow In adata.Rows
                    elines.Add(DoRowToADIF(arow))
                Next
                File.WriteAllLines(fName, elines.ToArray())
                Dim cntr As Integer = 0
                progressBar1.Visible = True
                For Each row As DataRow In adata.Rows
                    progressBar1.Value = cntr Mod 100
                    'update the records pass in the dataREow  to update
                    If UpdateEQSL = True Then
                        If IsDBNull(row("EQSLSentDate")) Then
                            aline = "update " & mySettings.Logname
                            aline &= " SET EQSLSentDate='" & LOTWDate & "',"
                            aline &= "EQSLSent=1 where pkey='" & row("pkey").ToString & "'"
                            myData.ExecuteNonQuery(aline, mySettings.DataBaseName)
                        Else
                            'set EQSL sent to 1 if it's not
                            aline = "update " & mySettings.Logname
                            aline &= " SET EQSLSentDate='" & LOTWDate & "',"
                            aline &= "EQSLSent=1 where pkey='" & row("pkey").ToString & "'"
                            myData.ExecuteNonQuery(aline, mySettings.DataBaseName)
                        End If
                    End If
                    If UpdateLOTW = True Then
                        If IsDBNull(row("LOTWSentDate")) Then
                            aline = "update " & mySettings.Logname
                            aline &= " SET LOTWSentDate='" & LOTWDate & "',"
                            aline &= "LOTWSent=1 where pkey='" & row("pkey").ToString & "'"
                            myData.ExecuteNonQuery(aline, mySettings.DataBaseName)
                        Else
                            aline = "update " & mySettings.Logname
                            aline &= " SET LOTWSentDate='" & LOTWDate & "',"
                            aline &= "LOTWSent=1 where pkey='" & row("pkey").ToString & "'"
                            myData.ExecuteNonQuery(aline, mySettings.DataBaseName)
                        End If

                    End If
                    Application.DoEvents()
                    cntr += 1
                Next
                progressBar1.Visible = False
                MessageBox.Show("ADIF file save as: " & fName)

            End If
        Catch ex As Exception
            Dim msg As New ExceptionHandler()
            msg.msg1.Text = "An error has occured creating the ADIF Export file."
            msg.msg2.Text = ex.Message
            msg.TextBox1.Text = ex.StackTrace
            msg.ShowDialog()

        End Try
    End Sub

    ''' <summary>
    ''' Returns the value of one ADIF field, uppercased, or "" when the tag is absent or its length
    ''' is zero. The tag must be given in uppercase and end with a colon. Only the digits between
    ''' the tag and "&gt;" are read as the length, so a type suffix such as ":d" makes CInt throw.
    ''' </summary>
    Private Function ProcessAdifTag(tag As String, line As String) As String
        Dim start As Integer
        Dim stx As Integer
        Dim size As Integer
        Dim aval As String = ""

        start = line.ToUpper.IndexOf(tag)
        If start >= 0 Then
            stx = line.IndexOf(">", start)
            ' Mid counts from 1 while IndexOf counts from 0. For "<call:5>K1ABC" with tag
            ' "<CALL:", start is 0 and stx is 7, so Mid(line, 7, 1) reads "5". Then Mid(line, 9,
            ' 5) reads "K1ABC".
            size = CInt(Mid(line, start + tag.Length + 1, stx - tag.Length - start))
            If size > 0 Then
                aval = Mid(line, stx + 2, size).ToUpper
            End If
        End If
        Return aval
    End Function

    ''' <summary>
    ''' Expects an eight-digit date after the tag, with or without the "8:d" type marker, and
    ''' returns it as YYYY-MM-DD, or "" when the tag is absent. Matching is case-sensitive.
    ''' </summary>
    Private Function ProcessADIFDate(tag As String, line As String) As String
        Dim finalDate As String = ""
        Dim test As String = tag & "8:d"
        Dim start As Integer
        If line.Contains(test) Then
            start = line.IndexOf(test)
            ' The +2 moves past the ">" onto the first digit, counted from 1. In the other branch,
            ' +3 also moves past the single length digit.
            finalDate = Mid(line, start + test.Length + 2, 8)
            ' Inserting at 6 before 4 keeps the second position valid: YYYYMMDD becomes YYYYMM-DD
            ' and then YYYY-MM-DD.
            finalDate = finalDate.Insert(6, "-")
            finalDate = finalDate.Insert(4, "-")
        ElseIf line.Contains(tag) Then
            start = line.IndexOf(tag)
            finalDate = Mid(line, start + tag.Length + 3, 8)
            finalDate = finalDate.Insert(6, "-")
            finalDate = finalDate.Insert(4, "-")
        End If
        Return finalDate
    End Function

    ''' <summary>
    ''' Reads four digits at a fixed offset and returns them as HH:MM:00. The offset 12 fits an
    ''' 11-character prefix such as &lt;TIME_ON:4&gt;. "&lt;TIME_ON:6&gt;123456" gives "12:34:00",
    ''' and the seconds are dropped.
    ''' </summary>
    Private Function ProcessADIFTime(tag As String, line As String) As String
        Dim start As Integer
        start = line.ToUpper.IndexOf(tag)
        Dim FragTime = Mid(line, start + 12, 4)
        FragTime = FragTime.Insert(2, ":")
        FragTime = FragTime & ":00"
        Return FragTime

    End Function

End Class
