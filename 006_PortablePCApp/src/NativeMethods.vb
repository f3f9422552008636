''' <summary>
''' The user32 display-mode calls SystemControl uses to read and set the screen mode, and a DEVMODE
''' ready for them (sized, with its name buffers).
''' </summary>
Friend Class NativeMethods

    <System.Runtime.InteropServices.DllImport("user32.dll", CharSet:=System.Runtime.InteropServices.CharSet.Ansi)> _
    Public Shared Function EnumDisplaySettings(ByVal lpszDeviceName As String, ByVal iModeNum As Integer, ByRef lpDevMode As DEVMODE) As Integer
    End Function

    <System.Runtime.InteropServices.DllImport("user32.dll", CharSet:=System.Runtime.InteropServices.CharSet.Ansi)> _
    Public Shared Function ChangeDisplaySettings(ByRef lpDevMode As DEVMODE, ByVal dwFlags As Integer) As Integer
    End Function

    Public Shared Function CreateDevmode() As DEVMODE
        Dim dm As New DEVMODE
        dm.dmDeviceName = New String(New Char(31) {})
        dm.dmFormName = New String(New Char(31) {})
        dm.dmSize = CShort(System.Runtime.InteropServices.Marshal.SizeOf(dm))
        Return dm
    End Function

End Class
