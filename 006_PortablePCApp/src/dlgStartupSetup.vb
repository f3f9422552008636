' Lets the user pick how the program starts (factory defaults, the guided wizard, or the last
' flow, total and energy units) and counts down before the dialog closes on its own. Load reads
' the saved language and the remembered choice from marker files in a state folder, captions the
' controls and starts a one-second countdown timer. Each tick turns the checked box into the
' shared StartupSelection, and once elapsed time passes the maximum it marks the selection
' finished, starts ScreenForm's monitor timer and closes. If a hibernate marker file is found at
' load, a chain of timers instead hibernates, recovers screen and network, waits for the state
' folder, re-applies the captions and only then starts the countdown. Clicking a choice or the
' start button moves the shared elapsed time forward instead of ending the dialog directly.
Imports mbus
Imports System.Drawing.Drawing2D
Imports System.Drawing.Imaging
Imports CButtonLib

''' <summary>
''' Form whose shared fields carry the countdown state and the chosen startup mode out to other
''' code, while its instance members hold the captions and the system-control helper.
''' </summary>
Public Class dlgStartupSetup

    'Startup Selections
    Private p_mlCap_RememberStartupType As Settings_Reload = Settings_Reload.Use_No_Site_Factory_Defaults
    ''' <summary>
    ''' Localized caption pieces filled by DisplayAsSelectedLanguage; Load and every countdown tick
    ''' join them as launching-in text, seconds left, seconds word, a line break and the click
    ''' prompt, so they must be filled before either of those runs.
    ''' </summary>
    Private p_mlCap_Startup_LaunchingIn As String
    Private p_mlCap_Startup_LaunchClicker As String
    Private p_mlCap_Startup_Seconds As String


    'Langauge Selection
    Public p_ml_UseLanguage As UserLanguage = UserLanguage.English

    Public FirstLaunch As Boolean = True
    ''' <summary>
    ''' Created in Load before any timer is started; the hibernate and recovery ticks call into it,
    ''' so they depend on Load having run first.
    ''' </summary>
    Private PCSystemCtrl As SystemControl
    ''' <summary>
    ''' Shown centered over the dialog just before hibernating and closed only in the third recovery
    ''' step, so it stays up across the whole hibernate-and-recover chain.
    ''' </summary>
    Private opq As New Opaquer

    ''' <summary>
    ''' Elapsed countdown time in milliseconds, reset to zero by Load and advanced by one timer
    ''' interval per tick. With a 1000 ms interval and the 20000 ms maximum, tick 20 reaches exactly
    ''' 20000 and shows 0 seconds, and tick 21 reaches 21000 and closes the dialog.
    ''' </summary>
    Public Shared SetupTime_mS As Double = 0.0
    Public Shared SetupTimeMax_mS As Double = 20000
    ''' <summary>
    ''' A click on a choice sets elapsed time to the maximum minus this value, 20000 - 5000 = 15000,
    ''' so the next tick shows 4 seconds and the dialog closes six ticks later at 21000.
    ''' </summary>
    Public Shared SetupTimeClickedRemaining_mS As Double = 5000
    ''' <summary>
    ''' Shared so code outside the form can read the final choice. It is rewritten from the checked
    ''' boxes on every countdown tick, so a value set by the click handlers only lasts until the
    ''' next tick.
    ''' </summary>
    Public Shared StartupSelection As Settings_Reload = Settings_Reload.Use_No_Site_Factory_Defaults
    ''' <summary>
    ''' Set False by Load and True only in the tick that closes the dialog.
    ''' </summary>
    Public Shared IsSetupSelectionFinished As Boolean = False
    ''' <summary>
    ''' Set True by Load and by each choice handler; nothing in this form reads it.
    ''' </summary>
    Public Shared SetupSelectionChangedLock As Boolean


    Dim SelectedColor As New cBlendItems(New Color() {Color.Orange, Color.Lime}, _
                                         New Single() {0.0F, 1.0F})
    Dim UnSelectedColor As New cBlendItems(New Color() {Color.White, Color.DarkGreen}, _
                                         New Single() {0.0F, 1.0F})


#Region "Startup Dialog Box Setup"

    ''' <summary>
    ''' Reads the saved language and the remembered startup mode from disk each time it runs, so
    ''' calling it at Load and again after hibernation recovery picks up the files as they are then.
    ''' It checks one box from the remembered mode, applies a per-language font set, then fills the
    ''' box labels, the splash labels and the three caption fields used by the countdown.
    ''' </summary>
    Private Sub DisplayAsSelectedLanguage()
        'Sets the remembered startup selection, then the fonts and texts of all the labels in the saved language

        Me.SuspendLayout()

        ' Must come before the two Select Case blocks below, which both branch on it.
        p_ml_UseLanguage = FindSavedSelectedLanguage()

        ' This call can delete or create marker files in the state folder as a side effect, so
        ' each run of this method may change what is on disk.
        p_mlCap_RememberStartupType = FindDoRememberStartupSelection()
        ' Exactly one box ends up at 1 and the others at 0; any mode other than wizard or last
        ' units, including the factory default, falls to the Else branch.
        If (p_mlCap_RememberStartupType = Settings_Reload.Use_Wizard) Then
            tchkStartUsingFactoryDefaults.Checked = 0
            tchkStartUsingLastUnits.Checked = 0
            tchkStartUsingWizard.Checked = 1
        ElseIf (p_mlCap_RememberStartupType = Settings_Reload.Use_No_Site_Last_FlowTotalUnits) Then
            tchkStartUsingFactoryDefaults.Checked = 0
            tchkStartUsingLastUnits.Checked = 1
            tchkStartUsingWizard.Checked = 0
        Else
            tchkStartUsingFactoryDefaults.Checked = 1
            tchkStartUsingLastUnits.Checked = 0
            tchkStartUsingWizard.Checked = 0
        End If

        'Figure out the language to setup, then set all the labels
        Dim lc_title1Size As Integer = 18
        ' These title sizes are shared by every language and only the three splash labels use
        ' them, while the boxes and the start button take a size chosen per language.
        Dim lc_title1Style As FontStyle = FontStyle.Bold
        Dim lc_title2Size As Integer = 18
        Dim lc_title2Style As FontStyle = FontStyle.Bold
        Dim lc_title3Size As Integer = 12
        Dim lc_title3Style As FontStyle = FontStyle.Regular

        ' Picks the font family per language. The Ruskie case uses 10 point for the boxes and the
        ' button instead of 12, and every language without its own case, English included, takes
        ' the last block.
        Select Case p_ml_UseLanguage
            Case UserLanguage.Japanese 'Japanese

                tchkStartUsingFactoryDefaults.Font = New Font("Meiryo", 12, FontStyle.Bold)
                tchkStartUsingWizard.Font = New Font("Meiryo", 12, FontStyle.Bold)
                tchkStartUsingLastUnits.Font = New Font("Meiryo", 12, FontStyle.Bold)
                cbtnStartFlowMeter.Font = New Font("Meiryo", 12, FontStyle.Bold)
                lbl_Splash_ProductTitle.Font = New Font("Meiryo", lc_title1Size, lc_title1Style)
                lbl_Splash_RevLevel.Font = New Font("Meiryo", lc_title2Size, lc_title2Style)
                lbl_Splash_Copyright.Font = New Font("Meiryo", lc_title3Size, lc_title3Style)

            Case UserLanguage.ChineseSimplified 'Chinese Simplified

                tchkStartUsingFactoryDefaults.Font = New Font("SimHei", 12, FontStyle.Bold)
                tchkStartUsingWizard.Font = New Font("SimHei", 12, FontStyle.Bold)
                tchkStartUsingLastUnits.Font = New Font("SimHei", 12, FontStyle.Bold)
                cbtnStartFlowMeter.Font = New Font("SimHei", 12, FontStyle.Bold)
                lbl_Splash_ProductTitle.Font = New Font("SimHei", lc_title1Size, lc_title1Style)
                lbl_Splash_RevLevel.Font = New Font("SimHei", lc_title2Size, lc_title2Style)
                lbl_Splash_Copyright.Font = New Font("SimHei", lc_title3Size, lc_title3Style)

            Case UserLanguage.Korean 'Korean

                tchkStartUsingFactoryDefaults.Font = New Font("Gulim", 12, FontStyle.Bold)
                tchkStartUsingWizard.Font = New Font("Gulim", 12, FontStyle.Bold)
                tchkStartUsingLastUnits.Font = New Font("Gulim", 12, FontStyle.Bold)
                cbtnStartFlowMeter.Font = New Font("Gulim", 12, FontStyle.Bold)
                lbl_Splash_ProductTitle.Font = New Font("Gulim", lc_title1Size, lc_title1Style)
                lbl_Splash_RevLevel.Font = New Font("Gulim", lc_title2Size, lc_title2Style)
                lbl_Splash_Copyright.Font = New Font("Gulim", lc_title3Size, lc_title3Style)

            Case UserLanguage.Ruskie 'Russian

                tchkStartUsingFactoryDefaults.Font = New Font("Arial", 10, FontStyle.Bold)
                tchkStartUsingWizard.Font = New Font("Arial", 10, FontStyle.Bold)
                tchkStartUsingLastUnits.Font = New Font("Arial", 10, FontStyle.Bold)
                cbtnStartFlowMeter.Font = New Font("Microsoft Sans Serif", 10, FontStyle.Bold)
                lbl_Splash_ProductTitle.Font = New Font("Arial", lc_title1Size, lc_title1Style)
                lbl_Splash_RevLevel.Font = New Font("Arial", lc_title2Size, lc_title2Style)
                lbl_Splash_Copyright.Font = New Font("Arial", lc_title3Size, lc_title3Style)

            Case Else 'English, German, French, Spanish and the others

                tchkStartUsingFactoryDefaults.Font = New Font("Arial", 12, FontStyle.Bold)
                tchkStartUsingWizard.Font = New Font("Arial", 12, FontStyle.Bold)
                tchkStartUsingLastUnits.Font = New Font("Arial", 12, FontStyle.Bold)
                cbtnStartFlowMeter.Font = New Font("Microsoft Sans Serif", 12, FontStyle.Bold)
                lbl_Splash_ProductTitle.Font = New Font("Arial", lc_title1Size, lc_title1Style)
                lbl_Splash_RevLevel.Font = New Font("Arial", lc_title2Size, lc_title2Style)
                lbl_Splash_Copyright.Font = New Font("Arial", lc_title3Size, lc_title3Style)


        End Select

        'Set the captions translated into the main languages
        Dim TodayLocal As Date = System.DateTime.UtcNow
        Dim IsBirthday As Boolean = False
        If ((2021 = TodayLocal.Year) And (11 = TodayLocal.Month) And (18 = TodayLocal.Day)) Then IsBirthday = True

        Select Case p_ml_UseLanguage
            Case UserLanguage.German '= 1

                tchkStartUsingFactoryDefaults.LabelText = "Starten Sie mit" & vbCrLf & "Werkseinstellungen"
                tchkStartUsingWizard.LabelText = "Starten Sie mit" & vbCrLf & "Guided Setup Wizard"
                tchkStartUsingLastUnits.LabelText = "Dem Verwenden Letzte Durchfluss, Total, und Energie-Einheiten"
                p_mlCap_Startup_LaunchingIn = "Starten Sie in"
                p_mlCap_Startup_LaunchClicker = "Oder klicken Sie hier, um Begin"
                p_mlCap_Startup_Seconds = "Sekunden"
                lbl_Splash_ProductTitle.Text = "TALLANEX"
                lbl_Splash_Copyright.Text = "©" & "2020 Contoso Instruments, Inc. All rights reserved.  www.contoso-instruments.example"
                If (IsBirthday) Then lbl_Splash_Copyright.Text = "©" & "2020 Contoso Instruments, Inc. Alles Gute zum Geburtstag TALLANEX!"

            Case UserLanguage.French ' = 2

                tchkStartUsingFactoryDefaults.LabelText = "Commencez à utiliser les paramètres par défaut"
                tchkStartUsingWizard.LabelText = "Commencez à utiliser l'Assistant de configuration guidée"
                tchkStartUsingLastUnits.LabelText = "Commencer à utiliser Dernière Flow, Total, et les unités de l'énergie"
                p_mlCap_Startup_LaunchingIn = "Lancement en"
                p_mlCap_Startup_LaunchClicker = "Ou Cliquez ici pour commencer"
                p_mlCap_Startup_Seconds = "secondes"
                lbl_Splash_ProductTitle.Text = "TALLANEX"
                lbl_Splash_Copyright.Text = "©" & "2020 Contoso Instruments, Inc. All rights reserved.  www.contoso-instruments.example"
                If (IsBirthday) Then lbl_Splash_Copyright.Text = "©" & "2020 Contoso Instruments, Inc. Joyeux anniversaire, TALLANEX!"


            Case UserLanguage.Spanish '= 3

                tchkStartUsingFactoryDefaults.LabelText = "Comenzar a usar valores predeterminados de fábrica"
                tchkStartUsingWizard.LabelText = "Comenzar a usar el Asistente de instalación guiada"
                tchkStartUsingLastUnits.LabelText = "Empezar a usar Última Flow, Total, y las Unidades de Energía"
                p_mlCap_Startup_LaunchingIn = "Puesta en marcha en"
                p_mlCap_Startup_LaunchClicker = "O Haga clic aquí empecemos a"
                p_mlCap_Startup_Seconds = "segundos"
                lbl_Splash_ProductTitle.Text = "TALLANEX"
                lbl_Splash_Copyright.Text = "©" & "2020 Contoso Instruments, Inc. All rights reserved.  www.contoso-instruments.example"
                If (IsBirthday) Then lbl_Splash_Copyright.Text = "©" & "2020 Contoso Instruments, Inc. Feliz cumpleaños, TALLANEX!"

            Case UserLanguage.Japanese '= 4 'Japanese
                tchkStartUsingFactoryDefaults.LabelText = "そのままお待ちください" & vbCrLf
                tchkStartUsingWizard.LabelText = "その他の起動方法" & vbCrLf
                tchkStartUsingLastUnits.LabelText = "最後のフロー、合計、エネルギー単位を使用して起動します"
                p_mlCap_Startup_LaunchingIn = "今起動したり、"
                p_mlCap_Startup_LaunchClicker = "待つように、ここをクリック"
                p_mlCap_Startup_Seconds = "秒"
                lbl_Splash_ProductTitle.Text = "TALLANEX"
                lbl_Splash_Copyright.Text = "©" & "2020 Contoso Instruments, Inc. All rights reserved.  www.contoso-instruments.example"
                If (IsBirthday) Then lbl_Splash_Copyright.Text = "©" & "2020 Contoso Instruments, Inc. お誕生日おめでとう、TALLANEX！"

            Case UserLanguage.Ruskie '= 5

                tchkStartUsingFactoryDefaults.LabelText = "Начало использования заводских настроек по умолчанию"
                tchkStartUsingWizard.LabelText = "Начать с помощью 'мастера' установки"
                tchkStartUsingLastUnits.LabelText = "Начните используя последние на расход, полный и энергетических единицах"
                p_mlCap_Startup_LaunchingIn = "Начиная с"
                p_mlCap_Startup_LaunchClicker = "Или Нажмите здесь, чтобы начать"
                p_mlCap_Startup_Seconds = "секунды"
                lbl_Splash_ProductTitle.Text = "TALLANEX"
                lbl_Splash_Copyright.Text = "©" & "2020 Contoso Instruments, Inc. All rights reserved.  www.contoso-instruments.example"
                If (IsBirthday) Then lbl_Splash_Copyright.Text = "©" & "2020 Contoso Instruments, Inc. С Днем Рождения, TALLANEX!"

            Case UserLanguage.ChineseSimplified '= 6

                tchkStartUsingFactoryDefaults.LabelText = "开始使用出厂默认值" & vbCrLf
                tchkStartUsingWizard.LabelText = "开始使用设置指南向导" & vbCrLf
                tchkStartUsingLastUnits.LabelText = "开始使用最后一个流," & vbCrLf & "道达尔和能源单位"
                p_mlCap_Startup_LaunchingIn = "启动地点 "
                p_mlCap_Startup_LaunchClicker = "或者单击此处以开始"
                p_mlCap_Startup_Seconds = "秒"
                lbl_Splash_ProductTitle.Text = "TALLANEX"
                lbl_Splash_Copyright.Text = "©" & "2020 Contoso Instruments, Inc. All rights reserved.  www.contoso-instruments.example"
                If (IsBirthday) Then lbl_Splash_Copyright.Text = "©" & "2020 Contoso Instruments, Inc. 生日快乐，TALLANEX！"


            Case UserLanguage.Korean '= 12

                tchkStartUsingFactoryDefaults.LabelText = "공장 기본값을" & vbCrLf & "사용하여 시작"
                tchkStartUsingWizard.LabelText = "설치 가이드 마법사를" & vbCrLf & "사용하여 시작"
                tchkStartUsingLastUnits.LabelText = "마지막 흐름, 총," & vbCrLf & "에너지 단위를 사용하여 시작"
                p_mlCap_Startup_LaunchingIn = "다음으로 실행 "
                p_mlCap_Startup_LaunchClicker = "또는 여기를 클릭하여 시작"
                p_mlCap_Startup_Seconds = "초"
                lbl_Splash_ProductTitle.Text = "TALLANEX"
                lbl_Splash_Copyright.Text = "©" & "2020 Contoso Instruments, Inc. All rights reserved.  www.contoso-instruments.example"
                If (IsBirthday) Then lbl_Splash_Copyright.Text = "©" & "2020 Contoso Instruments, Inc. 생일 축하해, TALLANEX!"

            Case UserLanguage.Polish '= 13

                tchkStartUsingFactoryDefaults.LabelText = "Uruchamianie przy użyciu ustawień fabrycznych"
                tchkStartUsingWizard.LabelText = "Uruchamianie przy użyciu kreatora konfiguracji"
                tchkStartUsingLastUnits.LabelText = "Zacznij Korzystanie Ostatnie Flow Razem i jednostkach energii"
                p_mlCap_Startup_LaunchingIn = "Uruchamianie za "
                p_mlCap_Startup_LaunchClicker = "albo kliknij tutaj, by rozpocząć"
                p_mlCap_Startup_Seconds = "Sekundy"
                lbl_Splash_ProductTitle.Text = "TALLANEX"
                lbl_Splash_Copyright.Text = "©" & "2020 Contoso Instruments, Inc. All rights reserved.  www.contoso-instruments.example"
                If (IsBirthday) Then lbl_Splash_Copyright.Text = "©" & "2020 Contoso Instruments, Inc. Wszystkiego najlepszego, TALLANEX!"

            Case UserLanguage.Portugese '= 7

                tchkStartUsingFactoryDefaults.LabelText = "Comece a usar os padrões de fábrica"
                tchkStartUsingWizard.LabelText = "Comece a usar o Assistente de Configuração Guiada"
                tchkStartUsingLastUnits.LabelText = "Comece a usar Última Flow, Total, e unidades de energia"
                p_mlCap_Startup_LaunchingIn = "Lançamento em"
                p_mlCap_Startup_LaunchClicker = "Ou Clique aqui para começar"
                p_mlCap_Startup_Seconds = "Seconds"
                lbl_Splash_ProductTitle.Text = "TALLANEX"
                lbl_Splash_Copyright.Text = "©" & "2020 Contoso Instruments, Inc. All rights reserved.  www.contoso-instruments.example"
                If (IsBirthday) Then lbl_Splash_Copyright.Text = "©" & "2020 Contoso Instruments, Inc. Feliz aniversário, TALLANEX!"


            Case UserLanguage.Italian '= 8

                tchkStartUsingFactoryDefaults.LabelText = "Inizia a utilizzare impostazioni predefinite"
                tchkStartUsingWizard.LabelText = "Iniziare ad utilizzare la procedura guidata di installazione"
                tchkStartUsingLastUnits.LabelText = "Inizia Utilizzando scorso Flow, Total, e l'energia Unità"
                p_mlCap_Startup_LaunchingIn = "Avvio in"
                p_mlCap_Startup_LaunchClicker = "Oppure clicca qui per iniziare"
                p_mlCap_Startup_Seconds = "secondi"
                lbl_Splash_ProductTitle.Text = "TALLANEX"
                lbl_Splash_Copyright.Text = "©" & "2020 Contoso Instruments, Inc. All rights reserved.  www.contoso-instruments.example"
                If (IsBirthday) Then lbl_Splash_Copyright.Text = "©" & "2020 Contoso Instruments, Inc. Buon compleanno, TALLANEX!"

            Case UserLanguage.Dutch '= 9

                tchkStartUsingFactoryDefaults.LabelText = "Begin met gebruik van Fabrieksinstellingen"
                tchkStartUsingWizard.LabelText = "Start Met behulp van Guided Setup Wizard"
                tchkStartUsingLastUnits.LabelText = "Start Met behulp Laatste Flow, Total, en energie-eenheden"
                p_mlCap_Startup_LaunchingIn = "Lancering In"
                p_mlCap_Startup_LaunchClicker = "Of klik hier om te beginnen"
                p_mlCap_Startup_Seconds = "seconden"
                lbl_Splash_ProductTitle.Text = "TALLANEX"
                lbl_Splash_Copyright.Text = "©" & "2020 Contoso Instruments, Inc. All rights reserved.  www.contoso-instruments.example"
                If (IsBirthday) Then lbl_Splash_Copyright.Text = "©" & "2020 Contoso Instruments, Inc. Fijne verjaardag, TALLANEX!"

            Case UserLanguage.Swedish '= 10

                tchkStartUsingFactoryDefaults.LabelText = "Börja använda" & vbCrLf & "fabriksinställningar"
                tchkStartUsingWizard.LabelText = "Börja använda" & vbCrLf & "Guidad Setup Wizard"
                tchkStartUsingLastUnits.LabelText = "Börja använda Förra Flow, Total, och energi Units"
                p_mlCap_Startup_LaunchingIn = "Lansering i"
                p_mlCap_Startup_LaunchClicker = "Eller Klicka här för att börja"
                p_mlCap_Startup_Seconds = "sekunder"
                lbl_Splash_ProductTitle.Text = "TALLANEX"
                lbl_Splash_Copyright.Text = "©" & "2020 Contoso Instruments, Inc. All rights reserved.  www.contoso-instruments.example"
                If (IsBirthday) Then lbl_Splash_Copyright.Text = "©" & "2020 Contoso Instruments, Inc. Grattis på födelsedagen, TALLANEX!"


            Case UserLanguage.Norwegian '= 11

                tchkStartUsingFactoryDefaults.LabelText = "Begynn å bruke" & vbCrLf & "Fabrikkoppsett"
                tchkStartUsingWizard.LabelText = "Begynn å bruke" & vbCrLf & "Guided Setup Wizard"
                tchkStartUsingLastUnits.LabelText = "Begynn å bruke Siste Flow, Total, og Energy Units"
                p_mlCap_Startup_LaunchingIn = "Lansering I"
                p_mlCap_Startup_LaunchClicker = "Eller Klikk her for å begynne"
                p_mlCap_Startup_Seconds = "sekunder"
                lbl_Splash_ProductTitle.Text = "TALLANEX"
                lbl_Splash_Copyright.Text = "©" & "2020 Contoso Instruments, Inc. All rights reserved.  www.contoso-instruments.example"
                If (IsBirthday) Then lbl_Splash_Copyright.Text = "©" & "2020 Contoso Instruments, Inc. Gratulerer med dagen, TALLANEX!"

            ' Reached for English itself and for any language value not listed above.
            Case Else '= 0 English

                tchkStartUsingFactoryDefaults.LabelText = "Start using" & vbCrLf & "Factory Defaults"
                tchkStartUsingWizard.LabelText = "Start using" & vbCrLf & "Guided Setup Wizard"
                tchkStartUsingLastUnits.LabelText = "Start Using Last Flow, Total, and Energy Units"
                p_mlCap_Startup_LaunchingIn = "Launching In"
                p_mlCap_Startup_LaunchClicker = "Or Click Here to Begin"
                p_mlCap_Startup_Seconds = "Seconds"
                lbl_Splash_ProductTitle.Text = "TALLANEX"
                lbl_Splash_Copyright.Text = "©" & "2020 Contoso Instruments, Inc. All rights reserved.  www.contoso-instruments.example"
                If (IsBirthday) Then lbl_Splash_Copyright.Text = "©" & "2020 Contoso Instruments, Inc. Happy Birthday TALLANEX!"

        End Select

        Me.ResumeLayout()

    End Sub

    ''' <summary>
    ''' Setting elapsed time to the maximum makes the next countdown tick exceed it and close the
    ''' dialog, so the click takes effect within one timer interval rather than at once.
    ''' </summary>
    Private Sub cbtnStartFlowMeter_ClickButtonArea(Sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles cbtnStartFlowMeter.ClickButtonArea
        SetupTime_mS = SetupTimeMax_mS
    End Sub

    ''' <summary>
    ''' Records the last-units choice and shortens the remaining countdown. The shared selection set
    ''' here is overwritten on the next tick from the checked states, so the box left checked is
    ''' what finally counts.
    ''' </summary>
    Private Sub tchkStartUsingLastUnits_Click(sender As Object, e As System.EventArgs) Handles tchkStartUsingLastUnits.TCheckedChanged
        '*_TCheckedChanged will control checked status and text colors
        StartupSelection = Settings_Reload.Use_No_Site_Last_FlowTotalUnits
        SetupTime_mS = SetupTimeMax_mS - SetupTimeClickedRemaining_mS
        SetupSelectionChangedLock = True
    End Sub

    ''' <summary>
    ''' Despite its name, this handler is attached to tchkStartUsingWizard.TCheckedChanged.
    ''' </summary>
    Private Sub tchkStartUsingLastSettings_Click(sender As Object, e As System.EventArgs) Handles tchkStartUsingWizard.TCheckedChanged
        '*_TCheckedChanged will control checked status and text colors
        StartupSelection = Settings_Reload.Use_Wizard
        SetupTime_mS = SetupTimeMax_mS - SetupTimeClickedRemaining_mS
        SetupSelectionChangedLock = True
    End Sub

    ''' <summary>
    ''' Factory-defaults counterpart of the two handlers above; it runs on the same event as
    ''' tchkStartUsingFactoryDefaults_TCheckedChanged.
    ''' </summary>
    Private Sub tchkStartUsingFactoryDefaults_Click(sender As Object, e As System.EventArgs) Handles tchkStartUsingFactoryDefaults.TCheckedChanged
        '*_TCheckedChanged will control checked status and text colors
        StartupSelection = Settings_Reload.Use_No_Site_Factory_Defaults
        SetupTime_mS = SetupTimeMax_mS - SetupTimeClickedRemaining_mS
        SetupSelectionChangedLock = True
    End Sub


    ''' <summary>
    ''' Gives the three check controls radio-button behavior: the box that raised the event is set
    ''' checked and the other two are cleared, so at most one is nonzero when the countdown tick
    ''' reads them. The tick treats any nonzero Checked as checked, so 65535 here and 1 in
    ''' DisplayAsSelectedLanguage select the same mode.
    ''' </summary>
    Private Sub tchkStartUsingWizard_TCheckedChanged(sender As Object, e As System.EventArgs) Handles tchkStartUsingWizard.TCheckedChanged
        tchkStartUsingLastUnits.Checked = 0
        tchkStartUsingWizard.Checked = 65535
        tchkStartUsingFactoryDefaults.Checked = 0
    End Sub

    ''' <summary>
    ''' Same pattern for the factory-defaults box; the state it leaves is what the next tick turns
    ''' into StartupSelection.
    ''' </summary>
    Private Sub tchkStartUsingFactoryDefaults_TCheckedChanged(sender As Object, e As System.EventArgs) Handles tchkStartUsingFactoryDefaults.TCheckedChanged
        tchkStartUsingLastUnits.Checked = 0
        tchkStartUsingWizard.Checked = 0
        tchkStartUsingFactoryDefaults.Checked = 65535
    End Sub

    ''' <summary>
    ''' Same pattern for the last-units box, which wins over the others if the tick ever finds more
    ''' than one nonzero.
    ''' </summary>
    Private Sub tchkStartUsingLastUnits_TCheckedChanged(sender As Object, e As System.EventArgs) Handles tchkStartUsingLastUnits.TCheckedChanged
        tchkStartUsingLastUnits.Checked = 65535
        tchkStartUsingWizard.Checked = 0
        tchkStartUsingFactoryDefaults.Checked = 0
    End Sub

    ''' <summary>
    ''' First step of the hibernate chain, started only from Load when a hibernate marker was found.
    ''' It stops itself so it runs once, and it starts the recovery timer whether or not hibernation
    ''' happened.
    ''' </summary>
    Private Sub timerHibernate_Tick(sender As System.Object, e As System.EventArgs) Handles timerHibernate.Tick
        timerHibernate.Stop()
        timerHibernate.Enabled = False

        Dim HibeFile As New IO.FileInfo("D:\Flowmeter\state\DebugMode.inf")

        ' When the DebugMode marker file exists, only the rev-label clearing, the opq display and
        ' the hibernate call are skipped; the recovery timers still run.
        If (Not HibeFile.Exists) Then
            Me.lbl_Splash_RevLevel.Text = ""
            Me.TopMost = False

            ' Centers opq on the dialog; for an 800-wide dialog and a 300-wide opq the X offset is
            ' (800 - 300) / 2 = 250. The Double results are converted to Integer for the Point.
            opq.Location = New System.Drawing.Point(Me.DesktopLocation.X + (Me.Width - opq.Width) / 2, Me.DesktopLocation.Y + (Me.Height - opq.Height) / 2)
            opq.Show()
            opq.BringToFront()
            ' opq is made topmost after the dialog drops TopMost so that it sits above the dialog.
            opq.TopMost = True

            ' Called on the UI thread, so the lines after it run once DoHibernate returns.
            PCSystemCtrl.DoHibernate()
        End If

        'And finally enable the recovery timer
        Me.timerRecoverFromHorm.Enabled = True
        Me.timerRecoverFromHorm.Start()

    End Sub

    ''' <summary>
    ''' Second step, run once: unless the DebugMode marker exists, it recenters this dialog and
    ''' ScreenForm in the primary screen's working area and asks SystemControl to restore the screen
    ''' mode and restart Ethernet, then starts the folder-polling step.
    ''' </summary>
    Private Sub timerRecoverFromHorm_Tick(sender As System.Object, e As System.EventArgs) Handles timerRecoverFromHorm.Tick
        timerRecoverFromHorm.Stop()
        timerRecoverFromHorm.Enabled = False
        FirstLaunch = True

        Dim HibeFile As New IO.FileInfo("D:\Flowmeter\state\DebugMode.inf")

        If (Not HibeFile.Exists) Then
            ' Example: a working area 768 high and a 400-high form give Top = (768 - 400) / 2 =
            ' 184.
            Me.Top = (Screen.PrimaryScreen.WorkingArea.Height - Me.Height) / 2
            Me.Left = (Screen.PrimaryScreen.WorkingArea.Width - Me.Width) / 2

            ScreenForm.Top = (Screen.PrimaryScreen.WorkingArea.Height - ScreenForm.Height) / 2
            ScreenForm.Left = (Screen.PrimaryScreen.WorkingArea.Width - ScreenForm.Width) / 2

            PCSystemCtrl.ShowScreenMode()
            PCSystemCtrl.EnsureCorrectScreenMode()
            ' Blocks the UI thread for half a second between the screen-mode calls and
            ' RestartEthernet.
            System.Threading.Thread.Sleep(500)
            PCSystemCtrl.RestartEthernet()
        End If

        Me.timerRecoverFromHorm2.Enabled = True
        Me.timerRecoverFromHorm2.Start()

    End Sub

    ''' <summary>
    ''' Third step polls. It keeps ticking until the state folder exists, then stops itself and
    ''' hands over to timerRecoverFromHorm3. The language and startup marker files live in that
    ''' folder, so captions are not rebuilt before it can be read; if the folder never appears, this
    ''' timer keeps running.
    ''' </summary>
    Private Sub timerRecoverFromHorm2_Tick(sender As System.Object, e As System.EventArgs) Handles timerRecoverFromHorm2.Tick
        Dim CFolder As New IO.DirectoryInfo("D:\Flowmeter\state")

        If (CFolder.Exists) Then
            Me.timerRecoverFromHorm2.Enabled = False
            Me.timerRecoverFromHorm2.Stop()
            Me.timerRecoverFromHorm3.Enabled = True
            Me.timerRecoverFromHorm3.Start()
            Exit Sub
        End If

    End Sub


    ''' <summary>
    ''' Last recovery step: re-reads language and remembered mode, removes opq and starts the
    ''' countdown, which then behaves as after a normal Load. Load left timerSetupDialog disabled on
    ''' this path without setting its Interval, so the timer runs at whatever interval it already
    ''' has.
    ''' </summary>
    Private Sub timerRecoverFromHorm3_Tick(sender As System.Object, e As System.EventArgs) Handles timerRecoverFromHorm3.Tick
        Me.timerRecoverFromHorm3.Stop()
        Me.timerRecoverFromHorm3.Enabled = False

        Me.SuspendLayout()
        DisplayAsSelectedLanguage()
        Me.ResumeLayout()

        opq.Close()

        Me.TopMost = True
        Me.timerSetupDialog.Enabled = True
        Me.timerSetupDialog.Start()

    End Sub


    ''' <summary>
    ''' One countdown step. It first maps the checked boxes to StartupSelection, with last units
    ''' winning over wizard and wizard over factory defaults, then adds the interval to the elapsed
    ''' time and finishes the dialog once the maximum is passed.
    ''' </summary>
    Private Sub timerSetupDialog_Tick(sender As Object, e As System.EventArgs) Handles timerSetupDialog.Tick
        Dim ha_TouchMsg As String
        Dim lc_StartUp_MSG As String

        Me.SuspendLayout()

        Me.lbl_Splash_RevLevel.Text = "Rev " & global_constants.VersionRev & " "

        ' Any nonzero Checked counts as checked; if no box is checked, the factory defaults mode
        ' is used.
        If (Not (0 = tchkStartUsingLastUnits.Checked)) Then
            StartupSelection = Settings_Reload.Use_No_Site_Last_FlowTotalUnits
        ElseIf (Not (0 = tchkStartUsingWizard.Checked)) Then
            StartupSelection = Settings_Reload.Use_Wizard
        Else
            StartupSelection = Settings_Reload.Use_No_Site_Factory_Defaults
        End If

        'Evaluate for timeout
        SetupTime_mS = SetupTime_mS + timerSetupDialog.Interval
        ' Interval is read on each tick, so elapsed time stays in milliseconds whatever the
        ' interval is. The test is strictly greater, so with 1000 ms steps the close happens at
        ' 21000, one tick after the display reaches 0.
        If (SetupTime_mS > SetupTimeMax_mS) Then
            Me.TopMost = False
            Me.SendToBack()
            timerSetupDialog.Stop()
            IsSetupSelectionFinished = True
            ' StartupSelection was already set from the boxes earlier in this tick, so it holds
            ' the final choice when IsSetupSelectionFinished goes True and ScreenForm's monitor
            ' timer starts.
            ScreenForm.timerMonitorData.Enabled = True
            ScreenForm.timerMonitorData.Start()
            Me.ResumeLayout()
            Me.Close()
        End If

        'Show the countdown values
        lc_StartUp_MSG = "Launching in " 'English default
        ha_TouchMsg = lc_StartUp_MSG & CInt((SetupTimeMax_mS - SetupTime_mS) / 1000).ToString & " Seconds"
        ha_TouchMsg = ha_TouchMsg & vbLf & "Or Click Here to Begin"
        cbtnStartFlowMeter.Text = ha_TouchMsg
        ' Only this assignment stays on the button. After the first tick elapsed time is 1000,
        ' giving CInt(19000 / 1000) = 19 seconds left.
        cbtnStartFlowMeter.Text = p_mlCap_Startup_LaunchingIn & " " & CInt((SetupTimeMax_mS - SetupTime_mS) / 1000).ToString & " " & p_mlCap_Startup_Seconds & " " & vbCrLf & p_mlCap_Startup_LaunchClicker

        Me.ResumeLayout()

    End Sub


    ''' <summary>
    ''' Shows the dialog on top, captions it, resets the shared countdown state and creates
    ''' SystemControl, then starts either the hibernate chain or the one-second countdown.
    ''' </summary>
    Private Sub dlgSetup_Load(sender As Object, e As EventArgs) Handles Me.Load
        Me.TopMost = True

        DisplayAsSelectedLanguage()

        Me.lbl_Splash_RevLevel.Text = "Rev " & global_constants.VersionRev & " "

        ' Initial text before any tick: CInt(20000 / 1000) = 20 seconds.
        cbtnStartFlowMeter.Text = p_mlCap_Startup_LaunchingIn & " " & CInt((SetupTimeMax_mS - 0.0) / 1000).ToString & " " & p_mlCap_Startup_Seconds & " " & vbCrLf & p_mlCap_Startup_LaunchClicker

        IsSetupSelectionFinished = False

        'Show its ok to communicate with the rest of the system
        FirstLaunch = True

        ' Shared fields outlive a single dialog instance, so they are reset here before any timer
        ' can read them.
        SetupTime_mS = 0.0
        IsSetupSelectionFinished = False
        SetupSelectionChangedLock = True 'don't allow selection settings to change till controls completely initiated

        ' Must exist before timerHibernate or the recovery timers tick, since all of them call
        ' into it.
        PCSystemCtrl = New SystemControl
        PCSystemCtrl.ShowScreenMode()

        'First hibernate if needed
        Dim DoHibeFile1 As New IO.FileInfo("C:\Program Files\PortableFlowmeter\state\DOHibernate.inf")
        ' Either hibernate marker file starts the chain. Both are deleted first so that the next
        ' Load does not hibernate again.
        Dim DoHibeFile2 As New IO.FileInfo("D:\Program Files\PortableFlowmeter\state\DOHibernate.inf")

        If (DoHibeFile1.Exists Or DoHibeFile2.Exists) Then
            If (DoHibeFile1.Exists) Then DoHibeFile1.Delete()
            If (DoHibeFile2.Exists) Then DoHibeFile2.Delete()
            Me.lbl_Splash_RevLevel.Text = "Entering Hibernation"
            Me.timerSetupDialog.Enabled = False
            Me.timerHibernate.Enabled = True
            Me.timerHibernate.Start()
            ' Leaving here keeps timerSetupDialog disabled; timerRecoverFromHorm3 starts it once
            ' recovery is done.
            Exit Sub
        End If

        Me.lbl_Splash_RevLevel.Text = ""
        ' One-second steps, so the 20000 ms maximum gives a 20-second countdown.
        Me.timerSetupDialog.Interval = 1000
        Me.timerSetupDialog.Enabled = True
        Me.timerSetupDialog.Start()


    End Sub

    ''' <summary>
    ''' Returns English unless the state folder exists and holds a language marker file. The files
    ''' are checked in a fixed order and a later match overwrites an earlier one, so when several
    ''' exist the last in that order wins; for example de_lang.inf and pl_lang.inf together give
    ''' Polish.
    ''' </summary>
    Public Function FindSavedSelectedLanguage() As UserLanguage
        Dim ha_language As UserLanguage = UserLanguage.English 'Default
        Dim lc_statedir As New IO.DirectoryInfo("D:\Flowmeter\state")
        Dim lc_de_lang As IO.FileInfo
        Dim lc_fr_lang As IO.FileInfo
        Dim lc_sp_lang As IO.FileInfo
        Dim lc_jp_lang As IO.FileInfo
        Dim lc_ru_lang As IO.FileInfo
        Dim lc_cn_lang As IO.FileInfo
        Dim lc_kr_lang As IO.FileInfo
        Dim lc_pg_lang As IO.FileInfo
        Dim lc_it_lang As IO.FileInfo
        Dim lc_du_lang As IO.FileInfo
        Dim lc_sw_lang As IO.FileInfo
        Dim lc_nw_lang As IO.FileInfo
        Dim lc_pl_lang As IO.FileInfo

        'all the other languages

        '*1 - German
        '*2 - French
        '*3 - Spanish
        '*4 - Japanese
        '*5 - Russian
        '*6 - Chinese
        '*7 - Portugese
        '*8 - Italian
        '*9 - Dutch
        '*10 - Swedish
        '*11 - Norwegian
        '*12 - Korean
        '*13 - Polish

        If (lc_statedir.Exists) Then
            lc_de_lang = New IO.FileInfo(System.IO.Path.Combine(lc_statedir.FullName, "de_lang.inf"))
            If (lc_de_lang.Exists) Then ha_language = UserLanguage.German
            lc_fr_lang = New IO.FileInfo(System.IO.Path.Combine(lc_statedir.FullName, "fr_lang.inf"))
            If (lc_fr_lang.Exists) Then ha_language = UserLanguage.French
            lc_sp_lang = New IO.FileInfo(System.IO.Path.Combine(lc_statedir.FullName, "sp_lang.inf"))
            If (lc_sp_lang.Exists) Then ha_language = UserLanguage.Spanish
            lc_jp_lang = New IO.FileInfo(System.IO.Path.Combine(lc_statedir.FullName, "jp_lang.inf"))
            If (lc_jp_lang.Exists) Then ha_language = UserLanguage.Japanese
            lc_ru_lang = New IO.FileInfo(System.IO.Path.Combine(lc_statedir.FullName, "ru_lang.inf"))
            If (lc_ru_lang.Exists) Then ha_language = UserLanguage.Ruskie
            lc_cn_lang = New IO.FileInfo(System.IO.Path.Combine(lc_statedir.FullName, "cn_lang.inf"))
            If (lc_cn_lang.Exists) Then ha_language = UserLanguage.ChineseSimplified
            lc_kr_lang = New IO.FileInfo(System.IO.Path.Combine(lc_statedir.FullName, "kr_lang.inf"))
            If (lc_kr_lang.Exists) Then ha_language = UserLanguage.Korean
            lc_pg_lang = New IO.FileInfo(System.IO.Path.Combine(lc_statedir.FullName, "pg_lang.inf"))
            If (lc_pg_lang.Exists) Then ha_language = UserLanguage.Portugese
            lc_it_lang = New IO.FileInfo(System.IO.Path.Combine(lc_statedir.FullName, "it_lang.inf"))
            If (lc_it_lang.Exists) Then ha_language = UserLanguage.Italian
            lc_du_lang = New IO.FileInfo(System.IO.Path.Combine(lc_statedir.FullName, "du_lang.inf"))
            If (lc_du_lang.Exists) Then ha_language = UserLanguage.Dutch
            lc_sw_lang = New IO.FileInfo(System.IO.Path.Combine(lc_statedir.FullName, "sw_lang.inf"))
            If (lc_sw_lang.Exists) Then ha_language = UserLanguage.Swedish
            lc_nw_lang = New IO.FileInfo(System.IO.Path.Combine(lc_statedir.FullName, "nw_lang.inf"))
            If (lc_nw_lang.Exists) Then ha_language = UserLanguage.Norwegian
            lc_pl_lang = New IO.FileInfo(System.IO.Path.Combine(lc_statedir.FullName, "pl_lang.inf"))
            If (lc_pl_lang.Exists) Then ha_language = UserLanguage.Polish

        End If

        FindSavedSelectedLanguage = ha_language
    End Function

    ''' <summary>
    ''' Returns the remembered startup mode and leaves at most one marker file behind. The priority
    ''' is defaults, then wizard, then last flow, and the other two files are deleted when one is
    ''' found. If the folder holds none, the defaults marker is created so later calls find it. If
    ''' the folder is missing, the default is returned and nothing is written.
    ''' </summary>
    Public Function FindDoRememberStartupSelection() As Settings_Reload
        Dim LastflowOption As IO.FileInfo
        Dim WizardOption As IO.FileInfo
        Dim FactorydefaultsOption As IO.FileInfo


        ' Default result, kept when the state folder does not exist.
        FindDoRememberStartupSelection = Settings_Reload.Use_No_Site_Factory_Defaults

        Dim lc_statedir As New IO.DirectoryInfo("D:\Flowmeter\state")
        If (lc_statedir.Exists) Then
            FactorydefaultsOption = New IO.FileInfo(System.IO.Path.Combine(lc_statedir.FullName, "rememberstartup_defaults.inf"))
            WizardOption = New IO.FileInfo(System.IO.Path.Combine(lc_statedir.FullName, "rememberstartup_wizard.inf"))
            LastflowOption = New IO.FileInfo(System.IO.Path.Combine(lc_statedir.FullName, "rememberstartup_lastflow.inf"))

            If (FactorydefaultsOption.Exists) Then
                FindDoRememberStartupSelection = Settings_Reload.Use_No_Site_Factory_Defaults
                If (WizardOption.Exists) Then WizardOption.Delete()
                If (LastflowOption.Exists) Then LastflowOption.Delete()
            ElseIf (WizardOption.Exists) Then
                FindDoRememberStartupSelection = Settings_Reload.Use_Wizard
                If (FactorydefaultsOption.Exists) Then FactorydefaultsOption.Delete()
                If (LastflowOption.Exists) Then LastflowOption.Delete()
            ElseIf (LastflowOption.Exists) Then
                FindDoRememberStartupSelection = Settings_Reload.Use_No_Site_Last_FlowTotalUnits
                If (FactorydefaultsOption.Exists) Then FactorydefaultsOption.Delete()
                If (WizardOption.Exists) Then WizardOption.Delete()
            Else
                FindDoRememberStartupSelection = Settings_Reload.Use_No_Site_Factory_Defaults
                ' FileInfo.Create returns an open FileStream; disposing it releases the handle so
                ' the empty file can later be checked or deleted.
                Dim mfile = FactorydefaultsOption.Create()
                mfile.Dispose()
            End If
        End If

    End Function


#End Region

End Class
