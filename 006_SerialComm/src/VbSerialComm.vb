''' <summary>
''' The serial port of the DX cluster's TNC path: DXCluster sets the port's settings as text,
''' opens it, writes lines to the TNC and shows what the TNC sends in DisplayWindow. The port is
''' a SerialComm, whose OnCharacter brings each received character.
''' </summary>
Public Class VbSerialComm
    Public Enum TransmissionType
        Text
    End Enum

    Private WithEvents Port As SerialComm

    Public Property DisplayWindow As RichTextBox
    Public Property PortName As String
    Public Property BaudRate As String = "9600"
    Public Property DataBits As String = "8"
    Public Property Parity As String = "None"
    Public Property StopBits As String = "1"
    Public Property CurrentTransmissionType As TransmissionType = TransmissionType.Text

    Public Sub OpenPort()
        ClosePort()
        ' SerialComm counts stop bits in tenths: "1.5" becomes 15.
        Port = New SerialComm(PortName, CInt(BaudRate), Parity, CInt(DataBits), CInt(Val(StopBits) * 10))
    End Sub

    Public Sub WriteData(msg As String)
        Port?.WriteData(msg)
    End Sub

    Public Sub ClosePort()
        Port?.Dispose()
        Port = Nothing
    End Sub

    ' Received characters arrive on the port's reader thread.
    Private Sub Port_OnCharacter(c As Integer, channel As Integer) Handles Port.OnCharacter
        Dim w = DisplayWindow
        If w Is Nothing Then Return
        If w.InvokeRequired Then
            w.BeginInvoke(New Action(Of String)(AddressOf w.AppendText), CStr(Chr(c)))
        Else
            w.AppendText(Chr(c))
        End If
    End Sub
End Class
