' Stands in for the corner radii of a CButton, part of the CButton button library (CButtonLib.dll),
' which can't be had here. The designers set All, then each corner.
Public Class CornersProperty

    Public Property UpperLeft As Short = 6
    Public Property UpperRight As Short = 6
    Public Property LowerLeft As Short = 6
    Public Property LowerRight As Short = 6

    ''' <summary>
    ''' Sets all four radii; reads the upper-left one.
    ''' </summary>
    Public Property All As Short
        Get
            Return UpperLeft
        End Get
        Set(ByVal value As Short)
            UpperLeft = value
            UpperRight = value
            LowerLeft = value
            LowerRight = value
        End Set
    End Property

End Class
