' Stands in for the Shape class of Microsoft.VisualBasic.PowerPacks (the Visual Basic Power Packs),
' which can't be had here. Written from the parts' designers and code: the base of the shapes a
' ShapeContainer holds and paints. Changing a shape repaints its container.
Public MustInherit Class Shape

    Private mBorderColor As Color = Color.Black
    Private mBorderWidth As Integer = 1

    Public Property Name As String
    Public Property Anchor As AnchorStyles = AnchorStyles.Top Or AnchorStyles.Left

    ''' <summary>
    ''' The container that holds and paints the shape; set when the shape is added to its Shapes.
    ''' </summary>
    Public Property Parent As ShapeContainer

    Public Property BorderColor As Color
        Get
            Return mBorderColor
        End Get
        Set(ByVal value As Color)
            mBorderColor = value
            Changed()
        End Set
    End Property

    Public Property BorderWidth As Integer
        Get
            Return mBorderWidth
        End Get
        Set(ByVal value As Integer)
            mBorderWidth = value
            Changed()
        End Set
    End Property

    Protected Sub Changed()
        If Parent IsNot Nothing Then Parent.Invalidate()
    End Sub

    Protected Friend MustOverride Sub Draw(ByVal g As Graphics)

End Class
