' Reads and writes typed values in one INI file through the Windows profile API, with the file
' path fixed at construction and passed on every call. The SaveSettings overloads always write to
' the INI file. The GetSettings overloads read from it only when ClsGlobal.ConfigExists is true,
' and otherwise fall back to the Visual Basic registry store under the given application name.
' Integers and Booleans are stored as decimal text, and each write is followed by a flush of the
' cached file.
Imports System.Runtime.InteropServices
Imports System.Text

Public Class IniFiles
    Implements IDisposable
    Private strFilename As String

    ''' <summary>
    ''' The Ansi declarations bind to the "A" entry points, so strings are marshalled as ANSI text
    ''' and the file is read and written in the system code page.
    ''' </summary>
    Private Declare Ansi Function GetPrivateProfileString Lib "kernel32.dll" Alias "GetPrivateProfileStringA" (ByVal lpApplicationName As String, ByVal lpKeyName As String, ByVal lpDefault As String, ByVal lpReturnedString As StringBuilder, ByVal nSize As Integer, ByVal lpFileName As String) As Integer
    Private Declare Ansi Function WritePrivateProfileString Lib "kernel32.dll" Alias "WritePrivateProfileStringA" (ByVal lpApplicationName As String, ByVal lpKeyName As String, ByVal lpString As String, ByVal lpFileName As String) As Integer
    Private Declare Ansi Function GetPrivateProfileInt Lib "kernel32.dll" Alias "GetPrivateProfileIntA" (ByVal lpApplicationName As String, ByVal lpKeyName As String, ByVal nDefault As Integer, ByVal lpFileName As String) As Integer
    ''' <summary>
    ''' This is the same WritePrivateProfileStringA entry point, declared with Integer parameters so
    ''' zeros can be passed as null pointers; with all three null, Windows flushes its cached copy
    ''' of the file to disk.
    ''' </summary>
    Private Declare Ansi Function FlushPrivateProfileString Lib "kernel32.dll" Alias "WritePrivateProfileStringA" (ByVal lpApplicationName As Integer, ByVal lpKeyName As Integer, ByVal lpString As Integer, ByVal lpFileName As String) As Integer

    Public Sub New(ByVal Filename As String)
        MyBase.New()
        strFilename = Filename
    End Sub

    ReadOnly Property FileName() As String
        Get
            Return strFilename
        End Get
    End Property

    ''' <summary>
    ''' The name argument is not used when writing; it only matters to GetSettings when it falls
    ''' back to the registry.
    ''' </summary>
    Public Sub SaveSettings(name As String, Section As String, key As String, value As String)
        WriteString(Section, key, value)
    End Sub
    Public Sub SaveSettings(name As String, Section As String, key As String, value As Integer)
        WriteInteger(Section, key, value)
    End Sub
    Public Sub SaveSettings(name As String, Section As String, key As String, value As Boolean)
        WriteBoolean(Section, key, value)
    End Sub

    Public Function GetSettings(name As String, Section As String, key As String, value As String) As String
        If ClsGlobal.ConfigExists Then
            Return GetString(Section, key, value)
        Else
            ' The registry GetSetting returns a String, so in the Integer and Boolean overloads
            ' below its result is implicitly converted to the return type.
            Return GetSetting(name, Section, key, value)
        End If
    End Function
    Public Function GetSettings(name As String, Section As String, key As String, value As Integer) As Integer
        If ClsGlobal.ConfigExists Then
            Return GetInteger(Section, key, value)
        Else
            Return GetSetting(name, Section, key, value)
        End If
    End Function
    Public Function GetSettings(name As String, Section As String, key As String, value As Boolean) As Boolean
        If ClsGlobal.ConfigExists Then
            Return GetBoolean(Section, key, value)
        Else
            Return GetSetting(name, Section, key, value)
        End If
    End Function

    Public Function GetString(ByVal Section As String, ByVal Key As String, ByVal [Default] As String) As String
        ' Values longer than 1023 characters are cut off, because the API copies at most Capacity
        ' characters including the terminating null.
        Dim Res As New StringBuilder(1024)
        Dim ResLong As Integer
        GetString = ""
        ResLong = GetPrivateProfileString(Section, Key, [Default], Res, Res.Capacity, strFilename)
        ' The API returns the count of characters copied, excluding the null, so Left trims the
        ' buffer to exactly that length; a count of 0 leaves the result as "".
        If ResLong > 0 Then GetString = Microsoft.VisualBasic.Left(Res.ToString, ResLong)
    End Function

    Public Function GetInteger(ByVal Section As String, ByVal Key As String, ByVal [Default] As Integer) As Integer
        Return GetPrivateProfileInt(Section, Key, [Default], strFilename)
    End Function

    Public Function GetBoolean(ByVal Section As String, ByVal Key As String, ByVal [Default] As Boolean) As Boolean
        ' CInt(True) is -1, so a True default reaches the API as -1 and a missing key comes back
        ' nonzero, giving True.
        Return (GetPrivateProfileInt(Section, Key, CInt([Default]), strFilename) <> 0)
    End Function


    Public Sub WriteString(ByVal Section As String, ByVal Key As String, ByVal Value As String)
        WritePrivateProfileString(Section, Key, Value, strFilename)
        Flush()
    End Sub

    Public Sub WriteInteger(ByVal Section As String, ByVal Key As String, ByVal Value As Integer)
        WriteString(Section, Key, CStr(Value))
        Flush()
    End Sub

    Public Sub WriteBoolean(ByVal Section As String, ByVal Key As String, ByVal Value As Boolean)
        ' True is stored as "-1" and False as "0", following VB's CInt conversion.
        WriteString(Section, Key, CStr(CInt(Value)))
        Flush()
    End Sub

    Private Sub Flush()
        FlushPrivateProfileString(0, 0, 0, strFilename)
    End Sub

    'IDisposable
    Private disposedValue As Boolean = False    ' To detect redundant calls
    ''' <summary>
    ''' No handle or unmanaged resource is held between calls, because each API call opens the file
    ''' by name, so disposing only sets the flag.
    ''' </summary>
    Protected Overridable Sub Dispose(ByVal disposing As Boolean)
        If Not Me.disposedValue Then
            If disposing Then
            End If
        End If
        Me.disposedValue = True
    End Sub

#Region " IDisposable Support "
    ' This code added by Visual Basic to correctly implement the disposable pattern.
    Public Sub Dispose() Implements IDisposable.Dispose
        ' Do not change this code.  Put cleanup code in Dispose(ByVal disposing As Boolean) above.
        Dispose(True)
        GC.SuppressFinalize(Me)
    End Sub
#End Region
End Class
