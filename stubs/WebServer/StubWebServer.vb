' Stand-in for the web services the program calls, which cannot be reached here: the QRZ XML and
' HamQTH call-book services, eQSL's ADIF upload, the program's published version, the country-data
' update and the solar data. One HttpListener on http://127.0.0.1:<port>/ answers on each service's
' own path, in the shape the program reads, from webdata.txt and pske_country_update.sql beside it.
' Session keys are made at login and must match; eQSL uploads are kept to find duplicates.
Imports System.IO
Imports System.Net
Imports System.Text
Imports System.Threading

Public Class StubWebServer
    Private ReadOnly mListener As New HttpListener
    Private ReadOnly mFolder As String
    Private ReadOnly mUsers As New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase)
    Private ReadOnly mCalls As New Dictionary(Of String, String())(StringComparer.OrdinalIgnoreCase)
    Private mVersion As String = ""
    Private mSolar() As String = {"solar", "", "", "", "", ""}
    ''' <summary>
    ''' QRZ session keys made at login stay valid until this process ends, so a known key never
    ''' times out here, whereas the QRZ XML service expires its session keys.
    ''' </summary>
    Private ReadOnly mQrzKeys As New HashSet(Of String)
    ''' <summary>
    ''' HamQTH session ids likewise stay valid for the life of the process, whereas HamQTH's own
    ''' session ids expire.
    ''' </summary>
    Private ReadOnly mHamQthIds As New HashSet(Of String)
    ''' <summary>
    ''' The duplicate check covers only QSOs uploaded to this process since it started, kept in
    ''' memory and lost on restart; eQSL checks uploads against the account's stored log.
    ''' </summary>
    Private ReadOnly mEqslLog As New HashSet(Of String)

    Public ReadOnly Property BaseAddress As String

    ' dataFolder holds webdata.txt and pske_country_update.sql; by default the program's folder.
    Public Sub New(ByVal port As Integer, Optional ByVal dataFolder As String = Nothing)
        mFolder = If(dataFolder, AppDomain.CurrentDomain.BaseDirectory)
        BaseAddress = "http://127.0.0.1:" & port & "/"
        mListener.Prefixes.Add(BaseAddress)
        For Each line As String In File.ReadAllLines(Path.Combine(mFolder, "webdata.txt"))
            If line.Trim() = "" OrElse line.StartsWith("#") Then Continue For
            Dim f() As String = line.Split(ControlChars.Tab)
            Select Case f(0)
                Case "user" : mUsers(f(1)) = f(2)
                Case "call" : mCalls(f(1)) = f
                Case "version" : mVersion = f(1)
                Case "solar" : mSolar = f
            End Select
        Next
    End Sub

    Public Sub Start()
        mListener.Start()
        Dim t As New Thread(AddressOf Serve) With {.IsBackground = True}
        t.Start()
    End Sub

    Public Sub [Stop]()
        mListener.Close()
    End Sub

    Private Sub Serve()
        While mListener.IsListening
            Dim ctx As HttpListenerContext
            Try
                ctx = mListener.GetContext()
            Catch ex As Exception
                Return
            End Try
            Dim status As Integer = 200
            Dim body As String
            Try
                Dim url() As String = ctx.Request.RawUrl.Split({"?"c}, 2)
                body = Answer(url(0).ToLowerInvariant(), If(url.Length > 1, url(1), ""), status)
                Console.WriteLine(WebUtility.UrlDecode(ctx.Request.RawUrl) & " -> " & status)
            Catch ex As Exception
                status = 500
                body = ex.Message
            End Try
            Dim b() As Byte = Encoding.UTF8.GetBytes(body)
            ctx.Response.StatusCode = status
            ctx.Response.ContentType = If(body.StartsWith("<?xml"), "text/xml", "text/plain") & "; charset=utf-8"
            ctx.Response.KeepAlive = False
            ctx.Response.ContentLength64 = b.Length
            ctx.Response.OutputStream.Write(b, 0, b.Length)
            ctx.Response.Close()
        End While
    End Sub

    Private Function Answer(ByVal path As String, ByVal query As String, ByRef status As Integer) As String
        Select Case path
            Case "/xml/current/", "/xml/current"
                Return Qrz(Params(query, "&;"))
            Case "/xml.php"
                Return HamQth(Params(query, "&"))
            Case "/qslcard/importadif.cfm"
                Return Eqsl(Params(query, "&"))
            Case "/pskexpress/version.txt"
                Return mVersion
            Case "/pskexpress/pske_country_update.version"
                Return CountryScript().Split(ControlChars.Cr)(0).Split(":"c)(1).Trim()
            Case "/pskexpress/pske_country_update.txt"
                Return CountryScript()
            Case "/solarxml.php"
                ' The solar values are the fixed fields of webdata.txt's solar line, blank when it
                ' has none, not current data as the real solar service gives.
                Return Doc(<solar><solardata><updated><%= mSolar(1) %></updated><solarflux><%= mSolar(2) %></solarflux>
                               <aindex><%= mSolar(3) %></aindex><kindex><%= mSolar(4) %></kindex><sunspots><%= mSolar(5) %></sunspots></solardata></solar>, "")
        End Select
        status = 404
        Return "Not found: " & path
    End Function

    ' The script's first line names its version after a colon; the program splits it at CR, so
    ' the lines go out CR LF whatever the file holds.
    Private Function CountryScript() As String
        Return File.ReadAllText(Path.Combine(mFolder, "pske_country_update.sql")).Replace(vbCrLf, vbLf).Replace(vbLf, vbCrLf)
    End Function

    Private Shared Function Params(ByVal query As String, ByVal separators As String) As Dictionary(Of String, String)
        Dim p As New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase)
        For Each part As String In query.Split(separators.ToCharArray(), StringSplitOptions.RemoveEmptyEntries)
            Dim kv() As String = part.Split({"="c}, 2)
            p(WebUtility.UrlDecode(kv(0))) = If(kv.Length > 1, WebUtility.UrlDecode(kv(1)), "")
        Next
        Return p
    End Function

    Private Shared Function Item(ByVal d As Dictionary(Of String, String), ByVal key As String) As String
        Dim v As String = Nothing
        If d.TryGetValue(key, v) Then Return v
        Return ""
    End Function

    Private Function Login(ByVal user As String, ByVal password As String) As Boolean
        Dim pw As String = Nothing
        Return mUsers.TryGetValue(user, pw) AndAlso pw = password
    End Function

    Private Shared Function NewKey(ByVal keys As HashSet(Of String)) As String
        Dim key As String = Guid.NewGuid().ToString("N")
        keys.Add(key)
        Return key
    End Function

    ' Puts every element in the service's namespace and adds the XML declaration.
    Private Shared Function Doc(ByVal root As XElement, ByVal ns As XNamespace) As String
        For Each e As XElement In root.DescendantsAndSelf()
            e.Name = ns + e.Name.LocalName
        Next
        Return "<?xml version=""1.0"" encoding=""utf-8""?>" & vbCrLf & root.ToString()
    End Function

    ' QRZ XML: ?username=..;password=.. logs in; ?s=<key>;callsign=.. looks up a call.
    Private Function Qrz(ByVal p As Dictionary(Of String, String)) As String
        Dim time As String = DateTime.UtcNow.ToString("ddd MMM d HH:mm:ss yyyy")
        Dim found As XElement = Nothing
        Dim session As XElement
        If p.ContainsKey("username") Then
            If Login(p("username"), Item(p, "password")) Then
                session = <Session><Key><%= NewKey(mQrzKeys) %></Key><GMTime><%= time %></GMTime></Session>
            Else
                session = <Session><Error>Username/password incorrect</Error><GMTime><%= time %></GMTime></Session>
            End If
        ElseIf mQrzKeys.Contains(Item(p, "s")) Then
            Dim cs As String = Item(p, "callsign")
            Dim r() As String = Nothing
            If mCalls.TryGetValue(cs, r) Then
                found = <Callsign><call><%= r(1) %></call><fname><%= r(2) %></fname><name><%= r(3) %></name>
                            <addr1><%= r(4) %></addr1><addr2><%= r(5) %></addr2><state><%= r(6) %></state><zip><%= r(7) %></zip>
                            <county><%= r(8) %></county><country><%= r(9) %></country><land><%= r(9) %></land><dxcc><%= r(10) %></dxcc>
                            <grid><%= r(11) %></grid><lat><%= r(12) %></lat><lon><%= r(13) %></lon><class><%= r(14) %></class></Callsign>
                session = <Session><Key><%= p("s") %></Key><GMTime><%= time %></GMTime></Session>
            Else
                session = <Session><Error>Not found: <%= cs %></Error><Key><%= p("s") %></Key><GMTime><%= time %></GMTime></Session>
            End If
        Else
            session = <Session><Error>Session Timeout</Error><GMTime><%= time %></GMTime></Session>
        End If
        Return Doc(<QRZDatabase version="1.34"><%= found %><%= session %></QRZDatabase>, "http://xmldata.qrz.com")
    End Function

    ' HamQTH: ?u=..&p=.. logs in; ?id=<session>&callsign=.. looks up a call.
    Private Function HamQth(ByVal p As Dictionary(Of String, String)) As String
        Dim answer As XElement
        If p.ContainsKey("u") Then
            If Login(p("u"), Item(p, "p")) Then
                answer = <session><session_id><%= NewKey(mHamQthIds) %></session_id></session>
            Else
                answer = <session><error>Wrong user name or password</error></session>
            End If
        ElseIf mHamQthIds.Contains(Item(p, "id")) Then
            Dim r() As String = Nothing
            If mCalls.TryGetValue(Item(p, "callsign"), r) Then
                answer = <search><callsign><%= r(1).ToLowerInvariant() %></callsign><nick><%= r(2) %></nick>
                             <adr_name><%= r(2) & " " & r(3) %></adr_name><adr_street1><%= r(4) %></adr_street1>
                             <adr_city><%= r(5) %></adr_city><adr_zip><%= r(7) %></adr_zip><adr_country><%= r(9) %></adr_country>
                             <adif><%= r(10) %></adif><us_state><%= r(6) %></us_state><us_county><%= r(8) %></us_county>
                             <grid><%= r(11) %></grid><latitude><%= r(12) %></latitude><longitude><%= r(13) %></longitude></search>
            Else
                answer = <session><error>Callsign not found</error></session>
            End If
        Else
            answer = <session><error>Session does not exist or expired</error></session>
        End If
        Return Doc(<HamQTH version="2.8"><%= answer %></HamQTH>, "https://www.hamqth.com")
    End Function

    ' eQSL: ?ADIFData=<ADIF text>; the header (before <EOH>) carries EQSL_USER and EQSL_PSWD, and
    ' each record ends with <EOR>. A QSO uploaded before (call, date, time, band, mode) is a duplicate.
    Private Function Eqsl(ByVal p As Dictionary(Of String, String)) As String
        Dim adif As String = Item(p, "ADIFData")
        Dim header As Dictionary(Of String, String) = Nothing
        Dim cur As New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase)
        Dim recs As New List(Of Dictionary(Of String, String))
        Dim pos As Integer = 0
        Do
            Dim i As Integer = adif.IndexOf("<"c, pos)
            If i < 0 Then Exit Do
            Dim j As Integer = adif.IndexOf(">"c, i)
            If j < 0 Then Exit Do
            Dim tag() As String = adif.Substring(i + 1, j - i - 1).Split(":"c)
            pos = j + 1
            If tag.Length > 1 Then
                Dim n As Integer = Math.Min(CInt(tag(1)), adif.Length - pos)
                cur(tag(0)) = adif.Substring(pos, n)
                pos += n
            ElseIf tag(0).ToUpperInvariant() = "EOH" Then
                header = cur
                cur = New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase)
            ElseIf tag(0).ToUpperInvariant() = "EOR" Then
                recs.Add(cur)
                cur = New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase)
            End If
        Loop
        Dim h As Dictionary(Of String, String) = If(header, If(recs.Count > 0, recs(0), cur))
        Dim user As String = Item(h, "EQSL_USER")
        Dim lines As New List(Of String)
        Dim added As Integer = 0
        If Not Login(user, Item(h, "EQSL_PSWD")) Then
            lines.Add("Error: No match on eQSL_User/eQSL_Pswd")
        Else
            For Each r In recs
                Dim q As String = Item(r, "CALL") & " " & Item(r, "QSO_DATE") & " " & Item(r, "TIME_ON") & " " & Item(r, "BAND") & " " & Item(r, "MODE")
                If Item(r, "CALL") = "" OrElse Item(r, "QSO_DATE") = "" Then
                    lines.Add("Error: " & q & " Bad record: no CALL or QSO_DATE")
                ElseIf Not mEqslLog.Add((user & " " & q).ToUpperInvariant()) Then
                    lines.Add("Warning: " & q & " Bad record: Duplicate")
                Else
                    added += 1
                End If
            Next
        End If
        lines.Add("Result: " & added & " out of " & recs.Count & " records added")
        Return "<HTML><BODY>" & String.Join("<BR>" & vbCrLf, lines) & "<BR></BODY></HTML>"
    End Function
End Class
