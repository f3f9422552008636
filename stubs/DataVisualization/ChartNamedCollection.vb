' Stands in for the collections of chart areas, series, legends, titles and annotations of the framework's chart control, which Mono can't run (see Chart.vb):
' a list that also finds an element by its name, as in Series("seriesCharge").
Public Class ChartNamedCollection(Of T As ChartNamedElement)
    Inherits System.Collections.ObjectModel.Collection(Of T)

    Private ReadOnly mChart As Chart

    Friend Sub New(ByVal chart As Chart)
        mChart = chart
    End Sub

    Default Public Overloads ReadOnly Property Item(ByVal name As String) As T
        Get
            For Each element As T In Me
                If element.Name = name Then Return element
            Next
            Throw New ArgumentException("No chart element named '" & name & "'.")
        End Get
    End Property

    Protected Overrides Sub InsertItem(ByVal index As Integer, ByVal item As T)
        MyBase.InsertItem(index, item)
        item.Chart = mChart
        mChart.Invalidate()
    End Sub

    Protected Overrides Sub RemoveItem(ByVal index As Integer)
        MyBase.RemoveItem(index)
        mChart.Invalidate()
    End Sub

    Protected Overrides Sub ClearItems()
        MyBase.ClearItems()
        mChart.Invalidate()
    End Sub

End Class
