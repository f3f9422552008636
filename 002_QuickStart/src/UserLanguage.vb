''' <summary>
''' Holds text per language: each structure has one field per language, and the trailing number on
''' each field is the UserLanguage value for that language, from English at 0 to Korean at 13.
''' </summary>
Public Module MultiLanguageStructures

    Public Structure MultiLanguageString
        Dim En As String '0
        Dim De As String '1
        Dim Fr As String '2
        Dim Sp As String '3
        Dim Jp As String '4
        Dim Ru As String '5
        Dim Cs As String '6
        Dim Pg As String '7
        Dim It As String '8
        Dim Du As String '9
        Dim Sw As String '10
        Dim Nw As String '11
        Dim Pl As String '12
        Dim Kr As String '13
    End Structure

    Public Structure MultiLanguageComboControlContents
        ''' <summary>
        ''' Each language holds an array of entries for a combo control rather than a single string,
        ''' with two integer arrays kept alongside.
        ''' </summary>
        Dim En() As String '0
        Dim De() As String '1
        Dim Fr() As String '2
        Dim Sp() As String '3
        Dim Jp() As String '4
        Dim Ru() As String '5
        Dim Cs() As String '6
        Dim Pg() As String '7
        Dim It() As String '8
        Dim Du() As String '9
        Dim Sw() As String '10
        Dim Nw() As String '11
        Dim Pl() As String '12
        Dim Kr() As String '13
        Dim SYMEDORVals() As Integer
        Dim Valids() As Integer
    End Structure

End Module

'THESE MUST MATCH THE ABOVE STRUCTURE!!!
Public Enum UserLanguage
    ''' <summary>
    ''' Values run from 0 up by one, matching the field order above, so adding or moving a language
    ''' here needs the same change in both structures.
    ''' </summary>
    English '0
    German
    French
    Spanish
    Japanese
    Ruskie
    ChineseSimplified
    Portugese
    Italian
    Dutch
    Swedish
    Norwegian
    Polish
    Korean
End Enum

Public Enum StatusLabel
    ''' <summary>
    ''' None is 0, the default value of any StatusLabel that was never assigned.
    ''' </summary>
    None '0
    DebugModeLaunchAPP
    NormalStartAPP
    ErrorAPP
    DebugModeLaunchFAT
    NormalStartFAT
    ErrorFAT
    NormalStartUPDATE
    ErrorUPDATE
End Enum
