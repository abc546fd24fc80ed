' Looks up amateur-radio callsign records from the HamQTH XML web service and turns them into
' tfccrec records. doLogin builds a login URL with URL-encoded credentials, and loginQTH downloads
' the reply into the shared QTHData DataSet and reads the version and session id from it.
' getCallsign must come after a successful login, because its URL carries that stored session id.
' callQTH downloads the lookup reply into the same DataSet, and WriteBox maps the first "search"
' row onto a tfccrec. Failures are reported in message boxes instead of being thrown, and the
' lookup path then returns an empty tfccrec.
Imports System.Data
Imports System.Data.OleDb
Imports System.Xml
Imports System.Net
Imports System.Math
Imports System.IO
Public Class clsHamQTH
    Implements IDisposable

    ''' <summary>
    ''' Read once when the object is built, from the global settings; both the login URL and the
    ''' lookup URL start from it.
    ''' </summary>
    Dim dburl As String = ClsGlobal.mySettings.HamQTHURL
    ''' <summary>
    ''' Shared by loginQTH, callQTH and WriteBox; each request clears its rows before reading, and
    ''' WriteBox reads whatever the last request loaded.
    ''' </summary>
    Dim QTHData As New DataSet("QData")
    ''' <summary>
    ''' Kept as fields so that each request can release the previous client and stream, and so that
    ''' Dispose can release the last ones.
    ''' </summary>
    Dim wc As WebClient
    Dim strm As Stream

    ''' <summary>
    ''' InferSchema only creates columns for elements that appear in the reply, so an absent field
    ''' gives "" here instead of throwing; for example, a reply with no "grid" element yields "".
    ''' </summary>
    Private Function QTHField(ByRef dr As DataRow, ByVal field As String) As String
        Dim str As String = ""
        If dr.Table.Columns.Contains(field) Then str = dr.Item(field).ToString
        Return str
    End Function

    Dim xmlError As String = ""
    Dim xmlMessage As String = ""
    ''' <summary>
    ''' Filled from the login reply's session row; getCallsign puts it into every lookup URL.
    ''' </summary>
    Public xmlSession As String = ""
    Public xmlversion As String = ""
    Dim username As String = ""
    Dim password As String = ""

    ''' <summary>
    ''' Becomes True only when a login reply carries a non-empty session_id; while it is True,
    ''' doLogin does nothing.
    ''' </summary>
    Public isOnline As Boolean = False

    Private Sub loginQTH(ByVal url As String)
        Try
            QTHData.Clear()
            ' The Or keeps the protocols that are already enabled and adds TLS 1.2; this setting
            ' applies to the whole process.
            ServicePointManager.SecurityProtocol = ServicePointManager.SecurityProtocol Or SecurityProtocolType.Tls12
            If wc IsNot Nothing Then wc.Dispose()
            wc = New WebClient()
            strm = wc.OpenRead(url)
            ' InferSchema makes one table per repeated or nested element, which is why "HamQTH"
            ' and "session" are then looked up as separate tables.
            QTHData.ReadXml(strm, System.Data.XmlReadMode.InferSchema)
            strm.Close()

            If Not QTHData.Tables.Contains("HamQTH") Then
                MessageBox.Show("Error: failed to receive HamQTH Database object", "XML Server Error")
                Exit Sub
            End If

            Dim dr As DataRow

            ' Rows(0) throws if the table is empty; the Catch turns that into a message box.
            dr = QTHData.Tables("HamQTH").Rows(0)
            xmlversion = QTHField(dr, "version")

            ' If the reply has no session element, Tables("session") returns Nothing and the next
            ' line throws into the Catch, which leaves isOnline unchanged.
            dr = QTHData.Tables("session").Rows(0)
            xmlSession = QTHField(dr, "session_id")
            xmlError = QTHField(dr, "error")
            xmlMessage = QTHField(dr, "message")
            If xmlSession.Length > 0 Then
                isOnline = True
            Else
                isOnline = False
                MessageBox.Show(xmlError & vbCrLf & xmlMessage, "HamQTH Database Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message, "XML Error")
        Finally
            ' Runs even when ReadXml throws before the explicit Close above; closing a stream a
            ' second time is harmless.
            If strm IsNot Nothing Then strm.Close()
        End Try
    End Sub

    Private Function callQTH(ByVal url As String) As tfccrec
        Dim tfccr As New tfccrec
        Try
            QTHData.Clear()

            ServicePointManager.SecurityProtocol = ServicePointManager.SecurityProtocol Or SecurityProtocolType.Tls12
            If wc IsNot Nothing Then wc.Dispose()
            wc = New WebClient()
            strm = wc.OpenRead(url)
            QTHData.ReadXml(strm, System.Data.XmlReadMode.InferSchema)
            strm.Close()

            If Not QTHData.Tables.Contains("HamQTH") Then
                MessageBox.Show("Error: failed to receive HamQTH Database object", "XML Server Error")
                Return tfccr
            End If

            ' At this point QTHData holds the lookup reply just read, and WriteBox works only from
            ' that.
            tfccr = WriteBox()

            Return tfccr

        Catch ex As Exception
            MessageBox.Show(ex.Message, "XML Error")
        Finally
            If strm IsNot Nothing Then strm.Close()
        End Try
        Return tfccr
    End Function

    Private Function WriteBox() As tfccrec
        Dim tfccr As New tfccrec

        ' Both guards return a blank record when the callsign was not found or the reply has no
        ' results section.
        If Not QTHData.Tables.Contains("search") Then Return tfccr
        If QTHData.Tables("search").Rows.Count = 0 Then Return tfccr

        Dim dr As DataRow = QTHData.Tables("search").Rows(0)
        tfccr.callsign = QTHField(dr, "callsign").ToUpper
        tfccr.firstname = QTHField(dr, "nick")
        tfccr.entityname = QTHField(dr, "adr_name")
        ' The three street lines are joined with single spaces, so missing lines leave trailing
        ' spaces; for example, "1 Main St", "" and "" give "1 Main St  ".
        tfccr.address = QTHField(dr, "adr_street1") & " "
        tfccr.address &= QTHField(dr, "adr_street2") & " "
        tfccr.address &= QTHField(dr, "adr_street3")
        tfccr.city = QTHField(dr, "adr_city")
        tfccr.state = QTHField(dr, "us_state")
        tfccr.zipcode = QTHField(dr, "adr_zip")
        tfccr.county = QTHField(dr, "us_county")
        tfccr.grid = QTHField(dr, "grid")
        ' The latitude and longitude are computed from the grid square and not read from the
        ' reply; "n6" formats with six decimals and the current culture's separators, so 12.5
        ' becomes "12.500000".
        Dim llp As MaidenheadLocator.LatLong = MaidenheadLocator.LocatorToLatLong(tfccr.grid)
        tfccr.latitude = llp.Lat.ToString("n6")
        tfccr.longitude = llp.Long.ToString("n6")
        tfccr.country = QTHField(dr, "adr_country")

        Return tfccr

    End Function

    Public Function getCallsign(ByVal cs As String) As tfccrec
        Dim tfccr As New tfccrec
        Dim rtn As String
        ' For example, session "abc" and callsign "XX1XX" give dburl &
        ' "?id=abc&callsign=XX1XX&prg=PSKExpress".
        rtn = dburl & "?id=" & xmlSession & "&callsign=" & cs & "&prg=PSKExpress"
        tfccr = callQTH(rtn)

        Return tfccr
    End Function

    Public Sub doLogin(ByVal user As String, ByVal pword As String)
        If Not isOnline Then
            username = user
            password = pword
            ' The credentials are URL-encoded so that characters such as & or = cannot split the
            ' query string.
            Dim rtn As String = dburl & "?u=" & WebUtility.UrlEncode(username) & "&p=" & WebUtility.UrlEncode(password)
            loginQTH(rtn)
        End If
    End Sub

    Private disposedValue As Boolean = False        ' To detect redundant calls

    ' IDisposable
    Protected Overridable Sub Dispose(ByVal disposing As Boolean)
        ' Managed resources are released only on the first call made with disposing True; later
        ' calls do nothing.
        If Not Me.disposedValue Then
            If disposing Then
                QTHData.Dispose()
                If wc IsNot Nothing Then wc.Dispose()
                If strm IsNot Nothing Then strm.Dispose()
            End If
        End If
        Me.disposedValue = True
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Dispose(True)
        GC.SuppressFinalize(Me)
    End Sub
End Class
