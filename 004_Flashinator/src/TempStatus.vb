''' <summary>
''' SENSOR_ACTIVE is 0, so an unset status reads as OK, not SENSOR_UNKNOWN.
''' </summary>
Public Enum TempStatus

    SENSOR_ACTIVE ' all OK
    SENSOR_ALARM ' TH passed
    SENSOR_BUSTED ' critical
    SENSOR_SHORTCIRCUIT ' sensors failed shorted?
    SENSOR_READERROR ' critical
    SENSOR_UNKNOWN ' should never happen

End Enum
