' Stands in for the ManagementObjectCollection class of System.Management (WMI): the instances a
' query or GetInstances returned, which can be walked more than once.
Public Class ManagementObjectCollection
    Implements IEnumerable

    Friend ReadOnly Instances As New List(Of ManagementObject)

    Public ReadOnly Property Count As Integer
        Get
            Return Instances.Count
        End Get
    End Property

    Public Function GetEnumerator() As IEnumerator Implements IEnumerable.GetEnumerator
        Return Instances.GetEnumerator()
    End Function

End Class
