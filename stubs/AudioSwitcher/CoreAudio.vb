' Stand-in for the AudioSwitcher.AudioApi and AudioSwitcher.AudioApi.CoreAudio library (the
' Windows Core Audio device list and volumes), which is not served here, and the sound device
' itself, which cannot be had. Only what the program's sound class calls: a controller that lists
' one capture and one playback device, each with a name and a volume from 0 to 100 that it keeps
' for as long as the process runs (every controller sees the same devices, as on the machine).
Namespace AudioSwitcher.AudioApi
    Public MustInherit Class Device
        Private mVolume As Double = 50

        Protected Sub New(ByVal name As String)
            FullName = name
        End Sub

        Public ReadOnly Property FullName As String

        Public Property Volume As Double
            Get
                Return mVolume
            End Get
            Set(ByVal v As Double)
                mVolume = Math.Max(0, Math.Min(100, v))
            End Set
        End Property
    End Class
End Namespace

Namespace AudioSwitcher.AudioApi.CoreAudio
    Public Class CoreAudioDevice
        Inherits Device

        Friend Sub New(ByVal name As String)
            MyBase.New(name)
        End Sub
    End Class

    Public Class CoreAudioController
        Private Shared ReadOnly Capture As New List(Of CoreAudioDevice) From {New CoreAudioDevice("Microphone (Stand-in Audio)")}
        Private Shared ReadOnly Playback As New List(Of CoreAudioDevice) From {New CoreAudioDevice("Speakers (Stand-in Audio)")}

        Public Function GetCaptureDevices() As IEnumerable(Of CoreAudioDevice)
            Return Capture
        End Function

        Public Function GetPlaybackDevices() As IEnumerable(Of CoreAudioDevice)
            Return Playback
        End Function
    End Class
End Namespace
