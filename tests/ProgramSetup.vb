Imports System.IO
Imports PSKExpressSE

' The program's start as My.Application runs it (ClsGlobal.LoadSettings), once per test run, on a
' data folder of its own: the user data folder and the files ClsGlobal keeps in it point at a
' fresh folder before the start.
Friend Module ProgramSetup
    Private started As Boolean
    Private ReadOnly startLock As New Object

    Public Sub Start()
        ' Tests outside the WinForms collection run beside it: the first start finishes before any
        ' other goes on.
        SyncLock startLock
            If Not started Then StartOnce()
            started = True
        End SyncLock
    End Sub

    Private Sub StartOnce()
        Dim folder As String = Path.Combine(Path.GetTempPath(), "pske-tests-" & Guid.NewGuid().ToString("N")) & Path.DirectorySeparatorChar
        ClsGlobal.UserDataFolder = folder
        ClsGlobal.ConfigFileName = folder & "pskexpress.json"
        ClsGlobal.MyXMLConfigFileName = folder & "pske.xml"
        ClsGlobal.DataErrorLogFileName = folder & "DataUpdateErrorLog.log"
        ClsGlobal.PKDB = folder & "pskexpress.s3db"
        ClsGlobal.MacroExportFile = folder & "MacroExport.txt"
        ClsGlobal.LoadSettings()
    End Sub
End Module
