''' <summary>
''' Orange is zero, so a new TouchLED shows orange until LEDColor is set.
''' </summary>
Public Enum LedColor

    ' Enumerations
    Orange 'orange is never used orange should equal flashing red on the old LED panel.
    Red 'red is applied during flashing red on the old LED panel
    Green 'when in solid red mode on the old LED panel
    White

End Enum
