''' <summary>Edits the chart settings row that Main hands to PropertyGrid1.</summary>
Public Class SettingsDialog
End Class
