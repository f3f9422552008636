' Stands in for the ManagementObjectSearcher class of System.Management (WMI): a WQL query of the
' form "Select * from CLASS", answered with the instances of that class (see ManagementClass).
Public Class ManagementObjectSearcher

    Private ReadOnly mQueryString As String

    Public Sub New(ByVal queryString As String)
        mQueryString = queryString
    End Sub

    Public Function [Get]() As ManagementObjectCollection
        Dim words As String() = mQueryString.Split(New Char() {" "c}, StringSplitOptions.RemoveEmptyEntries)
        Return New ManagementClass(words(Array.FindIndex(words, Function(w) w.ToLower = "from") + 1)).GetInstances()
    End Function

End Class
