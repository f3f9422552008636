''' <summary>
''' Network adapter state: no adapter 0, not connected 1, connected 2.
''' </summary>
Public Enum NICStatus
    NoNIC = 0
    NotConnected = 1
    Connected = 2
End Enum
