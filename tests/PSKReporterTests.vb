Imports System.Net
Imports System.Net.Sockets
Imports System.Text
Imports System.Windows.Forms
Imports PSKExpressSE
Imports PSKReporterNET
Imports Xunit

' The PSK Reporter stand-in replaces outside code the program calls, so it is tested here: a report
' arrives at this test's own UDP listener as an IPFIX message that decodes by its own templates.
Public Class PSKReporterTests
    ''' <summary>
    ''' Gives the reporter the station details it sends along with each report.
    ''' </summary>
    Private Shared Function Local() As LocalInfo
        Return New LocalInfo With {.Callsign = "N0CALL", .GridSquare = "FN31", .MyAntenna = "Dipole", .ProgramID = "PSKExpressSE", .ProgramVersion = "1.0"}
    End Function

    ' Decodes each data record of an IPFIX message by the templates it carries: field id to value.
    Friend Shared Function Decode(ByVal m() As Byte) As Dictionary(Of Integer, Dictionary(Of Integer, Object))
        ' Reads a big-endian 16-bit value at offset p.
        Dim u16 = Function(p As Integer) m(p) * 256 + m(p + 1)
        ' An IPFIX message header begins with version 10, followed by the message length in bytes,
        ' which must equal the datagram size.
        Assert.Equal(10, u16(0))
        Assert.Equal(m.Length, u16(2))
        Dim templates As New Dictionary(Of Integer, List(Of Integer()))
        Dim records As New Dictionary(Of Integer, Dictionary(Of Integer, Object))
        ' Sets start after the 16-byte header of version, length, export time, sequence number and
        ' observation domain.
        Dim pos As Integer = 16
        While pos < m.Length
            ' Each set begins with its id and its length, which includes this 4-byte set header.
            Dim setId As Integer = u16(pos), setEnd As Integer = pos + u16(pos + 2)
            Dim p As Integer = pos + 4
            ' Set id 2 is a template set and 3 is an options template set; both carry the template
            ' id at p and the field count at p+2.
            If setId = 2 OrElse setId = 3 Then
                Dim fields As New List(Of Integer())
                Dim count As Integer = u16(p + 2)
                ' Options templates carry a scope-field count after these, so their field list
                ' starts after 6 bytes instead of 4.
                p += If(setId = 3, 6, 4)
                For i = 1 To count
                    fields.Add({u16(p) And &H7FFF, u16(p + 2)})
                    ' A field id with the top bit set is followed by a 4-byte enterprise number,
                    ' which makes that field spec 8 bytes instead of 4.
                    p += If((u16(p) And &H8000) <> 0, 8, 4)
                Next
                ' The template is stored under its template id, which is the set id its data sets
                ' will use.
                templates(u16(pos + 4)) = fields
            Else
                Dim rec As New Dictionary(Of Integer, Object)
                ' A data set's id names its template, so that template must already have appeared
                ' earlier in the message.
                For Each f In templates(setId)
                    Dim n As Integer = f(1)
                    ' A length of &HFFFF marks a variable-length field; here its length is the
                    ' single byte that follows, and then the UTF-8 text.
                    If n = &HFFFF Then
                        n = m(p) : p += 1
                        rec(f(0)) = Encoding.UTF8.GetString(m, p, n)
                    Else
                        Dim v As Long = 0
                        For i = 0 To n - 1
                            ' Fixed-length fields are read as big-endian integers; a frequency of
                            ' 14070150 Hz comes back as that Long.
                            v = v * 256 + m(p + i)
                        Next
                        rec(f(0)) = v
                    End If
                    p += n
                Next
                ' Each record is stored under its set id, so a set holding several records keeps
                ' only its last.
                records(setId) = rec
            End If
            ' Moving on by the set's own length skips any padding at the end of the set.
            pos = setEnd
        End While
        Return records
    End Function

    <Fact>
    Public Sub ReportArrivesWithCallFrequencyAndMode()
        Using listener As New UdpClient(New IPEndPoint(IPAddress.Loopback, 0))
            ' The timeout makes Receive throw after 5000 ms instead of hanging when no report
            ' arrives.
            listener.Client.ReceiveTimeout = 5000
            Dim port As Integer = CType(listener.Client.LocalEndPoint, IPEndPoint).Port
            Dim reporter As New clsPSKReporter(Local())
            Assert.True(reporter.Initilized("127.0.0.1", port))
            Assert.True(reporter.isActive)
            Assert.True(reporter.SendReport("W1AW", 14070150, "PSK31", DateTime.UtcNow))
            Dim from As New IPEndPoint(IPAddress.Any, 0)
            ' The record in set &H9993 holds the reported station: field 1 is the call, 5 is the
            ' frequency in Hz, and 10 is the mode, as the asserts read them.
            Dim sender = Decode(listener.Receive(from))(&H9993)
            reporter.Close()
            Assert.Equal("W1AW", sender(1))
            Assert.Equal(14070150L, sender(5))
            Assert.Equal("PSK31", sender(10))
        End Using
    End Sub

    <Fact>
    Public Sub UnresolvableHostIsNotInitialized()
        Dim reporter As New clsPSKReporter(Local())
        ' Names under .invalid are reserved and never resolve, so initialization must fail and
        ' leave the reporter inactive.
        Assert.False(reporter.Initilized("no-such-host.invalid", 4739))
        Assert.False(reporter.isActive)
    End Sub
End Class

<Collection("WinForms")>
Public Class PSKReporterProgramTests
    ' Reporting from the RX pane's popup: the reporter the settings start sends the picked call, the
    ' radio's frequency plus the channel's tone and the mode, and the status light comes on.
    <Fact>
    Public Sub RxPopupReportsThePickedCall()
        ProgramSetup.Start()
        Dim s = ClsGlobal.mySettings
        Using listener As New UdpClient(New IPEndPoint(IPAddress.Loopback, 0))
            listener.Client.ReceiveTimeout = 5000
            s.Reporter_Enable = True
            s.Reporter_Hostname = "127.0.0.1"
            s.Reporter_Port = CType(listener.Client.LocalEndPoint, IPEndPoint).Port
            s.Reporter_Callsign = "N0CALL"
            ' The local info is rebuilt from the changed settings before Form1 reads it.
            ClsGlobal.PopulateReporterLocalInfo()
            Try
                Using f As New Form1
                    AnswerDialogs(Sub() f.Show())
                    ' The watchdog finding the network starts the reporter.
                    AnswerDialogs(Sub() f.NetworkIsAvailable = True)
                    Assert.True(f.PSKReproter.isActive)
                    Assert.True(f.lblReporterStatus.Enabled)
                    ' With no radio frequency in this test, the reported frequency is the tone
                    ' alone: 0 + 1500 = 1500 Hz.
                    f.mm.wRxCarrier(0) = 1500
                    f.mnuSelectedText.Text = "w2xyz"
                    f.PSKReporterToolStripMenuItem1.PerformClick()
                    Dim from As New IPEndPoint(IPAddress.Any, 0)
                    Dim sender = PSKReporterTests.Decode(listener.Receive(from))(&H9993)
                    ' The call picked in lower case is sent upper-cased.
                    Assert.Equal("W2XYZ", sender(1))
                    Assert.Equal(1500L, sender(5))
                    Assert.Equal("PSK31", sender(10))
                    f.Close()
                End Using
            Finally
                ' Reporting is switched back off in Finally so later tests do not start a
                ' reporter.
                s.Reporter_Enable = False
            End Try
        End Using
    End Sub
End Class
