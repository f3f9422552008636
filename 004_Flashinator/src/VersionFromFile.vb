' Reads a three-line text file and takes the number after the last equals sign on its third line
' into fDate. The constructor does all the work. Success is true only if the file exists, can be
' read and has exactly three lines. Rev, Version, strDate and iDate keep their initial values.
Imports System.IO
Imports System.Security.Cryptography
Public Class VersionFromFile
    Public Success As Boolean = False
#Region "Properties"
    Public Rev As String = ""
    Public Version As String = ""
    Public strDate As String = ""
    Public iDate As Integer = 0
    Public fDate As Double = 0

#End Region
    Private ScannedLines As String()
    Public Sub New(file As System.IO.FileInfo)
        ' Refresh reloads the cached file info, so Exists reflects the disk at this moment.
        file.Refresh()
        If file.Exists = False Then
            Success = False

        Else
            'first get all Text of the file
            Try
                ScannedLines = System.IO.File.ReadAllLines(file.FullName)
            Catch ex As Exception
                Success = False
                Exit Sub
            End Try

            If IsNothing(ScannedLines) Then
                Success = False
                Exit Sub
            End If
            If ScannedLines.Length <> 3 Then
                Success = False
                Exit Sub
            End If
            Dim DateText As Boolean = ScannedLines(2).LastIndexOf("Date = ") <> 0
            Dim indexEqual As Integer = ScannedLines(2).LastIndexOf("=")
            ' Mid is one-based, so starting at indexEqual + 2 begins right after the equals sign:
            ' "Date = 42" gives " 42".
            Dim Result As String = Mid(ScannedLines(2), indexEqual + 2)
            If -1 = indexEqual And DateText = True Then
                Success = False
                Exit Sub
            End If
            ' Val skips the leading space and reads " 42" as 42; text with no leading number gives
            ' 0.
            fDate = Val(Result)
            Success = True


        End If

    End Sub



End Class
