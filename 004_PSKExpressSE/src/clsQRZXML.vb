' Looks up callsign records from the QRZ XML web service. One request routine, callQRZ, serves
' both login and lookup: it downloads the reply into a fresh DataSet and refreshes the session
' key, the error text and isOnline from the reply's Session row every time. doLogin sends
' URL-encoded credentials once, while isOnline is False. getCallsign sends the stored key with the
' callsign, then has WriteBox map the first "Callsign" row onto a tfccrec. Query parameters are
' separated by semicolons instead of ampersands.
Imports System.Data
Imports System.Data.OleDb
Imports System.Xml
Imports System.Net
Imports System.Math
Public Class clsQRZXML
    Implements IDisposable

    Dim dburl As String = ClsGlobal.mySettings.QRZXMLURL
    ''' <summary>
    ''' Replaced with a new DataSet on each request, so WriteBox only ever sees tables from the
    ''' latest reply.
    ''' </summary>
    Dim QRZData As DataSet
    Dim wc As WebClient

    ''' <summary>
    ''' Returns "" for a column that InferSchema did not create because the reply lacked that
    ''' element.
    ''' </summary>
    Private Function QRZField(ByRef dr As DataRow, ByVal field As String) As String
        If dr.Table.Columns.Contains(field) Then
            Return dr.Item(field).ToString
        Else
            Return ""
        End If
    End Function


    Dim xmlError As String = ""
    Dim xmlMessage As String = ""
    Public xmlSession As String = ""
    Public xmlversion As String = ""
    Dim username As String = ""
    Dim password As String = ""

    Public isOnline As Boolean = False

    ''' <summary>
    ''' Because every reply's Session row is read here, a lookup reply whose Key is empty also sets
    ''' isOnline to False and shows the error box.
    ''' </summary>
    Private Sub callQRZ(ByVal url As String)
        Try
            QRZData = New DataSet("QData")
            ServicePointManager.SecurityProtocol = ServicePointManager.SecurityProtocol Or SecurityProtocolType.Tls12
            If wc IsNot Nothing Then wc.Dispose()
            wc = New WebClient()
            ' Lets the client send the current Windows credentials if the server asks for
            ' authentication.
            wc.UseDefaultCredentials = True
            ' The Using block closes the stream even when ReadXml throws.
            Using strm As IO.Stream = wc.OpenRead(url)
                QRZData.ReadXml(strm, System.Data.XmlReadMode.InferSchema)
            End Using
            If Not QRZData.Tables.Contains("QRZDatabase") Then
                MessageBox.Show("Error: failed to receive QRZDatabase object", "XML Server Error")
                Exit Sub
            End If

            Dim dr As DataRow

            dr = QRZData.Tables("QRZDatabase").Rows(0)
            xmlversion = QRZField(dr, "version")

            ' A missing Session table makes this line throw; the Catch reports it and leaves the
            ' earlier session values unchanged.
            dr = QRZData.Tables("Session").Rows(0)
            xmlSession = QRZField(dr, "Key")
            xmlError = QRZField(dr, "Error")
            xmlMessage = QRZField(dr, "Message")
            If xmlSession.Length > 0 Then
                isOnline = True
            Else
                isOnline = False
                MessageBox.Show(xmlError & vbCrLf & xmlMessage, "QRZXML Database Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message, "XML Error")
        End Try
    End Sub

    Private Function WriteBox() As tfccrec
        Dim tfccr As New tfccrec

        ' Failed or empty lookups stop here with a blank record; this includes a request that
        ' threw, because the new DataSet then has no tables.
        If Not QRZData.Tables.Contains("Callsign") Then Return tfccr
        If QRZData.Tables("Callsign").Rows.Count = 0 Then Return tfccr

        Dim dr As DataRow = QRZData.Tables("Callsign").Rows(0)
        tfccr.callsign = QRZField(dr, "call")
        ' Takes only the first word of fname: "Mary Ann" gives "Mary", and an empty fname gives
        ' "".
        tfccr.firstname = QRZField(dr, "fname").Split(" "c)(0)
        tfccr.lastname = QRZField(dr, "name")
        tfccr.entityname = QRZField(dr, "fname") & " " & QRZField(dr, "name")
        tfccr.address = QRZField(dr, "addr1")
        tfccr.city = QRZField(dr, "addr2")
        Dim dxcc As String = QRZField(dr, "dxcc")
        tfccr.country = ClsGlobal.Dxcc2country(dxcc)
        ' State, zip and county are copied only for DXCC code 291; for all other codes they keep
        ' their default values.
        If dxcc = "291" Then
            tfccr.state = QRZField(dr, "state")
            tfccr.zipcode = QRZField(dr, "zip")
            tfccr.county = QRZField(dr, "county")
        End If
        tfccr.latitude = QRZField(dr, "lat")
        tfccr.longitude = QRZField(dr, "lon")
        tfccr.grid = QRZField(dr, "grid")
        ' This assignment comes after the DXCC-based country above, so the record carries the
        ' "land" value.
        tfccr.country = QRZField(dr, "land")
        tfccr.effdate = QRZField(dr, "efdate")
        tfccr.expiredate = QRZField(dr, "expdate")
        tfccr.prevcall = QRZField(dr, "p_call")
        ' When there is no first name, the full-name text goes into comments; for example, fname
        ' "" and name "Club" give " Club".
        If tfccr.firstname = "" Then tfccr.comments = tfccr.entityname
        tfccr.opclass = QRZField(dr, "class")

        Return tfccr

    End Function

    Public Function getCallsign(ByVal cs As String) As tfccrec
        Dim qrzr As New tfccrec
        ' For example, key "abc" and callsign "XX1XX" give dburl & "?s=abc;callsign=XX1XX".
        Dim rtn As String = dburl & "?s=" & xmlSession & ";callsign=" & cs
        callQRZ(rtn)
        qrzr = WriteBox()
        Return qrzr
    End Function

    Public Sub doLogin(ByVal user As String, ByVal pword As String)
        If Not isOnline Then
            username = user
            password = pword
            ' The credentials are URL-encoded so that separator characters inside them cannot
            ' break the query.
            Dim rtn As String = dburl & "?username=" & WebUtility.UrlEncode(username) & ";password=" & WebUtility.UrlEncode(password)
            callQRZ(rtn)
        End If
    End Sub

    Private disposedValue As Boolean = False        ' To detect redundant calls

    ' IDisposable
    Protected Overridable Sub Dispose(ByVal disposing As Boolean)
        ' Resources are released only on the first call made with disposing True; after that the
        ' flag blocks repeat calls.
        If Not Me.disposedValue Then
            If disposing Then
                QRZData.Dispose()
                If wc IsNot Nothing Then wc.Dispose()
            End If
        End If
        Me.disposedValue = True
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Dispose(True)
        GC.SuppressFinalize(Me)
    End Sub

End Class
