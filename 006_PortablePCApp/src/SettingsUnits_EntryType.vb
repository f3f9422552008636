''' <summary>
''' Selects English (0) or Metric (1) units for entering values.
''' </summary>
Public Enum SettingsUnits_EntryType
    English = 0
    Metric = 1
End Enum
