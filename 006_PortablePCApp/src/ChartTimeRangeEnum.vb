''' <summary>
''' The live graph's time ranges by the data buffer each draws from. LiveGraph_SetValuesFromSnapshot
''' compares them with a range's BestDisplayData: the secondly buffer serves Seconds, the minutely
''' Minutes, the hourly Hours and the daily Days.
''' </summary>
Public Enum ChartTimeRangeEnum
    t_5Minutes = System.Windows.Forms.DataVisualization.Charting.DateTimeIntervalType.Seconds
    t_15Minutes = System.Windows.Forms.DataVisualization.Charting.DateTimeIntervalType.Minutes
    t_30Minutes = System.Windows.Forms.DataVisualization.Charting.DateTimeIntervalType.Hours
    t_60Minutes = System.Windows.Forms.DataVisualization.Charting.DateTimeIntervalType.Days
End Enum
