' Wraps a serial port: the constructor converts text and numeric settings, opens the port, and
' shows failures in a message box instead of throwing. Each DataReceived event is passed on
' character by character through OnCharacter, on channel 0. The WriteData overloads send text or
' single character codes, and Dispose releases the port.
Imports System.IO.Ports
Imports System.Text

Public Class SerialComm : Implements IDisposable
    Public Event OnCharacter(ByVal c As Integer, ByVal channel As Integer)
    Private WithEvents CommPort As SerialPort
    Public Sub New(ByVal _PortName As String, ByVal _Baud As Integer, ByVal _Parity As String, _
                   ByVal _Databits As Integer, ByVal _Stopbits As Integer)

        Dim portName As String = _PortName
        Dim baudRate As Integer = _Baud
        Dim Parity As Parity = Nothing
        Dim dataBits As Integer = _Databits
        Dim stopBits As StopBits = StopBits.One

        ' Matching ignores case. An unrecognised string leaves Parity at Nothing, which is the
        ' enum's zero value, Parity.None.
        Select Case _Parity.ToUpper
            Case "EVEN" : Parity = Parity.Even
            Case "MARK" : Parity = Parity.Mark
            Case "ODD" : Parity = Parity.Odd
            Case "NONE" : Parity = Parity.None
            Case "SPACE" : Parity = Parity.Space
        End Select

        ' Stop bits arrive in tenths, so 15 selects 1.5. Both 0 and 10, and any unlisted value,
        ' keep StopBits.One.
        Select Case _Stopbits
            Case 0 : stopBits = stopBits.One
            Case 10 : stopBits = stopBits.One
            Case 15 : stopBits = stopBits.OnePointFive
            Case 20 : stopBits = stopBits.Two
        End Select

        Try
            CommPort = New SerialPort(portName, baudRate, Parity, dataBits, stopBits) With {
                .WriteBufferSize = 2048,
                .ReadBufferSize = 2048,
                .Handshake = Handshake.None}
            CommPort.Open()

        Catch ex As Exception
            MessageBox.Show(ex.Message)

        End Try
    End Sub

    Private Sub CommPort_DataReceived(sender As Object, e As SerialDataReceivedEventArgs) Handles CommPort.DataReceived
        ' ReadExisting drains whatever is buffered now, so one event may yield several OnCharacter
        ' events. SerialPort raises DataReceived on a worker thread, so those handlers run there
        ' too.
        Dim str As String = CommPort.ReadExisting
        For Each c As Char In str
            RaiseEvent OnCharacter(Asc(c), 0)
        Next
    End Sub

    Public Sub WriteData(ByVal msg As String)
        Try
            ' ASCII encoding sends any character above 127 as a question-mark byte.
            Dim newMsg() As Byte = System.Text.Encoding.ASCII.GetBytes(msg)
            Me.CommPort.Write(newMsg, 0, newMsg.Length)
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub


    Public Sub WriteData(ByVal c As Integer)
        Try
            ' The code becomes a character and is upper-cased before sending, so 97 goes out as
            ' "A".
            CommPort.Write(Chr(c).ToString.ToUpper)
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    Private disposedValue As Boolean

    Protected Overridable Sub Dispose(disposing As Boolean)
        ' disposedValue makes repeated Dispose calls release the port only once.
        If Not disposedValue Then
            If disposing Then
                If CommPort IsNot Nothing Then
                    CommPort.Dispose()
                End If
            End If
        End If
        Me.disposedValue = True
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Me.Dispose(True)
        GC.SuppressFinalize(Me)
    End Sub
End Class
