''' <summary>
''' Control_None is zero, so an unset field selects no axis.
''' </summary>
Public Enum SideControl_GraphAxesSeletion
    Control_None = 0
    Control_X1 = 1
    Control_X2 = 2
    Control_Y1 = 3
    Control_Y2 = 4

    'SideControl's and ScreenForm.ZoomAndSites's names for the same axes.
    Control_X = Control_X1
    Control_Y_Left = Control_Y1
    Control_Y_Right = Control_Y2
    X_TimeRange = Control_X1
    Y_TimeRange = Control_X1
    Y1 = Control_Y1
    Y2 = Control_Y2
End Enum
