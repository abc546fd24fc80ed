' Loads radio, sound, display and serial-port settings from XML sections into the public fields of
' this JsonSettings-derived class. Each Parse method receives one section node, walks its "entry"
' children and uses the entry's "name" attribute to choose which field receives the parsed inner
' text. ARGBtoColor and StringToFont turn stored text back into Color and Font values for the
' buffer and form sections. The three color and level arrays must already be allocated before
' ParseAdvanced runs, because it writes elements by index and never creates the arrays.
Option Explicit On
Option Strict On

Imports System.ComponentModel
Imports nucs.JsonSettings
Imports System.Xml

Partial Class Config
    Inherits JsonSettings

    ''' <summary>
    ''' ParseForm fills this from the entry named "MainFormWindowState", kept as a plain integer
    ''' rather than an enum.
    ''' </summary>
    Public WindowsState As Integer

    Public RadioPanelState As Boolean

    Public ControlPanelState As Boolean

    Public CWSpeed As Integer

    Public SampleFreq As Integer

    Public TXOffset As Integer

    Public ATC As Boolean

    Public OffsetTiming As Integer

    Public NotchWidth As Integer

    ''' <summary>
    ''' ParseTNC copies the port name and parity text as they stand, with no check; the baud, data
    ''' bits, stop bits, RTS and DTR values are parsed.
    ''' </summary>
    Public TNCPortName As String

    Public TNCBaud As Integer

    Public TNCBits As Integer

    Public TNCParity As String

    Public TNCStop As Integer

    Public TNCRTSEnable As Boolean

    Public TNCDTREnable As Boolean

    Public DeviceIn As Integer

    ''' <summary>
    ''' ParseAdvanced sets this from "MarkFreq", and ShowCursorMark from "ShowMarkFreq", so the
    ''' field and entry names do not match.
    ''' </summary>
    Public CursorMarkFreq As Integer

    Public ShowCursorMark As Boolean

    Public MacroHints As Boolean

    Public DeviceOut As Integer

    ''' <summary>
    ''' Filled through StringToFont by ParseBuffers; it keeps its earlier value, possibly Nothing,
    ''' when the buffers section has no "RXFont" entry.
    ''' </summary>
    Public RXFont As Font

    Public RXFontColor As Color

    Public HighlightCQ As Boolean

    Public RXColor As Color

    Public TXFont As Font

    Public TXFontColor As Color

    Public TXColor As Color

    Public VistaAlt As Boolean

    Public FormBackground As Color

    Public DigitalGain As Integer

    Public WaterFallType As Integer

    Public WaterFallFFTType As Integer

    Public TXRXNet As Boolean

    Public AFC As Boolean

    Public WaterFallWidth As Integer

    Public FilterSelection As Integer

    Public HPFilter As Boolean

    ''' <summary>
    ''' ParseAdvanced reads this from the entry named "RTTYFFT".
    ''' </summary>
    Public RTTYDemod As Integer

    Public AGC As Boolean

    Public ShowSync As Boolean

    Public ShowErrMsg As Boolean

    ''' <summary>
    ''' ParseAdvanced fills the two FIFO fields from "FIFORX" and "FIFOTX".
    ''' </summary>
    Public SoundFIFORX As Integer

    Public SoundFIFOTX As Integer

    Public MFSKSquelch As Boolean

    Public MFSKFrequency As Boolean

    Public AFCWidth As Integer

    Public AFCLevel As Integer

    ''' <summary>
    ''' ParseAdvanced writes indexes 0 to 5, so this needs at least 6 entries.
    ''' </summary>
    Public SpectrumScope() As Color

    ''' <summary>
    ''' ParseAdvanced writes indexes 0 to 10, so this needs at least 11 entries.
    ''' </summary>
    Public WaterfallScope() As Color

    ''' <summary>
    ''' ParseAdvanced writes indexes 0 to 5 here, so this needs at least 6 entries.
    ''' </summary>
    Public ScopeLevels() As Integer


    ''' <summary>
    ''' Reads the advanced section: FIFO sizes, display flags, AFC and AGC settings, and the
    ''' spectrum, waterfall and dB level arrays.
    ''' </summary>
    Private Sub ParseAdvanced(node As XmlNode)

        Dim nodeList = node.SelectNodes("entry")

        For Each item As XmlNode In nodeList
            ' Names that match no case are skipped. If a name appears twice, the later entry wins.
            ' Fields with no entry keep their values. An entry without a "name" attribute fails on
            ' .Value, and text that Integer.Parse or Boolean.Parse rejects throws, which stops the
            ' whole section.
            Select Case item.Attributes("name").Value
                Case "FIFOTX"
                    SoundFIFOTX = Integer.Parse(item.InnerText)
                Case "FIFORX"
                    SoundFIFORX = Integer.Parse(item.InnerText)
                Case "ShowSync"
                    ShowSync = Boolean.Parse(item.InnerText)
                Case "ShowErrMsg"
                    ShowErrMsg = Boolean.Parse(item.InnerText)
                Case "ShowMarkFreq"
                    ShowCursorMark = Boolean.Parse(item.InnerText)
                Case "RTTYFFT"
                    RTTYDemod = Integer.Parse(item.InnerText)
                Case "MFSKSquelch"
                    MFSKSquelch = Boolean.Parse(item.InnerText)
                Case "MFSKFrequency"
                    MFSKFrequency = Boolean.Parse(item.InnerText)
                Case "MacroHints"
                    MacroHints = Boolean.Parse(item.InnerText)
                Case "HPFilter"
                    HPFilter = Boolean.Parse(item.InnerText)
                Case "MarkFreq"
                    CursorMarkFreq = Integer.Parse(item.InnerText)
                Case "AFCLevel"
                    AFCLevel = Integer.Parse(item.InnerText)
                Case "AFCWidth"
                    AFCWidth = Integer.Parse(item.InnerText)
                Case "AGC"
                    AGC = Boolean.Parse(item.InnerText)
                Case "SpectrumLevel0"
                    ' The single-integer FromArgb overload reads packed ARGB with alpha in the
                    ' high byte, so -1 gives opaque white.
                    SpectrumScope(0) = Color.FromArgb(Integer.Parse(item.InnerText))
                Case "SpectrumLevel1"
                    SpectrumScope(1) = Color.FromArgb(Integer.Parse(item.InnerText))
                Case "SpectrumLevel2"
                    SpectrumScope(2) = Color.FromArgb(Integer.Parse(item.InnerText))
                Case "SpectrumLevel3"
                    SpectrumScope(3) = Color.FromArgb(Integer.Parse(item.InnerText))
                Case "SpectrumLevel4"
                    SpectrumScope(4) = Color.FromArgb(Integer.Parse(item.InnerText))
                Case "SpectrumLevel5"
                    SpectrumScope(5) = Color.FromArgb(Integer.Parse(item.InnerText))
                Case "WaterfallLevel0"
                    WaterfallScope(0) = Color.FromArgb(Integer.Parse(item.InnerText))
                Case "WaterfallLevel1"
                    WaterfallScope(1) = Color.FromArgb(Integer.Parse(item.InnerText))
                Case "WaterfallLevel2"
                    WaterfallScope(2) = Color.FromArgb(Integer.Parse(item.InnerText))
                Case "WaterfallLevel3"
                    WaterfallScope(3) = Color.FromArgb(Integer.Parse(item.InnerText))
                Case "WaterfallLevel4"
                    WaterfallScope(4) = Color.FromArgb(Integer.Parse(item.InnerText))
                Case "WaterfallLevel5"
                    WaterfallScope(5) = Color.FromArgb(Integer.Parse(item.InnerText))
                Case "WaterfallLevel6"
                    WaterfallScope(6) = Color.FromArgb(Integer.Parse(item.InnerText))
                Case "WaterfallLevel7"
                    WaterfallScope(7) = Color.FromArgb(Integer.Parse(item.InnerText))
                Case "WaterfallLevel8"
                    WaterfallScope(8) = Color.FromArgb(Integer.Parse(item.InnerText))
                Case "WaterfallLevel9"
                    WaterfallScope(9) = Color.FromArgb(Integer.Parse(item.InnerText))
                Case "WaterfallLevel10"
                    WaterfallScope(10) = Color.FromArgb(Integer.Parse(item.InnerText))
                ' The "WaterfalldbLevel" entries fill ScopeLevels, not WaterfallScope, so the
                ' waterfall colors and these levels are separate arrays of different lengths.
                Case "WaterfalldbLevel0"
                    ScopeLevels(0) = Integer.Parse(item.InnerText)
                Case "WaterfalldbLevel1"
                    ScopeLevels(1) = Integer.Parse(item.InnerText)
                Case "WaterfalldbLevel2"
                    ScopeLevels(2) = Integer.Parse(item.InnerText)
                Case "WaterfalldbLevel3"
                    ScopeLevels(3) = Integer.Parse(item.InnerText)
                Case "WaterfalldbLevel4"
                    ScopeLevels(4) = Integer.Parse(item.InnerText)
                Case "WaterfalldbLevel5"
                    ScopeLevels(5) = Integer.Parse(item.InnerText)
            End Select
        Next

    End Sub

    ''' <summary>
    ''' Reads the serial TNC section. Like the other Parse methods, it skips names it does not know.
    ''' </summary>
    Private Sub ParseTNC(node As XmlNode)

        Dim nodeList = node.SelectNodes("entry")

        For Each item As XmlNode In nodeList
            Select Case item.Attributes("name").Value
                Case "StopBits"
                    TNCStop = Integer.Parse(item.InnerText)
                Case "RTS"
                    TNCRTSEnable = Boolean.Parse(item.InnerText)
                Case "PortName"
                    TNCPortName = item.InnerText
                Case "Parity"
                    TNCParity = item.InnerText
                Case "DTR"
                    TNCDTREnable = Boolean.Parse(item.InnerText)
                Case "DataBits"
                    TNCBits = Integer.Parse(item.InnerText)
                Case "Baud"
                    TNCBaud = Integer.Parse(item.InnerText)
            End Select
        Next

    End Sub

    ''' <summary>
    ''' Reads the receive and transmit buffer look. Colors go through ARGBtoColor and fonts through
    ''' StringToFont, so their text must follow those formats or the call throws.
    ''' </summary>
    Private Sub ParseBuffers(node As XmlNode)

        Dim nodeList = node.SelectNodes("entry")

        For Each item As XmlNode In nodeList
            Select Case item.Attributes("name").Value
                Case "TXFontColor"
                    TXFontColor = ARGBtoColor(item.InnerText)
                Case "TXFont"
                    TXFont = StringToFont(item.InnerText)
                Case "TXColor"
                    TXColor = ARGBtoColor(item.InnerText)
                Case "RXFontColor"
                    RXFontColor = ARGBtoColor(item.InnerText)
                Case "RXFont"
                    RXFont = StringToFont(item.InnerText)
                Case "RXColor"
                    RXColor = ARGBtoColor(item.InnerText)
                Case "HighlightCQ"
                    HighlightCQ = Boolean.Parse(item.InnerText)
            End Select
        Next

    End Sub

    ''' <summary>
    ''' Uses the registered Font type converter, so the string must be in the form its
    ''' ConvertToString produces: a family name, then the size with its unit, then an optional
    ''' style.
    ''' </summary>
    Private Function StringToFont(arg As String) As Font
        Return CType(TypeDescriptor.GetConverter(GetType(Font)).ConvertFromString(arg), Font)
    End Function

    ''' <summary>
    ''' Reads the modem section: sample rate, offsets, notch width, gain, CW speed and the ATC flag.
    ''' </summary>
    Private Sub ParseMMVARI(node As XmlNode)

        Dim nodeList = node.SelectNodes("entry")

        For Each item As XmlNode In nodeList
            Select Case item.Attributes("name").Value
                Case "TXOffset"
                    TXOffset = Integer.Parse(item.InnerText)
                Case "SampleFreq"
                    SampleFreq = Integer.Parse(item.InnerText)
                Case "OffsetTiming"
                    OffsetTiming = Integer.Parse(item.InnerText)
                Case "NotchWidth"
                    NotchWidth = Integer.Parse(item.InnerText)
                Case "DigitalGain"
                    DigitalGain = Integer.Parse(item.InnerText)
                Case "CWSpeed"
                    CWSpeed = Integer.Parse(item.InnerText)
                Case "ATC"
                    ATC = Boolean.Parse(item.InnerText)
            End Select
        Next

    End Sub

    ''' <summary>
    ''' Reads the sound card section: input and output device numbers, kept as plain integers, and
    ''' the VistaAlt flag.
    ''' </summary>
    Private Sub ParseSoundCard(node As XmlNode)

        Dim nodeList = node.SelectNodes("entry")

        For Each item As XmlNode In nodeList
            Select Case item.Attributes("name").Value
                Case "VistaAlt"
                    VistaAlt = Boolean.Parse(item.InnerText)
                Case "DeviceOut"
                    DeviceOut = Integer.Parse(item.InnerText)
                Case "DeviceIn"
                    DeviceIn = Integer.Parse(item.InnerText)
            End Select
        Next

    End Sub

    ''' <summary>
    ''' Reads the waterfall section. "FTType" sets WaterFallFFTType, "NET" sets TXRXNet and "Filter"
    ''' sets FilterSelection.
    ''' </summary>
    Private Sub ParseWaterfall(node As XmlNode)

        Dim nodeList = node.SelectNodes("entry")

        For Each item As XmlNode In nodeList
            Select Case item.Attributes("name").Value
                Case "Width"
                    WaterFallWidth = Integer.Parse(item.InnerText)
                Case "Type"
                    WaterFallType = Integer.Parse(item.InnerText)
                Case "FTType"
                    WaterFallFFTType = Integer.Parse(item.InnerText)
                Case "NET"
                    TXRXNet = Boolean.Parse(item.InnerText)
                Case "Filter"
                    FilterSelection = Integer.Parse(item.InnerText)
                Case "AFC"
                    AFC = Boolean.Parse(item.InnerText)
            End Select
        Next

    End Sub

    ''' <summary>
    ''' Reads the main form section: window state, the two panel flags, and the background color
    ''' through ARGBtoColor.
    ''' </summary>
    Private Sub ParseForm(node As XmlNode)

        Dim nodeList = node.SelectNodes("entry")

        For Each item As XmlNode In nodeList
            Select Case item.Attributes("name").Value
                Case "MainFormWindowState"
                    WindowsState = Integer.Parse(item.InnerText)
                Case "RadioPanelState"
                    RadioPanelState = Boolean.Parse(item.InnerText)
                Case "ControlPanelState"
                    ControlPanelState = Boolean.Parse(item.InnerText)
                Case "FormBackground"
                    FormBackground = ARGBtoColor(item.InnerText)
            End Select
        Next

    End Sub

    ''' <summary>
    ''' Parses a colon-separated color string whose first part chooses the form. Only the text
    ''' "NamedColor" selects the named branch; any other first part is treated as numeric ARGB.
    ''' </summary>
    Private Function ARGBtoColor(args As String) As Color
        Dim values = args.Split(":"c)

        Dim result As Color

        ' For "NamedColor:Red", values(1) is "Red", and ColorConverter resolves it to the known
        ' color.
        If values(0) = "NamedColor" Then
            Dim conv As New ColorConverter
            result = CType(conv.ConvertFromString(values(1)), Color)
        Else
            ' For "ARGB:255:10:20:30", the values are alpha 255, red 10, green 20 and blue 30.
            ' Fewer than five parts makes the indexing throw, and FromArgb rejects any part
            ' outside 0 to 255.
            Dim Alpha = Integer.Parse(values(1))
            Dim Red = Integer.Parse(values(2))
            Dim Green = Integer.Parse(values(3))
            Dim Blue = Integer.Parse(values(4))

            result = Color.FromArgb(Alpha, Red, Green, Blue)
        End If

        Return result
    End Function

End Class
