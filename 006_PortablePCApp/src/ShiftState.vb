''' <summary>
''' Shift modes: not shifted 0, shift once 1, shift locked 2.
''' </summary>
Public Enum ShiftState
    NotShifted = 0
    ShiftOnce = 1
    ShiftLocked = 2
End Enum
