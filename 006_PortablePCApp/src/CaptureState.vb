''' <summary>
''' Chooses which capture, if any, runs: none 0, screen 1, waveform 2.
''' </summary>
Public Enum CaptureState
    DoNothing = 0
    ScreenCapture = 1
    WaveformCapture = 2
End Enum
