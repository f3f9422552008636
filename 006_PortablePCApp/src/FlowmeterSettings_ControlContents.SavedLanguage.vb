' Records the user's display language as the presence of a per-language .inf marker file in the
' D:\Flowmeter\state folder on the flash disk. FindSavedSelectedLanguage reads the choice back by
' testing which marker files exist. MultiLanguage_ChangeINFFile writes the choice by deleting the
' markers of every other language and then passing the chosen language's FileInfo to
' CreateLanguageFile. Both methods use the same folder and file names, so a name added or changed
' in one must be matched in the other. If the folder is missing, reading yields English and
' writing does nothing.
Imports System.IO
Imports System.Threading

Partial Public Class FlowmeterSettings_ControlContents

#Region "Multi Language"

    ''' <summary>
    ''' Get the language from the inf-file in the flash disk.
    ''' </summary>
    ''' <returns>language</returns>
    Public Function FindSavedSelectedLanguage() As UserLanguage

        Dim selectedLanguage As UserLanguage

        ' English is the fallback. It is returned when the folder is missing or holds none of the
        ' tested markers, and en_lang.inf itself is never tested here.
        selectedLanguage = UserLanguage.English

        'Get the language *.inf-file from the flash disk.
        Dim flowmeterStateDirectory As Object = New DirectoryInfo("D:\Flowmeter\state")


        ' The directory variable is typed Object, so Exists and FullName are resolved by late
        ' binding at run time rather than checked at compile time.
        If (flowmeterStateDirectory.Exists) Then
            'Find the correct language-file
            Dim germanLanguageFile As FileInfo = New FileInfo(Path.Combine(flowmeterStateDirectory.FullName, "de_lang.inf"))
            ' Each check below only overwrites selectedLanguage and none of them stops the search,
            ' so when several markers exist the one tested last wins. For example, with
            ' de_lang.inf and pl_lang.inf both present the result is Polish.
            If (germanLanguageFile.Exists) Then
                selectedLanguage = UserLanguage.German
            End If
            Dim frenchLanguageFile As FileInfo = New FileInfo(Path.Combine(flowmeterStateDirectory.FullName, "fr_lang.inf"))
            If (frenchLanguageFile.Exists) Then
                selectedLanguage = UserLanguage.French
            End If
            Dim spanishLanguageFile As FileInfo = New FileInfo(Path.Combine(flowmeterStateDirectory.FullName, "sp_lang.inf"))
            If (spanishLanguageFile.Exists) Then
                selectedLanguage = UserLanguage.Spanish
            End If
            Dim japaneseLanguageFile As FileInfo = New FileInfo(Path.Combine(flowmeterStateDirectory.FullName, "jp_lang.inf"))
            If (japaneseLanguageFile.Exists) Then
                selectedLanguage = UserLanguage.Japanese
            End If
            Dim ruskieLanguageFile As FileInfo = New FileInfo(Path.Combine(flowmeterStateDirectory.FullName, "ru_lang.inf"))
            If (ruskieLanguageFile.Exists) Then
                selectedLanguage = UserLanguage.Ruskie
            End If
            Dim chineseSimplifiedLanguageFile As FileInfo = New FileInfo(Path.Combine(flowmeterStateDirectory.FullName, "cn_lang.inf"))
            If (chineseSimplifiedLanguageFile.Exists) Then
                selectedLanguage = UserLanguage.ChineseSimplified
            End If
            Dim koreanLanguageFile As FileInfo = New FileInfo(Path.Combine(flowmeterStateDirectory.FullName, "kr_lang.inf"))
            If (koreanLanguageFile.Exists) Then
                selectedLanguage = UserLanguage.Korean
            End If
            Dim portugeseLanguageFile As FileInfo = New FileInfo(Path.Combine(flowmeterStateDirectory.FullName, "pg_lang.inf"))
            If (portugeseLanguageFile.Exists) Then
                selectedLanguage = UserLanguage.Portugese
            End If
            Dim italianLanguageFile As FileInfo = New FileInfo(Path.Combine(flowmeterStateDirectory.FullName, "it_lang.inf"))
            If (italianLanguageFile.Exists) Then
                selectedLanguage = UserLanguage.Italian
            End If
            Dim dutch2LanguageFile As FileInfo = New FileInfo(Path.Combine(flowmeterStateDirectory.FullName, "du_lang.inf"))
            If (dutch2LanguageFile.Exists) Then
                selectedLanguage = UserLanguage.Dutch
            End If
            Dim swedishLanguageFile As FileInfo = New FileInfo(Path.Combine(flowmeterStateDirectory.FullName, "sw_lang.inf"))
            If (swedishLanguageFile.Exists) Then
                selectedLanguage = UserLanguage.Swedish
            End If
            Dim norwegianLanguageFile As FileInfo = New FileInfo(Path.Combine(flowmeterStateDirectory.FullName, "nw_lang.inf"))
            If (norwegianLanguageFile.Exists) Then
                selectedLanguage = UserLanguage.Norwegian
            End If
            Dim polishLanguageFile As FileInfo = New FileInfo(Path.Combine(flowmeterStateDirectory.FullName, "pl_lang.inf"))
            If (polishLanguageFile.Exists) Then
                ' Polish is tested last and therefore takes precedence over every other marker.
                selectedLanguage = UserLanguage.Polish
            End If

        End If

        ' Assigning to the function name sets the return value, and execution then continues to
        ' End Function.
        FindSavedSelectedLanguage = selectedLanguage

    End Function

    ''' <summary>
    ''' Check which inf-file now must be used
    ''' </summary>
    Public Sub MultiLanguage_ChangeINFFile(ByVal pLanguage As UserLanguage)

        'Clear the old inf-file from the flash disk.
        Dim flowmeterStateDirectory As New DirectoryInfo("D:\Flowmeter\state")

        ' Without the folder, no file is deleted or created, so the previously stored choice stays
        ' as it was.
        If (flowmeterStateDirectory.Exists) Then
            Dim englishLanguageFile As FileInfo = New FileInfo(Path.Combine(flowmeterStateDirectory.FullName, "en_lang.inf"))
            ' The requested language's marker is kept, while every other known marker is removed.
            ' Each FileInfo built here is reused in the Select below to pick the file to create.
            ' And evaluates both sides, so Exists is read even when the language matches.
            If (englishLanguageFile.Exists And (pLanguage <> UserLanguage.English)) Then englishLanguageFile.Delete()

            Dim germanLanguageFile As FileInfo = New FileInfo(Path.Combine(flowmeterStateDirectory.FullName, "de_lang.inf"))
            If (germanLanguageFile.Exists And (pLanguage <> UserLanguage.German)) Then germanLanguageFile.Delete()

            Dim frenchLanguageFile As FileInfo = New FileInfo(Path.Combine(flowmeterStateDirectory.FullName, "fr_lang.inf"))
            If (frenchLanguageFile.Exists And (pLanguage <> UserLanguage.French)) Then frenchLanguageFile.Delete()

            Dim spanishLanguageFile As FileInfo = New FileInfo(Path.Combine(flowmeterStateDirectory.FullName, "sp_lang.inf"))
            If (spanishLanguageFile.Exists And (pLanguage <> UserLanguage.Spanish)) Then spanishLanguageFile.Delete()

            Dim japaneseLanguageFile As FileInfo = New FileInfo(Path.Combine(flowmeterStateDirectory.FullName, "jp_lang.inf"))
            If (japaneseLanguageFile.Exists And (pLanguage <> UserLanguage.Japanese)) Then japaneseLanguageFile.Delete()

            Dim ruskieLanguageFile As FileInfo = New FileInfo(Path.Combine(flowmeterStateDirectory.FullName, "ru_lang.inf"))
            If (ruskieLanguageFile.Exists And (pLanguage <> UserLanguage.Ruskie)) Then ruskieLanguageFile.Delete()

            Dim chineseSimplifiedFile As FileInfo = New FileInfo(Path.Combine(flowmeterStateDirectory.FullName, "cn_lang.inf"))
            If (chineseSimplifiedFile.Exists And (pLanguage <> UserLanguage.ChineseSimplified)) Then chineseSimplifiedFile.Delete()

            Dim koreaLanguageFile As FileInfo = New FileInfo(Path.Combine(flowmeterStateDirectory.FullName, "kr_lang.inf"))
            If (koreaLanguageFile.Exists And (pLanguage <> UserLanguage.Korean)) Then koreaLanguageFile.Delete()

            Dim portugeseLanguageFile As FileInfo = New FileInfo(Path.Combine(flowmeterStateDirectory.FullName, "pg_lang.inf"))
            If (portugeseLanguageFile.Exists And (pLanguage <> UserLanguage.Portugese)) Then portugeseLanguageFile.Delete()

            Dim italianLanguageFile As FileInfo = New FileInfo(Path.Combine(flowmeterStateDirectory.FullName, "it_lang.inf"))
            If (italianLanguageFile.Exists And (pLanguage <> UserLanguage.Italian)) Then italianLanguageFile.Delete()

            Dim dutch2LanguageFile As FileInfo = New FileInfo(Path.Combine(flowmeterStateDirectory.FullName, "du_lang.inf"))
            If (dutch2LanguageFile.Exists And (pLanguage <> UserLanguage.Dutch)) Then dutch2LanguageFile.Delete()

            Dim swedishLanguageFile As FileInfo = New FileInfo(Path.Combine(flowmeterStateDirectory.FullName, "sw_lang.inf"))
            If (swedishLanguageFile.Exists And (pLanguage <> UserLanguage.Swedish)) Then swedishLanguageFile.Delete()

            Dim norwegianLanguageFile As FileInfo = New FileInfo(Path.Combine(flowmeterStateDirectory.FullName, "nw_lang.inf"))
            If (norwegianLanguageFile.Exists And (pLanguage <> UserLanguage.Norwegian)) Then norwegianLanguageFile.Delete()

            Dim polishLanguageFile As FileInfo = New FileInfo(Path.Combine(flowmeterStateDirectory.FullName, "pl_lang.inf"))
            ' After this last deletion, only the chosen language's marker can remain among the
            ' known names, so FindSavedSelectedLanguage sees just the new choice. Example: with
            ' de_lang.inf and pl_lang.inf present, a call with French deletes both and then
            ' creates fr_lang.inf, and the next read returns French.
            If (polishLanguageFile.Exists And (pLanguage <> UserLanguage.Polish)) Then polishLanguageFile.Delete()

            ' Waits 100 ms after the deletions before CreateLanguageFile is called.
            Thread.Sleep(100)
            ' Maps the language to its FileInfo. The cases cover the same thirteen non-English
            ' languages that the reader tests.
            Select Case pLanguage
                Case UserLanguage.German
                    CreateLanguageFile(germanLanguageFile)

                Case UserLanguage.French
                    CreateLanguageFile(frenchLanguageFile)

                Case UserLanguage.Spanish
                    CreateLanguageFile(spanishLanguageFile)

                Case UserLanguage.Japanese
                    CreateLanguageFile(japaneseLanguageFile)

                Case UserLanguage.Ruskie
                    CreateLanguageFile(ruskieLanguageFile)

                Case UserLanguage.ChineseSimplified
                    CreateLanguageFile(chineseSimplifiedFile)

                Case UserLanguage.Korean
                    CreateLanguageFile(koreaLanguageFile)

                Case UserLanguage.Portugese
                    CreateLanguageFile(portugeseLanguageFile)

                Case UserLanguage.Italian
                    CreateLanguageFile(italianLanguageFile)

                Case UserLanguage.Dutch
                    CreateLanguageFile(dutch2LanguageFile)

                Case UserLanguage.Norwegian
                    CreateLanguageFile(norwegianLanguageFile)

                Case UserLanguage.Swedish
                    CreateLanguageFile(swedishLanguageFile)

                Case UserLanguage.Polish
                    CreateLanguageFile(polishLanguageFile)

                ' English and any UserLanguage value without its own case land here and get
                ' en_lang.inf. The reader never checks that file, so the choice reads back as the
                ' English default once the other markers are gone.
                Case Else
                    CreateLanguageFile(englishLanguageFile)

            End Select

        End If

    End Sub

#End Region

End Class
