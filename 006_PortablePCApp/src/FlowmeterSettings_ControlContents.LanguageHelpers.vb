' Applies the selected user language to the flowmeter settings controls by choosing a font for
' that language and looking up the matching text in the multilanguage structures.
' MultiLanguage_GetString picks one caption and MultiLanguage_GetComboStringArray builds a
' filtered item list. The tab, combo and ChangeControl routines call these and then set the font
' and text on one kind of control. Czech, Korean and Japanese use the fonts named by strFont_Cs,
' strFont_Kr and strFont_Jp, the other languages use Microsoft Sans Serif, and English is the
' fallback for any language value not listed. A separate helper creates a language file and waits
' with retries while that file exists.
Imports PortablePCApp.ModbusRegisters
Imports System.IO
Imports System.Text
Imports PostExp.clsEnums


Partial Public Class FlowmeterSettings_ControlContents

#Region "Multilanguage Change Control Contents Handlers"
    '******************************************************************************
    'Sub:       CreateLanguageFile
    'Purpose:   Special purpose File creation method for use in the Multilanguage
    '           files read/write functions to be good about re-trying to create
    '           new language files if there are problems with the file handle
    '           either having a problem with the file handle or it doesn't exist.
    'Inputs:    FI - File info for the file which shall be searched for or
    '           created as appropriate.  This file name and extension is defined
    '           by the caller of this function.
    Private Sub CreateLanguageFile(ByVal FI As FileInfo)
        '---------------------Create file------------------
        Dim EventL_Loop_Counter As Integer = 1
        ' The stream is only opened in the create branch. An exception from Create or Write is not
        ' caught here, so it reaches the caller.
        Dim fsML_CS As FileStream
        ' The loop runs at most five passes, with the counter going from 1 to 5. If the file
        ' already exists, the method only waits: 200, 400, 600, 800 and 1000 ms, about 3 seconds
        ' in all. It then leaves without writing anything.
        Do Until (EventL_Loop_Counter > 5)
            If FI.Exists Then
                ' The file should now be created; we just need to write to it to 
                ' ensure that it was created 
                Threading.Thread.Sleep(200 * EventL_Loop_Counter)
                ' FileInfo caches Exists, so Refresh re-reads the disk state. If the file is
                ' removed during the sleep, the next pass takes the create branch and makes the
                ' file.
                FI.Refresh()
            Else
                '
                ' Creation of the Shared File
                '
                fsML_CS = FI.Create()
                ' Create the files contents 
                Dim infoML_CS As Byte() = New UTF8Encoding(True).GetBytes(" " & vbCrLf)
                ' Write the contents to the new file.
                fsML_CS.Write(infoML_CS, 0, infoML_CS.Length)
                ' Flush and Close come before the Refresh so that the bytes are on disk and the
                ' handle is released before anything else opens the file.
                fsML_CS.Flush()
                fsML_CS.Close()
                ' FI is the caller's FileInfo object, so after this Refresh the caller sees Exists
                ' as True without refreshing it again.
                FI.Refresh()

                ' One successful creation ends the retries. Later passes would only find the file
                ' and sleep.
                Exit Do
            End If
            'Look again!
            EventL_Loop_Counter = EventL_Loop_Counter + 1
        Loop

    End Sub


    ''' <summary>
    ''' Sets the tab strip font, then retitles each tab whose numeric Tag appears in SYMEDORVals.
    ''' </summary>
    Public Sub MultiLanguage_ChangeTabs(ByVal pLanguage As UserLanguage, ByRef CTabCtrl As CustomTabControl, ByRef mlccc_Local As MultiLanguageStructures.MultiLanguageComboControlContents, Optional ByVal bIsMain As Boolean = False)
        ' bIsMain gives the main tab strip larger Latin-script fonts. English, Dutch, Swedish,
        ' Norwegian and Polish get 12 instead of 9, and German, French, Spanish, Portuguese and
        ' Italian get 9 instead of 8. Czech, Korean, Japanese and Russian get the same font in
        ' both branches.
        If bIsMain = True Then
            Select Case pLanguage
                Case UserLanguage.User_Cz
                    CTabCtrl.TabFont = New Font(strFont_Cs, 10, FontStyle.Regular)
                Case UserLanguage.User_Kr
                    CTabCtrl.TabFont = New Font(strFont_Kr, 8, FontStyle.Regular)
                Case UserLanguage.User_Jp
                    CTabCtrl.TabFont = New Font(strFont_Jp, 8, FontStyle.Regular)
                Case UserLanguage.User_Ru
                    CTabCtrl.TabFont = New Font("Microsoft Sans Serif", 8, FontStyle.Regular)
                Case UserLanguage.User_De, UserLanguage.User_Fr, UserLanguage.User_Sp, UserLanguage.User_Pg, UserLanguage.User_It
                    CTabCtrl.TabFont = New Font("Microsoft Sans Serif", 9, FontStyle.Regular)
                Case UserLanguage.User_En, UserLanguage.User_Du, UserLanguage.User_Sw, UserLanguage.User_Nw, UserLanguage.User_Pl
                    CTabCtrl.TabFont = New Font("Microsoft Sans Serif", 12, FontStyle.Regular)
                ' Case Else matches the English row, so any language value not listed gets the 12
                ' point default font.
                Case Else
                    CTabCtrl.TabFont = New Font("Microsoft Sans Serif", 12, FontStyle.Regular)
            End Select
        Else
            Select Case pLanguage
                Case UserLanguage.User_Cz
                    CTabCtrl.TabFont = New Font(strFont_Cs, 10, FontStyle.Regular)
                Case UserLanguage.User_Kr
                    CTabCtrl.TabFont = New Font(strFont_Kr, 8, FontStyle.Regular)
                Case UserLanguage.User_Jp
                    CTabCtrl.TabFont = New Font(strFont_Jp, 8, FontStyle.Regular)
                Case UserLanguage.User_Ru
                    CTabCtrl.TabFont = New Font("Microsoft Sans Serif", 8, FontStyle.Regular)
                Case UserLanguage.User_De, UserLanguage.User_Fr, UserLanguage.User_Sp, UserLanguage.User_Pg, UserLanguage.User_It
                    CTabCtrl.TabFont = New Font("Microsoft Sans Serif", 8, FontStyle.Regular)
                Case UserLanguage.User_En, UserLanguage.User_Du, UserLanguage.User_Sw, UserLanguage.User_Nw, UserLanguage.User_Pl
                    CTabCtrl.TabFont = New Font("Microsoft Sans Serif", 9, FontStyle.Regular)
                ' Case Else matches the English row of this branch and gives 9 point.
                Case Else
                    CTabCtrl.TabFont = New Font("Microsoft Sans Serif", 9, FontStyle.Regular)
            End Select
        End If

        ' Each tab is compared with every SYMEDORVals entry, so the work grows as tabs times
        ' entries. A duplicate entry just sets the same text again.
        For Each CTab As TabPage In CTabCtrl.TabPages
            ' Each SYMEDORVals entry is used directly as an index into the chosen language array, so
            ' every entry must be a valid index into every one of them.
            For Each Value As Integer In mlccc_Local.SYMEDORVals
                ' Tag is parsed with Val, so a tab with no Tag or with non-numeric text reads as
                ' 0. It takes the index 0 text whenever 0 is in SYMEDORVals. Tabs whose Tag matches no
                ' entry keep their current text.
                If Val(CStr(CTab.Tag)) = Value Then
                    ' User_En and any unlisted language fall to Case Else and take the English
                    ' array.
                    Select Case pLanguage
                        Case UserLanguage.User_Cz
                            CTab.Text = mlccc_Local.Cs(Value)
                        Case UserLanguage.User_Kr
                            CTab.Text = mlccc_Local.Kr(Value)
                        Case UserLanguage.User_Jp
                            CTab.Text = mlccc_Local.Jp(Value)
                        Case UserLanguage.User_Ru
                            CTab.Text = mlccc_Local.Ru(Value)
                        Case UserLanguage.User_De
                            CTab.Text = mlccc_Local.De(Value)
                        Case UserLanguage.User_Fr
                            CTab.Text = mlccc_Local.Fr(Value)
                        Case UserLanguage.User_Sp
                            CTab.Text = mlccc_Local.Sp(Value)
                        Case UserLanguage.User_Pg
                            CTab.Text = mlccc_Local.Pg(Value)
                        Case UserLanguage.User_It
                            CTab.Text = mlccc_Local.It(Value)
                        Case UserLanguage.User_Du
                            CTab.Text = mlccc_Local.Du(Value)
                        Case UserLanguage.User_Sw
                            CTab.Text = mlccc_Local.Sw(Value)
                        Case UserLanguage.User_Nw
                            CTab.Text = mlccc_Local.Nw(Value)
                        Case UserLanguage.User_Pl
                            CTab.Text = mlccc_Local.Pl(Value)
                        Case Else
                            CTab.Text = mlccc_Local.En(Value)
                    End Select
                End If
            Next Value
        Next CTab
    End Sub

    ''' <summary>
    ''' The result is typed Object but is always a Font, so callers must cast it. The language comes
    ''' from the mLanguage field rather than a parameter, so the result follows whatever language is
    ''' current when it is called.
    ''' </summary>
    Public Function MultiLanguage_GetCurrentFont(Optional ByVal iFontSz As Integer = 12, Optional ByVal iFontWt As FontStyle = FontStyle.Regular) As Object
        ' This starting font is replaced in every branch below. It only fixes the default face
        ' before the Select runs.
        Dim CFont As Object = New Font("Microsoft Sans Serif", iFontSz, iFontWt)
        Select Case mLanguage
            Case UserLanguage.User_Cz
                CFont = New Font(strFont_Cs, iFontSz, iFontWt)
            Case UserLanguage.User_Kr
                CFont = New Font(strFont_Kr, iFontSz, iFontWt)
            Case UserLanguage.User_Jp
                CFont = New Font(strFont_Jp, iFontSz, iFontWt)
            Case UserLanguage.User_Ru
                CFont = New Font("Microsoft Sans Serif", iFontSz, iFontWt)
            ' Russian and every other language not listed share Microsoft Sans Serif with the
            ' given size and style.
            Case Else
                CFont = New Font("Microsoft Sans Serif", iFontSz, iFontWt)
        End Select
        Return CFont
    End Function

    ''' <summary>
    ''' Returns the caption field for the language. Every branch overwrites uReturn, so the empty
    ''' starting value is never returned. A language field left as Nothing comes back as Nothing.
    ''' The ByRef structure is only read.
    ''' </summary>
    Public Function MultiLanguage_GetString(ByVal pLanguage As UserLanguage, ByRef mlcap_Local As MultiLanguageStructures.MultiLanguageString) As String
        Dim uReturn As String = ""
        Select Case pLanguage
            Case UserLanguage.User_Cz
                uReturn = mlcap_Local.Cs
            Case UserLanguage.User_Kr
                uReturn = mlcap_Local.Kr
            Case UserLanguage.User_Jp
                uReturn = mlcap_Local.Jp
            Case UserLanguage.User_Ru
                uReturn = mlcap_Local.Ru
            Case UserLanguage.User_De
                uReturn = mlcap_Local.De
            Case UserLanguage.User_Fr
                uReturn = mlcap_Local.Fr
            Case UserLanguage.User_Sp
                uReturn = mlcap_Local.Sp
            Case UserLanguage.User_Pg
                uReturn = mlcap_Local.Pg
            Case UserLanguage.User_It
                uReturn = mlcap_Local.It
            Case UserLanguage.User_Du
                uReturn = mlcap_Local.Du
            Case UserLanguage.User_Sw
                uReturn = mlcap_Local.Sw
            Case UserLanguage.User_Nw
                uReturn = mlcap_Local.Nw
            Case UserLanguage.User_Pl
                uReturn = mlcap_Local.Pl
            Case Else
                uReturn = mlcap_Local.En
        End Select

        Return (uReturn)
    End Function

    ''' <summary>
    ''' Builds the combo item list for one language, keeping only the positions whose Valids entry
    ''' is above zero. The chosen language array must be at least as long as Valids.
    ''' </summary>
    Public Function MultiLanguage_GetComboStringArray(ByVal pLanguage As UserLanguage, ByRef mlccc_Local As MultiLanguageStructures.MultiLanguageComboControlContents) As String()
        Dim LCount As Integer
        Dim STemp() As String
        Dim uReturn() As String
        ' English and any language value not listed use the En array.
        Select Case pLanguage
            Case UserLanguage.User_Cz
                STemp = mlccc_Local.Cs
            Case UserLanguage.User_Kr
                STemp = mlccc_Local.Kr
            Case UserLanguage.User_Jp
                STemp = mlccc_Local.Jp
            Case UserLanguage.User_Ru
                STemp = mlccc_Local.Ru
            Case UserLanguage.User_De
                STemp = mlccc_Local.De
            Case UserLanguage.User_Fr
                STemp = mlccc_Local.Fr
            Case UserLanguage.User_Sp
                STemp = mlccc_Local.Sp
            Case UserLanguage.User_Pg
                STemp = mlccc_Local.Pg
            Case UserLanguage.User_It
                STemp = mlccc_Local.It
            Case UserLanguage.User_Du
                STemp = mlccc_Local.Du
            Case UserLanguage.User_Sw
                STemp = mlccc_Local.Sw
            Case UserLanguage.User_Nw
                STemp = mlccc_Local.Nw
            Case UserLanguage.User_Pl
                STemp = mlccc_Local.Pl
            Case Else
                STemp = mlccc_Local.En
        End Select

        ' For example, Valids = {1, 0, 2} with STemp = {"a", "b", "c"} returns {"a", "c"}. Zero
        ' and negative entries drop the item at that position.
        LCount = 0
        ' ReDim to index 0 gives a one-element array, not an empty one. If no Valids entry is
        ' positive, the caller gets one element holding Nothing.
        ReDim uReturn(LCount)
        For Ctr As Integer = 0 To mlccc_Local.Valids.Length - 1
            If (mlccc_Local.Valids(Ctr) > 0) Then
                ' The array grows by one slot for each kept item. On the first kept item LCount is
                ' 0, so the size does not change.
                ReDim Preserve uReturn(LCount)
                uReturn(LCount) = STemp(Ctr)
                LCount = LCount + 1
            End If
        Next Ctr

        Return (uReturn)
    End Function

    ''' <summary>
    ''' Changes only fonts, leaving the items and caption as they are. The collapsed combo and its
    ''' drop-down list get separate sizes and styles, so the list can be sized apart from the main
    ''' control.
    ''' </summary>
    Public Sub MultiLanguage_ChangeComboDisplay(ByRef CCmbo As TouchCombo, ByVal pLanguage As UserLanguage, ByRef mlcap_Local As MultiLanguageStructures.MultiLanguageString, ByRef mlccc_Local As MultiLanguageStructures.MultiLanguageComboControlContents, Optional ByVal iFontSz As Integer = 12, Optional ByVal iFontWt As FontStyle = FontStyle.Regular, Optional ByVal iFontSzList As Integer = 12, Optional ByVal iFontWtList As FontStyle = FontStyle.Regular)

        Dim iDexVal As Integer = CCmbo.TSelectedIndex
        ' The layout is suspended so the two font changes lead to one relayout at ResumeLayout.
        CCmbo.SuspendLayout()

        Select Case pLanguage
            Case UserLanguage.User_Cz
                CCmbo.Font = New Font(strFont_Cs, iFontSz, iFontWt)
                CCmbo.ctDropDownList.Font = New Font(strFont_Cs, iFontSzList, iFontWtList)
            Case UserLanguage.User_Kr
                CCmbo.Font = New Font(strFont_Kr, iFontSz, iFontWt)
                CCmbo.ctDropDownList.Font = New Font(strFont_Kr, iFontSzList, iFontWtList)
            Case UserLanguage.User_Jp
                CCmbo.Font = New Font(strFont_Jp, iFontSz, iFontWt)
                CCmbo.ctDropDownList.Font = New Font(strFont_Jp, iFontSzList, iFontWtList)
            Case UserLanguage.User_Ru
                CCmbo.Font = New Font("Microsoft Sans Serif", iFontSz, iFontWt)
                CCmbo.ctDropDownList.Font = New Font("Microsoft Sans Serif", iFontSzList, iFontWtList)
            Case Else
                CCmbo.Font = New Font("Microsoft Sans Serif", iFontSz, iFontWt)
                CCmbo.ctDropDownList.Font = New Font("Microsoft Sans Serif", iFontSzList, iFontWtList)
        End Select

        CCmbo.ResumeLayout()
    End Sub

    ''' <summary>
    ''' Rebuilds the combo for a new language: the filtered items, the previous selection, the
    ''' caption, and one font shared by every visible part.
    ''' </summary>
    Public Sub MultiLanguage_ChangeComboFull(ByRef CCmbo As TouchCombo, ByVal pLanguage As UserLanguage, ByRef mlcap_Local As MultiLanguageStructures.MultiLanguageString, ByRef mlccc_Local As MultiLanguageStructures.MultiLanguageComboControlContents, Optional ByVal iFontSz As Integer = 12, Optional ByVal iFontWt As FontStyle = FontStyle.Regular)

        ' The selected index is read before Items is replaced and written back after it. The same
        ' Valids filter applies in every language, so the same position is the same choice
        ' translated.
        Dim iDexVal As Integer = CCmbo.TSelectedIndex
        CCmbo.SuspendLayout()

        ' The items come through the Valids filter, so the index refers to positions in the
        ' filtered list, not in the raw language array.
        Dim SRay As String() = MultiLanguage_GetComboStringArray(pLanguage, mlccc_Local)
        CCmbo.Items = SRay
        CCmbo.TSelectedIndex = iDexVal
        Dim [Cstr] As String = MultiLanguage_GetString(pLanguage, mlcap_Local)
        CCmbo.LabelCaption = [Cstr]

        Select Case pLanguage
            Case UserLanguage.User_Cz
                CCmbo.Font = New Font(strFont_Cs, iFontSz, iFontWt)
            Case UserLanguage.User_Kr
                CCmbo.Font = New Font(strFont_Kr, iFontSz, iFontWt)
            Case UserLanguage.User_Jp
                CCmbo.Font = New Font(strFont_Jp, iFontSz, iFontWt)
            Case UserLanguage.User_Ru
                CCmbo.Font = New Font("Microsoft Sans Serif", iFontSz, iFontWt)
            Case Else
                CCmbo.Font = New Font("Microsoft Sans Serif", iFontSz, iFontWt)
        End Select
        ' The font is copied to the button face, the label and the drop-down list box so all parts
        ' match. Unlike MultiLanguage_ChangeComboDisplay, the list gets no size of its own here.
        CCmbo.cbtnFakeCombo.Font = CCmbo.Font
        CCmbo.tlblLabel.Font = CCmbo.Font
        CCmbo.ctDropDownList.clstbxDropDownList.Font = CCmbo.Font

        CCmbo.ResumeLayout()
    End Sub

    ''' <summary>
    ''' Changes only the label font and caption, leaving the items and selection alone. It does the
    ''' same work as the TouchCombo overload of MultiLanguage_ChangeControl.
    ''' </summary>
    Public Sub MultiLanguage_ChangeCombo(ByRef CCmbo As TouchCombo, ByVal pLanguage As UserLanguage, ByRef mlcap_Local As MultiLanguageStructures.MultiLanguageString, ByRef mlccc_Local As MultiLanguageStructures.MultiLanguageComboControlContents, Optional ByVal iFontSz As Integer = 12, Optional ByVal iFontWt As FontStyle = FontStyle.Regular)

        Dim [Cstr] As String = MultiLanguage_GetString(pLanguage, mlcap_Local)

        Select Case pLanguage
            Case UserLanguage.User_Cz
                CCmbo.tlblLabel.Font = New Font(strFont_Cs, iFontSz, iFontWt)
            Case UserLanguage.User_Kr
                CCmbo.tlblLabel.Font = New Font(strFont_Kr, iFontSz, iFontWt)
            Case UserLanguage.User_Jp
                CCmbo.tlblLabel.Font = New Font(strFont_Jp, iFontSz, iFontWt)
            Case UserLanguage.User_Ru
                CCmbo.tlblLabel.Font = New Font("Microsoft Sans Serif", iFontSz, iFontWt)
            Case Else
                CCmbo.tlblLabel.Font = New Font("Microsoft Sans Serif", iFontSz, iFontWt)
        End Select
        ' The caption is set after the label font so the new text is drawn with that font.
        CCmbo.LabelCaption = [Cstr]

    End Sub

    ''' <summary>
    ''' For a TouchLED the font is set on the whole control and the translated text goes to
    ''' LabelText.
    ''' </summary>
    Public Sub MultiLanguage_ChangeControl(ByRef CTLED As TouchLED, ByVal pLanguage As UserLanguage, ByRef mlcap_Local As MultiLanguageStructures.MultiLanguageString, Optional ByVal iFontSz As Integer = 12, Optional ByVal iFontWt As FontStyle = FontStyle.Regular)
        Dim [Cstr] As String = MultiLanguage_GetString(pLanguage, mlcap_Local)
        Select Case pLanguage
            Case UserLanguage.User_Cz
                CTLED.Font = New Font(strFont_Cs, iFontSz, iFontWt)
            Case UserLanguage.User_Kr
                CTLED.Font = New Font(strFont_Kr, iFontSz, iFontWt)
            Case UserLanguage.User_Jp
                CTLED.Font = New Font(strFont_Jp, iFontSz, iFontWt)
            Case UserLanguage.User_Ru
                CTLED.Font = New Font("Microsoft Sans Serif", iFontSz, iFontWt)
            Case Else
                CTLED.Font = New Font("Microsoft Sans Serif", iFontSz, iFontWt)
        End Select
        CTLED.LabelText = [Cstr]
    End Sub

    ''' <summary>
    ''' For a TouchControlUpDown the font is set on the whole control and the text goes to
    ''' LabelCaption.
    ''' </summary>
    Public Sub MultiLanguage_ChangeControl(ByRef Ctnud As TouchControlUpDown, ByVal pLanguage As UserLanguage, ByRef mlcap_Local As MultiLanguageStructures.MultiLanguageString, Optional ByVal iFontSz As Integer = 12, Optional ByVal iFontWt As FontStyle = FontStyle.Regular)

        Dim [Cstr] As String = MultiLanguage_GetString(pLanguage, mlcap_Local)
        Select Case pLanguage
            Case UserLanguage.User_Cz
                Ctnud.Font = New Font(strFont_Cs, iFontSz, iFontWt)
            Case UserLanguage.User_Kr
                Ctnud.Font = New Font(strFont_Kr, iFontSz, iFontWt)
            Case UserLanguage.User_Jp
                Ctnud.Font = New Font(strFont_Jp, iFontSz, iFontWt)
            Case UserLanguage.User_Ru
                Ctnud.Font = New Font("Microsoft Sans Serif", iFontSz, iFontWt)
            Case Else
                Ctnud.Font = New Font("Microsoft Sans Serif", iFontSz, iFontWt)
        End Select
        Ctnud.LabelCaption = [Cstr]
    End Sub

    ''' <summary>
    ''' This matches MultiLanguage_ChangeCombo but needs no combo contents structure. Only the label
    ''' font and caption change.
    ''' </summary>
    Public Sub MultiLanguage_ChangeControl(ByRef CCmbo As TouchCombo, ByVal pLanguage As UserLanguage, ByRef mlcap_Local As MultiLanguageStructures.MultiLanguageString, Optional ByVal iFontSz As Integer = 12, Optional ByVal iFontWt As FontStyle = FontStyle.Regular)
        Dim [Cstr] As String = MultiLanguage_GetString(pLanguage, mlcap_Local)
        Select Case pLanguage
            Case UserLanguage.User_Cz
                CCmbo.tlblLabel.Font = New Font(strFont_Cs, iFontSz, iFontWt)
            Case UserLanguage.User_Kr
                CCmbo.tlblLabel.Font = New Font(strFont_Kr, iFontSz, iFontWt)
            Case UserLanguage.User_Jp
                CCmbo.tlblLabel.Font = New Font(strFont_Jp, iFontSz, iFontWt)
            Case UserLanguage.User_Ru
                CCmbo.tlblLabel.Font = New Font("Microsoft Sans Serif", iFontSz, iFontWt)
            Case Else
                CCmbo.tlblLabel.Font = New Font("Microsoft Sans Serif", iFontSz, iFontWt)
        End Select
        CCmbo.LabelCaption = [Cstr]
    End Sub

    ''' <summary>
    ''' Button sizes are adjusted per language: Czech adds 2 and Korean adds 1. With the default of
    ''' 12 that gives 14 for Czech, 13 for Korean and 12 for all others.
    ''' </summary>
    Public Sub MultiLanguage_ChangeControl(ByRef CBtn As CButtonLib.CButton, ByVal pLanguage As UserLanguage, ByRef mlcap_Local As MultiLanguageStructures.MultiLanguageString, Optional ByVal iFontSz As Integer = 12, Optional ByVal iFontWt As FontStyle = FontStyle.Regular)

        Dim [Cstr] As String = MultiLanguage_GetString(pLanguage, mlcap_Local)
        Select Case pLanguage
            Case UserLanguage.User_Cz
                CBtn.Font = New Font(strFont_Cs, iFontSz + 2, iFontWt)
            Case UserLanguage.User_Kr
                CBtn.Font = New Font(strFont_Kr, iFontSz + 1, iFontWt)
            Case UserLanguage.User_Jp
                CBtn.Font = New Font(strFont_Jp, iFontSz, iFontWt)
            Case UserLanguage.User_Ru
                CBtn.Font = New Font("Microsoft Sans Serif", iFontSz, iFontWt)
            Case Else
                CBtn.Font = New Font("Microsoft Sans Serif", iFontSz, iFontWt)
        End Select
        CBtn.Text = [Cstr]
    End Sub


    ''' <summary>
    ''' Same as the CButton overload except that Japanese uses two points smaller. With the default
    ''' of 12, Czech gets 14, Korean 13 and Japanese 10.
    ''' </summary>
    Public Sub MultiLanguage_ChangeControl(ByRef CBtn As System.Windows.Forms.Button, ByVal pLanguage As UserLanguage, ByRef mlcap_Local As MultiLanguageStructures.MultiLanguageString, Optional ByVal iFontSz As Integer = 12, Optional ByVal iFontWt As FontStyle = FontStyle.Regular)

        Dim [Cstr] As String = MultiLanguage_GetString(pLanguage, mlcap_Local)
        Select Case pLanguage
            Case UserLanguage.User_Cz
                CBtn.Font = New Font(strFont_Cs, iFontSz + 2, iFontWt)
            Case UserLanguage.User_Kr
                CBtn.Font = New Font(strFont_Kr, iFontSz + 1, iFontWt)
            Case UserLanguage.User_Jp
                ' If iFontSz is 2 or less, the Japanese size is zero or negative. The Font
                ' constructor rejects that with an ArgumentException.
                CBtn.Font = New Font(strFont_Jp, iFontSz - 2, iFontWt)
            Case UserLanguage.User_Ru
                CBtn.Font = New Font("Microsoft Sans Serif", iFontSz, iFontWt)
            Case Else
                CBtn.Font = New Font("Microsoft Sans Serif", iFontSz, iFontWt)
        End Select
        CBtn.Text = [Cstr]
    End Sub

    ''' <summary>
    ''' For a TouchCheck the font covers the whole control and the text goes to LabelText.
    ''' </summary>
    Public Sub MultiLanguage_ChangeControl(ByRef CChk As TouchCheck, ByVal pLanguage As UserLanguage, ByRef mlcap_Local As MultiLanguageStructures.MultiLanguageString, Optional ByVal iFontSz As Integer = 12, Optional ByVal iFontWt As FontStyle = FontStyle.Regular)

        Dim [Cstr] As String = MultiLanguage_GetString(pLanguage, mlcap_Local)
        Select Case pLanguage
            Case UserLanguage.User_Cz
                CChk.Font = New Font(strFont_Cs, iFontSz, iFontWt)
            Case UserLanguage.User_Kr
                CChk.Font = New Font(strFont_Kr, iFontSz, iFontWt)
            Case UserLanguage.User_Jp
                CChk.Font = New Font(strFont_Jp, iFontSz, iFontWt)
            Case UserLanguage.User_Ru
                CChk.Font = New Font("Microsoft Sans Serif", iFontSz, iFontWt)
            Case Else
                CChk.Font = New Font("Microsoft Sans Serif", iFontSz, iFontWt)
        End Select
        CChk.LabelText = [Cstr]
    End Sub

    ''' <summary>
    ''' Labels use the same size changes as CButton: 12 becomes 14 for Czech and 13 for Korean, and
    ''' stays 12 for Japanese and the rest.
    ''' </summary>
    Public Sub MultiLanguage_ChangeControl(ByRef Clbl As System.Windows.Forms.Label, ByVal pLanguage As UserLanguage, ByRef mlcap_Local As MultiLanguageStructures.MultiLanguageString, Optional ByVal iFontSz As Integer = 12, Optional ByVal iFontWt As FontStyle = FontStyle.Regular)

        Dim [Cstr] As String = MultiLanguage_GetString(pLanguage, mlcap_Local)
        Select Case pLanguage
            Case UserLanguage.User_Cz
                Clbl.Font = New Font(strFont_Cs, iFontSz + 2, iFontWt)
            Case UserLanguage.User_Kr
                Clbl.Font = New Font(strFont_Kr, iFontSz + 1, iFontWt)
            Case UserLanguage.User_Jp
                Clbl.Font = New Font(strFont_Jp, iFontSz, iFontWt)
            Case UserLanguage.User_Ru
                Clbl.Font = New Font("Microsoft Sans Serif", iFontSz, iFontWt)
            Case Else
                Clbl.Font = New Font("Microsoft Sans Serif", iFontSz, iFontWt)
        End Select
        Clbl.Text = [Cstr]
    End Sub


    ''' <summary>
    ''' Changes only the legend font; no text is assigned. Use the overload that takes CLegendText
    ''' when the text must change too.
    ''' </summary>
    Public Sub MultiLanguage_ChangeControl(ByRef CMSChartLegend As System.Windows.Forms.DataVisualization.Charting.Legend, ByVal pLanguage As UserLanguage, ByRef mlcap_Local As MultiLanguageStructures.MultiLanguageString, Optional ByVal iFontSz As Integer = 12, Optional ByVal iFontWt As FontStyle = FontStyle.Regular)

        Select Case pLanguage
            Case UserLanguage.User_Cz
                CMSChartLegend.Font = New Font(strFont_Cs, iFontSz, iFontWt)
            Case UserLanguage.User_Kr
                CMSChartLegend.Font = New Font(strFont_Kr, iFontSz, iFontWt)
            Case UserLanguage.User_Jp
                CMSChartLegend.Font = New Font(strFont_Jp, iFontSz, iFontWt)
            Case UserLanguage.User_Ru
                CMSChartLegend.Font = New Font("Microsoft Sans Serif", iFontSz, iFontWt)
            Case Else
                CMSChartLegend.Font = New Font("Microsoft Sans Serif", iFontSz, iFontWt)
        End Select

    End Sub


    ''' <summary>
    ''' The translated text is handed back through the ByRef CLegendText argument, so the caller's
    ''' variable receives it. The legend itself gets only the new font here.
    ''' </summary>
    Public Sub MultiLanguage_ChangeControl(ByRef CMSChartLegend As System.Windows.Forms.DataVisualization.Charting.Legend, ByRef CLegendText As String, ByVal pLanguage As UserLanguage, ByRef mlcap_Local As MultiLanguageStructures.MultiLanguageString, Optional ByVal iFontSz As Integer = 12, Optional ByVal iFontWt As FontStyle = FontStyle.Regular)

        Dim [Cstr] As String = MultiLanguage_GetString(pLanguage, mlcap_Local)
        Select Case pLanguage
            Case UserLanguage.User_Cz
                CMSChartLegend.Font = New Font(strFont_Cs, iFontSz, iFontWt)
            Case UserLanguage.User_Kr
                CMSChartLegend.Font = New Font(strFont_Kr, iFontSz, iFontWt)
            Case UserLanguage.User_Jp
                CMSChartLegend.Font = New Font(strFont_Jp, iFontSz, iFontWt)
            Case UserLanguage.User_Ru
                CMSChartLegend.Font = New Font("Microsoft Sans Serif", iFontSz, iFontWt)
            Case Else
                CMSChartLegend.Font = New Font("Microsoft Sans Serif", iFontSz, iFontWt)
        End Select
        CLegendText = [Cstr]
    End Sub
    '
#End Region


End Class
