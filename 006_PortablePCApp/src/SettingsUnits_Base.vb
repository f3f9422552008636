''' <summary>
''' Unit codes numbered by order, from None at 0 to PowerUserX100 at 22. Inserting a member shifts
''' every later value, for example moving Inches off 9.
''' </summary>
Public Enum SettingsUnits_Base
    None = 0
    Bool
    NotBool
    milliFactor
    kHz
    uniAngleDegrees
    Celsius
    Fahrenheit
    Feet
    Inches
    milliInches
    FPS
    mFPS
    uFt
    DSPTimeTicks
    USGallons
    FeetPerSecond
    picoSeconds
    nanoSeconds
    microSeconds
    milliSeconds
    FlowUserX100
    PowerUserX100
End Enum
