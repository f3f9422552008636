''' <summary>
''' Languages the user can pick, numbered from zero; Korean follows ChineseSimplified as 7.
''' </summary>
Public Enum UserLanguage

    English
    German
    French
    Spanish
    Japanese
    Ruskie
    ChineseSimplified

    Korean
    Portugese
    Italian
    Dutch
    Swedish
    Norwegian
    Polish

End Enum
