''' <summary>
''' Control_None is zero, so an unset field selects no axis.
''' </summary>
Public Enum SideControl_GraphAxesSeletion
    Control_None = 0
    Control_X1 = 1
    Control_X2 = 2
    Control_Y1 = 3
    Control_Y2 = 4
End Enum
