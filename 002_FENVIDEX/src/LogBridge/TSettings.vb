Imports nucs.JsonSettings

Namespace LogBridge

  ''' <summary>
  ''' LogClient's settings, kept by JsonSettings in FENVIDEX_&lt;app&gt;.json. The defaults point at a
  ''' logging program on this machine.
  ''' </summary>
  Public Class TSettings
    Inherits JsonSettings

    Public Host As String = "127.0.0.1"
    Public Port As Integer = 1100
    Public Enabled As Boolean
    Public IndependentMode As Boolean
    Public SendMode As Boolean
    Public MonitorDXSpot As Boolean
    Public Autotab As Boolean
    Public AutoBand As Boolean
    Public SuspendLocalLogging As Boolean
    Public CATTransmit As Boolean
    Public ShowPreviouslyWorked As Boolean
    Public UpdateBandMode As Boolean
    Public ShowDebugOutput As Boolean
    Public Delay As Integer = 5
    Public HighLightDupe As Boolean
    Public CallSignReadback As Boolean
    Public P070 As String
    Public EPC As String
    Public TENTEN As String
    Public VP As String
    Public DMG30 As String
    Public DMC As String
  End Class

End Namespace
