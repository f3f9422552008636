''' <summary>
''' The four colors an LED can take, numbered from zero in order.
''' </summary>
Public Enum LedColor

    Orange
    Red
    Green
    White


End Enum
