' Stands in for the ManagementBaseObject class of System.Management (WMI, a Windows host service that
' can't be had here): a WMI object's named properties, read through its default indexer.
Public Class ManagementBaseObject

    Friend ReadOnly Properties As New Dictionary(Of String, Object)(StringComparer.OrdinalIgnoreCase)

    Default Public ReadOnly Property Item(ByVal propertyName As String) As Object
        Get
            Return Properties(propertyName)
        End Get
    End Property

End Class
