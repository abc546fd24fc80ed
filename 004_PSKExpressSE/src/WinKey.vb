Imports PSKExpressSE.WinKeySpace

Namespace WinKeySpace
    ''' <summary>
    ''' Command bytes of the WinKeyer CW keyer's host mode. Admin commands are Admin followed by
    ''' one of the Admin* codes; plain text bytes are sent as CW.
    ''' </summary>
    Public Module WinKeyCommands
        Public Const Admin As Byte = &H0
        Public Const AdminHostOpen As Byte = &H2
        Public Const AdminHostClose As Byte = &H3
        Public Const AdminEcho As Byte = &H4
        Public Const AdminGetMinorRevision As Byte = &H17
        Public Const LoadDefaults As Byte = &HF
        ' The bytes the keyer sends on its own have the top bit set: status (11xxxxxx) and
        ' speed pot (10xxxxxx).
        Public Const Unsolicited As Byte = &H80
    End Module
End Namespace

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    Public wk_majorversion As Integer
    Public wk_minorversion As Integer
    Public wk_chipname As String = ""

    ''' <summary>
    ''' The keyer echoes the byte that follows an echo command; True when it does.
    ''' </summary>
    Private Function WinKeyTest() As Boolean
        Try
            WinKey.DiscardInBuffer()
            WinKey.Write(New Byte() {Admin, AdminEcho, &H55}, 0, 3)
            Return WinKeyRead() = &H55
        Catch ex As Exception
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Opens host mode; the keyer answers with its firmware revision (31 for WK3.1).
    ''' </summary>
    Private Function WinKeyOpen() As Boolean
        Try
            WinKey.Write(New Byte() {Admin, AdminHostOpen}, 0, 2)
            Dim rev As Integer = WinKeyRead()
            If rev < 0 Then Return False
            wk_majorversion = rev
            wk_chipname = If(rev >= 30, "WK3 ", "WK2 ")
            wk_minorversion = 0
            If rev >= 30 Then
                WinKey.Write(New Byte() {Admin, AdminGetMinorRevision}, 0, 2)
                wk_minorversion = Math.Max(WinKeyRead(), 0)
            End If
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

    Private Sub WinKeyClose()
        Try
            WinKey.Write(New Byte() {Admin, AdminHostClose}, 0, 2)
            WinKey.Close()
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Loads the keyer's fifteen default registers, with the CW speed from the settings.
    ''' </summary>
    Private Sub WinKeyWriteDefaults()
        Dim wpm As Byte = CByte(Math.Max(5, Math.Min(99, ClsGlobal.mySettings.CWSpeed)))
        ' Mode, speed, sidetone, weight, lead-in, tail, min WPM, WPM range, 1st extension,
        ' key compensation, Farnsworth, paddle setpoint, dit/dah ratio, pin configuration, pot range.
        Dim regs() As Byte = {LoadDefaults, &H0, wpm, &H5, 50, 0, 0, 10, 25, 0, 0, 0, 50, 50, &H6, &HFF}
        WinKey.Write(regs, 0, regs.Length)
    End Sub

    Private Sub WinKeySend(ByVal c As Char)
        Dim b As Byte = CByte(AscW(Char.ToUpper(c)) And &H7F)
        ' Control codes other than the space are keyer commands, not text.
        If b >= &H20 Then WinKey.Write(New Byte() {b}, 0, 1)
    End Sub

    ''' <summary>
    ''' The next byte from the keyer that is not a status or speed-pot byte, or -1 after a second.
    ''' </summary>
    Private Function WinKeyRead() As Integer
        WinKey.ReadTimeout = 1000
        Do
            Dim b As Integer
            Try
                b = WinKey.ReadByte()
            Catch ex As TimeoutException
                Return -1
            End Try
            If b < 0 Then Return -1
            If (b And Unsolicited) = 0 Then Return b
        Loop
    End Function
End Class
