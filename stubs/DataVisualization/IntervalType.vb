' Stands in for the IntervalType enumeration of the framework's chart control, which Mono can't run (see Chart.vb):
' the type of the graphs' interval fields, which hold DateTimeIntervalType values (same numbers).
Public Enum IntervalType
    Number = 1
    Years = 2
    Months = 3
    Weeks = 4
    Days = 5
    Hours = 6
    Minutes = 7
    Seconds = 8
    Milliseconds = 9
End Enum
