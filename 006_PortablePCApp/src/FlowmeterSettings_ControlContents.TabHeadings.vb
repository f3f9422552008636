Partial Public Class FlowmeterSettings_ControlContents

#Region " Multilingual Tab Strings"

    ''' <summary>
    ''' Fills each tab heading list with one array per language plus its SYMEDORVals and Valids. Each
    ''' property gets a new array, so running this again replaces the lists rather than adding to
    ''' them.
    ''' </summary>
    Private Sub Set_Strings_Tabs()

        ' Within each list, every language array, SYMEDORVals and Valids hold the same number of
        ' entries and line up by position. Here there are eight, so position 3 is "Log" in En,
        ' "ロガー" in Jp and "Dziennik" in Pl, with SYMEDORVals 3 and Valids 1. Adding, removing or
        ' reordering a tab means changing every array of the list at that same position.
        With mlccc_Tab_Main_Headings
            .En = {"Main", "Setup", "Meter", "Log", "IO", "Adv", "Cal", "System"}
            .De = {"Main", "Planen", "Messung", "Log", "IO", "Adv", "Cal", "System"}
            .Fr = {"Écran", "Schema", "Mètre", "Consigner", "IO", "Adv", "Cal", "System"}
            .Sp = {"Mayor", "Plan", "Metro", "Registro", "IO", "Adv", "Cal", "System"}
            .Jp = {"ディスプレイ", "計画", "測定条件", "ロガー", "I/O", "アドバンスト", "校正", "システム"}
            .Ru = {"Экран", "план", "мерить", "Регистрация", "IO", "передовой", "калибровка", "Система"}
            .Cs = {"主", "站点", "米", "日志", "IO", "高级", "校正", "系统"}
            ' Some languages keep the English word, such as "IO" or "Cal". The slot must still be
            ' present so this array keeps the same count as the others.
            .Kr = {"메인", "설정", "계량기", "로그", "IO", "고급", "Cal", "시스템"}
            .Pg = {"Maior", "Plan", "Medidor", "Relatório", "IO", "Adv", "Cal", "System"}
            .It = {"Primo", "Plan", "Misuratore", "Registro", "IO", "Adv", "Cal", "System"}
            .Du = {"Hoofd", "Plan", "Meter", "Log", "IO", "Adv", "Cal", "System"}
            .Sw = {"Display", "Plan", "Mätare", "Log", "IO", "Adv", "Cal", "System"}
            .Nw = {"Hoved", "Plan", "Meter", "Log", "IO", "Adv", "Cal", "System"}
            .Pl = {"Główne", "Konfig", "Miernik", "Dziennik", "IO", "Zaaw.", "Kal.", "System"}
            ' In every list set here, each SYMEDORVals entry equals its own position, counting from 0.
            .SYMEDORVals = {0, 1, 2, 3, 4, 5, 6, 7}
            ' Every entry in every list set here is flagged 1; this method sets no tab to 0.
            .Valids = {1, 1, 1, 1, 1, 1, 1, 1}
        End With

        With mlccc_Tab_Display_Headings
            .En = {"Meters", "Graph", "Graph Setup", "Table", "Alerts"}
            .De = {"Messungen", "Grafik", "Grafik-Einrichtung", "Tabelle", "Warnungen"}
            .Fr = {"Mètres", "Graphique", "Configuration graphique", "Tableau", "Alertes"}
            .Sp = {"Metros", "Gráfico", "Configuración de gráfico", "Tabla", "Alertas"}
            .Jp = {"メータ", "グラフ", "Gセッテイ", "ヒョウ", "ケイコク"}
            .Ru = {"Приборы", "График", "Настройки", "Таблица", "Ошибки"}
            .Cs = {"仪表", "图表", "图表设置", "表", "通知"}
            .Kr = {"계량기", "그래프", "그래프 설정", "테이블", "경고"}
            .Pg = {"Medidor", "Gráfico", "Configuração de gráfico", "Tabela", "Alertas"}
            .It = {"Metri", "Grafico", "Impostazione grafico", "Tabella", "Allarmi"}
            .Du = {"Meter", "Grafiek", "Grafiek instellen", "Tabel", "Berichten"}
            .Sw = {"Mätare", "Graf", "Graf Inst.", "Tabell", "Alarm"}
            .Nw = {"Meter", "Graf", "Grafoppsett", "Tabell", "Alarmer"}
            .Pl = {"Metr", "Wykres", "Konfiguracja wykresu", "Tabela", "Alerty"}
            ' Five entries, so SYMEDORVals runs 0 to 4. "Graph Setup" at position 2 matches "図表设置"
            ' only by shared position, so a longer or shorter phrase in one language does not
            ' shift the others.
            .SYMEDORVals = {0, 1, 2, 3, 4}
            .Valids = {1, 1, 1, 1, 1}
        End With

        With mlccc_Tab_Site_Headings
            .En = {"Site", "Fluid", "ANSI Pipe", "Pipe", "Liner", "Transit", "Doppler"}
            .De = {"Projekt", "Flüssigkeit", "ANSI Rohr", "Rohr", "Auskleidung", "Transit", "Doppler"}
            .Fr = {"Site", "Fluide", "Cond ANSI", "Conduite", "Revêtement", "Transit", "Doppler"}
            .Sp = {"Sitio", "Fluido", "Tubería ANSI", "Tubería", "Revestimiento", "Transit", "Doppler"}
            .Jp = {"サイト", "液体", "ANSIパイプ", "測定管", "ライニング", "時間差", "ドップラー"}
            .Ru = {"Объект", "Жидкость", "Труба ANSI", "Труба", "Покрытие", "Импульсный", "допплер"}
            .Cs = {"站点", "液体", "ANSI 管道", "管道", "衬套", "传送", "多普勒"}
            .Kr = {"사이트", "유체", "ANSI 파이프", "파이프", "라이너", "통과", "도플러"}
            .Pg = {"Site", "Fluido", "Tubagem ANSI", "Tubagem", "Revestimento", "Transito", "Doppler"}
            .It = {"Sito", "Fluido", "Tubo ANSI", "Tubo", "Rivestimento", "Transito", "Doppler"}
            .Du = {"Site", "Vloeistof", "Leiding ANSI", "Leiding", "Liner", "Overdracht", "Doppler"}
            .Sw = {"Plats", "Vätska", "Rör ANSI", "Rör", "Lining", "Transit", "Doppler"}
            .Nw = {"Sted", "Væske", "Slange ANSI", "Slange", "For", "Overføring", "Doppler"}
            .Pl = {"Miejsce", "Ciecz", "Rura ANSI", "Rura", "Wyłożenie", "Przesył", "Doppler"}
            ' Seven entries, so SYMEDORVals runs 0 to 6. For example, "Pipe" at position 3 is "Rohr"
            ' in De and "Tubería" in Sp, with SYMEDORVals 3.
            .SYMEDORVals = {0, 1, 2, 3, 4, 5, 6}
            .Valids = {1, 1, 1, 1, 1, 1, 1}
        End With

        With mlccc_Tab_Meter_Headings
            .En = {"Flow", "Totalizer", "Limit", "Filter", "Energy"}
            .De = {"Durchfluss", "Zähler", "Grenzwert", "Filter", "Energie"}
            .Fr = {"Débit", "Totaliseur", "Limite", "Filtre", "Énergie"}
            .Sp = {"Caudal", "Totalizador", "Límite", "Filtro", "Energía"}
            .Jp = {"流量", "積算", "流量範囲", "フィルター", "熱量測定"}
            .Ru = {"Расход", "Сумматор", "Предел", "Фильтр", "Энергия"}
            .Cs = {"流量", "加法计算器", "限制", "过滤", "能量"}
            .Kr = {"흐름", "적산계", "제한", "필터", "에너지"}
            .Pg = {"Caudal", "Totalizador", "Limite", "Filtro", "Energia"}
            .It = {"Flusso", "Totalizzatore", "Limite", "Filtro", "Energia"}
            .Du = {"Flow", "Totaal", "Limiet", "Filter", "Energie"}
            .Sw = {"Flöde", "Summering", "Gränsvärden", "Filter", "Energi"}
            .Nw = {"Mengde", "Summerer", "Grense", "Filter", "Energi"}
            .Pl = {"Przepływ", "Licznik", "Limit", "Filtruj", "Energia"}
            .SYMEDORVals = {0, 1, 2, 3, 4}
            .Valids = {1, 1, 1, 1, 1}
        End With

        With mlccc_Tab_Log_Headings
            .En = {"Setup", "Select Data"}
            .De = {"Setup-Daten", "Daten auswählen"}
            .Fr = {"Configurer les données", "Sélectionner les données"}
            .Sp = {"Datos de configuración", "Seleccionar datos"}
            .Jp = {"ロガー", "データ選択"}
            .Ru = {"Настройка данных", "Выбор данных"}
            .Cs = {"设置", "选择数据"}
            .Kr = {"설정", "데이터 선택"}
            .Pg = {"Configurar dados", "Selecionar dados"}
            .It = {"Imposta dati", "Seleziona dati"}
            .Du = {"Gegevens instellen", "Gegevens selecteren"}
            .Sw = {"Inställning Data", "Välj Data"}
            .Nw = {"Oppsettsdata", "Velg data"}
            .Pl = {"Konfiguracja", "Wybierz dane"}
            ' This is the shortest list, with two entries and SYMEDORVals 0 and 1. Every language must
            ' still supply exactly two strings.
            .SYMEDORVals = {0, 1}
            .Valids = {1, 1}
        End With

        With mlccc_Tab_IO_Headings
            .En = {"Set Out", "Scale Out", "Set In", "Test Out"}
            .De = {"Ausg. einstellen", "Ausg. skalieren", "Ausg. eingang", "Ausg. testen"}
            .Fr = {"Définir sortie", "L'échelle sortie", "Définir données", "Tester"}
            .Sp = {"Conf. salida", "Fuera escala", "Conf. entrada", "Probar"}
            .Jp = {"セットアップ出力", "スケール出力", "セットアップ入力", "テスト出力"}
            .Ru = {"Задать выход", "обмер", "Задать вход", "Тест выхода"}
            .Cs = {"设定输出", "向外扩展", "设定输入", "测试输出"}
            .Kr = {"출력 설정", "출력 확장", "입력 설정", "출력 테스트"}
            .Pg = {"Ajuste saída", "Escala saída", "Entrada", "Testar"}
            .It = {"Imposta uscita", "Scala uscita", "Imposta ingresso", "Test uscita"}
            .Du = {"Set-Uitgang", "Uitgang aanpassen", "Set-ingang", "Uitgang testen"}
            .Sw = {"Ställ-utsignal", "Skalning utsignal", "Ställ-ingången", "Test utsignal"}
            .Nw = {"Sett ut", "Skaler ut", "Sett innspill", "Test ut"}
            .Pl = {"Ustaw wyjście", "Skaluj wyj.", "Ustawienie wej.", "Testuj wyj."}
            ' Four entries, SYMEDORVals 0 to 3, in the order set output, scale output, set input, test
            ' output as given in En.
            .SYMEDORVals = {0, 1, 2, 3}
            .Valids = {1, 1, 1, 1}
        End With

        With mlccc_Tab_Adv_Headings
            .En = {"Signals", "Transit", "Waveform", "Doppler", "Monitor"}
            .De = {"Signale", "Transit", "Wellenform", "Doppler", "Überwachen"}
            .Fr = {"Signaux", "Transit", "Forme d'onde", "Doppler", "Surveiller"}
            .Sp = {"Señales", "Tránsito", "Forma de onda", "Doppler", "Monitor"}
            .Jp = {"信号", "時間差", "波形", "ドップラー", "モニター"}
            .Ru = {"Сигналы", "Импульсный", "Форма волны", "допплер", "Наблюдение"}
            .Cs = {"信号", "传送", "波形", "多普勒", "监控"}
            .Kr = {"신호", "통과", "파형", "도플러", "모니터링"}
            .Pg = {"Sinais", "Transito", "Forma de onda", "Doppler", "Monitorizar"}
            .It = {"Segnali", "Transito", "Forma d'onda", "Doppler", "Monitor"}
            .Du = {"Signalen", "Overdracht", "Golfvorm", "Doppler", "Monitor"}
            .Sw = {"Signaler", "Transit", "Waveform", "Doppler", "Visa"}
            .Nw = {"Signaler", "Overføring", "Bølgeform", "Doppler", "Monitor"}
            .Pl = {"Sygnały", "Przesył", "Kształt fali", "Doppler", "Monitoruj"}
            .SYMEDORVals = {0, 1, 2, 3, 4}
            .Valids = {1, 1, 1, 1, 1}
        End With

        With mlccc_Tab_Cal_Headings
            .En = {"Transit", "Doppler", "Factory"}
            .De = {"Transit", "Doppler", "Werk"}
            .Fr = {"Transit", "Doppler", "Usine"}
            .Sp = {"Tránsito", "Doppler", "Fábrica"}
            .Jp = {"時間差", "ドップラー", "出荷時設定"}
            .Ru = {"ВИР", "ДР", "Заводские"}
            .Cs = {"传送", "多普勒", "工厂"}
            .Kr = {"통과", "도플러", "공장"}
            .Pg = {"Transito", "Doppler", "Fábrica"}
            .It = {"Transito", "Doppler", "Fabbrica"}
            .Du = {"Overdracht", "Doppler", "Standaard"}
            .Sw = {"Transit", "Doppler", "Fabriks inst."}
            .Nw = {"Overføring", "Doppler", "Fabrikk"}
            .Pl = {"Przesył", "Doppler", "Fabryczne"}
            ' Three entries, so SYMEDORVals runs 0 to 2 and "Factory" sits at position 2 in every
            ' language.
            .SYMEDORVals = {0, 1, 2}
            .Valids = {1, 1, 1}
        End With

        With mlccc_Tab_System_Headings
            .En = {"Misc", "Power", "Disk", "PC", "Storage", "ENet", "Time", "Update", "Comm"}
            .De = {"Divers", "Leistung", "Festplatte", "PC", "Speicher", "Ethernet", "Zeit", "Version", "Komm"}
            .Fr = {"Divers", "Puissance", "Disque", "PC", "Stockage", "Ethernet", "Temps", "Mettre à jour", "Comm"}
            .Sp = {"Varios", "Potencia", "Disco", "PC", "Archivo", "ENet", "Time", "Update", "Com"}
            .Jp = {"その他", "バッテリー", "ディスク", "演算部", "保存", "Ethernet", "タイム", "更新", "Comm"}
            .Ru = {"Разное", "Мощность", "Диск", "ПК", "Память", "ENet", "Время", "Обновить", "Связь"}
            .Cs = {"杂项", "功率", "磁盘", "PC", "存储", "以太网", "时间", "更新", "通信"}
            .Kr = {"기타", "전력", "디스크", "PC", "저장소", "이더넷", "시간", "업데이트", "Comm"}
            .Pg = {"Diversos", "Potência", "Disco", "PC", "Arquivos", "Ethernet", "Tempo", "Atualizar", "Com"}
            .It = {"MISC", "Potenza", "Disco", "PC", "Archiv", "ENet", "Tempo", "Aggiorna", "COM"}
            .Du = {"Dive", "Voeding", "Schijf", "PC", "Opslag", "ENet", "Tijd", "Update", "Comm"}
            .Sw = {"Dive", "Power", "Disk", "PC", "Lagring", "ENet", "Tid", "Updatera", "Comm"}
            .Nw = {"Dive", "Strøm", "Disk", "PC", "Lagring", "ENet", "Tid", "Oppdater", "KOM"}
            .Pl = {"Różne", "Moc", "Dysk", "PC", "Pamięć", "ENet", "Czas", "Aktualizuj", "Kom."}
            ' This is the longest list, with nine entries, so SYMEDORVals runs 0 to 8. "Update" at
            ' position 7 pairs with "Aktualizuj" in Pl and "更新" in Jp.
            .SYMEDORVals = {0, 1, 2, 3, 4, 5, 6, 7, 8}
            .Valids = {1, 1, 1, 1, 1, 1, 1, 1, 1}
        End With

    End Sub

#End Region

End Class
