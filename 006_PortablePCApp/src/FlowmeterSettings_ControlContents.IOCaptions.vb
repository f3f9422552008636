' Fills the IO tab's captions and choice lists with text in fourteen languages, with one string
' member per language. There are two kinds of object. The mlCap_ objects take one caption string
' per language. The mlccc_ objects take one string array per language plus two integer arrays,
' SYMEDORVals and Valids. Set_Strings_IO only writes these members and reads nothing back, so the
' order of its steps does not matter. Its one binding rule is that, within each mlccc_ object,
' every array has the same length. The groups run from the outputs (current, voltage, digital,
' scaling, test modes) to the inputs (voltage, digital).
Partial Public Class FlowmeterSettings_ControlContents

        ''' <summary>
        ''' Takes no arguments and returns nothing; all of its effect lands on the mlCap_ and mlccc_
        ''' members of this class. Each list is built fresh with New and assigned whole, so nothing
        ''' is appended to earlier contents, and a list's length is exactly the number of items
        ''' written here. Adding a language means adding one line per object in every group below.
        ''' Adding a setting means writing both a caption and, if it is a list, all sixteen arrays
        ''' of its mlccc_ object.
        ''' </summary>
        Private Sub Set_Strings_IO()
            'IO Tab
            'Current Output
            mlCap_IO_420_Mode.En = "Current Output Mode"
            ' The caption text for the current output mode is held in mlCap_IO_420_Mode, while its
            ' choices are held in the separate object mlccc_IO_420_Mode. The two are only placed
            ' side by side here, with nothing in this method linking them.
            mlCap_IO_420_Mode.De = "Aktuelle Ausgabemodus"
            mlCap_IO_420_Mode.Fr = "Mode de sortie courant"
            mlCap_IO_420_Mode.Sp = "Modo de salida del actual"
            mlCap_IO_420_Mode.Jp = "電流出力モード"
            mlCap_IO_420_Mode.Ru = "Текущий режим вывода"
            mlCap_IO_420_Mode.Cs = "当前输出模式"
            mlCap_IO_420_Mode.Kr = "현재 출력 모드"
            mlCap_IO_420_Mode.Pg = "Modo de saída de corrente"
            mlCap_IO_420_Mode.It = "Modalità Corrente di uscita"
            mlCap_IO_420_Mode.Du = "Huidige Output Mode"
            mlCap_IO_420_Mode.Sw = "Nuvarande Utgångsläge"
            mlCap_IO_420_Mode.Nw = "Nåværende Utdatamodus"
            mlCap_IO_420_Mode.Pl = "Aktualny tryb wyjścia"

            ' Every language array lists the same choices in the same order, because position i in
            ' the text is matched to position i in SYMEDORVals and Valids. Index 0 is the off state in
            ' every language.
            mlccc_IO_420_Mode.En = New String() {"Off", "Enable 4-20mA Output"}
            ' To keep the lengths equal, each of these arrays must hold exactly two items, the
            ' same count as SYMEDORVals and Valids below. A third item in one language alone would
            ' make that language's list longer than the value arrays.
            mlccc_IO_420_Mode.De = New String() {"Ab", "4-20mA-Ausgang aktivieren"}
            mlccc_IO_420_Mode.Fr = New String() {"Absent", "Activer la sortie 4-20 mA"}
            mlccc_IO_420_Mode.Sp = New String() {"Apagado", "Activar salida de 4-20 mA"}
            mlccc_IO_420_Mode.Jp = New String() {"オフ", "4-20mA 出力"}
            mlccc_IO_420_Mode.Ru = New String() {"от", "Вкл. выход 4-20мА"}
            mlccc_IO_420_Mode.Cs = New String() {"关", "启用 4-20mA 输出"}
            mlccc_IO_420_Mode.Kr = New String() {"끄기", "4~20mA 출력 활성화"}
            mlccc_IO_420_Mode.Pg = New String() {"Fora", "Activar saída 4-20mA"}
            mlccc_IO_420_Mode.It = New String() {"Spento", "Abilita uscita 4-20mA"}
            mlccc_IO_420_Mode.Du = New String() {"Af", "Uitgang 4-20 mA activeren"}
            mlccc_IO_420_Mode.Sw = New String() {"Av", "Aktivera 4-20mA utsignal"}
            mlccc_IO_420_Mode.Nw = New String() {"Av", "Aktiver 4-20 mA-utgang"}
            mlccc_IO_420_Mode.Pl = New String() {"Wył.", "Włącz wyjście 4–20 mA"}

            ' SYMEDORVals(i) is the device value for choice i, and Valids(i) is its availability flag
            ' (1 available, 0 not). All fourteen text arrays and both integer arrays must hold the
            ' same count, two here. For example, "Enable 4-20mA Output" sits at index 1, so it
            ' maps to device value 1 with flag 1.
            mlccc_IO_420_Mode.SYMEDORVals = New Integer() {0, 1}
            ' Both flags are 1, so neither current-output choice carries the unavailable flag. By
            ' contrast, the voltage output list below marks one of its choices 0.
            mlccc_IO_420_Mode.Valids = New Integer() {1, 1}

            'Voltage Output
            mlCap_IO_Vout_Mode.En = "Voltage Output Mode"
            ' Caption for the voltage output mode, set in the same per-language way as the current
            ' output caption above.
            mlCap_IO_Vout_Mode.De = "Voltage-Ausgabemodus"
            mlCap_IO_Vout_Mode.Fr = "de de sortie de tension"
            mlCap_IO_Vout_Mode.Sp = "Modo de salida del voltaje"
            mlCap_IO_Vout_Mode.Jp = "電圧出力モード"
            mlCap_IO_Vout_Mode.Ru = "Напряжение Режим вывода"
            mlCap_IO_Vout_Mode.Cs = "电压输出模式"
            mlCap_IO_Vout_Mode.Kr = "전압 출력 모드"
            mlCap_IO_Vout_Mode.Pg = "Modo de saída de tensão"
            mlCap_IO_Vout_Mode.It = "Modalità uscita Tensione"
            mlCap_IO_Vout_Mode.Du = "Voltage Output Mode"
            mlCap_IO_Vout_Mode.Sw = "Spänningsläge Utgång"
            mlCap_IO_Vout_Mode.Nw = "Spenning Utgangsmodus"
            mlCap_IO_Vout_Mode.Pl = "Tryb wyjścia napięcia"

            ' Three choices: off, then two ranges that differ only in their upper limit, 0-10V at
            ' index 1 and 0-5V at index 2. Each language keeps that order, so a range named at
            ' index 1 in one language is the same range in all the others.
            mlccc_IO_Vout_Mode.En = New String() {"Off", "Enable 0-10V Output", "Enable 0-5V Output"}
            mlccc_IO_Vout_Mode.De = New String() {"Ab", "0-10V-Ausgang aktivieren", "0-5V-Ausgang aktivieren"}
            mlccc_IO_Vout_Mode.Fr = New String() {"Absent", "Activer la sortie 0-10 V", "Activer la sortie 0-5 V"}
            mlccc_IO_Vout_Mode.Sp = New String() {"Apagado", "Activar salida de 0-10 V", "Activar salida de 0-5 V"}
            mlccc_IO_Vout_Mode.Jp = New String() {"オフ", "0-10V 出力", "0-5V 出力"}
            mlccc_IO_Vout_Mode.Ru = New String() {"от", "Вкл. выход 0-10 В", "Вкл. выход 0-5 В"}
            mlccc_IO_Vout_Mode.Cs = New String() {"关", "启用 0-10V 输出", "启用 0-5V 输出"}
            mlccc_IO_Vout_Mode.Kr = New String() {"끄기", "0~10V 출력 활성화", "0~5V 출력 활성화"}
            mlccc_IO_Vout_Mode.Pg = New String() {"Fora", "Activar saída 0-10V", "Activar saída 0-5V"}
            mlccc_IO_Vout_Mode.It = New String() {"Spento", "Abilita uscita 0-10V", "Abilita uscita 0-5V"}
            mlccc_IO_Vout_Mode.Du = New String() {"Af", "Uitgang 0-10 V activeren", "Uitgang 0-5 V activeren"}
            mlccc_IO_Vout_Mode.Sw = New String() {"Av", "Aktivera 0-10V utsignal", "Aktivera 0-5V utsignal"}
            mlccc_IO_Vout_Mode.Nw = New String() {"Av", "Aktiver 0-10V-utgang", "Aktiver 0-5V-utgang"}
            mlccc_IO_Vout_Mode.Pl = New String() {"Wył.", "Włącz wyjście 0–10 V", "Włącz wyjście 0–5 V"}

            ' Device values happen to equal the positions here. Because they are stored apart from
            ' the position, a choice can be moved in the list as long as its SYMEDORVals and Valids
            ' entries move with it in every array.
            mlccc_IO_Vout_Mode.SYMEDORVals = New Integer() {0, 1, 2}
            ' Worked case: "Enable 0-5V Output" is at index 2, so it maps to SYMEDORVals(2) = 2
            ' and Valids(2) = 0. Of the three voltage-output choices, it is the only one with the
            ' unavailable flag. The voltage input list further down offers the same two ranges but
            ' flags all three of its choices 1, so the two lists are not interchangeable.
            mlccc_IO_Vout_Mode.Valids = New Integer() {1, 1, 0}


            'Digital Output
            mlCap_IO_Digout_Mode.En = "Digital Output Mode"
            ' Caption for the digital output mode; its choice list, set next, is the longest in
            ' this method.
            mlCap_IO_Digout_Mode.De = "Digitale Ausgabemodus"
            mlCap_IO_Digout_Mode.Fr = "Mode de sortie numérique"
            mlCap_IO_Digout_Mode.Sp = "Modo de salida digital"
            mlCap_IO_Digout_Mode.Jp = "デジタル出力モード"
            mlCap_IO_Digout_Mode.Ru = "Цифровой режим вывода"
            mlCap_IO_Digout_Mode.Cs = "数字输出模式"
            mlCap_IO_Digout_Mode.Kr = "디지털 출력 모드"
            mlCap_IO_Digout_Mode.Pg = "Modo de saída digital"
            mlCap_IO_Digout_Mode.It = "Modalità uscita digitale"
            mlCap_IO_Digout_Mode.Du = "Digital Output Mode"
            mlCap_IO_Digout_Mode.Sw = "Digital Output Mode"
            mlCap_IO_Digout_Mode.Nw = "Digital Output Mode"
            mlCap_IO_Digout_Mode.Pl = "Tryb wyjścia cyfrowego"

            ' Nine choices in a fixed grouping. Index 0 is off and index 1 is frequency output for
            ' flow rate or power. Indexes 2 to 5 are totalizer pulse outputs with the suffixes
            ' NET, POS, NEG and DOP, and indexes 6 to 8 are energy pulse outputs with NET, POS and
            ' NEG. Most languages keep these suffix tokens as written, so the suffix is a quick
            ' check that an entry sits at the right index.
            mlccc_IO_Digout_Mode.En = New String() {"Off", "Frequency - Flow Rate / Power", "Pulse Output- Totalizer NET", "Pulse Output- Totalizer POS", "Pulse Output- Totalizer NEG", "Pulse Output- Totalizer DOP", "Pulse Output- Energy NET", "Pulse Output- Energy POS", "Pulse Output- Energy NEG"}
            mlccc_IO_Digout_Mode.De = New String() {"Ab", "Frequency - Durchfluss / Power", "Impulsausgang- Zähler NETTO", "Impulsausgang- Zähler POS", "Impulsausgang- Zähler NEG", "Impulsausgang- Zähler DOP", "Impulsausgang- Energie NETTO", "Impulsausgang- Energie POS", "Impulsausgang- Energie NEG"}
            mlccc_IO_Digout_Mode.Fr = New String() {"Absent", "Fréquence - Débit / Power", "Sortie d'impulsions- Totaliseur NET", "Sortie d'impulsions- Totaliseur POS", "Sortie d'impulsions- Totaliseur NEG", "Sortie d'impulsions- Totaliseur DOP", "Sortie d'impulsions- Énergie NET", "Sortie d'impulsions- Énergie POS", "Sortie d'impulsions- Énergie NEG"}
            mlccc_IO_Digout_Mode.Sp = New String() {"Apagado", "Frecuencia - Caudal / Potencia", "Salida de impulsos- Totalizador NET", "Salida de impulsos- Totalizador POS", "Salida de impulsos- Totalizador NEG", "Salida de impulsos- Totalizador DOP", "Salida de impulsos- Energía NET", "Salida de impulsos- Energía POS", "Salida de impulsos- Energía NEG"}
            mlccc_IO_Digout_Mode.Jp = New String() {"オフ", "周波数 - 流量/パワー", "パルス出力- 積算計 NET", "パルス出力- 積算計 POS", "パルス出力- 積算計 NEG", "パルス出力- 積算計 DOP", "パルス出力- 熱量 NET", "パルス出力- 熱量 POS", "パルス出力- 熱量 NEG"}
            mlccc_IO_Digout_Mode.Ru = New String() {"от", "Частота - Расход / питания", "Импульсный выход- Результат сумматора", "Импульсный выход- Сумматор + в-на", "Импульсный выход- Сумматор - в-на", "Импульсный выход- Totalizer DOP", "Импульсный выход- Энергия", "Импульсный выход- Полож. энергия", "Импульсный выход- Полож. -"}
            mlccc_IO_Digout_Mode.Cs = New String() {"关", "频率 - 流速/功率", "脉冲输出 - 加法计算器 NET", "脉冲输出 - 加法计算器 POS", "脉冲输出 - 加法计算器 NEG", "脉冲输出 - 加法计算器 DOP", "脉冲输出 - 能量 NET", "脉冲输出 - 能量 POS", "脉冲输出 - 能量 NEG"}
            mlccc_IO_Digout_Mode.Kr = New String() {"끄기", "주파수 - 흐름 비율/전력", "펄스 출력 - 적산계 NET", "펄스 출력 - 적산계 POS", "펄스 출력 - 적산계 NEG", "펄스 출력 - 적산계 DOP", "펄스 출력 - 에너지 NET", "펄스 출력 - 에너지 POS", "펄스 출력 - 에너지 NEG"}
            mlccc_IO_Digout_Mode.Pg = New String() {"Fora", "Freqüência - Taxa de Fluxo / Poder", "saída de Pulso- Totalizador NET", "saída de Pulso- Totalizador POS", "saída de Pulso- Totalizador NEG", "saída de Pulso- Totalizador DOP", "saída de Pulso- Energia NET", "saída de Pulso- Energia POS", "saída de Pulso- Energia NEG"}
            mlccc_IO_Digout_Mode.It = New String() {"Spento", "Frequenza - Portata / Power", "Uscita impulsi- Totalizzatore NET", "Uscita impulsi- Totalizzatore POS", "Uscita impulsi- Totalizzatore NEG", "Uscita impulsi- Totalizzatore DOP", "Uscita impulsi- Energia NET", "Uscita impulsi- Energia POS", "Uscita impulsi- Energia NEG"}
            mlccc_IO_Digout_Mode.Du = New String() {"Af", "Frequentie - Flow Rate / Vermogen", "Total Pulse- Totalen NET", "Total Pulse- Totalen POS", "Total Pulse- Totalen NEG", "Total Pulse- Totalen DOP", "Total Pulse- Energie NET", "Total Pulse- Energie POS", "Total Pulse- Energie NEG"}
            mlccc_IO_Digout_Mode.Sw = New String() {"Av", "Frekvens - Flöde / Ström", "Pulsutgång- Summering NET", "Pulsutgång- Summering POS", "Pulsutgång- Summering NEG", "Pulsutgång- Summering DOP", "Pulsutgång- Energi NET", "Pulsutgång- Energi POS", "Pulsutgång- Energi NEG"}
            mlccc_IO_Digout_Mode.Nw = New String() {"Av", "Frekvens - Flow Rate / Strøm", "Pulse-utgang- NET måleapparat", "Pulse-utgang- POS måleapparat", "Pulse-utgang- NEG måleapparat", "Pulse-utgang- DOP måleapparat", "Pulse-utgang- Energi NET", "Pulse-utgang- Energi POS", "Pulse-utgang- energi NEG"}
            mlccc_IO_Digout_Mode.Pl = New String() {"Wył.", "Częstotliwość Natężenie przepływu/moc", "Wyjście impulsowe – Licznik NET", "Wyjście impulsowe – Licznik POS", "Wyjście impulsowe – Licznik NEG", "Wyjście impulsowe – Licznik DOP", "Wyjście impulsowe – Energia NET", "Wyjście impulsowe – Energia POS", "Wyjście impulsowe – Energia NEG"}

            ' Worked case: "Pulse Output- Energy POS" is the eighth English entry, index 7. It
            ' therefore maps to device value 7, and its flag is read from Valids(7). The values
            ' run 0 to 8 with no gaps, one per choice.
            mlccc_IO_Digout_Mode.SYMEDORVals = New Integer() {0, 1, 2, 3, 4, 5, 6, 7, 8}
            ' All nine flags are 1, so every digital output choice is offered; the array still
            ' needs nine entries to stay level with the text arrays.
            mlccc_IO_Digout_Mode.Valids = New Integer() {1, 1, 1, 1, 1, 1, 1, 1, 1}

            ' Only a caption is set for the pulse multiplier: this method gives it no choice list,
            ' SYMEDORVals or Valids. The text describes a count of total increments per pulse,
            ' which fits the pulse-output choices at indexes 2 to 8 of the digital output list.
            mlCap_IO_Digout_Multiplier.En = "Total Increments per Pulse"
            mlCap_IO_Digout_Multiplier.De = "Insgesamt addiert sich pro Impuls"
            mlCap_IO_Digout_Multiplier.Fr = "Total des incréments par Pulse"
            mlCap_IO_Digout_Multiplier.Sp = "Incrementos totales por pulso"
            mlCap_IO_Digout_Multiplier.Jp = "パルスあたりの総増分"
            mlCap_IO_Digout_Multiplier.Ru = "Всего Надбавки за импульс"
            mlCap_IO_Digout_Multiplier.Cs = "每次脉冲的总增量"
            mlCap_IO_Digout_Multiplier.Kr = "펄스당 총 증가분"
            mlCap_IO_Digout_Multiplier.Pg = "Total de incrementos por pulso"
            mlCap_IO_Digout_Multiplier.It = "Totale Incrementi per impulso"
            mlCap_IO_Digout_Multiplier.Du = "Totaal Increments per Pulse"
            mlCap_IO_Digout_Multiplier.Sw = "Totalt Ökningar per Pulse"
            mlCap_IO_Digout_Multiplier.Nw = "Totalt intervaller per Pulse"
            mlCap_IO_Digout_Multiplier.Pl = "Całkowita wartość przyrostu na impuls"

            'Scaling
            mlCap_IO_Out_Scale_Source.En = "Data To Output"
            ' The choice list set right after this scaling caption is mlccc_IO_DataType. Its
            ' suffix differs from the caption's IO_Out_Scale_Source, so a search that pairs
            ' caption and list by matching suffix will not join these two.
            mlCap_IO_Out_Scale_Source.De = "Daten an Ausgang"
            mlCap_IO_Out_Scale_Source.Fr = "Données à extraire"
            mlCap_IO_Out_Scale_Source.Sp = "Datos a la salida"
            mlCap_IO_Out_Scale_Source.Jp = "出力データ"
            mlCap_IO_Out_Scale_Source.Ru = "Данные для выхода"
            mlCap_IO_Out_Scale_Source.Cs = "输出数据"
            mlCap_IO_Out_Scale_Source.Kr = "출력 데이터"
            mlCap_IO_Out_Scale_Source.Pg = "Dados para Output"
            mlCap_IO_Out_Scale_Source.It = "Dati in uscita"
            mlCap_IO_Out_Scale_Source.Du = "Gegevens naar uitgang"
            mlCap_IO_Out_Scale_Source.Sw = "Data till utsignal"
            mlCap_IO_Out_Scale_Source.Nw = "Data til utgang"
            mlCap_IO_Out_Scale_Source.Pl = "Dane do wyjścia"

            ' Two choices, flow at index 0 and power at index 1. These are the same two quantities
            ' named in the frequency choice of the digital output list.
            mlccc_IO_DataType.En = New String() {"Flow", "Power"}
            mlccc_IO_DataType.De = New String() {"Durchfluss", "Power"}
            mlccc_IO_DataType.Fr = New String() {"Débit", "Puissance"}
            mlccc_IO_DataType.Sp = New String() {"Caudal", "Potencia"}
            mlccc_IO_DataType.Jp = New String() {"流量", "力率"}
            mlccc_IO_DataType.Ru = New String() {"Расход", "Мощность"}
            mlccc_IO_DataType.Cs = New String() {"流量", "功率"}
            mlccc_IO_DataType.Kr = New String() {"흐름", "전력"}
            mlccc_IO_DataType.Pg = New String() {"Caudal", "Potência"}
            mlccc_IO_DataType.It = New String() {"Flusso", "Potenza"}
            mlccc_IO_DataType.Du = New String() {"Flow", "Voeding"}
            mlccc_IO_DataType.Sw = New String() {"Flöde", "Effekt"}
            mlccc_IO_DataType.Nw = New String() {"Mengde", "Strøm"}
            mlccc_IO_DataType.Pl = New String() {"Przepływ", "Moc"}

            ' Worked case: "Power" at index 1 maps to device value 1; "Flow" at index 0 maps to 0.
            mlccc_IO_DataType.SYMEDORVals = New Integer() {0, 1}
            ' Both data types are flagged 1, so neither is marked unavailable.
            mlccc_IO_DataType.Valids = New Integer() {1, 1}

            ' Caption only, with no list. Its text names the flow that corresponds to the minimum
            ' output, one end point of the scaling range.
            mlCap_IO_Out_Scale_FlowMin.En = "Flow at Min Out"
            mlCap_IO_Out_Scale_FlowMin.De = "Durchfluss bei min. Ausg."
            mlCap_IO_Out_Scale_FlowMin.Fr = "Débit à la sortie min."
            mlCap_IO_Out_Scale_FlowMin.Sp = "Caudal a salida mín"
            mlCap_IO_Out_Scale_FlowMin.Jp = "最少流量"
            mlCap_IO_Out_Scale_FlowMin.Ru = "Расход - мин. выход"
            mlCap_IO_Out_Scale_FlowMin.Cs = "最小输出时的流量"
            mlCap_IO_Out_Scale_FlowMin.Kr = "최소 출력 흐름"
            mlCap_IO_Out_Scale_FlowMin.Pg = "Caudal na saída mínima"
            mlCap_IO_Out_Scale_FlowMin.It = "Flusso a uscita min"
            mlCap_IO_Out_Scale_FlowMin.Du = "Debiet op min. uit"
            mlCap_IO_Out_Scale_FlowMin.Sw = "Flöde vid Min ut"
            mlCap_IO_Out_Scale_FlowMin.Nw = "Mengde ved minimum ut"
            mlCap_IO_Out_Scale_FlowMin.Pl = "Przepływ przy wyj. min."

            ' The matching caption for the other end point, the flow at maximum output; like the
            ' minimum, it is set here as text only.
            mlCap_IO_Out_Scale_FlowMax.En = "Flow at Max Out"
            mlCap_IO_Out_Scale_FlowMax.De = "Durchfluss bei max. Ausg."
            mlCap_IO_Out_Scale_FlowMax.Fr = "Débit à la sortie max."
            mlCap_IO_Out_Scale_FlowMax.Sp = "Caudal a salida máx"
            mlCap_IO_Out_Scale_FlowMax.Jp = "最大流量"
            mlCap_IO_Out_Scale_FlowMax.Ru = "Расход - макс. выход"
            mlCap_IO_Out_Scale_FlowMax.Cs = "最大输出时的流量"
            mlCap_IO_Out_Scale_FlowMax.Kr = "최대 출력 흐름"
            mlCap_IO_Out_Scale_FlowMax.Pg = "Caudal na saída máxima"
            mlCap_IO_Out_Scale_FlowMax.It = "Flusso a uscita max"
            mlCap_IO_Out_Scale_FlowMax.Du = "Debiet op max. uit"
            mlCap_IO_Out_Scale_FlowMax.Sw = "Flöde vid Max ut"
            mlCap_IO_Out_Scale_FlowMax.Nw = "Mengde ved maksimum ut"
            mlCap_IO_Out_Scale_FlowMax.Pl = "Przepływ przy wyj. maks."

            'Test Modes
            mlCap_IO_Out_TestModeEnable.En = "Enter Output Test Mode"
            ' Caption for entering output test mode. The three captions that follow it name the
            ' individual outputs that can be driven in that mode.
            mlCap_IO_Out_TestModeEnable.De = "Ausgang-Test-Modus starten"
            mlCap_IO_Out_TestModeEnable.Fr = "Activer le mode de test de sortie"
            mlCap_IO_Out_TestModeEnable.Sp = "Ingresar en modo de prueba de salida"
            mlCap_IO_Out_TestModeEnable.Jp = "テスト・モード出力"
            mlCap_IO_Out_TestModeEnable.Ru = "Вход в тест выхода"
            mlCap_IO_Out_TestModeEnable.Cs = "进入输出测试模式"
            mlCap_IO_Out_TestModeEnable.Kr = "출력 테스트 모드 진입"
            mlCap_IO_Out_TestModeEnable.Pg = "Entrar no modo Teste de saída"
            mlCap_IO_Out_TestModeEnable.It = "Accedi alla modalità test output"
            mlCap_IO_Out_TestModeEnable.Du = "Testmodus uitgang invoeren"
            mlCap_IO_Out_TestModeEnable.Sw = "Välj Utsignal för Testläge"
            mlCap_IO_Out_TestModeEnable.Nw = "Skriv inn testmodus for utgang"
            mlCap_IO_Out_TestModeEnable.Pl = "Włącz tryb testowania wyjścia"

            ' Most languages keep the unit in parentheses at the end, (V) here, though the Ru
            ' entry writes it in its own script. Only the 0-10V range has a test caption; no 0-5V
            ' test caption is set.
            mlCap_IO_Out_Test_Vout.En = "Test 0-10V Out (V)"
            mlCap_IO_Out_Test_Vout.De = "0-10V-Ausg. (V) testen"
            mlCap_IO_Out_Test_Vout.Fr = "Tester la sortie 0-10 V (V)"
            mlCap_IO_Out_Test_Vout.Sp = "Prueba de salida de 0-10 V (V)"
            mlCap_IO_Out_Test_Vout.Jp = "0-10V テスト出力(V)"
            mlCap_IO_Out_Test_Vout.Ru = "Тест выхода 0-10 (В)"
            mlCap_IO_Out_Test_Vout.Cs = "测试 0-10V 输出 (V)"
            mlCap_IO_Out_Test_Vout.Kr = "0~10V 출력(V) 테스트"
            mlCap_IO_Out_Test_Vout.Pg = "Testar saída 0-10V (V)"
            mlCap_IO_Out_Test_Vout.It = "Test uscita 0-10V (V)"
            mlCap_IO_Out_Test_Vout.Du = "Test 0-10 V uit (V)"
            mlCap_IO_Out_Test_Vout.Sw = "Test 0-10V ut (V)"
            mlCap_IO_Out_Test_Vout.Nw = "Test 0-10V-utgang (V)"
            mlCap_IO_Out_Test_Vout.Pl = "Testuj wyj. 0–10 V (V)"

            ' Test caption for the current output. Its unit, (mA), matches the 4-20mA range named
            ' in the current output list.
            mlCap_IO_Out_Test_Iout.En = "Test 4-20mA Out (mA)"
            mlCap_IO_Out_Test_Iout.De = "4-20mA-Ausg. (mA) testen"
            mlCap_IO_Out_Test_Iout.Fr = "Tester la sortie 4-20 mA (mA)"
            mlCap_IO_Out_Test_Iout.Sp = "Prueba de salida de 4-20 mA (mA)"
            mlCap_IO_Out_Test_Iout.Jp = "4-20mA テスト出力(mA)"
            mlCap_IO_Out_Test_Iout.Ru = "Тест выхода 4-20 (mA)"
            mlCap_IO_Out_Test_Iout.Cs = "测试 4-20mA 输出 (mA)"
            mlCap_IO_Out_Test_Iout.Kr = "4~20mA 출력(mA) 테스트"
            mlCap_IO_Out_Test_Iout.Pg = "Testar saída 4-20mA (mA)"
            mlCap_IO_Out_Test_Iout.It = "Test uscita 4-20mA (mA)"
            mlCap_IO_Out_Test_Iout.Du = "Test 4-20 mA uit (mA)"
            mlCap_IO_Out_Test_Iout.Sw = "Test 4-20mA ut (mA)"
            mlCap_IO_Out_Test_Iout.Nw = "Test 4-20 mA-utgang (mA)"
            mlCap_IO_Out_Test_Iout.Pl = "Testuj wyj. 4–20 mA (mA)"

            ' Test caption for the digital output, given as a frequency in Hz rather than as
            ' pulses, which matches choice index 1 of the digital output list.
            mlCap_IO_Out_Test_Dout.En = "Test Frequency Out (Hz)"
            mlCap_IO_Out_Test_Dout.De = "Frequenzausg. (Hz) testen"
            mlCap_IO_Out_Test_Dout.Fr = "Tester la sortie Fréquence (Hz)"
            mlCap_IO_Out_Test_Dout.Sp = "Prueba de salida de frecuencia (Hz)"
            mlCap_IO_Out_Test_Dout.Jp = " 周波数テスト出力(Hz)"
            mlCap_IO_Out_Test_Dout.Ru = "Тест част. выхода (Гц)"
            mlCap_IO_Out_Test_Dout.Cs = "测试频率输出 (Hz)"
            mlCap_IO_Out_Test_Dout.Kr = "주파수 출력(Hz) 테스트"
            mlCap_IO_Out_Test_Dout.Pg = "Testar saída de frequência (Hz)"
            mlCap_IO_Out_Test_Dout.It = "Test frequenza uscita (Hz)"
            mlCap_IO_Out_Test_Dout.Du = "Test frequentie uit (Hz)"
            mlCap_IO_Out_Test_Dout.Sw = "Test Frekvens ut (Hz)"
            mlCap_IO_Out_Test_Dout.Nw = "Test frekvens ut (Hz)"
            mlCap_IO_Out_Test_Dout.Pl = "Testuj wyj. częstotliwości (Hz)"

            'Extras
            'Voltage Input
            mlCap_IO_Vin_Mode.En = "Voltage Input Mode"
            ' Under Extras, the input side begins. Each input follows the same pattern as the
            ' outputs: a caption object, then a list object with per-language text, SYMEDORVals
            ' and Valids.
            mlCap_IO_Vin_Mode.De = "Voltage-Eingangmodus"
            mlCap_IO_Vin_Mode.Fr = "Mode d'entrée de tension"
            mlCap_IO_Vin_Mode.Sp = "Modo de entrada de voltaje"
            mlCap_IO_Vin_Mode.Jp = "電圧入力モード"
            mlCap_IO_Vin_Mode.Ru = "Напряжение Режим ввода"
            mlCap_IO_Vin_Mode.Cs = "电压输入模式"
            mlCap_IO_Vin_Mode.Kr = "전압 입력 모드"
            mlCap_IO_Vin_Mode.Pg = "Tensão modo de entrada"
            mlCap_IO_Vin_Mode.It = "Modalità di ingresso Tensione"
            mlCap_IO_Vin_Mode.Du = "Voltage Input Mode"
            mlCap_IO_Vin_Mode.Sw = "Spänningsinmatningsläge"
            mlCap_IO_Vin_Mode.Nw = "Spenning Input Mode"
            mlCap_IO_Vin_Mode.Pl = "Tryb wejścia napięcia"

            ' Same three-item layout as the voltage output list: off, 0-10V, then 0-5V, with input
            ' wording in place of output.
            mlccc_IO_Vin_Mode.En = New String() {"Off", "Enable 0-10V Input", "Enable 0-5V Input"}
            mlccc_IO_Vin_Mode.De = New String() {"Ab", "0-10V-Eingang aktivieren", "0-5V-Eingang aktivieren"}
            mlccc_IO_Vin_Mode.Fr = New String() {"Absent", "Activer d'entrée 0-10 V", "Activer d'entrée 0-5 V"}
            mlccc_IO_Vin_Mode.Sp = New String() {"Apagado", "Activar entrada de 0-10 V", "Activar entrada de 0-5 V"}
            mlccc_IO_Vin_Mode.Jp = New String() {"オフ", "0-10V 入力", "0-5V 入力"}
            mlccc_IO_Vin_Mode.Ru = New String() {"от", "Вкл. вход 0-10 В", "Вкл. вход 0-5 В"}
            mlccc_IO_Vin_Mode.Cs = New String() {"关", "启用 0-10V 输入", "启用 0-5V 输入"}
            mlccc_IO_Vin_Mode.Kr = New String() {"끄기", "0~10V 입력 활성화", "0~5V 입력 활성화"}
            mlccc_IO_Vin_Mode.Pg = New String() {"Fora", "Activar entrada 0-10V", "Activar entrada 0-5V"}
            mlccc_IO_Vin_Mode.It = New String() {"Spento", "Abilita ingresso 0-10V", "Abilita ingresso 0-5V"}
            mlccc_IO_Vin_Mode.Du = New String() {"Af", "Invoer 0-10 V activeren", "Invoer 0-5 V activeren"}
            mlccc_IO_Vin_Mode.Sw = New String() {"Av", "Aktivera 0-10V ingång", "Aktivera 0-5V ingång"}
            mlccc_IO_Vin_Mode.Nw = New String() {"Av", "Aktiver 0-10V-Input", "Aktiver 0-5V-Input"}
            mlccc_IO_Vin_Mode.Pl = New String() {"Wył.", "Włącz wejście 0–10 V", "Włącz wejście 0–5 V"}

            ' Values equal positions: off is 0, 0-10V is 1 and 0-5V is 2.
            mlccc_IO_Vin_Mode.SYMEDORVals = New Integer() {0, 1, 2}
            ' All three flags are 1, so the 0-5V choice counts as available on the input list even
            ' though the output list flags it 0.
            mlccc_IO_Vin_Mode.Valids = New Integer() {1, 1, 1}

            'Digital Input
            mlCap_IO_Digin_Mode.En = "Digital Input Mode"
            ' Caption for the digital input mode, the last caption set in this method.
            mlCap_IO_Digin_Mode.De = "Digitale Eingangmodus"
            mlCap_IO_Digin_Mode.Fr = "Mode d'entrée numérique"
            mlCap_IO_Digin_Mode.Sp = "Modo de entrada digital"
            mlCap_IO_Digin_Mode.Jp = "デジタル入力モード"
            mlCap_IO_Digin_Mode.Ru = "Цифровой режим ввода"
            mlCap_IO_Digin_Mode.Cs = "数字输入模式"
            mlCap_IO_Digin_Mode.Kr = "디지털 입력 모드"
            mlCap_IO_Digin_Mode.Pg = "Modo de entrada digital"
            mlCap_IO_Digin_Mode.It = "Modalità di ingresso digitale"
            mlCap_IO_Digin_Mode.Du = "Digital Input Mode"
            mlCap_IO_Digin_Mode.Sw = "Digital Input Mode"
            mlCap_IO_Digin_Mode.Nw = "Digital Input Mode"
            mlCap_IO_Digin_Mode.Pl = "Tryb wejścia cyfrowego"

            ' Two choices: off at index 0, and a reset triggered at 0 volts at index 1.
            mlccc_IO_Digin_Mode.En = New String() {"Off", "Reset at 0 Volts"}
            mlccc_IO_Digin_Mode.De = New String() {"Ab", "Zurücksetzen auf 0 Volt"}
            mlccc_IO_Digin_Mode.Fr = New String() {"Absent", "Réinitialiser à 0 Volts"}
            mlccc_IO_Digin_Mode.Sp = New String() {"Apagado", "Cambiar a 0 voltios"}
            mlccc_IO_Digin_Mode.Jp = New String() {"オフ", "0ボルトでリセット"}
            mlccc_IO_Digin_Mode.Ru = New String() {"от", "Сброс в 0 вольт"}
            mlccc_IO_Digin_Mode.Cs = New String() {"关", "0 伏特时重设"}
            mlccc_IO_Digin_Mode.Kr = New String() {"끄기", "0V에서 재설정"}
            mlccc_IO_Digin_Mode.Pg = New String() {"Fora", "Redefinir a 0 Volts"}
            mlccc_IO_Digin_Mode.It = New String() {"Spento", "Ripristina a 0 Volt"}
            mlccc_IO_Digin_Mode.Du = New String() {"Af", "Teruggebracht tot 0 Volt"}
            mlccc_IO_Digin_Mode.Sw = New String() {"Av", "Återställ vid 0 volt"}
            mlccc_IO_Digin_Mode.Nw = New String() {"Av", "Tilbakestill på 0 volt"}
            mlccc_IO_Digin_Mode.Pl = New String() {"Wył.", "Resetuj przy 0 V"}

            ' Worked case: "Reset at 0 Volts" at index 1 maps to device value 1.
            mlccc_IO_Digin_Mode.SYMEDORVals = New Integer() {0, 1}
            ' Both flags are 1; this is the final assignment, so the method's effect is complete
            ' once this list is written.
            mlccc_IO_Digin_Mode.Valids = New Integer() {1, 1}

        End Sub

    End Class
