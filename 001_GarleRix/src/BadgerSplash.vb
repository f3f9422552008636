Imports CBUTTONLib.CButton
Imports System.IO

Public NotInheritable Class BadgerSplash

    ''' <summary>
    ''' Public so other code can read the chosen language once the form has loaded. The Load handler
    ''' overwrites any earlier value.
    ''' </summary>
    Public mLanguage As UserLanguage = UserLanguage.English

    ''' <summary>
    ''' Runs on the form's Load event, before the form is first painted, in two phases: it first
    ''' settles mLanguage from marker files, then uses that value to rewrite the three labels. Code
    ''' that reads mLanguage from outside sees the detected language only after Load has run. Before
    ''' that it holds the field initializer's English.
    ''' </summary>
    Private Sub SplashScreen1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Absolute path. When it does not exist, no marker is looked for and the splash stays in
        ' English.
        Dim appPath As String = "D:\Flowmeter\state"
        ' Only the existence of each file matters. Its contents are never read.
        Dim languageFileName1 As String = "de_lang.inf"
        ' Only the two-letter prefix differs between these names. To add a language, it needs its
        ' own name here, an existence check in the block below and a Case in the Select.
        Dim languageFileName2 As String = "fr_lang.inf"
        Dim languageFileName3 As String = "sp_lang.inf"
        Dim languageFileName4 As String = "jp_lang.inf"
        Dim languageFileName5 As String = "ru_lang.inf"
        Dim languageFileName6 As String = "cn_lang.inf"
        Dim languageFileName7 As String = "kr_lang.inf"
        Dim languageFileName8 As String = "pg_lang.inf"
        Dim languageFileName9 As String = "it_lang.inf"
        Dim languageFileName10 As String = "du_lang.inf"
        Dim languageFileName11 As String = "sw_lang.inf"
        Dim languageFileName12 As String = "nw_lang.inf"
        Dim languageFileName13 As String = "pl_lang.inf"


        ' Replaces the designer's revision text at load. Every branch shows "Rev " followed by
        ' this value, e.g. "Rev L".
        Dim rev As String = "L"

        ' Reset on every load, so a value assigned to the public field before the form is shown
        ' does not survive. Only the marker files decide.
        mLanguage = UserLanguage.English

        ' Declared As Object, so Exists and FullName are bound at run time rather than checked at
        ' compile time.
        Dim di As Object = New DirectoryInfo(appPath)

        ' Each marker found overwrites mLanguage, so when several marker files exist the last one
        ' checked wins (Polish over Norwegian over Swedish, and so on). Reordering these blocks
        ' changes which language takes precedence. If the folder is missing, English stays.
        If di.Exists Then
            ' Path.Combine joins the folder's full path with the bare file name. FileInfo.Exists
            ' returns False when the name belongs to a directory or the file cannot be reached,
            ' rather than throwing, so a folder with a marker's name is not taken as a marker.
            Dim germanFile = New FileInfo(Path.Combine(di.FullName, languageFileName1))
            ' Presence alone counts, so an empty file selects German as surely as a full one.
            If germanFile.Exists Then
                mLanguage = UserLanguage.German
            End If
            Dim frenchFile = New FileInfo(Path.Combine(di.FullName, languageFileName2))
            If frenchFile.Exists Then
                mLanguage = UserLanguage.French
            End If
            Dim spanishFile = New FileInfo(Path.Combine(di.FullName, languageFileName3))
            If spanishFile.Exists Then
                mLanguage = UserLanguage.Spanish
            End If
            Dim japaneseFile = New FileInfo(Path.Combine(di.FullName, languageFileName4))
            If japaneseFile.Exists Then
                mLanguage = UserLanguage.Japanese
            End If
            ' The enum member is named Ruskie, and that is the value the Select below tests for.
            Dim RussiaFile = New FileInfo(Path.Combine(di.FullName, languageFileName5))
            If RussiaFile.Exists Then
                mLanguage = UserLanguage.Ruskie
            End If
            Dim ChinaFile = New FileInfo(Path.Combine(di.FullName, languageFileName6))
            If ChinaFile.Exists Then
                mLanguage = UserLanguage.ChineseSimplified
            End If
            Dim KoreaFile = New FileInfo(Path.Combine(di.FullName, languageFileName7))
            If KoreaFile.Exists Then
                mLanguage = UserLanguage.Korean
            End If
            ' The enum member is spelled Portugese, and the matching Case below uses the same
            ' spelling.
            Dim PortugeseFile = New FileInfo(Path.Combine(di.FullName, languageFileName8))
            If PortugeseFile.Exists Then
                mLanguage = UserLanguage.Portugese
            End If
            Dim ItalianFile = New FileInfo(Path.Combine(di.FullName, languageFileName9))
            If ItalianFile.Exists Then
                mLanguage = UserLanguage.Italian
            End If
            Dim DutchFile = New FileInfo(Path.Combine(di.FullName, languageFileName10))
            If DutchFile.Exists Then
                mLanguage = UserLanguage.Dutch
            End If
            Dim SwedishFile = New FileInfo(Path.Combine(di.FullName, languageFileName11))
            If SwedishFile.Exists Then
                mLanguage = UserLanguage.Swedish
            End If
            Dim NorwegianFile = New FileInfo(Path.Combine(di.FullName, languageFileName12))
            If NorwegianFile.Exists Then
                mLanguage = UserLanguage.Norwegian
            End If
            ' Polish is checked last, so it beats every other marker. For example, if both the
            ' German and the Polish files are present, German is set at the first check and then
            ' replaced here, and the Polish Case runs.
            Dim PolishFile = New FileInfo(Path.Combine(di.FullName, languageFileName13))
            If PolishFile.Exists Then
                mLanguage = UserLanguage.Polish
            End If
        End If


        ' Defers the relayouts caused by the text and font changes below into a single pass at
        ' ResumeLayout.
        Me.SuspendLayout()

        ' Sizes are in points, the Font constructor's default unit. Longer titles get smaller
        ' sizes in the fixed 295 x 32 px title label: 14 - 3 = 11 for Russian, French and Italian,
        ' and 14 - 2 = 12 for Spanish and Portuguese.
        Dim specialtyFontsize As Integer = 14
        ' Every branch uses this one style for its title, so changing it changes the title style
        ' for all languages at once.
        Dim specialtyFontStyle As Drawing.FontStyle = FontStyle.Regular

        ' Every branch passes this size and style to the revision label, so the revision line
        ' looks the same in every language.
        Dim latinFonstSize As Integer = 14
        Dim latinFontsStyle As Drawing.FontStyle = FontStyle.Regular

        Dim copyrightFontSize As Integer = 12
        Dim copyrightFontStyle As Drawing.FontStyle = FontStyle.Regular

        ' Every branch sets the text and font of all three labels, replacing the designer's
        ' values. English, and any language without its own case, falls to Case Else.
        Select Case mLanguage
            ' The three East Asian cases name a font with glyphs for their script instead of
            ' Arial. If a named family is not installed, the Font constructor substitutes a
            ' default family rather than failing, so the form still loads.
            Case UserLanguage.ChineseSimplified
                lblApplicationTitle.Text = "TALLANEX 管理工具"

                lblRevision.Text = "Rev " + rev

                lblCopyright.Text = "©2015 Northfield Flow Systems, Inc. All rights reserved.  www.northfieldflow.example"

                ' A new Font is built on every load and assigned to each label, replacing the
                ' designer's font. The 14 passed here is an Integer widened to the constructor's
                ' Single em size.
                lblApplicationTitle.Font = New Drawing.Font("SimHei", specialtyFontsize, specialtyFontStyle)

                lblRevision.Font = New Drawing.Font("Arial", latinFonstSize, latinFontsStyle)
                lblCopyright.Font = New Drawing.Font("Arial", copyrightFontSize, copyrightFontStyle)

            Case UserLanguage.Korean
                lblApplicationTitle.Text = "TALLANEX 관리 도구"

                lblRevision.Text = "Rev " + rev

                lblCopyright.Text = "©2015 Northfield Flow Systems, Inc. All rights reserved.  www.northfieldflow.example"

                lblApplicationTitle.Font = New Drawing.Font("Gulim", specialtyFontsize, specialtyFontStyle)

                lblRevision.Font = New Drawing.Font("Arial", latinFonstSize, latinFontsStyle)
                lblCopyright.Font = New Drawing.Font("Arial", copyrightFontSize, copyrightFontStyle)

            ' Polish keeps the full 14-point title size with no reduction, and uses Arial for its
            ' accented Latin letters.
            Case UserLanguage.Polish
                lblApplicationTitle.Text = "Narzędzia administracyjne TALLANEX"

                lblRevision.Text = "Rev " + rev

                lblCopyright.Text = "©2015 Northfield Flow Systems, Inc. All rights reserved.  www.northfieldflow.example"

                lblApplicationTitle.Font = New Drawing.Font("Arial", specialtyFontsize, specialtyFontStyle)

                lblRevision.Font = New Drawing.Font("Arial", latinFonstSize, latinFontsStyle)
                lblCopyright.Font = New Drawing.Font("Arial", copyrightFontSize, copyrightFontStyle)

            Case UserLanguage.Japanese
                lblApplicationTitle.Text = "TALLANEX 管理ツール"

                lblRevision.Text = "Rev " + rev

                lblCopyright.Text = "©2015 Northfield Flow Systems, Inc. All rights reserved.  www.northfieldflow.example"

                lblApplicationTitle.Font = New Drawing.Font("Meiryo", specialtyFontsize, specialtyFontStyle)

                lblRevision.Font = New Drawing.Font("Arial", latinFonstSize, latinFontsStyle)
                lblCopyright.Font = New Drawing.Font("Arial", copyrightFontSize, copyrightFontStyle)

            ' The Russian title is Cyrillic but still uses Arial, not a dedicated font like the
            ' East Asian cases.
            Case UserLanguage.Ruskie
                lblApplicationTitle.Text = "TALLANEX Средства управления расходомером"

                lblRevision.Text = "Rev " + rev

                lblCopyright.Text = "©2015 Northfield Flow Systems, Inc. All rights reserved.  www.northfieldflow.example"

                ' 14 - 3 gives 11 as an Integer, which is widened to Single for the constructor.
                lblApplicationTitle.Font = New Drawing.Font("Arial", specialtyFontsize - 3, specialtyFontStyle)

                lblRevision.Font = New Drawing.Font("Arial", latinFonstSize, latinFontsStyle)
                lblCopyright.Font = New Drawing.Font("Arial", copyrightFontSize, copyrightFontStyle)

            ' German keeps the unreduced 14-point title.
            Case UserLanguage.German
                lblApplicationTitle.Text = "TALLANEX Administrations-Tools"

                lblRevision.Text = "Rev " + rev

                lblCopyright.Text = "©2015 Northfield Flow Systems, Inc. All rights reserved.  www.northfieldflow.example"

                lblApplicationTitle.Font = New Drawing.Font("Arial", specialtyFontsize, specialtyFontStyle)

                lblRevision.Font = New Drawing.Font("Arial", latinFonstSize, latinFontsStyle)
                lblCopyright.Font = New Drawing.Font("Arial", copyrightFontSize, copyrightFontStyle)

            Case UserLanguage.French
                lblApplicationTitle.Text = "TALLANEX Outils d'administration du débitmètre"

                lblRevision.Text = "Rev " + rev

                lblCopyright.Text = "©2015 Northfield Flow Systems, Inc. All rights reserved.  www.northfieldflow.example"

                ' French uses the same 11-point reduction as Russian and Italian.
                lblApplicationTitle.Font = New Drawing.Font("Arial", specialtyFontsize - 3, specialtyFontStyle)

                lblRevision.Font = New Drawing.Font("Arial", latinFonstSize, latinFontsStyle)
                lblCopyright.Font = New Drawing.Font("Arial", copyrightFontSize, copyrightFontStyle)

            Case UserLanguage.Spanish
                lblApplicationTitle.Text = "TALLANEX Herramientas de administración"

                lblRevision.Text = "Rev " + rev

                lblCopyright.Text = "©2015 Northfield Flow Systems, Inc. All rights reserved.  www.northfieldflow.example"

                ' 14 - 2 gives a 12-point title, which Portuguese shares.
                lblApplicationTitle.Font = New Drawing.Font("Arial", specialtyFontsize - 2, specialtyFontStyle)

                lblRevision.Font = New Drawing.Font("Arial", latinFonstSize, latinFontsStyle)
                lblCopyright.Font = New Drawing.Font("Arial", copyrightFontSize, copyrightFontStyle)

            Case UserLanguage.Portugese
                lblApplicationTitle.Text = "TALLANEX Ferramentas de administração"

                lblRevision.Text = "Rev " + rev

                lblCopyright.Text = "©2015 Northfield Flow Systems, Inc. All rights reserved.  www.northfieldflow.example"

                ' Same 12-point title size as Spanish.
                lblApplicationTitle.Font = New Drawing.Font("Arial", specialtyFontsize - 2, specialtyFontStyle)

                lblRevision.Font = New Drawing.Font("Arial", latinFonstSize, latinFontsStyle)
                lblCopyright.Font = New Drawing.Font("Arial", copyrightFontSize, copyrightFontStyle)

            Case UserLanguage.Italian
                lblApplicationTitle.Text = "TALLANEX Strumenti di amministrazione"

                lblRevision.Text = "Rev " + rev

                lblCopyright.Text = "©2015 Northfield Flow Systems, Inc. All rights reserved.  www.northfieldflow.example"

                ' Italian gets the same 11-point title as Russian and French.
                lblApplicationTitle.Font = New Drawing.Font("Arial", specialtyFontsize - 3, specialtyFontStyle)

                lblRevision.Font = New Drawing.Font("Arial", latinFonstSize, latinFontsStyle)
                lblCopyright.Font = New Drawing.Font("Arial", copyrightFontSize, copyrightFontStyle)

            Case UserLanguage.Dutch
                ' Dutch, Swedish and Norwegian all keep the unreduced 14-point Arial title.
                lblApplicationTitle.Text = "TALLANEX Administratiemiddelen"

                lblRevision.Text = "Rev " + rev

                lblCopyright.Text = "©2015 Northfield Flow Systems, Inc. All rights reserved.  www.northfieldflow.example"

                lblApplicationTitle.Font = New Drawing.Font("Arial", specialtyFontsize, specialtyFontStyle)

                lblRevision.Font = New Drawing.Font("Arial", latinFonstSize, latinFontsStyle)
                lblCopyright.Font = New Drawing.Font("Arial", copyrightFontSize, copyrightFontStyle)

            Case UserLanguage.Swedish
                lblApplicationTitle.Text = "TALLANEX Administrationsverktyg"

                lblRevision.Text = "Rev " + rev

                lblCopyright.Text = "©2015 Northfield Flow Systems, Inc. All rights reserved.  www.northfieldflow.example"

                lblApplicationTitle.Font = New Drawing.Font("Arial", specialtyFontsize, specialtyFontStyle)

                lblRevision.Font = New Drawing.Font("Arial", latinFonstSize, latinFontsStyle)
                lblCopyright.Font = New Drawing.Font("Arial", copyrightFontSize, copyrightFontStyle)
            ' The Norwegian ø is a Latin letter, so this branch stays with Arial like the other
            ' European languages.
            Case UserLanguage.Norwegian
                lblApplicationTitle.Text = "TALLANEX Administrasjonsverktøy"

                lblRevision.Text = "Rev " + rev

                lblCopyright.Text = "©2015 Northfield Flow Systems, Inc. All rights reserved.  www.northfieldflow.example"

                lblApplicationTitle.Font = New Drawing.Font("Arial", specialtyFontsize, specialtyFontStyle)

                lblRevision.Font = New Drawing.Font("Arial", latinFonstSize, latinFontsStyle)
                lblCopyright.Font = New Drawing.Font("Arial", copyrightFontSize, copyrightFontStyle)
            ' Reached when mLanguage is English, which happens whenever no marker matched or the
            ' folder was missing. It is also reached for any enum value that has no Case above.
            Case Else
                lblApplicationTitle.Text = "TALLANEX Administration Tools"

                lblRevision.Text = "Rev " + rev

                lblCopyright.Text = "©2015 Northfield Flow Systems, Inc. All rights reserved.  www.northfieldflow.example"

                ' The English title uses the same 14-point Arial as German, Dutch, Swedish and
                ' Norwegian.
                lblApplicationTitle.Font = New Drawing.Font("Arial", specialtyFontsize, specialtyFontStyle)

                lblRevision.Font = New Drawing.Font("Arial", latinFonstSize, latinFontsStyle)
                lblCopyright.Font = New Drawing.Font("Arial", copyrightFontSize, copyrightFontStyle)
        End Select

        ' Applies the deferred layout now that all three labels are set.
        Me.ResumeLayout()

    End Sub

End Class
