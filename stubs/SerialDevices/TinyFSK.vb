' Stand-in for a TinyFSK RTTY keyer (9600 baud): "~" and a letter configure it ("~0" mark high,
' "~1" mark low, "~4"/"~5"/"~7" the baud rate, "~?" shows the configuration), "[" keys the
' transmitter, "]" ends the transmission, "\" aborts it; all else is text to send, echoed back
' as it is sent.
Public Class TinyFSK
    Inherits Device

    Private Escape As Boolean
    Public Property MarkHigh As Boolean = True
    Public Property Baud As String = "45.45"
    Public Property Ptt As Boolean

    Public Sub New(input As Stream, output As Stream)
        MyBase.New(input, output)
    End Sub

    Protected Overrides Sub Take(b As Byte)
        Dim c = ChrW(b)
        If Escape Then
            Escape = False
            Select Case c
                Case "0"c : MarkHigh = True
                Case "1"c : MarkHigh = False
                Case "4"c : Baud = "45.45"
                Case "5"c : Baud = "50.0"
                Case "7"c : Baud = "75.0"
            End Select
            Send(vbLf & "TinyFSK stand-in" & vbLf & "   Speed (baud): " & Baud & vbLf &
                 "   Polarity: mark = logical " & If(MarkHigh, "HIGH", "LOW") & vbLf)
            Console.WriteLine("[~" & c & "]")
            Return
        End If
        Select Case c
            Case "~"c : Escape = True
            Case "["c, "]"c, "\"c
                Ptt = (c = "["c)
                Console.WriteLine(If(Ptt, "[PTT on]", "[PTT off]"))
            Case Else
                Keep(c)
                Send(b)
        End Select
    End Sub
End Class
