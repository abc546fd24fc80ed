Imports AudioSwitcher.AudioApi.CoreAudio

''' <summary>
''' The sound card's devices as the program picks them: capture (in) and playback (out) devices by
''' position and by name, and their volumes from 0 to 100. ClsGlobal.Sound and MyMixer are one.
''' </summary>
Public Class soundAPI
    Private ReadOnly inputs As List(Of CoreAudioDevice)
    Private ReadOnly outputs As List(Of CoreAudioDevice)

    Public Sub New()
        Dim controller As New CoreAudioController
        inputs = controller.GetCaptureDevices.ToList
        outputs = controller.GetPlaybackDevices.ToList
    End Sub

    Public ReadOnly Property DeviceCountIn As Integer
        Get
            Return inputs.Count
        End Get
    End Property

    Public ReadOnly Property DeviceCountOut As Integer
        Get
            Return outputs.Count
        End Get
    End Property

    ''' <summary>
    ''' The name of device i, or "" where there is none.
    ''' </summary>
    Public Function DeviceListIn(ByVal i As Integer) As String
        Return If(i >= 0 AndAlso i < inputs.Count, inputs(i).FullName, "")
    End Function

    Public Function DeviceListOut(ByVal i As Integer) As String
        Return If(i >= 0 AndAlso i < outputs.Count, outputs(i).FullName, "")
    End Function

    ''' <summary>
    ''' The position of the named device; -1, the system's default device, when none has that name.
    ''' </summary>
    Public Function InputDeviceIndex(ByVal name As String) As Integer
        Return inputs.FindIndex(Function(d) d.FullName = name)
    End Function

    Public Function OutputDeviceIndex(ByVal name As String) As Integer
        Return outputs.FindIndex(Function(d) d.FullName = name)
    End Function

    Public Function GetDeviceInVolume(ByVal i As Integer) As Double
        Return If(i >= 0 AndAlso i < inputs.Count, inputs(i).Volume, 0)
    End Function

    Public Sub SetDeviceInVolume(ByVal i As Integer, ByVal volume As Double)
        If i >= 0 AndAlso i < inputs.Count Then inputs(i).Volume = volume
    End Sub

    Public Function GetDeviceOutVolume(ByVal i As Integer) As Double
        Return If(i >= 0 AndAlso i < outputs.Count, outputs(i).Volume, 0)
    End Function

    Public Sub SetDeviceOutVolume(ByVal i As Integer, ByVal volume As Double)
        If i >= 0 AndAlso i < outputs.Count Then outputs(i).Volume = volume
    End Sub
End Class
