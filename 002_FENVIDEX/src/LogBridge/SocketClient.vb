Imports System.Net.Sockets
Imports System.Text
Imports System.Threading

Namespace LogBridge

  ''' <summary>
  ''' A TCP client for text protocols: LogClient's link to the logging program and the DX cluster
  ''' window's telnet session. Connect returns at once; the outcome comes as OnConnect or OnError.
  ''' A thread of its own reads the connection, and each chunk received is raised as it comes,
  ''' undivided, as UTF-8 text. Events are posted to the SynchronizationContext of the thread that
  ''' called Connect (a form's UI thread), or raised on the socket's own threads when it has none.
  ''' </summary>
  Public Class SocketClient
    Public Event OnConnect(ByVal sNow As String)
    Public Event OnDataArrival(ByVal sData As String, ByVal iTotalBytes As Integer, ByVal sNow As String)
    Public Event OnDisconnect(ByVal sNow As String)
    Public Event OnError(ByVal sDescription As String, ByVal iNumber As Integer, ByVal sNow As String)

    Private mSocket As Socket
    Private mContext As SynchronizationContext

    Public ReadOnly Property Connected As Boolean
      Get
        Dim s As Socket = mSocket
        Return s IsNot Nothing AndAlso s.Connected
      End Get
    End Property

    Public Sub Connect(ByVal host As String, ByVal port As Integer)
      ' A connection still open is dropped without an event.
      Drop(mSocket)
      mContext = SynchronizationContext.Current
      Dim s As New Socket(AddressFamily.InterNetwork, SocketType.Stream, ProtocolType.Tcp)
      mSocket = s
      Dim t As New Thread(Sub() Open(s, host, port)) With {.IsBackground = True}
      t.Start()
    End Sub

    ''' <summary>
    ''' Closes the connection and raises OnDisconnect; does nothing when there is none.
    ''' </summary>
    Public Sub Disconnect()
      If Drop(mSocket) Then Raise(Sub() RaiseEvent OnDisconnect(Stamp()))
    End Sub

    ''' <summary>
    ''' Sends the text as UTF-8. Without a connection, or when the send fails, OnError is raised.
    ''' </summary>
    Public Sub SendData(ByVal data As String)
      Dim s As Socket = mSocket
      If s Is Nothing OrElse Not s.Connected Then
        Raise(Sub() RaiseEvent OnError("Not connected", SocketError.NotConnected, Stamp()))
        Return
      End If
      Try
        s.Send(Encoding.UTF8.GetBytes(data))
      Catch ex As Exception
        Failed(s, ex)
      End Try
    End Sub

    Private Sub Open(ByVal s As Socket, ByVal host As String, ByVal port As Integer)
      Try
        s.Connect(host, port)
      Catch ex As Exception
        Failed(s, ex)
        Return
      End Try
      ' Reading starts before OnConnect, so replies to what its handlers send are not held back.
      Dim t As New Thread(Sub() Read(s)) With {.IsBackground = True}
      t.Start()
      Raise(Sub() RaiseEvent OnConnect(Stamp()))
    End Sub

    Private Sub Read(ByVal s As Socket)
      Dim buffer(65535) As Byte
      Try
        Do
          Dim n As Integer = s.Receive(buffer)
          If n = 0 Then
            ' The other side closed the connection.
            If Drop(s) Then Raise(Sub() RaiseEvent OnDisconnect(Stamp()))
            Return
          End If
          Dim data As String = Encoding.UTF8.GetString(buffer, 0, n)
          Raise(Sub() RaiseEvent OnDataArrival(data, n, Stamp()))
        Loop
      Catch ex As Exception
        Failed(s, ex)
      End Try
    End Sub

    ''' <summary>
    ''' Raises OnError for a socket still in use and closes it. A socket already closed here ends
    ''' quietly: Disconnect closing it makes its pending Receive fail.
    ''' </summary>
    Private Sub Failed(ByVal s As Socket, ByVal ex As Exception)
      If Drop(s) Then
        Dim code As Integer = If(TypeOf ex Is SocketException, CType(ex, SocketException).ErrorCode, 0)
        Raise(Sub() RaiseEvent OnError(ex.Message, code, Stamp()))
      End If
    End Sub

    ''' <summary>
    ''' Takes s out of use and closes it. True only for the one caller that did so.
    ''' </summary>
    Private Function Drop(ByVal s As Socket) As Boolean
      If s Is Nothing OrElse Interlocked.CompareExchange(Of Socket)(mSocket, Nothing, s) IsNot s Then Return False
      s.Close()
      Return True
    End Function

    Private Sub Raise(ByVal e As Action)
      Dim c As SynchronizationContext = mContext
      If c Is Nothing Then
        e()
      Else
        c.Post(Sub(state) e(), Nothing)
      End If
    End Sub

    Private Shared Function Stamp() As String
      Return DateTime.Now.ToString("HH:mm:ss")
    End Function
  End Class

End Namespace
