' Loads station settings from XML: ParsePersonal and ParseMisc each walk the "entry" children of
' the node given to them. Each entry's name attribute is matched against a fixed set of keys, and
' its inner text is copied into the matching public field of this Config, converted to Boolean,
' Integer or a comma-split array where the field needs it. Entries with unknown names are skipped,
' and if a name repeats, the last value read is kept. The nested FormProps class holds a window's
' position, size, border style and default color pairs, and the two enums give fixed numbers to
' frequency modes and color formats.
Imports System.Drawing.Drawing2D
Imports System.Drawing.Imaging
Imports System.Xml
Imports Microsoft.VisualBasic.FileIO.FileSystem
Imports nucs.JsonSettings

Partial Class Config
    Inherits JsonSettings
    Public Address As String

    ''' <summary>
    ''' Every entry must carry a name attribute, because .Value is read from it directly and a
    ''' missing one raises a NullReferenceException. Values are stored as raw text, with no trimming
    ''' or validation.
    ''' </summary>
    Private Sub ParsePersonal(ByVal node As XmlNode)
        For Each nodeEntry As XmlNode In node.SelectNodes("entry")
            Select Case nodeEntry.Attributes("name").Value
                ' Some XML keys differ from their field names (Zipcode fills ZipCode, EmailAddress
                ' fills Email), so renaming a field means keeping its case label unchanged.
                Case "Zipcode"
                    ZipCode = nodeEntry.InnerText
                Case "WebSite"
                    WebSite = nodeEntry.InnerText
                Case "VP"
                    VP = nodeEntry.InnerText
                Case "TenTen"
                    TenTen = nodeEntry.InnerText
                Case "QTH"
                    QTH = nodeEntry.InnerText
                Case "P070"
                    P070 = nodeEntry.InnerText
                Case "MDG30"
                    MDG30 = nodeEntry.InnerText
                Case "LastName"
                    LastName = nodeEntry.InnerText
                Case "Grid"
                    Grid = nodeEntry.InnerText
                Case "FirstName"
                    FirstName = nodeEntry.InnerText
                Case "EPC"
                    EPC = nodeEntry.InnerText
                Case "EmailAddress"
                    Email = nodeEntry.InnerText
                Case "DMC"
                    DMC = nodeEntry.InnerText
                Case "CWID"
                    CWID = nodeEntry.InnerText
                Case "County"
                    County = nodeEntry.InnerText
                Case "Callsign"
                    Callsign = nodeEntry.InnerText
                Case "Address"
                    Address = nodeEntry.InnerText
            End Select
        Next
    End Sub

    ''' <summary>
    ''' Each If tests one key and ends with Continue For, so at most one assignment runs per entry.
    ''' Boolean.Parse accepts only True or False, in any letter case, and Integer.Parse accepts only
    ''' a whole number. Anything else throws, which ends the loop and leaves the fields read before
    ''' it already set.
    ''' </summary>
    Private Sub ParseMisc(ByVal node As XmlNode)
        For Each nodeEntry As XmlNode In node.SelectNodes("entry")
            ' Splitting on commas turns "7000,14070" into two strings. Empty text still gives a
            ' one-element array holding an empty string.
            If nodeEntry.Attributes("name").Value = "AnchorFreqMFSK" Then AnchorFreqMFSK = nodeEntry.InnerText.Split(","c) : Continue For
            If nodeEntry.Attributes("name").Value = "AnchorFreqRTTY" Then AnchorFreqRTTY = nodeEntry.InnerText.Split(","c) : Continue For
            If nodeEntry.Attributes("name").Value = "AnchorFreqPSK" Then AnchorFreqPSK = nodeEntry.InnerText.Split(","c) : Continue For

            If nodeEntry.Attributes("name").Value = "SwapPanels" Then SwapPanels = Boolean.Parse(nodeEntry.InnerText) : Continue For
            If nodeEntry.Attributes("name").Value = "SlashZero" Then SlashZero = Boolean.Parse(nodeEntry.InnerText) : Continue For
            If nodeEntry.Attributes("name").Value = "ShowUTC" Then ShowUTC = Boolean.Parse(nodeEntry.InnerText) : Continue For
            If nodeEntry.Attributes("name").Value = "ServerPort" Then ServerPort = Integer.Parse(nodeEntry.InnerText) : Continue For

            If nodeEntry.Attributes("name").Value = "MacroLabels" Then MacroLabels = Boolean.Parse(nodeEntry.InnerText) : Continue For
            If nodeEntry.Attributes("name").Value = "LookupType" Then LookUpType = Integer.Parse(nodeEntry.InnerText) : Continue For
            If nodeEntry.Attributes("name").Value = "LocalBackSpace" Then LocalBackSpace = Boolean.Parse(nodeEntry.InnerText) : Continue For
            If nodeEntry.Attributes("name").Value = "FCCLocation" Then FCCLocation = nodeEntry.InnerText : Continue For
            If nodeEntry.Attributes("name").Value = "DistType" Then DistType = Integer.Parse(nodeEntry.InnerText) : Continue For
            If nodeEntry.Attributes("name").Value = "CheckForUpdate" Then CheckForupdate = Boolean.Parse(nodeEntry.InnerText) : Continue For
            ' The key CenterPassband fills CenterInPassband. Keys and field names also differ for
            ' the path and solar-update entries below, so the key and the field must be kept in
            ' step when either changes.
            If nodeEntry.Attributes("name").Value = "CenterPassband" Then CenterInPassband = Boolean.Parse(nodeEntry.InnerText) : Continue For

            If nodeEntry.Attributes("name").Value = "CDDrive" Then CDDrive = nodeEntry.InnerText : Continue For
            If nodeEntry.Attributes("name").Value = "BuckmasterCDPath" Then BuckPath = nodeEntry.InnerText : Continue For
            If nodeEntry.Attributes("name").Value = "AutoSolarUpdate" Then AutoSolar = Boolean.Parse(nodeEntry.InnerText) : Continue For
            If nodeEntry.Attributes("name").Value = "SolarURL" Then SolarURL = nodeEntry.InnerText : Continue For
        Next
    End Sub

    ''' <summary>
    ''' Because each member has an explicit value, each mode keeps its number even if the members
    ''' are reordered.
    ''' </summary>
    Public Enum EnuFreq
        PSK = 0
        RTTY = 1
        MFSK = 2
    End Enum

    Public AutoSolar As Boolean
    Public SwapPanels As Boolean
    Public DistType As Integer
    ''' <summary>
    ''' This default holds only until ParseMisc reads a SolarURL entry, which replaces it with that
    ''' entry's text, even when the text is empty.
    ''' </summary>
    Public SolarURL As String = "https://www.hamqsl.com/solarxml.php"

    Public Callsign As String
    Public County As String
    Public CWID As String
    Public EPC As String
    Public FirstName As String

    Public Grid As String
    Public LastName As String
    Public LookUpType As Integer
    Public P070 As String
    Public QTH As String
    Public ShowUTC As Boolean
    Public CenterInPassband As Boolean
    Public TenTen As String
    Public VP As String
    Public WebSite As String
    Public ZipCode As String

    Public LocalBackSpace As Boolean
    Public SlashZero As Boolean
    Public MacroLabels As Boolean
    Public CheckForupdate As Boolean

    Public FCCLocation As String
    Public BuckPath As String
    Public ServerPort As Integer
    Public MDG30 As String
    Public DMC As String
    Public CDDrive As String

    ''' <summary>
    ''' Geometry starts at zero and the border style starts as Sizable until a caller sets them.
    ''' </summary>
    Class FormProps
        Public top As Integer = 0
        Public left As Integer = 0
        Public height As Integer = 0
        Public width As Integer = 0
        Public BorderStyle As FormBorderStyle = FormBorderStyle.Sizable

        Structure stuColorProps
            Public Forground As System.Drawing.Color
            Public background As System.Drawing.Color
        End Structure
        Public colorNone As stuColorProps
        Public colorP070 As stuColorProps
        Public colorEPC As stuColorProps
        Public colorTenTen As stuColorProps
        Public colorDMC As stuColorProps
        Public color30DMG As stuColorProps

        ''' <summary>
        ''' stuColorProps is a structure, so each color pair is filled in place through its field.
        ''' The same assignment made through a property would change only a copy.
        ''' </summary>
        Public Sub New()
            colorNone.background = Color.White
            colorNone.Forground = Color.Black

            colorP070.background = Color.Red
            colorP070.Forground = Color.White

            colorEPC.background = Color.Yellow
            colorEPC.Forground = Color.Black

            colorTenTen.background = Color.Black
            colorTenTen.Forground = Color.Yellow

            colorDMC.background = Color.LightBlue
            colorDMC.Forground = Color.OrangeRed

            color30DMG.background = Color.Orange
            color30DMG.Forground = Color.Purple
        End Sub
    End Class

    Public Enum ColorFormat
        NamedColor = 0
        ARGBColor = 1
    End Enum
End Class
