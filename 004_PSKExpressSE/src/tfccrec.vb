''' <summary>
''' One call-sign record as a look-up returns it (clsQRZXML, clsHamQTH, clslk). Every field is
''' text and starts empty, so a look-up that finds nothing returns an empty record.
''' </summary>
Public Class tfccrec
    Public callsign As String = ""
    Public entityname As String = ""
    Public firstname As String = ""
    Public lastname As String = ""
    Public address As String = ""
    Public pobox As String = ""
    Public city As String = ""
    Public state As String = ""
    Public zipcode As String = ""
    Public county As String = ""
    Public country As String = ""
    Public grid As String = ""
    Public latitude As String = ""
    Public longitude As String = ""
    Public tenten As String = ""
    Public vp As String = ""
    Public EPC As String = ""
    Public P070 As String = ""
    Public comments As String = ""
    Public effdate As String = ""
    Public expiredate As String = ""
    Public opclass As String = ""
    Public prevcall As String = ""
End Class
