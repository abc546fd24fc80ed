' Stand-in for the serial devices that the program drives (a TNC for the DX cluster, a K1EL
' WinKeyer CW keyer, a TinyFSK RTTY keyer), which cannot be had here. Each runs on the device end
' of a pseudo-terminal pair (or on any stream in a test), answers what the program asks and keeps
' what it is sent.
Public MustInherit Class Device
    Private ReadOnly Input As Stream
    Private ReadOnly Output As Stream
    Private ReadOnly Kept As New StringBuilder

    Protected Sub New(input As Stream, output As Stream)
        Me.Input = input
        Me.Output = output
    End Sub

    ''' <summary>The text the device was sent (for the keyers: the text it keyed).</summary>
    Public ReadOnly Property Received As String
        Get
            SyncLock Kept
                Return Kept.ToString()
            End SyncLock
        End Get
    End Property

    Protected Sub Keep(text As String)
        SyncLock Kept
            Kept.Append(text)
        End SyncLock
        Console.Write(text)
    End Sub

    Protected Sub Send(ParamArray bytes As Byte())
        SyncLock Output
            Output.Write(bytes, 0, bytes.Length)
            Output.Flush()
        End SyncLock
    End Sub

    Protected Sub Send(text As String)
        Send(Encoding.ASCII.GetBytes(text))
    End Sub

    ''' <summary>Takes each byte the program sends, until the program's end closes.</summary>
    Public Sub Run()
        Dim buf(255) As Byte
        Try
            Do
                Dim n = Input.Read(buf, 0, buf.Length)
                If n <= 0 Then Exit Do
                For i = 0 To n - 1
                    Take(buf(i))
                Next
            Loop
        Catch ex As IOException
        Catch ex As ObjectDisposedException
        End Try
    End Sub

    Protected MustOverride Sub Take(b As Byte)
End Class
