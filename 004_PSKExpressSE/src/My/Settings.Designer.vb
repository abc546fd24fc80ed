Option Strict On
Option Explicit On

Namespace My

    ''' <summary>
    ''' The program's own user settings (My.Settings).
    ''' </summary>
    Partial Friend NotInheritable Class MySettings
        Inherits Global.System.Configuration.ApplicationSettingsBase

        Private Shared defaultInstance As MySettings = CType(Global.System.Configuration.ApplicationSettingsBase.Synchronized(New MySettings()), MySettings)

        Public Shared ReadOnly Property [Default]() As MySettings
            Get
                Return defaultInstance
            End Get
        End Property

        ''' <summary>
        ''' Use the en-US culture for the program's own number and date handling (read at start).
        ''' </summary>
        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("False")>
        Public Property SetCulture() As Boolean
            Get
                Return CType(Me("SetCulture"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("SetCulture") = value
            End Set
        End Property
    End Class
End Namespace

Namespace My

    <Global.Microsoft.VisualBasic.HideModuleName(),
     Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute()>
    Friend Module MySettingsProperty

        Friend ReadOnly Property Settings() As Global.PSKExpressSE.My.MySettings
            Get
                Return Global.PSKExpressSE.My.MySettings.Default
            End Get
        End Property
    End Module
End Namespace
