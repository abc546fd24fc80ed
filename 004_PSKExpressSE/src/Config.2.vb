Imports System.Security.Cryptography
Imports System.Xml
Imports AudioSwitcher.AudioApi

Partial Class Config
    Inherits nucs.JsonSettings.JsonSettings

#Region "Macros"

    ''' <summary>
    ''' Copies the macro settings from one node of the older XML file into this config: the selected
    ''' index, the bank names, and the label and text of each macro slot. Only values with a
    ''' matching entry change, and nothing is cleared first, so slots the file does not mention keep
    ''' their current contents. Call it before anything reads these members, because a partly read
    ''' file leaves old and new values mixed.
    ''' </summary>
    Private Sub ParseMacro(node As XmlNode)
        ' Only direct children named "entry" are selected; entries nested deeper are not seen.
        ' When the node has none, the loop does nothing and every setting keeps its current value.
        Dim list As XmlNodeList = node.SelectNodes("entry")
        ' Entries are applied in document order, so a name that appears twice ends with its last
        ' value. Names not matched by any case below are skipped without error.
        For Each ent As XmlNode In list
            ' Every entry must carry a name attribute. Without one, the indexer returns Nothing
            ' and reading Value throws, which ends the loop and leaves all later entries unread.
            Dim s As String = ent.Attributes("name").Value
            ' The name is compared with each case as an exact string, without trimming, so an
            ' attribute value of " MacroIndex" with a leading space matches nothing and its entry
            ' is skipped. Under the default Option Compare Binary the comparison is also
            ' case-sensitive, so "macroindex" is skipped as well. No two cases share a literal, so
            ' each entry changes at most one member.
            Select Case s
                ' For example, text "3" sets MacroIndex to 3. Integer.Parse with its default
                ' number style allows whitespace before and after the digits and a leading sign.
                ' So " 3 " also gives 3, and "-1" is stored as -1. Sign symbols follow the current
                ' culture.
                Case "MacroIndex"
                    ' Integer.Parse throws on empty text, on non-digit text such as "2a", and on
                    ' values outside the Int32 range. Nothing here catches it, so one bad
                    ' MacroIndex stops the parse of every entry after it. The number is stored
                    ' exactly as read, with no range check against the count of bank names.
                    MacroIndex = Integer.Parse(ent.InnerText)
                ' The names come from the element's full InnerText. Any line breaks or indentation
                ' inside the element become part of the first or last name. For "Main,Contest" the
                ' array holds "Main" at index 0 and "Contest" at index 1. MacroIndex is not
                ' adjusted to the new array length, whether its entry came earlier or later,
                ' because each case touches only its own member.
                Case "MacroBankNames"
                    ' The split keeps spaces and empty pieces as they are. "Main, Contest" gives
                    ' "Main" and " Contest" with its leading space. "A,,B" gives three names, the
                    ' middle one empty. Empty text gives a one-element array holding "". The whole
                    ' array is replaced, not merged with any earlier names.
                    MacroBankNames = ent.InnerText.Split(","c)
                ' The decimal suffix of the entry name becomes the second index, so "MacroID0"
                ' maps to column 0. The label is stored exactly as given, without trimming. As a
                ' trace, entries MacroIndex "2", MacroID0 "CQ" and MacroText0 "CQ CQ" leave
                ' MacroIndex at 2, MacroDef(0, 0) at "CQ" and MacroDef(1, 0) at "CQ CQ", and every
                ' other cell as it was.
                Case "MacroID0"
                    ' The MacroID entries fill row 0 of MacroDef and the MacroText entries fill
                    ' row 1, so the array must allow a first index of 1 and a second index of 99.
                    ' A smaller array throws here, and the remaining entries are lost.
                    MacroDef(0, 0) = ent.InnerText
                ' Every MacroID case follows one rule: suffix n writes MacroDef(0, n). An entry
                ' named "MacroID1" with text "TU" leaves "TU" in MacroDef(0, 1) and does not touch
                ' MacroDef(1, 1).
                Case "MacroID1"
                    MacroDef(0, 1) = ent.InnerText
                Case "MacroID2"
                    MacroDef(0, 2) = ent.InnerText
                Case "MacroID3"
                    MacroDef(0, 3) = ent.InnerText
                Case "MacroID4"
                    MacroDef(0, 4) = ent.InnerText
                ' A self-closing element named MacroID5 has empty InnerText. It therefore sets
                ' MacroDef(0, 5) to "" rather than keeping the old label. To keep a label
                ' unchanged, the entry must be left out of the file.
                Case "MacroID5"
                    MacroDef(0, 5) = ent.InnerText
                Case "MacroID6"
                    MacroDef(0, 6) = ent.InnerText
                Case "MacroID7"
                    MacroDef(0, 7) = ent.InnerText
                Case "MacroID8"
                    MacroDef(0, 8) = ent.InnerText
                Case "MacroID9"
                    MacroDef(0, 9) = ent.InnerText
                ' Each case is an exact literal, not a prefix test. "MacroID10" lands in column 10
                ' and never in column 1, and "MacroID1" never reaches this case. The same holds
                ' for every two-digit suffix below.
                Case "MacroID10"
                    MacroDef(0, 10) = ent.InnerText
                Case "MacroID11"
                    MacroDef(0, 11) = ent.InnerText
                Case "MacroID12"
                    MacroDef(0, 12) = ent.InnerText
                Case "MacroID13"
                    MacroDef(0, 13) = ent.InnerText
                Case "MacroID14"
                    MacroDef(0, 14) = ent.InnerText
                Case "MacroID15"
                    MacroDef(0, 15) = ent.InnerText
                Case "MacroID16"
                    MacroDef(0, 16) = ent.InnerText
                Case "MacroID17"
                    MacroDef(0, 17) = ent.InnerText
                Case "MacroID18"
                    MacroDef(0, 18) = ent.InnerText
                Case "MacroID19"
                    MacroDef(0, 19) = ent.InnerText
                Case "MacroID20"
                    MacroDef(0, 20) = ent.InnerText
                Case "MacroID21"
                    MacroDef(0, 21) = ent.InnerText
                Case "MacroID22"
                    MacroDef(0, 22) = ent.InnerText
                Case "MacroID23"
                    MacroDef(0, 23) = ent.InnerText
                Case "MacroID24"
                    MacroDef(0, 24) = ent.InnerText
                Case "MacroID25"
                    MacroDef(0, 25) = ent.InnerText
                Case "MacroID26"
                    MacroDef(0, 26) = ent.InnerText
                Case "MacroID27"
                    MacroDef(0, 27) = ent.InnerText
                Case "MacroID28"
                    MacroDef(0, 28) = ent.InnerText
                Case "MacroID29"
                    MacroDef(0, 29) = ent.InnerText
                Case "MacroID30"
                    MacroDef(0, 30) = ent.InnerText
                Case "MacroID31"
                    MacroDef(0, 31) = ent.InnerText
                Case "MacroID32"
                    MacroDef(0, 32) = ent.InnerText
                Case "MacroID33"
                    MacroDef(0, 33) = ent.InnerText
                Case "MacroID34"
                    MacroDef(0, 34) = ent.InnerText
                Case "MacroID35"
                    MacroDef(0, 35) = ent.InnerText
                Case "MacroID36"
                    MacroDef(0, 36) = ent.InnerText
                Case "MacroID37"
                    MacroDef(0, 37) = ent.InnerText
                Case "MacroID38"
                    MacroDef(0, 38) = ent.InnerText
                Case "MacroID39"
                    MacroDef(0, 39) = ent.InnerText
                Case "MacroID40"
                    MacroDef(0, 40) = ent.InnerText
                Case "MacroID41"
                    MacroDef(0, 41) = ent.InnerText
                Case "MacroID42"
                    MacroDef(0, 42) = ent.InnerText
                Case "MacroID43"
                    MacroDef(0, 43) = ent.InnerText
                Case "MacroID44"
                    MacroDef(0, 44) = ent.InnerText
                Case "MacroID45"
                    MacroDef(0, 45) = ent.InnerText
                Case "MacroID46"
                    MacroDef(0, 46) = ent.InnerText
                Case "MacroID47"
                    MacroDef(0, 47) = ent.InnerText
                Case "MacroID48"
                    MacroDef(0, 48) = ent.InnerText
                Case "MacroID49"
                    MacroDef(0, 49) = ent.InnerText
                ' Entry order in the file does not need to follow column order. An entry for
                ' column 50 placed before one for column 3 still writes column 50, because each
                ' case writes one fixed cell whatever came before it.
                Case "MacroID50"
                    MacroDef(0, 50) = ent.InnerText
                Case "MacroID51"
                    MacroDef(0, 51) = ent.InnerText
                Case "MacroID52"
                    MacroDef(0, 52) = ent.InnerText
                Case "MacroID53"
                    MacroDef(0, 53) = ent.InnerText
                Case "MacroID54"
                    MacroDef(0, 54) = ent.InnerText
                Case "MacroID55"
                    MacroDef(0, 55) = ent.InnerText
                Case "MacroID56"
                    MacroDef(0, 56) = ent.InnerText
                Case "MacroID57"
                    MacroDef(0, 57) = ent.InnerText
                Case "MacroID58"
                    MacroDef(0, 58) = ent.InnerText
                Case "MacroID59"
                    MacroDef(0, 59) = ent.InnerText
                Case "MacroID60"
                    MacroDef(0, 60) = ent.InnerText
                Case "MacroID61"
                    MacroDef(0, 61) = ent.InnerText
                Case "MacroID62"
                    MacroDef(0, 62) = ent.InnerText
                Case "MacroID63"
                    MacroDef(0, 63) = ent.InnerText
                Case "MacroID64"
                    MacroDef(0, 64) = ent.InnerText
                Case "MacroID65"
                    MacroDef(0, 65) = ent.InnerText
                Case "MacroID66"
                    MacroDef(0, 66) = ent.InnerText
                Case "MacroID67"
                    MacroDef(0, 67) = ent.InnerText
                Case "MacroID68"
                    MacroDef(0, 68) = ent.InnerText
                Case "MacroID69"
                    MacroDef(0, 69) = ent.InnerText
                Case "MacroID70"
                    MacroDef(0, 70) = ent.InnerText
                Case "MacroID71"
                    MacroDef(0, 71) = ent.InnerText
                Case "MacroID72"
                    MacroDef(0, 72) = ent.InnerText
                Case "MacroID73"
                    MacroDef(0, 73) = ent.InnerText
                Case "MacroID74"
                    MacroDef(0, 74) = ent.InnerText
                Case "MacroID75"
                    MacroDef(0, 75) = ent.InnerText
                Case "MacroID76"
                    MacroDef(0, 76) = ent.InnerText
                Case "MacroID77"
                    MacroDef(0, 77) = ent.InnerText
                ' Labels are written without reading MacroBankNames or MacroIndex. The result for
                ' this section is therefore the same whether those entries come earlier or later
                ' in the file.
                Case "MacroID78"
                    MacroDef(0, 78) = ent.InnerText
                Case "MacroID79"
                    MacroDef(0, 79) = ent.InnerText
                Case "MacroID80"
                    MacroDef(0, 80) = ent.InnerText
                Case "MacroID81"
                    MacroDef(0, 81) = ent.InnerText
                Case "MacroID82"
                    MacroDef(0, 82) = ent.InnerText
                Case "MacroID83"
                    MacroDef(0, 83) = ent.InnerText
                Case "MacroID84"
                    MacroDef(0, 84) = ent.InnerText
                Case "MacroID85"
                    MacroDef(0, 85) = ent.InnerText
                Case "MacroID86"
                    MacroDef(0, 86) = ent.InnerText
                Case "MacroID87"
                    MacroDef(0, 87) = ent.InnerText
                Case "MacroID88"
                    MacroDef(0, 88) = ent.InnerText
                Case "MacroID89"
                    MacroDef(0, 89) = ent.InnerText
                Case "MacroID90"
                    MacroDef(0, 90) = ent.InnerText
                Case "MacroID91"
                    MacroDef(0, 91) = ent.InnerText
                Case "MacroID92"
                    MacroDef(0, 92) = ent.InnerText
                Case "MacroID93"
                    MacroDef(0, 93) = ent.InnerText
                Case "MacroID94"
                    MacroDef(0, 94) = ent.InnerText
                Case "MacroID95"
                    MacroDef(0, 95) = ent.InnerText
                Case "MacroID96"
                    MacroDef(0, 96) = ent.InnerText
                Case "MacroID97"
                    MacroDef(0, 97) = ent.InnerText
                Case "MacroID98"
                    MacroDef(0, 98) = ent.InnerText
                ' Column 99 is the last label case. A name such as "MacroID100" matches no case
                ' and is skipped, so the file cannot address a label column beyond 99, whatever
                ' the declared size of MacroDef.
                Case "MacroID99"
                    MacroDef(0, 99) = ent.InnerText

                ' Text entries fill row 1 independently of row 0. A slot whose text entry is
                ' absent keeps whatever row 1 already held, even when its MacroID entry was just
                ' read.
                Case "MacroText0"
                    ' InnerText joins the text of every descendant node with entities decoded, so
                    ' "&lt;CALL&gt;" is stored as "<CALL>". An empty element yields "", which
                    ' still overwrites the slot.
                    MacroDef(1, 0) = ent.InnerText
                ' Text suffix n writes MacroDef(1, n), the same column as label n, so "MacroID1"
                ' and "MacroText1" together describe one slot. An entry named "MacroText1" with
                ' text "TU 73" leaves "TU 73" in MacroDef(1, 1). The text is not trimmed or
                ' otherwise changed apart from InnerText's own decoding.
                Case "MacroText1"
                    MacroDef(1, 1) = ent.InnerText
                Case "MacroText2"
                    MacroDef(1, 2) = ent.InnerText
                Case "MacroText3"
                    MacroDef(1, 3) = ent.InnerText
                Case "MacroText4"
                    MacroDef(1, 4) = ent.InnerText
                ' The suffix must be plain digits with no leading zero. "MacroText05" and
                ' "MacroText5" are different names, and only "MacroText5" fills column 5. The
                ' other one matches no case and is skipped.
                Case "MacroText5"
                    MacroDef(1, 5) = ent.InnerText
                Case "MacroText6"
                    MacroDef(1, 6) = ent.InnerText
                Case "MacroText7"
                    MacroDef(1, 7) = ent.InnerText
                Case "MacroText8"
                    MacroDef(1, 8) = ent.InnerText
                Case "MacroText9"
                    MacroDef(1, 9) = ent.InnerText
                ' A text written across several lines inside its element keeps those line breaks
                ' and the indentation, because they sit inside the same text node that InnerText
                ' returns. The value stored in MacroDef(1, 10) therefore spans the same lines.
                Case "MacroText10"
                    MacroDef(1, 10) = ent.InnerText
                Case "MacroText11"
                    MacroDef(1, 11) = ent.InnerText
                Case "MacroText12"
                    MacroDef(1, 12) = ent.InnerText
                Case "MacroText13"
                    MacroDef(1, 13) = ent.InnerText
                Case "MacroText14"
                    MacroDef(1, 14) = ent.InnerText
                Case "MacroText15"
                    MacroDef(1, 15) = ent.InnerText
                Case "MacroText16"
                    MacroDef(1, 16) = ent.InnerText
                Case "MacroText17"
                    MacroDef(1, 17) = ent.InnerText
                Case "MacroText18"
                    MacroDef(1, 18) = ent.InnerText
                Case "MacroText19"
                    MacroDef(1, 19) = ent.InnerText
                Case "MacroText20"
                    MacroDef(1, 20) = ent.InnerText
                Case "MacroText21"
                    MacroDef(1, 21) = ent.InnerText
                Case "MacroText22"
                    MacroDef(1, 22) = ent.InnerText
                Case "MacroText23"
                    MacroDef(1, 23) = ent.InnerText
                Case "MacroText24"
                    MacroDef(1, 24) = ent.InnerText
                Case "MacroText25"
                    MacroDef(1, 25) = ent.InnerText
                Case "MacroText26"
                    MacroDef(1, 26) = ent.InnerText
                Case "MacroText27"
                    MacroDef(1, 27) = ent.InnerText
                Case "MacroText28"
                    MacroDef(1, 28) = ent.InnerText
                Case "MacroText29"
                    MacroDef(1, 29) = ent.InnerText
                Case "MacroText30"
                    MacroDef(1, 30) = ent.InnerText
                Case "MacroText31"
                    MacroDef(1, 31) = ent.InnerText
                Case "MacroText32"
                    MacroDef(1, 32) = ent.InnerText
                Case "MacroText33"
                    MacroDef(1, 33) = ent.InnerText
                Case "MacroText34"
                    MacroDef(1, 34) = ent.InnerText
                Case "MacroText35"
                    MacroDef(1, 35) = ent.InnerText
                Case "MacroText36"
                    MacroDef(1, 36) = ent.InnerText
                Case "MacroText37"
                    MacroDef(1, 37) = ent.InnerText
                Case "MacroText38"
                    MacroDef(1, 38) = ent.InnerText
                Case "MacroText39"
                    MacroDef(1, 39) = ent.InnerText
                Case "MacroText40"
                    MacroDef(1, 40) = ent.InnerText
                Case "MacroText41"
                    MacroDef(1, 41) = ent.InnerText
                Case "MacroText42"
                    MacroDef(1, 42) = ent.InnerText
                Case "MacroText43"
                    MacroDef(1, 43) = ent.InnerText
                Case "MacroText44"
                    MacroDef(1, 44) = ent.InnerText
                Case "MacroText45"
                    MacroDef(1, 45) = ent.InnerText
                Case "MacroText46"
                    MacroDef(1, 46) = ent.InnerText
                Case "MacroText47"
                    MacroDef(1, 47) = ent.InnerText
                Case "MacroText48"
                    MacroDef(1, 48) = ent.InnerText
                Case "MacroText49"
                    ' A text entry read without its matching MacroID entry leaves the old label in
                    ' row 0 beside the new text. This mirrors the case noted above, where a label
                    ' is read without its text.
                    MacroDef(1, 49) = ent.InnerText
                Case "MacroText50"
                    MacroDef(1, 50) = ent.InnerText
                Case "MacroText51"
                    MacroDef(1, 51) = ent.InnerText
                Case "MacroText52"
                    MacroDef(1, 52) = ent.InnerText
                Case "MacroText53"
                    MacroDef(1, 53) = ent.InnerText
                Case "MacroText54"
                    MacroDef(1, 54) = ent.InnerText
                Case "MacroText55"
                    MacroDef(1, 55) = ent.InnerText
                Case "MacroText56"
                    MacroDef(1, 56) = ent.InnerText
                Case "MacroText57"
                    MacroDef(1, 57) = ent.InnerText
                Case "MacroText58"
                    MacroDef(1, 58) = ent.InnerText
                Case "MacroText59"
                    MacroDef(1, 59) = ent.InnerText
                Case "MacroText60"
                    MacroDef(1, 60) = ent.InnerText
                Case "MacroText61"
                    MacroDef(1, 61) = ent.InnerText
                Case "MacroText62"
                    MacroDef(1, 62) = ent.InnerText
                Case "MacroText63"
                    MacroDef(1, 63) = ent.InnerText
                Case "MacroText64"
                    MacroDef(1, 64) = ent.InnerText
                Case "MacroText65"
                    MacroDef(1, 65) = ent.InnerText
                Case "MacroText66"
                    MacroDef(1, 66) = ent.InnerText
                Case "MacroText67"
                    MacroDef(1, 67) = ent.InnerText
                Case "MacroText68"
                    MacroDef(1, 68) = ent.InnerText
                Case "MacroText69"
                    MacroDef(1, 69) = ent.InnerText
                Case "MacroText70"
                    MacroDef(1, 70) = ent.InnerText
                Case "MacroText71"
                    MacroDef(1, 71) = ent.InnerText
                Case "MacroText72"
                    MacroDef(1, 72) = ent.InnerText
                Case "MacroText73"
                    MacroDef(1, 73) = ent.InnerText
                Case "MacroText74"
                    MacroDef(1, 74) = ent.InnerText
                ' InnerText also returns the content of a CDATA section without any escaping. A
                ' text element that wraps its content in CDATA can therefore hold characters such
                ' as < and & without entity encoding in the file.
                Case "MacroText75"
                    MacroDef(1, 75) = ent.InnerText
                Case "MacroText76"
                    MacroDef(1, 76) = ent.InnerText
                Case "MacroText77"
                    MacroDef(1, 77) = ent.InnerText
                Case "MacroText78"
                    MacroDef(1, 78) = ent.InnerText
                Case "MacroText79"
                    MacroDef(1, 79) = ent.InnerText
                Case "MacroText80"
                    MacroDef(1, 80) = ent.InnerText
                Case "MacroText81"
                    MacroDef(1, 81) = ent.InnerText
                Case "MacroText82"
                    MacroDef(1, 82) = ent.InnerText
                Case "MacroText83"
                    MacroDef(1, 83) = ent.InnerText
                Case "MacroText84"
                    MacroDef(1, 84) = ent.InnerText
                Case "MacroText85"
                    MacroDef(1, 85) = ent.InnerText
                Case "MacroText86"
                    MacroDef(1, 86) = ent.InnerText
                Case "MacroText87"
                    MacroDef(1, 87) = ent.InnerText
                Case "MacroText88"
                    MacroDef(1, 88) = ent.InnerText
                Case "MacroText89"
                    MacroDef(1, 89) = ent.InnerText
                Case "MacroText90"
                    MacroDef(1, 90) = ent.InnerText
                Case "MacroText91"
                    MacroDef(1, 91) = ent.InnerText
                Case "MacroText92"
                    MacroDef(1, 92) = ent.InnerText
                Case "MacroText93"
                    MacroDef(1, 93) = ent.InnerText
                Case "MacroText94"
                    MacroDef(1, 94) = ent.InnerText
                Case "MacroText95"
                    MacroDef(1, 95) = ent.InnerText
                Case "MacroText96"
                    MacroDef(1, 96) = ent.InnerText
                Case "MacroText97"
                    MacroDef(1, 97) = ent.InnerText
                Case "MacroText98"
                    MacroDef(1, 98) = ent.InnerText
                Case "MacroText99"
                    ' "MacroText99" is the last case. Any name not listed falls out of the Select
                    ' with nothing done, and the loop goes on to the next entry. The sub returns
                    ' no value; its only effects are the member writes made along the way, which
                    ' stay in place even if a later entry throws.
                    MacroDef(1, 99) = ent.InnerText
            End Select
        Next
    End Sub

#End Region


End Class
