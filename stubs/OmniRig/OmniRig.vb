' Stand-in for OmniRig, the COM radio-control server that 005's RigCat drives, and for the two
' radios it serves. Neither COM nor a radio can be had here: each rig keeps what it is set
' (frequency, mode, TX, VFO, split) and reports it back. Only the members RigCat uses.
Imports System.Runtime.InteropServices

' The parameter flags of OmniRig's type library (only those RigCat uses).
Public Enum RigParamX
    PM_FREQ = &H2
    PM_FREQA = &H4
    PM_FREQB = &H8
    PM_VFOAA = &H80
    PM_VFOAB = &H100
    PM_VFOBA = &H200
    PM_VFOBB = &H400
    PM_VFOEQUAL = &H2000
    PM_VFOSWAP = &H4000
    PM_SPLITON = &H8000
    PM_SPLITOFF = &H10000
    PM_RX = &H200000
    PM_TX = &H400000
    PM_CW_U = &H800000
    PM_CW_L = &H1000000
    PM_SSB_U = &H2000000
    PM_SSB_L = &H4000000
    PM_DIG_U = &H8000000
    PM_DIG_L = &H10000000
    PM_AM = &H20000000
    PM_FM = &H40000000
End Enum

' CreateObject("OmniRig.OmniRigX") finds this class by its ProgId.
<ProgId("OmniRig.OmniRigX")>
Public Class OmniRigX
    Public ReadOnly Property Rig1 As New RigX(1)
    Public ReadOnly Property Rig2 As New RigX(2)
    ' OmniRig's own settings dialog chooses the radio model and port; the stand-in radios need none.
    Public Property DialogVisible As Boolean
End Class

Public Class RigX
    Private ReadOnly Number As Integer
    Public Property FreqA As Integer = 14070000
    Public Property FreqB As Integer = 14070000
    Public Property Mode As RigParamX = RigParamX.PM_SSB_U
    Public Property Tx As RigParamX = RigParamX.PM_RX
    Public Property Split As RigParamX = RigParamX.PM_SPLITOFF
    Private mVfo As RigParamX = RigParamX.PM_VFOAA

    Friend Sub New(n As Integer)
        Number = n
    End Sub

    Public ReadOnly Property RigType As String
        Get
            Return "Stand-in rig " & Number
        End Get
    End Property

    Public ReadOnly Property StatusStr As String
        Get
            Return "On-line (stand-in, no radio)"
        End Get
    End Property

    ' Receive VFO first: AA and AB receive on A, BA and BB on B.
    Private ReadOnly Property RxOnA As Boolean
        Get
            Return mVfo = RigParamX.PM_VFOAA OrElse mVfo = RigParamX.PM_VFOAB
        End Get
    End Property

    ' The frequency of the receive VFO.
    Public Property Freq As Integer
        Get
            Return If(RxOnA, FreqA, FreqB)
        End Get
        Set(value As Integer)
            If RxOnA Then FreqA = value Else FreqB = value
        End Set
    End Property

    Public Function GetRxFrequency() As Integer
        Return Freq
    End Function

    ' SWAP and EQUAL act on the frequencies; the others choose the receive and transmit VFOs.
    Public Property Vfo As RigParamX
        Get
            Return mVfo
        End Get
        Set(value As RigParamX)
            Select Case value
                Case RigParamX.PM_VFOSWAP
                    Dim a = FreqA : FreqA = FreqB : FreqB = a
                Case RigParamX.PM_VFOEQUAL
                    FreqB = FreqA
                Case Else
                    mVfo = value
            End Select
        End Set
    End Property

    Public Function IsParamReadable(param As RigParamX) As Boolean
        Return param <> RigParamX.PM_VFOSWAP AndAlso param <> RigParamX.PM_VFOEQUAL
    End Function

    Public Function IsParamWriteable(param As RigParamX) As Boolean
        Return True
    End Function
End Class
