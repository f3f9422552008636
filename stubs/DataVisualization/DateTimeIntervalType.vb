' Stands in for the DateTimeIntervalType enumeration of the framework's chart control, which Mono can't run (see Chart.vb):
' the unit of an axis interval; the live graph's time ranges use Days (5) to Seconds (8).
Public Enum DateTimeIntervalType
    Auto = 0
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
