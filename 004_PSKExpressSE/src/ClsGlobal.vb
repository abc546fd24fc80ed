Option Strict Off

Imports System.Collections.Generic
Imports System.Text
Imports System.IO
Imports System.Text.RegularExpressions
Imports System.Runtime.InteropServices
Imports System.Globalization
Imports Microsoft.Win32
Imports System.Net
Imports System.Drawing.Printing
Imports System.Runtime.Serialization.Formatters.Binary
Imports System.Data.OleDb
Imports PSKReporterNET
Imports RigCat
Imports AxMMVARILib

''' <summary>
''' Holds the program's shared state and helpers: folder and file paths, the settings object, the
''' database gateway, the sound objects, and conversions between frequencies, bands, callsigns,
''' grids, countries and ADIF text. LoadSettings must run first, because mySettings, myData, Sound
''' and LocalReportInfo stay Nothing until it assigns them, and every database routine here passes
''' PKDB to myData. The award loaders (EPC, 070, 30DMG, DMC, ten-ten) each empty their table, read a
''' text file from UserDataFolder and queue one INSERT per accepted line for a single ExecuteBatch
''' call. Each rejected line is appended to DataErrorLogFileName and raises isDataFileError. Grid
''' exports run DataGridView to DataSet to filtered DataRows to one ADIF line per row, and country
''' lookups run GetPrefix into LocateCountry. Many helpers catch their own exceptions, show them in
''' an ExceptionHandler dialog, and return an empty string, False or their input instead of
''' throwing.
''' </summary>
Class ClsGlobal

    ''' <summary>
    ''' Station details for the PSK Reporter client. LoadSettings creates the instance and then
    ''' PopulateReporterLocalInfo copies the Reporter_ settings into it, so it holds nothing useful
    ''' before LoadSettings has run.
    ''' </summary>
    Public Shared LocalReportInfo As LocalInfo

    ''' <summary>
    ''' Windows message number for a typed character. Posting it with PostMessage below queues the
    ''' character to the target window's message loop, and the sender does not wait for it to be
    ''' handled.
    ''' </summary>
    Public Const WM_CHAR As Integer = &H102

    ''' <summary>
    ''' Sound device wrapper created in LoadSettings. MyMixer is then set to this same instance, so
    ''' both names reach one object.
    ''' </summary>
    Public Shared Sound As soundAPI

    ''' <summary>
    ''' Copies size bytes from src to dest through the Windows kernel. Both pointers must address
    ''' unmanaged blocks of at least size bytes, because nothing on this side checks the bounds.
    ''' </summary>
    <DllImport("Kernel32.dll", EntryPoint:="RtlMoveMemory", CharSet:=CharSet.Auto, SetLastError:=True)>
    Public Shared Sub MoveMemory(ByVal dest As IntPtr, ByVal src As IntPtr, ByVal size As Integer)
    End Sub

    ''' <summary>
    ''' Plays a tone at dwFreq hertz for dwDuration milliseconds. The Windows call returns only
    ''' after the tone ends, so calling it on the UI thread holds the window for that long.
    ''' </summary>
    <DllImport("KERNEL32.DLL", EntryPoint:="Beep", ExactSpelling:=True, CharSet:=CharSet.Unicode, SetLastError:=True, CallingConvention:=CallingConvention.StdCall)>
    Public Shared Function ABeep(ByVal dwFreq As Integer, ByVal dwDuration As Integer) As Boolean
    End Function

    ''' <summary>
    ''' Queues msg for the window hWnd and returns at once without waiting for it to be processed.
    ''' With WM_CHAR, wParam carries the character code.
    ''' </summary>
    <DllImport("user32.dll", EntryPoint:="PostMessage", CharSet:=CharSet.Auto)>
    Public Shared Sub PostMessage(ByVal hWnd As Integer, ByVal msg As Integer, ByVal wParam As Integer, ByVal lParam As Integer)
    End Sub

    ''' <summary>
    ''' Text before the first backslash of the executable path, so an executable under C:\Programs
    ''' gives "C:".
    ''' </summary>
    Public Shared DefaultDrive As String = Application.ExecutablePath.Split("\")(0)
    Public Shared ProgramFiles As String = System.Environment.GetFolderPath(Environment.SpecialFolder.ProgramFiles)
    Public Shared MyDocumentsFolder As String = System.Environment.GetFolderPath(Environment.SpecialFolder.Personal)
    Public Shared TempFolder As String = My.Computer.FileSystem.SpecialDirectories.Temp
    ''' <summary>
    ''' The all-users documents folder is used, or the user's own documents folder when the system
    ''' reports none, with PSKExpress and a trailing backslash added. File names below are appended
    ''' straight onto this path, so the trailing separator must stay.
    ''' </summary>
    Public Shared UserDataFolder As String = If(Environment.GetFolderPath(Environment.SpecialFolder.CommonDocuments) = "", MyDocumentsFolder, Environment.GetFolderPath(Environment.SpecialFolder.CommonDocuments)) & "\PSKExpress\"
    Public Shared ConfigFileName As String = UserDataFolder & "pskexpress.json"
    Public Shared MyXMLConfigFileName As String = UserDataFolder & "pske.xml"
    Public Shared DataErrorLogFileName As String = UserDataFolder & "DataUpdateErrorLog.log"
    ''' <summary>
    ''' Checked once when the class first initialises. LoadSettings checks again after creating the
    ''' data folder, and that later value decides whether old XML settings are imported.
    ''' </summary>
    Public Shared ConfigExists As Boolean = File.Exists(ConfigFileName)

    ''' <summary>
    ''' Country names in name order, filled by ReadCountryList. Nothing until ReadData or
    ''' ReadCountryList has run.
    ''' </summary>
    Public Shared CountryList() As String
    ''' <summary>
    ''' Database gateway created by LoadSettings. Every query in this class passes it PKDB as the
    ''' database, so any routine that uses it must run after LoadSettings.
    ''' </summary>
    Public Shared myData As DataAccess
    Public Shared ClusterMacros() As String

    ''' <summary>
    '''   current directory (default)
    ''' </summary>
    Public Shared mydir As String = Directory.GetCurrentDirectory
    ''' <summary>
    ''' Result type of LocateCountry: the country name, coordinates parsed from the country table,
    ''' and the grid locator computed from them. When no row is found, country and grid stay Nothing
    ''' and both coordinates stay 0.
    ''' </summary>
    Public Structure _country
        Dim country As String
        Dim lattitude As Double
        Dim longitude As Double
        Dim grid As String
    End Structure

    ''' <summary>
    ''' Characters that CheckTableName refuses after the first position. Its loop starts at index 1,
    ''' but the space is repeated as the last entry, so spaces are still refused.
    ''' </summary>
    Public Shared InvaldiCharacters() As String = {" ", "!", "%", "^", "&", "*", "(", ")", "-", "+", "=", "`", "~", "{", "}", "[", "]", "\", "|", ":", ";", "'", "<", ">", ",", ".", "?", "/", " "}
    ''' <summary>
    ''' ADIF field openers, each ending at the colon that comes before a field length, as in
    ''' &lt;CALL:5&gt;Q1ABC.
    ''' </summary>
    Public Shared ADIFTags() As String = {"<QSO_DATE:", "<TIME_ON:", "<CALL:", "<NAME:", "<NOTES:", "<RST_SENT:", "<RST_RCVD:", "<BAND:", "<MODE:", "<STATE:", "<CNTY:", "<GRIDSQUARE:", "<TEN_TEN:", _
                                          "<QSL_SENT:", "<QSLSDATE:", "<QSL_RCVD:", "<QSLRDATE:", "<EQSL_QSL_SENT:", "<EQSL_QSLSDATE:", "<EQSL_QSL_RCVD:", "<EQSL_QSLRDATE:", "<LOTW_QSL_SENT:", _
                                          "<LOTW_QSLSDATE:", "<LOTW_QSL_RCVD:", "<LOTW_QSLRDATE:", "<DXCC:", "<COUNTRY:", "<VP:", "<EPC:", "<070:"}

    ''' <summary>
    '''   list of contest items
    ''' </summary>
    Public Shared ContestItems As New List(Of _ContestConfig)

    ''' <summary>
    '''   structure to hold contest details
    ''' </summary>
    Public Structure _ContestConfig
        ''' <summary>
        ''' A contest is stored as one pipe-separated line with these seven fields in this order.
        ''' WriteContestItems writes them and ReadContestItems reads them back by position, so
        ''' adding or moving a field means changing both.
        ''' </summary>
        Dim ContestName As String
        Dim DupeFileName As String
        Dim StartDateTime As Date
        Dim StopDateTime As Date
        Dim SerialNumber As Boolean
        Dim CurrentSerialNumber As Integer
        Dim DupeCallBand As Boolean
    End Structure

    ''' <summary>
    ''' Band-change frequencies in MHz, from 160 m upward. There are 12 entries, with no 60 m or
    ''' 1.25 m entry, unlike the 14-entry ganchorfreq tables further down.
    ''' </summary>
    Public Shared fanchor() As Double = {1.835, 3.58, 7.07, 10.142, 14.07, 18.1, 21.07, 24.92, 28.12, 50.29, 144.144, 432.2} 'rig freqs for band change
    ''' <summary>
    ''' Parallel to tband1: the code at an index translates to the label at the same index, so HO at
    ''' index 14 maps to 17M. Both arrays hold 25 entries and must be edited together to keep them
    ''' aligned.
    ''' </summary>
    Public Shared ReadOnly tband() As String = {"LJ", "LM", "LN", "LO", "MA", "MB", "MN", "MO", "H0", "HB", "HD", "HG", "HJ", "HK", "HO", "HR", "HU", _
                                       "HY", "VB", "VD", "VK", "VS", "UA", "UI", "ZZ"} 'This is the band name that fts1000 gives to the log
    Public Shared ReadOnly tband1() As String = {"136kHz", "160kHz", "170kHz", "180kHz", "400kHz", "500kHz", "1.7MHz", "160M", "80M", "60M", "40M", "30M", _
                                         "13Mhz", "20M", "17M", "15M", "12M", "10M", "6M", "4M", "2M", "1.25M", "70CM", "23CM", "TEST"} 'Translate fts1000 band to Commonly used label
    Public Shared osPlatform As String = My.Computer.Info.OSPlatform 'various OS info
    Public Shared osVersion As String = My.Computer.Info.OSVersion
    Public Shared os As System.OperatingSystem = System.Environment.OSVersion
    Public Shared guestOp As GuestOperator = New GuestOperator
    ''' <summary>
    ''' True when the major part of the version text is 6. So "6.1.7601" gives True, and a version
    ''' starting "10." gives False.
    ''' </summary>
    Public Shared isVista As Boolean = (osVersion.Split(".")(0) = "6")
    ''' <summary>
    ''' Reads one value under HKEY_LOCAL_MACHINE and returns it as text. A missing key returns ""
    ''' before any value is read.
    ''' </summary>
    Public Shared Function HKLM_GetString(ByVal path As String, ByVal key As String) As String
        Try
            Dim rk As RegistryKey = Registry.LocalMachine.OpenSubKey(path)
            If rk Is Nothing Then Return "" 'not found
            Return CStr(rk.GetValue(key))
        Catch
            ' Any failure, such as a denied registry read, becomes an empty string instead of an
            ' exception. This matters because osVer calls this during class initialisation, where
            ' an exception would make the whole class unusable.
            Return ""
        End Try
    End Function 'HKLM_GetString
    ''' <summary>
    ''' Must stay above osName. Shared fields initialise in source order, and GetPlatformString
    ''' reads osVer, which would still be Nothing if osName came first; Val would then read 0 and
    ''' the result would be " - Build 0".
    ''' </summary>
    Public Shared ReadOnly osVer As String = ClsGlobal.HKLM_GetString("SOFTWARE\Microsoft\Windows NT\CurrentVersion", _
                                                               "CurrentBuild")

    Public Shared ReadOnly osName As String = GetPlatformString()

    Public Shared isDataFileError As Boolean = False ' used to determine if errors are found when reloading thedata files
    ''' <summary>
    ''' Separate folder for the licence lookup databases, built the same way as UserDataFolder but
    ''' with no trailing backslash, so the two file names below add their own.
    ''' </summary>
    Public Shared fccDataFolder As String = If(Environment.GetFolderPath(Environment.SpecialFolder.CommonDocuments) = "", MyDocumentsFolder, Environment.GetFolderPath(Environment.SpecialFolder.CommonDocuments)) & "\FCCLookup"
    Public Shared fccDatabaseName As String = fccDataFolder & "\FCCdata.db"
    Public Shared fccPostalName As String = fccDataFolder & "\postal.db"
    ''' <summary>
    '''   Details for operator
    ''' </summary>
    Public Class GuestOperator
        ''' <summary>
        ''' Plain holder for a guest operator's details. A single shared instance, guestOp, is
        ''' created at class initialisation with every property Nothing.
        ''' </summary>
        Public Property Callsign As String
        Public Property Name As String
        Public Property QTH As String
        Public Property TenTen As String
        Public Property VP As String
        Public Property P070 As String
        Public Property EPC As String
    End Class

    ''' <summary>
    ''' Turns the registry build number in osVer into a readable name followed by " - Build n".
    ''' </summary>
    Public Shared Function GetPlatformString() As String
        Dim ret As String = ""
        ' Val reads the leading digits of the registry text, so "19045" gives 19045, and a missing
        ' or empty value gives 0, which no case matches.
        Select Case Val(osVer)
            Case 511 : ret = "Windows NT 3.1"
            Case 528 : ret = "Windows NT 3.1, Service Pack 3"
            Case 807 : ret = "Windows NT 3.5"
            Case 950 : ret = "Windows 95"
            Case 1057 : ret = "Windows NT 3.51"
            Case 1381 : ret = "Windows NT 4.0"
            Case 1998 : ret = "Windows 98"
            Case 2195 : ret = "Windows 2000"
            Case 2222 : ret = "Windows 98 Second Edition (SE)"
            Case 2600 : ret = "Windows XP, Service Pack 3"
            Case 3000 : ret = "Windows Me"
            Case 3790 : ret = "Windows Server 2003, Service Pack 2"
            Case 4500 : ret = "Windows Home Server"
            Case 6000 : ret = "Windows Vista"
            Case 6001 : ret = "Windows Vista, Service Pack 1"
            Case 6002 : ret = "Windows Vista, Service Pack 2"
            Case 6003 : ret = "Windows Server 2008, Service Pack 2"
            Case 7600 : ret = "Windows 7"
            Case 7601 : ret = "Windows 7, Service Pack 1"
            Case 8400 : ret = "Windows Home Server 2011"
            Case 9200 : ret = "Windows 8"
            Case 9600 : ret = "Windows 8.1"
            Case 10240 : ret = "Windows 10, Version 1507"
            Case 10586 : ret = "Windows 10, Version 1511"
            Case 14393 : ret = "Windows 10, Version 1607"
            Case 15063 : ret = "Windows 10, Version 1703"
            Case 16299 : ret = "Windows 10, Version 1709"
            Case 17134 : ret = "Windows 10, Version 1803"
            Case 17763 : ret = "Windows 10, Version 1809"
            Case 18362 : ret = "Windows 10, Version 1903"
            Case 18363 : ret = "Windows 10, Version 1909"
            Case 19041 : ret = "Windows 10, Version 2004"
            Case 19042 : ret = "Windows 10, Version 20H2"
            Case 19043 : ret = "Windows 10, Version 21H1"
            Case 19044 : ret = "Windows 10, Version 21H2"
            Case 19045 : ret = "Windows 10, Version 22H1"
            Case 20348 : ret = "Windows Server 2022"
            Case 22000 : ret = "Windows 11, Version 21H2"
            Case 22621 : ret = "Windows 11, Version 22H2"
            Case 22631 : ret = "Windows 11, Version 23H2"
        End Select

        ' A build missing from the table still returns text, only without a name: 99999 gives " -
        ' Build 99999".
        Return ret & " - Build " & Val(osVer).ToString

    End Function 'GetPlatformString
    Structure MyPlatColor
        Public red As Int32
        Public blue As Int32
        Public green As Int32
    End Structure

    ' Where the runtime lists no COM names (Mono), a serial device is a link named like COM7 in the
    ' working folder.
    Public Shared ReadOnly Comports() As String = IO.Ports.SerialPort.GetPortNames().Union(Directory.GetFiles(mydir, "COM*").Select(AddressOf Path.GetFileName)).ToArray

    ''' <summary>
    ''' Offers the user a newer country table when the number published at CountryUpdateVersionURL
    ''' is higher than the one stored in the pske_country_update marker file. If the user accepts,
    ''' it downloads an SQL script, runs it against the log database and stores the script's own
    ''' number as the new marker.
    ''' </summary>
    Public Shared Sub CheckCountryUpdate()
        Dim lastcountryupdate As Integer = 0
        Dim dbupdate As Boolean = False
        Dim currupdate As String = "19000101"
        Dim avialableupdate As String
        Dim updatesql As String = ""

        ' The marker file holds the installed update number as plain text. Without the file, an
        ' update is always offered and no numbers are compared.
        If IO.File.Exists(UserDataFolder & "pske_country_update") Then
            currupdate = IO.File.ReadAllText(UserDataFolder & "pske_country_update") 'convert to integer for compare
            avialableupdate = GetWebFile(mySettings.CountryUpdateVersionURL)
            lastcountryupdate = Convert.ToInt32(currupdate)

            ' Both texts must be whole numbers, or Convert.ToInt32 throws and the exception leaves
            ' this sub. This includes the empty text that GetWebFile returns after a failed
            ' download.
            If Convert.ToInt32(avialableupdate) > lastcountryupdate Then dbupdate = True
        Else
            dbupdate = True
        End If
        If dbupdate Then
            ' The question is asked each time a higher number is found. Answering No leaves the
            ' marker unchanged, so the same offer comes back on the next check.
            Dim qres = MessageBox.Show("An updated country file is available.  Would you like to update it?", "Country Table Update", MessageBoxButtons.YesNo)
            If qres = DialogResult.Yes Then
                ' The script is saved in the data folder and run as one non-query against PKDB.
                ' The marker is written only after that call returns, so a run that throws keeps
                ' the old number.
                GetWebFile(mySettings.CountryUpdateURL, UserDataFolder & "pske_country_update.sql")
                updatesql = IO.File.ReadAllText(UserDataFolder & "pske_country_update.sql")
                ClsGlobal.myData.ExecuteNonQuery(updatesql, ClsGlobal.PKDB)
                ' The new number is the text after the first colon on the script's first line: a
                ' first line of --version:42 stores 42.
                currupdate = updatesql.Split(ControlChars.CrLf)(0).Split(":")(1)
                IO.File.WriteAllText(UserDataFolder & "pske_country_update", currupdate)
                MessageBox.Show("Update is complete")
            End If
        End If
    End Sub
    Structure StruVersionInfo
        Public MajorVersion As Integer
        Public MinorVersion As Integer
        Public Revision As Integer
        Public Build As Integer
        Public PlatformID As Integer
        Public PlatformString As String
        Public isNotUpdateable As Boolean
    End Structure

    Public Shared MyVersionInfo As New StruVersionInfo
    Public Shared P070_MemberList As String = "https://docs.google.com/spreadsheets/d/1s7RS8T4twf4-hNsI5uiGEsTiUnqQ51xU1Lne5B5GIUI/gviz/tq?tqx=out:csv&sheet=Members_List"

    ''' <summary>
    ''' Makes culture the process-wide default culture and default UI culture, but only when the
    ''' SetCulture user setting is on; otherwise nothing changes.
    ''' </summary>
    Public Shared Sub SetDefaultCulture(ByVal culture As CultureInfo)
        If My.Settings.SetCulture = True Then
            Dim myCultureType As Type = GetType(CultureInfo)
            Try
                ' Writes the runtime's private static default-culture fields through reflection.
                ' The two pairs of field names are tried in separate Try blocks, so the pair a
                ' runtime lacks just raises an exception that is ignored, and the other pair can
                ' still succeed.
                myCultureType.InvokeMember("s_userDefaultCulture", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Static Or Reflection.BindingFlags.SetField, Nothing, culture, New Object() {culture})
                myCultureType.InvokeMember("s_userDefaultUICulture", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Static Or Reflection.BindingFlags.SetField, Nothing, culture, New Object() {culture})
            Catch ex As Exception
            End Try
            Try
                myCultureType.InvokeMember("m_userDefaultCulture", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Static Or Reflection.BindingFlags.SetField, Nothing, culture, New Object() {culture})
                myCultureType.InvokeMember("m_userDefaultUICulture", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Static Or Reflection.BindingFlags.SetField, Nothing, culture, New Object() {culture})
            Catch ex As Exception
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Maps a frequency in MHz to a band index from 0 to 15. Range ends are inclusive: 14.074 gives
    ''' 5, 7.4 gives 3 and 7.41 gives 15. The negative keypad codes -4 and -5 select 11 and 12.
    ''' </summary>
    Public Shared Function FreqToBand(ByVal freq As Double) As Integer
        'April 13, 2016 for nextgen, changed the return values for the band selector to reflect the new user setup and the charting
        'returns 0 - 15 which reflect the index of the bands in the frmmain.cobxband combo box
        Select Case (freq)
            Case 1.8 To 2
                Return 0
            Case 3.5 To 4.0 '"80"
                Return 1
            Case 5.0 To 6.0 '"60"
                Return 2
            Case 7.0 To 7.4 '"40"
                Return 3
            Case 10.0 To 10.5 '"30"
                Return 4
            Case 14.0 To 14.5 '"20"
                Return 5
            Case 18.0 To 18.5 '"17"
                Return 6
            Case 21.0 To 21.5 '"15"
                Return 7
            Case 24.5 To 25.0 '"12"
                Return 8
            Case 28.0 To 30.0 '"10"
                Return 9
            Case 50.0 To 54.0 '"6"
                Return 10
            Case -4 '"4" 4M is entered when 4 is entered in the numeric keypad as a frequency
                Return 11
            Case -5 '"2"  2M is entered when 0 is entered in the numeric keypad as a frequency
                Return 12
            Case 430 To 450 '"70"
                Return 13
            Case 1200 To 1300 '"23"
                Return 14
            ' Every value in a gap between ranges lands here. For example, 144.2 MHz returns 15,
            ' because the index 12 case is reached only through the -5 keypad code.
            Case Else 'other is default
                Return 15
        End Select
    End Function

    ''' <summary>
    ''' Maps a frequency in MHz to a band label without the metre unit, such as "20". Several ranges
    ''' are narrower than in FreqToBand: 14.45 MHz gives index 5 there but falls to the default case
    ''' here.
    ''' </summary>
    Public Shared Function Freq2Band(ByVal freq As Double) As String

        Select Case (freq)
            Case 1.8 To 2
                Return "160"
            Case 3.5 To 4.0
                Return "80"
            Case 5.0 To 6.0
                Return "60"
            Case 7.0 To 7.4
                Return "40"
            Case 10.0 To 10.3
                Return "30"
            Case 14.0 To 14.4
                Return "20"
            Case 18.0 To 18.3
                Return "17"
            Case 21.0 To 21.5
                Return "15"
            Case 24.5 To 25.0
                Return "12"
            Case 28.0 To 30.0
                Return "10"
            Case 50.0 To 54.0
                Return "6"
            Case 144.0 To 148.0
                Return "2"
            Case 220.0 To 225.0
                Return "1.25"
            Case 430.0 To 450.0
                Return "70"
            ' Every frequency outside the listed ranges, including 0 and the negative keypad
            ' codes, is labelled "23".
            Case Else
                Return "23"

        End Select
    End Function

    ''' <summary>
    ''' Lower-cases the locator and then upper-cases only its first four characters, so "fn31PR" and
    ''' "FN31pr" both become "FN31pr". Nothing gives an empty string.
    ''' </summary>
    Public Shared Function FormatGrid(ByVal _grid As String) As String
        Dim i As Integer
        Dim result As String = ""

        If Not (_grid Is Nothing) Then
            Dim ctr As String = _grid.ToLower
            For i = 0 To ctr.Length - 1
                Dim c As String = ctr(i)
                If i < 4 Then
                    result += c.ToUpper
                Else
                    result += c
                End If
            Next
        End If

        Return result

    End Function
    ''' <summary>
    ''' Judges whether text looks like a callsign, using only the part before the first slash. A
    ''' Nothing argument throws, because Contains is called on it directly.
    ''' </summary>
    Public Shared Function SaneCall(ByVal cl As String) As Boolean
        Dim c As String

        If cl.Contains("/") And cl.Length > 10 Then Return False
        ' Any input longer than six characters is refused here, slash included. So the split below
        ' only ever sees inputs of at most six characters.
        If cl.Length > 6 Then Return False


        ' The patterns are anchored only at the start, so trailing characters never matter. Each
        ' test asks whether the call begins with one layout of letters and digits, longest layouts
        ' first: 2E0ABC matches the second pattern, Q1ABC the seventh, and 123456 none.
        Dim re As New Regex("^[a-zA-Z][0-9]{2}[a-zA-Z]{3}")
        If cl.Contains("/") Then c = cl.Split("/")(0) Else c = cl
        If re.IsMatch(c) Then Return True
        re = New Regex("^[0-9][a-zA-Z][0-9][a-zA-Z]{3}")
        If re.IsMatch(c) Then Return True
        re = New Regex("^[a-zA-Z]{2}[0-9][a-zA-Z]{3}")
        If re.IsMatch(c) Then Return True
        re = New Regex("^[a-zA-Z][0-9]{2}[a-zA-Z]{2}")
        If re.IsMatch(c) Then Return True
        re = New Regex("^[0-9][a-zA-Z][0-9][a-zA-Z]{2}")
        If re.IsMatch(c) Then Return True
        re = New Regex("^[a-zA-Z]{2}[0-9][a-zA-Z]{2}")
        If re.IsMatch(c) Then Return True
        re = New Regex("^[a-zA-Z][0-9][a-zA-Z]{3}")
        If re.IsMatch(c) Then Return True
        re = New Regex("^[a-zA-Z]{2}[0-9][a-zA-Z]")
        If re.IsMatch(c) Then Return True
        re = New Regex("^[0-9][a-zA-Z][0-9][a-zA-Z]")
        If re.IsMatch(c) Then Return True
        re = New Regex("^[a-zA-Z]{2}[0-9][a-zA-Z]")
        If re.IsMatch(c) Then Return True
        re = New Regex("^[a-zA-Z][0-9][a-zA-Z]{2}")
        If re.IsMatch(c) Then Return True
        re = New Regex("^[a-zA-Z][0-9]{2}[a-zA-Z]")
        If re.IsMatch(c) Then Return True
        re = New Regex("^[a-zA-Z][0-9][a-zA-Z]")
        If re.IsMatch(c) Then Return True
        Return False
    End Function
    ''' <summary>
    ''' Opens the system mail composer with a mailto URI built from the address and the optional
    ''' subject and body. Returns False only when starting the URI throws.
    ''' </summary>
    Public Shared Function OpenEmail(ByVal EmailAddress As String, Optional ByVal Subject As String = "", Optional ByVal Body As String = "") As Boolean
        Dim retval As Boolean = True

        Dim MyAddress As String = EmailAddress

        ' The check ignores case, so an address that already begins with MAILTO: is not prefixed a
        ' second time.
        If LCase(Left(MyAddress, 7)) <> "mailto:" Then
            MyAddress = "mailto:" & MyAddress
        End If

        If Subject <> "" Then
            MyAddress = MyAddress & "?subject=" & Subject
        End If

        If Body <> "" Then
            ' A body is joined with ? when there is no subject and with & after one. Subject Hi
            ' and body Log give mailto:X?subject=Hi&body=Log, and neither part is percent-encoded.
            MyAddress = MyAddress & IIf(Subject = "", "?", "&")
            MyAddress = MyAddress & "body=" & Body
        End If

        Try
            ' Starting a mailto URI hands it to the shell's registered mail handler. Any exception
            ' here, including one for a missing handler, becomes the False result.
            Diagnostics.Process.Start(MyAddress)
        Catch
            retval = False
        End Try

        Return (retval)
    End Function

    ''' <summary>
    ''' Loads both lookup lists from the log database, states first, so myData and PKDB must already
    ''' be set by LoadSettings.
    ''' </summary>
    Public Shared Sub ReadData()
        ReadStateList()
        ReadCountryList()
    End Sub
    ''' <summary>
    ''' Starts as 50 empty entries. ReadStateList replaces it with a new array sized to the state
    ''' table's row count.
    ''' </summary>
    Public Shared USStateList() As String = New String(49) {}
    Public Shared frmlookIsHandleCreated As Boolean = False
    Public Shared pworkIsHandleCreated As Boolean = False
    Public Shared MyRegistration As New clsRegistration
    Public Shared pfx As New Hashtable
    ''' <summary>
    ''' Rebuilds USStateList from the state ids in id order. ReDim makes a new array, so code that
    ''' kept a reference to the old array still sees the old contents.
    ''' </summary>
    Public Shared Sub ReadStateList()
        Dim sqlString As String = "select id from state order by id"
        Dim dt As DataTable = myData.GetDataTable(sqlString, PKDB, "state")
        ReDim USStateList(0 To dt.Rows.Count - 1)
        For i As Integer = 0 To USStateList.Length - 1
            USStateList(i) = dt.Rows(i).Item("id").ToString
        Next
    End Sub

    ''' <summary>
    ''' Rebuilds CountryList from the country names in name order, the same way ReadStateList builds
    ''' the state list.
    ''' </summary>
    Public Shared Sub ReadCountryList()
        Dim sqlString As String = "select name from country order by name"
        Dim dt As DataTable = myData.GetDataTable(sqlString, PKDB, "country")
        ReDim CountryList(0 To dt.Rows.Count - 1)
        For i As Integer = 0 To CountryList.Length - 1
            CountryList(i) = dt.Rows(i).Item("name").ToString
        Next
    End Sub
    ''' <summary>
    ''' Returns the county names for one state as an array. An unknown state gives an empty array,
    ''' not Nothing.
    ''' </summary>
    Public Shared Function ReadCounty(ByVal state As String) As String()
        Dim Counties As New List(Of String)
        ' The state is lower-cased before matching, so the county table's state column must hold
        ' lower-case codes. Single quotes are doubled to keep the SQL literal intact. No ORDER BY
        ' is given, so the names come back in whatever order the database returns them.
        Dim sqlString As String = "select name from county where state='" & state.ToLower.Replace("'", "''") & "'"
        Dim dt As DataTable = ClsGlobal.myData.GetDataTable(sqlString, ClsGlobal.PKDB, "county")
        For Each drow As DataRow In dt.Rows
            Counties.Add(drow.Item("name"))
        Next
        Return Counties.ToArray
    End Function

    ''' <summary>
    ''' Looks for a running process by exact, case-sensitive name.
    ''' </summary>
    Public Shared Function IsProcessRunning(ByVal name As String) As Boolean

        'check if any processes by the provided name are currently running
        For Each clsProcess As Process In Process.GetProcesses()
            ' ProcessName has no .exe extension, so "notepad" can match but "notepad.exe" never
            ' does.
            If clsProcess.ProcessName = name Then
                Return True
            End If
        Next

        'if process is not running then return false
        Return False
    End Function

    ''' <summary>
    ''' The log database that every query in this class targets, kept in the shared data folder.
    ''' </summary>
    Public Shared PKDB As String = ClsGlobal.UserDataFolder & "pskexpress.s3db"
    ''' <summary>
    ''' An SQL script shipped in the Data folder beside the executable. LoadSettings copies the
    ''' other files from that folder into UserDataFolder but never this one.
    ''' </summary>
    Public Shared PKDBTMP As String = IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Data", "pskexpress.sql")
    Public Shared MacroExportFile As String = ClsGlobal.UserDataFolder & "MacroExport.txt"

    ''' <summary>
    ''' Turns the free-form EPC member list in infile into one "CALL,number" line per member in
    ''' outfile.
    ''' </summary>
    Public Shared Sub FormatEPCFile(ByVal infile As String, ByVal outfile As String)

        ' Deleting first and then appending amounts to a fresh write. The lines are joined with CR
        ' LF, and the last line has no line ending.
        If IO.File.Exists(outfile) Then IO.File.Delete(outfile)
        Dim text() As String = IO.File.ReadAllLines(infile)
        Dim eps As New List(Of String)
        For Each line As String In text

            ' Stars and daggers become spaces, and "EPC # " becomes "#", so each member starts
            ' after a #. The line "EPC # 0042 Q1ABC" becomes "#0042 Q1ABC", which splits into an
            ' empty piece and "0042 Q1ABC".
            Dim data As String = (line.Replace("*", " ").Replace("†", " ").Replace("EPC # ", "#"))
            If data.Length > 2 Then


                For Each z As String In data.Split("#")
                    ' Within a piece, the first space-separated token must be numeric and the
                    ' second is taken as the callsign. A callsign starting with "-" is skipped.
                    If z.Length > 3 Then
                        Dim numb As String = z.Split(" ")(0)
                        If IsNumeric(numb) Then
                            Dim call1 As String = z.Split(" ")(1).Trim
                            If Not call1.StartsWith("-") Then
                                ' Integer.Parse drops leading zeros, so the piece "0042 Q1ABC" is
                                ' written as "Q1ABC,42".
                                Dim dstring As String = call1 & "," & Integer.Parse(numb).ToString
                                eps.Add(dstring)
                            End If
                        End If
                    End If
                Next
            End If
        Next
        IO.File.AppendAllText(outfile, String.Join(ControlChars.CrLf, eps))

    End Sub

    ''' <summary>
    ''' Rebuilds the EPC table from epc.txt via the intermediate file epc.txt1.
    ''' </summary>
    Public Shared Sub ReadEPCData()
        ' The file is converted before the table is emptied, so a missing epc.txt throws before
        ' any existing rows are deleted.
        FormatEPCFile(UserDataFolder & "epc.txt", UserDataFolder & "epc.txt1")
        Dim sqlstring As String = "Delete from EPC"
        myData.ExecuteNonQuery(sqlstring, PKDB)
        Dim epc() As String = IO.File.ReadAllLines(UserDataFolder & "epc.txt1")

        Dim sqlBatch As New List(Of String)
        For Each line As String In epc
            ' Quotes are removed before the line is split on commas. Each line must contain a
            ' comma, or reading lin(1) throws.
            Dim lin() As String = line.Replace("""", "").Split(",")
            Dim call1 As String = lin(0)
            Dim epcnum As String = lin(1)
            ' A row is kept only when the callsign is non-numeric and longer than two characters
            ' and the number is numeric. Q1ABC,42 is inserted, while 12,42 and AB,42 go to the
            ' error log.
            If (Not IsNumeric(call1)) And call1.Length > 2 And IsNumeric(epcnum) Then
                epcnum = Integer.Parse(epcnum).ToString
                sqlstring = "insert into EPC (callsign,number) VALUES('" & call1.Replace("'", "''") & "'," & epcnum & ")"
                sqlBatch.Add(sqlstring)
            Else
                Dim msg = "EPC - " & line & ControlChars.CrLf
                System.IO.File.AppendAllText(DataErrorLogFileName, msg)
                isDataFileError = True
            End If
        Next line
        ' All inserts go to the database in one batch after the loop. A file with no accepted
        ' lines therefore leaves EPC empty.
        myData.ExecuteBatch(sqlBatch, PKDB)

    End Sub

    ''' <summary>
    ''' Rebuilds the P070 table from p070.txt, and then rewrites that file in a normalised "nr,call"
    ''' form.
    ''' </summary>
    Public Shared Sub Read070Data()
        Dim newList As New Text.StringBuilder
        Dim sqlstring As String = "Delete from P070"
        ' Unlike ReadEPCData, this empties the table before opening the file, so a missing
        ' p070.txt leaves P070 empty when the exception leaves this sub.
        myData.ExecuteNonQuery(sqlstring, PKDB)
        Dim p070() As String = IO.File.ReadAllLines(UserDataFolder & "p070.txt")

        Dim sqlBatch As New List(Of String)
        For Each line As String In p070
            ' SplitCsv keeps commas that sit inside quoted fields and drops the quote marks. The
            ' first field is the member number and the second is the callsign.
            Dim x() As String = SplitCsv(line)
            ' Any row whose first field contains "nr" is treated as a header and skipped. SplitCsv
            ' always returns at least one field, so reading x(0) cannot fail.
            If Not x(0).Contains("nr") And x.Length >= 2 Then
                Dim call1 As String = x(1).Replace("""", "")
                Dim nr As String = x(0).Replace("""", "")
                ' Every row with two or more fields is kept for the rewritten file, including rows
                ' rejected just below.
                newList.AppendLine(nr & "," & call1)
                If (Not IsNumeric(call1)) And call1.Length > 2 And IsNumeric(nr) Then
                    nr = Integer.Parse(nr).ToString
                    sqlstring = "insert into P070 (callsign,number) VALUES('" & call1.Replace("'", "''") & "'," & nr & ")"
                    sqlBatch.Add(sqlstring)
                Else
                    Dim msg = "070 - " & line & ControlChars.CrLf
                    System.IO.File.AppendAllText(DataErrorLogFileName, msg)
                    isDataFileError = True
                End If
            End If
        Next
        myData.ExecuteBatch(sqlBatch, PKDB)
        IO.File.Delete(UserDataFolder & "p070.txt")
        ' The rewrite drops the header and leaves the number as the first field, so loading the
        ' rewritten file again yields the same rows.
        IO.File.WriteAllText(UserDataFolder & "p070.txt", newList.ToString)


    End Sub


    ''' <summary>
    ''' Rebuilds the DMG30 table from 30DMG.txt, which holds one "callsign,number" pair per line.
    ''' </summary>
    Public Shared Sub Read30DMGData()
        Dim sqlstring As String = "Delete from DMG30"
        myData.ExecuteNonQuery(sqlstring, PKDB)
        Dim p30dmf() As String = IO.File.ReadAllLines(UserDataFolder & "30DMG.txt")

        Dim sqlBatch As New List(Of String)
        For Each line As String In p30dmf
            Dim c() As String = line.Split(",")
            Dim call1 As String = c(0)
            Dim number As String = c(1)

            ' Each line needs at least one comma. The callsign must be non-numeric and longer than
            ' two characters, while the number is not checked.
            If (Not IsNumeric(call1)) And call1.Length > 2 Then
                ' A numeric number loses its leading zeros ("007" becomes "7"). Other text is
                ' stored unchanged, because this column is written as a quoted string.
                If IsNumeric(number) Then
                    number = Integer.Parse(number).ToString
                End If


                sqlstring = "insert into DMG30 (callsign,number) VALUES('" & call1.Replace("'", "''") & "','" & number.Replace("'", "''") & "')"
                sqlBatch.Add(sqlstring)
            Else
                Dim msg = "30MDG - " & line & ControlChars.CrLf
                System.IO.File.AppendAllText(DataErrorLogFileName, msg)
                isDataFileError = True
            End If
        Next
        myData.ExecuteBatch(sqlBatch, PKDB)

    End Sub


    ''' <summary>
    ''' Rebuilds the DMC table from DMC.txt, one "callsign,number" pair per line.
    ''' </summary>
    Public Shared Sub ReadDMCData()
        Dim sqlstring As String = "Delete from DMC"
        myData.ExecuteNonQuery(sqlstring, PKDB)
        Dim dmc() As String = IO.File.ReadAllLines(UserDataFolder & "DMC.txt")

        Dim sqlBatch As New List(Of String)
        For Each line As String In dmc
            Dim c() As String = line.Split(",")
            ' A row is kept when its number is numeric and the callsign contains neither "-" nor
            ' "+". The callsign length is not checked here, unlike in the EPC and 070 loaders.
            If IsNumeric(c(1)) And Not c(0).Contains("-") And Not c(0).Contains("+") Then

                Dim call1 As String = c(0)
                Dim number As String = Integer.Parse(c(1)).ToString
                sqlstring = "insert into DMC (callsign,number) VALUES('" & call1.Replace("'", "''") & "'," & number & ")"
                sqlBatch.Add(sqlstring)
            Else
                Dim msg = "DMC - " & line & ControlChars.CrLf
                System.IO.File.AppendAllText(DataErrorLogFileName, msg)
                isDataFileError = True
            End If
        Next
        myData.ExecuteBatch(sqlBatch, PKDB)

    End Sub

    ''' <summary>
    ''' Working record for ReadTenTenData. Only callsign and tenten are ever filled, and vp stays
    ''' Nothing.
    ''' </summary>
    Structure _tenten
        Dim callsign As String
        Dim tenten As String
        Dim vp As String
    End Structure
    ''' <summary>
    ''' Rebuilds the tenten table in two passes: one insert per line of 1010.txt, then updates from
    ''' vp.dat that fill the vp column of rows already inserted.
    ''' </summary>
    Public Shared Sub ReadTenTenData()
        Dim q As New _tenten
        Dim sqlstring As String = "Delete from tenten"
        myData.ExecuteNonQuery(sqlstring, PKDB)
        Dim tentendata() As String = IO.File.ReadAllLines(UserDataFolder & "1010.txt")
        Dim vpdata() As String = IO.File.ReadAllLines(UserDataFolder & "vp.dat")
        Dim sqlBatch As New List(Of String)
        Dim vp As String
        Dim call1 As String
        For i As Integer = 0 To tentendata.Length - 1
            ' Lines of 1010.txt have the form number,callsign,flag and need all three fields.
            Dim a() As String = tentendata(i).Split(",")
            q.callsign = a(1)
            q.tenten = a(0)
            ' A flag of "2" stores the callsign in lower case. Any other flag keeps it as written.
            If a(2) = "2" Then q.callsign = a(1).ToLower
            sqlstring = "insert into tenten (callsign,ten,vp) values('" & q.callsign.Replace("'", "''") & "','" & q.tenten.Replace("'", "''") & "','')"
            sqlBatch.Add(sqlstring)

        Next
        ' Lines of vp.dat need at least three fields. The third field (held in vp) is matched
        ' against the ten column, and the first field (held in call1) is written into the vp
        ' column.
        For i As Integer = 0 To vpdata.Length - 1
            Dim a() As String = vpdata(i).Split(",")
            vp = a(2)
            call1 = a(0)
            ' These updates follow every insert in the same list, so each one comes after the rows
            ' it is meant to change. A number with no matching row updates nothing.
            sqlstring = "update tenten set vp='" & call1.Replace("'", "''") & "' where ten='" & vp.Replace("'", "''") & "'"
            sqlBatch.Add(sqlstring)
        Next
        myData.ExecuteBatch(sqlBatch, PKDB)

    End Sub
    ''' <summary>
    ''' Opens the data update form and blocks until the user closes it.
    ''' </summary>
    Public Shared Sub UpdateData()
        Dim f As New FrmDataUpdate
        f.ShowDialog()
    End Sub

    ''' <summary>
    ''' Converts each character to its Asc code. VB array bounds are inclusive, so the array is one
    ''' byte longer than the string and its last byte stays 0: "AB" gives {65, 66, 0}.
    ''' </summary>
    Public Shared Function StrToByteArray(ByVal str As String) As Byte()
        Dim byteArray(str.Length) As Byte
        For i As Integer = 0 To str.Length - 1
            byteArray(i) = Asc(str.Chars(i))
        Next
        Return byteArray
    End Function
    ''' <summary>
    ''' Finds the callsign's prefix and then that prefix's country. If no prefix is found,
    ''' LocateCountry receives Nothing, catches the exception this raises, and returns an empty
    ''' _country.
    ''' </summary>
    Public Shared Function Callsign2Country(ByVal callsign As String) As _country
        Return LocateCountry(GetPrefix(callsign))
    End Function
    ''' <summary>
    ''' Looks up the longest leading part of the callsign that appears in the prefix table's old
    ''' column, and returns that row's new column. Q1ABC is tried as Q1ABC, Q1AB, Q1A, Q1 and Q, one
    ''' query per length. If nothing matches, the result is Nothing.
    ''' </summary>
    Public Shared Function GetPrefix(ByVal cl As String) As String
        Dim _prefix As String = Nothing
        Dim cs As String = Nothing
        Dim dt As New DataTable
        Dim sqlstring As String
        For i As Integer = cl.Length To 0 Step -1
            cs = cl.Substring(0, i)
            sqlstring = "select * from prefix where old='" & cs.Replace("'", "''") & "'"
            dt = myData.GetDataTable(sqlstring, PKDB, "prefix")
            If dt.Rows.Count > 0 Then
                _prefix = dt.Rows(0).Item("new")
                Exit For
            End If
        Next
        Return _prefix
    End Function
    ''' <summary>
    ''' Splits a callsign with a slash or backslash into the call itself, which is returned, and the
    ''' other part, which goes back through prefix. Input without either separator is returned
    ''' unchanged with prefix set to "".
    ''' </summary>
    Public Shared Function ParseCallsign(ByVal callsign As String, ByRef prefix As String) As String
        Dim retcall As String = ""

        Dim callarr() As String
        If callsign.Contains("\") Then
            callarr = callsign.Split("\")
        ElseIf callsign.Contains("/") Then
            callarr = callsign.Split("/")
        Else
            prefix = ""
            Return callsign
        End If

        ' For each adjacent pair, the longer part is taken as the call and the other as the
        ' prefix. With three parts, the last pair decides. When the lengths are equal, the second
        ' part is taken as the call.
        For i As Integer = 0 To callarr.Length - 2
            '  it is unknown which part is the callsign and which part is the prefix
            ' the longer is always assumed to be the callsign or prefix.
            ' the shortest is then what we will not save.
            '
            If callarr(i).Length > callarr(i + 1).Length Then
                retcall = callarr(i)
                prefix = callarr(i + 1)
            Else
                retcall = callarr(i + 1)
                prefix = callarr(i)
            End If
        Next

        ' A purely numeric prefix gets the first letter of the whole input added in front, so
        ' Q1ABC/2 returns Q1ABC with prefix Q2.
        If IsNumeric(prefix) Then prefix = callsign.Substring(0, 1) + prefix
        Return retcall
    End Function
    ' ^[a-zA-Z0-9_]*$ = valid characters a-z, A-Z, 0-9, and underscores (_)
    Public Shared Function CheckTableName(ByVal tablename As String) As Boolean
        ' An empty name is refused. Otherwise the name must not start with a digit, and no later
        ' character may be in InvaldiCharacters: "1log" and "my log" give False, and "mylog" gives
        ' True.
        If tablename = "" Then
            Return False
        Else

            Dim i As Integer = 0
            Dim c As Integer
            While i < 10
                If IsNumeric(tablename(0)) Then
                    Return False
                Else
                    i += 1
                End If
            End While
            ' The first character is never compared with the list; above, it is only tested for
            ' being a digit.
            For i = 1 To tablename.Length - 1
                For c = 1 To InvaldiCharacters.Length - 1
                    If tablename(i) = InvaldiCharacters(c) Then
                        Return False
                    End If
                Next
            Next
            Return True
        End If
    End Function

    ''' <summary>
    ''' Replaces ContestItems with the contests stored in the ContestItems file.
    ''' </summary>
    Public Shared Sub ReadContestItems()
        Dim path As String = UserDataFolder & "\ContestItems"
        ' When the file is missing, the list is left exactly as it was, not cleared.
        If System.IO.File.Exists(path) Then
            ContestItems.Clear()
            For Each line As String In IO.File.ReadAllLines(path)
                Dim c As New _ContestConfig
                Dim lines As String() = line.Split("|")
                c.ContestName = lines(0)
                c.DupeFileName = lines(1)
                ' With Option Strict Off, the text is turned into Date, Boolean and Integer under
                ' the current culture. Reading back the MM/dd/yyyy dates that WriteContestItems
                ' writes depends on that culture.
                c.StartDateTime = lines(2)
                c.StopDateTime = lines(3)
                c.SerialNumber = lines(4)
                c.CurrentSerialNumber = lines(5)
                c.DupeCallBand = lines(6)
                ContestItems.Add(c)
            Next
        End If
    End Sub
    ''' <summary>
    ''' Saves ContestItems to the ContestItems file, first moving the previous file aside as
    ''' ContestItems.bak.
    ''' </summary>
    Public Shared Sub WriteContestItems()
        Dim path As String = UserDataFolder & "\ContestItems"
        If ClsGlobal.FileExists(path) Then
            ' File.Move fails when its target exists, so the old backup is deleted first. Only one
            ' earlier version is ever kept.
            If ClsGlobal.FileExists(path & ".bak") Then IO.File.Delete(path & ".bak")
            IO.File.Move(path, path & ".bak")
        End If
        Dim c As String
        Dim writeList As New List(Of String)
        For Each line As _ContestConfig In ContestItems
            c = line.ContestName & "|"
            c &= line.DupeFileName & "|"
            ' A fixed month-first pattern is used, whatever the current culture is.
            c &= line.StartDateTime.ToString("MM/dd/yyyy HH:mm:ss") & "|"
            c &= line.StopDateTime.ToString("MM/dd/yyyy HH:mm:ss") & "|"
            ' Booleans are written as True or False text, which ReadContestItems converts back.
            c &= line.SerialNumber & "|"
            c &= line.CurrentSerialNumber & "|"
            c &= line.DupeCallBand
            writeList.Add(c)
        Next
        ' An empty list writes an empty file, which reads back as no contests.
        IO.File.WriteAllLines(path, writeList.ToArray)

    End Sub

    ''' <summary>
    ''' Returns FileInfo.Exists, so a path that names a folder gives False. Invalid path text throws
    ''' out of the FileInfo constructor, because nothing here catches it.
    ''' </summary>
    Public Shared Function FileExists(ByVal FileFullPath As String) As Boolean
        Dim tmpFile As New FileInfo(FileFullPath)
        Return tmpFile.Exists
    End Function
    ''' <summary>
    ''' Reports whether a folder exists. Invalid path text shows the error dialog and returns False
    ''' instead of throwing.
    ''' </summary>
    Public Shared Function FolderExists(ByVal FolderPath As String) As Boolean
        Dim retVal As Boolean = False
        Try
            Dim tmpFolder As New DirectoryInfo(FolderPath)
            retVal = tmpFolder.Exists
        Catch ex As Exception
            Dim ShowError As New ExceptionHandler
            ShowError.msg2.Text = ex.Message
            ShowError.TextBox1.Text = ex.StackTrace
            ShowError.ShowDialog()
            retVal = False
        End Try
        Return retVal
    End Function
    Public Shared LastErrorMsg As String = ""
    ''' <summary>
    ''' Sends one HTML message at high priority with a single attachment, using the SMTP host, port
    ''' and user from settings. Any failure stores its message in LastErrorMsg and returns False.
    ''' </summary>
    Public Shared Function SendMail(ByVal strFrom As String, ByVal strTo As String, ByVal strSubject As String, ByVal strBody As String, ByVal strFileName As String) As Boolean
        Try
            Dim mailMsg As New System.Net.Mail.MailMessage(strFrom, strTo)
            ' The attachment is opened before anything is sent, so a missing file fails here and
            ' also ends in False.
            Dim attachment As New System.Net.Mail.Attachment(strFileName)
            mailMsg.Subject = strSubject
            mailMsg.Body = strBody
            mailMsg.Priority = Net.Mail.MailPriority.High
            mailMsg.IsBodyHtml = True
            mailMsg.Attachments.Add(attachment)
            Dim SmtpMail As New System.Net.Mail.SmtpClient
            SmtpMail.Host = mySettings.EmailHost
            SmtpMail.Port = mySettings.EmailPort
            ' The password is stored encrypted and decrypted just before use. If Decrypt fails, it
            ' shows its dialog and returns the stored text, and that text is then offered as the
            ' password.
            SmtpMail.Credentials = New NetworkCredential(mySettings.EmailUser, Decrypt(mySettings.EmailPass, "ENCRYPTION_KEY_PLACEHOLDER"))
            SmtpMail.Send(mailMsg)
            Return True
        Catch e As Exception
            LastErrorMsg = e.Message
            Return False
        End Try
    End Function

    ''' <summary>
    ''' DES-encrypts UTF-8 text with the first eight characters of the key and returns the result as
    ''' Base64; Decrypt must be given the same key to reverse it.
    ''' </summary>
    Public Shared Function Encrypt(ByVal strText As String, ByVal strEncrKey As String) As String
        Dim byKey() As Byte = {}
        Dim IV() As Byte = {&H12, &H34, &H56, &H78, &H90, &HAB, &HCD, &HEF}
        Try
            ' DES needs a key of exactly eight bytes. A key shorter than eight characters, or with
            ' a multi-byte character among the first eight, throws. The dialog then appears and
            ' the plain text is returned unchanged.
            byKey = System.Text.Encoding.UTF8.GetBytes(Left(strEncrKey, 8))
            Dim inputByteArray() As Byte = System.Text.Encoding.UTF8.GetBytes(strText)
            Dim des As New System.Security.Cryptography.DESCryptoServiceProvider
            Dim ms As New System.IO.MemoryStream()
            Dim cs As New System.Security.Cryptography.CryptoStream(ms, des.CreateEncryptor(byKey, IV), System.Security.Cryptography.CryptoStreamMode.Write)
            cs.Write(inputByteArray, 0, inputByteArray.Length)
            cs.FlushFinalBlock()
            Return Convert.ToBase64String(ms.ToArray)
        Catch ex As Exception
            Dim ShowError As New ExceptionHandler
            ShowError.msg2.Text = ex.Message
            ShowError.TextBox1.Text = ex.StackTrace
            ShowError.ShowDialog()
            Return strText
        End Try
    End Function
    ''' <summary>
    ''' Reverses Encrypt: Base64 text in, plain UTF-8 text out, using the same key truncation and
    ''' the same IV.
    ''' </summary>
    Public Shared Function Decrypt(ByVal strText As String, ByVal sDecrKey As String) As String
        ' An empty input returns at once, without trying to decode it or showing a dialog.
        If strText = "" Then Return ""
        Dim byKey() As Byte = {}
        Dim IV() As Byte = {&H12, &H34, &H56, &H78, &H90, &HAB, &HCD, &HEF}
        Dim inputByteArray(strText.Length) As Byte

        Try
            byKey = System.Text.Encoding.UTF8.GetBytes(Left(sDecrKey, 8))
            Dim des As New System.Security.Cryptography.DESCryptoServiceProvider
            inputByteArray = Convert.FromBase64String(strText)
            Dim ms As New System.IO.MemoryStream()
            Dim cs As New System.Security.Cryptography.CryptoStream(ms, des.CreateDecryptor(byKey, IV), System.Security.Cryptography.CryptoStreamMode.Write)
            cs.Write(inputByteArray, 0, inputByteArray.Length)
            cs.FlushFinalBlock()
            Dim encoding As System.Text.Encoding = System.Text.Encoding.UTF8
            Return encoding.GetString(ms.ToArray)
        Catch ex As Exception
            Dim ShowError As New ExceptionHandler
            ShowError.msg2.Text = ex.Message
            ShowError.TextBox1.Text = ex.StackTrace
            ShowError.ShowDialog()
            ' For text that is not Base64, or a wrong key, the dialog appears and the input comes
            ' back unchanged, the same failure result as Encrypt.
            Return strText
        End Try

    End Function
    ''' <summary>
    ''' Writes strData to FullPath, replacing any existing file. Returns True on success; on failure
    ''' it shows the error dialog and returns False.
    ''' </summary>
    Public Shared Function SaveTextToFile(ByVal strData As String, ByVal FullPath As String, Optional ByVal ErrInfo As String = "") As Boolean
        Dim bAns As Boolean = False
        Dim objReader As StreamWriter
        Try
            objReader = New StreamWriter(FullPath)
            objReader.Write(strData)
            objReader.Close()
            bAns = True
        Catch Ex As Exception
            Dim ShowError As New ExceptionHandler
            ShowError.msg2.Text = Ex.Message
            ShowError.TextBox1.Text = Ex.StackTrace
            ShowError.ShowDialog()
        End Try
        Return bAns
    End Function
    ''' <summary>
    ''' Returns a file's whole text. On failure it shows the error dialog and returns "", so an
    ''' empty file and a failed read look the same to the caller.
    ''' </summary>
    Public Shared Function GetFileContents(ByVal FullPath As String, Optional ByRef ErrInfo As String = "") As String
        Dim strContents As String
        Dim objReader As StreamReader
        Try
            objReader = New StreamReader(FullPath)
            strContents = objReader.ReadToEnd()
            objReader.Close()
            Return strContents
        Catch Ex As Exception
            Dim ShowError As New ExceptionHandler
            ShowError.msg2.Text = Ex.Message
            ShowError.TextBox1.Text = Ex.StackTrace
            ShowError.ShowDialog()
            Return ""
        End Try
    End Function
    ''' <summary>
    ''' Percent-encodes a fixed set of characters in an ADIF record and appends the result to the
    ''' EQSLURL query. The record &lt;call:5&gt;Q1ABC becomes %3Ccall%3A5%3EQ1ABC.
    ''' </summary>
    Public Shared Function FlushADIFSymbols(ByVal msg As String) As String
        Dim s As String = msg
        ' Spaces are encoded first. The later replacements never touch the % signs this creates,
        ' and % itself is left unencoded.
        s = s.Replace(" ", "%20")
        s = s.Replace(":", "%3A")
        s = s.Replace(">", "%3E")
        s = s.Replace("<", "%3C")
        s = s.Replace("_", "%5F")
        s = s.Replace("-", "%2D")
        s = s.Replace("<", "%2E")
        s = s.Replace("/", "%2F")
        s = s.Replace("#", "%23")
        s = s.Replace(",", "%2C")
        ' The encoded record follows the query parameter ADIFData and the text "Test upload ".
        Dim retstring As String = mySettings.EQSLURL & "?ADIFData=Test%20upload%20" & s

        Return retstring
    End Function
    ''' <summary>
    ''' Asks for a file name under My Documents and hands the grid to ExportDGVToCSV. Cancelling the
    ''' dialog writes nothing.
    ''' </summary>
    Public Shared Sub ExportCSV(ByRef dgv As DataGridView)
        Dim saveFileDialog1 As New SaveFileDialog

        saveFileDialog1.InitialDirectory = ClsGlobal.MyDocumentsFolder
        saveFileDialog1.AddExtension = True
        saveFileDialog1.DefaultExt = "csv"
        saveFileDialog1.Title = "Save to CSV file"
        If saveFileDialog1.ShowDialog = System.Windows.Forms.DialogResult.OK Then
            ExportDGVToCSV(saveFileDialog1.FileName, dgv)
        End If
    End Sub
    ''' <summary>
    ''' Copies a grid into a one-table DataSet named Awards, so rows can be filtered with
    ''' DataTable.Select. Any failure shows a message box and returns Nothing.
    ''' </summary>
    Private Shared Function DgridViewTods(ByRef dgv As DataGridView) As DataSet
        Dim ds As New DataSet
        Dim dc As DataColumn
        Dim dr As DataRow
        Try
            ds.Tables.Add("Awards")
            For Each col As DataGridViewColumn In dgv.Columns
                ' A DataColumn created only from a name holds strings, so every cell is stored as
                ' text. DoRowToADIF relies on this when it calls Length on column values.
                dc = New DataColumn(col.Name)
                ds.Tables.Item("Awards").Columns.Add(dc)
            Next
            Dim columns As Integer = dgv.Columns.Count - 1
            For i As Integer = 0 To dgv.Rows.Count - 1
                ' The grid's blank new-row placeholder is not copied.
                If dgv.Rows(i).IsNewRow Then Continue For
                dr = ds.Tables.Item("Awards").Rows.Add()
                For Each col As DataGridViewColumn In dgv.Columns
                    ' Cells are copied by column index, which matches the order in which the table
                    ' columns were added above.
                    dr.Item(col.Index) = dgv.Rows(i).Cells(col.Index).Value
                Next
            Next
            Return ds
        Catch ex As Exception
            MsgBox("CRITICAL ERROR : Exception caught while converting dataGridView to DataSet (dgvtods).. " & vbLf & ex.Message)
            Return Nothing
        End Try
    End Function
    ''' <summary>
    ''' Writes the grid rows selected by filter to a chosen file, one ADIF record per line. filter
    ''' is a DataTable.Select expression over the grid's column names.
    ''' </summary>
    Public Shared Sub ExportADIF(ByRef dgv As DataGridView, ByVal filter As String)
        Dim list As New List(Of String)
        Dim saveFileDialog1 As New SaveFileDialog
        saveFileDialog1.InitialDirectory = ClsGlobal.MyDocumentsFolder
        saveFileDialog1.AddExtension = True
        saveFileDialog1.DefaultExt = "adif"
        saveFileDialog1.Title = "Save to ADIF file"
        If saveFileDialog1.ShowDialog = System.Windows.Forms.DialogResult.OK Then
            Dim ExportFileName As String
            ExportFileName = saveFileDialog1.FileName

            Dim ds As DataSet = DgridViewTods(dgv)
            Dim dra() As DataRow
            ' Nothing selects every row. An empty string is also passed on to Select.
            If filter Is Nothing Then
                dra = ds.Tables(0).Select()
            Else
                dra = ds.Tables(0).Select(filter)
            End If
            For Each drow As DataRow In dra
                list.Add(DoRowToADIF(drow))
            Next
            ' The file holds only records, with no ADIF header, and any existing file is replaced.
            System.IO.File.WriteAllLines(ExportFileName, list.ToArray)
            MessageBox.Show("ADIF file saved as " & ExportFileName)
        End If

    End Sub
    ''' <summary>
    ''' Builds a short ADIF record from date, time, call, band, mode, DXCC and state only. Unlike
    ''' DoRowToADIF, no field is wrapped in Try, so a missing column throws to the caller.
    ''' </summary>
    Public Shared Function DoRowToADIF1(ByRef row As DataRow) As String
        Dim adiflogline As String = ""
        Dim ln As Byte
        Dim temp1 As String = ""
        ' date_Time must be text with the date before the first space. Dashes are removed, and the
        ' tag always claims eight characters.
        temp1 = row.Item("date_Time").Split(" ")(0)
        temp1 = temp1.Replace("-", "")
        adiflogline = "<qso_date:8:d>" & temp1 '"20040614"ok
        temp1 = row.Item("date_Time").Split(" ")(1)
        temp1 = temp1.Replace(":", "")
        ' Every colon is removed and the real length is used, so 12:19:30 is written as
        ' <time_on:6>121930.
        ln = temp1.Length
        adiflogline = adiflogline & "<time_on:" & ln.ToString & ">" & temp1 '"1219"0k
        ' ln is a Byte, so a value longer than 255 characters throws an overflow exception here.
        ln = row.Item("Callsign").Length
        adiflogline = adiflogline + "<call:" & ln.ToString & ">" + row.Item("Callsign")
        If Not IsDBNull(row.Item("Band")) Then
            If row.Item("Band").Length > 0 Then
                ln = row.Item("Band").Length
                adiflogline = adiflogline + "<band:" & ln.ToString & ">" + row.Item("Band")
            End If
        End If
        If Not IsDBNull(row.Item("Mode")) Then
            If row.Item("Mode").Length > 0 Then
                ln = row.Item("Mode").Length
                adiflogline = adiflogline + "<mode:" & ln.ToString & ">" + row.Item("Mode")
            End If
        End If
        If Not IsDBNull(row.Item("Country")) Then
            If row.Item("Country").Length > 0 Then
                ' The country name is turned into its DXCC number. A name not in the country table
                ' gives "0", which is still written.
                Dim dxcc As String = GetDXCC(row.Item("Country"))
                ln = dxcc.Length
                adiflogline = adiflogline & "<dxcc:" & ln.ToString & ">" & dxcc
            End If
        End If
        If Not IsDBNull(row.Item("State")) Then


            If row.Item("State").Length > 0 Then
                ln = row.Item("State").Length
                adiflogline = adiflogline + "<state:" & ln.ToString & ">" + row.Item("State") '"CA"ok
            End If
        End If
        adiflogline = adiflogline & "<eor>"
        Return adiflogline
    End Function
    ''' <summary>
    ''' Builds one ADIF record line from a log row, ending in &lt;eor&gt;. date_time and Callsign
    ''' are required; each other field is written only when present and non-empty.
    ''' </summary>
    Public Shared Function DoRowToADIF(ByRef row As DataRow) As String
        Dim adiflogline As String = ""
        Dim ln As Byte
        Dim temp1 As String = ""
        Dim vp As String = ""
        Dim epc As String = ""
        Dim p070 As String = ""
        temp1 = row.Item("date_time").Split(" ")(0)
        temp1 = temp1.Replace("-", "")
        adiflogline = "<qso_date:8:d>" & temp1 '"20040614"ok
        temp1 = row.Item("Date_time").Split(" ")(1)
        ' Only the first four digits are kept, so 12:19:30 is written as <time_on:4>1219. The time
        ' part needs at least four digits.
        temp1 = temp1.Replace(":", "").Substring(0, 4)
        ln = temp1.Length
        adiflogline = adiflogline & "<time_on:" & ln.ToString & ">" & temp1 '"1219"0k
        ln = row.Item("Callsign").Length
        adiflogline = adiflogline + "<call:" & ln.ToString & ">" + row.Item("Callsign")
        ' Each optional field has its own Try block. A missing column, a DBNull reached through
        ' Length, or a value longer than the Byte ln can hold drops only that field.
        Try
            If Not IsDBNull(row.Item("Name")) Then
                If row.Item("Name").Length > 0 Then
                    ln = row.Item("Name").Length
                    adiflogline = adiflogline + "<name:" & ln.ToString & ">" + row.Item("Name")
                End If
            End If
        Catch
        End Try

        Try
            If Not IsDBNull(row.Item("RSTRCV")) Then
                If row.Item("RSTRCV").Length > 0 Then
                    ln = row.Item("RSTRCV").Length
                    adiflogline = adiflogline + "<rst_rcvd:" & ln.ToString & ">" + row.Item("RSTRCV") '"597"ok
                End If
            End If
        Catch s As Exception
        End Try
        Try
            If Not IsDBNull(row.Item("RSTSNT")) Then
                If row.Item("RSTSNT").Length > 0 Then
                    ln = row.Item("RSTSNT").Length
                    adiflogline = adiflogline + "<rst_sent:" & ln.ToString & ">" + row.Item("RSTSNT") '"597"ok
                End If
            End If
        Catch
        End Try
        Try
            If Not IsDBNull(row.Item("Exchange_Sent")) Then
                If row.Item("Exchange_Sent").Length > 0 Then
                    ln = row.Item("Exchange_Sent").Length
                    adiflogline = adiflogline + "<stx:" & ln.ToString & ">" + row.Item("Exchange_Sent")
                End If
            End If

        Catch
        End Try
        Try
            If Not IsDBNull(row.Item("Exchange_Rcvd")) Then
                If row.Item("Exchange_Rcvd").Length > 0 Then
                    ln = row.Item("Exchange_Rcvd").Length
                    adiflogline = adiflogline + "<srx:" & ln.ToString & ">" + row.Item("Exchange_Rcvd")
                End If
            End If
        Catch
        End Try
        Try
            If Not IsDBNull(row.Item("Band")) Then
                If row.Item("Band").Length > 0 Then

                    ln = row.Item("Band").Length
                    adiflogline = adiflogline + "<band:" & ln.ToString & ">" + row.Item("Band")
                End If
            End If
        Catch
        End Try
        Try
            If Not IsDBNull(row.Item("Mode")) Then
                If row.Item("Mode").Length > 0 Then
                    ln = row.Item("Mode").Length
                    adiflogline = adiflogline + "<mode:" & ln.ToString & ">" + row.Item("Mode")
                End If
            End If
        Catch
        End Try
        Try
            If Not IsDBNull(row.Item("Country")) Then
                If row.Item("Country").Length > 0 Then
                    Dim dxcc As String = GetDXCC(row.Item("Country"))
                    ln = dxcc.Length
                    adiflogline = adiflogline & "<dxcc:" & ln.ToString & ">" & dxcc
                End If
            End If
        Catch
        End Try
        Try
            If Not IsDBNull(row.Item("State")) Then
                If row.Item("State").Length > 0 Then
                    ln = row.Item("State").Length
                    adiflogline = adiflogline + "<state:" & ln.ToString & ">" + row.Item("State")
                End If
            End If
        Catch
        End Try
        Try
            If Not IsDBNull(row.Item("County")) Then
                If row.Item("County").Length > 0 Then
                    ' The county tag carries "STATE,COUNTY", so its length is the sum of both plus
                    ' the comma: CA and Orange give <cnty:9>CA,Orange. A missing or DBNull State
                    ' drops the tag.
                    ln = row.Item("County").Length + row.Item("State").Length + 1
                    adiflogline = adiflogline + "<cnty:" & ln.ToString & ">" + row.Item("State") & "," + row.Item("County")
                End If
            End If
        Catch
        End Try
        Try
            If Not IsDBNull(row.Item("Grid")) Then
                If row.Item("Grid").Length > 0 Then
                    ln = row.Item("Grid").Length
                    adiflogline = adiflogline + "<gridsquare:" & ln.ToString & ">" + row.Item("Grid")
                End If
            End If
        Catch
        End Try
        Try
            If Not IsDBNull(row.Item("TenTen")) Then
                If row.Item("TenTen").Length > 0 Then
                    ln = row.Item("TenTen").Length
                    adiflogline = adiflogline + "<ten_ten:" & ln.ToString & ">" + row.Item("TenTen")
                End If
            End If
        Catch
        End Try
        Try
            If Not IsDBNull(row.Item("VP")) Then
                If row.Item("VP").Length > 0 Then
                    ln = row.Item("VP").Length
                    ' The award values are kept in VP=, EPC= and 070= form so the comment built
                    ' below can repeat them.
                    vp = "VP=" + row.Item("VP")
                    adiflogline = adiflogline + "<vp:" & ln.ToString & ">" + row.Item("VP")
                End If
            End If
        Catch
        End Try
        Try
            If Not IsDBNull(row.Item("EPC")) Then
                If row.Item("EPC").Length > 0 Then
                    ln = row.Item("EPC").Length
                    epc = "EPC=" + row.Item("EPC")
                    adiflogline = adiflogline + "<epc:" & ln.ToString & ">" + row.Item("EPC")
                End If
            End If
        Catch
        End Try
        Try
            If Not IsDBNull(row.Item("P070")) Then
                If row.Item("P070").Length > 0 Then
                    ln = row.Item("P070").Length
                    p070 = "070=" + row.Item("P070")
                    adiflogline = adiflogline + "<070:" & ln.ToString & ">" + row.Item("P070")
                End If
            End If
        Catch
        End Try
        Try
            If Not IsDBNull(row.Item("QSLSentDate")) Then
                ' Only dates longer than six characters count as present. Dashes are removed so
                ' that a dashed date fits the eight characters the tag claims.
                If row.Item("QSLSentDate").Length > 6 Then
                    adiflogline = adiflogline + "<qsl_sent:1>y"
                    adiflogline = adiflogline + "<qslsdate:8:d>" + row.Item("QSLSentDate").ToString.Replace("-", "")
                End If
            End If
        Catch
        End Try
        Try
            If Not IsDBNull(row.Item("QSLRcvdDate")) Then
                If row.Item("QSLRcvdDate").Length > 6 Then
                    adiflogline = adiflogline + "<qsl_rcvd:1>y"
                    adiflogline = adiflogline + "<qslrdate:8:d>" + row.Item("QSLRcvdDate").ToString.Replace("-", "")
                End If
            End If
        Catch
        End Try
        Try
            If Not IsDBNull(row.Item("EQSLSentDate")) Then
                If row.Item("EQSLSentDate").Length > 6 Then
                    adiflogline = adiflogline + "<eqsl_qsl_sent:1>y"
                    adiflogline = adiflogline + "<eqsl_qslsdate:8:d>" + row.Item("EQSLSentDate").ToString.Replace("-", "")
                End If
            End If
        Catch
        End Try
        Try
            If Not IsDBNull(row.Item("EQSLRcvdDate")) Then
                If row.Item("EQSLRcvdDate").Length > 6 Then
                    adiflogline = adiflogline + "<eqsl_qsl_rcvd:1>y"
                    adiflogline = adiflogline + "<eqsl_rdate:8:d>" + row.Item("EQSLRcvdDate").ToString.Replace("-", "")
                End If
            End If
        Catch
        End Try
        Try
            If Not IsDBNull(row.Item("LOTWSentDate")) Then
                If row.Item("LOTWSentDate").Length > 6 Then
                    adiflogline = adiflogline + "<lotw_qsl_sent:1>y"
                    adiflogline = adiflogline + "<lotw_qslsdate:8:d>" + row.Item("LOTWSentDate").ToString.Replace("-", "")
                End If
            End If
        Catch
        End Try
        Try
            If Not IsDBNull(row.Item("LOTWRcvdDate")) Then
                If row.Item("LOTWRcvdDate").Length > 6 Then
                    adiflogline = adiflogline + "<lotw_qsl_rcvd:1>y"
                    adiflogline = adiflogline + "<lotw_qslrdate:8:d>" + row.Item("LOTWRcvdDate").ToString.Replace("-", "")
                End If
            End If
        Catch
        End Try
        ' The award values go in front of the row's Comments and the result is trimmed. VP 12, EPC
        ' 34 and comment tnx give <comment:16>VP=12 EPC=34 tnx.
        Try
            Dim comment As String = ""
            If vp.Length > 0 Then comment = comment & vp & " "
            If epc.Length > 0 Then comment = comment & epc & " "
            If p070.Length > 0 Then comment = comment & p070 & " "

            ' Any failure from here on drops the comment tag completely, including a missing
            ' Comments column. The award values still appear in their own tags.
            comment += row.Item("Comments")
            comment = Trim(comment)
            If comment.Length > 0 Then
                ln = comment.Length
                adiflogline = adiflogline & "<comment:" & ln.ToString & ">" & comment
            End If
        Catch
        End Try
        adiflogline = adiflogline & "<eor>"

        Return adiflogline
    End Function
    ''' <summary>
    ''' Returns the DXCC number stored for an exact country name as text, or "0" when no row
    ''' matches.
    ''' </summary>
    Public Shared Function GetDXCC(ByVal country As String) As String
        Dim retCountry As String = "0"
        Dim sqlstring As String = "select DXCC from country where name='" & country.Replace("'", "''") & "'"
        Dim dt As DataTable = myData.GetDataTable(sqlstring, PKDB, "country")
        If dt.Rows.Count > 0 Then
            retCountry = dt.Rows(0).Item("dxcc").ToString()
        End If
        Return retCountry
    End Function
    ''' <summary>
    ''' Returns the country name for a DXCC number, or "" when no row matches.
    ''' </summary>
    Public Shared Function Dxcc2country(ByVal dxcc As String) As String
        Dim retString As String = ""
        ' Empty input is replaced with "291" before the query.
        If dxcc = "" Then dxcc = "291"
        ' The number is placed in the SQL without quotes, so the argument must be numeric text.
        Dim sqlstring As String = "select name from country where dxcc=" & dxcc & ""

        Dim dt As DataTable = myData.GetDataTable(sqlstring, PKDB, "country")
        If dt.Rows.Count > 0 Then
            retString = dt.Rows(0).Item("name").ToString()
        End If
        Return retString
    End Function

    ''' <summary>
    ''' Looks up a country by exact prefix and fills a _country with its name, coordinates and grid
    ''' locator.
    ''' </summary>
    Public Shared Function LocateCountry(ByVal pf As String) As _country
        Dim retvalue As New _country
        Try
            Dim sqlstring As String = "select * from country where prefix='" & pf.ToUpper.Replace("'", "''") & "'"
            Dim dt As DataTable = myData.GetDataTable(sqlstring, PKDB, "country")
            If dt.Rows.Count > 0 Then
                retvalue.country = dt.Rows(0).Item("name").ToString
                ' The coordinates are parsed as en-US numbers, so a decimal point reads correctly
                ' even after SetDefaultCulture has switched to a culture that uses commas.
                retvalue.lattitude = Double.Parse(dt.Rows(0).Item("latitude"), CultureInfo.CreateSpecificCulture("en-US"))
                retvalue.longitude = Double.Parse(dt.Rows(0).Item("longitude"), CultureInfo.CreateSpecificCulture("en-US"))
                retvalue.grid = MaidenheadLocator.LatLongToLocator(retvalue.lattitude, retvalue.longitude)
            End If
        Catch ex As Exception
            ' On any failure, such as a Nothing prefix or coordinates that do not parse, the
            ' fields filled so far are returned. So a country name can come back with both
            ' coordinates still 0.
            Return retvalue
        End Try

        Return retvalue
    End Function
    ''' <summary>
    ''' Exports the grid DataGridView to CSV file.
    ''' </summary>
    ''' <param name="strExportFileName">Specify the full and exaxt name of the file you would like to save the data at. This is a string type property.</param>
    ''' <param name="DataGridView">Specify the name of the DataGridView you would like to export to CSV file. This is a DataGridView type parameter.</param>
    ''' <param name="blnWriteColumnHeaderNames">Specifies if there is a need to column header names along with the exported data. This is Boolean type property. Default is: True.</param>
    ''' <param name="strDelimiterType">Specifies the delimiter you would like the exported data to be separated by. This is a string type value. Default is "," (comma).</param>
    ''' <remarks></remarks>
    Public Shared Sub ExportDGVToCSV(ByVal strExportFileName As String, ByRef DataGridView As DataGridView, Optional ByVal blnWriteColumnHeaderNames As Boolean = True, Optional ByVal strDelimiterType As String = ",")
        ' Writes the grid to a delimited text file, replacing any existing file, and reports
        ' completion in a message box.
        Dim objWriter As StreamWriter = File.CreateText(strExportFileName)
        Dim strDelimiter As String = strDelimiterType
        Dim intColumn As Integer = DataGridView.Columns.Count - 1
        Dim intRow As Integer = DataGridView.Rows.Count - 1
        Dim strFinalRow As String = ""
        If blnWriteColumnHeaderNames Then
            For intLoop As Integer = 0 To intColumn
                ' Delimiter characters are removed from names and values instead of quoting them,
                ' so "Smith, J" is written as "Smith J". The delimiter goes between fields, not
                ' after the last one.
                strFinalRow = strFinalRow + Replace(DataGridView.Columns(intLoop).Name, strDelimiter, "") & IIf(intLoop < intColumn, strDelimiter, "")
            Next
            objWriter.WriteLine(strFinalRow)
        End If
        For intRowCount As Integer = 0 To intRow
            ' The grid's blank new-row placeholder is skipped, as in DgridViewTods.
            If DataGridView.Rows(intRowCount).IsNewRow Then Continue For
            strFinalRow = ""
            For intColumnCount As Integer = 0 To intColumn
                ' A DBNull cell becomes an empty field, so every line keeps the same number of
                ' delimiters.
                If IsDBNull(DataGridView.Rows(intRowCount).Cells(intColumnCount).Value) Then
                    strFinalRow = strFinalRow + IIf(intColumnCount < intColumn, strDelimiter, "")
                Else
                    strFinalRow = strFinalRow + Replace(DataGridView.Rows(intRowCount).Cells(intColumnCount).Value, strDelimiter, "") & IIf(intColumnCount < intColumn, strDelimiter, "")
                End If
            Next
            objWriter.WriteLine(strFinalRow)
        Next
        objWriter.Flush()
        objWriter.Close()
        MsgBox("Done! File has been saves as: " & strExportFileName)
    End Sub

    ''' <summary>
    ''' Serialises a Font with BinaryFormatter and returns it as Base64 text, which
    ''' DeserializeFontObject turns back into a Font. Any failure returns String.Empty.
    ''' </summary>
    Public Shared Function SerializeFontObject(ByRef fnt As Font) As String
        Dim bf As New BinaryFormatter
        Dim ms As New MemoryStream()

        Try
            bf.Serialize(ms, fnt)
            Return Convert.ToBase64String(ms.ToArray)
        Catch
            Return String.Empty
        Finally
            ms.Close()
        End Try
    End Function

    ''' <summary>
    ''' Downloads a whole file over FTP as UTF-8 text. On failure it shows the error dialog and
    ''' returns "".
    ''' </summary>
    Public Shared Function GetftpFile(ByVal url As String) As String
        Try
            'The serverUri parameter should start with the ftp:// scheme.
            Dim request As FtpWebRequest = DirectCast(WebRequest.Create(url), FtpWebRequest)
            ' This example assumes the FTP site uses anonymous logon.
            request.Method = WebRequestMethods.Ftp.DownloadFile
            ' Fixed anonymous-logon credentials are always sent, so a server that needs a real
            ' account refuses the request.
            request.Credentials = New NetworkCredential("anonymous", "password")
            Dim responseStream As Stream = CType(request.GetResponse(), FtpWebResponse).GetResponseStream()
            Dim data As String = New StreamReader(responseStream, System.Text.Encoding.UTF8).ReadToEnd
            ' The downloaded text is also written to the console.
            Console.WriteLine(data)
            Return data
        Catch ex As Exception
            Dim ShowError As New ExceptionHandler
            ShowError.msg2.Text = ex.Message
            ShowError.TextBox1.Text = ex.StackTrace
            ShowError.ShowDialog()
            Return ""
        End Try

    End Function

    ''' <summary>
    ''' Returns the body of an HTTP GET as text. Failures show their message and stack in a message
    ''' box and return "".
    ''' </summary>
    Public Shared Function GetWebFile(ByVal targetURI As String) As String
        Dim hwrq As System.Net.HttpWebRequest = Nothing
        Dim hwrp As System.Net.HttpWebResponse = Nothing
        Dim sr As System.IO.StreamReader = Nothing
        Dim s As String = ""
        ' The request is created outside the Try, so a malformed URI throws to the caller without
        ' a message box.
        hwrq = System.Net.HttpWebRequest.Create(targetURI)
        ' The timeout is in milliseconds, so the wait for a response is 30 seconds.
        hwrq.Timeout = 30000
        Try
            hwrp = hwrq.GetResponse
            ' A length of -1 is unknown (a chunked reply), and that body is read too.
            If hwrp.ContentLength <> 0 Then
                sr = New System.IO.StreamReader(hwrp.GetResponseStream)
                s = sr.ReadToEnd()
            End If
            hwrp.Close()
        Catch wbEx As Exception
            MessageBox.Show(wbEx.Message & ControlChars.CrLf & wbEx.StackTrace)
            s = ""
        End Try
        Return s
    End Function

    ''' <summary>
    ''' Downloads url to Filename, replacing any file already there, and returns True on success. On
    ''' failure it shows the error dialog and returns False.
    ''' </summary>
    Public Shared Function GetWebFile(ByVal url As String, ByVal Filename As String) As Boolean
        Try
            Dim client As New WebClient
            ' Sends a browser-style user-agent header with the request.
            client.Headers.Add("user-agent", "Mozilla/4.0 (compatible; MSIE 6.0; Windows NT 5.2; .NET CLR 1.0.3705;)")
            client.DownloadFile(url, Filename)
            Return True
        Catch wbEx As Exception
            Dim ShowError As New ExceptionHandler
            ShowError.msg2.Text = wbEx.Message
            ShowError.TextBox1.Text = wbEx.StackTrace
            ShowError.ShowDialog()
            Return False
        End Try

    End Function

    ''' <summary>
    ''' Turns SerializeFontObject's Base64 text back into a Font. Text that is not Base64, or does
    ''' not hold a serialised Font, gives Arial at 8 points.
    ''' </summary>
    Public Shared Function DeserializeFontObject(ByRef fnt As String) As Font
        Try
            Dim bf As New BinaryFormatter
            Dim n As Integer = fnt.Length
            Dim ms As New MemoryStream(Convert.FromBase64String(fnt))

            Try
                Return CType(bf.Deserialize(ms), Font)
            Finally
                If Not ms Is Nothing Then ms.Close()
            End Try
        Catch
            Return New Font("Arial", 8)
        End Try
    End Function
    ''' <summary>
    ''' Uploads one ADIF record to the eQSL address from settings and checks the reply text.
    ''' </summary>
    Public Shared Function SendEQSL(ByVal adif_text As String) As Boolean
        Try
            Dim url As String = FlushADIFSymbols(adif_text)
            Dim client As New WebClient()
            client.Headers.Add("user-agent", "Mozilla/4.0 (compatible; MSIE 6.0; Windows NT 5.2; .NET CLR 1.0.3705;)")
            Dim stream As Stream = client.OpenRead(url)
            Dim reader As StreamReader = New StreamReader(stream)
            Dim content As String = reader.ReadToEnd
            reader.Close()
            ' The upload counts as failed only when the reply contains "0 out of" without the word
            ' DUPLICATE in any case. A duplicate refusal, or any other reply, returns True.
            If content.Contains("0 out of") And Not content.ToUpper.Contains("DUPLICATE") Then
                MessageBox.Show("An error has occured sending data to the EQSL server" & ControlChars.CrLf & _
                                "The server returned the follow message" & ControlChars.CrLf & _
                                content, "EQSL Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Return False
            End If
            Return True
        Catch ex As Exception
            Dim ShowError As New ExceptionHandler
            ShowError.msg2.Text = ex.Message
            ShowError.TextBox1.Text = ex.StackTrace
            ShowError.ShowDialog()
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Keeps only the digits 0 to 9 in their order, so "Q1ABC-7" gives "17".
    ''' </summary>
    Public Shared Function StripCharacters(ByVal str As String) As String
        Dim Expression As New Regex("[^0-9]")
        Dim result As String = Expression.Replace(str, "")

        Return result
    End Function

    ''' <summary>
    ''' Strict on both sides: with base 1000 and width 50, frequencies from 951 to 1049 give True,
    ''' while 950 and 1050 give False.
    ''' </summary>
    Public Shared Function FreqBetween(ByVal freq As Integer, ByVal base As Integer, ByVal width As Integer) As Boolean
        Dim min As Integer = (base - width)
        Dim max As Integer = (base + width)
        Return (freq > min) And (freq < max)
    End Function
    ''' <summary>
    ''' Read form properties and restores form size/location
    ''' </summary>
    ''' <param name="props">form properties struct</param>
    ''' <param name="frm">form to set</param>
    ''' <remarks></remarks>
    Public Shared Sub ReadFormProperties(ByRef props As Config.FormProps, ByRef frm As Form)
        ' The window takes its font first: a later font change rescales the restored size again.
        frm.Font = mySettings.FormFont
        ' The position is restored only when both the saved width and the saved top are positive.
        ' Otherwise the window opens at 50, 50, including when it was saved at top 0 or above the
        ' primary screen.
        If props.width > 0 And props.top > 0 Then
            frm.Top = props.top
            frm.Left = props.left
        Else
            frm.Top = 50
            frm.Left = 50
        End If
        ' The border style is set before the size, and the saved size is applied only to a sizable
        ' window. A fixed-border window keeps its designed size.
        frm.FormBorderStyle = props.BorderStyle
        If frm.FormBorderStyle = FormBorderStyle.Sizable Then
            ' Saved sizes of 10 pixels or less are ignored, and the form keeps its current size.
            If props.height > 10 Then frm.Height = props.height
            If props.width > 10 Then frm.Width = props.width
        End If
    End Sub

    ''' <summary>
    ''' Save form properties for restore later
    ''' </summary>
    ''' <param name="props">form properties structure</param>
    ''' <param name="frm">form to save info from</param>
    ''' <remarks></remarks>
    Public Shared Sub SaveFormProperties(ByRef props As Config.FormProps, ByRef frm As Form)
        ' In the normal state, the current bounds are saved.
        If frm.WindowState = FormWindowState.Normal Then
            props.top = frm.Top
            props.left = frm.Left
            props.width = frm.Width
            props.height = frm.Height
            props.BorderStyle = frm.FormBorderStyle
        Else
            ' A minimised or maximised window saves RestoreBounds, so the next start restores its
            ' normal size and place.
            props.top = frm.RestoreBounds.Top
            props.left = frm.RestoreBounds.Left
            props.width = frm.RestoreBounds.Width
            props.height = frm.RestoreBounds.Height
            props.BorderStyle = frm.FormBorderStyle
        End If
    End Sub

    ''' <summary>
    '''  parse a csv file line into values().
    ''' </summary>
    ''' <param name="line">line to parse</param>
    ''' <returns>string of values parsed</returns>
    ''' <remarks></remarks>
    Public Shared Function SplitCsv(ByVal line As String) As String()
        Dim values As New List(Of String) 'parsed values are here
        Dim buffer As New System.Text.StringBuilder("") 'hold a single value in buffer
        Dim inQuotes As Boolean = False

        ' Each double quote flips inQuotes and is dropped, so a comma inside quotes stays in the
        ' value: 12,"Q1ABC, x" gives "12" and "Q1ABC, x". A doubled quote just flips twice, so
        ' "a""b" gives ab.
        For i As Integer = 0 To line.Length - 1
            'scan the line for values
            If line(i) = Chr(34) Then 'quote, see if we are starting or ending a field
                inQuotes = Not inQuotes
            ElseIf line(i) = ","c Then 'comma, see if we end a value or if the comma is included in the field
                If inQuotes = False Then
                    values.Add(buffer.ToString)
                    buffer.Clear()
                Else
                    buffer.Append(line(i))
                End If
            Else
                buffer.Append(line(i))
            End If
        Next
        ' The last value is always added, so an empty line gives one empty value and a trailing
        ' comma gives a trailing empty value.
        values.Add(buffer.ToString)
        Return values.ToArray

    End Function
    ''' <summary>
    ''' Copies the reporter callsign, grid, antenna and program details from mySettings into
    ''' LocalReportInfo. Both objects must exist first, which LoadSettings ensures by calling this
    ''' last.
    ''' </summary>
    Public Shared Sub PopulateReporterLocalInfo()
        LocalReportInfo.Callsign = mySettings.Reporter_Callsign
        LocalReportInfo.GridSquare = mySettings.Reproter_Grid
        LocalReportInfo.MyAntenna = mySettings.Reporter_Antenna
        LocalReportInfo.ProgramID = mySettings.Reporter_ProgramID
        LocalReportInfo.ProgramVersion = mySettings.Reporter_ProgramVersion
    End Sub
    ''' <summary>
    ''' Returns True when the four-part version in newversion is higher than CurrentVersion,
    ''' comparing the parts from left to right. Both arrays need four numeric parts, or CInt or the
    ''' indexing throws.
    ''' </summary>
    Public Shared Function CheckVersion(ByVal newversion() As String, ByVal CurrentVersion() As String) As Boolean
        Dim newVersionInt() As Integer = {CInt(newversion(0)), CInt(newversion(1)), CInt(newversion(2)), CInt(newversion(3))}
        Dim currentVerisonInt As Integer() = {CInt(CurrentVersion(0)), CInt(CurrentVersion(1)), CInt(CurrentVersion(2)), CInt(CurrentVersion(3))}
        Dim NewOne As Boolean = False
        If newVersionInt(0) > currentVerisonInt(0) Then
            NewOne = True
        ElseIf newVersionInt(0) = currentVerisonInt(0) And newVersionInt(1) > currentVerisonInt(1) Then
            NewOne = True
        ElseIf newVersionInt(0) = currentVerisonInt(0) And newVersionInt(1) = currentVerisonInt(1) And newVersionInt(2) > currentVerisonInt(2) Then
            NewOne = True
        ElseIf newVersionInt(0) = currentVerisonInt(0) And newVersionInt(1) = currentVerisonInt(1) And newVersionInt(2) = currentVerisonInt(2) And newVersionInt(3) > currentVerisonInt(3) Then
            NewOne = True
        End If
        Return NewOne
    End Function
    Public Shared bandN1 As Integer = -1
    ''' <summary>
    ''' Sixteen band labels from 160M to 23CM, followed by GEN.
    ''' </summary>
    Public Shared strBands() As String = {"160M", "80M", "60M", "40M", "30M", "20M", "17M", "15M", "12M", "10M", "6M", "2M", "1.25M", "70CM", "23CM", "GEN"}
    Public Shared mylookup As clslk = New clslk
    ''' <summary>
    ''' Settings loaded from pskexpress.json by LoadSettings. Nothing before that call.
    ''' </summary>
    Public Shared mySettings As Config
    Public Shared MyMixer As soundAPI
    Public Shared RadioModes() As String
    ''' <summary>
    ''' Ends inside an open quoted literal. A caller appends the callsign and the closing quote, and
    ''' only rows whose license_status is 'A' are returned.
    ''' </summary>
    Public Shared sql_template1 As String = "select * from [fcc_en],[fcc_am],[fcc_hd] where [fcc_en].unique_system_identifier=[fcc_hd].unique_system_identifier and [fcc_en].unique_system_identifier=[fcc_am].unique_system_identifier and [fcc_hd].license_status='A' and [fcc_en].call_sign='"
    ''' <summary>
    ''' Also ends inside an open quoted literal, so the caller appends the LIKE pattern and the
    ''' closing quote.
    ''' </summary>
    Public Shared sql_template2 As String = "select call_sign from [fcc_en] where [fcc_en].call_sign like '"
    Public Shared defaultWaterIndex() As Integer = {0, 60, 134, 192, 220, 240}
    Public Shared defaultColorWater() As Color = {Color.Black, Color.Blue, Color.White, Color.Red, Color.Aqua, Color.Blue, Color.Aqua, Color.Yellow, _
                                                   Color.Orange, Color.Red, Color.Red, Color.Red}
    Public Shared defaultColorFFT() As Color = {Color.Black, Color.Lime, Color.White, Color.Gray, Color.Aqua, Color.Blue}

    Public Shared rttyshift() As Double = {85.0, 170.0, 185.0, 200.0, 425.0, 450.0, 850.0} ' v1.16
    ''' <summary>
    ''' Three parallel tables of 14 frequencies in MHz, one per band from 160 m up to 70 cm,
    ''' including 60 m and 1.25 m entries. They are String arrays, so each number is stored as text.
    ''' </summary>
    Public Shared ReadOnly ganchorfreqPSK() As String = New String() {1.835, 3.58, 5.357, 7.07, 10.142, 14.07, 18.1, 21.07, 24.92, 28.12, 50.29, 144.144, 222.07, 432.2}
    Public Shared ReadOnly ganchorfreqRTTY() As String = New String() {1.832, 3.59, 5.357, 7.04, 10.113, 14.081, 18.103, 21.035, 24.898, 28.081, 50.108, 144.109, 222.07, 421.1}
    Public Shared ReadOnly ganchorfreqMFSK() As String = New String() {1.8385, 3.5825, 5.357, 7.0725, 10.141, 14.076, 18.103, 21.0865, 24.9215, 28.076, 50.0865, 144.1355, 222.07, 423.1355}

    Public Shared TableList As New ArrayList
    Public Shared TableListMaster As New ArrayList

    ''' <summary>
    ''' Pairs of description and pattern separated by bars, in the form SaveFileDialog and
    ''' OpenFileDialog expect. The filter index 1 picks the database entry.
    ''' </summary>
    Public Shared DialogFilter As String = "Database files (*.s3db)|*.s3db|ADIF Files (*.adi)|*.adi|CSV Files (*.csv)|*.csv|All files|*.*"

    Public Shared CurrentCallsign As String = ""

    ' This now holds the mode list from qso logging
    Public Shared RadioModeList As New Dictionary(Of String, String)

    ''' <summary>
    ''' What the program needs before its main window loads: the data folder, the settings from
    ''' pskexpress.json (a new file takes the old pske.xml if there is one), the log data access,
    ''' the sound devices and the PSK Reporter station details.
    ''' </summary>
    Public Shared Sub LoadSettings()
        ' CreateDirectory does nothing when the folder already exists, so this is needed only on
        ' the first run.
        Directory.CreateDirectory(UserDataFolder)
        ' The shipped data files (cluster macros, award lists) start the user's own copies.
        For Each f As String In Directory.GetFiles(Path.GetDirectoryName(PKDBTMP), "*.*")
            ' Files are copied only when the user has no copy yet, so edited copies are never
            ' overwritten. The SQL script named by PKDBTMP is always left out.
            If Not File.Exists(UserDataFolder & Path.GetFileName(f)) AndAlso f <> PKDBTMP Then File.Copy(f, UserDataFolder & Path.GetFileName(f))
        Next
        ' Checked again here, after the folder exists, because the value from class initialisation
        ' can be stale. This value decides the old-settings import below.
        ConfigExists = File.Exists(ConfigFileName)
        Try
            mySettings = nucs.JsonSettings.JsonSettings.Load(Of Config)(ConfigFileName)
        Catch ex As Exception
            ' A damaged settings file is put aside and the program starts with the defaults.
            File.Copy(ConfigFileName, ConfigFileName & ".bad", True)
            mySettings = New Config
        End Try
        ' The old pske.xml import runs only when pskexpress.json did not exist, and it runs after
        ' the default settings object is in place.
        If Not ConfigExists Then mySettings.ImportOldXML()
        ' The database gateway and the shared sound object are created here; Sound and MyMixer
        ' refer to one soundAPI instance.
        myData = New DataAccess
        Sound = New soundAPI
        MyMixer = Sound
        ' LocalReportInfo is created before PopulateReporterLocalInfo, which writes into it.
        LocalReportInfo = New LocalInfo
        PopulateReporterLocalInfo()
    End Sub


End Class
