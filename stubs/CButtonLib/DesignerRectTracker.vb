' Stands in for the DesignerRectTracker class of the CButton button library (CButtonLib.dll), which
' can't be had here. The designers give each CButton two (CenterPtTracker, FocusPtTracker); they
' only mark points while a form is designed, so here they just hold their values.
Public Class DesignerRectTracker

    Public Property IsActive As Boolean
    Public Property TrackerRectangle As RectangleF

End Class
