' Stand-in for a K1EL WinKeyer 3.1 CW keyer in host mode (1200 baud). Commands are a byte below
' 0x20 and its parameters; admin commands start with 0x00. Bytes from 0x20 on are text to key.
Public Class WinKeyer
    Inherits Device

    Public Const MajorVersion As Byte = 31, MinorVersion As Byte = 3, IcType As Byte = 1

    ' Parameter bytes after host commands 0x01 to 0x1F (0x16 takes one more unless it is 0).
    Private Shared ReadOnly HostParams As Integer() = {1, 1, 1, 1, 2, 3, 1, 0, 0, 1, 0, 1, 1, 1, 1, 15, 1, 1, 1, 0, 1, 0, 1, 1, 1, 1, 1, 2, 1, 1, 0, 0}

    Private ReadOnly Command As New List(Of Byte)
    Private Need As Integer

    Public Property HostOpen As Boolean
    Public Property Speed As Integer
    ' Bit 2 of the mode register: echo each keyed character back to the host.
    Public Property ModeRegister As Byte
    Public Property Defaults As Byte() = New Byte(14) {}
    Public Property Ptt As Boolean

    Public Sub New(input As Stream, output As Stream)
        MyBase.New(input, output)
    End Sub

    Private Shared Function AdminParams(code As Byte) As Integer
        Select Case code
            Case &H0, &H4, &HE, &HF, &H16, &H19 : Return 1
            Case &H13 : Return 2
            Case &HD : Return 256
            Case Else : Return 0
        End Select
    End Function

    Protected Overrides Sub Take(b As Byte)
        If Command.Count = 0 Then
            If b >= &H20 Then
                If HostOpen Then KeyText(b)
                Return
            End If
            Command.Add(b)
            Need = HostParams(b)
        Else
            Command.Add(b)
            Need -= 1
            If Command(0) = &H0 AndAlso Command.Count = 2 Then Need = AdminParams(b)
            If Command(0) = &H16 AndAlso Command.Count = 2 AndAlso b <> 0 Then Need = 1
        End If
        If Need = 0 Then
            Execute(Command.ToArray())
            Command.Clear()
        End If
    End Sub

    Private Sub KeyText(b As Byte)
        Keep(ChrW(b))
        If (ModeRegister And &H4) <> 0 Then Send(b)
    End Sub

    Private Sub Execute(c As Byte())
        If c(0) = &H0 Then
            Select Case c(1)
                Case &H1 : HostOpen = False
                Case &H2 : HostOpen = True : Send(MajorVersion) : Console.WriteLine("[host open]")
                Case &H3 : HostOpen = False : Console.WriteLine("[host close]")
                Case &H4 : Send(c(2))
                Case &H7 : Send(Defaults)
                Case &H9 : Send(MajorVersion)
                Case &H17 : Send(MinorVersion)
                Case &H18 : Send(IcType)
            End Select
            Return
        End If
        Select Case c(0)
            Case &H2 : Speed = c(1)
            Case &HE : ModeRegister = c(1)
            Case &HF
                Defaults = c.Skip(1).ToArray()
                ModeRegister = c(1) : Speed = c(2)
                Console.WriteLine("[defaults " & BitConverter.ToString(Defaults) & "]")
            Case &H15 : Send(CByte(&HC0))
            Case &H18 : Ptt = c(1) <> 0
        End Select
    End Sub
End Class
