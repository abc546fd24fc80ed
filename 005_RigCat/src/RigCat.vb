' Wraps the OmniRig COM engine so the program can read and drive one of two configured radios
' through simple calls and events. StartOmniRig creates the engine, selects a rig and starts a
' half-second timer. Each tick runs ShowRigParams, which compares the rig's frequency, mode, TX
' and split state with cached properties and raises change events. The setter methods write
' straight to the selected RigX, so SelectRig must have assigned Rig before the VFO, split and TX
' methods are called, because they use it directly.
Imports OmniRig
Imports System.Timers

Public Class RigCat

    Private WithEvents OmniRigEngine As OmniRigX

    ''' <summary>
    ''' A System.Timers.Timer raises Elapsed on a thread-pool thread unless a SynchronizingObject is
    ''' set, so events raised while polling arrive off the caller's thread.
    ''' </summary>
    Private WithEvents polltimer As Timer = New Timer

    Private Rig As RigX

    ''' <summary>
    ''' Remembers the selected rig so StartOmniRig can reselect it; SelectRig maps only 1 and 2 to
    ''' rigs.
    ''' </summary>
    Private OurRigNo As Integer = 1

    'Define Events
    Public Event OnFreq(ByVal freq As Integer)
    Public Event OnMode(ByVal mode As String)
    Public Event onRigType(ByVal rigtype As String)
    Public Event onRigStatus(ByVal status As String)
    Public Event onEnable(ByVal state As Boolean)
    Public Event onUpdateBand(ByVal freq As Integer)
    Public Event TXRX(ByVal TXState As Boolean)
    Public Event onSplit(ByVal state As Boolean)
    Public Event VFOSwapAllow(ByVal state As Boolean)
    Public Event VFOEqualAllow(ByVal State As Boolean)
    Public Event VFOAAAllow(ByVal state As Boolean)
    Public Event VFOABAllow(ByVal State As Boolean)
    Public Event VFOBAAllow(ByVal State As Boolean)
    Public Event VFOBBAllow(ByVal State As Boolean)
    Public Event SplitAllow(ByVal State As Boolean)


    ' set this to detect if we just loaded omnirig, to display the params, (mode freq etc)
    Private FirstPass As Boolean = False

    ' property to hold current frequency, raise event every time its changed
    Private mCurrentFreq As Integer = 28400000
    Public Property CurrentFreq() As Integer
        Get
            Return mCurrentFreq
        End Get

        Set(ByVal value As Integer)
            ' Repeated equal values are ignored, so setting 14074000 twice raises OnFreq and
            ' onUpdateBand once.
            If Not value = mCurrentFreq Then
                mCurrentFreq = value
                RaiseEvent OnFreq(mCurrentFreq)
                RaiseEvent onUpdateBand(mCurrentFreq)
            End If
        End Set
    End Property

    ' radio modes available
    Public ReadOnly RigModes() As Object = {"AM", "FM", "CW", "CWR", "USB", "LSB", "DATL", "DATU"}

    ' property to hold current mode, raise event every time it changes 
    Private mCurrentMode As ULong = 1
    Public Property CurrentMode() As ULong
        Get
            Return mCurrentMode
        End Get
        Set(ByVal value As ULong)
            ' Unlike CurrentFreq, every assignment raises OnMode; ShowRigParams compares first so
            ' polling does not repeat the event.
            mCurrentMode = value
            RaiseEvent OnMode(ModeToString(mCurrentMode))
        End Set
    End Property

    ' property to hold current TX/RX change event raise 
    Private mTXState As Boolean = False
    Public Property TXState() As Boolean
        Get
            Return mTXState
        End Get
        Set(ByVal value As Boolean)
            mTXState = value
            RaiseEvent TXRX(mTXState)
        End Set
    End Property

    Public Sub New()
        ' 500 ms means the rig is polled twice a second once StartOmniRig starts the timer.
        polltimer.Interval = 500
    End Sub

    Public Sub Enable(ByVal state As Boolean)
        If state Then
            StartOmniRig()
        Else
            StopOmniRig()
        End If
    End Sub

    Public Sub SetFreq(freq As Integer)
        If Not OmniRigEngine Is Nothing Then
            ' Prefers the generic frequency parameter and falls back to VFO A; if neither is
            ' writeable the call does nothing.
            If Rig.IsParamWriteable(RigParamX.PM_FREQ) Then
                Rig.Freq = freq
            ElseIf Rig.IsParamWriteable(RigParamX.PM_FREQA) Then
                Rig.FreqA = freq
            End If
        End If
    End Sub

    Public Sub SetMode(mode As Integer)
        If Not OmniRigEngine Is Nothing Then
            Rig.Mode = mode
        End If
    End Sub

    ' set mode from string representation 
    Public Sub SetModeStr(mode As String)
        SetMode(StrToMode(mode))
    End Sub

    Public Sub SetRadio(index As Integer)
        If Not OmniRigEngine Is Nothing Then
            SelectRig(index)
        End If
    End Sub

    Public Sub SetTXRX(State As Boolean)
        If State Then
            Rig.Tx = RigParamX.PM_TX
        Else
            Rig.Tx = RigParamX.PM_RX
        End If
    End Sub

    Public Sub VFOSWAP()
        Rig.Vfo = RigParamX.PM_VFOSWAP
    End Sub

    Public Sub VFOAA2VFOB()
        Rig.Vfo = RigParamX.PM_VFOAB
    End Sub

    Public Sub VFOEqual()
        ' Sends the rig's VFO-equal command.
        Rig.Vfo = RigParamX.PM_VFOEQUAL
    End Sub

    Public Sub Split(state As Boolean)
        If state Then
            Rig.Split = RigParamX.PM_SPLITON
        Else
            Rig.Split = RigParamX.PM_SPLITOFF
        End If
    End Sub

    Public Sub Config()
        If OmniRigEngine Is Nothing Then
            ' Creating the engine from its ProgID lets the setup dialog open before StartOmniRig,
            ' which then reuses this instance.
            OmniRigEngine = DirectCast(CreateObject("OmniRig.OmniRigX"), OmniRigX)
        End If
        OmniRigEngine.DialogVisible = True
    End Sub

    Public Sub StartOmniRig()
        If OmniRigEngine Is Nothing Then
            OmniRigEngine = New OmniRigX()
        End If
        SelectRig(OurRigNo)
        RaiseEvent onEnable(True)
        polltimer.Start()
    End Sub

    Public Sub StopOmniRig()
        polltimer.Stop()
        RaiseEvent onEnable(False)
        ' With the engine cleared, SetFreq, SetMode and SetRadio do nothing until StartOmniRig
        ' runs again.
        Rig = Nothing
        OmniRigEngine = Nothing
    End Sub

    Public Sub SelectRig(ByVal NewRigNo As Integer)
        If Not OmniRigEngine Is Nothing Then
            ' A number other than 1 or 2 is still stored and triggers a refresh, but the previous
            ' Rig stays selected.
            OurRigNo = NewRigNo
            Select Case NewRigNo
                Case 1
                    Rig = OmniRigEngine.Rig1
                Case 2
                    Rig = OmniRigEngine.Rig2
            End Select
            ' Write permissions go out before values so listeners can set their controls first;
            ' ShowRigParams runs before FirstPass is set, so the first selection loads frequency
            ' and mode unconditionally.
            CheckWriteState()
            ShowRigType()
            ShowRigStatus()
            ShowRigParams()
            FirstPass = True
        End If
    End Sub
    Private Sub CheckWriteState()
        RaiseEvent VFOSwapAllow(Rig.IsParamWriteable(RigParamX.PM_VFOSWAP))
        RaiseEvent VFOEqualAllow(Rig.IsParamWriteable(RigParamX.PM_VFOEQUAL))
        RaiseEvent VFOAAAllow(Rig.IsParamWriteable(RigParamX.PM_VFOAA))
        RaiseEvent VFOABAllow(Rig.IsParamWriteable(RigParamX.PM_VFOAB))
        RaiseEvent VFOBAAllow(Rig.IsParamWriteable(RigParamX.PM_VFOBA))
        RaiseEvent VFOBBAllow(Rig.IsParamWriteable(RigParamX.PM_VFOBB))
        ' Split is offered only when both switching on and switching off are writeable.
        RaiseEvent SplitAllow(Rig.IsParamWriteable(RigParamX.PM_SPLITON) And Rig.IsParamWriteable(RigParamX.PM_SPLITOFF))
    End Sub

    Private Sub ShowRigParams()
        ' A local copy keeps one reference for the whole pass even if Rig is reassigned during the
        ' call.
        Dim Rig As RigX = Me.Rig
        If Not Rig Is Nothing Then
            ' FirstPass is never reset by StopOmniRig, so this unconditional load happens only on
            ' the first selection.
            If Not FirstPass Then
                CurrentFreq = Rig.GetRxFrequency
                CurrentMode = Rig.Mode
            End If

            ' The check uses Freq but stores the receive frequency; the CurrentFreq setter drops
            ' any value already held.
            If Not Rig.Freq = CurrentFreq Then
                CurrentFreq = Rig.GetRxFrequency
            End If

            If Not Rig.Mode = CurrentMode Then
                CurrentMode = Rig.Mode
            End If

            Dim mtx As Boolean
            If Rig.Tx = RigParamX.PM_TX Then
                mtx = True
            Else
                mtx = False
            End If

            If Not TXState = mtx Then
                TXState = mtx
            End If

            ' These events fire on every poll, not only on change; a split value that is neither
            ' on nor off raises nothing.
            If Rig.Split = RigParamX.PM_SPLITOFF Then
                RaiseEvent onSplit(False)
            End If

            If Rig.Split = RigParamX.PM_SPLITON Then
                RaiseEvent onSplit(True)
            End If
            ' The rig type is re-sent on every poll, so listeners see it once the rig reports it.
            ShowRigType()
        End If
    End Sub

    Private Sub ShowRigStatus()
        If Not Rig Is Nothing Then
            RaiseEvent onRigStatus(Rig.StatusStr)
        End If
    End Sub

    Private Sub ShowRigType()
        Dim Rig As RigX = Me.Rig
        If Not Rig Is Nothing Then
            RaiseEvent onRigType(Rig.RigType)
        End If
    End Sub

    Private Sub polltimer_Elapsed(ByVal sender As Object, ByVal e As System.Timers.ElapsedEventArgs) Handles polltimer.Elapsed
        ShowRigParams()
    End Sub

    ''' <summary>
    ''' Anything not listed, including upper sideband and unknown values, is shown as "USB";
    ''' CurrentMode's ULong is converted to RigParamX on the call.
    ''' </summary>
    Private Function ModeToString(mode As RigParamX) As String
        Select Case mode
            Case RigParamX.PM_FM
                Return "FM"
            Case RigParamX.PM_AM
                Return "AM"
            Case RigParamX.PM_DIG_L
                Return "DATL"
            Case RigParamX.PM_DIG_U
                Return "DATU"
            Case RigParamX.PM_CW_U
                Return "CW"
            Case RigParamX.PM_CW_L
                Return "CWR"
            Case RigParamX.PM_SSB_L
                Return "LSB"
            Case Else
                Return "USB"
        End Select
    End Function

    ''' <summary>
    ''' Unrecognised text falls back to upper sideband, e.g. "usb" or "" both give PM_SSB_U, while
    ''' "DATU" gives PM_DIG_U, which ModeToString turns back into "DATU".
    ''' </summary>
    Private Function StrToMode(mode As String) As RigParamX
        Select Case mode
            Case "FM" : Return RigParamX.PM_FM
            Case "AM" : Return RigParamX.PM_AM
            Case "DATL" : Return RigParamX.PM_DIG_L
            Case "DATU" : Return RigParamX.PM_DIG_U
            Case "CW" : Return RigParamX.PM_CW_U
            Case "CWR" : Return RigParamX.PM_CW_L
            Case "LSB" : Return RigParamX.PM_SSB_L
            Case Else : Return RigParamX.PM_SSB_U
        End Select
    End Function

End Class
