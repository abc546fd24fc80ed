Imports System.Reflection

Partial Friend Class Config
    Inherits nucs.JsonSettings.JsonSettings

    Public Overrides Property FileName As String = ClsGlobal.ConfigFileName

#Region "Macros"
    ''' <summary>
    ''' The first slot of the bank shown on each macro bar: bank number times 10.
    ''' </summary>
    Public MacroIndex As Integer = 0
    Public MacroIndex_sub As Integer = 10
    Public MacroBankNames As String() = {"Bank 1", "Bank 2", "Bank 3", "Bank 4", "Bank 5", "Bank 6", "Bank 7", "Bank 8", "Bank 9", "Bank 10"}
    ''' <summary>
    ''' Row 0 holds each macro's label and row 1 its text, for slots 0 to 99 (ten banks of ten).
    ''' </summary>
    Public MacroDef As String(,) = New String(1, 99) {}
#End Region

#Region "Sound, gains and display"
    Public DeviceInName As String = ""
    Public DevicOutName As String = ""
    ''' <summary>
    ''' Input and output volume; -1 means none stored, and the mixer's own volume is used.
    ''' </summary>
    Public InGain As Double = -1
    Public OutGain As Double = -1
    Public SquelchThreshold As Integer = 300
    Public AutoCQInterval As Integer = 60
    Public TXBufferHeight As Integer = 130
    Public HideGainPanel As Boolean
    Public HideRigControlBar As Boolean
#End Region

#Region "Network and ports"
    ''' <summary>
    ''' DX cluster as host[:port], port 23 when none is given.
    ''' </summary>
    Public ClusterAddress As String = "127.0.0.1:7300"
    Public TenxHost As String = "127.0.0.1"
    Public TenxPort As Integer = 12060
    Public WinKeyCOMPort As String = "None"
    Public Reporter_Enable As Boolean
    Public Reporter_Hostname As String = "report.pskreporter.info"
    Public Reporter_Port As Integer = 4739
    Public Reporter_Callsign As String = ""
    Public Reproter_Grid As String = ""
    Public Reporter_Antenna As String = ""
    Public Reporter_ProgramID As String = "PSKExpressSE"
    Public Reporter_ProgramVersion As String = ""
#End Region

#Region "Web addresses"
    ''' <summary>
    ''' The help page Help > Contents opens, and the file that holds the published version
    ''' ("major.minor.build.revision") Help > Check for Update compares with this one.
    ''' </summary>
    Public HelpURL As String = IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Data", "help.html")
    Public VersionURL As String = "https://country-data.example/pskexpress/pskexpress.version"
    ''' <summary>
    ''' The call-book services (clsQRZXML, clsHamQTH), eQSL's ADIF upload (FlushADIFSymbols adds the
    ''' query), the country-table update's version and SQL script (CheckCountryUpdate); SolarURL,
    ''' the solar data, is in the general settings.
    ''' </summary>
    Public QRZXMLURL As String = "https://xmldata.qrz.com/xml/current/"
    Public HamQTHURL As String = "https://www.hamqth.com/xml.php"
    Public EQSLURL As String = "http://www.eqsl.cc/qslcard/importADIF.cfm"
    Public CountryUpdateVersionURL As String = "https://country-data.example/pskexpress/pske_country_update.version"
    Public CountryUpdateURL As String = "https://www.country-data.example/pskexpress/pske_country_update.txt"
#End Region

#Region "Window positions"
    Public ClusterEditorProps As FormProps
    Public ContestSetupProps As FormProps
    Public DataFormProps As FormProps
    Public ExportTypeProps As FormProps
    Public FloatLogProps As FormProps
    Public FormTableList As FormProps
    Public FormWorkedProps As FormProps
    Public ImportCSVProps As FormProps
    Public InputQueryProps As FormProps
#End Region

    ''' <summary>
    ''' A fresh Config is usable as it is: no text, window position, array, font or colour that the
    ''' program reads is left Nothing. Loading a saved file then overwrites what it holds.
    ''' </summary>
    Public Sub New()
        For Each f As FieldInfo In GetType(Config).GetFields(BindingFlags.Public Or BindingFlags.Instance)
            If f.GetValue(Me) Is Nothing Then
                If f.FieldType Is GetType(String) Then f.SetValue(Me, "")
                If f.FieldType Is GetType(FormProps) Then f.SetValue(Me, New FormProps)
            End If
        Next
        For i As Integer = 0 To 99
            MacroDef(0, i) = "Macro " & (i + 1).ToString
            MacroDef(1, i) = ""
        Next
        AnchorFreqPSK = CType(ClsGlobal.ganchorfreqPSK.Clone, String())
        AnchorFreqRTTY = CType(ClsGlobal.ganchorfreqRTTY.Clone, String())
        AnchorFreqMFSK = CType(ClsGlobal.ganchorfreqMFSK.Clone, String())
        SpectrumScope = CType(ClsGlobal.defaultColorFFT.Clone, Color())
        WaterfallScope = CType(ClsGlobal.defaultColorWater.Clone, Color())
        ScopeLevels = CType(ClsGlobal.defaultWaterIndex.Clone, Integer())
        FormFont = New Font("Arial", 8.25)
        RXFont = New Font("Arial", 10)
        TXFont = New Font("Arial", 10)
        RXColor = Color.White
        RXFontColor = Color.Black
        TXColor = Color.White
        TXFontColor = Color.Black
        FormBackground = SystemColors.Control
        LogLabelFontColor = Color.Black
        LogTextBoxColor = Color.White
        LogTextBoxFontColor = Color.Black
        DataBaseName = ClsGlobal.UserDataFolder & "pskelog.s3db"
        Logname = "LogBook"
        PTTPort = "None"
        TFSKCOMPort = "None"
        SampleFreq = 11025
        CWSpeed = 20
        DigitalGain = 50
        CenterFrequency = 1500
        CursorMarkFreq = 1500
        WaterFallWidth = 3000
        AFCWidth = 50
        AFCLevel = 15
        SoundFIFORX = 12
        SoundFIFOTX = 4
        SerialNumber = 1
        AutoFillRST = True
    End Sub

    Public Function GetAnchorFreq(ByVal typ As EnuFreq, ByVal idx As Integer) As String
        Select Case typ
            Case EnuFreq.PSK
                Return AnchorFreqPSK(idx)
            Case EnuFreq.RTTY
                Return AnchorFreqRTTY(idx)
            Case Else
                Return AnchorFreqMFSK(idx)
        End Select
    End Function

    Public Function GetScopeLevels() As Integer()
        Return ScopeLevels
    End Function

    ''' <summary>
    ''' The spectrum (0-5) and waterfall (0-10) colours as ARGB values, as Color.FromArgb takes them.
    ''' </summary>
    Public Function GetSpectrumScope(ByVal idx As Integer) As Integer
        Return SpectrumScope(idx).ToArgb
    End Function

    Public Function GetWaterFallScope(ByVal idx As Integer) As Integer
        Return WaterfallScope(idx).ToArgb
    End Function
End Class
