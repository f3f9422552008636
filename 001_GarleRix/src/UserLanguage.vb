''' <summary>
''' Values are implicit by position from 0, so inserting or reordering members changes later
''' languages' numbers.
''' </summary>
Public Enum UserLanguage
    English
    German
    French
    Spanish
    Japanese 'not yet used
    Ruskie 'not yet used
    ChineseSimplified 'not yet used
    Korean 'not yet used
    Portugese  'not yet used
    Italian  'not yet used
    Dutch  'not yet used
    Swedish  'not yet used
    Norwegian  'not yet used
    Polish 'not yet used
End Enum

''' <summary>
''' Explicit values keep each state's number fixed if members are reordered.
''' </summary>
Public Enum TempStatus
    SENSOR_ACTIVE = 0
    SENSOR_ALARM = 1
    SENSOR_BUSTED = 2 ' sensor busted
    SENSOR_SHORTCIRCUIT = 3  'sort-circuim
    SENSOR_READERROR = 4 'sensor is not responding but not short -circuited: - heat-shrink has not been heated enuf
    SENSOR_UNKNOWN = 5
End Enum
