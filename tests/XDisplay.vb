Imports System.Runtime.InteropServices
Imports Xunit.Abstractions

<Assembly: Xunit.TestFramework("PSKExpressSE.Tests.XDisplay", "PSKExpressSE.Tests")>

' xunit's own test framework, which first opens a connection to the X display and keeps it for the
' test host's life. Xvfb (xvfb-run) resets itself when its last client leaves; under Mono, libgdiplus
' opens and closes a connection just before WinForms opens its own, and when that one came while Xvfb
' was resetting, WinForms failed with "Could not open display" in every test that makes a window.
Public Class XDisplay
    Inherits Xunit.Sdk.XunitTestFramework

    Private Shared held As IntPtr

    Public Sub New(messageSink As IMessageSink)
        MyBase.New(messageSink)
        If held = IntPtr.Zero AndAlso Environment.OSVersion.Platform = PlatformID.Unix Then held = XOpenDisplay(IntPtr.Zero)
    End Sub

    <DllImport("libX11.so.6")>
    Private Shared Function XOpenDisplay(name As IntPtr) As IntPtr
    End Function
End Class
