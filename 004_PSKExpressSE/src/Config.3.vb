' Reads settings from XML sections into the fields of this settings class, which derives from the
' JsonSettings base type. Each of the three private parsers takes one section node and walks its
' direct "entry" children. It dispatches on each entry's "name" attribute and writes the entry's
' text, converted where needed, into the matching field. Window layouts go into FormProps fields,
' auto-CQ options go into the AutoCQ fields, and the award setting goes into DigitalAwardDirector.
' Entries with names the parsers do not recognise are ignored, and a field with no entry keeps
' whatever value it already held.
Imports System.Xml

Partial Friend Class Config
    Inherits nucs.JsonSettings.JsonSettings
    ''' <summary>
    ''' These auto-CQ options are set only by ParseAutoCQ. The port and wave-file values are stored
    ''' exactly as read, with no validation.
    ''' </summary>
    Public AutoCQMacro As Integer
    Public AutoCQAlert As Integer
    Public AutoCQPort As String
    Public AutoCQRTS As Boolean
    Public AutoCQDTR As Boolean
    Public AutoCQWaveFile As String

    ''' <summary>
    ''' Set by ParseAwards from the entry named "DigitalAwardDriector", spelled exactly as in that
    ''' Case.
    ''' </summary>
    Public DigitalAwardDirector As String

    ''' <summary>
    ''' Each FormProps field receives its top, left, height and width values from ParseWindows.
    ''' Several of them are given only some of those four values there.
    ''' </summary>
    Public ProgressProps As FormProps
    Public PWorkProps As FormProps
    Public SoundConfigProps As FormProps
    Public PersonalConfigProps As FormProps
    Public MisConfigProps As FormProps
    Public MacroEditorProps As FormProps
    Public LookupConfigProps As FormProps
    Public LogTableProps As FormProps
    Public RigSetupProps As FormProps
    Public PSKBrowserProps As FormProps
    Public FormFENVIDEXProps As FormProps
    Public LookupFormProps As FormProps
    Public FormAdvanceProps As FormProps
    Public MainFormProps As FormProps
    Public ExceptionProps As FormProps
    Public DisplayProps As FormProps
    Public ClusterConfigProps As FormProps
    Public AutoCQProps As FormProps
    ''' <summary>
    ''' Each matched entry overwrites one member of one FormProps field. If the same name appears
    ''' twice, the later entry in document order wins. One bad value throws out of the loop, so
    ''' entries after it are not applied.
    ''' </summary>
    Private Sub ParseWindows(ByVal node As XmlNode)
        ' "entry" is a relative XPath, so only direct children of node are visited, not deeper
        ' descendants.
        Dim list As XmlNodeList = node.SelectNodes("entry")
        For Each e As XmlNode In list
            ' A missing "name" attribute makes the indexer return Nothing, and reading Value then
            ' throws. Under the default binary Option Compare the match is case-sensitive, and
            ' there is no Case Else, so unknown names fall through silently.
            Select Case e.Attributes("name").Value
                Case "logtableTop"
                    ' For example, <entry name="logtableTop">120</entry> sets LogTableProps.top to
                    ' 120. Int32.Parse accepts surrounding whitespace, but text such as "120.5"
                    ' throws a FormatException, and values beyond the Int32 range throw an
                    ' OverflowException.
                    LogTableProps.top = Int32.Parse(e.InnerText)
                Case "logtableLeft"
                    LogTableProps.left = Int32.Parse(e.InnerText)
                Case "logtableHeight"
                    LogTableProps.height = Int32.Parse(e.InnerText)
                Case "logtableWidth"
                    LogTableProps.width = Int32.Parse(e.InnerText)
                Case "Form1Top"
                    MainFormProps.top = Int32.Parse(e.InnerText)
                Case "Form1Left"
                    MainFormProps.left = Int32.Parse(e.InnerText)
                Case "Form1Height"
                    MainFormProps.height = Int32.Parse(e.InnerText)
                Case "Form1Width"
                    MainFormProps.width = Int32.Parse(e.InnerText)
                Case "SoundConfigTop"
                    SoundConfigProps.top = Int32.Parse(e.InnerText)
                ' The key ends in a lowercase "left", and matching is exact, so an entry named
                ' "SoundConfigLeft" would be skipped.
                Case "SoundConfigleft"
                    SoundConfigProps.left = Int32.Parse(e.InnerText)
                Case "SoundConfigHeight"
                    SoundConfigProps.height = Int32.Parse(e.InnerText)
                Case "SoundConfigWidth"
                    SoundConfigProps.width = Int32.Parse(e.InnerText)
                Case "frmAdvancedTop"
                    FormAdvanceProps.top = Int32.Parse(e.InnerText)
                Case "frmAdvancedLeft"
                    FormAdvanceProps.left = Int32.Parse(e.InnerText)
                Case "frmAdvancedHeight"
                    FormAdvanceProps.height = Int32.Parse(e.InnerText)
                Case "frmAdvancedWidth"
                    FormAdvanceProps.width = Int32.Parse(e.InnerText)
                Case "MiscConfigTop"
                    MisConfigProps.top = Int32.Parse(e.InnerText)
                Case "MiscConfigleft"
                    MisConfigProps.left = Int32.Parse(e.InnerText)
                Case "MiscConfigHeight"
                    MisConfigProps.height = Int32.Parse(e.InnerText)
                Case "MiscConfigWidth"
                    MisConfigProps.width = Int32.Parse(e.InnerText)
                Case "frmFENVIDEXTop"
                    FormFENVIDEXProps.top = Int32.Parse(e.InnerText)
                Case "frmFENVIDEXLeft"
                    FormFENVIDEXProps.left = Int32.Parse(e.InnerText)
                Case "frmFENVIDEXHeight"
                    FormFENVIDEXProps.height = Int32.Parse(e.InnerText)
                Case "frmFENVIDEXWidth"
                    FormFENVIDEXProps.width = Int32.Parse(e.InnerText)
                Case "ProgressFormTop"
                    ProgressProps.top = Int32.Parse(e.InnerText)
                Case "ProgressFormLeft"
                    ProgressProps.left = Int32.Parse(e.InnerText)
                Case "ProgressFormHeight"
                    ProgressProps.height = Int32.Parse(e.InnerText)
                Case "ProgressFormWidth"
                    ProgressProps.width = Int32.Parse(e.InnerText)
                Case "ExceptionHandlerTop"
                    ExceptionProps.top = Int32.Parse(e.InnerText)
                Case "ExceptionHandlerLeft"
                    ExceptionProps.left = Int32.Parse(e.InnerText)
                Case "ExceptionHandlerHeight"
                    ExceptionProps.height = Int32.Parse(e.InnerText)
                Case "ExceptionHandlerWidth"
                    ExceptionProps.width = Int32.Parse(e.InnerText)
                Case "MacroEditorTop"
                    MacroEditorProps.top = Int32.Parse(e.InnerText)
                Case "MacroEditorLeft"
                    MacroEditorProps.left = Int32.Parse(e.InnerText)
                Case "MacroEditorHeight"
                    MacroEditorProps.height = Int32.Parse(e.InnerText)
                Case "MacroEditorWidth"
                    MacroEditorProps.width = Int32.Parse(e.InnerText)
                ' Only the left and top values are read for RigSetupProps, so its height and width
                ' are never set here.
                Case "FrmRigSetupLeft"
                    RigSetupProps.left = Int32.Parse(e.InnerText)
                Case "FrmRigSetupTop"
                    RigSetupProps.top = Int32.Parse(e.InnerText)
                ' The key spelling "PersonalCocnfig" must match the stored files exactly, so
                ' changing it would stop those entries from loading.
                Case "PersonalCocnfigTop"
                    PersonalConfigProps.top = Int32.Parse(e.InnerText)
                Case "PersonalCocnfigLeft"
                    PersonalConfigProps.left = Int32.Parse(e.InnerText)
                Case "PersonalCocnfigHeight"
                    PersonalConfigProps.height = Int32.Parse(e.InnerText)
                Case "PersonalCocnfigWidth"
                    PersonalConfigProps.width = Int32.Parse(e.InnerText)
                Case "LookpConfigTop"
                    LookupConfigProps.top = Int32.Parse(e.InnerText)
                Case "LookpConfigLeft"
                    LookupConfigProps.left = Int32.Parse(e.InnerText)
                Case "LookpConfigHeight"
                    LookupConfigProps.height = Int32.Parse(e.InnerText)
                Case "LookpConfigWidth"
                    LookupConfigProps.width = Int32.Parse(e.InnerText)
                Case "ClusterConfigTop"
                    ClusterConfigProps.top = Int32.Parse(e.InnerText)
                Case "ClusterConfigLeft"
                    ClusterConfigProps.left = Int32.Parse(e.InnerText)
                Case "ClusterConfigHeight"
                    ClusterConfigProps.height = Int32.Parse(e.InnerText)
                Case "ClusterConfigWidth"
                    ClusterConfigProps.width = Int32.Parse(e.InnerText)
                ' As with the rig setup window, AutoCQProps gets only top and left from this
                ' parser.
                Case "AutoCQSetupTop"
                    AutoCQProps.top = Int32.Parse(e.InnerText)
                Case "AutoCQSetupLeft"
                    AutoCQProps.left = Int32.Parse(e.InnerText)
                Case "DisplayPropertiesTop"
                    DisplayProps.top = Int32.Parse(e.InnerText)
                Case "DisplayPropertiesLeft"
                    DisplayProps.left = Int32.Parse(e.InnerText)
                Case "DisplayPropertiesHeight"
                    DisplayProps.height = Int32.Parse(e.InnerText)
                Case "DisplayPropertiesWidth"
                    DisplayProps.width = Int32.Parse(e.InnerText)
                Case "pworkTop"
                    PWorkProps.top = Int32.Parse(e.InnerText)
                Case "pworkLeft"
                    PWorkProps.left = Int32.Parse(e.InnerText)
                Case "pworkHeight"
                    PWorkProps.height = Int32.Parse(e.InnerText)
                Case "pworkWidth"
                    PWorkProps.width = Int32.Parse(e.InnerText)
                Case "frmPSKBrowserTop"
                    PSKBrowserProps.top = Int32.Parse(e.InnerText)
                Case "frmPSKBrowserLeft"
                    PSKBrowserProps.left = Int32.Parse(e.InnerText)
                Case "frmPSKBrowserHeight"
                    PSKBrowserProps.height = Int32.Parse(e.InnerText)
                Case "frmPSKBrowserWidth"
                    PSKBrowserProps.width = Int32.Parse(e.InnerText)
                Case "frmlookTop"
                    LookupFormProps.top = Int32.Parse(e.InnerText)
                Case "frmlookLeft"
                    LookupFormProps.left = Int32.Parse(e.InnerText)
                Case "frmlookHeight"
                    LookupFormProps.height = Int32.Parse(e.InnerText)
                ' The width key ends in "Widtrh", not "Width", and an entry must use this exact
                ' spelling to set LookupFormProps.width.
                Case "frmlookWidtrh"
                    LookupFormProps.width = Int32.Parse(e.InnerText)
                ' These capitalised names feed the same LogTableProps members as the "logtable..."
                ' cases above. When both spellings are present, whichever entry comes later in the
                ' document decides the value.
                Case "LogtableTop"
                    LogTableProps.top = Int32.Parse(e.InnerText)
                Case "LogtableLeft"
                    LogTableProps.left = Int32.Parse(e.InnerText)
                Case "LogtableHeight"
                    LogTableProps.height = Int32.Parse(e.InnerText)
                Case "LogtableWidth"
                    LogTableProps.width = Int32.Parse(e.InnerText)
            End Select
        Next
    End Sub


    ''' <summary>
    ''' Same entry-dispatch pattern as ParseWindows, applied to the six auto-CQ fields. An unknown
    ''' name is skipped, and a malformed value throws and stops the loop.
    ''' </summary>
    Private Sub ParseAutoCQ(ByVal node As XmlNode)
        Dim list As XmlNodeList = node.SelectNodes("entry")
        For Each e As XmlNode In list
            Select Case e.Attributes("name").Value
                Case "AutoCQWaveFile"
                    ' Any text, including an empty string, is accepted as-is for the wave file and
                    ' the port.
                    AutoCQWaveFile = e.InnerText
                Case "AutoCQRTS"
                    ' Boolean.Parse accepts "True" or "False" in any letter case with surrounding
                    ' whitespace. Values such as "1" or "yes" throw a FormatException.
                    AutoCQRTS = Boolean.Parse(e.InnerText)
                Case "AutoCQPort"
                    AutoCQPort = e.InnerText
                Case "AutoCQMacro"
                    ' The macro and alert values must be integer text within the Int32 range, or
                    ' the parse throws.
                    AutoCQMacro = Int32.Parse(e.InnerText)
                Case "AutoCQAlert"
                    AutoCQAlert = Int32.Parse(e.InnerText)
                Case "AutoCQDTR"
                    AutoCQDTR = Boolean.Parse(e.InnerText)
            End Select
        Next
    End Sub
    ''' <summary>
    ''' Only one entry name is recognised in this section, and every other entry is ignored.
    ''' </summary>
    Private Sub ParseAwards(ByVal node As XmlNode)
        Dim list As XmlNodeList = node.SelectNodes("entry")
        For Each e As XmlNode In list
            Select Case e.Attributes("name").Value
                ' This key is matched exactly as written, so it must keep this spelling for stored
                ' award settings to load.
                Case "DigitalAwardDriector"
                    Me.DigitalAwardDirector = e.InnerText
            End Select
        Next
    End Sub
End Class
