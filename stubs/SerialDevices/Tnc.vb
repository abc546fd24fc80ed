Imports System.Net.Sockets

' Stand-in for a packet TNC in command mode: it echoes what it is typed and answers "restart"
' with its sign-on. Given a cluster address, "restart" also connects to that cluster node (the
' radio link of a real TNC), and from then on lines go both ways between the program and it.
Public Class Tnc
    Inherits Device

    Private ReadOnly Cluster As String
    Private ReadOnly Line As New StringBuilder
    Private Link As NetworkStream

    Public Sub New(input As Stream, output As Stream, Optional cluster As String = Nothing)
        MyBase.New(input, output)
        Me.Cluster = cluster
    End Sub

    Protected Overrides Sub Take(b As Byte)
        If b = 10 Then Return
        Send(b)
        If b <> 13 Then
            Line.Append(ChrW(b))
            Return
        End If
        Send(CByte(10))
        Dim text = Line.ToString()
        Line.Clear()
        Keep(text & vbCrLf)
        If Link IsNot Nothing Then
            Dim bytes = Encoding.ASCII.GetBytes(text & vbCrLf)
            Link.Write(bytes, 0, bytes.Length)
        ElseIf text.Trim().ToLowerInvariant() = "restart" Then
            Send("TNC stand-in restarted" & vbCrLf)
            If Cluster IsNot Nothing Then Connect() Else Send("cmd:")
        Else
            Send("cmd:")
        End If
    End Sub

    Private Sub Connect()
        Dim hostPort = Cluster.Split(":"c)
        Link = New TcpClient(hostPort(0), CInt(hostPort(1))).GetStream()
        Send("*** CONNECTED to " & Cluster & vbCrLf)
        Dim relay As New Thread(
            Sub()
                Dim buf(1023) As Byte
                Try
                    Do
                        Dim n = Link.Read(buf, 0, buf.Length)
                        If n <= 0 Then Exit Do
                        Send(buf.Take(n).ToArray())
                    Loop
                Catch ex As IOException
                End Try
                Link = Nothing
                Send(vbCrLf & "*** DISCONNECTED" & vbCrLf & "cmd:")
            End Sub) With {.IsBackground = True}
        relay.Start()
    End Sub
End Class
