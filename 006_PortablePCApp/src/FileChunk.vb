Option Explicit On
''' <summary>
''' Holds header and data-record lines for one write to fiDataLogName.
''' </summary>
Public Class FileChunk

    Public Header As String()
    Public DataRecordsChunk As String()
    Public fiDataLogName As IO.FileInfo
    Public FirstWrite As Boolean = False 'Tells us this is the first write
    Public LastWrite As Boolean = False 'Tells us this is the last write

End Class
