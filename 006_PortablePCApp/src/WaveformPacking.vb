''' <summary>
''' Up is zero; members are numbered by declaration order.
''' </summary>
Public Enum WaveformPacking

    Up
    Down
    UpDown_interleaved
    UpDown_consecutive

End Enum
