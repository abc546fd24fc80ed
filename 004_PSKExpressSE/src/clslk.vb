Imports System.Data.SQLite

''' <summary>
''' The call-sign look-up types, numbered as LookpConfig's radio-button Tags store them.
''' </summary>
Public Enum LookupType
    None = 0
    HamcallLocal = 1
    HamcallRemote = 2
    FCCLookup = 3
    QRZ = 4
    Buck = 5
    QRZXML = 6
    HamQTH = 7
End Enum

''' <summary>
''' Looks up one call sign with the source chosen in LookupType: the QRZ XML and HamQTH services
''' through clsQRZXML and clsHamQTH, or the FCC tables in FCCdata.db. A source with nothing behind
''' it here answers an empty record, as None does. The award numbers (Ten-Ten, VP, EPC, 070) come
''' from the program's own data tables.
''' </summary>
Public Class clslk
    Public LookupType As Integer
    Public CDDrive As String = ""

    Private qrz As clsQRZXML
    Private hamqth As clsHamQTH

    Public Function LookupCall(ByVal callsign As String, ByVal prefix As String) As tfccrec
        Dim pfx As String = prefix
        Dim cs As String = ClsGlobal.ParseCallsign(If(callsign, "").Trim.ToUpper, pfx)
        Dim rec As New tfccrec
        If cs = "" Then Return rec

        Select Case LookupType
            Case PSKExpressSE.LookupType.QRZXML
                If qrz Is Nothing Then qrz = New clsQRZXML
                qrz.doLogin(ClsGlobal.mySettings.QRZXMLid, ClsGlobal.Decrypt(ClsGlobal.mySettings.QRZXMLpass, "ENCRYPTION_KEY_PLACEHOLDER"))
                If qrz.isOnline Then rec = qrz.getCallsign(cs)
            Case PSKExpressSE.LookupType.HamQTH
                If hamqth Is Nothing Then hamqth = New clsHamQTH
                hamqth.doLogin(ClsGlobal.mySettings.Hamqthid, ClsGlobal.mySettings.Hamqthpass)
                If hamqth.isOnline Then rec = hamqth.getCallsign(cs)
            Case PSKExpressSE.LookupType.FCCLookup
                rec = FCCLookup(cs)
        End Select

        If rec.callsign <> "" Then FillAwards(rec)
        Return rec
    End Function

    Private Function FCCLookup(ByVal cs As String) As tfccrec
        Dim rec As New tfccrec
        If Not IO.File.Exists(ClsGlobal.fccDatabaseName) Then Return rec
        Dim dt As DataTable = ClsGlobal.myData.GetDataTable(ClsGlobal.sql_template1 & cs.Replace("'", "''") & "'", ClsGlobal.fccDatabaseName, "fcc")
        If dt.Rows.Count = 0 Then Return rec
        Dim r As DataRow = dt.Rows(0)
        rec.callsign = cs
        rec.firstname = Field(r, "first_name")
        rec.lastname = Field(r, "last_name")
        rec.entityname = Field(r, "entity_name")
        rec.address = Field(r, "street_address")
        rec.pobox = Field(r, "po_box")
        rec.city = Field(r, "city")
        rec.state = Field(r, "state")
        rec.zipcode = Field(r, "zip_code")
        rec.opclass = Field(r, "operator_class")
        rec.prevcall = Field(r, "previous_callsign")
        rec.effdate = Field(r, "effective_date")
        rec.expiredate = Field(r, "expired_date")
        rec.country = "United States"
        Return rec
    End Function

    Private Shared Function Field(ByVal r As DataRow, ByVal name As String) As String
        If r.Table.Columns.Contains(name) Then Return r(name).ToString
        Return ""
    End Function

    ''' <summary>
    ''' The station's award numbers, from the tables that ClsGlobal's Read*Data fill.
    ''' </summary>
    Private Sub FillAwards(ByVal rec As tfccrec)
        If Not IO.File.Exists(ClsGlobal.PKDB) Then Exit Sub
        Using conn As New SQLiteConnection("Data Source=" & ClsGlobal.PKDB)
            conn.Open()
            Using cmd As New SQLiteCommand("select ten, vp from tenten where callsign=@c", conn)
                cmd.Parameters.AddWithValue("@c", rec.callsign)
                Using rd As SQLiteDataReader = cmd.ExecuteReader()
                    If rd.Read() Then
                        rec.tenten = rd("ten").ToString
                        rec.vp = rd("vp").ToString
                    End If
                End Using
            End Using
            rec.EPC = Number(conn, "select number from EPC where callsign=@c", rec.callsign)
            rec.P070 = Number(conn, "select number from P070 where callsign=@c", rec.callsign)
        End Using
    End Sub

    Private Shared Function Number(ByVal conn As SQLiteConnection, ByVal sql As String, ByVal cs As String) As String
        Using cmd As New SQLiteCommand(sql, conn)
            cmd.Parameters.AddWithValue("@c", cs)
            Dim o As Object = cmd.ExecuteScalar()
            Return If(o Is Nothing, "", o.ToString)
        End Using
    End Function
End Class
