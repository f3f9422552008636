' Keeps translated captions for a dashboard's system-menu buttons and prompts in fourteen
' languages, remembers the chosen language as a marker file, and applies captions and
' script-suited fonts to controls on the DashBoard form. The constructor reads the saved marker
' into mLanguage and then fills every caption structure through Set_Strings_SYSTEM. A language
' switch goes through MultiLanguage_ChangeLanguage, which rewrites the marker file when needed and
' then calls MultiLanguage_ChangeControls. That method pushes each caption through
' MultiLanguage_GetString and the MultiLanguage_ChangeControl overloads, and copies a few prompt
' texts into the public p_mlstr_ strings. MultiLanguage_ChangeControls touches DashBoard controls,
' so it can only run once that form's controls exist.
Option Compare Text
Imports CButtonLib
''' <summary>
''' All state sits in public fields that other code may read or overwrite between calls; the
''' font-selection methods read the strFont_ fields at call time, so changing one affects the next
''' call.
''' </summary>
Public Class FlowmeterSettings_ControlContents

    ''' <summary>
    ''' Set to English here, but the constructor replaces it with the saved language. After that,
    ''' the shown code changes it only in MultiLanguage_ChangeLanguage. MultiLanguage_GetCurrentFont
    ''' and the parameterless MultiLanguage_ChangeControls read it.
    ''' </summary>
    Public mLanguage As UserLanguage = UserLanguage.English

#Region "SYSTEM Menu ================================================"
    'Added Language for the SYSTEM menu buttons - 1/16/13
    Public mlCap_TouchCal As MultiLanguageStructures.MultiLanguageString
    ''' <summary>
    ''' Each mlCap_ field holds one caption with one member per language. Set_Strings_SYSTEM fills
    ''' the members one at a time, and MultiLanguage_GetString picks the member for a given
    ''' language.
    ''' </summary>
    Public mlCap_UpdateBios As MultiLanguageStructures.MultiLanguageString
    Public mlCap_Ping As MultiLanguageStructures.MultiLanguageString
    Public mlCap_ChkDsk As MultiLanguageStructures.MultiLanguageString
    Public mlCap_EWFStatus As MultiLanguageStructures.MultiLanguageString
    Public mlCap_EWFUnlock As MultiLanguageStructures.MultiLanguageString
    Public mlCap_EWFLock As MultiLanguageStructures.MultiLanguageString
    Public mlCap_HORMEnable As MultiLanguageStructures.MultiLanguageString
    Public mlCap_HORMDisable As MultiLanguageStructures.MultiLanguageString
    Public mlCap_Shutdown As MultiLanguageStructures.MultiLanguageString
    Public mlCap_LogOff As MultiLanguageStructures.MultiLanguageString
    Public mlCap_Restart As MultiLanguageStructures.MultiLanguageString
    Public mlCap_Quit As MultiLanguageStructures.MultiLanguageString
    Public mlCap_OK As MultiLanguageStructures.MultiLanguageString
    Public mlCap_cancel As MultiLanguageStructures.MultiLanguageString

    ''' <summary>
    ''' These four captions go on no control here; MultiLanguage_ChangeControls resolves each into
    ''' the p_mlstr_ string of the same suffix.
    ''' </summary>
    Public mlCap_CalModeSet As MultiLanguageStructures.MultiLanguageString
    Public mlCap_CalModeClear As MultiLanguageStructures.MultiLanguageString
    Public mlCap_HibernateSet As MultiLanguageStructures.MultiLanguageString
    Public mlCap_HibernateClear As MultiLanguageStructures.MultiLanguageString

    ''' <summary>
    ''' English defaults that stay in place until MultiLanguage_ChangeControls runs. The constructor
    ''' doesn't call it, so a fresh instance still holds these English texts even when another
    ''' language was saved.
    ''' </summary>
    Public p_mlstr_CalModeSet As String = "Set Cal Mode"
    Public p_mlstr_CalModeClear As String = "Clear Cal Mode"
    Public p_mlstr_HibernateSet As String = "Set Quick Start"
    Public p_mlstr_HibernateClear As String = "Clear Quick Start"

    'Added Language for Confirm ShutDown & Restart msgbox - 1/16/13
    Public mlCap_ThisActionReboot As MultiLanguageStructures.MultiLanguageString
    ''' <summary>
    ''' Resolved into p_mlstr_OKCancel by MultiLanguage_ChangeControls, in the same way as the
    ''' caption fields above.
    ''' </summary>
    Public mlCap_OKCancel As MultiLanguageStructures.MultiLanguageString
    ''' <summary>
    ''' This default matches mlCap_OKCancel.En character for character, double spaces included, so
    ''' an English refresh leaves the text unchanged.
    ''' </summary>
    Public p_mlstr_OKCancel As String = "OK to Continue  or  CANCEL to stop"
    Public p_mlstr_ThisActionReboot As String = "This action automatically reboots PC"

    'Added Dashboad ABOUT Screens -- 1/23/13
    Public mlCap_About_Phone As MultiLanguageStructures.MultiLanguageString
    ''' <summary>
    ''' The About captions hold identical text in every language member, so a lookup returns the
    ''' same string whichever language is selected.
    ''' </summary>
    Public mlCap_About_Website As MultiLanguageStructures.MultiLanguageString
    Public mlCap_About_Copyright As MultiLanguageStructures.MultiLanguageString


#End Region

    ''' <summary>
    ''' Family names for Japanese, Chinese and Korean script. The font-selection methods read these
    ''' fields at call time, while other languages get family names written directly in those
    ''' methods.
    ''' </summary>
    Public strFont_Jp As String = "Meiryo"
    Public strFont_Cs As String = "SimHei"
    Public strFont_Kr As String = "Gulim"
    Public strFont_En As String = "Microsoft Sans Serif"

#Region "Constructor ==============================================="

    ''' <summary>
    ''' Builds the instance with the saved language and the filled caption tables, but applies
    ''' nothing to any control.
    ''' </summary>
    Public Sub New()

        ' Reads the marker file so later lookups use the language chosen in an earlier session, or
        ' English when no marker is found.
        mLanguage = FindSavedSelectedLanguage()
        ' Must run before any MultiLanguage_GetString or MultiLanguage_ChangeControl call that
        ' passes an mlCap_ field, so those calls see the translated text.
        Set_Strings_SYSTEM()

    End Sub

    ''' <summary>
    ''' Adding a language means adding a member here for every caption, a case in
    ''' MultiLanguage_GetString, and a marker file in both FindSavedSelectedLanguage and
    ''' MultiLanguage_ChangeINFFile.
    ''' </summary>
    Private Sub Set_Strings_SYSTEM()

        ' The vbCrLf splits the English caption over two lines on the button face.
        mlCap_TouchCal.En = "Run" & vbCrLf & "Touch Cal"
        mlCap_TouchCal.De = "Touch-Kalib. ausführen"
        mlCap_TouchCal.Fr = "Exécuter l'étalonnage tactile"
        mlCap_TouchCal.Sp = "Ejecutar calibración táctil"
        mlCap_TouchCal.Jp = "タッチCalのラン"
        mlCap_TouchCal.Ru = "Калибровка экрана"
        mlCap_TouchCal.Cs = "运行触摸校正"
        mlCap_TouchCal.Kr = "실행 터치 교정"
        mlCap_TouchCal.Pg = "Executar calibração táctil"
        mlCap_TouchCal.It = "Esegui Cal sfioramento"
        mlCap_TouchCal.Du = "Tikkalibratie starten"
        mlCap_TouchCal.Sw = "Kör Touch Kal"
        mlCap_TouchCal.Nw = "Kjør berørings kalibrering"
        mlCap_TouchCal.Pl = "Uruchom kalibrację dotykową"

        mlCap_UpdateBios.En = "Update" & vbCrLf & "BIOS"
        mlCap_UpdateBios.De = "BIOS aktualisieren"
        mlCap_UpdateBios.Fr = "Actualiser le Bios"
        mlCap_UpdateBios.Sp = "Actualizar BIOS"
        ' The Japanese BIOS caption is also split over two lines with vbCrLf.
        mlCap_UpdateBios.Jp = "BIOS" & vbCrLf & "のアップデート"
        mlCap_UpdateBios.Ru = "Обновление BIOS"
        mlCap_UpdateBios.Cs = "更新 BIOS"
        mlCap_UpdateBios.Kr = "BIOS 업데이트"
        mlCap_UpdateBios.Pg = "Atualizar BIOS"
        mlCap_UpdateBios.It = "Aggiorna BIOS"
        mlCap_UpdateBios.Du = "BIOS bijwerken"
        mlCap_UpdateBios.Sw = "Updatera BIOS"
        mlCap_UpdateBios.Nw = "Oppdater BIOS"
        mlCap_UpdateBios.Pl = "Zaktualizuj BIOS"

        ' Of these languages, only the English, Chinese, Korean and Polish texts name a disk
        ' check; the rest name a disk repair. The button is cbtnCHKDSK in
        ' MultiLanguage_ChangeControls.
        mlCap_ChkDsk.En = "Check Disk"
        mlCap_ChkDsk.De = "Reparieren Laufwerk"
        mlCap_ChkDsk.Fr = "Disque de réparation"
        mlCap_ChkDsk.Sp = "disco de reparación"
        mlCap_ChkDsk.Jp = "リペアディスクドライブ"
        mlCap_ChkDsk.Ru = "диск ремонт дисков"
        mlCap_ChkDsk.Cs = "检查磁盘"
        mlCap_ChkDsk.Kr = "디스크 확인"
        mlCap_ChkDsk.Pg = "disco de reparação"
        mlCap_ChkDsk.It = "Disco di ripristino"
        mlCap_ChkDsk.Du = "Repair Disk"
        mlCap_ChkDsk.Sw = "Reparation hårddisk"
        mlCap_ChkDsk.Nw = "Reparasjon harddisk"
        mlCap_ChkDsk.Pl = "Sprawdź dysk"

        ' Several languages keep the bare word PING. Others prefix a verb, so caption lengths
        ' differ widely at the same 9-point bold size.
        mlCap_Ping.En = "PING"
        mlCap_Ping.De = "Führen PING"
        mlCap_Ping.Fr = "exécuter PING"
        mlCap_Ping.Sp = "Ejecutar PING"
        mlCap_Ping.Jp = "PING を実行します"
        mlCap_Ping.Ru = "Запустить PING"
        mlCap_Ping.Cs = "PING"
        mlCap_Ping.Kr = "PING"
        mlCap_Ping.Pg = "executar PING"
        mlCap_Ping.It = "Esegui PING"
        mlCap_Ping.Du = "PING"
        mlCap_Ping.Sw = "PING"
        mlCap_Ping.Nw = "PING"
        mlCap_Ping.Pl = "PING"

        mlCap_EWFStatus.En = "EWF Status"
        mlCap_EWFStatus.De = "EWF-Status"
        mlCap_EWFStatus.Fr = "Statut EWF"
        mlCap_EWFStatus.Sp = "Estado de EWF"
        mlCap_EWFStatus.Jp = "EWFの状態"
        mlCap_EWFStatus.Ru = "Состояние EWF"
        mlCap_EWFStatus.Cs = "EWF 状态"
        mlCap_EWFStatus.Kr = "EWF 상태"
        mlCap_EWFStatus.Pg = "Status EWF"
        mlCap_EWFStatus.It = "Stato EWF"
        mlCap_EWFStatus.Du = "EWF-stand"
        mlCap_EWFStatus.Sw = "EWF Status"
        mlCap_EWFStatus.Nw = "EWF-status"
        mlCap_EWFStatus.Pl = "Stan filtra EWF"

        mlCap_EWFUnlock.En = "Unlock OS"
        mlCap_EWFUnlock.De = "OS entsperren"
        mlCap_EWFUnlock.Fr = "Déverrouiller le système d'exploitation"
        mlCap_EWFUnlock.Sp = "Desbloquear OS"
        mlCap_EWFUnlock.Jp = "OSのロックの解錠"
        mlCap_EWFUnlock.Ru = "Разблокировать OS"
        mlCap_EWFUnlock.Cs = "解锁 OS"
        mlCap_EWFUnlock.Kr = "OS 잠금 해제"
        mlCap_EWFUnlock.Pg = "Desbloquear OS"
        mlCap_EWFUnlock.It = "Sblocca OS"
        mlCap_EWFUnlock.Du = "Besturingssysteem ontgrendelen"
        mlCap_EWFUnlock.Sw = "Lås Upp OS"
        mlCap_EWFUnlock.Nw = "Lås opp OS"
        mlCap_EWFUnlock.Pl = "Odblokuj OS"

        mlCap_EWFLock.En = "Lock OS"
        mlCap_EWFLock.De = "OS sperren"
        mlCap_EWFLock.Fr = "Verrouiller le système d'exploitation"
        mlCap_EWFLock.Sp = "Bloquear OS"
        mlCap_EWFLock.Jp = "OSのロック"
        mlCap_EWFLock.Ru = "Заблокировать OS"
        mlCap_EWFLock.Cs = "锁定 OS"
        mlCap_EWFLock.Kr = "OS 잠금"
        mlCap_EWFLock.Pg = "Bloquear OS"
        mlCap_EWFLock.It = "Blocca OS"
        mlCap_EWFLock.Du = "Besturingssysteem vergrendelen"
        mlCap_EWFLock.Sw = "Lås OS"
        mlCap_EWFLock.Nw = "Lås OS"
        mlCap_EWFLock.Pl = "Zablokuj OS"

        mlCap_HORMEnable.En = "Enable HORM"
        mlCap_HORMEnable.De = "HORM aktivieren"
        mlCap_HORMEnable.Fr = "Activer HORM"
        mlCap_HORMEnable.Sp = "Activar HORM"
        mlCap_HORMEnable.Jp = "HORMが可能です"
        mlCap_HORMEnable.Ru = "Вкл HORM"
        mlCap_HORMEnable.Cs = "启用 HORM"
        mlCap_HORMEnable.Kr = "HORM 활성화"
        mlCap_HORMEnable.Pg = "Habilitar HORM"
        mlCap_HORMEnable.It = "Abilita HORM"
        mlCap_HORMEnable.Du = "HORM inschakelen"
        mlCap_HORMEnable.Sw = "Öppna HORM"
        mlCap_HORMEnable.Nw = "Aktiver HORM"
        mlCap_HORMEnable.Pl = "Włącz funkcję HORM"

        mlCap_HORMDisable.En = "Disable HORM"
        mlCap_HORMDisable.De = "HORM deaktivieren"
        mlCap_HORMDisable.Fr = "Désactiver HORM"
        mlCap_HORMDisable.Sp = "Desactivar HORM"
        mlCap_HORMDisable.Jp = "HORMが出来ません"
        mlCap_HORMDisable.Ru = "Выкл HORM"
        mlCap_HORMDisable.Cs = "禁用 HORM"
        mlCap_HORMDisable.Kr = "HORM 비활성화"
        mlCap_HORMDisable.Pg = "Desativar HORM"
        mlCap_HORMDisable.It = "Disabilita HORM"
        mlCap_HORMDisable.Du = "HORM uitschakelen"
        mlCap_HORMDisable.Sw = "Stäng av HORM"
        mlCap_HORMDisable.Nw = "Deaktiver HORM"
        mlCap_HORMDisable.Pl = "Wyłącz funkcję HORM"

        ' These captions go on cbtnLogOff; the parenthesised part is part of the caption text in
        ' every language.
        mlCap_LogOff.En = "Log Off (Advanced)"
        mlCap_LogOff.De = "Log aus (Fortgeschritten)"
        mlCap_LogOff.Fr = "Se déconnecter (Avancé)"
        mlCap_LogOff.Sp = "Finalizar sesión (Avanzado)"
        mlCap_LogOff.Jp = "ログオフ（上級）"
        mlCap_LogOff.Ru = "Выход (продвинутый)"
        mlCap_LogOff.Cs = "注销 (进)"
        mlCap_LogOff.Kr = "로그오프 (고급)"
        mlCap_LogOff.Pg = "Logoff (Avançado)"
        mlCap_LogOff.It = "Disconnetti (Avanzato)"
        mlCap_LogOff.Du = "Afmelden (Gevorderd)"
        mlCap_LogOff.Sw = "Logga av (Avancerad)"
        mlCap_LogOff.Nw = "Logg av (Avanserte)"
        mlCap_LogOff.Pl = "Wyloguj (Zaawansowany)"

        ' The Shutdown captions read as power-off wording and are bound to cbtnShutdown, the last
        ' button updated in MultiLanguage_ChangeControls.
        mlCap_Shutdown.En = "Power Off"
        mlCap_Shutdown.De = "Ausschalten"
        mlCap_Shutdown.Fr = "Arrêter"

        mlCap_Shutdown.Sp = "Apagado"
        mlCap_Shutdown.Jp = "電源オフ"
        mlCap_Shutdown.Ru = "прекращать"
        mlCap_Shutdown.Cs = "关机"
        mlCap_Shutdown.Kr = "전원 끄기"
        mlCap_Shutdown.Pg = "Desligar"
        mlCap_Shutdown.It = "Spegni"
        mlCap_Shutdown.Du = "Uitschakelen"
        mlCap_Shutdown.Sw = "Stäng av"
        mlCap_Shutdown.Nw = "slå av"
        mlCap_Shutdown.Pl = "Wyłącz"

        ' The Restart captions go on cbtnRestart. The reboot warning in mlCap_ThisActionReboot is
        ' a separate string resolved into p_mlstr_ThisActionReboot.
        mlCap_Restart.En = "Restart PC"

        mlCap_Restart.De = "PC neu starten"
        mlCap_Restart.Fr = "Redémarrer le PC"
        mlCap_Restart.Sp = "Reiniciar PC"
        mlCap_Restart.Jp = "パソコンの再起動"
        mlCap_Restart.Ru = "Перезагрузка ПК"
        mlCap_Restart.Cs = "重新启动 PC"
        mlCap_Restart.Kr = "PC 다시 시작"
        mlCap_Restart.Pg = "Reiniciar PC"
        mlCap_Restart.It = "Riavvia PC"
        mlCap_Restart.Du = "PC opnieuw opstarten"
        mlCap_Restart.Sw = "Starta om PC"
        mlCap_Restart.Nw = "Start PC på nytt"
        mlCap_Restart.Pl = "Uruchom PC"

        mlCap_Quit.En = "Quit Dashboard"
        mlCap_Quit.De = "Systemoberfläche verlassen"
        mlCap_Quit.Fr = "Quitter le tableau de bord"
        mlCap_Quit.Sp = "Abandonar el tablero"
        mlCap_Quit.Jp = "ダッシュボードを閉じる"
        mlCap_Quit.Ru = "Выйти из инструментов"
        mlCap_Quit.Cs = "退出仪表盘"
        mlCap_Quit.Kr = "대시보드 종료"
        mlCap_Quit.Pg = "Sair do painel"
        mlCap_Quit.It = "Termina dashboard"
        mlCap_Quit.Du = "Dashboard sluiten"
        mlCap_Quit.Sw = "Avsluta kontrollpanelen"
        mlCap_Quit.Nw = "Avslutt kontrollbord"
        mlCap_Quit.Pl = "Zamknij pulpit nawigacyjny"

        ' The English text here equals the default of p_mlstr_CalModeSet, so switching to English
        ' leaves that string as it started.
        mlCap_CalModeSet.En = "Set Cal Mode"
        mlCap_CalModeSet.De = "Kal.-Modus einstelle"
        mlCap_CalModeSet.Fr = "Définir le mode d'étalonnage"
        mlCap_CalModeSet.Sp = "Establecer modo de calibración"
        mlCap_CalModeSet.Jp = "校正モードの設定"
        mlCap_CalModeSet.Ru = "Установка режима калибровки"
        mlCap_CalModeSet.Cs = "设定校正模式"
        mlCap_CalModeSet.Kr = "Cal 모두 설정"
        mlCap_CalModeSet.Pg = "Definir modo de calibração"
        mlCap_CalModeSet.It = "Imposta modalità Cal"
        mlCap_CalModeSet.Du = "Kalibratiemodus instellen"
        mlCap_CalModeSet.Sw = "Ställ in Kal Läge"
        mlCap_CalModeSet.Nw = "Angi kalibreringsmodus"
        mlCap_CalModeSet.Pl = "Włącz tryb kalibracji"

        mlCap_CalModeClear.En = "Clear Cal Mode"
        mlCap_CalModeClear.De = "Kal.-Modus abschalten"
        mlCap_CalModeClear.Fr = "Effacer le mode d'étalonnage"
        mlCap_CalModeClear.Sp = "Borrar modo de calibración"
        mlCap_CalModeClear.Jp = "校正モードをクリア"
        mlCap_CalModeClear.Ru = "Сброс режима калибровки"
        mlCap_CalModeClear.Cs = "清除校正模式"
        mlCap_CalModeClear.Kr = "Cal 모드 지우기"
        mlCap_CalModeClear.Pg = "Limpar modo de calibração"
        mlCap_CalModeClear.It = "Cancella modalità Cal"
        mlCap_CalModeClear.Du = "Kalibratiemodus wissen"
        mlCap_CalModeClear.Sw = "Rensa Kal Läge"
        mlCap_CalModeClear.Nw = "Slett kalibreringsmodus"
        mlCap_CalModeClear.Pl = "Wyłącz tryb kalibracji"

        ' The Hibernate captions carry quick-start wording, and they replace the p_mlstr_Hibernate
        ' defaults, which use the same English text.
        mlCap_HibernateSet.En = "Set Quick Start"
        mlCap_HibernateSet.De = "Schnellstart einstellen"
        mlCap_HibernateSet.Fr = "Définir le démarrage rapide"
        mlCap_HibernateSet.Sp = "Establecer inicio rápido"
        mlCap_HibernateSet.Jp = "クイック・スタートの設定"
        mlCap_HibernateSet.Ru = "Установка быстрого запуска"
        mlCap_HibernateSet.Cs = "设定快速启动"
        mlCap_HibernateSet.Kr = "빠른 시작 설정"
        mlCap_HibernateSet.Pg = "Definir início rápido"
        mlCap_HibernateSet.It = "Imposta avvio rapido"
        mlCap_HibernateSet.Du = "Stelle start instellen"
        mlCap_HibernateSet.Sw = "Ställ in Snabbstart"
        mlCap_HibernateSet.Nw = "Angi hurtigstart"
        mlCap_HibernateSet.Pl = "Włącz szybki start"

        mlCap_HibernateClear.En = "Clear Quick Start"
        mlCap_HibernateClear.De = "Schnellstart abschalten"
        mlCap_HibernateClear.Fr = "Effacer le démarrage rapide"
        mlCap_HibernateClear.Sp = "Borrar inicio rápido"
        mlCap_HibernateClear.Jp = "クイック・スタートをクリア"
        mlCap_HibernateClear.Ru = "Сброс быстрого запуска"
        mlCap_HibernateClear.Cs = "清除快速启动"
        mlCap_HibernateClear.Kr = "빠른 시작 지우기"
        mlCap_HibernateClear.Pg = "Limpar início rápido"
        mlCap_HibernateClear.It = "Cancella avvio rapido"
        mlCap_HibernateClear.Du = "Snelle start wissen"
        mlCap_HibernateClear.Sw = "Rensa Snabbstart"
        mlCap_HibernateClear.Nw = "Slett hurtigstart"
        mlCap_HibernateClear.Pl = "Wyłącz szybki start"

        ' This English text equals p_mlstr_ThisActionReboot's default, so the string is unchanged
        ' after an English refresh.
        mlCap_ThisActionReboot.En = "This action automatically reboots PC"
        mlCap_ThisActionReboot.De = "Diese Aktion wird automatisch neu gestartet PC"
        mlCap_ThisActionReboot.Fr = "Cette action redémarre automatiquement le PC"
        mlCap_ThisActionReboot.Sp = "Esta acción reinicia automáticamente PC"
        mlCap_ThisActionReboot.Jp = "このアクションは、自動的に再起動し、PCを"
        mlCap_ThisActionReboot.Ru = "Это действие автоматически перезагружается ПК"
        mlCap_ThisActionReboot.Cs = "该操作会自动重新启动 PC"
        mlCap_ThisActionReboot.Kr = "이 작업은 자동으로 PC를 다시 부팅합니다."
        mlCap_ThisActionReboot.Pg = "Esta ação reinicia automaticamente PC"
        mlCap_ThisActionReboot.It = "Questa azione si riavvia automaticamente per PC"
        mlCap_ThisActionReboot.Du = "Deze actie start automatisch opnieuw op PC"
        mlCap_ThisActionReboot.Sw = "Åtgärden startar automatiskt PC"
        mlCap_ThisActionReboot.Nw = "Denne handlingen nytt automatisk PC"
        mlCap_ThisActionReboot.Pl = "Ta czynność automatycznie restartuje komputer"

        ' The English text, double spaces included, matches p_mlstr_OKCancel's default.
        mlCap_OKCancel.En = "OK to Continue  or  CANCEL to stop"
        mlCap_OKCancel.De = "OK, um fortzufahren oder auf CANCEL, um zu stoppen"
        mlCap_OKCancel.Fr = "OK pour continuer ou sur CANCEL pour arrêter"
        mlCap_OKCancel.Sp = "OK para continuar o CANCEL para detener"
        mlCap_OKCancel.Jp = "[OK]を続行または停止するCANCELする"
        mlCap_OKCancel.Ru = "ОК для продолжения или CANCEL, чтобы остановить"
        mlCap_OKCancel.Cs = "'确定'(OK)以继续或'取消'(CANCEL)以停止"
        mlCap_OKCancel.Kr = "계속하려면 'OK'(확인)를 누르고 중지하려면 'CANCEL'(취소)을 누르십시오."
        mlCap_OKCancel.Pg = "OK para continuar ou CANCEL para interromper"
        mlCap_OKCancel.It = "OK per continuare o CANCEL per interrompere"
        mlCap_OKCancel.Du = "OK te gaan of op CANCEL om te stoppen"
        mlCap_OKCancel.Sw = "OK för att fortsätta eller på CANCEL för att stoppa"
        mlCap_OKCancel.Nw = "OK for å fortsette eller CANCEL for å stoppe"
        mlCap_OKCancel.Pl = "Kliknij OK, by kontynuować, lub ANULUJ(CANCEL), by zatrzymać"

        ' The same value goes into all fourteen members, so no language changes it.
        mlCap_About_Phone.En = "800-555-0199"
        mlCap_About_Phone.De = "800-555-0199"
        mlCap_About_Phone.Fr = "800-555-0199"
        mlCap_About_Phone.Sp = "800-555-0199"
        mlCap_About_Phone.Jp = "800-555-0199"
        mlCap_About_Phone.Ru = "800-555-0199"
        mlCap_About_Phone.Cs = "800-555-0199"
        mlCap_About_Phone.Kr = "800-555-0199"
        mlCap_About_Phone.Pg = "800-555-0199"
        mlCap_About_Phone.It = "800-555-0199"
        mlCap_About_Phone.Du = "800-555-0199"
        mlCap_About_Phone.Sw = "800-555-0199"
        mlCap_About_Phone.Nw = "800-555-0199"
        mlCap_About_Phone.Pl = "800-555-0199"

        mlCap_About_Website.En = "www.contoso-instruments.example"
        mlCap_About_Website.De = "www.contoso-instruments.example"
        mlCap_About_Website.Fr = "www.contoso-instruments.example"
        mlCap_About_Website.Sp = "www.contoso-instruments.example"
        mlCap_About_Website.Jp = "www.contoso-instruments.example"
        mlCap_About_Website.Ru = "www.contoso-instruments.example"
        mlCap_About_Website.Cs = "www.contoso-instruments.example"
        mlCap_About_Website.Kr = "www.contoso-instruments.example"
        mlCap_About_Website.Pg = "www.contoso-instruments.example"
        mlCap_About_Website.It = "www.contoso-instruments.example"
        mlCap_About_Website.Du = "www.contoso-instruments.example"
        mlCap_About_Website.Sw = "www.contoso-instruments.example"
        mlCap_About_Website.Nw = "www.contoso-instruments.example"
        mlCap_About_Website.Pl = "www.contoso-instruments.example"

        ' As with the other About fields, every language member receives one identical string.
        mlCap_About_Copyright.En = "©2015 Contoso Instruments, Inc. All rights reserved.  www.contoso-instruments.example"
        mlCap_About_Copyright.De = "©2015 Contoso Instruments, Inc. All rights reserved.  www.contoso-instruments.example"
        mlCap_About_Copyright.Fr = "©2015 Contoso Instruments, Inc. All rights reserved.  www.contoso-instruments.example"
        mlCap_About_Copyright.Sp = "©2015 Contoso Instruments, Inc. All rights reserved.  www.contoso-instruments.example"
        mlCap_About_Copyright.Jp = "©2015 Contoso Instruments, Inc. All rights reserved.  www.contoso-instruments.example"
        mlCap_About_Copyright.Ru = "©2015 Contoso Instruments, Inc. All rights reserved.  www.contoso-instruments.example"
        mlCap_About_Copyright.Cs = "©2015 Contoso Instruments, Inc. All rights reserved.  www.contoso-instruments.example"
        mlCap_About_Copyright.Kr = "©2015 Contoso Instruments, Inc. All rights reserved.  www.contoso-instruments.example"
        mlCap_About_Copyright.Pg = "©2015 Contoso Instruments, Inc. All rights reserved.  www.contoso-instruments.example"
        mlCap_About_Copyright.It = "©2015 Contoso Instruments, Inc. All rights reserved.  www.contoso-instruments.example"
        mlCap_About_Copyright.Du = "©2015 Contoso Instruments, Inc. All rights reserved.  www.contoso-instruments.example"
        mlCap_About_Copyright.Sw = "©2015 Contoso Instruments, Inc. All rights reserved.  www.contoso-instruments.example"
        mlCap_About_Copyright.Nw = "©2015 Contoso Instruments, Inc. All rights reserved.  www.contoso-instruments.example"
        mlCap_About_Copyright.Pl = "©2015 Contoso Instruments, Inc. All rights reserved.  www.contoso-instruments.example"


    End Sub

#End Region

#Region "Load Pipe Schedule File =================================="
    Public Sub LoadPipeScheduleTables()

    End Sub

    ''' <summary>
    ''' CType from String to Single parses with the current culture, so the decimal separator
    ''' follows regional settings. Text that isn't a number throws InvalidCastException rather than
    ''' returning zero.
    ''' </summary>
    Private Function cStrToSng(ByVal stra As String) As Single
        Return CType(stra, Single)
    End Function


#End Region

#Region "Multi Language Selection ================================="
    ''' <summary>
    ''' Chooses the family from mLanguage, not from a parameter. Japanese, Chinese and Korean get
    ''' their strFont_ family, while Ruskie and every other language get Courier. Size and style
    ''' pass through unchanged, for example 12 Regular by default.
    ''' </summary>
    Public Function MultiLanguage_GetCurrentFont(Optional iFontSz As Integer = 12, Optional iFontWt As FontStyle = FontStyle.Regular)

        ' Every branch of the Select below replaces this starting font, so only the Select decides
        ' the returned family.
        Dim fnt As New Font("Microsoft Sans Serif", iFontSz, iFontWt)
        Select Case mLanguage
            Case UserLanguage.Japanese : fnt = New Font(strFont_Jp, iFontSz, iFontWt)
            Case UserLanguage.ChineseSimplified : fnt = New Font(strFont_Cs, iFontSz, iFontWt)
            Case UserLanguage.Korean : fnt = New Font(strFont_Kr, iFontSz, iFontWt)
            Case UserLanguage.Ruskie : fnt = New Font("Courier", iFontSz, iFontWt)
            Case Else : fnt = New Font("Courier", iFontSz, iFontWt)
        End Select
        Return fnt

    End Function

    ''' <summary>
    ''' Maps a language to one member of the caption structure. The structure is passed ByRef but
    ''' never written. Callers get whatever text Set_Strings_SYSTEM stored, which depends on the
    ''' constructor having run first.
    ''' </summary>
    Public Function MultiLanguage_GetString(pLanguage As UserLanguage, ByRef mlcap_Local As MultiLanguageStructures.MultiLanguageString) As String

        Dim s As String = ""
        ' The cases list the thirteen non-English languages one by one; order doesn't matter
        ' because each value matches a single case.
        Select Case pLanguage
            Case UserLanguage.ChineseSimplified : s = mlcap_Local.Cs

            Case UserLanguage.Korean : s = mlcap_Local.Kr

            Case UserLanguage.Japanese : s = mlcap_Local.Jp

            Case UserLanguage.Ruskie : s = mlcap_Local.Ru

            Case UserLanguage.German : s = mlcap_Local.De

            Case UserLanguage.French : s = mlcap_Local.Fr

            Case UserLanguage.Spanish : s = mlcap_Local.Sp

            Case UserLanguage.Portugese : s = mlcap_Local.Pg

            Case UserLanguage.Italian : s = mlcap_Local.It

            Case UserLanguage.Dutch : s = mlcap_Local.Du

            Case UserLanguage.Swedish : s = mlcap_Local.Sw

            Case UserLanguage.Polish : s = mlcap_Local.Pl

            Case UserLanguage.Norwegian : s = mlcap_Local.Nw

            ' English, and any language value not listed above, falls through to the En member.
            Case Else : s = mlcap_Local.En
        End Select
        Return s
    End Function

    ''' <summary>
    ''' CButton overload with a ready-made caption. It adjusts size per script: with 9 requested,
    ''' Chinese gets 12, Korean 11, Japanese and Ruskie 8, and others 9. The caption is passed ByRef
    ''' but only read.
    ''' </summary>
    Public Sub MultiLanguage_ChangeControl(ByRef CBtn As CButton, pLanguage As UserLanguage, ByRef strCaption As String, _
                                           Optional iFontSz As Integer = 12, Optional iFontWt As FontStyle = FontStyle.Regular)

        Select Case pLanguage
            Case UserLanguage.ChineseSimplified : CBtn.Font = New Font(strFont_Cs, iFontSz + 3, iFontWt)
            Case UserLanguage.Korean : CBtn.Font = New Font(strFont_Kr, iFontSz + 2, iFontWt)
            Case UserLanguage.Japanese : CBtn.Font = New Font(strFont_Jp, iFontSz - 1, iFontWt)
            Case UserLanguage.Ruskie : CBtn.Font = New Font("Microsoft Sans Serif", iFontSz - 1, iFontWt)
            Case Else : CBtn.Font = New Font("Microsoft Sans Serif", iFontSz, iFontWt)
        End Select
        ' Text is set after Font, so the caption is laid out with the new font.
        CBtn.Text = strCaption

    End Sub

    ''' <summary>
    ''' Same sizing as the CButton overload above, but the caption is first resolved from the
    ''' structure for pLanguage. With 9 bold and Korean, the button gets the Kr text in Gulim at 11
    ''' bold.
    ''' </summary>
    Public Sub MultiLanguage_ChangeControl(ByRef CBtn As CButton, pLanguage As UserLanguage, _
                                           ByRef mlcap_Local As MultiLanguageStructures.MultiLanguageString, _
                                           Optional iFontSz As Integer = 12, Optional iFontWt As FontStyle = FontStyle.Regular)

        ' Resolving through MultiLanguage_GetString keeps the fallback to English for unlisted
        ' languages.
        Dim strCaption As String = MultiLanguage_GetString(pLanguage, mlcap_Local)
        Select Case pLanguage
            Case UserLanguage.ChineseSimplified : CBtn.Font = New Font(strFont_Cs, iFontSz + 3, iFontWt)
            Case UserLanguage.Korean : CBtn.Font = New Font(strFont_Kr, iFontSz + 2, iFontWt)
            Case UserLanguage.Japanese : CBtn.Font = New Font(strFont_Jp, iFontSz - 1, iFontWt)
            Case UserLanguage.Ruskie : CBtn.Font = New Font("Microsoft Sans Serif", iFontSz - 1, iFontWt)
            Case Else : CBtn.Font = New Font("Microsoft Sans Serif", iFontSz, iFontWt)
        End Select
        CBtn.Text = strCaption

    End Sub

    ''' <summary>
    ''' Standard Button overload. It matches the CButton overload except that Ruskie keeps the
    ''' requested size, so 9 stays 9 where a CButton would get 8.
    ''' </summary>
    Public Sub MultiLanguage_ChangeControl(ByRef CBtn As Button, pLanguage As UserLanguage, ByRef strCaption As String, _
                                           Optional iFontSz As Integer = 12, Optional iFontWt As FontStyle = FontStyle.Regular)

        Select Case pLanguage
            Case UserLanguage.ChineseSimplified : CBtn.Font = New Font(strFont_Cs, iFontSz + 3, iFontWt)
            Case UserLanguage.Korean : CBtn.Font = New Font(strFont_Kr, iFontSz + 2, iFontWt)
            Case UserLanguage.Japanese : CBtn.Font = New Font(strFont_Jp, iFontSz - 1, iFontWt)
            Case UserLanguage.Ruskie : CBtn.Font = New Font("Microsoft Sans Serif", iFontSz, iFontWt)
            Case Else : CBtn.Font = New Font("Microsoft Sans Serif", iFontSz, iFontWt)
        End Select
        CBtn.Text = strCaption

    End Sub

    ''' <summary>
    ''' Standard Button overload taking a caption structure. It resolves the text like the CButton
    ''' version, and Ruskie again keeps the requested size.
    ''' </summary>
    Public Sub MultiLanguage_ChangeControl(ByRef CBtn As Button, pLanguage As UserLanguage, _
                                           ByRef mlcap_Local As MultiLanguageStructures.MultiLanguageString, _
                                           Optional iFontSz As Integer = 12, Optional iFontWt As FontStyle = FontStyle.Regular)

        Dim strCaption As String = MultiLanguage_GetString(pLanguage, mlcap_Local)
        Select Case pLanguage
            Case UserLanguage.ChineseSimplified : CBtn.Font = New Font(strFont_Cs, iFontSz + 3, iFontWt)
            Case UserLanguage.Korean : CBtn.Font = New Font(strFont_Kr, iFontSz + 2, iFontWt)
            Case UserLanguage.Japanese : CBtn.Font = New Font(strFont_Jp, iFontSz - 1, iFontWt)
            Case UserLanguage.Ruskie : CBtn.Font = New Font("Microsoft Sans Serif", iFontSz, iFontWt)
            Case Else : CBtn.Font = New Font("Microsoft Sans Serif", iFontSz, iFontWt)
        End Select
        CBtn.Text = strCaption

    End Sub

    ''' <summary>
    ''' Label overload: the requested size is never adjusted for any script. Only the family
    ''' changes, to the strFont_ family for Chinese, Korean and Japanese, and to Arial for all
    ''' others.
    ''' </summary>
    Public Sub MultiLanguage_ChangeControl(ByRef Clbl As System.Windows.Forms.Label, pLanguage As UserLanguage, _
                                           ByRef strCaption As String, _
                                           Optional iFontSz As Integer = 12, Optional iFontWt As FontStyle = FontStyle.Regular)

        Select Case pLanguage
            Case UserLanguage.ChineseSimplified : Clbl.Font = New Font(strFont_Cs, iFontSz, iFontWt)
            Case UserLanguage.Korean : Clbl.Font = New Font(strFont_Kr, iFontSz, iFontWt)
            Case UserLanguage.Japanese : Clbl.Font = New Font(strFont_Jp, iFontSz, iFontWt)
            Case UserLanguage.Ruskie : Clbl.Font = New Font("Arial", iFontSz, iFontWt)
            Case Else : Clbl.Font = New Font("Arial", iFontSz, iFontWt)
        End Select
        Clbl.Text = strCaption

    End Sub

    ''' <summary>
    ''' Label overload taking a caption structure. It resolves the text through
    ''' MultiLanguage_GetString, then applies the same unadjusted size and Arial fallback as the
    ''' string-caption Label overload.
    ''' </summary>
    Public Sub MultiLanguage_ChangeControl(ByRef Clbl As System.Windows.Forms.Label, pLanguage As UserLanguage, _
                                           ByRef mlcap_Local As MultiLanguageStructures.MultiLanguageString, _
                                           Optional iFontSz As Integer = 12, Optional iFontWt As FontStyle = FontStyle.Regular)

        Dim strCaption As String = MultiLanguage_GetString(pLanguage, mlcap_Local)
        Select Case pLanguage
            Case UserLanguage.ChineseSimplified : Clbl.Font = New Font(strFont_Cs, iFontSz, iFontWt)
            Case UserLanguage.Korean : Clbl.Font = New Font(strFont_Kr, iFontSz, iFontWt)
            Case UserLanguage.Japanese : Clbl.Font = New Font(strFont_Jp, iFontSz, iFontWt)
            Case UserLanguage.Ruskie : Clbl.Font = New Font("Arial", iFontSz, iFontWt)
            Case Else : Clbl.Font = New Font("Arial", iFontSz, iFontWt)
        End Select
        Clbl.Text = strCaption

    End Sub

    ''' <summary>
    ''' Changes only the font of a RichTextBox and leaves its text alone. With 8 requested, Chinese
    ''' gets 10, Korean 9, and Japanese, Ruskie and others 8.
    ''' </summary>
    Public Sub MultiLanguage_ChangeControl(ByRef rtxt As System.Windows.Forms.RichTextBox, pLanguage As UserLanguage, _
                                            Optional iFontSz As Integer = 12, Optional iFontWt As FontStyle = FontStyle.Regular)

        Select Case pLanguage
            Case UserLanguage.ChineseSimplified : rtxt.Font = New Font(strFont_Cs, iFontSz + 2, iFontWt)
            Case UserLanguage.Korean : rtxt.Font = New Font(strFont_Kr, iFontSz + 1, iFontWt)
            Case UserLanguage.Japanese : rtxt.Font = New Font(strFont_Jp, iFontSz, iFontWt)
            Case UserLanguage.Ruskie : rtxt.Font = New Font("Microsoft Sans Serif", iFontSz, iFontWt)
            Case Else : rtxt.Font = New Font("Microsoft Sans Serif", iFontSz, iFontWt)
        End Select

    End Sub

    ''' <summary>
    ''' Sets the shared usefont of CustomMessageBox. iFontSz and iFontWt are ignored, and every
    ''' branch uses 12-point Regular, so only the family varies with the language.
    ''' </summary>
    Public Sub MultiLanguage_ChangeControl_cMsgBox(pLanguage As UserLanguage, _
                                           Optional iFontSz As Integer = 12, Optional iFontWt As FontStyle = FontStyle.Regular)

        Select Case pLanguage
            Case UserLanguage.ChineseSimplified : CustomMessageBox.usefont = New Font(strFont_Cs, 12, FontStyle.Regular)
            Case UserLanguage.Korean : CustomMessageBox.usefont = New Font(strFont_Kr, 12, FontStyle.Regular)
            Case UserLanguage.Japanese : CustomMessageBox.usefont = New Font(strFont_Jp, 12, FontStyle.Regular)
            Case UserLanguage.Ruskie : CustomMessageBox.usefont = New Font("Microsoft Sans Serif", 12, FontStyle.Regular)
            Case Else : CustomMessageBox.usefont = New Font("Microsoft Sans Serif", 12, FontStyle.Regular)
        End Select

    End Sub

    ''' <summary>
    ''' Returns English unless a marker file for another language is found. The file's content is
    ''' never read; only its existence counts.
    ''' </summary>
    Public Function FindSavedSelectedLanguage() As UserLanguage
        'When the application loads, read in the language setting-Symbol Table for messages
        Dim retLang As UserLanguage = UserLanguage.English

        ' A fixed directory on drive D. When it doesn't exist, the method returns English without
        ' checking any file.
        Dim DI As New System.IO.DirectoryInfo("D:\Flowmeter\state")
        If DI.Exists Then
            Dim FI_German As New System.IO.FileInfo(System.IO.Path.Combine(DI.FullName, "de_lang.inf"))
            Dim FI_French As New System.IO.FileInfo(System.IO.Path.Combine(DI.FullName, "fr_lang.inf"))
            Dim FI_Spanish As New System.IO.FileInfo(System.IO.Path.Combine(DI.FullName, "sp_lang.inf"))
            Dim FI_Japanese As New System.IO.FileInfo(System.IO.Path.Combine(DI.FullName, "jp_lang.inf"))
            Dim FI_Russkie As New System.IO.FileInfo(System.IO.Path.Combine(DI.FullName, "ru_lang.inf"))
            Dim FI_ChineseSimp As New System.IO.FileInfo(System.IO.Path.Combine(DI.FullName, "cn_lang.inf"))
            Dim FI_Korean As New System.IO.FileInfo(System.IO.Path.Combine(DI.FullName, "kr_lang.inf"))
            Dim FI_Portugese As New System.IO.FileInfo(System.IO.Path.Combine(DI.FullName, "pg_lang.inf"))
            Dim FI_Italian As New System.IO.FileInfo(System.IO.Path.Combine(DI.FullName, "it_lang.inf"))
            Dim FI_Dutch As New System.IO.FileInfo(System.IO.Path.Combine(DI.FullName, "du_lang.inf"))
            Dim FI_Swedish As New System.IO.FileInfo(System.IO.Path.Combine(DI.FullName, "sw_lang.inf"))
            Dim FI_Norwegian As New System.IO.FileInfo(System.IO.Path.Combine(DI.FullName, "nw_lang.inf"))
            Dim FI_Polish As New System.IO.FileInfo(System.IO.Path.Combine(DI.FullName, "pl_lang.inf"))
            ' The checks run in sequence and each match overwrites retLang, so when several
            ' markers exist the last one checked wins. With de_lang.inf and jp_lang.inf both
            ' present, the result is Japanese; Polish, checked last, beats every other.
            If FI_German.Exists Then
                retLang = UserLanguage.German
            End If
            If FI_French.Exists Then
                retLang = UserLanguage.French
            End If
            If FI_Spanish.Exists Then
                retLang = UserLanguage.Spanish
            End If
            If FI_Japanese.Exists Then
                retLang = UserLanguage.Japanese
            End If
            If FI_Russkie.Exists Then
                retLang = UserLanguage.Ruskie
            End If
            If FI_ChineseSimp.Exists Then
                retLang = UserLanguage.ChineseSimplified
            End If
            If FI_Korean.Exists Then
                retLang = UserLanguage.Korean
            End If
            If FI_Portugese.Exists Then
                retLang = UserLanguage.Portugese
            End If
            If FI_Italian.Exists Then
                retLang = UserLanguage.Italian
            End If
            If FI_Dutch.Exists Then
                retLang = UserLanguage.Dutch
            End If
            If FI_Swedish.Exists Then
                retLang = UserLanguage.Swedish
            End If
            If FI_Norwegian.Exists Then
                retLang = UserLanguage.Norwegian
            End If
            If FI_Polish.Exists Then
                retLang = UserLanguage.Polish
            End If

        End If
        ' en_lang.inf isn't checked, so English is the result whenever no other marker exists.
        Return retLang

    End Function

    ''' <summary>
    ''' Creates an empty-looking marker file, but only if the file doesn't already exist; an
    ''' existing file is left as it is.
    ''' </summary>
    Private Sub CreateLanguageFile(ByVal FI As System.IO.FileInfo)
        Dim iCnt As Integer
        Dim fs As System.IO.FileStream
        Dim info As Byte()

        ' Up to five passes. The loop leaves as soon as the file has been created, and otherwise
        ' gives up silently after the fifth wait.
        For iCnt = 1 To 5
            If FI.Exists Then
                ' Waits grow with the pass number: 200, 400, 600, 800 and 1000 ms, 3000 ms in
                ' total when the file exists throughout. Refresh re-reads Exists so a file removed
                ' meanwhile is noticed on the next pass.
                Threading.Thread.Sleep(200 * iCnt)
                FI.Refresh()
            Else
                ' FileInfo.Create overwrites nothing here because this branch runs only when the
                ' file is absent. It throws if the directory or permissions prevent creation.
                fs = FI.Create
                ' GetBytes returns just the encoded characters, a space plus CR and LF, three
                ' bytes in all. The content is arbitrary, since the reader only tests existence.
                info = New System.Text.UTF8Encoding(True).GetBytes(" " & vbCrLf)
                fs.Write(info, 0, info.Length)
                fs.Flush()
                fs.Close()
                ' Refresh updates the cached Exists flag on FI so callers holding this object see
                ' the new file.
                FI.Refresh()
                Exit For
            End If
        Next

    End Sub

    ''' <summary>
    ''' Records pLanguage on disk by deleting every other marker and creating the one for pLanguage.
    ''' Nothing happens when the state directory is missing, so FindSavedSelectedLanguage will then
    ''' keep returning English.
    ''' </summary>
    Public Sub MultiLanguage_ChangeINFFile(pLanguage As UserLanguage)

        Dim DI As New System.IO.DirectoryInfo("D:\Flowmeter\state")
        If DI.Exists Then
            ' en_lang.inf is only written and deleted, never read. An English choice still reads
            ' back as English, because all the other markers are removed.
            Dim FI_English As New System.IO.FileInfo(System.IO.Path.Combine(DI.FullName, "en_lang.inf"))
            Dim FI_German As New System.IO.FileInfo(System.IO.Path.Combine(DI.FullName, "de_lang.inf"))
            Dim FI_French As New System.IO.FileInfo(System.IO.Path.Combine(DI.FullName, "fr_lang.inf"))
            Dim FI_Spanish As New System.IO.FileInfo(System.IO.Path.Combine(DI.FullName, "sp_lang.inf"))
            Dim FI_Japanese As New System.IO.FileInfo(System.IO.Path.Combine(DI.FullName, "jp_lang.inf"))
            Dim FI_Russkie As New System.IO.FileInfo(System.IO.Path.Combine(DI.FullName, "ru_lang.inf"))
            Dim FI_ChineseSimp As New System.IO.FileInfo(System.IO.Path.Combine(DI.FullName, "cn_lang.inf"))
            Dim FI_Korean As New System.IO.FileInfo(System.IO.Path.Combine(DI.FullName, "kr_lang.inf"))
            Dim FI_Portugese As New System.IO.FileInfo(System.IO.Path.Combine(DI.FullName, "pg_lang.inf"))
            Dim FI_Italian As New System.IO.FileInfo(System.IO.Path.Combine(DI.FullName, "it_lang.inf"))
            Dim FI_Dutch As New System.IO.FileInfo(System.IO.Path.Combine(DI.FullName, "du_lang.inf"))
            Dim FI_Swedish As New System.IO.FileInfo(System.IO.Path.Combine(DI.FullName, "sw_lang.inf"))
            Dim FI_Norwegian As New System.IO.FileInfo(System.IO.Path.Combine(DI.FullName, "nw_lang.inf"))
            Dim FI_Polish As New System.IO.FileInfo(System.IO.Path.Combine(DI.FullName, "pl_lang.inf"))

            'Delete all language files except the selected new Language
            If FI_English.Exists And pLanguage <> UserLanguage.English Then
                ' Each marker except the selected one is deleted. Both sides of And are evaluated,
                ' which costs only an extra comparison here. A locked file makes Delete throw,
                ' which stops the method before the new marker is created.
                FI_English.Delete()
            End If
            If FI_German.Exists And pLanguage <> UserLanguage.German Then
                FI_German.Delete()
            End If
            If FI_French.Exists And pLanguage <> UserLanguage.French Then
                FI_French.Delete()
            End If
            If FI_Spanish.Exists And pLanguage <> UserLanguage.Spanish Then
                FI_Spanish.Delete()
            End If
            If FI_Japanese.Exists And pLanguage <> UserLanguage.Japanese Then
                FI_Japanese.Delete()
            End If
            If FI_Russkie.Exists And pLanguage <> UserLanguage.Ruskie Then
                FI_Russkie.Delete()
            End If
            If FI_ChineseSimp.Exists And pLanguage <> UserLanguage.ChineseSimplified Then
                FI_ChineseSimp.Delete()
            End If
            If FI_Korean.Exists And pLanguage <> UserLanguage.Korean Then
                FI_Korean.Delete()
            End If
            If FI_Portugese.Exists And pLanguage <> UserLanguage.Portugese Then
                FI_Portugese.Delete()
            End If
            If FI_Italian.Exists And pLanguage <> UserLanguage.Italian Then
                FI_Italian.Delete()
            End If
            If FI_Dutch.Exists And pLanguage <> UserLanguage.Dutch Then
                FI_Dutch.Delete()
            End If
            If FI_Swedish.Exists And pLanguage <> UserLanguage.Swedish Then
                FI_Swedish.Delete()
            End If
            If FI_Norwegian.Exists And pLanguage <> UserLanguage.Norwegian Then
                FI_Norwegian.Delete()
            End If
            If FI_Polish.Exists And pLanguage <> UserLanguage.Polish Then
                FI_Polish.Delete()
            End If

            ' A short pause between the deletions and the creation of the new marker.
            System.Threading.Thread.Sleep(100)

            'Create new selected language file
            Select Case pLanguage
                ' The selected language's file was not deleted above. If it already exists,
                ' CreateLanguageFile waits through all five passes, about 3 seconds, and leaves it
                ' in place.
                Case UserLanguage.German : CreateLanguageFile(FI_German)
                Case UserLanguage.French : CreateLanguageFile(FI_French)
                Case UserLanguage.Spanish : CreateLanguageFile(FI_Spanish)
                Case UserLanguage.Japanese : CreateLanguageFile(FI_Japanese)
                Case UserLanguage.Ruskie : CreateLanguageFile(FI_Russkie)
                Case UserLanguage.ChineseSimplified : CreateLanguageFile(FI_ChineseSimp)
                Case UserLanguage.Korean : CreateLanguageFile(FI_Korean)
                Case UserLanguage.Portugese : CreateLanguageFile(FI_Portugese)
                Case UserLanguage.Italian : CreateLanguageFile(FI_Italian)
                Case UserLanguage.Dutch : CreateLanguageFile(FI_Dutch)
                Case UserLanguage.Swedish : CreateLanguageFile(FI_Swedish)
                Case UserLanguage.Norwegian : CreateLanguageFile(FI_Norwegian)
                Case UserLanguage.Polish : CreateLanguageFile(FI_Polish)
                ' English and any unlisted language value get en_lang.inf.
                Case Else : CreateLanguageFile(FI_English)
            End Select

        End If

    End Sub

    ''' <summary>
    ''' Switches the active language. The marker file is rewritten only when the language actually
    ''' changes or bForceChange is True, but controls are refreshed in both cases.
    ''' </summary>
    Public Sub MultiLanguage_ChangeLanguage(pLanguage As UserLanguage, Optional bForceChange As Boolean = False)

        ' mLanguage still holds the previous language at this point, so the comparison detects a
        ' real change. Reselecting the current language skips the file work and its delays unless
        ' forced.
        If pLanguage <> mLanguage Or bForceChange Then
            MultiLanguage_ChangeINFFile(pLanguage)
        End If
        ' Updated after the file write, so a throw during the write leaves mLanguage and the
        ' controls unchanged.
        mLanguage = pLanguage
        MultiLanguage_ChangeControls(mLanguage)

    End Sub

    ''' <summary>
    ''' Reapplies the current mLanguage, for example once DashBoard is ready after the constructor
    ''' has already read the saved language.
    ''' </summary>
    Public Sub MultiLanguage_ChangeControls()

        MultiLanguage_ChangeControls(mLanguage)

    End Sub

    ''' <summary>
    ''' Applies pLanguage to the DashBoard controls and prompt strings without changing mLanguage or
    ''' the marker file. Calling it directly with a different language leaves mLanguage out of step
    ''' with what is shown.
    ''' </summary>
    Public Sub MultiLanguage_ChangeControls(pLanguage As UserLanguage)

        ' Layout is suspended so the many font and text changes don't trigger a relayout each
        ' time; ResumeLayout at the end performs one pass.
        DashBoard.SuspendLayout()
        'FYI  - forece text again in dialog MultiLanguage_ChangeControl_cMsgBox

        'Modify System Buttons
        MultiLanguage_ChangeControl(DashBoard.CbtnRunTouchCal, pLanguage, mlCap_TouchCal, 9, FontStyle.Bold)
        ' System buttons use 9-point bold, which the CButton overload turns into 12 for Chinese,
        ' 11 for Korean, and 8 for Japanese and Ruskie.
        MultiLanguage_ChangeControl(DashBoard.cbtnUpdateBios, pLanguage, mlCap_UpdateBios, 9, FontStyle.Bold)
        MultiLanguage_ChangeControl(DashBoard.cbtnUpdateBios, pLanguage, mlCap_UpdateBios, 9, FontStyle.Bold)
        MultiLanguage_ChangeControl(DashBoard.cbtnPing, pLanguage, mlCap_Ping, 9, FontStyle.Bold)
        MultiLanguage_ChangeControl(DashBoard.cbtnCHKDSK, pLanguage, mlCap_ChkDsk, 9, FontStyle.Bold)
        MultiLanguage_ChangeControl(DashBoard.cbtnEWFStatus, pLanguage, mlCap_EWFStatus, 9, FontStyle.Bold)
        MultiLanguage_ChangeControl(DashBoard.cbtnUnlockEWF, pLanguage, mlCap_EWFUnlock, 9, FontStyle.Bold)
        MultiLanguage_ChangeControl(DashBoard.cbtnLockEWF, pLanguage, mlCap_EWFLock, 9, FontStyle.Bold)
        MultiLanguage_ChangeControl(DashBoard.cbtnEnableHORM, pLanguage, mlCap_HORMEnable, 9, FontStyle.Bold)
        MultiLanguage_ChangeControl(DashBoard.cbtnDisableHORM, pLanguage, mlCap_HORMDisable, 9, FontStyle.Bold)
        MultiLanguage_ChangeControl(DashBoard.cbtnLogOff, pLanguage, mlCap_LogOff, 9, FontStyle.Bold)
        MultiLanguage_ChangeControl(DashBoard.cbtnRestart, pLanguage, mlCap_Restart, 9, FontStyle.Bold)
        MultiLanguage_ChangeControl(DashBoard.cbtnQuit, pLanguage, mlCap_Quit, 9, FontStyle.Bold)
        MultiLanguage_ChangeControl(DashBoard.cbtnShutdown, pLanguage, mlCap_Shutdown, 9, FontStyle.Bold)

        ' These texts are stored as strings, not put on controls, so code that builds menus or
        ' prompts later picks up the current language. Until this runs they hold the English
        ' defaults.
        p_mlstr_CalModeSet = MultiLanguage_GetString(pLanguage, mlCap_CalModeSet)
        p_mlstr_CalModeClear = MultiLanguage_GetString(pLanguage, mlCap_CalModeClear)
        p_mlstr_HibernateSet = MultiLanguage_GetString(pLanguage, mlCap_HibernateSet)
        p_mlstr_HibernateClear = MultiLanguage_GetString(pLanguage, mlCap_HibernateClear)
        p_mlstr_OKCancel = MultiLanguage_GetString(pLanguage, mlCap_OKCancel)
        '...ThisActionReboot -- Reuse's the MsgBox
        p_mlstr_ThisActionReboot = MultiLanguage_GetString(pLanguage, mlCap_ThisActionReboot)



        ' The RichTextBox keeps its text; only its font changes. At 8 points it becomes 10 for
        ' Chinese and 9 for Korean.
        MultiLanguage_ChangeControl(DashBoard.RichTextBox1, pLanguage, 8, FontStyle.Regular)

        ' The size and style passed here don't reach the message box font, which is 12-point
        ' Regular in every case.
        MultiLanguage_ChangeControl_cMsgBox(pLanguage, 12, FontStyle.Regular)


        ' Applies the layout deferred by SuspendLayout, then Refresh repaints the form so the new
        ' captions show at once.
        DashBoard.ResumeLayout()
        DashBoard.Refresh()
    End Sub

#End Region


End Class
