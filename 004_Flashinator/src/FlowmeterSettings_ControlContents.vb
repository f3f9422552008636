' Holds every user-visible caption of the updater in fourteen languages and applies whichever one
' the user selects. The constructor first reads the saved choice from marker files in a fixed
' state folder, then fills the MultiLanguageString tables, which hold one string per language
' member. MultiLanguage_ChangeControls is the entry point for a switch. It rewrites the marker
' file when needed, copies the chosen language's text into the public p_ string fields that other
' code reads, and re-captions and re-fonts the controls of UpdaterForm through the overloaded
' MultiLanguage_ChangeControl helpers. All of those helpers pick their text through
' MultiLanguage_GetString. Until the first switch, the p_ fields hold their English defaults.
Imports CButtonLib
Imports System.Windows.Forms.DataVisualization
Imports System.Drawing
Imports System.IO
Imports VB = Microsoft.VisualBasic
Imports Flashinator.My.Resources
Imports System.Text
Imports System.Threading
Imports CgosClr
Imports FormatConverter


Public Class FlowmeterSettings_ControlContents

    ''' <summary>
    ''' Current language. It starts as English, but the constructor overwrites it with whatever
    ''' FindSavedSelectedLanguage finds, and MultiLanguage_ChangeControls updates it on every call.
    ''' Only MultiLanguage_GetCurrentFont reads it. Every other helper takes the language as a
    ''' parameter instead, so those helpers work for any language regardless of this field.
    ''' </summary>
    Public mLanguage As UserLanguage = UserLanguage.English
    ''' <summary>
    ''' Starts True so that the first MultiLanguage_ChangeControls call rewrites the marker files
    ''' even when the requested language already equals mLanguage. As long as it stays True, every
    ''' call rewrites them.
    ''' </summary>
    Dim mFirstTimer As Boolean = True

    '' Global tables ---------------------
    '' Global data tractrix ... master copy
    '' Flowmeter-related data
    Public SettingsUnits_DisplayString() As String = {"", "", "", "", "kHz", "Angular Degrees",
                                      "milli", "Meters", "Meters", "Meters", "Meters",
                                       "Meters", "Inches", "Inches", "Hz", "ns"}

    ' Multi Language ---------------------------------------------------------------------------
    '' Common non-Flowmeter-related data
    Public mlCap_Language As MultiLanguageStructures.MultiLanguageString


    ''' <summary>
    ''' Captions for OK, Cancel and the reboot prompt. MultiLanguage_ChangeControls does not put
    ''' their text on any control; it resolves them only into p_mlstr_OK, p_mlstr_Cancel and
    ''' p_mlstr_Reboot. Any dialog that shows these words has to read those string fields.
    ''' </summary>
    Public mlCap_OK,
            mlCap_Cancel,
            mlCap_Reboot As MultiLanguageStructures.MultiLanguageString

    ''' <summary>
    ''' English defaults. They stay in effect until MultiLanguage_ChangeControls copies the selected
    ''' language over them, so reading them before that call yields English even when a different
    ''' language was saved.
    ''' </summary>
    Public p_mlstr_Reboot As String = "Reboot"
    Public p_mlstr_OK As String = "OK"
    Public p_mlstr_Cancel As String = "Cancel"


    Public mlCap_CheckStatus,
            mlCap_RestartSystem,
            mlCap_QuitUtility,
            mlCap_Unlock,
            mlCap_Copy,
            mlCap_UpdateSystem,
            mlCap_UpdateFlowmeter,
            mlCap_Lock,
            mlCap_StepUnlock,
            mlCap_StepUpdateOS,
            mlCap_StepCopy,
            mlCap_StepUpdateFlowmeter,
            mlCap_StepLock,
            mlCap_ForceCopy,
            mlCap_Connect,
            mlCap_Test,
            mlCap_SeriesTALLANEX,
            mlCap_WebSite,
            mlCap_Copyright,
            mlCap_Phone As MultiLanguageStructures.MultiLanguageString


    ''' <summary>
    ''' Progress messages for locking, unlocking and copying files. Set_Strings_WIZARD fills them,
    ''' and they are copied into the matching p_mlstr_UpdateStatus_ strings below whenever the
    ''' language changes.
    ''' </summary>
    Public mlCap_UpdateStatus_SysLock,
                mlCap_UpdateStatus_SysLockF,
                mlCap_UpdateStatus_SysUnLock,
                mlCap_UpdateStatus_SysUnLockF,
                mlCap_UpdateStatus_CopyingScan,
                mlCap_UpdateStatus_CopyingFiles,
                mlCap_UpdateStatus_CopyingFilesComplete,
                mlCap_UpdateStatus_CopyingFilesFiles As MultiLanguageStructures.MultiLanguageString

    ''' <summary>
    ''' Defaults shown before the first language switch. Several of them differ from the English
    ''' table entries: the table's lock text ends in " ... " and its scan text reads "Scanning For
    ''' Files". As a result, the visible wording can change on the first
    ''' MultiLanguage_ChangeControls call even when English stays selected.
    ''' </summary>
    Public p_mlstr_UpdateStatus_SysLock As String = "Locking System"
    Public p_mlstr_UpdateStatus_SysLockF As String = "Lock System Fail"
    Public p_mlstr_UpdateStatus_SysUnLock As String = "Unlocking System"
    Public p_mlstr_UpdateStatus_SysUnLockF As String = "Unlocking System Fail"
    Public p_mlstr_UpdateStatus_CopyingScan As String = "Scanning "
    Public p_mlstr_UpdateStatus_CopyingFiles As String = "Copy Files Progress "
    Public p_mlstr_UpdateStatus_CopyingFilesComplete As String = "Copy Complete "
    Public p_mlstr_UpdateStatus_CopyingFilesFiles As String = " Files"




    ''' <summary>
    ''' Texts for the flow meter reprogramming sequence (begin, erase, program, verify, exit) and
    ''' for the system update steps (DHCP, IP, subnet, firewall, time zone, restore).
    ''' Set_Strings_WIZARD fills them.
    ''' </summary>
    Public mlCap_UpdateStatus_Begin,
            mlCap_UpdateStatus_Boot,
            mlCap_UpdateStatus_SendCmd,
            mlCap_UpdateStatus_Ready,
            mlCap_UpdateStatus_EmbeddedFile,
            mlCap_UpdateStatus_Success,
            mlCap_UpdateStatus_Failed,
            mlCap_UpdateStatus_Erase,
            mlCap_UpdateStatus_Program,
            mlCap_UpdateStatus_Verify,
            mlCap_UpdateStatus_Error,
            mlCap_UpdateStatus_SuccessUpdate,
            mlCap_UpdateStatus_CritError,
            mlCap_UpdateStatus_ExitMode,
            mlCap_UpdateStatus_SystemUpdateStarted,
            mlCap_UpdateStatus_SystemFail,
            mlCap_UpdateStatus_DHCPEnabled,
            mlCap_UpdateStatus_DHCPDisabled,
            mlCap_UpdateStatus_IPSetTo,
            mlCap_UpdateStatus_SubNet,
            mlCap_UpdateStatus_Firewall,
            mlCap_UpdateStatus_Timezone,
            mlCap_UpdateStatus_SystemRestore,
            mlCap_UpdateStatus_SystemUDComplete As MultiLanguageStructures.MultiLanguageString

    ''' <summary>
    ''' Texts reported when the boot logo is replaced. They are resolved like the others, into the
    ''' p_mlCap_UpdateBootLogo_ strings.
    ''' </summary>
    Public mlCap_UpdateBootLogo_ModuleDeleted,
                mlCap_UpdateBootLogo_ModuleAdded As MultiLanguageStructures.MultiLanguageString

    ''' <summary>
    ''' English defaults for the embedded and system update messages. MultiLanguage_ChangeControls
    ''' replaces each one with the selected language's text.
    ''' </summary>
    Public p_mlstr_UpdateStatus_Begin As String = "Begin Embedded Update"
    Public p_mlstr_UpdateStatus_Boot As String = "Boot"
    Public p_mlstr_UpdateStatus_SendCmd As String = "Send Command String:"
    Public p_mlstr_UpdateStatus_Ready As String = "Ready"
    Public p_mlstr_UpdateStatus_EmbeddedFile As String = "Embedded File:"
    Public p_mlstr_UpdateStatus_Success As String = " Success"
    Public p_mlstr_UpdateStatus_Failed As String = "Update Failed !!! Timeout"
    Public p_mlstr_UpdateStatus_Erase As String = "Erase"

    Public p_mlstr_UpdateStatus_Program As String = "Program"

    Public p_mlstr_UpdateStatus_Verify As String = "Verify"
    Public p_mlstr_UpdateStatus_Error As String = "Error"
    Public p_mlstr_UpdateStatus_SuccessUpdate As String = "!Successful Embedded Update!"
    Public p_mlstr_UpdateStatus_CritError As String = "!!Critical Embedded Error - Retry!!"
    Public p_mlstr_UpdateStatus_ExitMode As String = "Exiting Reprogramming Mode"
    Public p_mlstr_UpdateStatus_SystemUpdateStarted As String = "System Update Started"
    Public p_mlstr_UpdateStatus_SystemFail As String = "System Updates Fail"
    Public p_mlstr_UpdateStatus_DHCPEnabled As String = "DHCP Enabled"
    Public p_mlstr_UpdateStatus_DHCPDisabled As String = "DHCP Disabled"
    Public p_mlstr_UpdateStatus_IPSetTo As String = "IP = "
    ''' <summary>
    ''' From here on, the string fields use the p_mlCap_ prefix instead of p_mlstr_, and
    ''' MultiLanguage_ChangeControls assigns them under these names. A search for p_mlstr_ alone
    ''' will therefore miss the subnet, firewall, time zone, restore, completion and boot logo
    ''' messages.
    ''' </summary>
    Public p_mlCap_UpdateStatus_SubNet As String = "SubNet = "
    Public p_mlCap_UpdateStatus_Firewall As String = "Firewall Updated"
    Public p_mlCap_UpdateStatus_Timezone As String = "Time Zone Updated"
    Public p_mlCap_UpdateStatus_SystemRestore As String = "System Restore Updated"
    Public p_mlCap_UpdateStatus_SystemUDComplete As String = "System Update Complete"

    ''' <summary>
    ''' Default boot logo messages. Their wording differs from the table entries ("Old Logo Deleted"
    ''' versus "Previous Boot Logo Deleted"), so the text changes once the first language switch
    ''' runs.
    ''' </summary>
    Public p_mlCap_UpdateBootLogo_ModuleDeleted As String = "Old Logo Deleted"
    Public p_mlCap_UpdateBootLogo_ModuleAdded As String = "New Logo Added"

    ''' <summary>
    ''' Font family names for Japanese, Simplified Chinese and Korean text. The helpers below read
    ''' the Japanese, Chinese and Korean fields when they branch on those languages, so changing one
    ''' of these values changes the face wherever a helper uses that field.
    ''' </summary>
    Public strFont_Jp As String = "Meiryo"
    Public strFont_Cs As String = "SimHei"
    Public strFont_Kr As String = "Gulim"
    Public strFont_En As String = "Microsoft Sans Serif"

    ''' <summary>
    ''' Builds the language state without touching any form. The saved language is read first and
    ''' then both caption tables are filled. Controls only receive translated text once
    ''' MultiLanguage_ChangeControls is called; until then they keep their designer captions.
    ''' </summary>
    Public Sub New()

        ' If the state folder or every marker file is missing, this returns English.
        mLanguage = FindSavedSelectedLanguage()

        ' Both fill methods must run before any lookup, because MultiLanguage_GetString only reads
        ' what these two methods stored in the tables.
        Set_Strings_SYSTEM()

        Set_Strings_WIZARD()

    End Sub


    ''' <summary>
    ''' Fills the tables used for control captions and general items. Each block assigns one string
    ''' to each of the fourteen members, En through Pl. MultiLanguage_GetString later picks one
    ''' member by UserLanguage, so a language left unassigned in a block would show whatever that
    ''' member holds by default.
    ''' </summary>
    Private Sub Set_Strings_SYSTEM()

        ' Every language member gets identical text, so switching language leaves this caption
        ' unchanged.
        mlCap_SeriesTALLANEX.En = "Series TALLANEX"
        mlCap_SeriesTALLANEX.De = "Series TALLANEX"
        mlCap_SeriesTALLANEX.Fr = "Series TALLANEX"
        mlCap_SeriesTALLANEX.Sp = "Series TALLANEX"
        mlCap_SeriesTALLANEX.Jp = "Series TALLANEX"
        mlCap_SeriesTALLANEX.Ru = "Series TALLANEX"
        mlCap_SeriesTALLANEX.Cs = "Series TALLANEX"
        mlCap_SeriesTALLANEX.Kr = "Series TALLANEX"
        mlCap_SeriesTALLANEX.Pg = "Series TALLANEX"
        mlCap_SeriesTALLANEX.It = "Series TALLANEX"
        mlCap_SeriesTALLANEX.Du = "Series TALLANEX"
        mlCap_SeriesTALLANEX.Sw = "Series TALLANEX"
        mlCap_SeriesTALLANEX.Nw = "Series TALLANEX"
        mlCap_SeriesTALLANEX.Pl = "Series TALLANEX"

        ' As in the block above, every language gets the same text.
        mlCap_WebSite.En = "www.flowdevices.example"
        mlCap_WebSite.De = "www.flowdevices.example"
        mlCap_WebSite.Fr = "www.flowdevices.example"
        mlCap_WebSite.Sp = "www.flowdevices.example"
        mlCap_WebSite.Jp = "www.flowdevices.example"
        mlCap_WebSite.Ru = "www.flowdevices.example"
        mlCap_WebSite.Cs = "www.flowdevices.example"
        mlCap_WebSite.Kr = "www.flowdevices.example"
        mlCap_WebSite.Pg = "www.flowdevices.example"
        mlCap_WebSite.It = "www.flowdevices.example"
        mlCap_WebSite.Du = "www.flowdevices.example"
        mlCap_WebSite.Sw = "www.flowdevices.example"
        mlCap_WebSite.Nw = "www.flowdevices.example"
        mlCap_WebSite.Pl = "www.flowdevices.example"

        ' Identical in every language. MultiLanguage_ChangeControls places it on lbl_Copyright at
        ' 10 point, and the Label overload then chooses only the font face by language.
        mlCap_Copyright.En = "©2015 Example Instruments, Inc. All rights reserved.  www.exampleinstruments.example"
        mlCap_Copyright.De = "©2015 Example Instruments, Inc. All rights reserved.  www.exampleinstruments.example"
        mlCap_Copyright.Fr = "©2015 Example Instruments, Inc. All rights reserved.  www.exampleinstruments.example"
        mlCap_Copyright.Sp = "©2015 Example Instruments, Inc. All rights reserved.  www.exampleinstruments.example"
        mlCap_Copyright.Jp = "©2015 Example Instruments, Inc. All rights reserved.  www.exampleinstruments.example"
        mlCap_Copyright.Ru = "©2015 Example Instruments, Inc. All rights reserved.  www.exampleinstruments.example"
        mlCap_Copyright.Cs = "©2015 Example Instruments, Inc. All rights reserved.  www.exampleinstruments.example"
        mlCap_Copyright.Kr = "©2015 Example Instruments, Inc. All rights reserved.  www.exampleinstruments.example"
        mlCap_Copyright.Pg = "©2015 Example Instruments, Inc. All rights reserved.  www.exampleinstruments.example"
        mlCap_Copyright.It = "©2015 Example Instruments, Inc. All rights reserved.  www.exampleinstruments.example"
        mlCap_Copyright.Du = "©2015 Example Instruments, Inc. All rights reserved.  www.exampleinstruments.example"
        mlCap_Copyright.Sw = "©2015 Example Instruments, Inc. All rights reserved.  www.exampleinstruments.example"
        mlCap_Copyright.Nw = "©2015 Example Instruments, Inc. All rights reserved.  www.exampleinstruments.example"
        mlCap_Copyright.Pl = "©2015 Example Instruments, Inc. All rights reserved.  www.exampleinstruments.example"

        ' Same value for all languages.
        mlCap_Phone.En = "555-010-0100"
        mlCap_Phone.De = "555-010-0100"
        mlCap_Phone.Fr = "555-010-0100"
        mlCap_Phone.Sp = "555-010-0100"
        mlCap_Phone.Jp = "555-010-0100"
        mlCap_Phone.Ru = "555-010-0100"
        mlCap_Phone.Cs = "555-010-0100"
        mlCap_Phone.Kr = "555-010-0100"
        mlCap_Phone.Pg = "555-010-0100"
        mlCap_Phone.It = "555-010-0100"
        mlCap_Phone.Du = "555-010-0100"
        mlCap_Phone.Sw = "555-010-0100"
        mlCap_Phone.Nw = "555-010-0100"
        mlCap_Phone.Pl = "555-010-0100"

        ' Caption of cbtnCheckStatus. It is applied at 12 point, while the other command buttons
        ' on the form get 10 point.
        mlCap_CheckStatus.En = "Check Update Status"
        mlCap_CheckStatus.De = "Aktualisierungsstatus überprüfen"
        mlCap_CheckStatus.Fr = "Consulter le statut de mise à jour"
        mlCap_CheckStatus.Sp = "Controlar estado de actualización"
        mlCap_CheckStatus.Jp = "アップデート状態のチェック"
        mlCap_CheckStatus.Ru = "Статус обновления"
        mlCap_CheckStatus.Cs = "检查更新状态"
        mlCap_CheckStatus.Kr = "업데이트 상태 확인"
        mlCap_CheckStatus.Pg = "Verificar estado de atualização"
        mlCap_CheckStatus.It = "Controlla stato aggiornamento"
        mlCap_CheckStatus.Du = "Stand van update controleren"
        mlCap_CheckStatus.Sw = "Kontrollera Uppdaterings Status"
        mlCap_CheckStatus.Nw = "Sjekk oppdateringsstatus"
        mlCap_CheckStatus.Pl = "Sprawdź stan aktualizacji"

        ' Caption of cbtnReboot at 10 point.
        mlCap_RestartSystem.En = "Restart System"
        mlCap_RestartSystem.De = "System neu starten"
        mlCap_RestartSystem.Fr = "Redémarrer le système"
        mlCap_RestartSystem.Sp = "Reiniciar el sistema"
        mlCap_RestartSystem.Jp = "システムの再起動"
        mlCap_RestartSystem.Ru = "Перезапуск системы"
        mlCap_RestartSystem.Cs = "重新启动系统"
        mlCap_RestartSystem.Kr = "시스템 다시 시작"
        mlCap_RestartSystem.Pg = "Reiniciar sistema"
        mlCap_RestartSystem.It = "Riavvia sistema"
        mlCap_RestartSystem.Du = "Systeem opnieuw opstarten"
        mlCap_RestartSystem.Sw = "Starta om System"
        mlCap_RestartSystem.Nw = "Start system på nytt"
        mlCap_RestartSystem.Pl = "Zrestartuj system"

        ' Caption of cbtnQuit. The German entry joins three words with vbCrLf, so the button shows
        ' it on three lines. The other languages are single strings with no forced breaks.
        mlCap_QuitUtility.En = "Quit Update Utility"
        mlCap_QuitUtility.De = "Aktualisierungs" & vbCrLf &
                               "Programm" & vbCrLf &
                               "Verlassen"
        mlCap_QuitUtility.Fr = "Quitter l'utilitaire de mise à jour"
        mlCap_QuitUtility.Sp = "Salir del Actualizador"
        mlCap_QuitUtility.Jp = "アップデート・ユーティリティの終了"
        mlCap_QuitUtility.Ru = "Выход из обновления"
        mlCap_QuitUtility.Cs = "退出更新实用程序"
        mlCap_QuitUtility.Kr = "업데이트 유틸리티 종료"
        mlCap_QuitUtility.Pg = "Sair do utilitário de atualização"
        mlCap_QuitUtility.It = "Termina utility aggiornamento"
        mlCap_QuitUtility.Du = "Updateprogramma sluiten"
        mlCap_QuitUtility.Sw = "Lämna Uppdaterings Läge"
        mlCap_QuitUtility.Nw = "Avslutt oppdateringsverktøy"
        mlCap_QuitUtility.Pl = "Wyjdź z narzędzia aktualizacji"

        ' Caption of cbtnEWFUnlock.
        mlCap_Unlock.En = "Unlock"
        mlCap_Unlock.De = "Entsperren"
        mlCap_Unlock.Fr = "Déverrouiller"
        mlCap_Unlock.Sp = "Desbloquear"
        mlCap_Unlock.Jp = "アンロック"
        mlCap_Unlock.Ru = "Разблокировать"
        mlCap_Unlock.Cs = "解锁"
        mlCap_Unlock.Kr = "잠금 해제"
        mlCap_Unlock.Pg = "Desbloquear"
        mlCap_Unlock.It = "Sblocca"
        mlCap_Unlock.Du = "Ontgrendelen"
        mlCap_Unlock.Sw = "Lås Upp"
        mlCap_Unlock.Nw = "Lås opp"
        mlCap_Unlock.Pl = "Odblokuj"

        ' Caption of cbtnCopy.
        mlCap_Copy.En = "Copy"
        mlCap_Copy.De = "Kopieren"
        mlCap_Copy.Fr = "Copier"
        mlCap_Copy.Sp = "Copiar"
        mlCap_Copy.Jp = "コピー"
        mlCap_Copy.Ru = "Копировать"
        mlCap_Copy.Cs = "复制"
        mlCap_Copy.Kr = "복사"
        mlCap_Copy.Pg = "Copiar"
        mlCap_Copy.It = "Copia"
        mlCap_Copy.Du = "Kopiëren"
        mlCap_Copy.Sw = "Kopiera"
        mlCap_Copy.Nw = "Kopier"
        mlCap_Copy.Pl = "Kopiuj"

        ' Caption of cbtnUpdateOS. Most Western entries embed vbCrLf to force a two-line caption.
        ' The French and Asian entries are single lines.
        mlCap_UpdateSystem.En = "Update" & vbCrLf & "System"
        mlCap_UpdateSystem.De = "System" & vbCrLf & "aktualisieren"
        mlCap_UpdateSystem.Fr = "Mettre à jour le système"
        mlCap_UpdateSystem.Sp = "Actualizar" & vbCrLf & "sistema"
        mlCap_UpdateSystem.Jp = "システムのアップデート"
        mlCap_UpdateSystem.Ru = "Обновить" & vbCrLf & "систему"
        mlCap_UpdateSystem.Cs = "更新系统"
        mlCap_UpdateSystem.Kr = "시스템 업데이트"
        mlCap_UpdateSystem.Pg = "Atualizar" & vbCrLf & "sistema"
        mlCap_UpdateSystem.It = "Aggiornamento" & vbCrLf & "sistema"
        mlCap_UpdateSystem.Du = "Systeem" & vbCrLf & "bijwerken"
        mlCap_UpdateSystem.Sw = "Uppdatera" & vbCrLf & "System"
        mlCap_UpdateSystem.Nw = "Oppdater" & vbCrLf & "system"
        mlCap_UpdateSystem.Pl = "Zaktualizuj" & vbCrLf & "System"

        ' Caption of cbtn_DSP_StartReprogram. German splits into three lines, and Italian splits
        ' into two with an abbreviated second line, which keeps the longer words within the
        ' 10-point button.
        mlCap_UpdateFlowmeter.En = "Update" & vbCrLf & "Flow Meter"
        mlCap_UpdateFlowmeter.De = "Durchfluss-" & vbCrLf &
                                   "Messgerät" & vbCrLf &
                                   "Aktualisieren"
        mlCap_UpdateFlowmeter.Fr = "Mettre à jour du débitmètre"
        mlCap_UpdateFlowmeter.Sp = "Actualizar" & vbCrLf & "caudalímetro"
        mlCap_UpdateFlowmeter.Jp = "流量計を更新"
        mlCap_UpdateFlowmeter.Ru = "Обновить" & vbCrLf & "расходомер"
        mlCap_UpdateFlowmeter.Cs = "更新流量计"
        mlCap_UpdateFlowmeter.Kr = "유량계 업데이트"
        mlCap_UpdateFlowmeter.Pg = "Atualize medidor de vazão"
        mlCap_UpdateFlowmeter.It = "Aggiornamento" & vbCrLf &
                                   "mis. di portata"
        mlCap_UpdateFlowmeter.Du = "Werk" & vbCrLf & "flowmeter"
        mlCap_UpdateFlowmeter.Sw = "Uppdatera" & vbCrLf & "Flödesmätare"
        mlCap_UpdateFlowmeter.Nw = "Oppdater" & vbCrLf & "Flowmeter"
        mlCap_UpdateFlowmeter.Pl = "Zaktualizuj" & vbCrLf & "przepływomierz"

        ' Caption of cbtnLock. The French entry carries the English word.
        mlCap_Lock.En = "Lock"
        mlCap_Lock.De = "Sperren"
        mlCap_Lock.Fr = "Lock"
        mlCap_Lock.Sp = "Bloquear"
        mlCap_Lock.Jp = "ロック"
        mlCap_Lock.Ru = "Заблокировать"
        mlCap_Lock.Cs = "锁定"
        mlCap_Lock.Kr = "잠금"
        mlCap_Lock.Pg = "Bloquear"
        mlCap_Lock.It = "Blocca"
        mlCap_Lock.Du = "Vergrendelen"
        mlCap_Lock.Sw = "Lås"
        mlCap_Lock.Nw = "Lås"
        mlCap_Lock.Pl = "Zablokuj"

        ' Not placed on a control here. MultiLanguage_ChangeControls only copies the selected
        ' member into p_mlstr_OK.
        mlCap_OK.En = "OK"
        mlCap_OK.De = "OK"
        mlCap_OK.Fr = "OK"
        mlCap_OK.Sp = "OK"
        mlCap_OK.Jp = "OK"
        mlCap_OK.Ru = "OK"
        mlCap_OK.Cs = "OK"
        mlCap_OK.Kr = "OK"
        mlCap_OK.Pg = "OK"
        mlCap_OK.It = "OK"
        mlCap_OK.Du = "OK"
        mlCap_OK.Sw = "OK"
        mlCap_OK.Nw = "OK"
        mlCap_OK.Pl = "OK"

        ' Same in every language. It is resolved into p_mlstr_Cancel only.
        mlCap_Cancel.En = "CANCEL"
        mlCap_Cancel.De = "CANCEL"
        mlCap_Cancel.Fr = "CANCEL"
        mlCap_Cancel.Sp = "CANCEL"
        mlCap_Cancel.Jp = "CANCEL"
        mlCap_Cancel.Ru = "CANCEL"
        mlCap_Cancel.Cs = "CANCEL"
        mlCap_Cancel.Kr = "CANCEL"
        mlCap_Cancel.Pg = "CANCEL"
        mlCap_Cancel.It = "CANCEL"
        mlCap_Cancel.Du = "CANCEL"
        mlCap_Cancel.Sw = "CANCEL"
        mlCap_Cancel.Nw = "CANCEL"
        mlCap_Cancel.Pl = "CANCEL"

        ' Two parts separated by a blank line (two vbCrLf): a status line, then an instruction.
        ' The whole text is copied into p_mlstr_Reboot.
        mlCap_Reboot.En = "Reboot Required" & vbCrLf & vbCrLf & "Remove USB Drive then Press OK to Reboot"
        mlCap_Reboot.De = "Neustart erforderlich" & vbCrLf & vbCrLf &
                          "Entfernen USB-Laufwerk und drücken Sie OK, um einen Neustart"
        mlCap_Reboot.Fr = "Redémarrez requise" & vbCrLf & vbCrLf &
                          "Retirez clé USB puis appuyez sur OK pour redémarrer"
        mlCap_Reboot.Sp = "Reinicie Requerido" & vbCrLf & vbCrLf &
                          "Retire la unidad USB y luego presione OK para reiniciar"
        mlCap_Reboot.Jp = "必須のリブートする" & vbCrLf & vbCrLf &
                          "その後、[OK]を押して、再起動するUSBドライブを削除する"
        mlCap_Reboot.Ru = "требуется перезагрузка" & vbCrLf & vbCrLf &
                          "Удалить USB Drive затем нажмите кнопку OK Перезагрузка"
        mlCap_Reboot.Cs = "要重新启动" & vbCrLf & vbCrLf & "删除USB驱动器，然后按OK键重新启动"
        mlCap_Reboot.Kr = "재부팅 필수" & vbCrLf & vbCrLf & "다음을 눌러 'OK'다시 부팅 USB 드라이브를 제거"
        mlCap_Reboot.Pg = "Reinicie Obrigatório" & vbCrLf & vbCrLf & "Remover USB Drive, em seguida, Pressione OK para reiniciar"
        mlCap_Reboot.It = "Riavviare Obbligatorio" & vbCrLf & vbCrLf & "Rimuovere Drive USB quindi premere OK per riavviare"
        mlCap_Reboot.Du = "Opnieuw opstarten" & vbCrLf & vbCrLf & "Verwijder USB Drive en druk op OK om te herstarten"
        mlCap_Reboot.Sw = "Reboot Required" & vbCrLf & vbCrLf & "Ta bort USB-enhet och tryck på OK för att starta om"
        mlCap_Reboot.Nw = "Reboot Påkrevd" & vbCrLf & vbCrLf & "Fjern USB Drive deretter Trykk OK for å Reboot"
        mlCap_Reboot.Pl = "Wymagany restart" & vbCrLf & vbCrLf &
                          "Wyjmij dysk USB, a następnie przycisk 'OK', aby ponownie uruchomić"

        ' The step captions go on the tcheck_ step check boxes at 12 point bold. The French
        ' entries surround the step number with ChrW(160), a non-breaking space, so "Étape", the
        ' number and the colon cannot be split across lines when the caption wraps.
        mlCap_StepUnlock.En = "Step 1: Unlock System (Reboot)"
        mlCap_StepUnlock.De = "Schritt 1: System entsperren (Neustart)"
        mlCap_StepUnlock.Fr = "Étape" & ChrW(160) & "1" & ChrW(160) & ": Déverrouiller le système (réamorcer)"
        mlCap_StepUnlock.Sp = "Paso 1: Desbloquear sistema (reiniciar)"
        mlCap_StepUnlock.Jp = "ステップ１：システムのアンロック（リブート)"
        mlCap_StepUnlock.Ru = "Шаг 1: Разблок. систему (Перезагрузка)"
        mlCap_StepUnlock.Cs = "步骤 1： 解锁系统（重新启动）"
        mlCap_StepUnlock.Kr = "1단계: 시스템 잠금 해제(다시 부팅)"
        mlCap_StepUnlock.Pg = "Etapa 1: Desbloquear o sistema (reiniciar)"
        mlCap_StepUnlock.It = "Fase 1: Sblocco sistema (Riavvio)"
        mlCap_StepUnlock.Du = "Stap 1: Systeem ontgrendelen (opnieuw opstarten)"
        mlCap_StepUnlock.Sw = "Steg 1: Lås Upp System (Omstart)"
        mlCap_StepUnlock.Nw = "Trinn 1: Lås opp system (omstart)"
        mlCap_StepUnlock.Pl = "Krok 1: Odblokuj system (ponowne uruchomienie)"

        ' Second step caption, shown on tcheck_UpdateOSStep.
        mlCap_StepUpdateOS.En = "Step 2: Update System (Reboot)"
        mlCap_StepUpdateOS.De = "Schritt 2: System aktualisieren (Neustart)"
        mlCap_StepUpdateOS.Fr = "Étape" & ChrW(160) & "2" & ChrW(160) & ": Mettre à jour le système (réamorcer)"
        mlCap_StepUpdateOS.Sp = "Paso 2: Actualizar sistema (reiniciar)"
        mlCap_StepUpdateOS.Jp = "ステップ2：システムのアップデート（リブート)"
        mlCap_StepUpdateOS.Ru = "Шаг 2: Обновите систему (Перезагрузка)"
        mlCap_StepUpdateOS.Cs = "步骤2： 更新系统"
        mlCap_StepUpdateOS.Kr = "2단계: 시스템 업데이트"
        mlCap_StepUpdateOS.Pg = "Etapa 2: Atualizar sistema (reiniciar)"
        mlCap_StepUpdateOS.It = "Fase 2: Aggiornamento sistema (Riavvio)"
        mlCap_StepUpdateOS.Du = "Stap 2: Systeem bijwerken (opnieuw opstarten)"
        mlCap_StepUpdateOS.Sw = "Steg 2: Uppdatera System (Omstart)"
        mlCap_StepUpdateOS.Nw = "Trinn 2: Oppdater system (omstart)"
        mlCap_StepUpdateOS.Pl = "Krok 2: Zaktualizuj system"

        ' Third step caption, shown on tcheck_CopyStep.
        mlCap_StepCopy.En = "Step 3: Copy Updated Files"
        mlCap_StepCopy.De = "Schritt 3: Aktualisierungsdateien kopieren"
        mlCap_StepCopy.Fr = "Étape" & ChrW(160) & "3" & ChrW(160) & ": Copier les fichiers de mise à jour"
        mlCap_StepCopy.Sp = "Paso 3: Copiar archivos de actualización"
        mlCap_StepCopy.Jp = "ステップ3：アップデート・ファイルのコピー"
        mlCap_StepCopy.Ru = "Шаг 3: Копировать обновления"
        mlCap_StepCopy.Cs = "步骤 3： 复制更新文件"
        mlCap_StepCopy.Kr = "3단계: 업데이트 파일 복사"
        mlCap_StepCopy.Pg = "Etapa 3: Copiar arquivos atualizados"
        mlCap_StepCopy.It = "Fase 3: Copia file aggiornamento"
        mlCap_StepCopy.Du = "Stap 3: Updatebestanden kopiëren"
        mlCap_StepCopy.Sw = "Steg 3: Kopiera Uppdaterings Filer"
        mlCap_StepCopy.Nw = "Trinn 3: Kopier oppdaterte filer"
        mlCap_StepCopy.Pl = "Krok 3: Skopiuj pliki aktualizacji"

        ' Fourth step caption, shown on tcheck_UpdateFlowmeterStep.
        mlCap_StepUpdateFlowmeter.En = "Step 4: Update Flow Meter"
        mlCap_StepUpdateFlowmeter.De = "Schritt 4: Durchflussmesser aktualisieren"
        mlCap_StepUpdateFlowmeter.Fr = "Étape" & ChrW(160) & "4" & ChrW(160) & ": Mettre à jour du débitmètre"
        mlCap_StepUpdateFlowmeter.Sp = "Paso 4: Actualizar caudalímetro"
        mlCap_StepUpdateFlowmeter.Jp = "ステップ4：流量計を"
        mlCap_StepUpdateFlowmeter.Ru = "Шаг 4: Обновить расходомер"
        mlCap_StepUpdateFlowmeter.Cs = "步骤4： 更新流量计（重新启动）"
        mlCap_StepUpdateFlowmeter.Kr = "4단계: 유량계 업데이트(다시 부팅)"
        mlCap_StepUpdateFlowmeter.Pg = "Etapa 4: Atualize medidor de vazão"
        mlCap_StepUpdateFlowmeter.It = "Fase 4: Aggiornamento del misuratore di portata"
        mlCap_StepUpdateFlowmeter.Du = "Stap 4: Werk flowmeter"
        mlCap_StepUpdateFlowmeter.Sw = "Steg 4: Uppdatera Flödesmätare"
        mlCap_StepUpdateFlowmeter.Nw = "Trinn 4: Oppdater Flowmeter"
        mlCap_StepUpdateFlowmeter.Pl = "Krok 4: Zaktualizuj przepływomierz (ponowne uruchomienie)"

        ' Fifth step caption, shown on tcheck_LockStep.
        mlCap_StepLock.En = "Step 5: Lock System (Reboot)"
        mlCap_StepLock.De = "Schritt 5: System sperren (Neustart)"
        mlCap_StepLock.Fr = "Étape" & ChrW(160) & "5" & ChrW(160) & ": Verrouiller le système (réamorcer)"
        mlCap_StepLock.Sp = "Paso 5: Bloquear sistema (reiniciar)"
        mlCap_StepLock.Jp = "ステップ5：システムのロック（リブート）"
        mlCap_StepLock.Ru = "Шаг 5: Блок. систему (Перезагрузка)"
        mlCap_StepLock.Cs = "步骤 5： 锁定系统（重新启动）"
        mlCap_StepLock.Kr = "5단계: 시스템 잠금(다시 부팅)"
        mlCap_StepLock.Pg = "Etapa 5: Bloquear o sistema (reiniciar)"
        mlCap_StepLock.It = "Fase 5: Blocco sistema (Riavvio)"
        mlCap_StepLock.Du = "Stap 5: Systeem vergrendelen (opnieuw opstarten)"
        mlCap_StepLock.Sw = "Steg 5: Lås System (Omstart)"
        mlCap_StepLock.Nw = "Trinn 5: Lås system (omstart)"
        mlCap_StepLock.Pl = "Krok 5: Zablokuj system (ponowne uruchomienie)"

        ' Caption of tchkCopyAllFiles at 12 point regular. The German entry closes its quotation
        ' with Chr(34) because a bare double quote would end the Visual Basic string literal.
        mlCap_ForceCopy.En = "Force Copy All Files"
        mlCap_ForceCopy.De = "Alle Dateien mit „Force Copy" & Chr(34) & " kopieren"
        mlCap_ForceCopy.Fr = "Forcer la copie de tous les fichiers"
        mlCap_ForceCopy.Sp = "Forzar copia de todos los archivos"
        mlCap_ForceCopy.Jp = "全ファイルのコピー"
        mlCap_ForceCopy.Ru = "Копировать все файлы"
        mlCap_ForceCopy.Cs = "强制复制所有文件"
        mlCap_ForceCopy.Kr = "모든 파일 강제 복사"
        mlCap_ForceCopy.Pg = "Forçar copiar todos os arquivos"
        mlCap_ForceCopy.It = "Forza copia di tutti file"
        mlCap_ForceCopy.Du = "Alle bestanden geforceerd kopiëren"
        mlCap_ForceCopy.Sw = "Tvinga Kopiera alla Filer"
        mlCap_ForceCopy.Nw = "Tving kopiering av alle filer"
        mlCap_ForceCopy.Pl = "Wymuś kopiowanie wszystkich plików"

        ' Caption of cbtnCommConnect at 12 point.
        mlCap_Connect.En = "Connect"
        mlCap_Connect.De = "Verbinden"
        mlCap_Connect.Fr = "Connecter"
        mlCap_Connect.Sp = "Conectar"
        mlCap_Connect.Jp = "接続"
        mlCap_Connect.Ru = "Соедининение"
        mlCap_Connect.Cs = "连接"
        mlCap_Connect.Kr = "연결"
        mlCap_Connect.Pg = "Conectar"
        mlCap_Connect.It = "Connetti"
        mlCap_Connect.Du = "Verbinding maken"
        mlCap_Connect.Sw = "Anslut"
        mlCap_Connect.Nw = "Koble til"
        mlCap_Connect.Pl = "Połącz"

        mlCap_Test.En = "Test"
        mlCap_Test.De = "Testen"
        mlCap_Test.Fr = "Tester"
        mlCap_Test.Sp = "Probar"
        mlCap_Test.Jp = "Test"
        mlCap_Test.Ru = "Test"
        mlCap_Test.Cs = "测试通信"
        mlCap_Test.Kr = "통신 테스트"
        mlCap_Test.Pg = "Testar"
        mlCap_Test.It = "Test"
        mlCap_Test.Du = "Testen"
        mlCap_Test.Sw = "Testa"
        mlCap_Test.Nw = "Test"
        mlCap_Test.Pl = "Sprawdź"


    End Sub


    ''' <summary>
    ''' Fills the status message tables. Unlike most captions from Set_Strings_SYSTEM, none of these
    ''' is put on a control by MultiLanguage_ChangeControls. Each one is only resolved into a
    ''' p_mlstr_ or p_mlCap_ string field for other code to display.
    ''' </summary>
    Private Sub Set_Strings_WIZARD()

        ' Resolved into p_mlstr_UpdateStatus_SysLock. Most entries end with an ellipsis and some
        ' with an extra space, and that spacing is copied as is.
        mlCap_UpdateStatus_SysLock.En = "Locking System ... "
        mlCap_UpdateStatus_SysLock.De = "System wird gesperrt ..."
        mlCap_UpdateStatus_SysLock.Fr = "Verrouillage du système ..."
        mlCap_UpdateStatus_SysLock.Sp = "Bloqueando el sistema ..."
        mlCap_UpdateStatus_SysLock.Jp = "ロック中のシステム ... "
        mlCap_UpdateStatus_SysLock.Ru = "Выполняется блокирование системы …"
        mlCap_UpdateStatus_SysLock.Cs = "正在锁定系统 ... "
        mlCap_UpdateStatus_SysLock.Kr = "시스템을 잠그는 중..."
        mlCap_UpdateStatus_SysLock.Pg = "Bloqueando o sistema ..."
        mlCap_UpdateStatus_SysLock.It = "Bloccaggio sistema ..."
        mlCap_UpdateStatus_SysLock.Du = "Systeem wordt vergrendeld ..."
        mlCap_UpdateStatus_SysLock.Sw = "Låser System ..."
        mlCap_UpdateStatus_SysLock.Nw = "Låser system ..."
        mlCap_UpdateStatus_SysLock.Pl = "Włączam blokadę systemu … "

        ' The Russian entry builds its single quotes with Chr(39). Inside a Visual Basic string a
        ' literal apostrophe would give the same text.
        mlCap_UpdateStatus_SysLockF.En = "Locking System FAILED"
        mlCap_UpdateStatus_SysLockF.De = "EWF-Fehler sperren"
        mlCap_UpdateStatus_SysLockF.Fr = "Échec de verrouillage EWF"
        mlCap_UpdateStatus_SysLockF.Sp = "Bloquear fallo de EWF"
        mlCap_UpdateStatus_SysLockF.Jp = "EWFの失敗をロック"
        mlCap_UpdateStatus_SysLockF.Ru = "Сбой операции " & Chr(39) & "Блок. EWF" & Chr(39) & " "
        mlCap_UpdateStatus_SysLockF.Cs = "锁定系统已失败"
        mlCap_UpdateStatus_SysLockF.Kr = "시스템 잠금 실패"
        mlCap_UpdateStatus_SysLockF.Pg = "Falha ao bloquear EWF"
        mlCap_UpdateStatus_SysLockF.It = "Blocco EWF non riuscito"
        mlCap_UpdateStatus_SysLockF.Du = "EWF vergrendelen mislukt"
        mlCap_UpdateStatus_SysLockF.Sw = "Lås EWF Fail"
        mlCap_UpdateStatus_SysLockF.Nw = "Lås EWF-feil"
        mlCap_UpdateStatus_SysLockF.Pl = "Blokowanie systemu NIE POWIODŁO SIĘ"

        ' Resolved into p_mlstr_UpdateStatus_SysUnLock.
        mlCap_UpdateStatus_SysUnLock.En = "Unlocking System ..."
        mlCap_UpdateStatus_SysUnLock.De = "System wird entsperrt ..."
        mlCap_UpdateStatus_SysUnLock.Fr = "Déverrouillage du système ..."
        mlCap_UpdateStatus_SysUnLock.Sp = "Desbloqueando el sistema ..."
        mlCap_UpdateStatus_SysUnLock.Jp = "解錠中のシステム ..."
        mlCap_UpdateStatus_SysUnLock.Ru = "Выполняется разблокирование системы"
        mlCap_UpdateStatus_SysUnLock.Cs = "正在解锁系统..."
        mlCap_UpdateStatus_SysUnLock.Kr = "시스템 잠금 해제 중..."
        mlCap_UpdateStatus_SysUnLock.Pg = "Desbloqueando o sistema..."
        mlCap_UpdateStatus_SysUnLock.It = "Sblocco sistema ..."
        mlCap_UpdateStatus_SysUnLock.Du = "Systeem wordt ontgrendeld ..."
        mlCap_UpdateStatus_SysUnLock.Sw = "Lås Upp System ..."
        mlCap_UpdateStatus_SysUnLock.Nw = "Låser opp system ..."
        mlCap_UpdateStatus_SysUnLock.Pl = "Odblokowuję system …"

        ' The Chinese, Korean and Polish members hold the English text, so those languages see
        ' English for this message.
        mlCap_UpdateStatus_SysUnLockF.En = "Unlocking System FAILED"
        mlCap_UpdateStatus_SysUnLockF.De = "HORM-Fehler deaktivieren"
        mlCap_UpdateStatus_SysUnLockF.Fr = "Échec de désactivation de HORM"
        mlCap_UpdateStatus_SysUnLockF.Sp = "Deshabilitar fallo de HORM"
        mlCap_UpdateStatus_SysUnLockF.Jp = "HORMフェイルが不能です"
        mlCap_UpdateStatus_SysUnLockF.Ru = "Сбой операции " & Chr(39) & "Откл HORM" & Chr(39)
        mlCap_UpdateStatus_SysUnLockF.Cs = "Unlocking System FAILED"
        mlCap_UpdateStatus_SysUnLockF.Kr = "Unlocking System FAILED"
        mlCap_UpdateStatus_SysUnLockF.Pg = "Falha ao desativar HORM"
        mlCap_UpdateStatus_SysUnLockF.It = "Disabilitazione HORM non riuscita"
        mlCap_UpdateStatus_SysUnLockF.Du = "HORM uitschakelen mislukt"
        mlCap_UpdateStatus_SysUnLockF.Sw = "Stäng av HORM Fail"
        mlCap_UpdateStatus_SysUnLockF.Nw = "Deaktiver HORM-feil"
        mlCap_UpdateStatus_SysUnLockF.Pl = "Unlocking System FAILED"

        ' Resolved into p_mlstr_UpdateStatus_CopyingScan.
        mlCap_UpdateStatus_CopyingScan.En = "Scanning For Files"
        mlCap_UpdateStatus_CopyingScan.De = "Dateien werden gesucht"
        mlCap_UpdateStatus_CopyingScan.Fr = "Recherche de fichiers"
        mlCap_UpdateStatus_CopyingScan.Sp = "Buscando archivos"
        mlCap_UpdateStatus_CopyingScan.Jp = "ファイルのスキャニング"
        mlCap_UpdateStatus_CopyingScan.Ru = "Выполняется поиск файлов"
        mlCap_UpdateStatus_CopyingScan.Cs = "正在扫描文件... "
        mlCap_UpdateStatus_CopyingScan.Kr = "파일 스캔 중... "
        mlCap_UpdateStatus_CopyingScan.Pg = "Buscando arquivos"
        mlCap_UpdateStatus_CopyingScan.It = "Scansione file"
        mlCap_UpdateStatus_CopyingScan.Du = "Bestanden worden gezocht"
        mlCap_UpdateStatus_CopyingScan.Sw = "Söker efter filer"
        mlCap_UpdateStatus_CopyingScan.Nw = "Skanner etter filer"
        mlCap_UpdateStatus_CopyingScan.Pl = "Skanowanie w poszukiwaniu plików … "

        ' Every entry ends in one or two spaces, so whatever follows it in a progress line is
        ' separated from the text. The Chinese, Korean and Polish entries carry two.
        mlCap_UpdateStatus_CopyingFiles.En = "Copy Files Progress "
        mlCap_UpdateStatus_CopyingFiles.De = "Kopierfortschritt "
        mlCap_UpdateStatus_CopyingFiles.Fr = "Progression de la copie "
        mlCap_UpdateStatus_CopyingFiles.Sp = "Progreso de copiado "
        mlCap_UpdateStatus_CopyingFiles.Jp = "コピーの進行度 "
        mlCap_UpdateStatus_CopyingFiles.Ru = "Состояние копирования "
        mlCap_UpdateStatus_CopyingFiles.Cs = "复制进度  "
        mlCap_UpdateStatus_CopyingFiles.Kr = "복사 진행률  "
        mlCap_UpdateStatus_CopyingFiles.Pg = "Progresso da cópia "
        mlCap_UpdateStatus_CopyingFiles.It = "Avanzamento copia "
        mlCap_UpdateStatus_CopyingFiles.Du = "Voortgang van kopieerproces "
        mlCap_UpdateStatus_CopyingFiles.Sw = "Kopiera händelseförlopp "
        mlCap_UpdateStatus_CopyingFiles.Nw = "Kopieringsfremgang "
        mlCap_UpdateStatus_CopyingFiles.Pl = "Postęp kopiowania  "

        ' Trailing spaces as in the progress text, carried into
        ' p_mlstr_UpdateStatus_CopyingFilesComplete.
        mlCap_UpdateStatus_CopyingFilesComplete.En = "Copy Files Complete "
        mlCap_UpdateStatus_CopyingFilesComplete.De = "Kopieren abgeschlossen "
        mlCap_UpdateStatus_CopyingFilesComplete.Fr = "Copie terminée "
        mlCap_UpdateStatus_CopyingFilesComplete.Sp = "Copia completada "
        mlCap_UpdateStatus_CopyingFilesComplete.Jp = "コピー完了 "
        mlCap_UpdateStatus_CopyingFilesComplete.Ru = "Копирование завершено "
        mlCap_UpdateStatus_CopyingFilesComplete.Cs = "复制完成  "
        mlCap_UpdateStatus_CopyingFilesComplete.Kr = "복사 완료  "
        mlCap_UpdateStatus_CopyingFilesComplete.Pg = "Cópia concluída "
        mlCap_UpdateStatus_CopyingFilesComplete.It = "Copia completa "
        mlCap_UpdateStatus_CopyingFilesComplete.Du = "Kopieerproces voltooid "
        mlCap_UpdateStatus_CopyingFilesComplete.Sw = "Kopiering färdig "
        mlCap_UpdateStatus_CopyingFilesComplete.Nw = "Kopiering fullført "
        mlCap_UpdateStatus_CopyingFilesComplete.Pl = "Kopiowanie zakończone "

        ' Every entry starts with a space. Appending it directly after a count such as 12 gives
        ' "12 Files" rather than "12Files".
        mlCap_UpdateStatus_CopyingFilesFiles.En = " Files"
        mlCap_UpdateStatus_CopyingFilesFiles.De = " Dateien"
        mlCap_UpdateStatus_CopyingFilesFiles.Fr = " Fichiers"
        mlCap_UpdateStatus_CopyingFilesFiles.Sp = " Archivos"
        mlCap_UpdateStatus_CopyingFilesFiles.Jp = " ファイル"
        mlCap_UpdateStatus_CopyingFilesFiles.Ru = " Файлы"
        mlCap_UpdateStatus_CopyingFilesFiles.Cs = " 文件"
        mlCap_UpdateStatus_CopyingFilesFiles.Kr = " 파일"
        mlCap_UpdateStatus_CopyingFilesFiles.Pg = " Arquivos"
        mlCap_UpdateStatus_CopyingFilesFiles.It = " File"
        mlCap_UpdateStatus_CopyingFilesFiles.Du = " Bestanden"
        mlCap_UpdateStatus_CopyingFilesFiles.Sw = " Filer"
        mlCap_UpdateStatus_CopyingFilesFiles.Nw = " Filer"
        mlCap_UpdateStatus_CopyingFilesFiles.Pl = " Pliki"

        ' Resolved into p_mlstr_UpdateStatus_Begin.
        mlCap_UpdateStatus_Begin.En = "Begin Embedded Update"
        mlCap_UpdateStatus_Begin.De = "Eingebettete-Aktualisierung starten"
        mlCap_UpdateStatus_Begin.Fr = "Débuter la mise à jour intégrée"
        mlCap_UpdateStatus_Begin.Sp = "Comenzar la actualización integrada"
        mlCap_UpdateStatus_Begin.Jp = "埋め込みアップデート開始"
        mlCap_UpdateStatus_Begin.Ru = "Начать встроенное обновление"
        mlCap_UpdateStatus_Begin.Cs = "开始内嵌的更新"
        mlCap_UpdateStatus_Begin.Kr = "내장 업데이트 시작"
        mlCap_UpdateStatus_Begin.Pg = "Iniciar atualização embebida"
        mlCap_UpdateStatus_Begin.It = "Inizia aggiornamento incorporato"
        mlCap_UpdateStatus_Begin.Du = "Ingesloten update starten"
        mlCap_UpdateStatus_Begin.Sw = "Börja Inbäddad Uppdatering"
        mlCap_UpdateStatus_Begin.Nw = "Begynn innebygd oppdatering"
        mlCap_UpdateStatus_Begin.Pl = "Uruchom zainstalowaną aktualizację"

        ' Resolved into p_mlstr_UpdateStatus_Boot.
        mlCap_UpdateStatus_Boot.En = "Boot"
        mlCap_UpdateStatus_Boot.De = "Hochfahren"
        mlCap_UpdateStatus_Boot.Fr = "Amorcer"
        mlCap_UpdateStatus_Boot.Sp = "Arranque"
        mlCap_UpdateStatus_Boot.Jp = "ブート"
        mlCap_UpdateStatus_Boot.Ru = "Загрузка"
        mlCap_UpdateStatus_Boot.Cs = "启动"
        mlCap_UpdateStatus_Boot.Kr = "부팅"
        mlCap_UpdateStatus_Boot.Pg = "Iniciar"
        mlCap_UpdateStatus_Boot.It = "Avvio"
        mlCap_UpdateStatus_Boot.Du = "Opstarten"
        mlCap_UpdateStatus_Boot.Sw = "Starta"
        mlCap_UpdateStatus_Boot.Nw = "Oppstart"
        mlCap_UpdateStatus_Boot.Pl = "Uruchom"

        ' Most entries end with a colon; the French one has a non-breaking space before it. The
        ' Swedish entry instead wraps the phrase in Chr(34) quotes and has no colon.
        mlCap_UpdateStatus_SendCmd.En = "Send Command String:"
        mlCap_UpdateStatus_SendCmd.De = "Befehlszeichenfolge senden:"
        mlCap_UpdateStatus_SendCmd.Fr = "Envoyer la chaîne de commande" & ChrW(160) & ":"
        mlCap_UpdateStatus_SendCmd.Sp = "Enviar secuencia de comandos:"
        mlCap_UpdateStatus_SendCmd.Jp = "コマンド文字列を送信します。"
        mlCap_UpdateStatus_SendCmd.Ru = "Отправить командной строки:"
        mlCap_UpdateStatus_SendCmd.Cs = "发送命令字符串："
        mlCap_UpdateStatus_SendCmd.Kr = "명령 문자열 전송:"
        mlCap_UpdateStatus_SendCmd.Pg = "Enviar sequência de comando:"
        mlCap_UpdateStatus_SendCmd.It = "Invia stringa comandi:"
        mlCap_UpdateStatus_SendCmd.Du = "Commando verzenden:"
        mlCap_UpdateStatus_SendCmd.Sw = "Sänd till " & Chr(34) & "Command String" & Chr(34)
        mlCap_UpdateStatus_SendCmd.Nw = "Send kommandostreng:"
        mlCap_UpdateStatus_SendCmd.Pl = "Prześlij ciąg polecenia:"

        ' Every entry starts with a space, unlike the English default " Ready" field which already
        ' had one, so the spacing is unchanged after a switch.
        mlCap_UpdateStatus_Ready.En = " Ready"
        mlCap_UpdateStatus_Ready.De = " Bereit"
        mlCap_UpdateStatus_Ready.Fr = " Prêt"
        mlCap_UpdateStatus_Ready.Sp = " Listo"
        mlCap_UpdateStatus_Ready.Jp = " 用意完了"
        mlCap_UpdateStatus_Ready.Ru = " Готов"
        mlCap_UpdateStatus_Ready.Cs = " 就绪"
        mlCap_UpdateStatus_Ready.Kr = " 준비"
        mlCap_UpdateStatus_Ready.Pg = " Pronto"
        mlCap_UpdateStatus_Ready.It = " Pronto"
        mlCap_UpdateStatus_Ready.Du = " Klaar"
        mlCap_UpdateStatus_Ready.Sw = " Färdig"
        mlCap_UpdateStatus_Ready.Nw = " Klar"
        mlCap_UpdateStatus_Ready.Pl = " Gotowe"

        ' Resolved into p_mlstr_UpdateStatus_EmbeddedFile. The English table text adds "Checksums"
        ' compared with the default.
        mlCap_UpdateStatus_EmbeddedFile.En = "Embedded File Checksums:"
        mlCap_UpdateStatus_EmbeddedFile.De = "Eingebettete-Datei-Checksums:"
        mlCap_UpdateStatus_EmbeddedFile.Fr = "Sommes de contrôle de fichier intégré" & ChrW(160) & ":"
        mlCap_UpdateStatus_EmbeddedFile.Sp = "Suma de verificación del archivo integrado:"
        mlCap_UpdateStatus_EmbeddedFile.Jp = "埋め込みファイルの統合:"
        mlCap_UpdateStatus_EmbeddedFile.Ru = "Контр. суммы встроенных файлов:"
        mlCap_UpdateStatus_EmbeddedFile.Cs = "内嵌文件校验和："
        mlCap_UpdateStatus_EmbeddedFile.Kr = "내장 파일 체크섬:"
        mlCap_UpdateStatus_EmbeddedFile.Pg = "Checksums de arquivos embebidos:"
        mlCap_UpdateStatus_EmbeddedFile.It = "Checksum file incorporate:"
        mlCap_UpdateStatus_EmbeddedFile.Du = "Controlesom ingesloten bestand:"
        mlCap_UpdateStatus_EmbeddedFile.Sw = "Inbäddad " & Chr(34) & "File Checksums" & Chr(34)
        mlCap_UpdateStatus_EmbeddedFile.Nw = "Sjekksum for innebygd fil:"
        mlCap_UpdateStatus_EmbeddedFile.Pl = "Zapisane sumy kontrolne pliku:"

        ' Every entry ends in a space, whereas the default p_mlstr_UpdateStatus_Success begins
        ' with one. The position of that space therefore moves after the first language switch.
        mlCap_UpdateStatus_Success.En = "Success "
        mlCap_UpdateStatus_Success.De = "Erfolg "
        mlCap_UpdateStatus_Success.Fr = "Réussite "
        mlCap_UpdateStatus_Success.Sp = "Éxito "
        mlCap_UpdateStatus_Success.Jp = "成功 "
        mlCap_UpdateStatus_Success.Ru = "Успех "
        mlCap_UpdateStatus_Success.Cs = "成功 "
        mlCap_UpdateStatus_Success.Kr = "성공 "
        mlCap_UpdateStatus_Success.Pg = "Sucesso "
        mlCap_UpdateStatus_Success.It = "Riuscito "
        mlCap_UpdateStatus_Success.Du = "Gelukt "
        mlCap_UpdateStatus_Success.Sw = "Lyckades "
        mlCap_UpdateStatus_Success.Nw = "Vellykket "
        mlCap_UpdateStatus_Success.Pl = "Powodzenie "

        ' Resolved into p_mlstr_UpdateStatus_Failed.
        mlCap_UpdateStatus_Failed.En = "Update Failed !!! Timeout"
        mlCap_UpdateStatus_Failed.De = "Aktualisierung fehlgeschlagen! Zeitüberschreitung"
        mlCap_UpdateStatus_Failed.Fr = "Échec de la mise à jour Expiration de temporisation"
        mlCap_UpdateStatus_Failed.Sp = "¡Falló la actualización! Tiempo de espera"
        mlCap_UpdateStatus_Failed.Jp = "アップデートに失敗!!!タイムオーバーです"
        mlCap_UpdateStatus_Failed.Ru = "Сбой обновления !!! Истекло время"
        mlCap_UpdateStatus_Failed.Cs = "更新失败！！！  超时"
        mlCap_UpdateStatus_Failed.Kr = "업데이트 실패!!! 하위 상태 시간 제한 초과"
        mlCap_UpdateStatus_Failed.Pg = "Atualização falhou!!! Tempo de espera"
        mlCap_UpdateStatus_Failed.It = "Aggiornamento non riuscito !!! Timeout"
        mlCap_UpdateStatus_Failed.Du = "Update mislukt! Algemene"
        mlCap_UpdateStatus_Failed.Sw = "Uppdatering Misslyckades !!! Timeout"
        mlCap_UpdateStatus_Failed.Nw = "Oppdatering mislyktes!!! Tidsavbrudd"
        mlCap_UpdateStatus_Failed.Pl = "Aktualizacja nie powiodła się! Limit czasu podstanu"

        ' Erase, Program and Verify below are single-word step names, each resolved into the
        ' p_mlstr_UpdateStatus_ field of the same name.
        mlCap_UpdateStatus_Erase.En = "Erase"
        mlCap_UpdateStatus_Erase.De = "Löschen"
        mlCap_UpdateStatus_Erase.Fr = "Effacer"
        mlCap_UpdateStatus_Erase.Sp = "Borrar"
        mlCap_UpdateStatus_Erase.Jp = "消去"
        mlCap_UpdateStatus_Erase.Ru = "Стереть"
        mlCap_UpdateStatus_Erase.Cs = "清除"
        mlCap_UpdateStatus_Erase.Kr = "지우기"
        mlCap_UpdateStatus_Erase.Pg = "Apagar"
        mlCap_UpdateStatus_Erase.It = "Cancella"
        mlCap_UpdateStatus_Erase.Du = "Wissen"
        mlCap_UpdateStatus_Erase.Sw = "Radera"
        mlCap_UpdateStatus_Erase.Nw = "Slett"
        mlCap_UpdateStatus_Erase.Pl = "Wymaż"

        mlCap_UpdateStatus_Program.En = "Program"
        mlCap_UpdateStatus_Program.De = "Programm"
        mlCap_UpdateStatus_Program.Fr = "Programme"
        mlCap_UpdateStatus_Program.Sp = "Programa"
        mlCap_UpdateStatus_Program.Jp = "プログラム"
        mlCap_UpdateStatus_Program.Ru = "Программа"
        mlCap_UpdateStatus_Program.Cs = "程序"
        mlCap_UpdateStatus_Program.Kr = "프로그램"
        mlCap_UpdateStatus_Program.Pg = "Programar"
        mlCap_UpdateStatus_Program.It = "Programma"
        mlCap_UpdateStatus_Program.Du = "Programma"
        mlCap_UpdateStatus_Program.Sw = "Program"
        mlCap_UpdateStatus_Program.Nw = "Program"
        mlCap_UpdateStatus_Program.Pl = "Zaprogramuj"

        mlCap_UpdateStatus_Verify.En = "Verify"
        mlCap_UpdateStatus_Verify.De = "Verifizieren"
        mlCap_UpdateStatus_Verify.Fr = "Vérifier"
        mlCap_UpdateStatus_Verify.Sp = "Verificar"
        mlCap_UpdateStatus_Verify.Jp = "確認"
        mlCap_UpdateStatus_Verify.Ru = "Проверить"
        mlCap_UpdateStatus_Verify.Cs = "验证"
        mlCap_UpdateStatus_Verify.Kr = "확인"
        mlCap_UpdateStatus_Verify.Pg = "Verificar"
        mlCap_UpdateStatus_Verify.It = "Verifica"
        mlCap_UpdateStatus_Verify.Du = "Controleren"
        mlCap_UpdateStatus_Verify.Sw = "Bekräfta"
        mlCap_UpdateStatus_Verify.Nw = "Bekreft"
        mlCap_UpdateStatus_Verify.Pl = "Zweryfikuj"

        ' Resolved into p_mlstr_UpdateStatus_Error.
        mlCap_UpdateStatus_Error.En = "Error"
        mlCap_UpdateStatus_Error.De = "Fehler"
        mlCap_UpdateStatus_Error.Fr = "Erreur"
        mlCap_UpdateStatus_Error.Sp = "Error"
        mlCap_UpdateStatus_Error.Jp = "エラー"
        mlCap_UpdateStatus_Error.Ru = "Ошибка"
        mlCap_UpdateStatus_Error.Cs = "错误"
        mlCap_UpdateStatus_Error.Kr = "오류"
        mlCap_UpdateStatus_Error.Pg = "Erro"
        mlCap_UpdateStatus_Error.It = "Errore"
        mlCap_UpdateStatus_Error.Du = "Fout"
        mlCap_UpdateStatus_Error.Sw = "Error"
        mlCap_UpdateStatus_Error.Nw = "Feil"
        mlCap_UpdateStatus_Error.Pl = "Błąd"

        ' Resolved into p_mlstr_UpdateStatus_SuccessUpdate.
        mlCap_UpdateStatus_SuccessUpdate.En = "!Successful Embedded Update!"
        mlCap_UpdateStatus_SuccessUpdate.De = "Erfolgreiche Eingebettete-Aktualisierung!"
        mlCap_UpdateStatus_SuccessUpdate.Fr = "!Mise à jour intégrée correctement effectuée!"
        mlCap_UpdateStatus_SuccessUpdate.Sp = "¡Actualización integrada realizada con éxito!"
        mlCap_UpdateStatus_SuccessUpdate.Jp = "！アップデート埋め込みに成功！"
        mlCap_UpdateStatus_SuccessUpdate.Ru = "!Успешое встроенное обновление!"
        mlCap_UpdateStatus_SuccessUpdate.Cs = "！内嵌更新成功！"
        mlCap_UpdateStatus_SuccessUpdate.Kr = "!내장 업데이트 성공!"
        mlCap_UpdateStatus_SuccessUpdate.Pg = "Atualização embebida realizada com sucesso!"
        mlCap_UpdateStatus_SuccessUpdate.It = "!Aggiornamento incorporato riuscito!"
        mlCap_UpdateStatus_SuccessUpdate.Du = "!Ingesloten update gelukt!"
        mlCap_UpdateStatus_SuccessUpdate.Sw = "Inbäddad Uppdatering Lyckades"
        mlCap_UpdateStatus_SuccessUpdate.Nw = "!Vellykket oppdatering av innbygning!"
        mlCap_UpdateStatus_SuccessUpdate.Pl = "!Aktualizacja została zainstalowana!"

        ' Resolved into p_mlstr_UpdateStatus_CritError.
        mlCap_UpdateStatus_CritError.En = "!!Critical Embedded Error - Retry!!"
        mlCap_UpdateStatus_CritError.De = "Kritischer Eingebetteter-Fehler - Wiederholen!"
        mlCap_UpdateStatus_CritError.Fr = "!!Erreur intégrée critique - Réessayer!!"
        mlCap_UpdateStatus_CritError.Sp = "¡Error crítico - Reintentar!"
        mlCap_UpdateStatus_CritError.Jp = "!!重大な埋め込みエラー!!"
        mlCap_UpdateStatus_CritError.Ru = "!!Критическая встроенная ошибка!!"
        mlCap_UpdateStatus_CritError.Cs = "！！严重内嵌错误！！"
        mlCap_UpdateStatus_CritError.Kr = "!!심각한 내장 오류!!"
        mlCap_UpdateStatus_CritError.Pg = "!!Erro crítico embebido - tentar novamente!!"
        mlCap_UpdateStatus_CritError.It = "!!Errore critico incorporato - Riprova!!"
        mlCap_UpdateStatus_CritError.Du = "!!Kritieke ingesloten fout - opnieuw proberen!!"
        mlCap_UpdateStatus_CritError.Sw = "!!Kritiskt Inbäddat Error - Försök igen!!"
        mlCap_UpdateStatus_CritError.Nw = "!!Kritisk innebygd feil - Prøv på nytt!!"
        mlCap_UpdateStatus_CritError.Pl = "!!Krytyczny błąd wbudowany!!"

        ' Resolved into p_mlstr_UpdateStatus_ExitMode.
        mlCap_UpdateStatus_ExitMode.En = "Exiting Reprogramming Mode"
        mlCap_UpdateStatus_ExitMode.De = "Reprogrammierungs-Modus wird verlassen"
        mlCap_UpdateStatus_ExitMode.Fr = "Quitter le mode de reprogrammation"
        mlCap_UpdateStatus_ExitMode.Sp = "Saliendo del modo de reprogramación"
        mlCap_UpdateStatus_ExitMode.Jp = "現行のプログラム・モード"
        mlCap_UpdateStatus_ExitMode.Ru = "Выход из режима перепрограммирования"
        mlCap_UpdateStatus_ExitMode.Cs = "正在退出重新编程模式"
        mlCap_UpdateStatus_ExitMode.Kr = "프로그래밍 모드 종료"
        mlCap_UpdateStatus_ExitMode.Pg = "Saindo do módulo de reprogramação"
        mlCap_UpdateStatus_ExitMode.It = "Uscita da modalità riprogrammazione"
        mlCap_UpdateStatus_ExitMode.Du = "Bestaande herprogrammeringsmodus"
        mlCap_UpdateStatus_ExitMode.Sw = "Lämnar Omprogrammerings Läge"
        mlCap_UpdateStatus_ExitMode.Nw = "Avslutter reprogrammeringsmodus"
        mlCap_UpdateStatus_ExitMode.Pl = "Wychodzę z trybu re programowania"

        ' The system update messages from here on feed the p_mlstr_UpdateStatus_System and
        ' p_mlCap_UpdateStatus_ fields.
        mlCap_UpdateStatus_SystemUpdateStarted.En = "System Update Started"
        mlCap_UpdateStatus_SystemUpdateStarted.De = "Systemaktualisierung hat begonnen"
        mlCap_UpdateStatus_SystemUpdateStarted.Fr = "Mise à jour du système en cours"
        mlCap_UpdateStatus_SystemUpdateStarted.Sp = "Actualización del sistema, iniciada"
        mlCap_UpdateStatus_SystemUpdateStarted.Jp = "システムのアップデートがスタートしました"
        mlCap_UpdateStatus_SystemUpdateStarted.Ru = "Началось обновление системы"
        mlCap_UpdateStatus_SystemUpdateStarted.Cs = "系统更新已开始"
        mlCap_UpdateStatus_SystemUpdateStarted.Kr = "시스템 업데이트 시작"
        mlCap_UpdateStatus_SystemUpdateStarted.Pg = "Atualização de sistema iniciada"
        mlCap_UpdateStatus_SystemUpdateStarted.It = "Aggiornamento sistema avviato"
        mlCap_UpdateStatus_SystemUpdateStarted.Du = "Systeemupdate begonnen"
        mlCap_UpdateStatus_SystemUpdateStarted.Sw = "Systemuppdatering startad"
        mlCap_UpdateStatus_SystemUpdateStarted.Nw = "Systemoppdatering startet"
        mlCap_UpdateStatus_SystemUpdateStarted.Pl = "Uruchomiono aktualizację systemu"

        ' Resolved into p_mlstr_UpdateStatus_SystemFail.
        mlCap_UpdateStatus_SystemFail.En = "System Updates Fail"
        mlCap_UpdateStatus_SystemFail.De = "Systemaktualisierung fehlgeschlagen"
        mlCap_UpdateStatus_SystemFail.Fr = "Échec de mise à jour du système"
        mlCap_UpdateStatus_SystemFail.Sp = "Fallaron las actualizaciones del sistema"
        mlCap_UpdateStatus_SystemFail.Jp = "システムのアップデートに失敗しました"
        mlCap_UpdateStatus_SystemFail.Ru = "Сбой обновления системы"
        mlCap_UpdateStatus_SystemFail.Cs = "系统更新失败"
        mlCap_UpdateStatus_SystemFail.Kr = "시스템 업데이트 실패"
        mlCap_UpdateStatus_SystemFail.Pg = "Falha ao atualizar o sistema"
        mlCap_UpdateStatus_SystemFail.It = "Aggiornamenti sistema non riusciti"
        mlCap_UpdateStatus_SystemFail.Du = "Systeemupdate mislukt"
        mlCap_UpdateStatus_SystemFail.Sw = "Systemuppdatering misslyckad"
        mlCap_UpdateStatus_SystemFail.Nw = "Systemoppdatering mislykket"
        mlCap_UpdateStatus_SystemFail.Pl = "Aktualizacje systemu nie powiodły się"

        ' Each entry reports that DHCP is already disabled. The text reaches other code through
        ' p_mlstr_UpdateStatus_DHCPEnabled.
        mlCap_UpdateStatus_DHCPEnabled.En = "DHCP Already Disabled"
        mlCap_UpdateStatus_DHCPEnabled.De = "DHCP bereits deaktiviert"
        mlCap_UpdateStatus_DHCPEnabled.Fr = "DHCP déjà désactivé"
        mlCap_UpdateStatus_DHCPEnabled.Sp = "DHCP ya deshabilitado"
        mlCap_UpdateStatus_DHCPEnabled.Jp = "DHCPが既に不能です"
        mlCap_UpdateStatus_DHCPEnabled.Ru = "Протокол DHCP уже дезактивирован"
        mlCap_UpdateStatus_DHCPEnabled.Cs = "DHCP 已被禁用"
        mlCap_UpdateStatus_DHCPEnabled.Kr = "DHCP가 이미 비활성화됨"
        mlCap_UpdateStatus_DHCPEnabled.Pg = "DHCP já desativado"
        mlCap_UpdateStatus_DHCPEnabled.It = "DHCP già disabilitato"
        mlCap_UpdateStatus_DHCPEnabled.Du = "DHCP reeds uitgeschakeld"
        mlCap_UpdateStatus_DHCPEnabled.Sw = "DHCP redan inaktiverad"
        mlCap_UpdateStatus_DHCPEnabled.Nw = "DHCP allerede deaktivert"
        mlCap_UpdateStatus_DHCPEnabled.Pl = "Protokół DHCP jest już wyłączony"

        ' Resolved into p_mlstr_UpdateStatus_DHCPDisabled.
        mlCap_UpdateStatus_DHCPDisabled.En = "DHCP Disabled"
        mlCap_UpdateStatus_DHCPDisabled.De = "DHCP deaktiviert"
        mlCap_UpdateStatus_DHCPDisabled.Fr = "DHCP désactivé"
        mlCap_UpdateStatus_DHCPDisabled.Sp = "DHCP deshabilitado"
        mlCap_UpdateStatus_DHCPDisabled.Jp = "DHCPが不能です"
        mlCap_UpdateStatus_DHCPDisabled.Ru = "Протокол DHCP дезактивирован"
        mlCap_UpdateStatus_DHCPDisabled.Cs = "DHCP 已禁用"
        mlCap_UpdateStatus_DHCPDisabled.Kr = "DHCP가 비활성화됨"
        mlCap_UpdateStatus_DHCPDisabled.Pg = "DHCP desativado"
        mlCap_UpdateStatus_DHCPDisabled.It = "DHCP Disabilitato"
        mlCap_UpdateStatus_DHCPDisabled.Du = "DHCP uitgeschakeld"
        mlCap_UpdateStatus_DHCPDisabled.Sw = "DHCP inaktiverad"
        mlCap_UpdateStatus_DHCPDisabled.Nw = "DHCP deaktivert"
        mlCap_UpdateStatus_DHCPDisabled.Pl = "Protokół DHCP wyłączony"

        ' Ends with " = ", so a value appended directly reads, for example, "IP = " followed by
        ' the address text.
        mlCap_UpdateStatus_IPSetTo.En = "IP = "
        mlCap_UpdateStatus_IPSetTo.De = "IP = "
        mlCap_UpdateStatus_IPSetTo.Fr = "IP = "
        mlCap_UpdateStatus_IPSetTo.Sp = "IP = "
        mlCap_UpdateStatus_IPSetTo.Jp = "IPアドレス = "
        mlCap_UpdateStatus_IPSetTo.Ru = "IP Адрес = "
        mlCap_UpdateStatus_IPSetTo.Cs = "IP 地址设为 = "
        mlCap_UpdateStatus_IPSetTo.Kr = "IP 주소 설정 = "
        mlCap_UpdateStatus_IPSetTo.Pg = "IP = "
        mlCap_UpdateStatus_IPSetTo.It = "IP = "
        mlCap_UpdateStatus_IPSetTo.Du = "IP = "
        mlCap_UpdateStatus_IPSetTo.Sw = "IP = "
        mlCap_UpdateStatus_IPSetTo.Nw = "IP = "
        mlCap_UpdateStatus_IPSetTo.Pl = "IP = "

        ' Resolved into p_mlCap_UpdateStatus_SubNet. Like the IP label, it ends with " = ".
        mlCap_UpdateStatus_SubNet.En = "Subnet = "
        mlCap_UpdateStatus_SubNet.De = "Subnet = "
        mlCap_UpdateStatus_SubNet.Fr = "Subnet = "
        mlCap_UpdateStatus_SubNet.Sp = "Subnet = "
        mlCap_UpdateStatus_SubNet.Jp = "サブNET = "
        mlCap_UpdateStatus_SubNet.Ru = "Маска подсети = "
        mlCap_UpdateStatus_SubNet.Cs = "Subnet 子网掩码设为 = "
        mlCap_UpdateStatus_SubNet.Kr = "Subnet 서브넷 설정 = "
        mlCap_UpdateStatus_SubNet.Pg = "Subnet = "
        mlCap_UpdateStatus_SubNet.It = "Subnet = "
        mlCap_UpdateStatus_SubNet.Du = "Subnet = "
        mlCap_UpdateStatus_SubNet.Sw = "Subnet = "
        mlCap_UpdateStatus_SubNet.Nw = "Subnet = "
        mlCap_UpdateStatus_SubNet.Pl = "Subnet = "

        ' Resolved into p_mlCap_UpdateStatus_Firewall.
        mlCap_UpdateStatus_Firewall.En = "Firewall Updated"
        mlCap_UpdateStatus_Firewall.De = "Firewall aktualisiert"
        mlCap_UpdateStatus_Firewall.Fr = "Pare-feu mis à jour"
        mlCap_UpdateStatus_Firewall.Sp = "Firewall actualizado"
        mlCap_UpdateStatus_Firewall.Jp = "ファイヤウオールのアップデート"
        mlCap_UpdateStatus_Firewall.Ru = "Брандмауэр обновлен"
        mlCap_UpdateStatus_Firewall.Cs = "防火墙已更新"
        mlCap_UpdateStatus_Firewall.Kr = "방화벽 업데이트"
        mlCap_UpdateStatus_Firewall.Pg = "Firewall atualizado"
        mlCap_UpdateStatus_Firewall.It = "Firewall aggiornato"
        mlCap_UpdateStatus_Firewall.Du = "Firewall bijgewerkt"
        mlCap_UpdateStatus_Firewall.Sw = "Brandvägg uppdaterad"
        mlCap_UpdateStatus_Firewall.Nw = "Brannmur oppdatert"
        mlCap_UpdateStatus_Firewall.Pl = "Zaktualizowaną zaporę sieciową"

        ' Resolved into p_mlCap_UpdateStatus_Timezone.
        mlCap_UpdateStatus_Timezone.En = "Time Zone Updated"
        mlCap_UpdateStatus_Timezone.De = "Zeitzone aktualisiert"
        mlCap_UpdateStatus_Timezone.Fr = "Fuseau horaire mis à jour"
        mlCap_UpdateStatus_Timezone.Sp = "Zona horaria actualizada"
        mlCap_UpdateStatus_Timezone.Jp = "タイム・ゾーンのアップデート"
        mlCap_UpdateStatus_Timezone.Ru = "Часовой пояс обновлен"
        mlCap_UpdateStatus_Timezone.Cs = "时区已更新"
        mlCap_UpdateStatus_Timezone.Kr = "시간대 업데이트"
        mlCap_UpdateStatus_Timezone.Pg = "Fuso horário atualizado"
        mlCap_UpdateStatus_Timezone.It = "Fuso orario aggiornato"
        mlCap_UpdateStatus_Timezone.Du = "Tijdszone bijgewerkt"
        mlCap_UpdateStatus_Timezone.Sw = "Tidszon uppdaterad"
        mlCap_UpdateStatus_Timezone.Nw = "Tidssone oppdatert"
        mlCap_UpdateStatus_Timezone.Pl = "Zaktualizowano strefę czasową"


        ' English text in every language member.
        mlCap_UpdateStatus_SystemRestore.En = "System Restore Updated"
        mlCap_UpdateStatus_SystemRestore.De = "System Restore Updated"
        mlCap_UpdateStatus_SystemRestore.Fr = "System Restore Updated"
        mlCap_UpdateStatus_SystemRestore.Sp = "System Restore Updated"
        mlCap_UpdateStatus_SystemRestore.Jp = "System Restore Updated"
        mlCap_UpdateStatus_SystemRestore.Ru = "System Restore Updated"
        mlCap_UpdateStatus_SystemRestore.Cs = "System Restore Updated"
        mlCap_UpdateStatus_SystemRestore.Kr = "System Restore Updated"
        mlCap_UpdateStatus_SystemRestore.Pg = "System Restore Updated"
        mlCap_UpdateStatus_SystemRestore.It = "System Restore Updated"
        mlCap_UpdateStatus_SystemRestore.Du = "System Restore Updated"
        mlCap_UpdateStatus_SystemRestore.Sw = "System Restore Updated"
        mlCap_UpdateStatus_SystemRestore.Nw = "System Restore Updated"
        mlCap_UpdateStatus_SystemRestore.Pl = "System Restore Updated"


        ' Resolved into p_mlCap_UpdateStatus_SystemUDComplete.
        mlCap_UpdateStatus_SystemUDComplete.En = "System Updates Complete"
        mlCap_UpdateStatus_SystemUDComplete.De = "Systemaktualisierung abgeschlossen"
        mlCap_UpdateStatus_SystemUDComplete.Fr = "Mise à jour du système terminée"
        mlCap_UpdateStatus_SystemUDComplete.Sp = "Actualización del sistema completa"
        mlCap_UpdateStatus_SystemUDComplete.Jp = "システムのアップデートが完了しました"
        mlCap_UpdateStatus_SystemUDComplete.Ru = "Обновление системы завершено"
        mlCap_UpdateStatus_SystemUDComplete.Cs = "系统更新完成"
        mlCap_UpdateStatus_SystemUDComplete.Kr = "시스템 업데이트 완료"
        mlCap_UpdateStatus_SystemUDComplete.Pg = "Atualização de sistema concluída"
        mlCap_UpdateStatus_SystemUDComplete.It = "Aggiornamento sistema completo"
        mlCap_UpdateStatus_SystemUDComplete.Du = "Systeemupdate voltooid"
        mlCap_UpdateStatus_SystemUDComplete.Sw = "Systemuppdatering färdig"
        mlCap_UpdateStatus_SystemUDComplete.Nw = "Systemoppdatering fullført"
        mlCap_UpdateStatus_SystemUDComplete.Pl = "Zakończono aktualizację systemu"

        ' Boot Logo Update
        mlCap_UpdateBootLogo_ModuleDeleted.En = "Previous Boot Logo Deleted"
        mlCap_UpdateBootLogo_ModuleDeleted.De = "Previous Boot Logo Deleted"
        mlCap_UpdateBootLogo_ModuleDeleted.Fr = "Previous Boot Logo Deleted"
        mlCap_UpdateBootLogo_ModuleDeleted.Sp = "Previous Boot Logo Deleted"
        mlCap_UpdateBootLogo_ModuleDeleted.Jp = "Previous Boot Logo Deleted"
        mlCap_UpdateBootLogo_ModuleDeleted.Ru = "Previous Boot Logo Deleted"
        mlCap_UpdateBootLogo_ModuleDeleted.Cs = "Previous Boot Logo Deleted"
        mlCap_UpdateBootLogo_ModuleDeleted.Kr = "Previous Boot Logo Deleted"
        mlCap_UpdateBootLogo_ModuleDeleted.Pg = "Previous Boot Logo Deleted"
        mlCap_UpdateBootLogo_ModuleDeleted.It = "Previous Boot Logo Deleted"
        mlCap_UpdateBootLogo_ModuleDeleted.Du = "Previous Boot Logo Deleted"
        mlCap_UpdateBootLogo_ModuleDeleted.Sw = "Previous Boot Logo Deleted"
        mlCap_UpdateBootLogo_ModuleDeleted.Nw = "Previous Boot Logo Deleted"
        mlCap_UpdateBootLogo_ModuleDeleted.Pl = "Previous Boot Logo Deleted"


        ' Both boot logo texts hold English in every language member.
        mlCap_UpdateBootLogo_ModuleAdded.En = "New Boot Logo Added"
        mlCap_UpdateBootLogo_ModuleAdded.De = "New Boot Logo Added"
        mlCap_UpdateBootLogo_ModuleAdded.Fr = "New Boot Logo Added"
        mlCap_UpdateBootLogo_ModuleAdded.Sp = "New Boot Logo Added"
        mlCap_UpdateBootLogo_ModuleAdded.Jp = "New Boot Logo Added"
        mlCap_UpdateBootLogo_ModuleAdded.Ru = "New Boot Logo Added"
        mlCap_UpdateBootLogo_ModuleAdded.Cs = "New Boot Logo Added"
        mlCap_UpdateBootLogo_ModuleAdded.Kr = "New Boot Logo Added"
        mlCap_UpdateBootLogo_ModuleAdded.Pg = "New Boot Logo Added"
        mlCap_UpdateBootLogo_ModuleAdded.It = "New Boot Logo Added"
        mlCap_UpdateBootLogo_ModuleAdded.Du = "New Boot Logo Added"
        mlCap_UpdateBootLogo_ModuleAdded.Sw = "New Boot Logo Added"
        mlCap_UpdateBootLogo_ModuleAdded.Nw = "New Boot Logo Added"
        mlCap_UpdateBootLogo_ModuleAdded.Pl = "New Boot Logo Added"

    End Sub


#Region "Global Flowmeter-related data ... tables"

    Public Sub LoadPipeScheduleTables()

    End Sub

    ''' <summary>
    ''' Converts with CSng, which parses according to the current culture's number format.
    ''' Non-numeric or empty text raises InvalidCastException.
    ''' </summary>
    Private Function cStrToSng(ByVal stra As String) As Single
        Dim rvl As Single
        rvl = CSng(stra)
        Return rvl
    End Function

#End Region

#Region "Language Support Sub-System"

    ''' <summary>
    ''' The function is declared without an As clause, so callers receive Object and must treat it
    ''' as a Font. Simplified Chinese, Korean and Japanese get their strFont_ faces. Every other
    ''' language, English included, reaches the Courier branches. The font built first is replaced
    ''' in every branch, so the result always comes from the Select. It reads mLanguage rather than
    ''' a parameter, so it reflects the last MultiLanguage_ChangeControls call or the saved
    ''' language.
    ''' </summary>
    Public Function MultiLanguage_GetCurrentFont(Optional iFontSz As Integer = 12, Optional iFontWt As FontStyle = FontStyle.Regular)

        Dim CurFont As New Font("Microsoft Sans Serif", iFontSz, iFontWt)

        Select Case (mLanguage)

            Case UserLanguage.ChineseSimplified
                CurFont = New Font(strFont_Cs, iFontSz, iFontWt)
            Case UserLanguage.Korean
                CurFont = New Font(strFont_Kr, iFontSz, iFontWt)
            Case UserLanguage.Japanese
                CurFont = New Font(strFont_Jp, iFontSz, iFontWt)
            Case UserLanguage.Ruskie
                CurFont = New Font("Courier", iFontSz, iFontWt)
            Case Else
                CurFont = New Font("Courier", iFontSz, iFontWt)

        End Select

        Return CurFont

    End Function

    ''' <summary>
    ''' Maps a UserLanguage to the matching member of the table. English and any value not listed
    ''' fall through to En. For example, German with mlCap_Unlock returns "Entsperren". Every
    ''' MultiLanguage_ChangeControl overload that sets text calls this first, so adding a language
    ''' means adding a case here as well as filling the new member in every table.
    ''' </summary>
    Public Function MultiLanguage_GetString(ByVal pLanguage As UserLanguage, ByRef mlcap_Local As MultiLanguageStructures.MultiLanguageString) As String

        Dim CurStr As String = ""

        Select Case pLanguage

            Case UserLanguage.ChineseSimplified ' ChineseSimplified = 6,
                CurStr = mlcap_Local.Cs

            Case UserLanguage.Korean ' Korean = 7,
                CurStr = mlcap_Local.Kr

            Case UserLanguage.Japanese
                CurStr = mlcap_Local.Jp

            Case UserLanguage.Ruskie
                CurStr = mlcap_Local.Ru

            Case UserLanguage.German
                CurStr = mlcap_Local.De

            Case UserLanguage.French
                CurStr = mlcap_Local.Fr

            Case UserLanguage.Spanish
                CurStr = mlcap_Local.Sp

            Case UserLanguage.Portugese
                CurStr = mlcap_Local.Pg

            Case UserLanguage.Italian
                CurStr = mlcap_Local.It

            Case UserLanguage.Dutch
                CurStr = mlcap_Local.Du

            Case UserLanguage.Swedish
                CurStr = mlcap_Local.Sw

            Case UserLanguage.Norwegian
                CurStr = mlcap_Local.Nw

            Case UserLanguage.Polish
                CurStr = mlcap_Local.Pl

            Case Else   ' English is default
                CurStr = mlcap_Local.En

        End Select

        Return CurStr

    End Function

    ''' <summary>
    ''' The font goes on the combo's inner tlblLabel, not on the combo, and the text goes to
    ''' LabelCaption. Only Japanese switches face, to strFont_Jp. Korean falls to the Else branch,
    ''' and Chinese gets the same sans face as Western languages. No size adjustment is applied.
    ''' </summary>
    Public Sub MultiLanguage_ChangeControl(ByRef CCmbo As TouchCombo, ByVal pLanguage As UserLanguage, ByRef mlcap_Local As MultiLanguageStructures.MultiLanguageString,
                                           Optional iFontSz As Integer = 12, Optional iFontWt As FontStyle = FontStyle.Regular)

        Dim sCurrText As String = MultiLanguage_GetString(pLanguage, mlcap_Local)

        Select Case pLanguage
            Case UserLanguage.ChineseSimplified
                CCmbo.tlblLabel.Font = New Font("Microsoft Sans Serif", iFontSz, iFontWt)

            Case UserLanguage.Japanese
                CCmbo.tlblLabel.Font = New Font(strFont_Jp, iFontSz, iFontWt)

            Case UserLanguage.Ruskie
                CCmbo.tlblLabel.Font = New Font("Microsoft Sans Serif", iFontSz, iFontWt)

            Case Else
                CCmbo.tlblLabel.Font = New Font("Microsoft Sans Serif", iFontSz, iFontWt)

        End Select

        CCmbo.LabelCaption = sCurrText

    End Sub

    ''' <summary>
    ''' Shrinks the size for scripts that render wider. Japanese is reduced by 2 points and Russian
    ''' by 1, so cbtnQuit at 10 point becomes 8 in Japanese and 9 in Russian. The size must stay
    ''' above zero because the Font constructor rejects sizes of zero or less; a call with iFontSz 2
    ''' in Japanese would throw.
    ''' </summary>
    Public Sub MultiLanguage_ChangeControl(ByRef CBtn As CButtonLib.CButton, ByVal pLanguage As UserLanguage, ByRef mlcap_Local As MultiLanguageStructures.MultiLanguageString,
                                           Optional iFontSz As Integer = 12, Optional iFontWt As FontStyle = FontStyle.Regular)

        Dim sCurrText As String = MultiLanguage_GetString(pLanguage, mlcap_Local)

        Select Case pLanguage
            Case UserLanguage.ChineseSimplified
                CBtn.Font = New Font(strFont_Cs, iFontSz - 0, iFontWt)

            Case UserLanguage.Korean
                CBtn.Font = New Font(strFont_Kr, iFontSz - 0, iFontWt)

            Case UserLanguage.Japanese
                CBtn.Font = New Font(strFont_Jp, iFontSz - 2, iFontWt)

            Case UserLanguage.Ruskie
                CBtn.Font = New Font("Microsoft Sans Serif", iFontSz - 1, iFontWt)

            Case Else
                CBtn.Font = New Font("Microsoft Sans Serif", iFontSz, iFontWt)

        End Select

        CBtn.Text = sCurrText

    End Sub

    ''' <summary>
    ''' Same as the CButton overload, except that Russian keeps the full requested size.
    ''' </summary>
    Public Sub MultiLanguage_ChangeControl(ByRef CBtn As System.Windows.Forms.Button, ByVal pLanguage As UserLanguage, ByRef mlcap_Local As MultiLanguageStructures.MultiLanguageString,
                                           Optional iFontSz As Integer = 12, Optional iFontWt As FontStyle = FontStyle.Regular)

        Dim sCurrText As String = MultiLanguage_GetString(pLanguage, mlcap_Local)

        Select Case pLanguage
            Case UserLanguage.ChineseSimplified
                CBtn.Font = New Font(strFont_Cs, iFontSz - 0, iFontWt)

            Case UserLanguage.Korean
                CBtn.Font = New Font(strFont_Kr, iFontSz - 0, iFontWt)

            Case UserLanguage.Japanese
                CBtn.Font = New Font(strFont_Jp, iFontSz - 2, iFontWt)

            Case UserLanguage.Ruskie
                CBtn.Font = New Font("Microsoft Sans Serif", iFontSz, iFontWt)

            Case Else
                CBtn.Font = New Font("Microsoft Sans Serif", iFontSz, iFontWt)

        End Select

        CBtn.Text = sCurrText

    End Sub

    ''' <summary>
    ''' Korean is reduced by 1 point and Japanese by 3, so the step check boxes requested at 12
    ''' point bold render at 11 in Korean and 9 in Japanese. An iFontSz of 3 or less in Japanese
    ''' would make the Font constructor throw. The text is written to LabelText.
    ''' </summary>
    Public Sub MultiLanguage_ChangeControl(ByRef CChk As TouchCheck, ByVal pLanguage As UserLanguage, ByRef mlcap_Local As MultiLanguageStructures.MultiLanguageString,
                                           Optional iFontSz As Integer = 12, Optional iFontWt As FontStyle = FontStyle.Regular)

        Dim sCurrText As String = MultiLanguage_GetString(pLanguage, mlcap_Local)

        Select Case pLanguage
            Case UserLanguage.ChineseSimplified
                CChk.Font = New Font(strFont_Cs, iFontSz, iFontWt)

            Case UserLanguage.Korean
                CChk.Font = New Font(strFont_Kr, iFontSz - 1, iFontWt)

            Case UserLanguage.Japanese
                CChk.Font = New Font(strFont_Jp, iFontSz - 3, iFontWt)

            Case UserLanguage.Ruskie
                CChk.Font = New Font("Microsoft Sans Serif", iFontSz, iFontWt)

            Case Else
                CChk.Font = New Font("Microsoft Sans Serif", iFontSz, iFontWt)

        End Select

        CChk.LabelText = sCurrText

    End Sub

    ''' <summary>
    ''' Western languages, including Russian, get the Arial face here rather than the sans face the
    ''' button overloads use. There is no size adjustment.
    ''' </summary>
    Public Sub MultiLanguage_ChangeControl(ByRef Clbl As System.Windows.Forms.Label, ByVal pLanguage As UserLanguage, ByRef mlcap_Local As MultiLanguageStructures.MultiLanguageString,
                                           Optional iFontSz As Integer = 12, Optional iFontWt As FontStyle = FontStyle.Regular)

        Dim sCurrText As String = MultiLanguage_GetString(pLanguage, mlcap_Local)

        Select Case pLanguage
            Case UserLanguage.ChineseSimplified
                Clbl.Font = New Font(strFont_Cs, iFontSz, iFontWt)

            Case UserLanguage.Korean
                Clbl.Font = New Font(strFont_Kr, iFontSz, iFontWt)

            Case UserLanguage.Japanese
                Clbl.Font = New Font(strFont_Jp, iFontSz, iFontWt)

            Case UserLanguage.Ruskie
                Clbl.Font = New Font("Arial", iFontSz, iFontWt)

            Case Else
                Clbl.Font = New Font("Arial", iFontSz, iFontWt)

        End Select

        Clbl.Text = sCurrText

    End Sub

    ''' <summary>
    ''' Changes only the font and takes no caption table, so the box's existing contents keep their
    ''' text. MultiLanguage_ChangeControls calls it for RichTextBox1 at 8 point.
    ''' </summary>
    Public Sub MultiLanguage_ChangeControl(ByRef rtxt As System.Windows.Forms.RichTextBox, ByVal pLanguage As UserLanguage, Optional iFontSz As Integer = 12, Optional iFontWt As FontStyle = FontStyle.Regular)


        Select Case pLanguage
            Case UserLanguage.ChineseSimplified
                rtxt.Font = New Font(strFont_Cs, iFontSz, iFontWt)


            Case UserLanguage.Korean
                rtxt.Font = New Font(strFont_Kr, iFontSz, iFontWt)

            Case UserLanguage.Japanese
                rtxt.Font = New Font(strFont_Jp, iFontSz, iFontWt)

            Case UserLanguage.Ruskie
                rtxt.Font = New Font("Microsoft Sans Serif", iFontSz, iFontWt)

            Case Else
                rtxt.Font = New Font("Microsoft Sans Serif", iFontSz, iFontWt)

        End Select


    End Sub

    ''' <summary>
    ''' Only the legend's Font changes. To get translated text, use the overload that takes
    ''' CLegendText.
    ''' </summary>
    Public Sub MultiLanguage_ChangeControl(ByRef CMSChartLegend As System.Windows.Forms.DataVisualization.Charting.Legend, ByVal pLanguage As UserLanguage,
                                           ByRef mlcap_Local As MultiLanguageStructures.MultiLanguageString, Optional iFontSz As Integer = 12, Optional iFontWt As FontStyle = FontStyle.Regular)


        Select Case pLanguage
            Case UserLanguage.ChineseSimplified
                CMSChartLegend.Font = New Font(strFont_Cs, iFontSz, iFontWt)

            Case UserLanguage.Korean
                CMSChartLegend.Font = New Font(strFont_Kr, iFontSz, iFontWt)

            Case UserLanguage.Japanese
                CMSChartLegend.Font = New Font(strFont_Jp, iFontSz, iFontWt)

            Case UserLanguage.Ruskie
                CMSChartLegend.Font = New Font("Microsoft Sans Serif", iFontSz, iFontWt)

            Case Else
                CMSChartLegend.Font = New Font("Microsoft Sans Serif", iFontSz, iFontWt)

        End Select

    End Sub

    ''' <summary>
    ''' Sets the legend font and returns the resolved caption through the ByRef CLegendText. The
    ''' legend itself is not given the text, so the caller must store it where it is needed. When a
    ''' property is passed for CLegendText, Visual Basic copies the new value back to it after the
    ''' call.
    ''' </summary>
    Public Sub MultiLanguage_ChangeControl(ByRef CMSChartLegend As System.Windows.Forms.DataVisualization.Charting.Legend, ByRef CLegendText As String, ByVal pLanguage As UserLanguage,
                                           ByRef mlcap_Local As MultiLanguageStructures.MultiLanguageString, Optional iFontSz As Integer = 12, Optional iFontWt As FontStyle = FontStyle.Regular)


        Dim sCurrText As String = MultiLanguage_GetString(pLanguage, mlcap_Local)

        Select Case pLanguage
            Case UserLanguage.ChineseSimplified
                CMSChartLegend.Font = New Font(strFont_Cs, iFontSz, iFontWt)

            Case UserLanguage.Korean
                CMSChartLegend.Font = New Font(strFont_Kr, iFontSz, iFontWt)

            Case UserLanguage.Japanese
                CMSChartLegend.Font = New Font(strFont_Jp, iFontSz, iFontWt)

            Case UserLanguage.Ruskie
                CMSChartLegend.Font = New Font("Microsoft Sans Serif", iFontSz, iFontWt)

            Case Else
                CMSChartLegend.Font = New Font("Microsoft Sans Serif", iFontSz, iFontWt)


        End Select

        CLegendText = sCurrText

    End Sub


    ''' <summary>
    ''' Only the existence of each marker file matters; its contents are never read. The checks run
    ''' in a fixed order, De through Pl, and each hit overwrites the result, so the last present
    ''' file wins. With de_lang.inf and kr_lang.inf both present, the result is Korean. en_lang.inf
    ''' is not checked: English comes from having no other marker, or from the folder being missing.
    ''' </summary>
    Public Function FindSavedSelectedLanguage() As UserLanguage

        Dim rvlLanguage As UserLanguage = UserLanguage.English
        ' MultiLanguage_ChangeINFFile uses the same folder and file names, so both methods must
        ' change together for the saved language to survive a restart.
        Dim dir_State As DirectoryInfo = New DirectoryInfo("D:\Flowmeter\state")

        If dir_State.Exists Then

            Dim fi_De As FileInfo = New FileInfo(Path.Combine(dir_State.FullName, "de_lang.inf"))
            If fi_De.Exists Then
                rvlLanguage = UserLanguage.German
            End If

            Dim fi_Fr As FileInfo = New FileInfo(Path.Combine(dir_State.FullName, "fr_lang.inf"))
            If fi_Fr.Exists Then
                rvlLanguage = UserLanguage.French
            End If

            Dim fi_Sp As FileInfo = New FileInfo(Path.Combine(dir_State.FullName, "sp_lang.inf"))
            If fi_Sp.Exists Then
                rvlLanguage = UserLanguage.Spanish
            End If

            Dim fi_Jp As FileInfo = New FileInfo(Path.Combine(dir_State.FullName, "jp_lang.inf"))
            If fi_Jp.Exists Then
                rvlLanguage = UserLanguage.Japanese
            End If


            Dim fi_Ru As FileInfo = New FileInfo(Path.Combine(dir_State.FullName, "ru_lang.inf"))
            If fi_Ru.Exists Then
                rvlLanguage = UserLanguage.Ruskie
            End If

            Dim fi_Cn As FileInfo = New FileInfo(Path.Combine(dir_State.FullName, "cn_lang.inf"))
            If fi_Cn.Exists Then
                rvlLanguage = UserLanguage.ChineseSimplified
            End If

            Dim fi_Kr As FileInfo = New FileInfo(Path.Combine(dir_State.FullName, "kr_lang.inf"))
            If fi_Kr.Exists Then
                rvlLanguage = UserLanguage.Korean
            End If

            Dim fi_Pg As FileInfo = New FileInfo(Path.Combine(dir_State.FullName, "pg_lang.inf"))
            If fi_Pg.Exists Then
                rvlLanguage = UserLanguage.Portugese
            End If

            Dim fi_It As FileInfo = New FileInfo(Path.Combine(dir_State.FullName, "it_lang.inf"))
            If fi_It.Exists Then
                rvlLanguage = UserLanguage.Italian
            End If

            Dim fi_Du As FileInfo = New FileInfo(Path.Combine(dir_State.FullName, "du_lang.inf"))
            If fi_Du.Exists Then
                rvlLanguage = UserLanguage.Dutch
            End If

            Dim fi_Sw As FileInfo = New FileInfo(Path.Combine(dir_State.FullName, "sw_lang.inf"))
            If fi_Sw.Exists Then
                rvlLanguage = UserLanguage.Swedish
            End If

            Dim fi_Nw As FileInfo = New FileInfo(Path.Combine(dir_State.FullName, "nw_lang.inf"))
            If fi_Nw.Exists Then
                rvlLanguage = UserLanguage.Norwegian
            End If

            Dim fi_Pl As FileInfo = New FileInfo(Path.Combine(dir_State.FullName, "pl_lang.inf"))
            If fi_Pl.Exists Then
                rvlLanguage = UserLanguage.Polish
            End If


        End If

        Return rvlLanguage

    End Function


    ''' <summary>
    ''' Tries up to five times to create the marker. If the file still exists, it waits 200 ms times
    ''' the attempt number and calls Refresh, because FileInfo caches Exists and would otherwise
    ''' never see a deletion. If the file never disappears, the waits total 200+400+600+800+1000 =
    ''' 3000 ms and the method returns without writing anything.
    ''' </summary>
    Private Sub CreateLanguageFile(FI As FileInfo)


        ' The starting value is overwritten by the For loop.
        Dim RetriesCount As Integer = 1
        For RetriesCount = 1 To 5

            If FI.Exists Then
                Thread.Sleep(200 * RetriesCount)
                FI.Refresh()
            Else
                Dim o_fileStream As FileStream = FI.Create()
                ' GetBytes does not emit a byte order mark even though the encoding is created
                ' with one, so the file holds three bytes: a space, CR and LF.
                ' FindSavedSelectedLanguage only checks that the file exists.
                Dim Byte_data_Array As Byte() = New UTF8Encoding(True).GetBytes(" " & vbCrLf)
                o_fileStream.Write(Byte_data_Array, 0, Byte_data_Array.Length)
                o_fileStream.Flush()
                ' Closing releases the handle, so a later language change can delete this file.
                o_fileStream.Close()
                FI.Refresh()
                Exit For
            End If

        Next

    End Sub

    ''' <summary>
    ''' Deletes every marker except the chosen language's, then creates the chosen one. Because the
    ''' chosen language's file is spared, an existing one makes CreateLanguageFile wait through all
    ''' five retries (about 3 seconds) and leaves it as it is. If the state folder is missing,
    ''' nothing happens and the choice is not saved.
    ''' </summary>
    Public Sub MultiLanguage_ChangeINFFile(ByVal pLanguage As UserLanguage)

        Dim dir_State As DirectoryInfo = New DirectoryInfo("D:\Flowmeter\state")
        If dir_State.Exists Then

            Dim FI_en As FileInfo = New FileInfo(Path.Combine(dir_State.FullName, "en_lang.inf"))
            ' And evaluates both operands. Here both are plain checks, so this gives the same
            ' result as AndAlso.
            If (FI_en.Exists() And (Not pLanguage = UserLanguage.English)) Then
                FI_en.Delete()
            End If

            Dim fi_De As FileInfo = New FileInfo(Path.Combine(dir_State.FullName, "de_lang.inf"))
            If (fi_De.Exists() And (Not pLanguage = UserLanguage.German)) Then
                fi_De.Delete()
            End If

            Dim fi_Fr As FileInfo = New FileInfo(Path.Combine(dir_State.FullName, "fr_lang.inf"))
            If (fi_Fr.Exists() And (Not pLanguage = UserLanguage.French)) Then
                fi_Fr.Delete()
            End If

            Dim fi_Sp As FileInfo = New FileInfo(Path.Combine(dir_State.FullName, "sp_lang.inf"))
            If (fi_Sp.Exists() And (Not pLanguage = UserLanguage.Spanish)) Then
                fi_Sp.Delete()
            End If

            Dim fi_Jp As FileInfo = New FileInfo(Path.Combine(dir_State.FullName, "jp_lang.inf"))
            If (fi_Jp.Exists() And (Not pLanguage = UserLanguage.Japanese)) Then
                fi_Jp.Delete()
            End If

            Dim fi_Ru As FileInfo = New FileInfo(Path.Combine(dir_State.FullName, "ru_lang.inf"))
            If (fi_Ru.Exists() And (Not pLanguage = UserLanguage.Ruskie)) Then
                fi_Ru.Delete()
            End If

            Dim fi_Cn As FileInfo = New FileInfo(Path.Combine(dir_State.FullName, "cn_lang.inf"))
            If (fi_Cn.Exists() And (Not pLanguage = UserLanguage.ChineseSimplified)) Then
                fi_Cn.Delete()
            End If

            Dim fi_Kr As FileInfo = New FileInfo(Path.Combine(dir_State.FullName, "kr_lang.inf"))
            If (fi_Kr.Exists() And (Not pLanguage = UserLanguage.Korean)) Then
                fi_Kr.Delete()
            End If

            Dim fi_Pg As FileInfo = New FileInfo(Path.Combine(dir_State.FullName, "pg_lang.inf"))
            If (fi_Pg.Exists() And (Not pLanguage = UserLanguage.Portugese)) Then
                fi_Pg.Delete()
            End If

            Dim fi_It As FileInfo = New FileInfo(Path.Combine(dir_State.FullName, "it_lang.inf"))
            If (fi_It.Exists() And (Not pLanguage = UserLanguage.Italian)) Then
                fi_It.Delete()
            End If

            Dim fi_Du As FileInfo = New FileInfo(Path.Combine(dir_State.FullName, "du_lang.inf"))
            If (fi_Du.Exists() And (Not pLanguage = UserLanguage.Dutch)) Then
                fi_Du.Delete()
            End If


            Dim fi_Sw As FileInfo = New FileInfo(Path.Combine(dir_State.FullName, "sw_lang.inf"))
            If (fi_Sw.Exists() And (Not pLanguage = UserLanguage.Swedish)) Then
                fi_Sw.Delete()
            End If

            Dim fi_Nw As FileInfo = New FileInfo(Path.Combine(dir_State.FullName, "nw_lang.inf"))
            If (fi_Nw.Exists() And (Not pLanguage = UserLanguage.Norwegian)) Then
                fi_Nw.Delete()
            End If

            Dim fi_Pl As FileInfo = New FileInfo(Path.Combine(dir_State.FullName, "pl_lang.inf"))
            If (fi_Pl.Exists() And (Not pLanguage = UserLanguage.Polish)) Then
                fi_Pl.Delete()
            End If


            ' A short pause after the deletions, before the chosen marker is created.
            Thread.Sleep(100)
            Select Case pLanguage

                Case UserLanguage.German
                    CreateLanguageFile(fi_De)

                Case UserLanguage.French
                    CreateLanguageFile(fi_Fr)

                Case UserLanguage.Spanish
                    CreateLanguageFile(fi_Sp)

                Case UserLanguage.Japanese
                    CreateLanguageFile(fi_Jp)

                Case UserLanguage.Korean
                    CreateLanguageFile(fi_Kr)

                Case UserLanguage.ChineseSimplified
                    CreateLanguageFile(fi_Cn)

                Case UserLanguage.Ruskie
                    CreateLanguageFile(fi_Ru)

                Case UserLanguage.Portugese
                    CreateLanguageFile(fi_Pg)

                Case UserLanguage.Italian
                    CreateLanguageFile(fi_It)

                Case UserLanguage.Dutch
                    CreateLanguageFile(fi_Du)

                Case UserLanguage.Swedish
                    CreateLanguageFile(fi_Sw)

                Case UserLanguage.Norwegian
                    CreateLanguageFile(fi_Nw)

                Case UserLanguage.Polish
                    CreateLanguageFile(fi_Pl)

                ' English and any unlisted value create en_lang.inf. Only its absence of rivals
                ' matters to FindSavedSelectedLanguage, which does not look for it.
                Case Else
                    CreateLanguageFile(FI_en)


            End Select

        End If

    End Sub

#End Region

    ''' <summary>
    ''' Entry point for a language switch; it must run on the form's UI thread because it touches
    ''' controls. It saves the choice, updates mLanguage, refreshes every p_ string field and
    ''' re-captions the controls of UpdaterForm, Visual Basic's default instance of that form, which
    ''' must contain every control named below. For example, switching from English to German
    ''' deletes en_lang.inf, creates de_lang.inf and relabels the buttons in German at their chosen
    ''' sizes.
    ''' </summary>
    Public Sub MultiLanguage_ChangeControls(ByVal pLanguage As UserLanguage)

        ' The markers are rewritten only when the language actually changes or mFirstTimer is
        ' still True, which avoids the file deletions and the possible 3-second wait in
        ' CreateLanguageFile on repeated calls with the same language.
        If (Not (pLanguage = mLanguage)) Or (mFirstTimer) Then
            MultiLanguage_ChangeINFFile(pLanguage)
        End If

        ' Set before any captions change, so MultiLanguage_GetCurrentFont already reports the new
        ' language during and after this method.
        mLanguage = pLanguage


        ' Paired with ResumeLayout at the end, so the form lays itself out once instead of after
        ' each caption and font change.
        UpdaterForm.SuspendLayout()

        ' These string fields are consumed by code outside this class. They are refreshed here
        ' because nothing else re-resolves them after a switch.
        p_mlstr_Reboot = MultiLanguage_GetString(pLanguage, mlCap_Reboot)
        p_mlstr_OK = MultiLanguage_GetString(pLanguage, mlCap_OK)
        p_mlstr_Cancel = MultiLanguage_GetString(pLanguage, mlCap_Cancel)

        p_mlstr_UpdateStatus_SysLock = MultiLanguage_GetString(pLanguage, mlCap_UpdateStatus_SysLock)
        p_mlstr_UpdateStatus_SysLockF = MultiLanguage_GetString(pLanguage, mlCap_UpdateStatus_SysLockF)
        p_mlstr_UpdateStatus_SysUnLock = MultiLanguage_GetString(pLanguage, mlCap_UpdateStatus_SysUnLock)
        p_mlstr_UpdateStatus_SysUnLockF = MultiLanguage_GetString(pLanguage, mlCap_UpdateStatus_SysUnLockF)
        ''' Copy Files Menu
        p_mlstr_UpdateStatus_CopyingScan = MultiLanguage_GetString(pLanguage, mlCap_UpdateStatus_CopyingScan)
        p_mlstr_UpdateStatus_CopyingFiles = MultiLanguage_GetString(pLanguage, mlCap_UpdateStatus_CopyingFiles)
        p_mlstr_UpdateStatus_CopyingFilesComplete = MultiLanguage_GetString(pLanguage, mlCap_UpdateStatus_CopyingFilesComplete)
        p_mlstr_UpdateStatus_CopyingFilesFiles = MultiLanguage_GetString(pLanguage, mlCap_UpdateStatus_CopyingFilesFiles)

        MultiLanguage_ChangeControl(UpdaterForm.lbl_Copyright, pLanguage, mlCap_Copyright, 10, FontStyle.Regular)
        MultiLanguage_ChangeControl(UpdaterForm.cbtnCheckStatus, pLanguage, mlCap_CheckStatus, 12, FontStyle.Regular)
        MultiLanguage_ChangeControl(UpdaterForm.cbtnReboot, pLanguage, mlCap_RestartSystem, 10, FontStyle.Regular)
        MultiLanguage_ChangeControl(UpdaterForm.cbtnQuit, pLanguage, mlCap_QuitUtility, 10, FontStyle.Regular)
        MultiLanguage_ChangeControl(UpdaterForm.cbtnEWFUnlock, pLanguage, mlCap_Unlock, 10, FontStyle.Regular)
        MultiLanguage_ChangeControl(UpdaterForm.cbtnUpdateOS, pLanguage, mlCap_UpdateSystem, 10, FontStyle.Regular)
        MultiLanguage_ChangeControl(UpdaterForm.cbtnCopy, pLanguage, mlCap_Copy, 10, FontStyle.Regular)
        MultiLanguage_ChangeControl(UpdaterForm.cbtn_DSP_StartReprogram, pLanguage, mlCap_UpdateFlowmeter, 10, FontStyle.Regular)
        MultiLanguage_ChangeControl(UpdaterForm.cbtnLock, pLanguage, mlCap_Lock, 10, FontStyle.Regular)
        MultiLanguage_ChangeControl(UpdaterForm.tcheck_UnlockStep, pLanguage, mlCap_StepUnlock, 12, FontStyle.Bold)
        MultiLanguage_ChangeControl(UpdaterForm.tcheck_UpdateOSStep, pLanguage, mlCap_StepUpdateOS, 12, FontStyle.Bold)
        MultiLanguage_ChangeControl(UpdaterForm.tcheck_CopyStep, pLanguage, mlCap_StepCopy, 12, FontStyle.Bold)
        MultiLanguage_ChangeControl(UpdaterForm.tcheck_UpdateFlowmeterStep, pLanguage, mlCap_StepUpdateFlowmeter, 12, FontStyle.Bold)
        MultiLanguage_ChangeControl(UpdaterForm.tcheck_LockStep, pLanguage, mlCap_StepLock, 12, FontStyle.Bold)
        MultiLanguage_ChangeControl(UpdaterForm.tchkCopyAllFiles, pLanguage, mlCap_ForceCopy, 12, FontStyle.Regular)
        MultiLanguage_ChangeControl(UpdaterForm.cbtnCommConnect, pLanguage, mlCap_Connect, 12, FontStyle.Regular)
        ' Only the font changes here, at 8 point. The box's text is not translated.
        MultiLanguage_ChangeControl(UpdaterForm.RichTextBox1, pLanguage, 8, FontStyle.Regular)

        ' Embedded System Change
        p_mlstr_UpdateStatus_Begin = MultiLanguage_GetString(pLanguage, mlCap_UpdateStatus_Begin)
        p_mlstr_UpdateStatus_Boot = MultiLanguage_GetString(pLanguage, mlCap_UpdateStatus_Boot)
        p_mlstr_UpdateStatus_SendCmd = MultiLanguage_GetString(pLanguage, mlCap_UpdateStatus_SendCmd)
        p_mlstr_UpdateStatus_Ready = MultiLanguage_GetString(pLanguage, mlCap_UpdateStatus_Ready)
        p_mlstr_UpdateStatus_EmbeddedFile = MultiLanguage_GetString(pLanguage, mlCap_UpdateStatus_EmbeddedFile)
        p_mlstr_UpdateStatus_Success = MultiLanguage_GetString(pLanguage, mlCap_UpdateStatus_Success)
        p_mlstr_UpdateStatus_Failed = MultiLanguage_GetString(pLanguage, mlCap_UpdateStatus_Failed)
        p_mlstr_UpdateStatus_Erase = MultiLanguage_GetString(pLanguage, mlCap_UpdateStatus_Erase)
        p_mlstr_UpdateStatus_Program = MultiLanguage_GetString(pLanguage, mlCap_UpdateStatus_Program)
        p_mlstr_UpdateStatus_Verify = MultiLanguage_GetString(pLanguage, mlCap_UpdateStatus_Verify)
        p_mlstr_UpdateStatus_Error = MultiLanguage_GetString(pLanguage, mlCap_UpdateStatus_Error)
        p_mlstr_UpdateStatus_SuccessUpdate = MultiLanguage_GetString(pLanguage, mlCap_UpdateStatus_SuccessUpdate)
        p_mlstr_UpdateStatus_CritError = MultiLanguage_GetString(pLanguage, mlCap_UpdateStatus_CritError)
        p_mlstr_UpdateStatus_ExitMode = MultiLanguage_GetString(pLanguage, mlCap_UpdateStatus_ExitMode)

        ' The system update messages are resolved the same way as the embedded ones above.
        p_mlstr_UpdateStatus_SystemUpdateStarted = MultiLanguage_GetString(pLanguage, mlCap_UpdateStatus_SystemUpdateStarted)
        p_mlstr_UpdateStatus_SystemFail = MultiLanguage_GetString(pLanguage, mlCap_UpdateStatus_SystemFail)
        p_mlstr_UpdateStatus_DHCPEnabled = MultiLanguage_GetString(pLanguage, mlCap_UpdateStatus_DHCPEnabled)
        p_mlstr_UpdateStatus_DHCPDisabled = MultiLanguage_GetString(pLanguage, mlCap_UpdateStatus_DHCPDisabled)
        p_mlstr_UpdateStatus_IPSetTo = MultiLanguage_GetString(pLanguage, mlCap_UpdateStatus_IPSetTo)
        ' These five fields carry the p_mlCap_ prefix even though they hold plain strings like the
        ' p_mlstr_ fields.
        p_mlCap_UpdateStatus_SubNet = MultiLanguage_GetString(pLanguage, mlCap_UpdateStatus_SubNet)
        p_mlCap_UpdateStatus_Firewall = MultiLanguage_GetString(pLanguage, mlCap_UpdateStatus_Firewall)
        p_mlCap_UpdateStatus_Timezone = MultiLanguage_GetString(pLanguage, mlCap_UpdateStatus_Timezone)
        p_mlCap_UpdateStatus_SystemRestore = MultiLanguage_GetString(pLanguage, mlCap_UpdateStatus_SystemRestore)
        p_mlCap_UpdateStatus_SystemUDComplete = MultiLanguage_GetString(pLanguage, mlCap_UpdateStatus_SystemUDComplete)


        ' Boot Logo Update

        p_mlCap_UpdateBootLogo_ModuleAdded = MultiLanguage_GetString(pLanguage, mlCap_UpdateBootLogo_ModuleAdded)
        ' Both boot logo fields are refreshed, in the opposite order to their declarations, which
        ' makes no difference since each is independent.
        p_mlCap_UpdateBootLogo_ModuleDeleted = MultiLanguage_GetString(pLanguage, mlCap_UpdateBootLogo_ModuleDeleted)

        ' ResumeLayout applies the pending layout, and Refresh repaints at once so the new text
        ' shows without waiting for the next paint message.
        UpdaterForm.ResumeLayout()
        UpdaterForm.Refresh()


    End Sub

End Class
