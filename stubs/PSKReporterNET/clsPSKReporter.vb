' Stand-in for the PSKReporterNET library, which is not to be had here: only the members the program
' calls. It reports each spot as one UDP datagram to the PSK Reporter service's host and port in the
' service's IPFIX-based format (RFC 7011 messages; the service's fields under enterprise 30351):
' a receiver record (the local station: call, locator, decoding software, antenna) and a sender
' record (the station heard: call, frequency, mode, information source, flowStartSeconds).
Imports System.IO
Imports System.Net
Imports System.Net.Sockets
Imports System.Text

' The local station that reports; ClsGlobal.PopulateReporterLocalInfo fills it from the settings.
Public Structure LocalInfo
    Public Callsign As String
    Public GridSquare As String
    Public MyAntenna As String
    Public ProgramID As String
    Public ProgramVersion As String
End Structure

Public Class clsPSKReporter
    Private Const Enterprise As UInteger = 30351
    Private Const ReceiverTemplate As UShort = &H9992
    Private Const SenderTemplate As UShort = &H9993
    ' informationSource 1: the call was taken from decoded text (2 would be a logged QSO).
    Private Const FromDecoder As Byte = 1

    ' Raised with True when reporting starts and with False when it stops.
    Public Event Active(ByVal IsActive As Boolean)

    Private ReadOnly mInfo As LocalInfo
    Private mClient As UdpClient
    Private mServer As IPEndPoint
    Private mStatus As String = "PSK Reporter not started"
    Private mRecords As UInteger
    Private ReadOnly mDomain As UInteger = CUInt(New Random().Next())

    Public Sub New(ByVal info As LocalInfo)
        mInfo = info
    End Sub

    Public ReadOnly Property isActive As Boolean
        Get
            Return mClient IsNot Nothing
        End Get
    End Property

    Public Function LastStatus() As String
        Return mStatus
    End Function

    ' Resolves the service's host and readies the socket; False (and the reason in LastStatus) when
    ' the host does not resolve or no local call sign is set.
    Public Function Initilized(ByVal host As String, ByVal port As Integer) As Boolean
        Close()
        Try
            If String.IsNullOrEmpty(mInfo.Callsign) Then Throw New ArgumentException("no local call sign is set")
            Dim addrs() As IPAddress = Dns.GetHostAddresses(host)
            Dim addr As IPAddress = addrs.FirstOrDefault(Function(a) a.AddressFamily = AddressFamily.InterNetwork)
            If addr Is Nothing Then addr = addrs.First()
            ' Not connected: a connected socket fails its next send after a datagram was refused.
            mClient = New UdpClient(addr.AddressFamily)
            mServer = New IPEndPoint(addr, port)
        Catch ex As Exception
            mClient = Nothing
            mStatus = "PSK Reporter not started: " & host & ": " & ex.Message
            Return False
        End Try
        mStatus = "PSK Reporter active: reporting to " & host & ":" & port & " as " & mInfo.Callsign
        RaiseEvent Active(True)
        Return True
    End Function

    Public Sub Close()
        If mClient Is Nothing Then Return
        mClient.Close()
        mClient = Nothing
        mStatus = "PSK Reporter stopped"
        RaiseEvent Active(False)
    End Sub

    ' Reports one station heard: its call, the frequency in Hz, the mode and when it was heard.
    Public Function SendReport(ByVal callsign As String, ByVal frequency As Long, ByVal mode As String, ByVal heard As DateTime) As Boolean
        If mClient Is Nothing Then Return False
        Dim msg() As Byte = BuildMessage(callsign, frequency, mode, heard)
        Try
            mClient.Send(msg, msg.Length, mServer)
        Catch ex As SocketException
            mStatus = "PSK Reporter send failed: " & ex.Message
            Return False
        End Try
        mRecords += 2UI
        mStatus = "PSK Reporter: reported " & callsign
        Return True
    End Function

    ' One message: header, the two templates, then the receiver and the sender data records.
    Private Function BuildMessage(ByVal callsign As String, ByVal frequency As Long, ByVal mode As String, ByVal heard As DateTime) As Byte()
        Dim secs As UInteger = CUInt((heard.ToUniversalTime() - New DateTime(1970, 1, 1, 0, 0, 0, DateTimeKind.Utc)).TotalSeconds)
        Dim body As New MemoryStream
        ' Options template (set 3): 4 fields, 1 scope field; all variable-length strings.
        Dim t As New MemoryStream
        U16(t, ReceiverTemplate) : U16(t, 4) : U16(t, 1)
        For Each id As UShort In {2US, 4US, 8US, 9US}
            Field(t, id, &HFFFFUS)
        Next
        WriteSet(body, 3, t)
        ' Template (set 2): call, frequency (4 bytes), mode, informationSource (1 byte), flowStartSeconds.
        t = New MemoryStream
        U16(t, SenderTemplate) : U16(t, 5)
        Field(t, 1, &HFFFFUS) : Field(t, 5, 4) : Field(t, 10, &HFFFFUS) : Field(t, 11, 1)
        U16(t, 150) : U16(t, 4)
        WriteSet(body, 2, t)
        t = New MemoryStream
        Str(t, mInfo.Callsign) : Str(t, mInfo.GridSquare) : Str(t, Trim(mInfo.ProgramID & " " & mInfo.ProgramVersion)) : Str(t, mInfo.MyAntenna)
        WriteSet(body, ReceiverTemplate, t)
        t = New MemoryStream
        Str(t, callsign) : U32(t, CUInt(frequency)) : Str(t, mode) : t.WriteByte(FromDecoder) : U32(t, secs)
        WriteSet(body, SenderTemplate, t)
        Dim msg As New MemoryStream
        U16(msg, 10) : U16(msg, CUShort(16 + body.Length))
        U32(msg, secs) : U32(msg, mRecords) : U32(msg, mDomain)
        body.WriteTo(msg)
        Return msg.ToArray()
    End Function

    ' A set: its id, its length, its content padded to a multiple of 4 bytes.
    Private Shared Sub WriteSet(ByVal s As Stream, ByVal id As UShort, ByVal content As MemoryStream)
        Dim pad As Integer = CInt((4 - content.Length Mod 4) Mod 4)
        U16(s, id) : U16(s, CUShort(4 + content.Length + pad))
        content.WriteTo(s)
        For i As Integer = 1 To pad
            s.WriteByte(0)
        Next
    End Sub

    ' A field specifier of the service's enterprise: the id with the enterprise bit, the length.
    Private Shared Sub Field(ByVal s As Stream, ByVal id As UShort, ByVal len As UShort)
        U16(s, CUShort(id Or &H8000US)) : U16(s, len) : U32(s, Enterprise)
    End Sub

    ' A variable-length string: one length byte, then the bytes.
    Private Shared Sub Str(ByVal s As Stream, ByVal v As String)
        Dim b() As Byte = Encoding.UTF8.GetBytes(If(v, ""))
        Dim n As Integer = Math.Min(b.Length, 254)
        s.WriteByte(CByte(n))
        s.Write(b, 0, n)
    End Sub

    Private Shared Sub U16(ByVal s As Stream, ByVal v As UShort)
        s.WriteByte(CByte(v >> 8)) : s.WriteByte(CByte(v And &HFFUS))
    End Sub

    Private Shared Sub U32(ByVal s As Stream, ByVal v As UInteger)
        U16(s, CUShort(v >> 16)) : U16(s, CUShort(v And &HFFFFUI))
    End Sub
End Class
