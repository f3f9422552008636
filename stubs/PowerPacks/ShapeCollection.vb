' Stands in for the ShapeCollection class of Microsoft.VisualBasic.PowerPacks, which can't be had
' here: the Shapes of a ShapeContainer. Adding a shape makes the container its Parent.
Public Class ShapeCollection
    Inherits System.Collections.ObjectModel.Collection(Of Shape)

    Private ReadOnly mOwner As ShapeContainer

    Public Sub New(ByVal owner As ShapeContainer)
        mOwner = owner
    End Sub

    Public Sub AddRange(ByVal shapes As Shape())
        For Each s As Shape In shapes
            Add(s)
        Next
    End Sub

    Protected Overrides Sub InsertItem(ByVal index As Integer, ByVal item As Shape)
        MyBase.InsertItem(index, item)
        item.Parent = mOwner
        mOwner.Invalidate()
    End Sub

End Class
