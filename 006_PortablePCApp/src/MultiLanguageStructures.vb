Public Module MultiLanguageStructures
    ''' <summary>
    ''' Create structure for storing Bilingual Data
    ''' </summary>
    ''' <remarks></remarks>
    Public Structure MultiLanguageString
        Public En As String
        Public De As String
        Public Fr As String
        Public Sp As String
        Public Jp As String
        Public Ru As String
        Public Cs As String
        Public Kr As String
        Public Pg As String  'portugese
        Public It As String  'italian
        Public Du As String  'dutch
        Public Sw As String  'swedish
        Public Nw As String  'norwegian
        Public Pl As String  'polish
    End Structure
    ''' <summary>
    ''' Each array is Nothing until assigned, since array fields of a structure start unset.
    ''' SYMEDORVals and Valids sit beside the per-language lists.
    ''' </summary>
    Public Structure MultiLanguageComboControlContents
        Public En() As String
        Public De() As String
        Public Fr() As String
        Public Sp() As String
        Public Jp() As String
        Public Ru() As String
        Public Cs() As String
        Public Kr() As String
        Public Pg() As String 'portugese
        Public It() As String  'italian
        Public Du() As String  'dutch
        Public Sw() As String  'swedish
        Public Nw() As String  'norwegian
        Public Pl() As String  'polish
        Public SYMEDORVals() As Integer  'and SYMEDOR value
        Public Valids() As Integer  'marks which items are valid vs hidden
    End Structure
End Module

''' <summary>
''' designates containers for each language
''' </summary>
''' <remarks></remarks>
Public Enum UserLanguage
    ''' <summary>
    ''' English is zero, so an unset language field reads as English.
    ''' </summary>
    English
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
    Korean
    Polish
End Enum
