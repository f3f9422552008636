''' <summary>
''' Integer-backed sensor states, numbered 0 (SENSOR_ACTIVE) through 5 (SENSOR_UNKNOWN).
''' </summary>
Public Enum TempStatus As Integer

    ' Enumerations
    SENSOR_ACTIVE
    SENSOR_ALARM
    SENSOR_BUSTED
    SENSOR_SHORTCIRCUIT
    SENSOR_READERROR
    SENSOR_UNKNOWN

End Enum
