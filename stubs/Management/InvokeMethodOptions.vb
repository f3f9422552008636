' Stands in for the InvokeMethodOptions class of System.Management (WMI): the options of a method call.
Public Class InvokeMethodOptions

End Class
