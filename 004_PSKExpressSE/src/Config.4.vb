' Copies one XML settings document into the flat public fields of Config, one section at a time.
' Each Parse method gets a section node, walks its "entry" children in document order, and
' switches on each entry's name attribute to set a single field. Text is converted with
' Integer.Parse, Boolean.Parse, ARGBtoColor or StringToFont. Names that no Case lists are skipped,
' so they leave their field as it was. If a name appears twice, the later entry wins. The sections
' can be parsed in any order because no two methods write the same field.
Imports System.Xml

Partial Class Config
    Inherits nucs.JsonSettings.JsonSettings

    ''' <summary>
    ''' Each field keeps its type's default (0, False or Nothing) until a matching entry is parsed,
    ''' so a section with missing entries leaves those defaults in place.
    ''' </summary>
    Public EmailHost As String
    Public EmailPort As Integer
    Public EmailUser As String
    Public EmailPass As String
    Public Band As Integer
    Public EQSLAutoUpload As Boolean
    Public EQSLuser As String
    Public EQSLPass As String
    Public EQSLQTHName As String
    Public AutoClearLogFields As Boolean
    Public AutoFillRST As Boolean
    Public Cluster As Integer
    Public ClusterPassword As String
    Public ClusterUserID As String
    Public AutoFill As Boolean
    Public ShowPreviousWorked As Boolean
    Public ShowLookup As Boolean
    Public AutoFillPrevious As Boolean
    Public DataBaseName As String
    Public FSKInvert As Boolean
    Public PTTDTR As Boolean
    Public PTTPort As String
    Public PTTRTS As Boolean
    Public Logname As String
    Public LogLabelFontColor As Color
    Public LogTextBoxFontColor As Color
    Public LogTextBoxColor As Color
    Public CurrentContest As Integer
    Public ContestActive As Boolean
    Public QRZXMLid As String
    Public QRZXMLpass As String
    Public Hamqthid As String
    Public Hamqthpass As String
    Public SerialNumber As Integer
    ''' <summary>
    ''' This font is filled from the Logging entry named "LogTextBoxFont", not from a form-level
    ''' entry.
    ''' </summary>
    Public FormFont As Font
    Public AutoFillTenTen As Boolean
    Public TFSKCOMPort As String
    Public RadioEnable As Boolean
    Public SoftwarePTT As Boolean
    Public ShowChannelBrowser As Boolean
    Public CenterFrequency As Integer
    Public DigitalMode As Integer
    Public DigitalSpeedPSK As Integer
    Public DigitalSpeedRTTY As Integer
    Public DigitalSpeedMFSK As Integer
    Public DigitalShift As Integer


    ''' <summary>
    ''' ParseDXCluster writes the cluster window's width, top, left and height into this value, one
    ''' member for each matching entry.
    ''' </summary>
    Public DXClusterProps As FormProps

    ''' <summary>
    ''' The Cluster, ClusterUserID and ClusterPassword values are read from this section, not from a
    ''' section of their own.
    ''' </summary>
    Private Sub ParseDXCluster(node As XmlNode)
        For Each n As XmlNode In node.SelectNodes("entry")
            ' An entry with no name attribute makes Attributes("name") return Nothing, so reading
            ' .Value throws; every Parse method in this class does the same.
            Select Case n.Attributes("name").Value
                Case "FormWidth"
                    ' Integer.Parse throws FormatException for text such as "" or "12.5", which
                    ' stops the loop and leaves any later entries of the section unread.
                    DXClusterProps.width = Integer.Parse(n.InnerText)
                Case "FormTop"
                    DXClusterProps.top = Integer.Parse(n.InnerText)
                Case "FormLeft"
                    DXClusterProps.left = Integer.Parse(n.InnerText)
                Case "FormHeight"
                    DXClusterProps.height = Integer.Parse(n.InnerText)
                Case "ClusterUserID"
                    ClusterUserID = n.InnerText
                Case "ClusterPassword"
                    ClusterPassword = n.InnerText
                Case "Cluster"
                    Cluster = Integer.Parse(n.InnerText)
            End Select
        Next

    End Sub

    Private Sub ParseEmail(node As XmlNode)
        For Each n As XmlNode In node.SelectNodes("entry")
            Select Case n.Attributes("name").Value
                ' The stored entry is named "EmailUserID", but it fills EmailUser.
                Case "EmailUserID"
                    EmailUser = n.InnerText
                Case "EmailPort"
                    EmailPort = Integer.Parse(n.InnerText)
                Case "EmailPass"
                    EmailPass = n.InnerText
                Case "EmailHost"
                    EmailHost = n.InnerText
            End Select
        Next

    End Sub

    Private Sub ParseEQSL(node As XmlNode)
        For Each n As XmlNode In node.SelectNodes("entry")
            Select Case n.Attributes("name").Value
                Case "EQSLUserID"
                    EQSLuser = n.InnerText
                Case "EQSLQTHName"
                    EQSLQTHName = n.InnerText
                Case "EQSLPassword"
                    EQSLPass = n.InnerText
                Case "EQSLAutoUpload"
                    ' Boolean.Parse accepts "True" or "False" in any letter case, with surrounding
                    ' whitespace. Any other text, such as "1" or "yes", throws.
                    EQSLAutoUpload = Boolean.Parse(n.InnerText)
            End Select
        Next

    End Sub

    Private Sub ParseSound(node As XmlNode)
        For Each n As XmlNode In node.SelectNodes("entry")
            Select Case n.Attributes("name").Value
                Case "FSKInvert"
                    FSKInvert = Boolean.Parse(n.InnerText)
                ' Entry names with a slash are compared as literal strings, not as XPath, so the
                ' name attribute must be exactly "DigitalSpeed/RTTY".
                Case "DigitalSpeed/RTTY"
                    DigitalSpeedRTTY = Integer.Parse(n.InnerText)
                Case "DigitalSpeed/PSK"
                    DigitalSpeedPSK = Integer.Parse(n.InnerText)
                Case "DigitalShift"
                    DigitalShift = Integer.Parse(n.InnerText)
                Case "DigitalMode"
                    DigitalMode = Integer.Parse(n.InnerText)
                Case "DigitalSpeed/MFSK"
                    DigitalSpeedMFSK = Integer.Parse(n.InnerText)
                Case "TFSKCOMPort"
                    TFSKCOMPort = n.InnerText
            End Select
        Next

    End Sub

    ''' <summary>
    ''' These entry names are the same ones ParseQRZ uses, so the caller must pass the HamQTH
    ''' section node here and the QRZ section node there.
    ''' </summary>
    Private Sub ParseHamQTH(node As XmlNode)
        For Each n As XmlNode In node.SelectNodes("entry")
            Select Case n.Attributes("name").Value
                Case "XMLPassword"
                    Hamqthpass = n.InnerText
                Case "XMLID"
                    Hamqthid = n.InnerText
            End Select
        Next

    End Sub

    Private Sub ParseLogging(node As XmlNode)
        For Each n As XmlNode In node.SelectNodes("entry")
            Select Case n.Attributes("name").Value
                Case "LogTextBoxFontColor"
                    ' ARGBtoColor turns the stored text into a Color, and the three colour entries
                    ' in this section all go through it.
                    LogTextBoxFontColor = ARGBtoColor(n.InnerText)
                Case "LogTextBoxFont"
                    FormFont = StringToFont(n.InnerText)
                ' The name is spelled "LogTextboxColor" with a lower-case b. Select Case compares
                ' strings case-sensitively under the default Option Compare Binary, so
                ' "LogTextBoxColor" would be skipped.
                Case "LogTextboxColor"
                    LogTextBoxColor = ARGBtoColor(n.InnerText)
                Case "LogName"
                    Logname = n.InnerText
                Case "LogLabelFontColor"
                    LogLabelFontColor = ARGBtoColor(n.InnerText)
                Case "DatabaseName"
                    DataBaseName = n.InnerText
                Case "Band"
                    Band = Integer.Parse(n.InnerText)
                ' The lower-case "ten" in "AutoFillTenten" must match the stored entry exactly.
                Case "AutoFillTenten"
                    AutoFillTenTen = Boolean.Parse(n.InnerText)
                Case "AutoFillRST"
                    AutoFillRST = Boolean.Parse(n.InnerText)
                Case "AutoFillPrevious"
                    AutoFillPrevious = Boolean.Parse(n.InnerText)
                ' Select Case matches whole strings, so "AutoFill" never catches "AutoFillRST" or
                ' "AutoFillPrevious", whatever order the Cases are in.
                Case "AutoFill"
                    AutoFill = Boolean.Parse(n.InnerText)
                Case "AutoClearLogFields"
                    AutoClearLogFields = Boolean.Parse(n.InnerText)
            End Select
        Next

    End Sub

    ''' <summary>
    ''' The QRZ credentials use the same XMLID/XMLPassword entry names as HamQTH, but they are
    ''' written into the separate QRZXML fields.
    ''' </summary>
    Private Sub ParseQRZ(node As XmlNode)
        For Each n As XmlNode In node.SelectNodes("entry")
            Select Case n.Attributes("name").Value
                Case "XMLPassword"
                    QRZXMLpass = n.InnerText
                Case "XMLID"
                    QRZXMLid = n.InnerText
            End Select
        Next

    End Sub

    Private Sub ParseRadio(node As XmlNode)
        For Each n As XmlNode In node.SelectNodes("entry")
            Select Case n.Attributes("name").Value
                ' "Enabled" sets RadioEnable and "CenterFreq" sets CenterFrequency, so the section
                ' node alone tells these apart from similar names elsewhere.
                Case "Enabled"
                    RadioEnable = Boolean.Parse(n.InnerText)
                Case "CenterFreq"
                    CenterFrequency = Integer.Parse(n.InnerText)
            End Select
        Next

    End Sub

    Private Sub ParseContest(node As XmlNode)
        For Each n As XmlNode In node.SelectNodes("entry")
            Select Case n.Attributes("name").Value
                ' SerialNumber comes back as whatever integer was stored. This parse does not
                ' reset it or range-check it.
                Case "SerialNumber"
                    SerialNumber = Integer.Parse(n.InnerText)
                Case "CurrentContest"
                    CurrentContest = Integer.Parse(n.InnerText)
                Case "ContestActive"
                    ContestActive = Boolean.Parse(n.InnerText)
            End Select
        Next

    End Sub

    ''' <summary>
    ''' Only the three Show flags are read here. Window positions for the cluster form come from
    ''' ParseDXCluster instead.
    ''' </summary>
    Private Sub ParseForms(node As XmlNode)
        For Each n As XmlNode In node.SelectNodes("entry")
            Select Case n.Attributes("name").Value
                Case "ShowPreviousWorked"
                    ShowPreviousWorked = Boolean.Parse(n.InnerText)
                Case "ShowChannelBrowser"
                    ShowChannelBrowser = Boolean.Parse(n.InnerText)
                Case "ShowLookup"
                    ShowLookup = Boolean.Parse(n.InnerText)
            End Select
        Next
    End Sub

    Private Sub ParsePTT(node As XmlNode)
        For Each n As XmlNode In node.SelectNodes("entry")
            Select Case n.Attributes("name").Value
                ' "Software" sets SoftwarePTT, while "RTS" and "DTR" each set their own flag.
                ' Several of these can be True at the same time, because this method does not make
                ' them exclusive.
                Case "Software"
                    SoftwarePTT = Boolean.Parse(n.InnerText)
                Case "RTS"
                    PTTRTS = Boolean.Parse(n.InnerText)
                Case "Port"
                    PTTPort = n.InnerText
                Case "DTR"
                    PTTDTR = Boolean.Parse(n.InnerText)
            End Select
        Next
    End Sub

End Class
