' Bundles settings for a chart's time x-axis: range and interval values, two DateTimeIntervalType
' settings, and full and zoomed label formats.
Imports System.Windows.Forms.DataVisualization.Charting

Public Structure strdefGraphXTimeRange
    Public name As String

    Public Range As Double

    Public Interval As Double

    Public TimeIntervalType As DateTimeIntervalType

    Public BestDisplayData As DateTimeIntervalType

    Public FullLabelFormat As String

    Public ZoomedLabelFormat As String

End Structure
