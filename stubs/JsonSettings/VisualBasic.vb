' Stands in for the nucs.JsonSettings package's VisualBasic namespace, which the program imports
' (Form1.3, Form1.5) but takes no member from.
Namespace nucs.JsonSettings.VisualBasic
  Public Module JsonSettingsVisualBasic
  End Module
End Namespace
