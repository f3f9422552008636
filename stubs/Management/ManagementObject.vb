' Stands in for the ManagementObject class of System.Management (WMI): one instance of a WMI class,
' here one of this machine's network interfaces. The methods that only the Windows host can carry
' out (ReleaseDHCPLease, RenewDHCPLease) are recorded in the Windows-host log ($WINHOST_LOG) and
' succeed: their out-parameters hold ReturnValue 0.
Public Class ManagementObject
    Inherits ManagementBaseObject

    Private ReadOnly mClassName As String

    Friend Sub New(ByVal className As String)
        mClassName = className
    End Sub

    Public Function InvokeMethod(ByVal methodName As String, ByVal inParameters As ManagementBaseObject, ByVal options As InvokeMethodOptions) As ManagementBaseObject
        Dim log As String = Environment.GetEnvironmentVariable("WINHOST_LOG")
        If Not String.IsNullOrEmpty(log) Then
            File.AppendAllText(log, String.Format("{0:yyyy-MM-dd HH:mm:ss} wmi[{1}] {2}.{3} {4} ""{5}""{6}", Now, Process.GetCurrentProcess.Id, _
                mClassName, methodName, Item("SettingID"), Item("Description"), vbLf))
        End If
        Dim outParameters As New ManagementBaseObject
        outParameters.Properties("ReturnValue") = 0UI
        Return outParameters
    End Function

End Class
