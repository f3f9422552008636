''' <summary>
''' The application's version and the fonts the languages are shown in. The version pairs with the
''' meter firmware it was released with: a meter that answers the dotted version form must give the
''' same major and minor, or the link is closed.
''' </summary>
Public Module global_constants

    Public Const VersionMajor As Integer = 1
    Public Const VersionMinor As Integer = 24
    Public Const VersionRev As String = "M"
    Public Const VersionDate As Double = 20200219

    Public Const strFont_En As String = "Microsoft Sans Serif"
    Public Const strFont_Jp As String = "Meiryo"
    Public Const strFont_Cs As String = "SimHei"
    Public Const strFont_Kr As String = "Gulim"

End Module
