''' <summary>
''' Holds the QuickStart form's caption texts in fourteen language slots and applies the chosen
''' language to that form's labels. The constructor fills every caption structure once.
''' MultiLanguage_ChangeControls is the main entry: it compares the requested language, update flag
''' and status state with the last applied ones, rewrites the language marker file in the state
''' folder when the language changes, and pushes captions and fonts onto the form's labels through
''' the MultiLanguage_ChangeControl overloads. FindSavedSelectedLanguage reads those marker files
''' back, so a language saved earlier is restored at the next start.
''' </summary>
Public Class FlowmeterSettings_ControlContents

    ''' <summary>
    ''' Last status state applied by MultiLanguage_ChangeControls. Together with mLanguage and
    ''' mIsValidUpdate, it lets a repeat call with identical arguments return without touching the
    ''' form or the disk.
    ''' </summary>
    Public mStatusLabelState As StatusLabel = StatusLabel.None
    ''' <summary>
    ''' Language last applied to the form, and the one MultiLanguage_GetCurrentFont builds fonts
    ''' for. It starts as English, so a first call asking for English, no valid update and
    ''' StatusLabel.None passes the early-return test and does nothing.
    ''' </summary>
    Public mLanguage As UserLanguage = UserLanguage.English
    ''' <summary>
    ''' Last applied update flag. When True, the updater label shows the software-update caption
    ''' instead of the insert-USB prompt.
    ''' </summary>
    Public mIsValidUpdate As Boolean
    ''' <summary>
    ''' Makes the first call that gets past the early return rewrite the marker file even when the
    ''' language is unchanged. MultiLanguage_ChangeControls clears it after that pass.
    ''' </summary>
    Private mFirstTimer As Boolean = True

    'buttons
    Public mlCap_StartFlowmeter, mlCap_StartDashboard, mlCap_UpdaterInsertUSB, mlCap_UpdaterStart As MultiLanguageStructures.MultiLanguageString
    Public mlCap_Recovery As MultiLanguageStructures.MultiLanguageString


    ' Status Labels
    Public mlCap_Status_NormalStartAPP, mlCap_Status_NormalStartFAT, mlCap_Status_NormalStartUPDATE As MultiLanguageStructures.MultiLanguageString
    Public mlCap_Status_ErrorStartAPP, mlCap_Status_ErrorStartFAT, mlCap_Status_ErrorStartUPDATE As MultiLanguageStructures.MultiLanguageString
    Public mlCap_Status_DebugModeLaunchAPP, mlCap_Status_DebugModeLaunchFAT As MultiLanguageStructures.MultiLanguageString
    Public mlCap_Status_None As MultiLanguageStructures.MultiLanguageString
    Public p_mlstr_UpdaterInsertUSB As String = ""
    Public p_mlstr_UpdaterStart As String = ""
    ''' <summary>
    ''' Single-line copies of the flow meter, updater and settings captions.
    ''' MultiLanguage_ChangeControls sets them for the current language, with line breaks turned
    ''' into spaces.
    ''' </summary>
    Public p_mlstr_Status_FlowMeter As String = ""
    Public p_mlstr_Status_Updater As String = ""
    Public p_mlstr_Status_Dash As String = ""

    'about page
    Public mlCap_About_Phone, mlCap_About_Website, mlCap_About_Copyright As MultiLanguageStructures.MultiLanguageString

    'Fonts
    Public strFont_Jp As String = "Meiryo"
    Public strFont_Cs As String = "SimHei"
    Public strFont_Kr As String = "Gulim"
    ''' <summary>
    ''' Point size MultiLanguage_ChangeControls uses for the three button labels. Those calls pass
    ''' FontStyle.Bold directly rather than the weight field below.
    ''' </summary>
    Public m_CommonButtonFontSize As Integer = 14
    Public m_CommonButtonFontWeight As FontStyle = FontStyle.Bold
    ''' <summary>
    ''' Size and style that MultiLanguage_ChangeControls passes for the status label caption.
    ''' </summary>
    Public m_StatusFontSize As Integer = 14
    Public m_StatusFontWeight As FontStyle = FontStyle.Bold

    ''' <summary>
    ''' Starts in English with no valid update and fills all captions here, so every slot holds text
    ''' before any lookup through MultiLanguage_GetString. mStatusLabelState stays None and
    ''' mFirstTimer stays True until the first effective MultiLanguage_ChangeControls call.
    ''' </summary>
    Public Sub New()
        Me.mLanguage = UserLanguage.English
        Me.mIsValidUpdate = False
        Call Set_Strings_SYSTEM()
    End Sub

    ''' <summary>
    ''' Assigns each caption one text per slot: En, De, Fr, Sp, Jp, Ru, Cs, Pg, It, Du, Sw, Nw, Pl
    ''' and Kr. Embedded vbCrLf breaks wrap a caption over several lines on a button label. A slot
    ''' left unassigned would leave a label empty, so adding a language needs an entry in every
    ''' block here and a case in MultiLanguage_GetString.
    ''' </summary>
    Private Sub Set_Strings_SYSTEM()

        'BUTTONS
        mlCap_StartFlowmeter.En = "Flow Meter"
        ' The break splits the long German word over two lines. In p_mlstr_Status_FlowMeter it
        ' becomes "Durchfluss messgerät" after the newline is replaced with a space.
        mlCap_StartFlowmeter.De = "Durchfluss" & vbCrLf & "messgerät"
        mlCap_StartFlowmeter.Fr = "le débitmètre"
        mlCap_StartFlowmeter.Sp = "Caudalímetro"
        mlCap_StartFlowmeter.Jp = "流量計"
        mlCap_StartFlowmeter.Ru = "расходомер"
        mlCap_StartFlowmeter.Cs = "流量计"
        mlCap_StartFlowmeter.Pg = "Caudalímetro"
        mlCap_StartFlowmeter.It = "Contatore"
        mlCap_StartFlowmeter.Du = "Doorstroom" & vbCrLf & "meter"
        mlCap_StartFlowmeter.Sw = "Flödesmätare"
        mlCap_StartFlowmeter.Nw = "Mengdemåler"
        mlCap_StartFlowmeter.Pl = "Przepływomierz"
        mlCap_StartFlowmeter.Kr = "유량계"

        mlCap_StartDashboard.En = "Settings"
        mlCap_StartDashboard.De = "Einstellungen"
        mlCap_StartDashboard.Fr = "paramètres"
        mlCap_StartDashboard.Sp = "Ajustes"
        mlCap_StartDashboard.Jp = "設定"
        mlCap_StartDashboard.Ru = "Настройки"
        mlCap_StartDashboard.Cs = "设置"
        mlCap_StartDashboard.Pg = "Configurações"
        mlCap_StartDashboard.It = "Impostazioni"
        mlCap_StartDashboard.Du = "Instellingen"
        mlCap_StartDashboard.Sw = "Inställningar"
        mlCap_StartDashboard.Nw = "Innstillinger"
        mlCap_StartDashboard.Pl = "Ustawienia"
        mlCap_StartDashboard.Kr = "설정"

        ' Each insert-USB caption ends in one or two line breaks, so the label text carries blank
        ' lines below the prompt. English ends in two.
        mlCap_UpdaterInsertUSB.En = "Insert USB" & vbCrLf & "Update Drive" & vbCrLf & vbCrLf
        mlCap_UpdaterInsertUSB.De = "USB" & vbCrLf & "Aktualisierungslaufwerk" & vbCrLf & "anstecken" & vbCrLf
        mlCap_UpdaterInsertUSB.Fr = "Insérer" & vbCrLf & " le périphérique" & vbCrLf & "de mise à jour USB" & vbCrLf
        mlCap_UpdaterInsertUSB.Sp = "Insertar disco" & vbCrLf & "de actualización USB" & vbCrLf
        mlCap_UpdaterInsertUSB.Jp = "USB挿入" & vbCrLf & "（更新）" & vbCrLf & vbCrLf
        mlCap_UpdaterInsertUSB.Ru = "Вставьте" & vbCrLf & "USB-карту" & vbCrLf & "с обновлением" & vbCrLf
        ' The Chinese slot reuses the English text here, so only the font changes when Chinese is
        ' chosen.
        mlCap_UpdaterInsertUSB.Cs = "Insert USB" & vbCrLf & "Update Drive" & vbCrLf & vbCrLf
        mlCap_UpdaterInsertUSB.Pg = "Insira pen" & vbCrLf & "de atualização USB" & vbCrLf & vbCrLf
        mlCap_UpdaterInsertUSB.It = "Inserite" & vbCrLf & "l'unità USB" & vbCrLf & "per l'aggiornamento" & vbCrLf
        mlCap_UpdaterInsertUSB.Du = "USB-schijf" & vbCrLf & "voor update" & vbCrLf & "insteken" & vbCrLf
        mlCap_UpdaterInsertUSB.Sw = "För in USB" & vbCrLf & "Updateringsminne" & vbCrLf & vbCrLf
        mlCap_UpdaterInsertUSB.Nw = "Sett inn" & vbCrLf & "oppdatert USB-disk" & vbCrLf & vbCrLf
        mlCap_UpdaterInsertUSB.Pl = "Włóż" & vbCrLf & "dysk USB" & vbCrLf & "z aktualizacją" & vbCrLf
        mlCap_UpdaterInsertUSB.Kr = "USB 업데이트" & vbCrLf & "드라이브 삽입" & vbCrLf & vbCrLf

        ' Shown on lblInsertUSB instead of the insert-USB prompt when IsValidUpdate is True. It
        ' also feeds p_mlstr_Status_Updater.
        mlCap_UpdaterStart.En = "Software Update"
        mlCap_UpdaterStart.De = "Software Update"
        mlCap_UpdaterStart.Fr = "Mise à jour" & vbCrLf & "logicielle"
        mlCap_UpdaterStart.Sp = "Actualización" & vbCrLf & "de software"
        mlCap_UpdaterStart.Jp = "ソフトウェアの" & vbCrLf & "更新"
        mlCap_UpdaterStart.Ru = "Обновление программного обеспечения"
        mlCap_UpdaterStart.Cs = "软件更新"
        mlCap_UpdaterStart.Pg = "Atualização" & vbCrLf & "de software"
        mlCap_UpdaterStart.It = "Aggiornamento Software"
        mlCap_UpdaterStart.Du = "Software-update"
        mlCap_UpdaterStart.Sw = "Program" & vbCrLf & "uppdatering"
        mlCap_UpdaterStart.Nw = "Programvare" & vbCrLf & "oppdatering"
        mlCap_UpdaterStart.Pl = "Aktualizacja" & vbCrLf & "oprogramowania"
        mlCap_UpdaterStart.Kr = "소프트웨어" & vbCrLf & "업데이트"

        'about page
        mlCap_About_Phone.En = "555-0100"
        mlCap_About_Phone.De = "555-0100"
        mlCap_About_Phone.Fr = "555-0100"
        mlCap_About_Phone.Sp = "555-0100"
        mlCap_About_Phone.Jp = "555-0100"
        mlCap_About_Phone.Ru = "555-0100"
        mlCap_About_Phone.Cs = "555-0100"
        mlCap_About_Phone.Pg = "555-0100"
        mlCap_About_Phone.It = "555-0100"
        mlCap_About_Phone.Du = "555-0100"
        mlCap_About_Phone.Sw = "555-0100"
        mlCap_About_Phone.Nw = "555-0100"
        mlCap_About_Phone.Pl = "555-0100"
        mlCap_About_Phone.Kr = "555-0100"

        mlCap_About_Website.En = "www.vendor.example"
        mlCap_About_Website.De = "www.vendor.example"
        mlCap_About_Website.Fr = "www.vendor.example"
        mlCap_About_Website.Sp = "www.vendor.example"
        mlCap_About_Website.Jp = "www.vendor.example"
        mlCap_About_Website.Ru = "www.vendor.example"
        mlCap_About_Website.Cs = "www.vendor.example"
        mlCap_About_Website.Pg = "www.vendor.example"
        mlCap_About_Website.It = "www.vendor.example"
        mlCap_About_Website.Du = "www.vendor.example"
        mlCap_About_Website.Sw = "www.vendor.example"
        mlCap_About_Website.Nw = "www.vendor.example"
        mlCap_About_Website.Pl = "www.vendor.example"
        mlCap_About_Website.Kr = "www.vendor.example"

        ' The Chinese slot carries the English sentence. The other slots translate only the rights
        ' notice, not the rest of the line.
        mlCap_About_Copyright.En = "©2013 Example Instruments, Inc. All rights reserved.  www.vendor.example"
        mlCap_About_Copyright.De = "©2013 Example Instruments, Inc. Alle Rechte vorbehalten.  www.vendor.example"
        mlCap_About_Copyright.Fr = "©2013 Example Instruments, Inc. Tous droits réservés.  www.vendor.example"
        mlCap_About_Copyright.Sp = "©2013 Example Instruments, Inc. Todos los derechos reservados.  www.vendor.example"
        mlCap_About_Copyright.Jp = "©2013 Example Instruments, Inc. 無断転載禁止  www.vendor.example"
        mlCap_About_Copyright.Ru = "©2013 Example Instruments, Inc. Все права защищены.  www.vendor.example"
        mlCap_About_Copyright.Cs = "©2013 Example Instruments, Inc. All rights reserved.  www.vendor.example"
        mlCap_About_Copyright.Pg = "©2013 Example Instruments, Inc. Todos os direitos reservados.  www.vendor.example"
        mlCap_About_Copyright.It = "©2013 Example Instruments, Inc. Tutti i diritti riservati.  www.vendor.example"
        mlCap_About_Copyright.Du = "©2013 Example Instruments, Inc. Alle rechten voorbehouden.  www.vendor.example"
        mlCap_About_Copyright.Sw = "©2013 Example Instruments, Inc. Alla rättigheter förbehålls.  www.vendor.example"
        mlCap_About_Copyright.Nw = "©2013 Example Instruments, Inc. Alle rettigheter forbeholdt.  www.vendor.example"
        mlCap_About_Copyright.Pl = "©2013 Example Instruments, Inc. Wszelkie prawa zastrzeżone.  www.vendor.example"
        mlCap_About_Copyright.Kr = "©2013 Example Instruments, Inc. 모든 권리 보유.  www.vendor.example"

        'STATUS LABELS
        mlCap_Status_NormalStartAPP.En = "Flow Meter ..."
        mlCap_Status_NormalStartAPP.De = "Flow Meter ..."
        mlCap_Status_NormalStartAPP.Fr = "Flow Meter ..."
        mlCap_Status_NormalStartAPP.Sp = "Flow Meter ..."
        mlCap_Status_NormalStartAPP.Jp = "Flow Meter ..."
        mlCap_Status_NormalStartAPP.Ru = "Flow Meter ..."
        mlCap_Status_NormalStartAPP.Cs = "Flow Meter ..."
        mlCap_Status_NormalStartAPP.Pg = "Flow Meter ..."
        mlCap_Status_NormalStartAPP.It = "Flow Meter ..."
        mlCap_Status_NormalStartAPP.Du = "Flow Meter ..."
        mlCap_Status_NormalStartAPP.Sw = "Flow Meter ..."
        mlCap_Status_NormalStartAPP.Nw = "Flow Meter ..."
        mlCap_Status_NormalStartAPP.Pl = "Flow Meter ..."
        mlCap_Status_NormalStartAPP.Kr = "Flow Meter ..."
        mlCap_Status_NormalStartFAT.En = "Settings ..."
        mlCap_Status_NormalStartFAT.De = "Settings ..."
        mlCap_Status_NormalStartFAT.Fr = "Settings ..."
        mlCap_Status_NormalStartFAT.Sp = "Settings ..."
        mlCap_Status_NormalStartFAT.Jp = "Settings ..."
        mlCap_Status_NormalStartFAT.Ru = "Settings ..."
        mlCap_Status_NormalStartFAT.Cs = "Settings ..."
        mlCap_Status_NormalStartFAT.Pg = "Settings ..."
        mlCap_Status_NormalStartFAT.It = "Settings ..."
        mlCap_Status_NormalStartFAT.Du = "Settings ..."
        mlCap_Status_NormalStartFAT.Sw = "Settings ..."
        mlCap_Status_NormalStartFAT.Nw = "Settings ..."
        mlCap_Status_NormalStartFAT.Pl = "Settings ..."
        mlCap_Status_NormalStartFAT.Kr = "Settings ..."
        mlCap_Status_NormalStartUPDATE.En = "Update ..."
        mlCap_Status_NormalStartUPDATE.De = "Update ..."
        mlCap_Status_NormalStartUPDATE.Fr = "Update ..."
        mlCap_Status_NormalStartUPDATE.Sp = "Update ..."
        mlCap_Status_NormalStartUPDATE.Jp = "Update ..."
        mlCap_Status_NormalStartUPDATE.Ru = "Update ..."
        mlCap_Status_NormalStartUPDATE.Cs = "Update ..."
        mlCap_Status_NormalStartUPDATE.Pg = "Update ..."
        mlCap_Status_NormalStartUPDATE.It = "Update ..."
        mlCap_Status_NormalStartUPDATE.Du = "Update ..."
        mlCap_Status_NormalStartUPDATE.Sw = "Update ..."
        mlCap_Status_NormalStartUPDATE.Nw = "Update ..."
        mlCap_Status_NormalStartUPDATE.Pl = "Update ..."
        mlCap_Status_NormalStartUPDATE.Kr = "Update ..."
        mlCap_Status_ErrorStartAPP.En = "Flow Meter Error"
        mlCap_Status_ErrorStartAPP.De = "Flow Meter Error"
        mlCap_Status_ErrorStartAPP.Fr = "Flow Meter Error"
        mlCap_Status_ErrorStartAPP.Sp = "Flow Meter Error"
        mlCap_Status_ErrorStartAPP.Jp = "Flow Meter Error"
        mlCap_Status_ErrorStartAPP.Ru = "Flow Meter Error"
        mlCap_Status_ErrorStartAPP.Cs = "Flow Meter Error"
        mlCap_Status_ErrorStartAPP.Pg = "Flow Meter Error"
        mlCap_Status_ErrorStartAPP.It = "Flow Meter Error"
        mlCap_Status_ErrorStartAPP.Du = "Flow Meter Error"
        mlCap_Status_ErrorStartAPP.Sw = "Flow Meter Error"
        mlCap_Status_ErrorStartAPP.Nw = "Flow Meter Error"
        mlCap_Status_ErrorStartAPP.Pl = "Flow Meter Error"
        mlCap_Status_ErrorStartAPP.Kr = "Flow Meter Error"
        mlCap_Status_ErrorStartFAT.En = "Settings Error"
        mlCap_Status_ErrorStartFAT.De = "Settings Error"
        mlCap_Status_ErrorStartFAT.Fr = "Settings Error"
        mlCap_Status_ErrorStartFAT.Sp = "Settings Error"
        mlCap_Status_ErrorStartFAT.Jp = "Settings Error"
        mlCap_Status_ErrorStartFAT.Ru = "Settings Error"
        mlCap_Status_ErrorStartFAT.Cs = "Settings Error"
        mlCap_Status_ErrorStartFAT.Pg = "Settings Error"
        mlCap_Status_ErrorStartFAT.It = "Settings Error"
        mlCap_Status_ErrorStartFAT.Du = "Settings Error"
        mlCap_Status_ErrorStartFAT.Sw = "Settings Error"
        mlCap_Status_ErrorStartFAT.Nw = "Settings Error"
        mlCap_Status_ErrorStartFAT.Pl = "Settings Error"
        mlCap_Status_ErrorStartFAT.Kr = "Settings Error"
        mlCap_Status_ErrorStartUPDATE.En = "Update Error"
        mlCap_Status_ErrorStartUPDATE.De = "Update Error"
        mlCap_Status_ErrorStartUPDATE.Fr = "Update Error"
        mlCap_Status_ErrorStartUPDATE.Sp = "Update Error"
        mlCap_Status_ErrorStartUPDATE.Jp = "Update Error"
        mlCap_Status_ErrorStartUPDATE.Ru = "Update Error"
        mlCap_Status_ErrorStartUPDATE.Cs = "Update Error"
        mlCap_Status_ErrorStartUPDATE.Pg = "Update Error"
        mlCap_Status_ErrorStartUPDATE.It = "Update Error"
        mlCap_Status_ErrorStartUPDATE.Du = "Update Error"
        mlCap_Status_ErrorStartUPDATE.Sw = "Update Error"
        mlCap_Status_ErrorStartUPDATE.Nw = "Update Error"
        mlCap_Status_ErrorStartUPDATE.Pl = "Update Error"
        mlCap_Status_ErrorStartUPDATE.Kr = "Update Error"
        mlCap_Status_DebugModeLaunchAPP.En = "Starting Flow Meter Debug"
        mlCap_Status_DebugModeLaunchAPP.De = "Starting Flow Meter Debug"
        mlCap_Status_DebugModeLaunchAPP.Fr = "Starting Flow Meter Debug"
        mlCap_Status_DebugModeLaunchAPP.Sp = "Starting Flow Meter Debug"
        mlCap_Status_DebugModeLaunchAPP.Jp = "Starting Flow Meter Debug"
        mlCap_Status_DebugModeLaunchAPP.Ru = "Starting Flow Meter Debug"
        mlCap_Status_DebugModeLaunchAPP.Cs = "Starting Flow Meter Debug"
        mlCap_Status_DebugModeLaunchAPP.Pg = "Starting Flow Meter Debug"
        mlCap_Status_DebugModeLaunchAPP.It = "Starting Flow Meter Debug"
        mlCap_Status_DebugModeLaunchAPP.Du = "Starting Flow Meter Debug"
        mlCap_Status_DebugModeLaunchAPP.Sw = "Starting Flow Meter Debug"
        mlCap_Status_DebugModeLaunchAPP.Nw = "Starting Flow Meter Debug"
        mlCap_Status_DebugModeLaunchAPP.Pl = "Starting Flow Meter Debug"
        mlCap_Status_DebugModeLaunchAPP.Kr = "Starting Flow Meter Debug"
        mlCap_Status_DebugModeLaunchFAT.En = "Starting Settings Debug"
        mlCap_Status_DebugModeLaunchFAT.De = "Starting Settings Debug"
        mlCap_Status_DebugModeLaunchFAT.Fr = "Starting Settings Debug"
        mlCap_Status_DebugModeLaunchFAT.Sp = "Starting Settings Debug"
        mlCap_Status_DebugModeLaunchFAT.Jp = "Starting Settings Debug"
        mlCap_Status_DebugModeLaunchFAT.Ru = "Starting Settings Debug"
        mlCap_Status_DebugModeLaunchFAT.Cs = "Starting Settings Debug"
        mlCap_Status_DebugModeLaunchFAT.Pg = "Starting Settings Debug"
        mlCap_Status_DebugModeLaunchFAT.It = "Starting Settings Debug"
        mlCap_Status_DebugModeLaunchFAT.Du = "Starting Settings Debug"
        mlCap_Status_DebugModeLaunchFAT.Sw = "Starting Settings Debug"
        mlCap_Status_DebugModeLaunchFAT.Nw = "Starting Settings Debug"
        mlCap_Status_DebugModeLaunchFAT.Pl = "Starting Settings Debug"
        mlCap_Status_DebugModeLaunchFAT.Kr = "Starting Settings Debug"
        ' The None state is empty in every slot.
        mlCap_Status_None.En = ""
        mlCap_Status_None.De = ""
        mlCap_Status_None.Fr = ""
        mlCap_Status_None.Sp = ""
        mlCap_Status_None.Jp = ""
        mlCap_Status_None.Ru = ""
        mlCap_Status_None.Cs = ""
        mlCap_Status_None.Pg = ""
        mlCap_Status_None.It = ""
        mlCap_Status_None.Du = ""
        mlCap_Status_None.Sw = ""
        mlCap_Status_None.Nw = ""
        mlCap_Status_None.Pl = ""
        mlCap_Status_None.Kr = ""


    End Sub

    ''' <summary>
    ''' CSng parses according to the current culture's number format and throws InvalidCastException
    ''' on text that is not a number. The Single goes through a Double and back, which keeps the
    ''' value unchanged.
    ''' </summary>
    Private Function cStrToSng(ByVal stra As String) As Single
        Dim b As Double
        b = CSng(stra)
        cStrToSng = b
    End Function

    ''' <summary>
    ''' Uses mLanguage rather than a parameter, so the font follows the last applied language.
    ''' Russian maps to Courier here, whereas the ChangeControl overloads give Russian Microsoft
    ''' Sans Serif. Defaults are 12 points, regular.
    ''' </summary>
    Public Function MultiLanguage_GetCurrentFont(Optional ByVal iFontSz As Integer = 12, _
                                                   Optional ByVal iFontWt As FontStyle = FontStyle.Regular)
        Select Case Me.mLanguage
            Case UserLanguage.Korean
                Return New Font(Me.strFont_Kr, iFontSz, iFontWt)
            Case UserLanguage.ChineseSimplified
                Return New Font(Me.strFont_Cs, iFontSz, iFontWt)
            Case UserLanguage.Japanese
                Return New Font(Me.strFont_Jp, iFontSz, iFontWt)
            Case UserLanguage.Ruskie
                Return New Font("Courier", iFontSz, iFontWt)
        End Select
        ' Reached for English and every language without its own case above.
        Return New Font("Microsoft Sans Serif", iFontSz, iFontWt)
    End Function

    ''' <summary>
    ''' Maps pLanguage to its slot. English, and any value without its own case, including numbers
    ''' outside the enum, fall to the En text. Example: French on mlCap_StartDashboard returns
    ''' "paramètres". The structure is passed ByRef but only read here.
    ''' </summary>
    Public Function MultiLanguage_GetString(ByVal pLanguage As UserLanguage, ByRef mlcap_Local As MultiLanguageStructures.MultiLanguageString) As String
        Select Case pLanguage
            Case UserLanguage.ChineseSimplified : Return mlcap_Local.Cs
            Case UserLanguage.Japanese : Return mlcap_Local.Jp
            Case UserLanguage.Ruskie : Return mlcap_Local.Ru
            Case UserLanguage.German : Return mlcap_Local.De
            Case UserLanguage.French : Return mlcap_Local.Fr
            Case UserLanguage.Spanish : Return mlcap_Local.Sp
            Case UserLanguage.Portugese : Return mlcap_Local.Pg
            Case UserLanguage.Italian : Return mlcap_Local.It
            Case UserLanguage.Dutch : Return mlcap_Local.Du
            Case UserLanguage.Swedish : Return mlcap_Local.Sw
            Case UserLanguage.Norwegian : Return mlcap_Local.Nw
            Case UserLanguage.Polish : Return mlcap_Local.Pl
            Case UserLanguage.Korean : Return mlcap_Local.Kr
            Case Else : Return mlcap_Local.En
        End Select
    End Function

    ''' <summary>
    ''' Sets the label's font for the language first, then its text to a caption the caller has
    ''' already chosen. The text is stored exactly as given, line breaks included.
    ''' </summary>
    Public Sub MultiLanguage_ChangeControl(ByRef Clbl As Label, _
                                           ByVal pLanguage As UserLanguage, ByRef strCaption As String, _
                                                   Optional ByVal iFontSz As Integer = 12, Optional ByVal iFontWt As FontStyle = FontStyle.Regular)

        Select Case pLanguage
            Case UserLanguage.Korean : Clbl.Font = New Font(Me.strFont_Kr, iFontSz, iFontWt)
            Case UserLanguage.ChineseSimplified : Clbl.Font = New Font(Me.strFont_Cs, iFontSz, iFontWt)
            Case UserLanguage.Japanese : Clbl.Font = New Font(Me.strFont_Jp, iFontSz, iFontWt)
            ' Russian gets the same font as the default branch in this overload.
            Case UserLanguage.Ruskie : Clbl.Font = New Font("Microsoft Sans Serif", iFontSz, iFontWt)
            Case Else : Clbl.Font = New Font("Microsoft Sans Serif", iFontSz, iFontWt)
        End Select
        Clbl.Text = strCaption
    End Sub
    ''' <summary>
    ''' Works like the string overload, but first looks the caption up through
    ''' MultiLanguage_GetString. The font choice and the text therefore come from the same
    ''' pLanguage.
    ''' </summary>
    Public Sub MultiLanguage_ChangeControl(ByRef Clbl As Label, ByVal pLanguage As UserLanguage, _
                                               ByRef mlcap_Local As MultiLanguageStructures.MultiLanguageString, _
                                                   Optional ByVal iFontSz As Integer = 12, _
                                                   Optional ByVal iFontWt As FontStyle = FontStyle.Regular)

        'get string
        Dim mlst As String
        ' The text is fetched before the font is set, but it is assigned only after, so the label
        ' never shows the new text in the old font.
        mlst = MultiLanguage_GetString(pLanguage, mlcap_Local)
        Select Case pLanguage
            Case UserLanguage.Korean : Clbl.Font = New Font(strFont_Kr, iFontSz, iFontWt)
            Case UserLanguage.ChineseSimplified : Clbl.Font = New Font(strFont_Cs, iFontSz, iFontWt)
            Case UserLanguage.Japanese : Clbl.Font = New Font(strFont_Jp, iFontSz, iFontWt)
            Case UserLanguage.Ruskie : Clbl.Font = New Font("Microsoft Sans Serif", iFontSz, iFontWt)
            Case Else : Clbl.Font = New Font("Microsoft Sans Serif", iFontSz, iFontWt)
        End Select

        Clbl.Text = mlst
    End Sub
    ''' <summary>
    ''' Changes only the rich text box's font and leaves its text as it is, so the caller must load
    ''' the content separately.
    ''' </summary>
    Public Sub MultiLanguage_ChangeControl(ByRef rtxt As RichTextBox, _
                                           ByVal pLanguage As UserLanguage, _
                                                   Optional ByVal iFontSz As Integer = 12, Optional ByVal iFontWt As FontStyle = FontStyle.Regular)

        Select Case pLanguage
            Case UserLanguage.Korean : rtxt.Font = New Font(Me.strFont_Kr, iFontSz, iFontWt)
            Case UserLanguage.ChineseSimplified : rtxt.Font = New Font(Me.strFont_Cs, iFontSz, iFontWt)
            Case UserLanguage.Japanese : rtxt.Font = New Font(Me.strFont_Jp, iFontSz, iFontWt)
            Case UserLanguage.Ruskie : rtxt.Font = New Font("Microsoft Sans Serif", iFontSz, iFontWt)
            Case Else : rtxt.Font = New Font("Microsoft Sans Serif", iFontSz, iFontWt)
        End Select
    End Sub

    ''' <summary>
    ''' Restores the saved language from marker files in a fixed state folder on drive D. Only
    ''' whether a file exists counts; content is never read. Each file found overwrites the result,
    ''' so the last one checked wins. Example: with de_lang.inf and kr_lang.inf both present, the
    ''' result is Korean. English is returned when the folder is missing or no checked marker
    ''' exists; en_lang.inf is not looked for.
    ''' </summary>
    Public Function FindSavedSelectedLanguage() As UserLanguage
        Dim CurLng As UserLanguage = UserLanguage.English
        Dim InfDirectory As IO.DirectoryInfo = New IO.DirectoryInfo("D:\Flowmeter" & "\state")
        ' Without the state folder, the default English set above is returned unchanged.
        If InfDirectory.Exists Then

            ' The checks run in this fixed order, German through Korean. Reordering them changes
            ' which language wins when several markers exist.
            Dim DeLngInf = New IO.FileInfo(IO.Path.Combine(InfDirectory.FullName, "de_lang.inf"))
            If DeLngInf.Exists Then
                CurLng = UserLanguage.German
            End If
            Dim FrLngInf = New IO.FileInfo(IO.Path.Combine(InfDirectory.FullName, "fr_lang.inf"))
            If FrLngInf.Exists Then
                CurLng = UserLanguage.French
            End If
            Dim SpLngInf = New IO.FileInfo(IO.Path.Combine(InfDirectory.FullName, "sp_lang.inf"))
            If SpLngInf.Exists Then
                CurLng = UserLanguage.Spanish
            End If
            Dim JpLngInf = New IO.FileInfo(IO.Path.Combine(InfDirectory.FullName, "jp_lang.inf"))
            If JpLngInf.Exists Then
                CurLng = UserLanguage.Japanese
            End If
            Dim RuLngInf = New IO.FileInfo(IO.Path.Combine(InfDirectory.FullName, "ru_lang.inf"))
            If RuLngInf.Exists Then
                CurLng = UserLanguage.Ruskie
            End If
            Dim CnLngInf = New IO.FileInfo(IO.Path.Combine(InfDirectory.FullName, "cn_lang.inf"))
            If CnLngInf.Exists Then
                CurLng = UserLanguage.ChineseSimplified
            End If
            Dim PgLngInf = New IO.FileInfo(IO.Path.Combine(InfDirectory.FullName, "pg_lang.inf"))
            If PgLngInf.Exists Then
                CurLng = UserLanguage.Portugese
            End If
            Dim ItLngInf = New IO.FileInfo(IO.Path.Combine(InfDirectory.FullName, "it_lang.inf"))
            If ItLngInf.Exists Then
                CurLng = UserLanguage.Italian
            End If
            Dim DuLngInf = New IO.FileInfo(IO.Path.Combine(InfDirectory.FullName, "du_lang.inf"))
            If DuLngInf.Exists Then
                CurLng = UserLanguage.Dutch
            End If
            Dim SwLngInf = New IO.FileInfo(IO.Path.Combine(InfDirectory.FullName, "sw_lang.inf"))
            If SwLngInf.Exists Then
                CurLng = UserLanguage.Swedish
            End If
            Dim NwLngInf = New IO.FileInfo(IO.Path.Combine(InfDirectory.FullName, "nw_lang.inf"))
            If NwLngInf.Exists Then
                CurLng = UserLanguage.Norwegian
            End If
            Dim PlLngInf = New IO.FileInfo(IO.Path.Combine(InfDirectory.FullName, "pl_lang.inf"))
            If PlLngInf.Exists Then
                CurLng = UserLanguage.Polish
            End If
            Dim KrLngInf = New IO.FileInfo(IO.Path.Combine(InfDirectory.FullName, "kr_lang.inf"))
            If KrLngInf.Exists Then
                CurLng = UserLanguage.Korean
            End If
        End If
        Return CurLng
    End Function
    ''' <summary>
    ''' Creates the marker file holding a space and a line break in UTF-8; GetBytes adds no byte
    ''' order mark. If the file already exists, it waits 200, 400, 600, 800 and then 1000 ms,
    ''' refreshing Exists after each wait, and creates the file as soon as it is gone. After the
    ''' fifth wait, 3000 ms in all, it stops and leaves the existing file in place.
    ''' </summary>
    Private Sub CreateLanguageFile(FI As IO.FileInfo)
        For x = 1 To 5
            If FI.Exists Then
                Threading.Thread.Sleep(200 * x)
                ' FileInfo caches Exists, so without Refresh the next pass would keep seeing the
                ' old value.
                FI.Refresh()
            Else
                Dim stream As System.IO.FileStream = FI.Create()
                ' vbNewLine is a carriage return plus line feed, so three bytes are written: a
                ' space, CR and LF.
                Dim byt() As Byte = (New System.Text.UTF8Encoding(True)).GetBytes(" " & vbNewLine)
                stream.Write(byt, 0, byt.Length)
                stream.Flush()
                ' Closing releases the file handle, so a later language change in the same run can
                ' delete this file.
                stream.Close()
                FI.Refresh()
                Exit For
            End If
        Next
    End Sub
    ''' <summary>
    ''' Saves pLanguage as the single marker in the state folder. It deletes every other language's
    ''' file, then lets CreateLanguageFile make the chosen one. The chosen file is never deleted, so
    ''' when it already exists CreateLanguageFile spends its full 3000 ms of waits and keeps it.
    ''' Nothing happens when the folder does not exist, and the folder is not created.
    ''' </summary>
    Public Sub MultiLanguage_ChangeINFFile(ByVal pLanguage As UserLanguage)

        Dim InfDirectory As IO.DirectoryInfo = New IO.DirectoryInfo("D:\Flowmeter" & "\state")
        If InfDirectory.Exists Then
            Dim EnLngInf = New IO.FileInfo(IO.Path.Combine(InfDirectory.FullName, "en_lang.inf"))
            ' And evaluates both operands. Exists reflects the moment each FileInfo was
            ' constructed, which is just before the check.
            If EnLngInf.Exists And Not (pLanguage = UserLanguage.English) Then EnLngInf.Delete()
            Dim DeLngInf = New IO.FileInfo(IO.Path.Combine(InfDirectory.FullName, "de_lang.inf"))
            If DeLngInf.Exists And Not (pLanguage = UserLanguage.German) Then DeLngInf.Delete()
            Dim FrLngInf = New IO.FileInfo(IO.Path.Combine(InfDirectory.FullName, "fr_lang.inf"))
            If FrLngInf.Exists And Not (pLanguage = UserLanguage.French) Then FrLngInf.Delete()
            Dim SpLngInf = New IO.FileInfo(IO.Path.Combine(InfDirectory.FullName, "sp_lang.inf"))
            If SpLngInf.Exists And Not (pLanguage = UserLanguage.Spanish) Then SpLngInf.Delete()
            Dim JpLngInf = New IO.FileInfo(IO.Path.Combine(InfDirectory.FullName, "jp_lang.inf"))
            If JpLngInf.Exists And Not (pLanguage = UserLanguage.Japanese) Then JpLngInf.Delete()
            Dim RuLngInf = New IO.FileInfo(IO.Path.Combine(InfDirectory.FullName, "ru_lang.inf"))
            If RuLngInf.Exists And Not (pLanguage = UserLanguage.Ruskie) Then RuLngInf.Delete()
            Dim CnLngInf = New IO.FileInfo(IO.Path.Combine(InfDirectory.FullName, "cn_lang.inf"))
            If CnLngInf.Exists And Not (pLanguage = UserLanguage.ChineseSimplified) Then CnLngInf.Delete()
            Dim PgLngInf = New IO.FileInfo(IO.Path.Combine(InfDirectory.FullName, "pg_lang.inf"))
            If PgLngInf.Exists And Not (pLanguage = UserLanguage.Portugese) Then PgLngInf.Delete()
            Dim ItLngInf = New IO.FileInfo(IO.Path.Combine(InfDirectory.FullName, "it_lang.inf"))
            If ItLngInf.Exists And Not (pLanguage = UserLanguage.Italian) Then ItLngInf.Delete()
            Dim DuLngInf = New IO.FileInfo(IO.Path.Combine(InfDirectory.FullName, "du_lang.inf"))
            If DuLngInf.Exists And Not (pLanguage = UserLanguage.Dutch) Then DuLngInf.Delete()
            Dim SwLngInf = New IO.FileInfo(IO.Path.Combine(InfDirectory.FullName, "sw_lang.inf"))
            If SwLngInf.Exists And Not (pLanguage = UserLanguage.Swedish) Then SwLngInf.Delete()
            Dim NwLngInf = New IO.FileInfo(IO.Path.Combine(InfDirectory.FullName, "nw_lang.inf"))
            If NwLngInf.Exists And Not (pLanguage = UserLanguage.Norwegian) Then NwLngInf.Delete()
            Dim PlLngInf = New IO.FileInfo(IO.Path.Combine(InfDirectory.FullName, "pl_lang.inf"))
            If PlLngInf.Exists And Not (pLanguage = UserLanguage.Polish) Then PlLngInf.Delete()
            Dim KrLngInf = New IO.FileInfo(IO.Path.Combine(InfDirectory.FullName, "kr_lang.inf"))
            If KrLngInf.Exists And Not (pLanguage = UserLanguage.Korean) Then KrLngInf.Delete()
            ' Waits 100 ms after the deletions before the new marker is created.
            Threading.Thread.Sleep(100)
            ' Each FileInfo built above is reused, so the created file has the same name the
            ' deletion step used for that language.
            Select Case pLanguage
                Case UserLanguage.German : CreateLanguageFile(DeLngInf)
                Case UserLanguage.French : CreateLanguageFile(FrLngInf)
                Case UserLanguage.Spanish : CreateLanguageFile(SpLngInf)
                Case UserLanguage.Japanese : CreateLanguageFile(JpLngInf)
                Case UserLanguage.Ruskie : CreateLanguageFile(RuLngInf)
                Case UserLanguage.ChineseSimplified : CreateLanguageFile(CnLngInf)
                Case UserLanguage.Portugese : CreateLanguageFile(PgLngInf)
                Case UserLanguage.Italian : CreateLanguageFile(ItLngInf)
                Case UserLanguage.Dutch : CreateLanguageFile(DuLngInf)
                Case UserLanguage.Norwegian : CreateLanguageFile(NwLngInf)
                Case UserLanguage.Swedish : CreateLanguageFile(SwLngInf)
                Case UserLanguage.Polish : CreateLanguageFile(PlLngInf)
                Case UserLanguage.Korean : CreateLanguageFile(KrLngInf)
                ' English, and any value without a case here, writes en_lang.inf.
                ' FindSavedSelectedLanguage does not look for that file, but it returns English by
                ' default once no other marker remains.
                Case Else
                    CreateLanguageFile(EnLngInf)
            End Select
        End If
    End Sub
    ''' <summary>
    ''' Applies language, update state and status to the QuickStart labels. It returns at once when
    ''' all three match the stored values. Otherwise it stores the new flag and state, rewrites the
    ''' marker file on a language change or on the first pass, then refreshes captions and fonts.
    ''' pLanguage is ByRef, so the clamp below also changes the caller's variable. The other two
    ''' ByRef arguments are only read.
    ''' </summary>
    Public Sub MultiLanguage_ChangeControls(ByRef pLanguage As UserLanguage, ByRef IsValidUpdate As Boolean, ByRef statuslabelstate As StatusLabel)
        ' All three comparisons are evaluated, and any single difference lets the call continue.
        If pLanguage = mLanguage And mIsValidUpdate = IsValidUpdate And mStatusLabelState = statuslabelstate Then Return
        mIsValidUpdate = IsValidUpdate
        mStatusLabelState = statuslabelstate
        ' Comparison binds before Not, so this reads Not (pLanguage = mLanguage), or'ed with
        ' mFirstTimer.
        If Not pLanguage = mLanguage Or mFirstTimer Then
            Call MultiLanguage_ChangeINFFile(pLanguage)
        End If
        ' Values above 13 become English before they are stored or used for captions. The marker
        ' file has already been written with the unclamped value, which falls to the Case Else
        ' branch there and writes en_lang.inf.
        If pLanguage > 13 Then pLanguage = UserLanguage.English

        ' Stored only after the marker step, so the change test above compared against the
        ' previous language.
        mLanguage = pLanguage
        mFirstTimer = False

        'buttons
        MultiLanguage_ChangeControl(QuickStart.lblStartFlowmeter, pLanguage, Me.mlCap_StartFlowmeter, Me.m_CommonButtonFontSize, FontStyle.Bold)
        MultiLanguage_ChangeControl(QuickStart.lblStartFAT, pLanguage, Me.mlCap_StartDashboard, Me.m_CommonButtonFontSize, FontStyle.Bold)
        ' The third button label shows the software-update caption when IsValidUpdate is True, and
        ' the insert-USB prompt otherwise.
        If IsValidUpdate Then
            MultiLanguage_ChangeControl(QuickStart.lblInsertUSB, pLanguage, Me.mlCap_UpdaterStart, Me.m_CommonButtonFontSize, FontStyle.Bold)
        Else
            MultiLanguage_ChangeControl(QuickStart.lblInsertUSB, pLanguage, Me.mlCap_UpdaterInsertUSB, Me.m_CommonButtonFontSize, FontStyle.Bold)
        End If
        'status
        Select Case Me.mStatusLabelState
            Case StatusLabel.DebugModeLaunchAPP
                ' In the debug-launch state, the status label gets its caption in the status font
                ' size and weight.
                MultiLanguage_ChangeControl(QuickStart.lblStatus, pLanguage, Me.mlCap_Status_DebugModeLaunchAPP, Me.m_StatusFontSize, Me.m_StatusFontWeight)
            Case StatusLabel.DebugModeLaunchFAT
            Case StatusLabel.ErrorAPP
            Case StatusLabel.ErrorFAT
            Case StatusLabel.ErrorUPDATE
            Case StatusLabel.NormalStartAPP
            Case StatusLabel.NormalStartFAT
        End Select

        ' Replaces Environment.NewLine, which is vbCrLf on Windows, with a space to give one-line
        ' captions. Example: Swedish turns the updater caption into "Program uppdatering".
        p_mlstr_Status_FlowMeter = MultiLanguage_GetString(pLanguage, Me.mlCap_StartFlowmeter).Replace(Environment.NewLine, " ")
        p_mlstr_Status_Updater = MultiLanguage_GetString(pLanguage, Me.mlCap_UpdaterStart).Replace(Environment.NewLine, " ")
        p_mlstr_Status_Dash = MultiLanguage_GetString(pLanguage, Me.mlCap_StartDashboard).Replace(Environment.NewLine, " ")

        ' Repaints the form so the new fonts and texts appear immediately.
        QuickStart.Refresh()
    End Sub

End Class
