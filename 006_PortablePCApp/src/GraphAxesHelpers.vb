' Holds a fixed catalogue of chart X-axis time windows and helps step dates across them. The
' constructor registers sixteen presets through AddToXList, which grows GraphXRangeList by one
' entry per call, then copies each preset's name into ComboString in the same order. A combo box
' index therefore equals the matching GraphXRangeList index. SmartTimeAdd moves a date forward or
' back by a count of one interval unit, such as a preset's Range in its TimeIntervalType.
Option Explicit On

Imports System.Windows.Forms.DataVisualization.Charting
Public Class GraphAxesHelpers

    ''' <summary>
    ''' One preset. Range and Interval are counts of TimeIntervalType units: "1 Day" is 24 Hours
    ''' wide with a major label every 6 Hours. BestDisplayData may be finer than the axis unit.
    ''' </summary>
    Structure strdefGraphXTimeRange
        Dim name As String 'Name as it will appear on the combo box
        Dim Range As Double 'Number of units TOTAL
        Dim Interval As Double 'Number of units between each major X axis label
        Dim TimeIntervalType As System.Windows.Forms.DataVisualization.Charting.DateTimeIntervalType
        Dim BestDisplayData As System.Windows.Forms.DataVisualization.Charting.DateTimeIntervalType 'Used to display testresult data with maximum number of data points desirable
        Dim FullLabelFormat As String 'How the X axis is to be labelled
        Dim ZoomedLabelFormat As String 'If zoomed, and data shows smaller differences, use this (future)
    End Structure

    Public ComboString() As String
    Public GraphXRangeList() As strdefGraphXTimeRange
    Public GraphXRangeListCounter As Integer

    ''' <summary>
    ''' Appends one preset at the end of the list. On the first call the array is Nothing, so
    ''' ReDim(0) creates one slot. Later calls ReDim Preserve to the old Length, which adds exactly
    ''' one slot and keeps the earlier entries, so the new entry always sits at Length - 1.
    ''' </summary>
    Sub AddToXList(ByVal aName As String, ByVal aRange As Double, ByVal aInterval As Double, ByVal aTimeIntervalType As System.Windows.Forms.DataVisualization.Charting.DateTimeIntervalType, ByVal aBestDisplayData As System.Windows.Forms.DataVisualization.Charting.DateTimeIntervalType, ByVal aFullLabelFormat As String, ByVal aZoomedLabelFormat As String)
        If GraphXRangeList Is Nothing Then
            ReDim GraphXRangeList(0)
        Else
            ReDim Preserve GraphXRangeList(GraphXRangeList.Length)
        End If
        GraphXRangeList(GraphXRangeList.Length - 1).name = aName
        GraphXRangeList(GraphXRangeList.Length - 1).Range = aRange
        GraphXRangeList(GraphXRangeList.Length - 1).Interval = aInterval
        GraphXRangeList(GraphXRangeList.Length - 1).TimeIntervalType = aTimeIntervalType
        GraphXRangeList(GraphXRangeList.Length - 1).BestDisplayData = aBestDisplayData
        GraphXRangeList(GraphXRangeList.Length - 1).FullLabelFormat = aFullLabelFormat
        GraphXRangeList(GraphXRangeList.Length - 1).ZoomedLabelFormat = aZoomedLabelFormat
    End Sub

    ''' <summary>
    ''' Returns aDateTime shifted by aVal units of aTimeIntervalType. A negative aVal moves the date
    ''' backwards.
    ''' </summary>
    Function SmartTimeAdd(ByVal aVal As Double, ByVal aDateTime As Date, ByVal aTimeIntervalType As System.Windows.Forms.DataVisualization.Charting.DateTimeIntervalType) As Date
        Select Case aTimeIntervalType
            Case DataVisualization.Charting.DateTimeIntervalType.Milliseconds
                SmartTimeAdd = aDateTime.AddMilliseconds(aVal)
            Case DataVisualization.Charting.DateTimeIntervalType.Seconds
                SmartTimeAdd = aDateTime.AddSeconds(aVal)
            Case DataVisualization.Charting.DateTimeIntervalType.Minutes
                SmartTimeAdd = aDateTime.AddMinutes(aVal)
            Case DataVisualization.Charting.DateTimeIntervalType.Hours
                SmartTimeAdd = aDateTime.AddHours(aVal)
            Case DataVisualization.Charting.DateTimeIntervalType.Days
                SmartTimeAdd = aDateTime.AddDays(aVal)
            ' DateTime has no AddWeeks, so weeks become days: aVal = 2 gives AddDays(14).
            Case DataVisualization.Charting.DateTimeIntervalType.Weeks
                SmartTimeAdd = aDateTime.AddDays(aVal * 7)
            ' AddMonths and AddYears take whole numbers, so a fractional aVal such as 0.25 is
            ' rounded before it is added.
            Case DataVisualization.Charting.DateTimeIntervalType.Months
                SmartTimeAdd = aDateTime.AddMonths(aVal)
            Case DataVisualization.Charting.DateTimeIntervalType.Years
                SmartTimeAdd = aDateTime.AddYears(aVal)
            ' Any other interval type, such as Auto or Number, leaves the date unchanged and
            ' raises no error.
            Case Else
                SmartTimeAdd = aDateTime
        End Select
    End Function

    ''' <summary>
    ''' The order of these calls sets the list order, from shortest window to longest, and so the
    ''' order of the combo entries.
    ''' </summary>
    Public Sub New()
        AddToXList("10 Seconds", 10, 2, DateTimeIntervalType.Seconds, DateTimeIntervalType.Seconds, "HH:mm:ss", "HH:mm:ss")
        AddToXList("30 Seconds", 30, 5, DateTimeIntervalType.Seconds, DateTimeIntervalType.Seconds, "HH:mm:ss", "HH:mm:ss")
        AddToXList("1 Minute", 60, 10, DateTimeIntervalType.Seconds, DateTimeIntervalType.Seconds, "HH:mm:ss", "HH:mm:ss")
        ' From here on, data resolution can be finer than the axis unit: this window is 10 Minutes
        ' wide but is paired with Seconds data.
        AddToXList("10 Minutes", 10, 2, DateTimeIntervalType.Minutes, DateTimeIntervalType.Seconds, "HH:mm", "HH:mm")
        AddToXList("30 Minutes", 30, 5, DateTimeIntervalType.Minutes, DateTimeIntervalType.Minutes, "HH:mm", "HH:mm")
        AddToXList("1 Hour", 60, 10, DateTimeIntervalType.Minutes, DateTimeIntervalType.Minutes, "HH:mm", "HH:mm")
        AddToXList("5 Hours", 5, 1, DateTimeIntervalType.Hours, DateTimeIntervalType.Minutes, "ddd HH:mm", "ddd HH:mm")
        AddToXList("10 Hours", 10, 2, DateTimeIntervalType.Hours, DateTimeIntervalType.Minutes, "ddd H:mm", "ddd H:mm")
        AddToXList("1 Day", 24, 6, DateTimeIntervalType.Hours, DateTimeIntervalType.Hours, "ddd H:mm", "ddd H:mm")
        AddToXList("5 Days", 5, 1, DateTimeIntervalType.Days, DateTimeIntervalType.Hours, "MMM-d", "MMM-d")
        AddToXList("7 Days", 7, 1, DateTimeIntervalType.Days, DateTimeIntervalType.Hours, "MMM-d", "MMM-d")
        AddToXList("10 Days", 10, 2, DateTimeIntervalType.Days, DateTimeIntervalType.Hours, "MMM-d", "MMM-d")
        AddToXList("14 Days", 14, 7, DateTimeIntervalType.Days, DateTimeIntervalType.Hours, "MMM-d", "MMM-d")
        ' This is the only fractional interval, giving a major label every quarter month across a
        ' one-month window.
        AddToXList("1 Month", 1, 0.25, DateTimeIntervalType.Months, DateTimeIntervalType.Days, "MMM-d", "MMM-d")
        AddToXList("6 Months", 6, 1, DateTimeIntervalType.Months, DateTimeIntervalType.Days, "yy/MM/dd", "yy/MM/dd")
        AddToXList("1 Year", 12, 2, DateTimeIntervalType.Months, DateTimeIntervalType.Days, "yy/MM/dd", "yy/MM/dd")

        ' ComboString is sized to the finished list so that each index matches the preset it
        ' names.
        ReDim ComboString(GraphXRangeList.Length - 1)
        For i As Integer = 0 To GraphXRangeList.Length - 1
            ComboString(i) = GraphXRangeList(i).name
        Next

    End Sub

End Class
