Imports System.IO

''' <summary>
''' Splash form whose labels (lblApplicationTitle, lblRevLevel, lblCopyright) come from the form's
''' designer part; this part only changes their text and fonts at load time.
''' </summary>
Public NotInheritable Class BadgerSplash

    ''' <summary>
    ''' Language the load handler detected. It starts as English and is reset to English at the
    ''' start of Load, so a value assigned before the form loads is overwritten; only values read
    ''' after Load reflect the marker files.
    ''' </summary>
    Public mLanguage As UserLanguage = UserLanguage.English

    ''' <summary>
    ''' Runs once when the form loads: it detects the language, then applies that language's title
    ''' text and fonts. Detection has to finish first because the Select Case below reads mLanguage.
    ''' </summary>
    Private Sub SplashScreen1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Reset so that a form with no marker files, or no state folder, always ends up in
        ' English.
        mLanguage = UserLanguage.English
        Dim buttonFontSize, revFontSize, textFontSize As Integer
        Dim buttonFontStyle, revFontStyle, textFontStyle As System.Drawing.FontStyle

        ' The state folder is fixed, not configurable. Each language is signalled only by whether
        ' an empty-named marker file such as de_lang.inf exists in it; the files' contents are
        ' never read.
        Dim dirInfo As Object = New DirectoryInfo("D:\Flowmeter\state")
        ' When the folder is absent no marker checks run, and mLanguage stays English.
        If dirInfo.Exists Then
            Dim de_fileInfo As New FileInfo(Path.Combine(dirInfo.FullName, "de_lang.inf"))
            ' Each check below only overwrites mLanguage and never stops the search. If several
            ' marker files exist, the one checked last wins. For example, with de_lang.inf and
            ' sp_lang.inf both present, German is set first and then replaced by Spanish.
            If de_fileInfo.Exists Then
                mLanguage = UserLanguage.German
            End If

            ' french
            Dim fr_fileInfo As New FileInfo(Path.Combine(dirInfo.FullName, "fr_lang.inf"))
            If fr_fileInfo.Exists Then
                mLanguage = UserLanguage.French
            End If

            ' Spanish
            Dim sp_fileInfo As New FileInfo(Path.Combine(dirInfo.FullName, "sp_lang.inf"))
            If sp_fileInfo.Exists Then
                mLanguage = UserLanguage.Spanish
            End If

            ' Japanese
            Dim jp_fileInfo As New FileInfo(Path.Combine(dirInfo.FullName, "jp_lang.inf"))
            If jp_fileInfo.Exists Then
                mLanguage = UserLanguage.Japanese
            End If

            ' Russian
            Dim ru_fileInfo As New FileInfo(Path.Combine(dirInfo.FullName, "ru_lang.inf"))
            If ru_fileInfo.Exists Then
                mLanguage = UserLanguage.Ruskie
            End If

            ' Chinese
            Dim cn_fileInfo As New FileInfo(Path.Combine(dirInfo.FullName, "cn_lang.inf"))
            If cn_fileInfo.Exists Then
                mLanguage = UserLanguage.ChineseSimplified
            End If

            ' Korean
            Dim kr_fileInfo As New FileInfo(Path.Combine(dirInfo.FullName, "kr_lang.inf"))
            If kr_fileInfo.Exists Then
                mLanguage = UserLanguage.Korean
            End If

            ' Portugese
            Dim pg_fileInfo As New FileInfo(Path.Combine(dirInfo.FullName, "pg_lang.inf"))
            If pg_fileInfo.Exists Then
                mLanguage = UserLanguage.Portugese
            End If

            ' Italian
            Dim it_fileInfo As New FileInfo(Path.Combine(dirInfo.FullName, "it_lang.inf"))
            If it_fileInfo.Exists Then
                mLanguage = UserLanguage.Italian
            End If

            ' Dutch
            Dim du_fileInfo As New FileInfo(Path.Combine(dirInfo.FullName, "du_lang.inf"))
            If du_fileInfo.Exists Then
                mLanguage = UserLanguage.Dutch
            End If

            ' Swedish
            Dim sw_fileInfo As New FileInfo(Path.Combine(dirInfo.FullName, "sw_lang.inf"))
            If sw_fileInfo.Exists Then
                mLanguage = UserLanguage.Swedish
            End If

            ' Norwehigen
            Dim nw_fileInfo As New FileInfo(Path.Combine(dirInfo.FullName, "nw_lang.inf"))
            If nw_fileInfo.Exists Then
                mLanguage = UserLanguage.Norwegian
            End If

            ' Polish
            Dim pl_fileInfo As New FileInfo(Path.Combine(dirInfo.FullName, "pl_lang.inf"))
            ' Polish is checked last, so pl_lang.inf takes priority over every other marker file
            ' present at the same time.
            If pl_fileInfo.Exists Then
                mLanguage = UserLanguage.Polish
            End If
        End If

        buttonFontSize = 20
        buttonFontStyle = FontStyle.Bold
        revFontSize = 14
        revFontStyle = FontStyle.Regular
        textFontSize = 10
        textFontStyle = FontStyle.Regular

        ' Layout is suspended so the many Text and Font changes below cause a single layout pass
        ' when ResumeLayout runs, instead of one pass per property change.
        Me.SuspendLayout()

        Select Case (mLanguage)
            Case UserLanguage.ChineseSimplified
                lblApplicationTitle.Text = "TALLANEX 更新系统"
                lblRevLevel.Text = "Rev L"
                lblCopyright.Text = "©2015 Northwind Flow Systems, Inc. All rights reserved.  www.northwindflow.example"

                lblApplicationTitle.Font = New Drawing.Font("SimHei", revFontSize, revFontStyle)
                lblRevLevel.Font = New Drawing.Font("Arial", revFontSize, revFontStyle)
                lblCopyright.Font = New Drawing.Font("Arial", textFontSize, textFontStyle)

            Case UserLanguage.Korean
                lblApplicationTitle.Text = "TALLANEX 시스템 업데이트"
                lblRevLevel.Text = "Rev L"
                lblCopyright.Text = "©2015 Northwind Flow Systems, Inc. All rights reserved.  www.northwindflow.example"

                ' Korean follows the same pattern with Gulim for the Hangul title and Arial for
                ' the other two labels.
                lblApplicationTitle.Font = New Drawing.Font("Gulim", revFontSize, revFontStyle)
                lblRevLevel.Font = New Drawing.Font("Arial", revFontSize, revFontStyle)
                lblCopyright.Font = New Drawing.Font("Arial", textFontSize, textFontStyle)
            Case UserLanguage.Polish
                lblApplicationTitle.Text = "TALLANEX Zaktualizuj system"
                lblRevLevel.Text = "Rev L"
                lblCopyright.Text = "©2015 Northwind Flow Systems, Inc. All rights reserved.  www.northwindflow.example"

                lblApplicationTitle.Font = New Drawing.Font("Arial", revFontSize, revFontStyle)
                lblRevLevel.Font = New Drawing.Font("Arial", revFontSize, revFontStyle)
                lblCopyright.Font = New Drawing.Font("Arial", textFontSize, textFontStyle)
            Case UserLanguage.Japanese
                lblApplicationTitle.Text = "TALLANEX ユーティリティを更新  "
                lblRevLevel.Text = "Rev L"
                lblCopyright.Text = "©2015 Northwind Flow Systems, Inc. All rights reserved.  www.northwindflow.example"

                ' Japanese uses Meiryo for the title. Note the trailing spaces in the title string
                ' above; several languages keep such padding in their titles.
                lblApplicationTitle.Font = New Drawing.Font("Meiryo", revFontSize, revFontStyle)
                lblRevLevel.Font = New Drawing.Font("Arial", revFontSize, revFontStyle)
                lblCopyright.Font = New Drawing.Font("Arial", textFontSize, textFontStyle)

            ' The Cyrillic title uses Arial, like every European language here. Only the three
            ' East Asian cases switch the title font.
            Case UserLanguage.Ruskie
                lblApplicationTitle.Text = "TALLANEX Утилита обновления "
                lblRevLevel.Text = "Rev L"
                lblCopyright.Text = "©2015 Northwind Flow Systems, Inc. All rights reserved.  www.northwindflow.example"

                lblApplicationTitle.Font = New Drawing.Font("Arial", revFontSize, revFontStyle)
                lblRevLevel.Font = New Drawing.Font("Arial", revFontSize, revFontStyle)
                lblCopyright.Font = New Drawing.Font("Arial", textFontSize, textFontStyle)
            Case UserLanguage.German
                lblApplicationTitle.Text = "TALLANEX Aktualisierungsprogramm  "
                lblRevLevel.Text = "Rev L"
                lblCopyright.Text = "©2015 Northwind Flow Systems, Inc. All rights reserved.  www.northwindflow.example"

                lblApplicationTitle.Font = New Drawing.Font("Arial", revFontSize, revFontStyle)
                lblRevLevel.Font = New Drawing.Font("Arial", revFontSize, revFontStyle)
                lblCopyright.Font = New Drawing.Font("Arial", textFontSize, textFontStyle)

            Case UserLanguage.French
                lblApplicationTitle.Text = "TALLANEX L'utilitaire de mise à jour  "
                lblRevLevel.Text = "Rev L"
                lblCopyright.Text = "©2015 Northwind Flow Systems, Inc. All rights reserved.  www.northwindflow.example"

                lblApplicationTitle.Font = New Drawing.Font("Arial", revFontSize, revFontStyle)
                lblRevLevel.Font = New Drawing.Font("Arial", revFontSize, revFontStyle)
                lblCopyright.Font = New Drawing.Font("Arial", textFontSize, textFontStyle)

            Case UserLanguage.Spanish

                lblApplicationTitle.Text = "TALLANEX Actualización del sistema "
                lblRevLevel.Text = "Rev L"
                lblCopyright.Text = "©2015 Northwind Flow Systems, Inc. All rights reserved.  www.northwindflow.example"

                lblApplicationTitle.Font = New Drawing.Font("Arial", revFontSize, revFontStyle)
                lblRevLevel.Font = New Drawing.Font("Arial", revFontSize, revFontStyle)
                lblCopyright.Font = New Drawing.Font("Arial", textFontSize, textFontStyle)

            Case UserLanguage.Portugese
                lblApplicationTitle.Text = "TALLANEX Atualização de sistema "
                lblRevLevel.Text = "Rev L"
                lblCopyright.Text = "©2015 Northwind Flow Systems, Inc. All rights reserved.  www.northwindflow.example"

                lblApplicationTitle.Font = New Drawing.Font("Arial", revFontSize, revFontStyle)
                lblRevLevel.Font = New Drawing.Font("Arial", revFontSize, revFontStyle)
                lblCopyright.Font = New Drawing.Font("Arial", textFontSize, textFontStyle)

            Case UserLanguage.Italian
                lblApplicationTitle.Text = "TALLANEX Aggiornamento sistema "
                lblRevLevel.Text = "Rev L"
                lblCopyright.Text = "©2015 Northwind Flow Systems, Inc. All rights reserved.  www.northwindflow.example"

                lblApplicationTitle.Font = New Drawing.Font("Arial", revFontSize, revFontStyle)
                lblRevLevel.Font = New Drawing.Font("Arial", revFontSize, revFontStyle)
                lblCopyright.Font = New Drawing.Font("Arial", textFontSize, textFontStyle)

            Case UserLanguage.Dutch
                lblApplicationTitle.Text = "TALLANEX Systeemupdate "
                lblRevLevel.Text = "Rev L"
                lblCopyright.Text = "©2015 Northwind Flow Systems, Inc. All rights reserved.  www.northwindflow.example"

                lblApplicationTitle.Font = New Drawing.Font("Arial", revFontSize, revFontStyle)
                lblRevLevel.Font = New Drawing.Font("Arial", revFontSize, revFontStyle)
                lblCopyright.Font = New Drawing.Font("Arial", textFontSize, textFontStyle)

            Case UserLanguage.Swedish
                lblApplicationTitle.Text = "TALLANEX Systemuppdatering "
                lblRevLevel.Text = "Rev L"
                lblCopyright.Text = "©2015 Northwind Flow Systems, Inc. All rights reserved.  www.northwindflow.example"

                lblApplicationTitle.Font = New Drawing.Font("Arial", revFontSize, revFontStyle)
                lblRevLevel.Font = New Drawing.Font("Arial", revFontSize, revFontStyle)
                lblCopyright.Font = New Drawing.Font("Arial", textFontSize, textFontStyle)

            Case UserLanguage.Norwegian
                lblApplicationTitle.Text = "TALLANEX Systemoppdatering "
                lblRevLevel.Text = "Rev L"
                lblCopyright.Text = "©2015 Northwind Flow Systems, Inc. All rights reserved.  www.northwindflow.example"

                lblApplicationTitle.Font = New Drawing.Font("Arial", revFontSize, revFontStyle)
                lblRevLevel.Font = New Drawing.Font("Arial", revFontSize, revFontStyle)
                lblCopyright.Font = New Drawing.Font("Arial", textFontSize, textFontStyle)

            ' English and any UserLanguage value without its own case fall through here. Because
            ' mLanguage is reset to English on load, this is also the path taken when no marker
            ' file is found.
            Case Else
                lblApplicationTitle.Text = "TALLANEX Update Utility "
                lblRevLevel.Text = "Rev L"
                lblCopyright.Text = "©2015 Northwind Flow Systems, Inc. All rights reserved.  www.northwindflow.example"

                lblApplicationTitle.Font = New Drawing.Font("Arial", revFontSize, revFontStyle)
                lblRevLevel.Font = New Drawing.Font("Arial", revFontSize, revFontStyle)
                lblCopyright.Font = New Drawing.Font("Arial", textFontSize, textFontStyle)
        End Select
        ' Applies the label changes made since SuspendLayout in one layout pass. Each Font
        ' assigned above is a new object created on every load.
        Me.ResumeLayout()
    End Sub
End Class
