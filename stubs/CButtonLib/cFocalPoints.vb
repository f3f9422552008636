' Stands in for the focal points of a CButton's path gradient, part of the CButton button library
' (CButtonLib.dll), which can't be had here. Both are fractions (0 to 1) of the button's width and
' height: CenterPt is where the path gradient's first colour sits; FocusPt is held only.
Public Class cFocalPoints

    Public Property CenterPtX As Single = 0.5!
    Public Property CenterPtY As Single = 0.5!
    Public Property FocusPtX As Single
    Public Property FocusPtY As Single

End Class
