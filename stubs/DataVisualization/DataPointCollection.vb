' Stands in for DataPointCollection of the framework's chart control, which Mono can't run (see Chart.vb):
' the Points of a series. AddXY takes a number or a Date for X (a Date marks the series as
' plotted against time); any change repaints the chart.
Public Class DataPointCollection
    Inherits System.Collections.ObjectModel.Collection(Of DataPoint)

    Private ReadOnly mSeries As Series

    Friend Sub New(ByVal series As Series)
        mSeries = series
    End Sub

    Public Function AddXY(ByVal xValue As Object, ByVal ParamArray yValue As Object()) As Integer
        Dim point As New DataPoint
        If TypeOf xValue Is Date Then
            point.XValue = CDate(xValue).ToOADate
            mSeries.XValuesAreDates = True
        Else
            point.XValue = CDbl(xValue)
        End If
        point.YValues = Array.ConvertAll(yValue, Function(y) CDbl(y))
        Add(point)
        Return Count - 1
    End Function

    Protected Overrides Sub InsertItem(ByVal index As Integer, ByVal item As DataPoint)
        MyBase.InsertItem(index, item)
        mSeries.Repaint()
    End Sub

    Protected Overrides Sub RemoveItem(ByVal index As Integer)
        MyBase.RemoveItem(index)
        mSeries.Repaint()
    End Sub

    Protected Overrides Sub ClearItems()
        MyBase.ClearItems()
        mSeries.Repaint()
    End Sub

End Class
