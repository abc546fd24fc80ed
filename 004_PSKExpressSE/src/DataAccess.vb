' Wraps every database operation the program uses against SQLite files: reading queries into
' DataTables, running single statements, batches and scalar lookups, and creating, clearing and
' inspecting log tables. Each method opens its own connection from the file path it is given and
' closes it before returning, so calls share no connection state. The log methods pass TLogRec
' through FormatRecord and AddRecord, and these match the column layout that CreateNewTable
' defines. Most methods catch errors and show them in an ExceptionHandler dialog rather than
' throwing, then return an empty or sentinel result.
Imports System.Data.SQLite

Public Class DataAccess

    ''' <summary>
    ''' One log row as held in memory. The Integer fields are the QSL, eQSL and LoTW sent/received
    ''' flags and become INTEGER columns. Every other field is stored as TEXT.
    ''' </summary>
    Structure TLogRec
        Dim datetime As String
        Dim Callsign As String
        Dim Name As String
        Dim RstRcv As String
        Dim RstSnt As String
        Dim Band As String
        Dim Mode As String
        Dim Country As String
        Dim State As String
        Dim County As String
        Dim grid As String
        Dim tenten As String
        Dim vp As String
        Dim epc As String
        Dim p070 As String
        Dim dmc As String
        Dim dmg30 As String
        Dim comments As String
        Dim QSLSent As Integer
        Dim QSLRcvd As Integer
        Dim QSLSentDate As String
        Dim QSLRcvdDate As String
        Dim EQSLSent As Integer
        Dim EQSLRcvd As Integer
        Dim EQSLSentDate As String
        Dim EQSLRcvdDate As String
        Dim LOTWSent As Integer
        Dim LOTWRcvd As Integer
        Dim LOTWSentDate As String
        Dim LOTWRcvdDate As String
        Dim ExchangeSent As String
        Dim ExchangeRcvd As String
    End Structure

    Dim conn As SQLiteConnection = Nothing

    Public CommonFolder As String
    Public UserDataFolder As String


    Sub New()
        SetDefaultCulture(New Globalization.CultureInfo("en-US"))
    End Sub

    ''' <summary>
    ''' Loads the whole result of sql into a new DataTable named logname. On any error it shows the
    ''' message, stack trace and SQL in a dialog and still returns the table, which is empty or
    ''' partly filled, so callers never receive Nothing.
    ''' </summary>
    Public Function GetDataTable(ByVal sql As String, ByVal database As String, ByVal logname As String) As DataTable
        Dim da As New DataTable
        Try
            Using conn1 As SQLiteConnection = New SQLiteConnection("Data Source=" + database)
                Dim rs As SQLiteDataReader = Nothing
                conn1.Open()
                Dim command As SQLiteCommand = New SQLiteCommand(sql, conn1)
                rs = command.ExecuteReader()
                Using rs
                    da.Load(rs)
                    da.TableName = logname
                    rs.Close()
                End Using
                conn1.Close()
            End Using

        Catch ex As Exception
            Dim frm3 As New ExceptionHandler()
            frm3.msg2.Text = ex.Message
            frm3.TextBox1.Text = ex.StackTrace + vbCrLf + sql
            frm3.ShowDialog()
        End Try
        Return da
    End Function

    ''' <summary>
    ''' Returns the count reported by the SQLite command. After showing the error dialog it returns
    ''' -1, so callers can tell failure apart from a successful count.
    ''' </summary>
    Public Function ExecuteNonQuery(ByVal sql As String, ByVal database As String) As Integer
        Try
            Dim Err As Integer
            Using conn1 As SQLiteConnection = New SQLiteConnection("Data Source=" + database)
                conn1.Open()
                Dim command As SQLiteCommand = New SQLiteCommand(sql, conn1)
                Err = command.ExecuteNonQuery()
                conn1.Close()
            End Using
            Return Err
        Catch ex As Exception
            Dim frm3 As New ExceptionHandler()
            frm3.msg1.Text = "The following error has occured in the ExecuteNonQuery routine.  Please report this to the development team"
            frm3.msg2.Text = ex.Message + vbCrLf + "SQL = " & sql
            frm3.TextBox1.Text = ex.StackTrace
            frm3.ShowDialog()
            Return -1
        End Try

    End Function
    ''' <summary>
    ''' Runs every statement in arr inside one transaction. If any statement throws, Commit is never
    ''' reached and disposing the transaction rolls back the earlier statements too. Because the
    ''' loop variable is the outer sql, the dialog shows the statement that failed. arr is only
    ''' read.
    ''' </summary>
    Public Sub ExecuteBatch(ByRef arr As List(Of String), ByVal Database As String)
        Dim sql As String = ""
        Try
            Using conn1 As SQLiteConnection = New SQLiteConnection("Data Source=" + Database)
                conn1.Open()
                Dim command As SQLiteCommand = New SQLiteCommand("", conn1)
                Using tr As SQLiteTransaction = conn1.BeginTransaction()
                    For Each sql In arr
                        command.CommandText = sql
                        command.ExecuteNonQuery()
                    Next
                    tr.Commit()
                End Using
                conn1.Close()
            End Using
        Catch ex As Exception
            Dim frm3 As New ExceptionHandler()
            frm3.msg1.Text = "The following error has occured in the ExecuteBatch routine.  Please report this to the development team"
            frm3.msg2.Text = ex.Message + vbCrLf + "SQL = " & sql
            frm3.TextBox1.Text = ex.StackTrace
            frm3.ShowDialog()
        End Try

    End Sub

    ''' <summary>
    ''' Returns the first column of the first row as text, or "" when there is no row. A NULL value
    ''' also gives "", because DBNull converts to an empty string. There is no Try, so connection or
    ''' SQL errors reach the caller.
    ''' </summary>
    Public Function ExecuteScalar(ByVal sql As String, ByVal database As String) As String
        Using conn1 As SQLiteConnection = New SQLiteConnection("Data Source=" + database)
            conn1.Open()
            Using command As SQLiteCommand = New SQLiteCommand(sql, conn1)
                command.CommandText = sql
                Dim obj As Object = command.ExecuteScalar()
                If Not obj Is Nothing Then
                    Return obj.ToString()
                End If
            End Using
        End Using
        Return ""  'if no results found and Nothing returned
    End Function


    ''' <summary>
    ''' Builds, but does not run, an INSERT for rec into table logname. Text fields go through
    ''' SqlText and are single-quoted, while the six flag integers are written unquoted. The VALUES
    ''' order must match collst, including DMG30 before DMC. For example, Callsign K1AB and comments
    ''' it's produce ...'K1AB',...,'it''s',0,'',... when the flags are zero.
    ''' </summary>
    Public Function FormatRecord(ByVal rec As TLogRec, ByVal logname As String) As String
        Dim collst As String = " (date_time,callsign,name,rstrcv,rstsnt,band,"
        collst &= "mode,country,state,county,grid,tenten,vp,epc,p070, DMG30, DMC,comments,"
        collst &= "QSLSent,QSLSentDate,QSLRcvd,QSLRcvdDate,"
        collst &= "EQSLSent,EQSLSentDate,EQSLRcvd,EQSLRcvdDate,"
        collst &= "LOTWSent,LOTWSentDate,LOTWRcvd,LOTWRcvdDate,"
        collst &= "Exchange_Sent,Exchange_Rcvd)"
        Dim sql As String = "INSERT INTO " & logname & collst &
                            " VALUES('"
        ' In VB a Nothing string compares equal to "", so an unset datetime also gets the current
        ' UTC time, for example 2024-05-01 13:07:45 in yyyy-MM-dd HH:mm:ss form.
        If rec.datetime <> "" Then
            sql &= SqlText(rec.datetime) + "','"
        Else
            sql &= Format(DateTime.Now.ToUniversalTime, "yyyy-MM-dd HH:mm:ss") + "','"
        End If
        sql &= SqlText(rec.Callsign) + "','"
        sql &= SqlText(rec.Name) + "','"
        sql &= SqlText(rec.RstRcv) + "','"
        sql &= SqlText(rec.RstSnt) + "','"
        sql &= SqlText(rec.Band) + "','"
        sql &= SqlText(rec.Mode) + "','"
        sql &= SqlText(rec.Country) + "','"
        sql &= SqlText(rec.State) + "','"
        sql &= SqlText(rec.County) + "','"
        sql &= SqlText(rec.grid) + "','"
        sql &= SqlText(rec.tenten) + "','"
        sql &= SqlText(rec.vp) + "','"
        sql &= SqlText(rec.epc) + "','"
        sql &= SqlText(rec.p070) + "','"
        sql &= SqlText(rec.dmg30) + "','"
        sql &= SqlText(rec.dmc) + "','"
        sql &= SqlText(rec.comments) + "',"
        sql &= rec.QSLSent & ",'"
        sql &= SqlText(rec.QSLSentDate) & "',"
        sql &= rec.QSLRcvd & ",'"
        sql &= SqlText(rec.QSLRcvdDate) & "',"
        sql &= rec.EQSLSent & ",'"
        sql &= SqlText(rec.EQSLSentDate) & "',"
        sql &= rec.EQSLRcvd & ",'"
        sql &= SqlText(rec.EQSLRcvdDate) & "',"
        sql &= rec.LOTWSent & ",'"
        sql &= SqlText(rec.LOTWSentDate) & "',"
        sql &= rec.LOTWRcvd & ",'"
        sql &= SqlText(rec.LOTWRcvdDate) & "','"
        sql &= SqlText(rec.ExchangeSent) & "','"
        sql &= SqlText(rec.ExchangeRcvd) & "')"
        Return sql

    End Function

    ''' <summary>
    ''' Doubles single quotes so a value cannot end the SQL string literal early, for example
    ''' O'Brien becomes O''Brien. Nothing becomes an empty string.
    ''' </summary>
    Private Shared Function SqlText(ByVal value As String) As String
        If value Is Nothing Then Return ""
        Return value.Replace("'", "''")
    End Function
    ''' <summary>
    ''' Formats rec and inserts it in one call. ExecuteNonQuery shows its own dialog for SQL errors
    ''' and returns -1, and that result is not checked here.
    ''' </summary>
    Public Sub AddRecord(ByVal rec As TLogRec, ByVal logname As String, ByVal database As String)
        Dim sql As String = FormatRecord(rec, logname)
        Try
            ExecuteNonQuery(sql, database)
        Catch ex As Exception
            Dim frm3 As New ExceptionHandler()
            frm3.msg2.Text = ex.Message
            frm3.TextBox1.Text = ex.StackTrace
            frm3.ShowDialog()
        End Try
    End Sub

    ''' <summary>
    ''' Creates the log table with the same columns that FormatRecord fills, plus an
    ''' auto-incrementing pkey, then adds ascending indexes named logname_call and
    ''' logname_date_time. The three statements run separately, so if the table already exists the
    ''' CREATE error is shown and the index statements still run.
    ''' </summary>
    Public Sub CreateNewTable(ByVal logname As String, ByVal database As String, Optional ByVal temp As Boolean = False, Optional ByVal key As Boolean = True)
        Dim sql As String = ""
        If Not temp Then
            sql = "CREATE TABLE [" & logname & "] ([date_time] TEXT,"
        Else
            sql = "CREATE TEMP TABLE [" & logname & "] ([date_time] TEXT,"
        End If

        sql &= "[Callsign] TEXT,[Name] TEXT,[RSTRCV] TEXT,[RSTSNT] TEXT,[Band] TEXT,[Mode] TEXT,[Country] TEXT," &
            "[State] TEXT,[County] TEXT,[Grid] TEXT,[TenTen] TEXT,[VP] TEXT,[EPC] TEXT," &
            "[P070] TEXT,[DMG30] TEXT,[DMC] TEXT,[Comments] TEXT,[QSLSent] INTEGER," &
            "[QSLSentDate] TEXT,[QSLRcvd] INTEGER,[QSLRcvdDate] TEXT,[EQSLSent] INTEGER," &
            "[EQSLSentDate] TEXT,[EQSLRcvd] INTEGER,[EQSLRcvdDate] TEXT,[LOTWSent] INTEGER," &
            "[LOTWSentDate] TEXT,[LOTWRcvd] INTEGER,[LOTWRcvdDate] TEXT,[Exchange_Sent] TEXT," &
            "[Exchange_Rcvd] TEXT"
        ' AUTOINCREMENT makes SQLite keep the internal sqlite_sequence table, which is why
        ' GetTables and GetTablesMaster filter that name out.
        sql &= ", [pkey] INTEGER PRIMARY KEY AUTOINCREMENT)"
        ExecuteNonQuery(sql, database)
        sql = "CREATE INDEX [" & logname & "_call] ON [" & logname & "]([Callsign]  ASC)"
        ExecuteNonQuery(sql, database)
        sql = "CREATE INDEX [" & logname & "_date_time] ON [" & logname & "]([date_time]  ASC)"
        ExecuteNonQuery(sql, database)
    End Sub

    ''' <summary>
    ''' Deletes rows only after the user answers Yes. The table, its indexes and its definition
    ''' remain.
    ''' </summary>
    Public Sub ClearTable(ByVal LogName As String, ByVal database As String)
        If MessageBox.Show("This action will delete all records in the table.  Are you sure?", "Delete Records", MessageBoxButtons.YesNo, MessageBoxIcon.Warning) = Windows.Forms.DialogResult.Yes Then
            Dim sql As String = "delete from " & LogName
            ExecuteNonQuery(sql, database)
        End If
    End Sub

    ''' <summary>
    ''' Probes by selecting the column. Any failure, whether a missing column or a missing table,
    ''' returns False. Opening the connection is outside the Try, so a bad database path throws to
    ''' the caller instead.
    ''' </summary>
    Public Function CheckForColumn(ByVal col As String, ByVal logname As String, ByVal database As String) As Boolean
        Dim sql As String = "select " & col & " from " & logname
        Using conn1 As SQLiteConnection = New SQLiteConnection("Data Source=" + database)
            conn1.Open()
            Dim command As SQLiteCommand = New SQLiteCommand(sql, conn1)
            Try
                command.ExecuteNonQuery()
                Return True
            Catch ex As Exception
                Return False
            End Try
        End Using
    End Function

    Public Sub UpdateTableQSL(ByVal logname As String)
    End Sub

    ''' <summary>
    ''' Lists table and view names from the database set in mySettings.DataBaseName, in the order
    ''' sqlite_master returns them. Names are added as the raw cell objects. If the query fails,
    ''' GetDataTable has already shown its dialog and the list comes back empty.
    ''' </summary>
    Public Function GetTables() As ArrayList
        Dim tableNames As New ArrayList
        Try
            Dim sql As String = "SELECT name FROM sqlite_master WHERE type in ('table','view') and name != 'sqlite_sequence'"
            Dim P As DataTable = GetDataTable(sql, mySettings.DataBaseName, mySettings.Logname)
            For Each r As DataRow In P.Rows
                tableNames.Add(r(0))
            Next
        Catch ex As Exception
            Dim frm3 As New ExceptionHandler()
            frm3.msg1.Text = "The following error has occured in the GetTables routine.  Please report this to the development team"
            frm3.msg2.Text = ex.Message
            frm3.TextBox1.Text = ex.StackTrace
            frm3.ShowDialog()
        End Try

        Return tableNames
    End Function
    ''' <summary>
    ''' Same query as GetTables, run against the PKDB database instead of the one in mySettings.
    ''' </summary>
    Public Function GetTablesMaster() As ArrayList
        Dim tableNames As New ArrayList
        Try
            Dim sql As String = "SELECT name FROM sqlite_master WHERE type in ('table','view') and name != 'sqlite_sequence'"
            Dim P As DataTable = GetDataTable(sql, PKDB, "Tables")
            For Each r As DataRow In P.Rows
                tableNames.Add(r(0))
            Next
        Catch ex As Exception
            Dim frm3 As New ExceptionHandler()
            frm3.msg1.Text = "The following error has occured in the GetTablesMaster routine.  Please report this to the development team"
            frm3.msg2.Text = ex.Message
            frm3.TextBox1.Text = ex.StackTrace
            frm3.ShowDialog()
        End Try

        Return tableNames
    End Function

    Public Function GetColumnNames(ByVal table As String, ByVal db As String) As String()
        Dim sql As String = "PRAGMA table_info(" & table & ")"

        Dim T As DataTable = GetDataTable(sql, db, table)
        Dim al As New List(Of String)
        If T.Rows.Count > 0 Then
            For Each r As DataRow In T.Rows
                al.Add(CStr(r("Name")))
            Next
        End If
        Return al.ToArray
    End Function


End Class
