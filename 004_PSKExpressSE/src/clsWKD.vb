''' <summary>
''' What FrmWorked.Execute looks up: the band and the country (or state) in one log table.
''' </summary>
Public Class clsWKD
    Public band As String = ""
    Public country As String = ""
    Public state As String = ""
    Public table As String = ""
    Public database As String = ""
    Public da As DataAccess
End Class
