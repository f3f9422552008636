''' <summary>
''' Values follow declaration order, so inserting a member renumbers every later one.
''' </summary>
Public Enum PipeSchedules_GUIChanges
    Manual_Materials
    Manual_Schedules
    Manual_NominalSize
    Manual_Liner
End Enum
