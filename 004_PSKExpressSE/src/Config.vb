' Holds settings in a class derived from JsonSettings, including an email and three arrays of
' anchor frequency strings, one array per mode. SetAnchorFreq writes a single slot of the array
' chosen by mode. ImportOldXML reads a legacy XML profile and passes each section node to a parser
' chosen by the node's name attribute.
Friend Partial Class Config
    Inherits nucs.JsonSettings.JsonSettings

    Public Email As String
    Public AnchorFreqPSK As String()
    Public AnchorFreqRTTY As String()
    Public AnchorFreqMFSK As String()

    ''' <summary>
    ''' The array for the chosen mode must already exist, and idx must lie within its bounds.
    ''' </summary>
    Public Sub SetAnchorFreq(typ As EnuFreq, idx As Integer, freq As String)
        Select Case typ
            Case EnuFreq.PSK
                AnchorFreqPSK(idx) = freq
            Case EnuFreq.RTTY
                AnchorFreqRTTY(idx) = freq
            ' MFSK and any other EnuFreq value besides PSK or RTTY land in the MFSK array.
            Case Else
                AnchorFreqMFSK(idx) = freq
        End Select


    End Sub


    'special code because PSKExpress is OLD
    Public Sub ImportOldXML()
        ' Without a legacy file there is nothing to import, so the current settings stay
        ' untouched.
        If Not System.IO.File.Exists(ClsGlobal.MyXMLConfigFileName) Then Exit Sub

        Dim xml As New Xml.XmlDocument
        xml.Load(ClsGlobal.MyXMLConfigFileName)

        ' Only section elements directly under the profile root are visited, in document order.
        Dim root As System.Xml.XmlNodeList = xml.SelectNodes("/profile/section")

        For Each sec As System.Xml.XmlNode In root
            ' A section without a name attribute makes Attributes("name") return Nothing, so
            ' reading .Value throws. Names that match no case are skipped.
            Select Case sec.Attributes("name").Value
                Case "Misc"
                    ParseMisc(sec)
                Case "Personal"
                    ParsePersonal(sec)
                Case "Form"
                    ParseForm(sec)
                Case "WaterFall"
                    ParseWaterfall(sec)
                Case "SoundCard"
                    ParseSoundCard(sec)
                Case "MMVARI"
                    ParseMMVARI(sec)
                Case "Buffers"
                    ParseBuffers(sec)
                Case "TNC"
                    ParseTNC(sec)
                Case "Advanced"
                    ParseAdvanced(sec)
                Case "PTT"
                    ParsePTT(sec)
                Case "Forms"
                    ParseForms(sec)
                Case "Contest"
                    ParseContest(sec)
                Case "Radio"
                    ParseRadio(sec)
                Case "QRZ"
                    ParseQRZ(sec)
                Case "Logging"
                    ParseLogging(sec)
                Case "HamQTH"
                    ParseHamQTH(sec)
                Case "Sound"
                    ParseSound(sec)
                Case "EQSL"
                    ParseEQSL(sec)
                Case "Email"
                    ParseEmail(sec)
                Case "DXCluster"
                    ParseDXCluster(sec)
                Case "Awards"
                    ParseAwards(sec)
                Case "AutoCQ"
                    ParseAutoCQ(sec)
                Case "Windows"
                    ParseWindows(sec)
                Case "Macro"
                    ParseMacro(sec)
            End Select
        Next
    End Sub


End Class
