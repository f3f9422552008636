Partial Public Class FlowmeterSettings_ControlContents

#Region " Set_Strings() For the DATALOGGER Control Contents "
    ''' <summary>
    ''' Fills the Log tab's captions (mlCap_Log_*) and choice lists (mlccc_DataLog_*) in all fourteen
    ''' languages. The flow and user data lists reuse the snapshot monitor list, so it runs after
    ''' Set_Strings_GRAPHMETERWAVEFORMS.
    ''' </summary>
    Private Sub Set_Strings_LOG()
        With mlCap_Log_Status
            .En = "Data Logging"
            .De = "Datenaufzeichnung"
            .Fr = "Enregistrement des données"
            .Sp = "Registro de datos"
            .Jp = "データ記録"
            .Ru = "Запись данных"
            .Cs = "数据记录"
            .Kr = "데이터 기록"
            .Pg = "Registro de dados"
            .It = "Registrazione dati"
            .Du = "Gegevensregistratie"
            .Sw = "Dataloggning"
            .Nw = "Datalogging"
            .Pl = "Rejestracja danych"
        End With
        With mlCap_Log_Rate
            .En = "Log Interval"
            .De = "Aufzeichnungsintervall"
            .Fr = "Intervalle d'enregistrement"
            .Sp = "Intervalo de registro"
            .Jp = "記録間隔"
            .Ru = "Интервал записи"
            .Cs = "记录间隔"
            .Kr = "기록 간격"
            .Pg = "Intervalo de registro"
            .It = "Intervallo di registrazione"
            .Du = "Registratie-interval"
            .Sw = "Loggintervall"
            .Nw = "Loggeintervall"
            .Pl = "Interwał rejestracji"
        End With
        With mlCap_Log_TimeType
            .En = "Time Format"
            .De = "Zeitformat"
            .Fr = "Format de l'heure"
            .Sp = "Formato de hora"
            .Jp = "時刻形式"
            .Ru = "Формат времени"
            .Cs = "时间格式"
            .Kr = "시간 형식"
            .Pg = "Formato de hora"
            .It = "Formato ora"
            .Du = "Tijdnotatie"
            .Sw = "Tidsformat"
            .Nw = "Tidsformat"
            .Pl = "Format czasu"
        End With
        With mlCap_Log_FlowParam
            .En = "Flow Data"
            .De = "Durchflussdaten"
            .Fr = "Données de débit"
            .Sp = "Datos de caudal"
            .Jp = "流量データ"
            .Ru = "Данные расхода"
            .Cs = "流量数据"
            .Kr = "유량 데이터"
            .Pg = "Dados de vazão"
            .It = "Dati di portata"
            .Du = "Debietgegevens"
            .Sw = "Flödesdata"
            .Nw = "Strømningsdata"
            .Pl = "Dane przepływu"
        End With
        With mlCap_Log_User1Param
            .En = "User Data 1"
            .De = "Benutzerdaten 1"
            .Fr = "Données utilisateur 1"
            .Sp = "Datos de usuario 1"
            .Jp = "ユーザーデータ 1"
            .Ru = "Данные пользователя 1"
            .Cs = "用户数据 1"
            .Kr = "사용자 데이터 1"
            .Pg = "Dados do usuário 1"
            .It = "Dati utente 1"
            .Du = "Gebruikersgegevens 1"
            .Sw = "Användardata 1"
            .Nw = "Brukerdata 1"
            .Pl = "Dane użytkownika 1"
        End With
        With mlCap_Log_User2Param
            .En = "User Data 2"
            .De = "Benutzerdaten 2"
            .Fr = "Données utilisateur 2"
            .Sp = "Datos de usuario 2"
            .Jp = "ユーザーデータ 2"
            .Ru = "Данные пользователя 2"
            .Cs = "用户数据 2"
            .Kr = "사용자 데이터 2"
            .Pg = "Dados do usuário 2"
            .It = "Dati utente 2"
            .Du = "Gebruikersgegevens 2"
            .Sw = "Användardata 2"
            .Nw = "Brukerdata 2"
            .Pl = "Dane użytkownika 2"
        End With
        With mlCap_Log_User3Param
            .En = "User Data 3"
            .De = "Benutzerdaten 3"
            .Fr = "Données utilisateur 3"
            .Sp = "Datos de usuario 3"
            .Jp = "ユーザーデータ 3"
            .Ru = "Данные пользователя 3"
            .Cs = "用户数据 3"
            .Kr = "사용자 데이터 3"
            .Pg = "Dados do usuário 3"
            .It = "Dati utente 3"
            .Du = "Gebruikersgegevens 3"
            .Sw = "Användardata 3"
            .Nw = "Brukerdata 3"
            .Pl = "Dane użytkownika 3"
        End With
        With mlCap_Log_LinesMax
            .En = "Limit Log to 65000 Lines"
            .De = "Aufzeichnung auf 65000 Zeilen begrenzen"
            .Fr = "Limiter à 65000 lignes"
            .Sp = "Limitar a 65000 líneas"
            .Jp = "65000行に制限"
            .Ru = "Ограничить 65000 строками"
            .Cs = "限制为 65000 行"
            .Kr = "65000줄로 제한"
            .Pg = "Limitar a 65000 linhas"
            .It = "Limita a 65000 righe"
            .Du = "Beperken tot 65000 regels"
            .Sw = "Begränsa till 65000 rader"
            .Nw = "Begrens til 65000 linjer"
            .Pl = "Ogranicz do 65000 wierszy"
        End With
        With mlCap_Log_LastLogFN
            .En = "Last Log File Name"
            .De = "Letzte Protokolldatei"
            .Fr = "Dernier fichier journal"
            .Sp = "Último archivo de registro"
            .Jp = "最終ログファイル名"
            .Ru = "Последний файл журнала"
            .Cs = "上次日志文件名"
            .Kr = "마지막 로그 파일 이름"
            .Pg = "Último arquivo de registro"
            .It = "Ultimo file di registro"
            .Du = "Laatste logbestand"
            .Sw = "Senaste loggfil"
            .Nw = "Siste loggfil"
            .Pl = "Ostatni plik dziennika"
        End With
        With mlCap_Log_CurrentLogFN
            .En = "Current Log File Name"
            .De = "Aktuelle Protokolldatei"
            .Fr = "Fichier journal actuel"
            .Sp = "Archivo de registro actual"
            .Jp = "現在のログファイル名"
            .Ru = "Текущий файл журнала"
            .Cs = "当前日志文件名"
            .Kr = "현재 로그 파일 이름"
            .Pg = "Arquivo de registro atual"
            .It = "File di registro attuale"
            .Du = "Huidig logbestand"
            .Sw = "Aktuell loggfil"
            .Nw = "Gjeldende loggfil"
            .Pl = "Bieżący plik dziennika"
        End With
        With mlCap_Log_Duration
            .En = "Duration"
            .De = "Dauer"
            .Fr = "Durée"
            .Sp = "Duración"
            .Jp = "経過時間"
            .Ru = "Длительность"
            .Cs = "持续时间"
            .Kr = "기간"
            .Pg = "Duração"
            .It = "Durata"
            .Du = "Duur"
            .Sw = "Varaktighet"
            .Nw = "Varighet"
            .Pl = "Czas trwania"
        End With
        With mlCap_Log_DurationHours
            .En = "Hours"
            .De = "Stunden"
            .Fr = "Heures"
            .Sp = "Horas"
            .Jp = "時間"
            .Ru = "Часы"
            .Cs = "小时"
            .Kr = "시간"
            .Pg = "Horas"
            .It = "Ore"
            .Du = "Uren"
            .Sw = "Timmar"
            .Nw = "Timer"
            .Pl = "Godziny"
        End With
        With mlCap_Log_NumLines
            .En = "Number of Lines"
            .De = "Anzahl der Zeilen"
            .Fr = "Nombre de lignes"
            .Sp = "Número de líneas"
            .Jp = "行数"
            .Ru = "Количество строк"
            .Cs = "行数"
            .Kr = "줄 수"
            .Pg = "Número de linhas"
            .It = "Numero di righe"
            .Du = "Aantal regels"
            .Sw = "Antal rader"
            .Nw = "Antall linjer"
            .Pl = "Liczba wierszy"
        End With
        With mlccc_DataLog_Control
            ' Position 0 stops the log and position 1 records; the meter is sent 0 or 1.
            .En = New String() {"Stop", "Log"}
            .De = New String() {"Stopp", "Aufzeichnen"}
            .Fr = New String() {"Arrêt", "Enregistrer"}
            .Sp = New String() {"Parar", "Registrar"}
            .Jp = New String() {"停止", "記録"}
            .Ru = New String() {"Стоп", "Запись"}
            .Cs = New String() {"停止", "记录"}
            .Kr = New String() {"정지", "기록"}
            .Pg = New String() {"Parar", "Registrar"}
            .It = New String() {"Ferma", "Registra"}
            .Du = New String() {"Stop", "Registreren"}
            .Sw = New String() {"Stopp", "Logga"}
            .Nw = New String() {"Stopp", "Logg"}
            .Pl = New String() {"Stop", "Zapis"}
            .SYMEDORVals = New Integer() {0, 1}
            .Valids = New Integer() {1, 1}
        End With
        With mlccc_DataLog_LogPeriod
            ' The meter takes the period in ms.
            .En = New String() {"1 s", "5 s", "10 s", "30 s", "1 min", "5 min", "10 min", "1 h"}
            .De = New String() {"1 s", "5 s", "10 s", "30 s", "1 min", "5 min", "10 min", "1 h"}
            .Fr = New String() {"1 s", "5 s", "10 s", "30 s", "1 min", "5 min", "10 min", "1 h"}
            .Sp = New String() {"1 s", "5 s", "10 s", "30 s", "1 min", "5 min", "10 min", "1 h"}
            .Jp = New String() {"1秒", "5秒", "10秒", "30秒", "1分", "5分", "10分", "1時間"}
            .Ru = New String() {"1 с", "5 с", "10 с", "30 с", "1 мин", "5 мин", "10 мин", "1 ч"}
            .Cs = New String() {"1秒", "5秒", "10秒", "30秒", "1分钟", "5分钟", "10分钟", "1小时"}
            .Kr = New String() {"1초", "5초", "10초", "30초", "1분", "5분", "10분", "1시간"}
            .Pg = New String() {"1 s", "5 s", "10 s", "30 s", "1 min", "5 min", "10 min", "1 h"}
            .It = New String() {"1 s", "5 s", "10 s", "30 s", "1 min", "5 min", "10 min", "1 h"}
            .Du = New String() {"1 s", "5 s", "10 s", "30 s", "1 min", "5 min", "10 min", "1 u"}
            .Sw = New String() {"1 s", "5 s", "10 s", "30 s", "1 min", "5 min", "10 min", "1 h"}
            .Nw = New String() {"1 s", "5 s", "10 s", "30 s", "1 min", "5 min", "10 min", "1 t"}
            .Pl = New String() {"1 s", "5 s", "10 s", "30 s", "1 min", "5 min", "10 min", "1 h"}
            .SYMEDORVals = New Integer() {1000, 5000, 10000, 30000, 60000, 300000, 600000, 3600000}
            .Valids = New Integer() {1, 1, 1, 1, 1, 1, 1, 1}
        End With
        With mlccc_DataLog_TimeType
            ' Raw time, date and time, Excel day number or line counter, as the log file header names them.
            .En = New String() {"Time", "Date/Time", "Excel", "Counter"}
            .De = New String() {"Zeit", "Datum/Uhrzeit", "Excel", "Zähler"}
            .Fr = New String() {"Temps", "Date/Heure", "Excel", "Compteur"}
            .Sp = New String() {"Tiempo", "Fecha/Hora", "Excel", "Contador"}
            .Jp = New String() {"時刻", "日付/時刻", "Excel", "カウンタ"}
            .Ru = New String() {"Время", "Дата/время", "Excel", "Счётчик"}
            .Cs = New String() {"时间", "日期/时间", "Excel", "计数器"}
            .Kr = New String() {"시간", "날짜/시간", "Excel", "카운터"}
            .Pg = New String() {"Tempo", "Data/Hora", "Excel", "Contador"}
            .It = New String() {"Tempo", "Data/Ora", "Excel", "Contatore"}
            .Du = New String() {"Tijd", "Datum/Tijd", "Excel", "Teller"}
            .Sw = New String() {"Tid", "Datum/Tid", "Excel", "Räknare"}
            .Nw = New String() {"Tid", "Dato/Tid", "Excel", "Teller"}
            .Pl = New String() {"Czas", "Data/Czas", "Excel", "Licznik"}
            .SYMEDORVals = New Integer() {0, 1, 2, 3}
            .Valids = New Integer() {1, 1, 1, 1}
        End With
        ' The flow and user data lists are the snapshot monitor list (a structure, so each is a copy)
        ' with their own flags: the flow list offers only the meter, transit-time and Doppler flow
        ' rates, the user list the monitor table's monitors and "Nothing" (32766, no data).
        mlccc_DataLog_FlowType = mlccc_SnapshotMonitorList
        mlccc_DataLog_FlowType.Valids = New Integer(mlccc_SnapshotMonitorList.SYMEDORVals.Length - 1) {}
        mlccc_DataLog_FlowType.Valids(Array.IndexOf(mlccc_SnapshotMonitorList.SYMEDORVals, 1102)) = 1
        mlccc_DataLog_FlowType.Valids(Array.IndexOf(mlccc_SnapshotMonitorList.SYMEDORVals, 1204)) = 1
        mlccc_DataLog_FlowType.Valids(Array.IndexOf(mlccc_SnapshotMonitorList.SYMEDORVals, 1302)) = 1
        mlccc_DataLog_UserType = mlccc_Monitor_GraphMeterTable
        mlccc_DataLog_UserType.Valids = CType(mlccc_Monitor_GraphMeterTable.Valids.Clone(), Integer())
        mlccc_DataLog_UserType.Valids(Array.IndexOf(mlccc_Monitor_GraphMeterTable.SYMEDORVals, 32766)) = 1
    End Sub
#End Region

End Class
