''' <summary>
''' Names which pipe field the user changed by hand: material, schedule, nominal size or liner (0 to
''' 3). Each Changedui name shares its partner's value, so either name compares equal.
''' </summary>
Public Enum PipeSchedules_GUIChanges
    Manual_Materials
    Manual_Schedules
    Manual_NominalSize
    Manual_Liner

    'FlowmeterSettings.DisplayAndWizard.vb's names for the same changes.
    ChangeduiMaterial = Manual_Materials
    ChangeduiSchedule = Manual_Schedules
    ChangeduiNominalSize = Manual_NominalSize
    ChangeduiLiner = Manual_Liner
End Enum
