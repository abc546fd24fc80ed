' Stands in for a runtime member that fails here: Mono's System.IO.Ports.SerialPort never raises
' DataReceived, so SerialComm would receive nothing. SerialComm's "CommPort As SerialPort" binds
' to this class (this namespace comes before the System.IO.Ports import): the runtime's port, with
' a small reader that raises DataReceived while bytes wait to be read.
Imports System.IO.Ports
Imports System.Reflection
Imports System.Threading

Public Class SerialPort
    Inherits System.IO.Ports.SerialPort

    Public Shadows Event DataReceived As SerialDataReceivedEventHandler

    Public Sub New(portName As String, baudRate As Integer, parity As Parity, dataBits As Integer, stopBits As StopBits)
        MyBase.New(portName, baudRate, parity, dataBits, stopBits)
    End Sub

    Public Shadows Sub Open()
        MyBase.Open()
        Dim reader As New Thread(AddressOf Poll) With {.IsBackground = True}
        reader.Start()
    End Sub

    Private Sub Poll()
        ' The event's arguments have only an internal constructor.
        Dim e = CType(Activator.CreateInstance(GetType(SerialDataReceivedEventArgs), BindingFlags.NonPublic Or BindingFlags.Instance,
                                               Nothing, New Object() {SerialData.Chars}, Nothing), SerialDataReceivedEventArgs)
        Try
            Do While IsOpen
                If BytesToRead > 0 Then RaiseEvent DataReceived(Me, e)
                Thread.Sleep(20)
            Loop
        Catch ex As Exception
            ' The port was closed under the reader: it stops.
        End Try
    End Sub
End Class
