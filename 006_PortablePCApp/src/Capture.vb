' Copies the screen area under ScreenForm into a bitmap and saves it as a numbered .bmp on a
' background worker, so DoScreenGrab returns before the file is written. DoScreenGrab picks and
' creates the target folder from the site name, finds an unused file name, grabs the pixels, and
' passes a CaptureFile to the worker. DoWork checks the capture type and its payload before
' saving. A timer tick adds its interval to a counter while the worker is busy and requests
' cancellation once the counter passes 10000.
Option Explicit On
Imports System.IO


Public Class Capture

    Private diCaptureDirectory As DirectoryInfo
    Public fiCaptureName As FileInfo
    Private WithEvents bwWriteCaptureToDisk As New System.ComponentModel.BackgroundWorker
    Private WithEvents tmrControlCaptureToDisk As New Timer
    Private tmrWatchdogCount As Integer


    Public Sub DoScreenGrab(ByRef tempSiteName As String)

        Dim formBound As Rectangle
        Dim objCapture As New CaptureFile
        Dim CaptureBitmap As Bitmap

        If tempSiteName = "" Then Exit Sub
        Dim GraphicDirectory As New DirectoryInfo("D:\FlowMeter\state\bmp")
        ' Site names containing < or > go to the fixed state\bmp folder. Any other name becomes a
        ' subfolder under Sites.
        If tempSiteName.Contains("<") Or (tempSiteName.Contains(">")) Then

            If GraphicDirectory.Exists = True Then

            Else
                GraphicDirectory.Create()
                System.Threading.Thread.Sleep(750)
            End If

        Else
            GraphicDirectory = New DirectoryInfo(IO.Path.Combine("D:\Flowmeter\Sites\", tempSiteName))
            If GraphicDirectory.Exists = True Then

            Else
                GraphicDirectory.Create()
                System.Threading.Thread.Sleep(750)
            End If
        End If

        ' Stops if the folder still does not exist after the create attempt and pause.
        If Directory.Exists(GraphicDirectory.FullName) = False Then Exit Sub

        Dim ctr As Integer = 1
        fiCaptureName = New FileInfo(Path.Combine(GraphicDirectory.FullName, "ssnap.bmp"))

        ' Tries ssnap.bmp first, then ssnap1.bmp, ssnap2.bmp and so on. For example, if ssnap.bmp
        ' and ssnap1.bmp exist, the loop ends on ssnap2.bmp. The public field keeps the chosen
        ' name afterwards.
        While fiCaptureName.Exists = True
            fiCaptureName = New FileInfo(Path.Combine(GraphicDirectory.FullName, "ssnap" & ctr.ToString & ".bmp"))
            ctr = ctr + 1
        End While

        formBound = ScreenForm.Bounds
        CaptureBitmap = New Bitmap(formBound.Width, formBound.Height, Imaging.PixelFormat.Format32bppArgb)

        Dim memGraphics As Graphics = Graphics.FromImage(CaptureBitmap)

        ' Copies whatever is on screen inside the form's rectangle, including any overlapping
        ' windows, into the bitmap starting at its origin.
        memGraphics.CopyFromScreen(formBound.X, formBound.Y, 0, 0, formBound.Size, CopyPixelOperation.SourceCopy)

        objCapture.fiCaptureName = fiCaptureName
        objCapture.CapturedScreen = CaptureBitmap
        objCapture.CaptureType = CaptureState.ScreenCapture

        ' RunWorkerAsync throws if the worker is still busy with an earlier grab.
        bwWriteCaptureToDisk.RunWorkerAsync(objCapture)
    End Sub

    Public Sub DoWaveformGrab(ByVal tmpSiteDirectory As String)

    End Sub

    Private Sub bwWriteCaptureToDisk_DoWork(ByVal sender As Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles bwWriteCaptureToDisk.DoWork
        Dim captureItem As CaptureFile = CType(e.Argument, CaptureFile)
        If captureItem Is Nothing Then Exit Sub

        ' Only ScreenCapture and WaveformCapture items with a non-null payload get past these
        ' checks, and only screen captures are written below.
        If captureItem.CaptureType = CaptureState.DoNothing Then Exit Sub

        If captureItem.CaptureType = CaptureState.ScreenCapture Then
            If captureItem.CapturedScreen Is Nothing Then Exit Sub
        ElseIf captureItem.CaptureType = CaptureState.WaveformCapture Then
            If captureItem.CapturedWaveform Is Nothing Then Exit Sub
        Else
            Exit Sub
        End If

        If captureItem.CaptureType = CaptureState.ScreenCapture Then

            Try
                If captureItem.CapturedScreen IsNot Nothing Then
                    If captureItem.fiCaptureName.Directory.Exists Then
                        captureItem.CapturedScreen.Save(captureItem.fiCaptureName.FullName)
                    End If
                End If
            Catch ex As Exception

            End Try

        End If


    End Sub

    Private Sub bwWriteCaptureToDisk_RunWorkerCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles bwWriteCaptureToDisk.RunWorkerCompleted
        If Not (e.Error Is Nothing) Then
            Exit Sub
        End If

        If e.Cancelled Then
            Exit Sub
        End If
    End Sub

    Private Sub tmrControlCaptureToDisk_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles tmrControlCaptureToDisk.Tick
        If bwWriteCaptureToDisk.IsBusy Then
            ' Counts busy time in milliseconds. For example, with a 500 ms interval the count
            ' reaches 10500 after 21 busy ticks and passes the limit.
            tmrWatchdogCount = tmrWatchdogCount + tmrControlCaptureToDisk.Interval
            If tmrWatchdogCount > 10000 Then

                bwWriteCaptureToDisk.CancelAsync()

                Exit Sub
            End If
        End If

    End Sub
End Class
