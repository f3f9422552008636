''' <summary>
''' The charger mode the power snapshot reports; no bit set means the charger is not charging.
''' </summary>
Public Enum PowerChargerModeEnum
    PowerChargerMode_NotCharging = 0
End Enum
