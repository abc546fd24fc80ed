Public Class LookupClass
    Public Event ThreadComplete(ByVal res As tfccrec)
    Public Callsing As String
    Public Prefix As String
    Public LookupType As Integer

    ' 0 HamQXL
    ' 1 Hambase    Needs key

    ' 2 QrzCD
    ' 3 ActiveCallLookup
    ' 4 HamCall

    ' new start QRZCARD 8. Sept 2017 
    ' 5 cw op check by www.qrz.com Cardfile.com 
    ' new end
    Public Sub Execute()
        Dim t As Threading.Thread
        ' Execute returns at once; results arrive only via ThreadComplete.
        t = New Threading.Thread(AddressOf Run)
        t.Start()
    End Sub
    Private Sub Run()
        Dim r As tfccrec

        mylookup.LookupType = LookupType

        r = mylookup.LookupCall(Callsing, Prefix)

        ' Raised on the worker thread, so form handlers must Invoke before touching controls.
        RaiseEvent ThreadComplete(r)
    End Sub
End Class
