' Fills the multilingual captions and lookup lists used by the meter, datalogger and graph monitor
' controls, all inside one private sub of this partial class. Single captions get one string for
' each language property, .En through .Pl. The list objects get one string array per language, an
' Int32 code array in .SYMEDORVals and, for some lists, an Int32 .Valids array of 0 or 1 flags,
' all indexed by the same position. The snapshot measurement list is built first, and the
' graph/meter table list then takes its language and code arrays from it, so that block has to run
' after the snapshot block. The sub returns nothing, and these fields hold their texts only once
' it has run.
Partial Public Class FlowmeterSettings_ControlContents

#Region " Set_Strings() For METER, DATALOGGER, and GRAPH Waveforms Control Contents "
    ' --------------------------------------------------------
    '   Populate Waveforms Graph control contents Strings with appropriate translation in all languages.
    ' --------------------------------------------------------
    Private Sub Set_Strings_GRAPHMETERWAVEFORMS()
        ' Each caption object gets all fourteen language properties set, one string apiece. A
        ' language left unassigned here would keep whatever text the object held before this sub
        ' ran. The unlock caption comes before the delete caption only by where it sits in the
        ' sub: neither block reads the other, so their order carries no dependency.
        With mlCap_UnlockGraphDataClear
            .En = "Unlock Graph Data Clear"
            ' Inside a Visual Basic string literal, two quote characters in a row produce one
            ' quotation mark. This German text therefore holds a low opening mark before
            ' Grafikdaten and a plain closing quote after löschen. Dropping one of the doubled
            ' quotes would end the literal early and the line would no longer compile.
            .De = "„Grafikdaten löschen"" entsperren"
            .Fr = "Déverrouiller l'effacement des données du graphique"
            .Sp = "Desbloquear datos de gráfico"
            .Jp = "グラフ消去(確認）"
            .Ru = "Разбл. очистку граф."
            .Cs = "解锁图表数据清除"
            .Kr = "그래프 데이터 지우기 잠금 해제"
            .Pg = "Desbloquear Exclusão de dados de gráfico"
            .It = "Sblocca Cancella dati grafico"
            .Du = "Vergrendeling grafiekgegevens verwijderen"
            .Sw = "Lås upp Radera Diagr.Data"
            .Nw = "Lås opp sletting av grafdata"
            .Pl = "Odblokuj czyszczenie danych wykresu"
        End With

        ' This caption pairs with the unlock caption above. Like it, the caption holds plain
        ' strings only, so its texts can be reworded without touching any list position or code
        ' further down.
        With mlCap_DeleteGraphData
            .En = "Delete Graph Data"
            ' The German delete text is the same wording that appears inside the quotation marks
            ' of the German unlock caption. Changing one without the other makes the two captions
            ' name the action differently.
            .De = "Grafikdaten löschen"
            .Fr = "Supprimer les données du graphique"
            .Sp = "Borrar datos de gráfico"
            .Jp = "グラフ消去"
            .Ru = "Удалить граф."
            .Cs = "删除图表数据清除"
            .Kr = "그래프 데이터 지우기 삭제"
            .Pg = "Excluir dados de gráfico"
            .It = "Elimina dati grafico"
            .Du = "Grafiekgegevens wissen"
            .Sw = "Radera Diagr.Data"
            .Nw = "Slett grafdata"
            .Pl = "Wyczyść dane wykresu"
        End With

#Region " mlccc_SnapshotMonitorList "
        '    This is the master list and SYMEDOR_Values.  All listings defined here.
        '    Each subsequent implementation of this list will have subsets of this master list.
        With mlccc_SnapshotMonitorList
            ' Position is the key that ties this list together. Entry i of .En, entry i of each
            ' other language array and entry i of .SYMEDORVals all describe the same measurement, so
            ' all fifteen arrays must keep 59 entries in the same order. For example, position 1
            ' is "Flow" in English, "Durchfluss" in German and code 1102 in .SYMEDORVals.
            .En = New String() {"Nothing", _
                "Flow", _
                "Totalizer NET", _
                "Totalizer POS", _
                "Totalizer NEG", _
                "Totalizer DOP", _
                "Flow Velocity", _
                "Hybrid Mode", _
                "Reynolds Number", _
                "Power", _
                "Energy NET", _
                "Energy POS", _
                "Energy NEG", _
                "Energy DOP", _
                "TT Flow", _
                "TT Gain", _
                "TT Quality", _
                "DOP Flow", _
                "DOP Gain", _
                "DOP Quality", _
                "TT Fluid Velocity", _
                "TT DeltaT", _
                "TT DeltaT Raw", _
                "TT TOF Bias Raw", _
                "TT TOF Pipe", _
                "TT TOF Fluid", _
                "TT K Reynolds", _
                "TT K Custom", _
                "TT Fluid SOS", _
                "TT Signal Level", _
                "TT SNR", _
                "TT Signals Ratio", _
                "DOP Flow Velocity", _
                "DOP Frequency", _
                "DOP K Reynolds", _
                "DOP K Custom", _
                "DOP Signal Level", _
                "DOP SNR", _
                "TT DeltaX", _
                "TT DeltaP", _
                "TT DeltaX Alt", _
                "TT DeltaP Alt", _
                "TT Margin X", _
                "TT  Margin P", _
                "TT TOF Signal", _
                "TT TOF Acoustic", _
                "TT TOF Delta", _
                "TT Aperture Start", _
                "TT Aperture Time", _
                "DOP Rough Frequency", _
                "DOP Best Rate", _
                "RTD1 Temperature", _
                "RTD2 Temperature", _
                "RTD Delta Temp", _
                "IO Voltage In", _
                "IO Digital In", _
                "IO Voltage Out", _
                "IO Current Out", _
                "IO Digital Out"}
            ' The German array must list its 59 texts in the .En order, because an inserted or
            ' dropped line shifts every later label onto the wrong code. For example, index 58
            ' here is "EA-Digital Aus". It lines up with "IO Digital Out" in .En and with 1411,
            ' the last entry of .SYMEDORVals.
            .De = New String() {"Nichts", _
                "Durchfluss", _
                "Zähler NETTO", _
                "Zähler POS", _
                "Zähler NEG", _
                "Zähler DOP", _
                "Durchflussgeschw.", _
                "Hybridmodus", _
                "Reynolds-Nummer", _
                "Leistung", _
                "Energie NETTO", _
                "Energie POS", _
                "Energie NEG", _
                "Energie DOP", _
                "TT-Durchfluss", _
                "TT-Verstärkung", _
                "TT-Qualität", _
                "DOP-Durchfluss", _
                "DOP-Verstärkung", _
                "DOP-Qualität", _
                "TT-Fluidgeschwindigkeit.", _
                "TT-DeltaT", _
                "TT-DeltaT Rohdaten", _
                "TT-TOF-Voreinstellung Rohdaten", _
                "TT-TOF-Rohr", _
                "TT-TOF-Flossakeit", _
                "TT-K-Reynolds", _
                "TT-K-Benutzerdef.", _
                "TT-Flüssigkeits-SOS", _
                "TT-Signalstärke", _
                "TT-SNR", _
                "TT-Signal-Verhältnis", _
                "DOP-Flussgeschw.", _
                "DOP-Frequenz", _
                "DOP-K-Reynolds", _
                "DOP-K-Benutzerdef.", _
                "DOP-Signalstärke", _
                "DOP-SNR", _
                "TT DeltaX", _
                "TT DeltaP", _
                "TT-DeltaX alternierend", _
                "TT-DeltaP alternierend", _
                "TT-Grenze X", _
                "TT-Grenze P", _
                "TT-TOF-Signal", _
                "TT-TOF-Akustik", _
                "TT-TOF-Delta", _
                "TT-Öffnungsbeginn", _
                "TT-Öffnungszeit", _
                "DOP grobe Frequenz", _
                "DOP beste Rate", _
                "RTD1-Temperatur", _
                "RTD2-Temperatur", _
                "RTD-Delta-Temp.", _
                "EA-Spannung Ein", _
                "EA Digital Ein", _
                "EA-Spannung Aus", _
                "EA-Strom Aus", _
                "EA-Digital Aus"}
            ' French labels, 59 entries, indexed 0 to 58 like every other array in this list.
            ' Index 6, "Vitesse d'écoulement", corresponds to "Flow Velocity" and takes code 1101
            ' from .SYMEDORVals. Index 1 takes 1102, so the codes do not rise with the position.
            .Fr = New String() {"Rien", _
                "Débit", _
                "Totaliseur NET", _
                "Totaliseur POS", _
                "Totaliseur NEG", _
                "Totaliseur DOP", _
                "Vitesse d'écoulement", _
                "Mode hybride", _
                "Nombre de Reynolds", _
                "Puissance", _
                "Énergie NET", _
                "Énergie POS", _
                "Énergie NEG", _
                "Énergie DOP", _
                "Débit TT", _
                "Gain TT", _
                "Qualité TT", _
                "Débit DOP", _
                "Gain DOP", _
                "Qualité DOP", _
                "La Vitesse du Fluide TT", _
                "TDelta TT", _
                "TDelta TT brut", _
                "Polarisation brute TDV TT", _
                "Conduite TDV TT", _
                "Fluide TDV TT", _
                "Reynolds K TT", _
                "K TT personnalisé", _
                "VDS fluide TT", _
                "Niveau de signal TT", _
                "RSB TT", _
                "Rapport de signaux TT", _
                "Vitesse d'écoulement DOP", _
                "Fréquence DOP", _
                "Reynolds K DOP", _
                "K DOP personnalisé", _
                "Niveau de signal DOP", _
                "RSB DOP", _
                "XDelta TT", _
                "PDelta TT", _
                "Alt XDelta TT", _
                "ALT PDelta TT", _
                "X marge TT", _
                "P marge TT", _
                "Signal TDV TT", _
                "Acoustique TDV TT", _
                "Delta TDV TT", _
                "Début d'ouverture TT", _
                "Temps d'ouverture TT", _
                "Fréquence approximative DOP", _
                "Meilleur taux DOP", _
                "Température DTR1", _
                "Température DTR2", _
                "Temp. Delta DTR", _
                "E/S - Entrée de tension", _
                "E/S - Entrée numérique", _
                "E/S - Sortie de tension", _
                "E/S - Sortie de courant", _
                "E/S - Sortie numérique"}
            ' Spanish labels. Index 7 is "Modo híbrido", paired with "Hybrid Mode" and code 1103.
            ' Positions 6 and 7 sit next to each other, yet their codes 1101 and 1103 are not
            ' consecutive. A label's code can therefore only be found by indexing .SYMEDORVals at
            ' the same position, never by arithmetic on the index.
            .Sp = New String() {"Nada", _
                "Caudal", _
                "Totalizador Neto", _
                "Totalizador positivo", _
                "Totalizador NEG", _
                "Totalizador DOP", _
                "Velocidad del fluido", _
                "Modo híbrido", _
                "Número de Reynolds", _
                "Potencia", _
                "Energía NETA", _
                "Energía POS", _
                "Energía NEG", _
                "Energía DOP", _
                "Caudal TT", _
                "Ganancia TT", _
                "Calidad TT", _
                "Caudal DOP", _
                "Ganancia DOP", _
                "Calidad DOP", _
                "Velocidad del fluido TT", _
                "TT DeltaT", _
                "TT DeltaT Primario", _
                "TT TOF desviación primaria", _
                "TT TOF en la tubería", _
                "TT TOF en el fluido", _
                "TT K Reynolds", _
                "Personalizar TT K", _
                "TT SOS en el fluido", _
                "Nivel de señal TT", _
                "TT SNR", _
                "Relación de señales TT", _
                "Velocidad del fluido DOP", _
                "Frecuencia DOP", _
                "DOP K Reynolds", _
                "Personalizar DOP K", _
                "Nivel de señal DOP", _
                "DOP SNR", _
                "TT DeltaX", _
                "TT DeltaF", _
                "TT DeltaX Alt", _
                "TT DeltaF Alt", _
                "TT Margen X", _
                "TT  Margen F", _
                "TT Señal TOF", _
                "TT TOF Acústica", _
                "TT TOF Diferencial", _
                "TT Comienzo de apertura", _
                "TT Tiempo de apertura", _
                "DOP Frecuencia de rugosidad", _
                "Mejor velocidad DOP", _
                "Temperatura RTD1", _
                "Temperatura RTD2", _
                "Temp RTD Diferencial", _
                "E/S Entrada de voltaje", _
                "E/S Entrada digital", _
                "E/S Salida de voltaje", _
                "E/S Salida corriente", _
                "E/S Salida digital"}

            .Jp = New String() {"ナッシング", _
                "流量", _
                "積算計　NET", _
                "積算計　POS", _
                "積算計　NEG", _
                "積算計　DOP", _
                "流速", _
                "ハイブリッド・モード", _
                "レイノルズ数", _
                "力率", _
                "熱量　NET", _
                "熱量　POS", _
                "熱量　NEG", _
                "熱量　DOP", _
                "TT　流量", _
                "TT　ゲイン", _
                "TT 品質", _
                "DOP 流量", _
                "DOP ゲイン", _
                "DOP  品質", _
                "TT　流体速度", _
                "TT　ΔT", _
                "TT　ΔT（生）", _
                "TT伝搬時間バイアス（生）", _
                "TT管壁伝搬時間", _
                "TT液中伝搬時間", _
                "TTレイノルズ数", _
                "TTカスタム", _
                "TT液体濁度", _
                "TT信号強度", _
                "TTS/N比", _
                "TT信号比", _
                "DOP流速", _
                "DOP周波数", _
                "DOP　レイノルズ数", _
                "DOP　カスタム係数", _
                "DOP　信号強度", _
                "DOP　S/N比", _
                "TT  ΔX", _
                "TT 位相差", _
                "TT　交互ΔT", _
                "TT　交互位相差", _
                "TT　交差利得", _
                "TT　位相利得", _
                "TT　伝搬時間信号", _
                "TT　伝搬時間超音波", _
                "TT　伝搬時間差ΔT", _
                "TT　アパーチュア開始", _
                "TT　アパーチュア時間", _
                "DOP  粗さ（周波数）", _
                "DOP  ベスト流量", _
                "RTD1　温度", _
                "RTD2　温度", _
                "RTD　デルタ温度", _
                "I/O　電圧入力", _
                "I/O　パルス入力", _
                "I/O　電圧出力", _
                "I/O　電流出力", _
                "I/O　パルス出力"}
            ' Russian labels, again 59 entries. Index 51, "Температура ТС 1", lines up with "RTD1
            ' Temperature" and code 1417. Indexes 51 to 53 take the three consecutive codes 1417,
            ' 1418 and 1419, while index 54 drops back to 1401.
            .Ru = New String() {"Ничего", _
                "Расход", _
                "Результат сумматора", _
                "Сумматор + в-на", _
                "Сумматор - в-на", _
                "Totalizer DOP", _
                "Результат сумм-ра - ДР", _
                "Гибридный режим", _
                "Число Рейнольдса", _
                "Мощность", _
                "Энергия", _
                "Полож. энергия", _
                "Полож. -", _
                "Энергия в ДР", _
                "Расход - ВИР", _
                "Коэфф. усилен. - ВИР", _
                "Качество - ВИР", _
                "Расход - ДР", _
                "Коэфф. усилен. - ДР", _
                "Качество - ДР", _
                "скорость жидкости - ВИР", _
                "Дельта Т - ВИР", _
                "Необр. дельта Т - ВИР", _
                "Необр. сдвиг С - ВИР", _
                "Проход трубы - ВИР", _
                "Проход ж-ти - ВИР", _
                "Кор Рейнольдса - ВИР", _
                "Корр. клиента - ВИР", _
                "Ск. зв. в ж-ти - ВИР", _
                "Уровень С - ВИР", _
                "Сигнал/шум - ВИР", _
                "Отношение С - ВИР", _
                "Скорость потока - ДР", _
                "Частота - ДР", _
                "Кор Рейнольдса - ДР", _
                "Корр. клиента - ДР", _
                "Уровень С - ДР", _
                "Сигнал-шум - ДР", _
                "Дельта X - ВИР", _
                "Дельта P - ВИР", _
                "Выбор дельта X - ВИР", _
                "Выбор дельта P - ВИР", _
                "Граница Х - ВИР", _
                "Граница P - ВИР", _
                "С прохода - ВИР", _
                "Проход акуст. С - ВИР", _
                "Дельта С - ВИР", _
                "Нач выб.->хран. - ВИР", _
                "Вр пер выб.->хран. - ВИР", _
                "Ориент. частота - ДР", _
                "Лучш. частота - ДР", _
                "Температура ТС 1", _
                "Температура ТС 2", _
                "Разность темпер. ТС", _
                "IO Вход напряжения", _
                "IO Цифровой вход", _
                "IO Выход напряжения", _
                "IO Выход тока", _
                "IO Цифровой выход"}

            ' Index 14, "TT 流量", pairs with "TT Flow" and code 1204, while index 20, "TT 流体速度",
            ' pairs with code 1201. The list order and the code order disagree. Sorting this array
            ' on its own, for display or any other reason, would therefore detach every label from
            ' its code and from the other languages.
            .Cs = New String() {"无", _
                "流量", _
                "加法计算器 NET", _
                "加法计算器 POS", _
                "加法计算器 NEG", _
                "加法计算器 DOP", _
                "流速", _
                "混合模式", _
                "雷诺数", _
                "功率", _
                "能量 NET", _
                "能量 POS", _
                "能量 NEG", _
                "能量 DOP", _
                "TT 流量", _
                "TT 增益", _
                "TT 质量", _
                "DOP 流量", _
                "DOP 增益", _
                "DOP 质量", _
                "TT 流体速度", _
                "TT DeltaT", _
                "TT DeltaT 原始", _
                "TT TOF 偏差原始", _
                "TT TOF 管道", _
                "TT TOF 液体", _
                "TT K 雷诺", _
                "TT K 自定义", _
                "TT 液体 SOS", _
                "TT 信号电平", _
                "TT SNR", _
                "TT 信号比", _
                "DOP 流速", _
                "DOP 频率", _
                "DOP K 雷诺", _
                "DOP K 自定义", _
                "DOP 信号电平", _
                "DOP SNR", _
                "TT DeltaX", _
                "TT DeltaP", _
                "TT DeltaX 交替", _
                "TT DeltaP 交替", _
                "TT 极限 X", _
                "TT  极限 P", _
                "TT TOF 信号", _
                "TT TOF 声音", _
                "TT TOF Delta", _
                "TT 孔径开始", _
                "TT 孔径时间", _
                "DOP 大致频率", _
                "DOP 最佳速率", _
                "RTD1 温度", _
                "RTD2 温度", _
                "RTD 不同的温度", _
                "IO 电压输入", _
                "IO 数字输入", _
                "IO  电压输出", _
                "IO 电流输出", _
                "IO 数字输出"}

            ' Korean labels. Index 0, "아님", is the entry every language places first. It pairs
            ' with code 32766, the only code in this list outside the range 1101 to 1419. In the
            ' graph/meter table list below, that position also has a .Valids flag of 0.
            .Kr = New String() {"아님", _
                "흐름", _
                "적산계 NET", _
                "적산계 POS", _
                "적산계 NEG", _
                "적산계 DOP", _
                "흐름 속도", _
                "하이브리드 모드", _
                "Reynolds 번호", _
                "전력", _
                "에너지 NET", _
                "에너지 POS", _
                "에너지 NEG", _
                "에너지 DOP", _
                "TT 흐름", _
                "TT 게인", _
                "TT 품질", _
                "DOP 흐름", _
                "DOP 게인", _
                "DOP 품질", _
                "TT 유체 속도", _
                "TT DeltaT", _
                "TT DeltaT 원시", _
                "TT TOF 바이어스 원시", _
                "TT TOF 파이프", _
                "TT TOF 유체", _
                "TT K Reynolds", _
                "TT K 사용자 정의", _
                "TT 유체 SOS", _
                "TT 신호 레벨", _
                "TT SNR", _
                "TT 신호 비율", _
                "DOP 흐름 속도", _
                "DOP 주파수", _
                "DOP K Reynolds", _
                "DOP K 사용자 정의", _
                "DOP 신호 레벨", _
                "DOP SNR", _
                "TT DeltaX", _
                "TT DeltaP", _
                "TT DeltaX Alt", _
                "TT DeltaP Alt", _
                "TT 가장자리 X", _
                "TT  가장자리 P", _
                "TT TOF 신호", _
                "TT TOF 음향", _
                "TT TOF 델타", _
                "TT 개구 시작", _
                "TT 개구 시간", _
                "DOP 대략적인 주파수", _
                "DOP 최고 비율", _
                "RTD1 온도", _
                "RTD2 온도", _
                "RTD 델타 온도", _
                "IO 전압 입력", _
                "IO 디지털 입력", _
                "IO 전압 출력", _
                "IO 현재 출력", _
                "IO 디지털 출력"}

            ' Portuguese labels. Index 9, "Potência", matches "Power" and code 1111. Codes 1110
            ' and 1112 appear nowhere in this list, so the codes are not a gap-free run that a
            ' loop could generate from the index.
            .Pg = New String() {"Nada", _
                "Caudal", _
                "Totalizador NET", _
                "Totalizador POS", _
                "Totalizador NEG", _
                "Totalizador DOP", _
                "Velocidade de fluxo", _
                "Modo híbrido", _
                "Número Reynolds", _
                "Potência", _
                "Energia NET", _
                "Energia POS", _
                "Energia NEG", _
                "Energia DOP", _
                "Fluxo de TT", _
                "Ganho de TT", _
                "Qualidade de TT", _
                "Fluxo de DOP", _
                "Ganho de DOP", _
                "Qualidade de DOP", _
                "Velocity fluido TT", _
                "TT DeltaT", _
                "TT DeltaT bruto", _
                "TT TOF Bias bruto", _
                "TT TOF Tubagem", _
                "TT TOF fluido", _
                "TT K Reynolds", _
                "Personalizar TT K", _
                "TT Fluido SOS", _
                "TT Nível de sinal", _
                "TT SNR", _
                "TT Proporção de sinais", _
                "Velocidade de fluxo DOP", _
                "Frequência de DOP", _
                "Reynolds K DOP", _
                "Personalizar K DOP", _
                "Nível de sinal DOP", _
                "DOP SNR", _
                "TT DeltaX", _
                "TT DeltaP", _
                "TT DeltaX alternado", _
                "TT DeltaP alternado", _
                "TT Margem X", _
                "TT  Margem P", _
                "TT Sinal TOF", _
                "TT Acústico TOF", _
                "TT Delta TOF", _
                "TT Início de abertura", _
                "TT Tempo de abertura", _
                "Frequência bruta DOP", _
                "Melhor taxa DOP", _
                "Temperatura RTD1", _
                "Temperatura RTD2", _
                "Temperatura delta RTD", _
                "Voltagem de entrada IO", _
                "Digital de entrada IO", _
                "Voltagem de saída IO", _
                "Corrente de saída IO", _
                "Digital de saída IO"}

            ' Italian labels. Index 38, "TT DeltaX", starts the stretch of indexes 38 to 45 whose
            ' codes run from 1207 to 1214 without gaps. In that stretch, position and code advance
            ' together.
            .It = New String() {"Niente", _
                "Flusso", _
                "Totalizzatore NETTO", _
                "Totalizzatore POS", _
                "Totalizzatore NEG", _
                "Totalizzatore DOP", _
                "Velocità flusso", _
                "Modalità ibrida", _
                "Numero di Reynolds", _
                "Potenza", _
                "Energia NETTA", _
                "Energia POS", _
                "Energia NEG", _
                "Energia DOP", _
                "Flusso TT", _
                "Guadagno TT", _
                "Qualità TT", _
                "Flusso DOP", _
                "Guadagno DOP", _
                "Qualità DOP", _
                "Velocità del Fluido TT", _
                "TT DeltaT", _
                "TT DeltaT Raw", _
                "TT Deviazione TOF Raw", _
                "TT TOF Tubo", _
                "TT TOF Fluido", _
                "TT K Reynolds", _
                "TT K Personalizzato", _
                "TT Fluido SOS", _
                "TT Livello segnale", _
                "TT SNR", _
                "TT Rapporto segnali", _
                "DOP Velocità flusso", _
                "DOP Frequenza", _
                "DOP K Reynolds", _
                "DOP K Personalizzato", _
                "DOP Livello segnale", _
                "DOP SNR", _
                "TT DeltaX", _
                "TT DeltaP", _
                "TT DeltaX Alt", _
                "TT DeltaP Alt", _
                "TT Margine X", _
                "TT  Margine P", _
                "TT TOF Segnale", _
                "TT TOF Acustico", _
                "TT TOF Delta", _
                "TT Avvio apertura", _
                "TT Tempo apertura", _
                "DOP Frequenza spprossimativa", _
                "DOP Velocità migliore", _
                "RTD1 Temperatura", _
                "RTD2 Temperatura", _
                "RTD Delta Temp", _
                "Tensione IO ingresso", _
                "Ingresso IO digitale", _
                "Tensione IO uscita", _
                "Corrente IO uscita", _
                "Uscita IO digitale"}

            ' Dutch labels. Several entries are identical to their .En counterparts, for instance
            ' index 1, "Flow". A text search across languages can therefore find the same string
            ' in more than one array. Position, not text, is what identifies an entry.
            .Du = New String() {"Niets", _
                "Flow", _
                "Totalen NET", _
                "Totalen POS", _
                "Totalen NEG", _
                "Totalen DOP", _
                "Stroomsnelheid", _
                "Hybride modus", _
                "Reynolds-getal", _
                "Voeding", _
                "Energie NET", _
                "Energie POS", _
                "Energie NEG", _
                "Energie DOP", _
                "TT Flow", _
                "TT volume", _
                "TT kwaliteit", _
                "DOP Flow", _
                "DOP volume", _
                "DOP kwaliteit", _
                "TT Vloeistofsnelheid", _
                "TT DeltaT", _
                "TT DeltaT ruw", _
                "TT TOF Bias ruw", _
                "TT TOF leiding", _
                "TT TOF vloeistof", _
                "TT K Reynolds", _
                "TT K aangepast", _
                "TT vloeistof SOS", _
                "TT signaalniveau", _
                "TT SNR", _
                "TT signaaltempo", _
                "DOP stroomsnelheid", _
                "DOP frequentie", _
                "DOP K Reynolds", _
                "DOP K aangepast", _
                "DOP signaalniveau", _
                "DOP SNR", _
                "TT DeltaX", _
                "TT DeltaP", _
                "TT DeltaX Alt", _
                "TT DeltaP Alt", _
                "TT marge X", _
                "TT  marge P", _
                "TT TOF signaal", _
                "TT TOF akoestisch", _
                "TT TOF Delta", _
                "TT begin opening", _
                "TT tijd opening", _
                "DOP ruw frequentie", _
                "DOP beste waarde", _
                "RTD1 temperatuur", _
                "RTD2 temperatuur", _
                "RTD Delta Temp", _
                "IO spanning In", _
                "IO digitale In", _
                "IO spanning Out", _
                "IO stroom Out", _
                "IO digitale Out"}

            ' Swedish labels. Index 31, "TT Signals Ratio", is the same text as in .En and pairs
            ' with code 1226. Index 30, "TT SNR", is identical in most of the fourteen arrays,
            ' which again leaves position as the only reliable key.
            .Sw = New String() {"Ingenting", _
                "Flöde", _
                "Summering NET", _
                "Summering POS", _
                "Summering NEG", _
                "Summering DOP", _
                "Flödes Hastighet", _
                "Hybrid Läge", _
                "Reynolds Tal", _
                "Effekt", _
                "Energi NET", _
                "Energi POS", _
                "Energi NEG", _
                "Energi DOP", _
                "TT Flöde", _
                "TT Gain", _
                "TT Kvalitet", _
                "DOP Flöde", _
                "DOP Gain", _
                "DOP Kvalitet", _
                "TT Fluid Hastighet", _
                "TT DeltaT", _
                "TT DeltaT Raw", _
                "TT TOF Bias Raw", _
                "TT TOF Rör", _
                "TT TOF Vätska", _
                "TT K Reynolds", _
                "TT K Custom", _
                "TT Flöde SOS", _
                "TT Signal Nivå", _
                "TT SNR", _
                "TT Signals Ratio", _
                "DOP Flödes Hastighet", _
                "DOP Frekvens", _
                "DOP K Reynolds", _
                "DOP K Custom", _
                "DOP Signal Nivå", _
                "DOP SNR", _
                "TT DeltaX", _
                "TT DeltaP", _
                "TT DeltaX Alt", _
                "TT DeltaP Alt", _
                "TT Margin X", _
                "TT  Margin P", _
                "TT TOF Signal", _
                "TT TOF Akustisk", _
                "TT TOF Delta", _
                "TT Aperture Start", _
                "TT Aperture Time", _
                "DOP Rough Frequency", _
                "DOP Best Rate", _
                "RTD1 Temperatur", _
                "RTD2 Temperatur", _
                "RTD Delta Temp", _
                "IO Volt In", _
                "IO Digital In", _
                "IO Volt Ut", _
                "IO Ström Ut", _
                "IO Digital Ut"}

            ' Norwegian labels. Index 40, "Alternativ for TT DeltaX", takes code 1209. Any label
            ' may be lengthened or reworded, as long as the array keeps exactly one entry per
            ' position.
            .Nw = New String() {"Ingenting", _
                "Strømning", _
                "NET måleapparat", _
                "POS måleapparat", _
                "NEG måleapparat", _
                "DOP måleapparat", _
                "Strømhastighet", _
                "Hybridmodus", _
                "Reynolds-nummer", _
                "Strøm", _
                "NET energi", _
                "POS energi", _
                "NEG energi", _
                "DOP energi", _
                "TT-strøm", _
                "TT-vekt", _
                "TT-antall", _
                "DOP-strøm", _
                "DOP-vekt", _
                "DOP-antall", _
                "TT-fluidhastighet", _
                "TT DeltaT", _
                "TT DeltaT rå", _
                "TT TOF Bias rå", _
                "TT TOF slange", _
                "TT TOF væske", _
                "TT K Reynolds", _
                "TT K egendefinert", _
                "TT-væske SOS", _
                "TT-signalnivå", _
                "TT SNR", _
                "TT-signalforhold", _
                "DOP-strømhastighet", _
                "DOP-frekvens", _
                "DOP K Reynolds", _
                "DOP K egendefinert", _
                "DOP-signalnivå", _
                "DOP SNR", _
                "TT DeltaX", _
                "TT DeltaP", _
                "Alternativ for TT DeltaX", _
                "Alternativ for TT DeltaP", _
                "TT-margin X", _
                "TT-margin P", _
                "TT TOF-signal", _
                "TT TOF akustisk", _
                "TT TOF Delta", _
                "TT åpningsstart", _
                "TT åpeningstid", _
                "DOP råfrekvens", _
                "Beste hastighet for DOP", _
                "RTD1-temperatur", _
                "RTD2-temperatur", _
                "RTD Delta-temperatur", _
                "IO volt inn", _
                "IO digital inn", _
                "IO volt ut", _
                "IO strøm ut", _
                "IO Digital ut"}

            ' Polish labels, the last of the fourteen language arrays that must each hold 59
            ' entries. Index 47, "TT Aperture Start", carries code 1228, the same code that index
            ' 47 of every other language maps to.
            .Pl = New String() {"Brak", _
                "Przepływ", _
                "Licznik NET", _
                "Licznik POS", _
                "Licznik NEG", _
                "Licznik DOP", _
                "Prędkość przepływuy", _
                "Tryb hybrydowy", _
                "Liczba Reynoldsa", _
                "Moc", _
                "Energia NET", _
                "Energia POS", _
                "Energia NEG", _
                "Energia DOP", _
                "TT Przepływ", _
                "TT Przyrost", _
                "TT Jakość", _
                "DOP Przepływ", _
                "DOP Przyrost", _
                "DOP Jakość", _
                "TT Prędkość cieczy", _
                "TT DeltaT", _
                "TT DeltaT pierwotne", _
                "TT TOF odchylenie pierwotne", _
                "TT TOF Rura", _
                "TT TOF Ciecz", _
                "TT K Reynolds", _
                "TT K Niestandardowe", _
                "TT Ciecz SOS", _
                "TT Poziom sygnału", _
                "TT SNR", _
                "TT Częstotliwość sygnałów", _
                "DOP Prędkość cieczy", _
                "DOP Częstotliwość", _
                "DOP K Reynolds", _
                "DOP K Custom", _
                "DOP Poziom sygnału", _
                "DOP SNR", _
                "TT DeltaX", _
                "TT DeltaP", _
                "TT DeltaX Alt", _
                "TT DeltaP Alt", _
                "TT Margines X", _
                "TT  Margines P", _
                "TT TOF Sygnał", _
                "TT TOF Akustyka", _
                "TT TOF Delta", _
                "TT Aperture Start", _
                "TT Aperture Czas", _
                "DOP Częstotliwość w przybliżeniu", _
                "DOP Największe natężenie", _
                "RTD1 Temperatura", _
                "RTD2 Temperatura", _
                "RTD Temperatura delta", _
                "IO Wejście napięcia", _
                "IO Wejście cyfrowe", _
                "IO Wyjście napięcia", _
                "IO Wyjście prądu", _
                "IO Wyjście cyfrowe"}

            ' Each Int32 here is the code for the label at the same index. The 59 codes are all
            ' distinct, so looking up a code finds exactly one position, and that only stays true
            ' if a newly added code repeats none of the existing ones. Position 0 holds 32766,
            ' paired with "Nothing". Positions 1 to 58 use values from 1101 to 1419. Labels
            ' starting with TT map into 1201 to 1232, labels starting with DOP map into 1301 to
            ' 1313, and the RTD and IO rows map into 1401 to 1419.
            .SYMEDORVals = New Int32() {32766, _
                1102, _
                1104, _
                1105, _
                1106, _
                1107, _
                1101, _
                1103, _
                1109, _
                1111, _
                1113, _
                1114, _
                1115, _
                1116, _
                1204, _
                1222, _
                1225, _
                1302, _
                1308, _
                1313, _
                1201, _
                1206, _
                1231, _
                1232, _
                1215, _
                1216, _
                1219, _
                1220, _
                1221, _
                1223, _
                1224, _
                1226, _
                1301, _
                1304, _
                1310, _
                1312, _
                1306, _
                1307, _
                1207, _
                1208, _
                1209, _
                1210, _
                1211, _
                1212, _
                1213, _
                1214, _
                1217, _
                1228, _
                1229, _
                1305, _
                1309, _
                1417, _
                1418, _
                1419, _
                1401, _
                1409, _
                1405, _
                1407, _
                1411}

        End With
#End Region

#Region " mlccc_Monitor_GraphMeterTable "
        '    This is the table specific structure based on the main list and includes "Valids" parameter for table output validity.
        With mlccc_Monitor_GraphMeterTable
            ' The table list takes the snapshot list's label arrays instead of defining its own,
            ' so both lists show the same texts at the same 59 positions. This block relies on the
            ' snapshot block above having already run. Moved earlier, it would read whatever those
            ' fields held before this sub started.
            .En = mlccc_SnapshotMonitorList.En
            .De = mlccc_SnapshotMonitorList.De
            .Fr = mlccc_SnapshotMonitorList.Fr
            .Sp = mlccc_SnapshotMonitorList.Sp
            .Jp = mlccc_SnapshotMonitorList.Jp
            .Ru = mlccc_SnapshotMonitorList.Ru
            .Cs = mlccc_SnapshotMonitorList.Cs
            .Kr = mlccc_SnapshotMonitorList.Kr
            .Pg = mlccc_SnapshotMonitorList.Pg
            .It = mlccc_SnapshotMonitorList.It
            .Du = mlccc_SnapshotMonitorList.Du
            .Sw = mlccc_SnapshotMonitorList.Sw
            .Nw = mlccc_SnapshotMonitorList.Nw
            ' This is the last of the fourteen language assignments. A language added to the
            ' snapshot list also needs a matching line here. Otherwise this list keeps its old
            ' value for that language while the snapshot list has a new one.
            .Pl = mlccc_SnapshotMonitorList.Pl

            ' Codes also come from the snapshot list, so table position i carries the same code as
            ' snapshot position i. For example, position 1 is "Flow" with code 1102 in both lists.
            ' .Valids below is the only array this list defines for itself.
            .SYMEDORVals = mlccc_SnapshotMonitorList.SYMEDORVals

            ' One 0 or 1 flag per snapshot position, 59 in total, read by index alongside the
            ' labels and codes. Position 0 ("Nothing", code 32766) is 0, and position 1 ("Flow",
            ' 1102) is 1. Near the end, positions 51 to 55 (RTD1 Temperature through IO Digital
            ' In) are 1 and positions 56 to 58 (IO Voltage Out, IO Current Out, IO Digital Out)
            ' are 0. Adding an entry to the snapshot list without a flag here leaves this array
            ' one short. Reading the flag for the new last label would then throw an
            ' index-out-of-range exception.
            .Valids = New Int32() {0, _
                1, _
                1, _
                1, _
                1, _
                1, _
                1, _
                1, _
                1, _
                1, _
                1, _
                1, _
                1, _
                1, _
                1, _
                1, _
                1, _
                1, _
                1, _
                1, _
                1, _
                1, _
                1, _
                1, _
                0, _
                1, _
                0, _
                0, _
                1, _
                0, _
                0, _
                0, _
                1, _
                1, _
                0, _
                0, _
                0, _
                0, _
                0, _
                0, _
                0, _
                0, _
                0, _
                0, _
                0, _
                0, _
                0, _
                1, _
                0, _
                0, _
                0, _
                1, _
                1, _
                1, _
                1, _
                1, _
                0, _
                0, _
                0}
        End With
#End Region

#Region " mlCap_Table "

        ' Column header captions for a Measurement, Value and Units table, one string per
        ' language. These objects are separate from the mlCap_Monitor_Table captions set near the
        ' end of this sub. Those repeat the English words but differ in some languages: .Ru here
        ' is "Измер. параметр" and there "Измерение". Editing one set leaves the other unchanged.
        With mlCap_Table_Header_Measurement
            .En = "Measurement"
            .De = "Messung"
            .Fr = "Mesure"
            .Sp = "Medida"
            .Jp = "測定"
            .Ru = "Измер. параметр"
            .Cs = "测量"
            .Kr = "측정"
            .Pg = "Medição"
            .It = "Misura"
            .Du = "Meting"
            .Sw = "Mätning"
            .Nw = "Mål"
            .Pl = "Pomiar"
        End With
        ' The .Jp text here is "値", while mlCap_Monitor_Table_Value uses "測定値". The other thirteen
        ' languages match between the two objects, so only a Japanese edit needs to choose which
        ' object it targets.
        With mlCap_Table_Header_Value
            .En = "Value"
            .De = "Wert"
            .Fr = "Valeur"
            .Sp = "Valor"
            .Jp = "値"
            .Ru = "Значение"
            .Cs = "值"
            .Kr = "값"
            .Pg = "Valor"
            .It = "Valore"
            .Du = "Waarde"
            .Sw = "Värde"
            .Nw = "Verdi"
            .Pl = "Wartość"
        End With
        ' .Jp is "ユニット" here and "単位" in mlCap_Monitor_Table_Units. The other thirteen languages
        ' hold identical text in both objects, so a change to those languages has to be made twice
        ' to keep the two headers alike.
        With mlCap_Table_Header_Units
            .En = "Units"
            .De = "Einheiten"
            .Fr = "Unités"
            .Sp = "Unidades"
            .Jp = "ユニット"
            .Ru = "Единицы"
            .Cs = "单位"
            .Kr = "단위"
            .Pg = "Unidades"
            .It = "Unità"
            .Du = "Eenheden"
            .Sw = "Enheter"
            .Nw = "Enheter"
            .Pl = "Jednostki"
        End With
#End Region

#Region " mlCap_Alerts Table "
        ' Header captions for the alerts table: the description, time, ID and level columns. They
        ' are plain strings with no list position or code, so their text and their order in this
        ' sub can change without affecting any list.
        With mlCap_Alerts_Header_Description
            .En = "Description"
            .De = "Beschreibung"
            .Fr = "Description"
            .Sp = "Descripción"
            .Jp = "描写"
            .Ru = "Описание"
            .Cs = "说明"
            .Kr = "설명"
            .Pg = "Descrição"
            .It = "Descrizione"
            .Du = "Beschrijving"
            .Sw = "Beskrivning"
            .Nw = "Beskrivelse"
            .Pl = "Opis"
        End With
        ' The time column header. .Pg and .It both read "Tempo", and .Sw and .Nw both read "Tid".
        ' Each language property is assigned separately, so editing one of a matching pair leaves
        ' the other as it was.
        With mlCap_Alerts_Header_Time
            .En = "Time"
            .De = "Zeit"
            .Fr = "Temps"
            .Sp = "Tiempo"
            .Jp = "時間"
            .Ru = "Время"
            .Cs = "时间"
            .Kr = "시간"
            .Pg = "Tempo"
            .It = "Tempo"
            .Du = "Tijd"
            .Sw = "Tid"
            .Nw = "Tid"
            .Pl = "Czas"
        End With
        ' Thirteen of the fourteen languages use the literal "ID". Only .Jp differs, with "号".
        With mlCap_Alerts_Header_ID
            .En = "ID"
            .De = "ID"
            .Fr = "ID"
            .Sp = "ID"
            .Jp = "号"
            .Ru = "ID"
            .Cs = "ID"
            .Kr = "ID"
            .Pg = "ID"
            .It = "ID"
            .Du = "ID"
            .Sw = "ID"
            .Nw = "ID"
            .Pl = "ID"
        End With
        ' The level column header. .De and .Du share the text "Niveau", and .Sw and .Nw share
        ' "Nivå", each set by its own assignment.
        With mlCap_Alerts_Header_Level
            .En = "Level"
            .De = "Niveau"
            .Fr = "Niveau"
            .Sp = "Nivel"
            .Jp = "階層"
            .Ru = "Уровень"
            .Cs = "级别"
            .Kr = "레벨"
            .Pg = "Nível"
            .It = "Livello"
            .Du = "Niveau"
            .Sw = "Nivå"
            .Nw = "Nivå"
            .Pl = "Poziom"
        End With
#End Region

#Region " mlCap_Monitor_MeterListBox and mlCap_Monitor_GraphListBox "
        ' Captions for four meter selectors that differ only in their trailing digit, 1 to 4. Each
        ' language keeps the same word before the digit across all four blocks. A wording change
        ' in one language has to be repeated in all four blocks to keep the selectors consistent.
        With mlCap_Monitor_Meter1
            .En = "Meter 1"
            .De = "Messung 1"
            .Fr = "Mètre 1"
            .Sp = "Metro 1"
            .Jp = "表示 1"
            .Ru = "измеритель 1"
            .Cs = "仪表 1"
            .Kr = "계량기 1"
            .Pg = "Medidor 1"
            .It = "Misuratore 1"
            .Du = "Meter 1"
            .Sw = "Mätare 1"
            .Nw = "Meter 1"
            .Pl = "Miernik 1"
        End With
        ' The second meter caption, the same as the first apart from the digit 2. .Du and .Nw keep
        ' the word "Meter" exactly as .En does.
        With mlCap_Monitor_Meter2
            .En = "Meter 2"
            .De = "Messung 2"
            .Fr = "Mètre 2"
            .Sp = "Metro 2"
            .Jp = "表示 2"
            .Ru = "измеритель 2"
            .Cs = "仪表 2"
            .Kr = "계량기 2"
            .Pg = "Medidor 2"
            .It = "Misuratore 2"
            .Du = "Meter 2"
            .Sw = "Mätare 2"
            .Nw = "Meter 2"
            .Pl = "Miernik 2"
        End With
        ' The third meter caption, following the same per-language wording as the first two, with
        ' the digit 3.
        With mlCap_Monitor_Meter3
            .En = "Meter 3"
            .De = "Messung 3"
            .Fr = "Mètre 3"
            .Sp = "Metro 3"
            .Jp = "表示 3"
            .Ru = "измеритель 3"
            .Cs = "仪表 3"
            .Kr = "계량기 3"
            .Pg = "Medidor 3"
            .It = "Misuratore 3"
            .Du = "Meter 3"
            .Sw = "Mätare 3"
            .Nw = "Meter 3"
            .Pl = "Miernik 3"
        End With
        ' The fourth and last meter caption, with the digit 4. No fifth caption is set in this
        ' sub.
        With mlCap_Monitor_Meter4
            .En = "Meter 4"
            .De = "Messung 4"
            .Fr = "Mètre 4"
            .Sp = "Metro 4"
            .Jp = "表示 4"
            .Ru = "измеритель 4"
            .Cs = "仪表 4"
            .Kr = "계량기 4"
            .Pg = "Medidor 4"
            .It = "Misuratore 4"
            .Du = "Meter 4"
            .Sw = "Mätare 4"
            .Nw = "Meter 4"
            .Pl = "Miernik 4"
        End With

#End Region

#Region " mlCap_Monitor_GraphLeft/Right/TimeRange "

        ' Caption for choosing the data on the left Y axis, followed by its right-axis
        ' counterpart. Both are full phrases, unlike the short left and right captions in the
        ' graph control region at the end of this sub.
        With mlCap_Monitor_GraphLeft
            .En = "Left Axis Data"
            .De = "Daten der linken Achse"
            .Fr = "Données de l'axe gauche"
            .Sp = "Datos del eje izquierdo"
            .Jp = "ヒダリYジク"
            .Ru = "Данные левой оси"
            .Cs = "左轴数据"
            .Kr = "왼쪽 축 데이터"
            .Pg = "Dados do eixo esquerdo"
            .It = "Dati asse sinistro"
            .Du = "Gegevens v. linkeras"
            .Sw = "Vänster Axel Data"
            .Nw = "Venstre aksedata"
            .Pl = "Dane z osi lewej"
        End With
        ' Caption for the right Y axis. Each language mirrors the left-axis phrase with the side
        ' word swapped, for example "Links" style wording becomes "rechten" in .De.
        With mlCap_Monitor_GraphRight
            .En = "Right Axis Data"
            .De = "Daten der rechten Achse"
            .Fr = "Données de l'axe droit"
            .Sp = "Datos del eje derecho"
            .Jp = "ミギYジク"
            .Ru = "Данные правой оси"
            .Cs = "右轴数据"
            .Kr = "오른쪽 축 데이터"
            .Pg = "Dados do eixo direito"
            .It = "Dati asse destro"
            .Du = "Gegevens v. rechteras"
            .Sw = "Höger Axel Data"
            .Nw = "Høyre aksedata"
            .Pl = "Dane z osi prawej"
        End With
        ' Caption only. The sixteen selectable spans themselves live in
        ' mlccc_Monitor_GraphTimeRange, which is set next.
        With mlCap_Monitor_GraphTimeRange
            .En = "Time Range"
            .De = "Zeitbereich"
            .Fr = "Plage temporelle"
            .Sp = "Rango de tiempo"
            .Jp = "ジカン"
            .Ru = "Временной диапазон"
            .Cs = "时间范围"
            .Kr = "시간 범위"
            .Pg = "Intervalo de tempo"
            .It = "Intervallo di tempo"
            .Du = "Tijdsbereik"
            .Sw = "Tidsområde"
            .Nw = "Tidsperiode"
            .Pl = "Zakres czasu"
        End With

        ' The list holds sixteen time spans in ascending length, from 10 seconds to 1 year. Each
        ' language array, .SYMEDORVals and .Valids must keep those same 16 positions.
        With mlccc_Monitor_GraphTimeRange

            ' Every language uses the same number at each position. For example, position 7 is "10
            ' Hours" in English and "10 Stunden" in German, and .SYMEDORVals gives it code 7.
            .En = New String() {"10 Seconds", _
                                "30 Seconds", _
                                "1 Minute", _
                                "10 Minutes", _
                                "30 Minutes", _
                                "1 Hour", _
                                "5 Hours", _
                                "10 Hours", _
                                "1 Day", _
                                "5 Days", _
                                "7 Days", _
                                "10 Days", _
                                "14 Days", _
                                "1 Month", _
                                "6 Months", _
                                "1 Year"}

            ' German spans, 16 entries in the same order as .En. Index 13 is "1 Monat" and carries
            ' code 13, like "1 Month" in English.
            .De = New String() {"10 Sekunden", _
                                "30 Sekunde", _
                                "1 Minuten", _
                                "10 Minuten", _
                                "30 Minuten", _
                                "1 Stunde", _
                                "5 Stunden", _
                                "10 Stunden", _
                                "1 Tag", _
                                "5 Tage", _
                                "7 Tage", _
                                "10 Tage", _
                                "14 Tage", _
                                "1 Monat", _
                                "6 Monate", _
                                "1 Jahre"}

            ' French spans. Index 15, "1 année", is the last entry and carries the highest code,
            ' 15. An index of 16 or more is out of range in every array of this list.
            .Fr = New String() {"10 secondes", _
                                "30 secondes", _
                                "1 minute", _
                                "10 minutes", _
                                "30 minutes", _
                                "1 heure", _
                                "5 heures", _
                                "10 heures", _
                                "1 jour", _
                                "5 jours", _
                                "7 jours", _
                                "10 jours", _
                                "14 jours", _
                                "1 mois", _
                                "6 mois", _
                                "1 année"}

            ' Spanish spans. Index 14, "6 meses", carries code 14, and the array keeps the 16
            ' entries every array in this list shares.
            .Sp = New String() {"10 Seconds", _
                                "30 Seconds", _
                                "1 Minute", _
                                "10 Minutes", _
                                "30 Minutes", _
                                "1 Hour", _
                                "5 Hours", _
                                "10 Hours", _
                                "1 Day", _
                                "5 Days", _
                                "7 Days", _
                                "10 Days", _
                                "14 Days", _
                                "1 mes", _
                                "6 meses", _
                                "1 año"}

            ' Japanese spans. Index 2, "1 分", takes code 2, and index 5, "1 時", takes code 5. Each
            ' text keeps an ASCII space between number and unit, so any exact text match must
            ' include it.
            .Jp = New String() {"10 Seconds", _
                                "30 Seconds", _
                                "1 分", _
                                "10 分", _
                                "30 分", _
                                "1 時", _
                                "5 時", _
                                "10 時", _
                                "1 日", _
                                "5 日", _
                                "7 日", _
                                "10 日", _
                                "14 日", _
                                "1 月", _
                                "6 月", _
                                "1 年"}

            ' Russian spans. Index 10, "7 дней", carries code 10, and index 8, "1 день", carries
            ' code 8.
            .Ru = New String() {"10 секунды", _
                                "30 секунды", _
                                "1 минут", _
                                "10 минут", _
                                "30 минут", _
                                "1 час", _
                                "5 час", _
                                "10 час", _
                                "1 день", _
                                "5 дней", _
                                "7 дней", _
                                "10 дней", _
                                "14 дней", _
                                "1 месяц", _
                                "6 месяца", _
                                "1 год"}

            ' Index 12, "14 天", carries code 12. Like every array here, this one is read purely by
            ' position alongside .SYMEDORVals and .Valids.
            .Cs = New String() {"10 秒", _
                                "30 秒", _
                                "1 分钟", _
                                "10 分钟", _
                                "30 分钟", _
                                "1 小时", _
                                "5 小时", _
                                "10 小时", _
                                "1 天", _
                                "5 天", _
                                "7 天", _
                                "10 天", _
                                "14 天", _
                                "1 个月", _
                                "6 个月", _
                                "1 Year"}

            ' Korean spans. Index 9, "5 일", takes code 9, and index 15, "1 년", takes code 15.
            .Kr = New String() {"10 초", _
                                "30 초", _
                                "1 분", _
                                "10 분", _
                                "30 분", _
                                "1 시간", _
                                "5 시간", _
                                "10 시간", _
                                "1 일", _
                                "5 일", _
                                "7 일", _
                                "10 일", _
                                "14 일", _
                                "1 개월", _
                                "6 개월", _
                                "1 년"}

            ' Portuguese spans. Index 4, "30 minutos", takes code 4. Position alone decides the
            ' pairing, so rewording an entry does not alter its code.
            .Pg = New String() {"10 segundos", _
                                "30 segundos", _
                                "1 minutos", _
                                "10 minutos", _
                                "30 minutos", _
                                "1 horas", _
                                "5 horas", _
                                "10 horas", _
                                "1 dias", _
                                "5 dias", _
                                "7 dias", _
                                "10 dias", _
                                "14 dias", _
                                "1 mês", _
                                "6 mês", _
                                "1 ano"}

            ' Italian spans. Index 6, "5 ore", takes code 6, and index 7, "10 ore", takes code 7.
            .It = New String() {"10 secondi", _
                                "30 secondi", _
                                "1 minuto", _
                                "10 minuti", _
                                "30 minuti", _
                                "1 ora", _
                                "5 ore", _
                                "10 ore", _
                                "1 giorno", _
                                "5 giorni", _
                                "7 giorni", _
                                "10 giorni", _
                                "14 giorni", _
                                "1 mese", _
                                "6 mesi", _
                                "1 anno"}

            ' Dutch spans. Index 11, "10 dagen", carries code 11.
            .Du = New String() {"10 Seconds", _
                                "30 Seconds", _
                                "1 minuut", _
                                "10 Minutes", _
                                "30 Minutes", _
                                "1 uur", _
                                "5 uur", _
                                "10 uur", _
                                "1 dag", _
                                "5 dagen", _
                                "7 dagen", _
                                "10 dagen", _
                                "14 dagen", _
                                "1 maand", _
                                "6 maanden", _
                                "1 jaar"}

            ' Swedish spans. Index 1, "30 sekunder", carries code 1. The same text sits at index 1
            ' of .Nw, yet each array is assigned on its own.
            .Sw = New String() {"10 sekunder", _
                                "30 sekunder", _
                                "1 minut", _
                                "10 minuter", _
                                "30 minuter", _
                                "1 timme", _
                                "5 timmar", _
                                "10 timmar", _
                                "1 dag", _
                                "5 dagar", _
                                "7 dagar", _
                                "10 dagar", _
                                "14 dagar", _
                                "1 månad", _
                                "6 månader", _
                                "1 år"}

            ' Norwegian spans. Index 14, "6 måneder", carries code 14, one step below "1 år" at
            ' index 15.
            .Nw = New String() {"10 sekunder", _
                                "30 sekunder", _
                                "1 minutt", _
                                "10 minutter", _
                                "30 minutter", _
                                "1 time", _
                                "5 timer", _
                                "10 timer", _
                                "1 dag", _
                                "5 dager", _
                                "7 dager", _
                                "10 dager", _
                                "14 dager", _
                                "1 måned", _
                                "6 måneder", _
                                "1 år"}

            ' Polish spans, the last of the fourteen language arrays for this list. Index 3, "10
            ' minut", carries code 3.
            .Pl = New String() {"10 sekund", _
                                "30 sekund", _
                                "1 minuta", _
                                "10 minut", _
                                "30 minut", _
                                "1 godzina", _
                                "5 godzin", _
                                "10 godzin", _
                                "1 dzień", _
                                "5 dni", _
                                "7 dni", _
                                "10 dni", _
                                "14 dni", _
                                "1 miesiąc", _
                                "6 miesięcy", _
                                "1 rok"}

            ' Codes for the time spans equal their positions, from 0 for "10 Seconds" up to 15 for
            ' "1 Year", unlike the snapshot list, where codes and positions are unrelated.
            ' Reordering the language arrays therefore also needs these values moved. Otherwise a
            ' span's label ends up paired with the code of whatever span used to hold that index.
            ' For example, swapping "1 Day" (index 8) and "5 Days" (index 9) in the labels alone
            ' would pair "1 Day" with code 9.
            .SYMEDORVals = New Int32() {0, _
                                1, _
                                2, _
                                3, _
                                4, _
                                5, _
                                6, _
                                7, _
                                8, _
                                9, _
                                10, _
                                11, _
                                12, _
                                13, _
                                14, _
                                15}

            ' All sixteen flags are 1, so no span is marked 0. The array still has to keep 16
            ' entries so that indexing it with any span position from 0 to 15 stays in range.
            .Valids = New Int32() {1, _
                                    1, _
                                    1, _
                                    1, _
                                    1, _
                                    1, _
                                    1, _
                                    1, _
                                    1, _
                                    1, _
                                    1, _
                                    1, _
                                    1, _
                                    1, _
                                    1, _
                                    1}
        End With
        ' Caption above the waveform list, which is filled next. It is a single string per
        ' language and has no position or code.
        With mlCap_Monitor_WaveformSelect
            .En = "Monitor Signal"
            .De = "Signal überwachen"
            .Fr = "Surveiller le signal"
            .Sp = "Monitor de señal"
            .Jp = "信号モニター"
            .Ru = "Контрольный сигнал"
            .Cs = "监控信号"
            .Kr = "신호 모니터링"
            .Pg = "Monitorizar sinal"
            .It = "Segnale monitor"
            .Du = "Monitorsignaal"
            .Sw = "Monitorsignalen"
            .Nw = "Monitorsignal"
            .Pl = "Monitoruj sygnał"
        End With
        ' The list has twenty positions, shared by every language array, .SYMEDORVals and .Valids.
        ' Reordering one of them without the others puts labels against the wrong codes and flags.
        With mlccc_Monitor_WaveformSelect
            ' English waveform names, indexes 0 to 19. Positions 8 to 11 and position 13 hold
            ' English text in every language array of this list, so all fourteen languages show
            ' the same string for those rows.
            .En = New String() {"Transit RX Signals", _
                                "Transit RX Signals Analyzed", _
                                "Transit RX Noise", _
                                "Transit RX Xcorr", _
                                "Transit RX Xcorr Alt", _
                                "Transit RX Envelope", _
                                "Transit RX Alt", _
                                "Transit TX Waveout", _
                                "Transit Diagnostic Signals", _
                                "Transit Diagnostic Envelope", _
                                "Transit DeepScan Signals", _
                                "Transit DeepScan Envelope", _
                                "Pipe Thickness Signals", _
                                "Pipe Thickness Envelope", _
                                "Doppler Best Acorr", _
                                "Doppler Best Rate", _
                                "Doppler Full Rate", _
                                "Doppler HI Rate", _
                                "Doppler MED Rate", _
                                "Doppler LO Rate"}
            ' German names. Index 14, "Doppler beste Autokorrelation", matches "Doppler Best
            ' Acorr" and code 14. With indexes 15 to 19 it forms the Doppler block that closes the
            ' list.
            .De = New String() {"Transit RX-Signale", _
                                "Transit RX-Signale - Analysiert", _
                                "Transit RX-Rauschen", _
                                "Transit RX-Kreuzkorrelation", _
                                "Transit RX-Kreuzkorrelation alternierend", _
                                "Transit RX-Hüllkurve", _
                                "Transit RX alternierend", _
                                "Transit TX-Wellenausgang", _
                                "Transit Diagnostic Signals", _
                                "Transit Diagnostic Envelope", _
                                "Transit DeepScan Signals", _
                                "Transit DeepScan Envelope", _
                                "Pipe Thickness Signals", _
                                "Pipe Thickness Envelope", _
                                "Doppler beste Autokorrelation", _
                                "Doppler beste Rate", _
                                "Doppler volle Rate", _
                                "Doppler hohe Rate", _
                                "Doppler mittlere Rate", _
                                "Doppler geringe Rate"}
            ' French names. Index 7, "Décalage d'onde TX de transit", takes code 7 and ends the
            ' run of indexes 0 to 7, all of which carry a .Valids flag of 1.
            .Fr = New String() {"Signaux RX de transit", _
                                "Signaux RX de transit analysés", _
                                "Bruit RX de transit", _
                                "Corrélation croisée RX de transit", _
                                "Alternative de corrélation croisée RX de transit", _
                                "Enveloppe RX de transit", _
                                "Alternative RX de transit", _
                                "Décalage d'onde TX de transit", _
                                "Transit Diagnostic Signals", _
                                "Transit Diagnostic Envelope", _
                                "Transit DeepScan Signals", _
                                "Transit DeepScan Envelope", _
                                "Pipe Thickness Signals", _
                                "Pipe Thickness Envelope", _
                                "Meilleure auto-corrélation Doppler", _
                                "Meilleur taux Doppler", _
                                "Taux plein Doppler", _
                                "Taux élevé Doppler", _
                                "Taux moyen Doppler", _
                                "Taux faible Doppler"}
            ' Spanish names. Index 3, "Correlación cruzada de RX de tránsito", takes code 3, and
            ' index 4 holds its alternate form with code 4.
            .Sp = New String() {"Señales RX de Tránsito", _
                                "Señales RX de tránsito analizadas", _
                                "Ruido RX de tránsito", _
                                "Correlación cruzada de RX de tránsito", _
                                "Alterno de correlación cruzada de RX de tránsito", _
                                "Forma de RX de tránsito", _
                                "Alterno de RX de tránsito", _
                                "Onda en salida TX de tránsito", _
                                "Transit Diagnostic Signals", _
                                "Transit Diagnostic Envelope", _
                                "Transit DeepScan Signals", _
                                "Transit DeepScan Envelope", _
                                "Pipe Thickness Signals", _
                                "Pipe Thickness Envelope", _
                                "Mejor autocorrelación doppler", _
                                "Mejor velocidad doppler", _
                                "Máxima velocidad doppler", _
                                "Alta velocidad doppler", _
                                "Velocidad doppler intermedia", _
                                "Baja velocidad doppler"}
            ' Japanese names. Index 0, "時間差RX信号", takes code 0. Unlike the snapshot list, position
            ' 0 in this list is an ordinary signal with a flag of 1, not an empty choice.
            .Jp = New String() {"時間差RX信号", _
                                "時間差RX信号解析", _
                                "時間差RXノイズ", _
                                "時間差RXクロス相関", _
                                "時間差RXクロス交互相関", _
                                "時間差RX外被", _
                                "時間差RX交互", _
                                "時間差TX波形出力", _
                                "Transit Diagnostic Signals", _
                                "Transit Diagnostic Envelope", _
                                "Transit DeepScan Signals", _
                                "Transit DeepScan Envelope", _
                                "Pipe Thickness Signals", _
                                "Pipe Thickness Envelope", _
                                "ドップラー最良オート相関", _
                                "ドップラー最良流量", _
                                "ドップラー全流量", _
                                "ドップラー高レート", _
                                "ドップラー中間レート", _
                                "ドップラー低レート"}
            ' Russian names, the longest strings in this list. Index 4, the alternate
            ' cross-correlation entry, still maps to code 4 regardless of its length.
            .Ru = New String() {"Сигналы времяимпульсного приёмника", _
                                "Проанализированные сигналы времяимпульсного приёмника", _
                                "Шум времяимпульсного приёмника", _
                                "Взаимная корреляция времяимпульсного приёмника", _
                                "Альтернативная взаимная корреляция времяимпульсного приёмника", _
                                "Огибающая сигнала времяимпульсного приёмника", _
                                "Альтернатива времяимпульсного приёмника", _
                                "Вывод формы сигнала времяимпульсного передатчика", _
                                "Transit Diagnostic Signals", _
                                "Transit Diagnostic Envelope", _
                                "Transit DeepScan Signals", _
                                "Transit DeepScan Envelope", _
                                "Pipe Thickness Signals", _
                                "Pipe Thickness Envelope", _
                                "Наилучшая автокорреляция по доплеровской частоте", _
                                "Наилучшая доплеровская частота", _
                                "Полная доплеровская частота", _
                                "Высокая доплеровская частота", _
                                "Средняя доплеровская частота", _
                                "Низкая доплеровская частота"}
            ' Index 12, "管道厚度信号", carries code 12 and a flag of 1. Index 13 keeps the English
            ' "Pipe Thickness Envelope" with code 13 and a flag of 0.
            .Cs = New String() {"传送 RX 信号", _
                                "传送 RX 信号已分析", _
                                "传送 RX 噪音", _
                                "传送 RX Xcorr", _
                                "传送 RX Xcorr 交替", _
                                "传送 RX 封套", _
                                "传送 RX 交替", _
                                "传送 TX 波形输出", _
                                "Transit Diagnostic Signals", _
                                "Transit Diagnostic Envelope", _
                                "Transit DeepScan Signals", _
                                "Transit DeepScan Envelope", _
                                "管道厚度信号", _
                                "Pipe Thickness Envelope", _
                                "多普勒最佳 Acorr", _
                                "多普勒最佳速率", _
                                "多普勒全速率", _
                                "多普勒高速率", _
                                "多普勒中速率", _
                                "多普勒低速率"}
            ' Korean names. Index 12, "파이프 두께 신호", takes code 12, the same code as "Pipe Thickness
            ' Signals" in .En.
            .Kr = New String() {"통과 RX 신호", _
                                "통과 RX 신호 분석됨", _
                                "통과 RX 노이즈", _
                                "통과 RX Xcorr", _
                                "통과 RX Xcorr Alt", _
                                "통과 RX 엔벨로프", _
                                "통과 RX Alt", _
                                "통과 TX 웨이브출력", _
                                "Transit Diagnostic Signals", _
                                "Transit Diagnostic Envelope", _
                                "Transit DeepScan Signals", _
                                "Transit DeepScan Envelope", _
                                "파이프 두께 신호", _
                                "Pipe Thickness Envelope", _
                                "도플러 최고 Acorr", _
                                "도플러 최고 비율", _
                                "도플러 전체 비율", _
                                "도플러 높은 비율", _
                                "도플러 중간 비율", _
                                "도플러 낮은 비율"}
            ' Portuguese names. Index 5, "Invólucro transito RX", takes code 5 and pairs with
            ' "Transit RX Envelope".
            .Pg = New String() {"Sinais Transito RX", _
                                "Sinais Transito RX analisados", _
                                "Ruído Transito RX", _
                                "Correlação cruzada transito RX", _
                                "Correlação cruzada transito RX alternativa", _
                                "Invólucro transito RX", _
                                "Alternativa transito RX", _
                                "Waveout transito TX", _
                                "Transit Diagnostic Signals", _
                                "Transit Diagnostic Envelope", _
                                "Transit DeepScan Signals", _
                                "Transit DeepScan Envelope", _
                                "Pipe Thickness Signals", _
                                "Pipe Thickness Envelope", _
                                "Melhor autocorrelação Doppler", _
                                "Melhor taxa Doppler", _
                                "Taxa integral Doppler", _
                                "Taxa elevada Doppler", _
                                "Taxa média Doppler", _
                                "Taxa baixa Doppler"}
            ' Italian names. Index 19, "Portata Doppler bassa", is the last entry and takes code
            ' 19.
            .It = New String() {"Segnali RX transito", _
                                "Segnali RX transito analizzati", _
                                "Rumore RX transito", _
                                "Correlazione incrociata RX transito", _
                                "Correlazione incrociata alternativa RX transito", _
                                "Involucro RX transito", _
                                "RX alternativo transito", _
                                "TX onda in uscita transito", _
                                "Transit Diagnostic Signals", _
                                "Transit Diagnostic Envelope", _
                                "Transit DeepScan Signals", _
                                "Transit DeepScan Envelope", _
                                "Pipe Thickness Signals", _
                                "Pipe Thickness Envelope", _
                                "Migliore autocorrelazione Doppler", _
                                "Migliore portata Doppler", _
                                "Portata Doppler portata", _
                                "Portata Doppler alta", _
                                "Portata Doppler media", _
                                "Portata Doppler bassa"}
            ' Dutch names. Index 2, "Overdracht RX-geruis", takes code 2 and pairs with "Transit
            ' RX Noise".
            .Du = New String() {"Overdracht RX-signalen", _
                                "Overdracht RX-signalen geanalyseerd", _
                                "Overdracht RX-geruis", _
                                "Overdracht RX-correlatie", _
                                "Overdracht RX-correlatie, alternatief", _
                                "Overdracht RX-omslag", _
                                "Overdracht RX-alternatief", _
                                "Overdracht TX-waveout", _
                                "Transit Diagnostic Signals", _
                                "Transit Diagnostic Envelope", _
                                "Transit DeepScan Signals", _
                                "Transit DeepScan Envelope", _
                                "Pipe Thickness Signals", _
                                "Pipe Thickness Envelope", _
                                "Doppler, beste autocorrelatie", _
                                "Doppler, beste snelheid", _
                                "Doppler, volle snelheid", _
                                "Doppler, HI-snelheid", _
                                "Doppler, gemiddelde snelheid", _
                                "Doppler, lage snelheid"}
            ' Swedish names. Index 17, "Doppler HI Rate", takes code 17 and a flag of 1.
            .Sw = New String() {"Transit RX Signals", _
                                "Transit RX Signals Analyzed", _
                                "Transit RX Noise", _
                                "Transit RX Xcorr", _
                                "Transit RX Xcorr Alt", _
                                "Transit RX Envelope", _
                                "Transit RX Alt", _
                                "Transit TX Waveout", _
                                "Transit Diagnostic Signals", _
                                "Transit Diagnostic Envelope", _
                                "Transit DeepScan Signals", _
                                "Transit DeepScan Envelope", _
                                "Pipe Thickness Signals", _
                                "Pipe Thickness Envelope", _
                                "Doppler Best Acorr", _
                                "Doppler Best Rate", _
                                "Doppler Full Rate", _
                                "Doppler HI Rate", _
                                "Doppler MED Rate", _
                                "Doppler LO Rate"}
            ' Norwegian names. Index 6, "Overfør alternativ for RX", takes code 6, and index 7,
            ' "Overfør TX-bølge", takes code 7.
            .Nw = New String() {"Overfør RX-signaler", _
                                "Overfør analyserte RX-signaler", _
                                "Overfør RX-støy", _
                                "Overfør RX-krysskorrelasjon", _
                                "Overfør alternativ for RX-krysskorrelasjon", _
                                "Overfør RX-omslag", _
                                "Overfør alternativ for RX", _
                                "Overfør TX-bølge", _
                                "Transit Diagnostic Signals", _
                                "Transit Diagnostic Envelope", _
                                "Transit DeepScan Signals", _
                                "Transit DeepScan Envelope", _
                                "Pipe Thickness Signals", _
                                "Pipe Thickness Envelope", _
                                "Best autokorrelasjon for doppler", _
                                "Beste hastighet for doppler", _
                                "Full hastighet for doppler", _
                                "HI-hastighet for doppler", _
                                "Medium hastighet for doppler", _
                                "Lav hastighet for doppler"}
            ' Polish names, the last language array of this list. Index 18, "Doppler ŚR.
            ' natężenie", carries code 18.
            .Pl = New String() {"Przesył RX Sygnały", _
                                "Przesył RX Zanalizowane sygnały", _
                                "Przesył RX Szum", _
                                "Przesył RX Korelacja Xcorr", _
                                "Przesył RX alt. korelacji Xcorr", _
                                "Przesył RX Powłoka", _
                                "Przesył RX alt.", _
                                "Przesył TX Wyjście fali", _
                                "Transit Diagnostic Signals", _
                                "Transit Diagnostic Envelope", _
                                "Transit DeepScan Signals", _
                                "Transit DeepScan Envelope", _
                                "Grubość rury Sygnały", _
                                "Pipe Thickness Envelope", _
                                "Doppler Największa zgodn.", _
                                "Doppler Największe natężenie", _
                                "Doppler Pełne natężenie", _
                                "Doppler WYS. natężenie", _
                                "Doppler ŚR. natężenie", _
                                "Doppler NIS. natężenie"}

            ' As with the time spans, each code equals its position, from 0 to 19. Code 0 belongs
            ' to "Transit RX Signals" and is a real selection. Moving a label without moving its
            ' code here changes which code that displayed name is paired with.
            .SYMEDORVals = New Int32() {0, _
                                1, _
                                2, _
                                3, _
                                4, _
                                5, _
                                6, _
                                7, _
                                8, _
                                9, _
                                10, _
                                11, _
                                12, _
                                13, _
                                14, _
                                15, _
                                16, _
                                17, _
                                18, _
                                19}


            ' Five of the twenty flags are 0: positions 8 to 11, the Transit Diagnostic and
            ' DeepScan signal and envelope rows, and position 13, Pipe Thickness Envelope. The
            ' other fifteen are 1. Position 12, Pipe Thickness Signals, is 1 while its envelope at
            ' 13 is 0, so the two thickness rows are not flagged as a pair.
            .Valids = New Int32() {1, _
                                    1, _
                                    1, _
                                    1, _
                                    1, _
                                    1, _
                                    1, _
                                    1, _
                                    0, _
                                    0, _
                                    0, _
                                    0, _
                                    1, _
                                    0, _
                                    1, _
                                    1, _
                                    1, _
                                    1, _
                                    1, _
                                    1}
        End With

#End Region

#Region " mlCap_Table "
        ' Second set of Measurement, Value and Units captions, filled independently of the
        ' mlCap_Table_Header objects earlier in this sub. Here .Ru is "Измерение".
        With mlCap_Monitor_Table_Measurement
            .En = "Measurement"
            .De = "Messung"
            .Fr = "Mesure"
            .Sp = "Medida"
            .Jp = "測定"
            .Ru = "Измерение"
            .Cs = "测量"
            .Kr = "측정"
            .Pg = "Medição"
            .It = "Misura"
            .Du = "Meting"
            .Sw = "Mätning"
            .Nw = "Mål"
            .Pl = "Pomiar"
        End With
        ' The Value caption of this second set. .Jp uses "測定値" here, and the remaining languages
        ' repeat the earlier header's text.
        With mlCap_Monitor_Table_Value
            .En = "Value"
            .De = "Wert"
            .Fr = "Valeur"
            .Sp = "Valor"
            .Jp = "測定値"
            .Ru = "Значение"
            .Cs = "值"
            .Kr = "값"
            .Pg = "Valor"
            .It = "Valore"
            .Du = "Waarde"
            .Sw = "Värde"
            .Nw = "Verdi"
            .Pl = "Wartość"
        End With
        ' The Units caption of this second set. .Jp uses "単位" here, and the remaining thirteen
        ' languages repeat the earlier header word for word.
        With mlCap_Monitor_Table_Units
            .En = "Units"
            .De = "Einheiten"
            .Fr = "Unités"
            .Sp = "Unidades"
            .Jp = "単位"
            .Ru = "Единицы"
            .Cs = "单位"
            .Kr = "단위"
            .Pg = "Unidades"
            .It = "Unità"
            .Du = "Eenheden"
            .Sw = "Enheter"
            .Nw = "Enheter"
            .Pl = "Jednostki"
        End With
#End Region

#Region " mlCap_GraphControl "
        ' Captions for the graph control: Axes, the two side labels and Home. Each is a single
        ' string per language with no list behind it.
        With mlCap_GraphControl_Axes
            .En = "Axes"
            .De = "Achse"
            .Fr = "Axe"
            .Sp = "Ejes"
            .Jp = "軸"
            .Ru = "ось"
            .Cs = "轴"
            .Kr = "축"
            .Pg = "Eixo"
            .It = "Asse"
            .Du = "As"
            .Sw = "Axel"
            .Nw = "Axis"
            .Pl = "Osie"
        End With
        ' Right-axis label, two characters in every language except .Jp and .Cs, which use one.
        ' The left-axis label that follows is two characters except in .Jp, .Cs and .Kr.
        With mlCap_GraphControl_Right
            .En = "Rt"
            .De = "Re"
            .Fr = "Dr"
            .Sp = "De"
            .Jp = "軸"
            .Ru = "пр"
            .Cs = "权"
            .Kr = "권리"
            .Pg = "Di"
            .It = "De"
            .Du = "Re"
            .Sw = "Hö"
            .Nw = "Hø"
            .Pl = "Pr"
        End With
        ' Left-axis label. .En "Lt" mirrors "Rt" above, and each language property is assigned on
        ' its own, so the two labels can be edited independently.
        With mlCap_GraphControl_Left
            .En = "Lt"
            .De = "Li"
            .Fr = "Ga"
            .Sp = "Iz"
            .Jp = "左"
            .Ru = "ле"
            .Cs = "左"
            .Kr = "L"
            .Pg = "Es"
            .It = "Si"
            .Du = "Li"
            .Sw = "Vä"
            .Nw = "Ve"
            .Pl = "Lw"
        End With
        ' Home button caption. .Ru and .Cs keep the English "Home". Every language property is
        ' assigned here, so no language keeps a text from before this sub ran.
        With mlCap_GraphControl_Home
            .En = "Home"
            .De = "Haus"
            .Fr = "Retour"
            .Sp = "Casa"
            .Jp = "戻す"
            .Ru = "Home"
            .Cs = "Home"
            .Kr = "홈"
            .Pg = "主页"
            .It = "Casa"
            .Du = "Huis"
            .Sw = "hem"
            .Nw = "Hjem"
            .Pl = "Główny"
        End With
#End Region

    End Sub
#End Region

End Class
