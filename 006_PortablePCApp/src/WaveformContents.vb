''' <summary>
''' None is zero, so an unset field means no waveform data.
''' </summary>
Public Enum WaveformContents
    None
    UpOnly
    DownOnly
    UpDown
    Spectra

End Enum
