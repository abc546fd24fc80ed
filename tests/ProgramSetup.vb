Imports System.IO
Imports PSKExpressSE

' The program's start as My.Application runs it (ClsGlobal.LoadSettings), once per test run, on a
' data folder of its own: HOME points at a fresh folder before ClsGlobal is first touched, so
' UserDataFolder (Documents\PSKExpress where there are common documents) lies inside it.
Friend Module ProgramSetup
    Private started As Boolean

    Public Sub Start()
        If started Then Return
        started = True
        Dim home As String = Path.Combine(Path.GetTempPath(), "pske-tests-" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(home)
        Environment.SetEnvironmentVariable("HOME", home)
        ClsGlobal.LoadSettings()
    End Sub
End Module
