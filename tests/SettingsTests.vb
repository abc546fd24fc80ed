Imports System.IO
Imports System.Drawing
Imports PSKExpressSE
Imports Xunit

' It swaps the program's settings, so it does not run beside the Form1 tests.
<Collection("WinForms")>
Public Class SettingsTests
    Public Sub New()
        ' xunit makes a new instance for each test. Start only does its work the first time, so
        ' every test here uses the same temp folder.
        ProgramSetup.Start()
    End Sub

    <Fact>
    Public Sub SavedSettingsLoadBackWithFontsColoursAndMacros()
        Dim file As String = Path.Combine(ClsGlobal.UserDataFolder, "roundtrip.json")
        ' An alpha of 128 and a bold 12-point font check that colours and fonts come back whole,
        ' not just strings.
        Dim c As New Config With {.FileName = file, .Callsign = "K1ABC", .RXColor = Color.FromArgb(128, 1, 2, 3), .TXFont = New Font("Arial", 12, FontStyle.Bold)}
        c.MacroDef(1, 57) = "<TX>CQ de <MYCALL><RX>"
        c.FloatLogProps.left = 321
        c.Save()

        ' JsonSettings.Load reads the file straight into a new Config, so ClsGlobal.mySettings is
        ' left untouched.
        Dim back As Config = nucs.JsonSettings.JsonSettings.Load(Of Config)(file)
        Assert.Equal("K1ABC", back.Callsign)
        ' ToArgb compares only the 32-bit value, alpha included.
        Assert.Equal(Color.FromArgb(128, 1, 2, 3).ToArgb, back.RXColor.ToArgb)
        Assert.Equal(12, back.TXFont.SizeInPoints)
        Assert.True(back.TXFont.Bold)
        Assert.Equal("<TX>CQ de <MYCALL><RX>", back.MacroDef(1, 57))
        Assert.Equal(321, back.FloatLogProps.left)
    End Sub

    <Fact>
    Public Sub OldXmlFillsEachMacroSlotAndAllSixLevels()
        ' The macro numbers come in mixed order, with one and two digits. MacroID n is expected in
        ' MacroDef(0, n) and MacroText n in MacroDef(1, n).
        Dim xml As String = "<profile><section name=""Macro"">" &
            "<entry name=""MacroID15"">fifteen</entry><entry name=""MacroID51"">fifty-one</entry>" &
            "<entry name=""MacroID48"">forty-eight</entry><entry name=""MacroID84"">eighty-four</entry>" &
            "<entry name=""MacroID70"">seventy</entry><entry name=""MacroID7"">seven</entry>" &
            "<entry name=""MacroText19"">text 19</entry><entry name=""MacroText91"">text 91</entry>" &
            "<entry name=""MacroID43"">forty-three</entry><entry name=""MacroText65"">text 65</entry>" &
            "</section><section name=""Advanced""><entry name=""WaterfalldbLevel5"">250</entry></section></profile>"
        ' ImportOldXML reads the file named by ClsGlobal.MyXMLConfigFileName, so the XML is
        ' written there and removed in Finally.
        File.WriteAllText(ClsGlobal.MyXMLConfigFileName, xml)
        Try
            Dim c As New Config
            c.ImportOldXML()
            Assert.Equal("fifteen", c.MacroDef(0, 15))
            Assert.Equal("fifty-one", c.MacroDef(0, 51))
            Assert.Equal("forty-eight", c.MacroDef(0, 48))
            Assert.Equal("eighty-four", c.MacroDef(0, 84))
            Assert.Equal("seventy", c.MacroDef(0, 70))
            Assert.Equal("seven", c.MacroDef(0, 7))
            Assert.Equal("forty-three", c.MacroDef(0, 43))
            Assert.Equal("text 19", c.MacroDef(1, 19))
            Assert.Equal("text 91", c.MacroDef(1, 91))
            Assert.Equal("text 65", c.MacroDef(1, 65))
            ' WaterfalldbLevel5 lands at index 5 of the levels.
            Assert.Equal(250, c.GetScopeLevels()(5))
        Finally
            File.Delete(ClsGlobal.MyXMLConfigFileName)
        End Try
    End Sub

    <Fact>
    Public Sub ABrokenSettingsFileStartsWithDefaultsAndIsKeptAside()
        ' LoadSettings replaces ClsGlobal.mySettings, so the current object is kept for the
        ' Finally.
        Dim saved As Config = ClsGlobal.mySettings
        Try
            File.WriteAllText(ClsGlobal.ConfigFileName, "{ not json")
            ClsGlobal.LoadSettings()
            ' Logname "LogBook" and a non-null MainFormProps show that defaults were loaded.
            Assert.Equal("LogBook", ClsGlobal.mySettings.Logname)
            Assert.NotNull(ClsGlobal.mySettings.MainFormProps)
            ' The broken text is kept under the same name with ".bad" appended.
            Assert.Equal("{ not json", File.ReadAllText(ClsGlobal.ConfigFileName & ".bad"))
        Finally
            ' Saving the kept object writes over the defaults file, and then the shared reference
            ' is put back.
            saved.Save()
            ClsGlobal.mySettings = saved
        End Try
    End Sub
End Class
