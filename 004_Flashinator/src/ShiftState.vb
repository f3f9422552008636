''' <summary>
''' Three shift modes: unshifted, shifted for one key, and locked.
''' </summary>
Public Enum ShiftState
    NotShifted
    ShiftOnce
    ShiftLocked
End Enum
