''' <summary>
''' Has a single member, blah, which takes the value 0 by default.
''' </summary>
Public Enum KeypadState

    blah
End Enum
