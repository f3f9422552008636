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

    'Other names the files use for the same languages. User_Cz and Czech name the Cs (Chinese) slot.
    Russian = Ruskie
    Chinese_Simp = ChineseSimplified
    Chinese_Simplified = ChineseSimplified
    Portuguese_Brazillian = Portugese
    Czech = ChineseSimplified
    User_En = English
    User_De = German
    User_Fr = French
    User_Sp = Spanish
    User_Jp = Japanese
    User_Ru = Ruskie
    User_Cz = ChineseSimplified
    User_Pg = Portugese
    User_It = Italian
    User_Du = Dutch
    User_Sw = Swedish
    User_Nw = Norwegian
    User_Kr = Korean
    User_Pl = Polish
End Enum
