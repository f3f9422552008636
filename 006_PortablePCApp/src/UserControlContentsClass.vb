Namespace ValtezoTypes

    ''' <summary>
    ''' The base FlowmeterSettings_ControlContents names. Nothing calls into it, so it has no members.
    ''' </summary>
    Public Class UserControlContentsClass

    End Class

End Namespace
