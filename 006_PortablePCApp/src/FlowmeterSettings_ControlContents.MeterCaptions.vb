' Fills a set of multi-property text holders with fixed caption and choice strings for meter,
' energy, low-flow cutoff and filter settings. Each mlCap_ field gets one string per property, En
' through Pl. Each mlccc_ field gets one string array per property, plus two integer arrays,
' SYMEDORVals and Valids, whose positions line up with the array entries. The work is plain
' assignment with no branching, input or checks, so the result depends only on the literals
' written here.
Partial Public Class FlowmeterSettings_ControlContents

    ''' <summary>
    ''' Private, so only code in this class, including its other partial parts, can call it. Each
    ''' call builds fresh arrays with New and overwrites every property listed below. Running it
    ''' twice therefore leaves the same values rather than adding to them. No block reads another,
    ''' so the blocks could run in any order.
    ''' </summary>
    Private Sub Set_Strings_METER()

        ' Each caption block assigns all fourteen properties from En to Pl. A property skipped
        ' here would keep whatever value it held before the call, since nothing below fills a gap
        ' by copying from another property.
        mlCap_Meter_HybridMode.En = "Hybrid Mode"
        mlCap_Meter_HybridMode.De = "Hybrid Mode"
        mlCap_Meter_HybridMode.Fr = "Hybrid Mode"
        mlCap_Meter_HybridMode.Sp = "Hybrid Mode"
        ' Non-Latin text like this is stored as ordinary Unicode string literals. The source
        ' file's encoding has to keep these characters intact, or the caption arrives garbled.
        mlCap_Meter_HybridMode.Jp = "ハイブリッド・モード"
        mlCap_Meter_HybridMode.Ru = "Hybrid Mode"
        mlCap_Meter_HybridMode.Cs = "混合模式"
        mlCap_Meter_HybridMode.Kr = "하이브리드 모드"
        mlCap_Meter_HybridMode.Pg = "Hybrid Mode"
        mlCap_Meter_HybridMode.It = "Hybrid Mode"
        mlCap_Meter_HybridMode.Du = "Hybrid Mode"
        mlCap_Meter_HybridMode.Sw = "Hybrid Mode"
        mlCap_Meter_HybridMode.Nw = "Hybrid Mode"
        mlCap_Meter_HybridMode.Pl = "Tryb hybrydowy"

        ' Every language array lists the three modes in the same order and count, because one
        ' SYMEDORVals and Valids pair serves all languages. A longer array in one language would leave
        ' a choice with no device code, and a shorter one would leave a code with no text.
        mlccc_Meter_HybridMode.En = New String() {"Hybrid", "Transit Time", "Doppler"}
        mlccc_Meter_HybridMode.De = New String() {"Hybrid", "Transit Time", "Doppler"}
        mlccc_Meter_HybridMode.Fr = New String() {"Hybrid", "Transit Time", "Doppler"}
        mlccc_Meter_HybridMode.Sp = New String() {"Hybrid", "Transit Time", "Doppler"}
        ' Only position links these strings to En's. The second entry here stands where En has
        ' "Transit Time" and is paired with the same code, whatever its wording.
        mlccc_Meter_HybridMode.Jp = New String() {"ハイブリッド", "時間差のみ", "ドップラーのみ"}
        mlccc_Meter_HybridMode.Ru = New String() {"гибрид", "Времяимпульсный режим - ВИР", "Допплеровский режим - ДР"}
        mlccc_Meter_HybridMode.Cs = New String() {"混合", "固定传送时间", "固定多普勒"}
        mlccc_Meter_HybridMode.Kr = New String() {"하이브리드", "고정 통과 시간", "고정 도플러"}
        mlccc_Meter_HybridMode.Pg = New String() {"Hybrid", "Transit Time", "Doppler"}
        mlccc_Meter_HybridMode.It = New String() {"Hybrid", "Transit Time", "Doppler"}
        mlccc_Meter_HybridMode.Du = New String() {"Hybrid", "Transit Time", "Doppler"}
        mlccc_Meter_HybridMode.Sw = New String() {"Hybrid", "Transit Time", "Doppler"}
        mlccc_Meter_HybridMode.Nw = New String() {"Hybrid", "Transit Time", "Doppler"}
        mlccc_Meter_HybridMode.Pl = New String() {"Hybrydowy", "Stały czas przesyłu", "Stały Doppler"}

        ' SYMEDORVals and Valids are read by index alongside the choice strings. Index 0 "Hybrid"
        ' pairs with code 0, index 1 "Transit Time" with code 1, and index 2 "Doppler" with code
        ' 2. Adding, removing or reordering a choice in any language means changing both arrays at
        ' the same position, or the shown text and the device code drift apart.
        mlccc_Meter_HybridMode.SYMEDORVals = New Integer() {0, 1, 2}
        ' Valids has one entry per choice, all 1 here, so the three hybrid choices are treated
        ' alike by whatever consults it. Its length has to stay at three to match SYMEDORVals and
        ' the choice arrays.
        mlccc_Meter_HybridMode.Valids = New Integer() {1, 1, 1}

        ' The "(%)" unit is part of the literal itself. Nothing in this method appends units, so a
        ' property shows a unit only if its own string contains one.
        mlCap_Meter_HybridSwitchover.En = "Hybrid TT Amplitude (%)"
        mlCap_Meter_HybridSwitchover.De = "Hybrid TT Amplitude (%)"
        mlCap_Meter_HybridSwitchover.Fr = "Hybrid TT Amplitude (%)"
        mlCap_Meter_HybridSwitchover.Sp = "Hybrid TT Amplitude (%)"
        mlCap_Meter_HybridSwitchover.Jp = "Hybrid TT Amplitude (%)"
        mlCap_Meter_HybridSwitchover.Ru = "Hybrid TT Amplitude (%)"
        mlCap_Meter_HybridSwitchover.Cs = "混合 TT 波幅 (%)"
        mlCap_Meter_HybridSwitchover.Kr = "하이브리드 TT 진폭(%)"
        mlCap_Meter_HybridSwitchover.Pg = "Hybrid TT Amplitude (%)"
        mlCap_Meter_HybridSwitchover.It = "Hybrid TT Amplitude (%)"
        mlCap_Meter_HybridSwitchover.Du = "Hybrid TT Amplitude (%)"
        mlCap_Meter_HybridSwitchover.Sw = "Hybrid TT Amplitude (%)"
        mlCap_Meter_HybridSwitchover.Nw = "Hybrid TT Amplitude (%)"
        mlCap_Meter_HybridSwitchover.Pl = "Hybrydowa amplituda TT (%)"

        ' The reset and unlock captions are separate fields with no link between them here. This
        ' method sets only their text, not any rule tying the unlock check to the reset.
        mlCap_Meter_TotalReset.En = "Reset Totalizer"
        mlCap_Meter_TotalReset.De = "Zähler zurücksetzen"
        mlCap_Meter_TotalReset.Fr = "Réinitialiser le totaliseur"
        mlCap_Meter_TotalReset.Sp = "Reiniciar el totalizador"
        mlCap_Meter_TotalReset.Jp = "積算計リセット"
        mlCap_Meter_TotalReset.Ru = "Сброс сумматора"
        mlCap_Meter_TotalReset.Cs = "重设加法计算器"
        mlCap_Meter_TotalReset.Kr = "적산계 재설정"
        mlCap_Meter_TotalReset.Pg = "Reiniciar totalizador"
        mlCap_Meter_TotalReset.It = "Reset totalizzatore"
        mlCap_Meter_TotalReset.Du = "Teller resetten"
        mlCap_Meter_TotalReset.Sw = "Nollställning Summering"
        mlCap_Meter_TotalReset.Nw = "Tilbakestill summerer"
        mlCap_Meter_TotalReset.Pl = "Zresetuj licznik"

        mlCap_Meter_UnlockTotalReset.En = "Check to Unlock Total Reset"
        mlCap_Meter_UnlockTotalReset.De = "Markieren, um vollständiges Zurücksetzen zu entsperren"
        mlCap_Meter_UnlockTotalReset.Fr = "Cocher pour déverrouiller la réinitialisation du total"
        mlCap_Meter_UnlockTotalReset.Sp = "Marcar para desbloquear el reinicio total"
        mlCap_Meter_UnlockTotalReset.Jp = "積算計リセット(確認）"
        mlCap_Meter_UnlockTotalReset.Ru = "Разбл сброс суммы"
        mlCap_Meter_UnlockTotalReset.Cs = "检查以解锁总数重设"
        mlCap_Meter_UnlockTotalReset.Kr = "전체 재설정을 잠그려면 선택"
        mlCap_Meter_UnlockTotalReset.Pg = "Selecione para Desbloquear reiniciar totalizador"
        mlCap_Meter_UnlockTotalReset.It = "Spuntare per sbloccare reset totalizzatore"
        mlCap_Meter_UnlockTotalReset.Du = "Aanvinken om volledige reset te ontgrendelen"
        mlCap_Meter_UnlockTotalReset.Sw = "Markera för att låsa upp Nollställning Summering"
        mlCap_Meter_UnlockTotalReset.Nw = "Marker for å låse opp total tilbakestilling"
        mlCap_Meter_UnlockTotalReset.Pl = "Zaznacz, by odblokować resetowanie wartości całkowitej"

        ' Energy captions are filled by this same method, even though its name mentions the meter.
        ' A search for where they are set should include Set_Strings_METER.
        mlCap_Energy_ReverseRTD.En = "Swap RTDs"
        mlCap_Energy_ReverseRTD.De = "RTDs wechseln"
        mlCap_Energy_ReverseRTD.Fr = "Échanger les RTD"
        mlCap_Energy_ReverseRTD.Sp = "Cambiar RTD"
        mlCap_Energy_ReverseRTD.Jp = "RTDを交換する"
        mlCap_Energy_ReverseRTD.Ru = "Поменять ТС"
        mlCap_Energy_ReverseRTD.Cs = "交换 RTD"
        mlCap_Energy_ReverseRTD.Kr = "RTD 대체"
        mlCap_Energy_ReverseRTD.Pg = "Trocar termoresistências"
        mlCap_Energy_ReverseRTD.It = "Scambia RTD"
        mlCap_Energy_ReverseRTD.Du = "Weerstandsthermometers vervangen"
        mlCap_Energy_ReverseRTD.Sw = "Byt RTDs"
        mlCap_Energy_ReverseRTD.Nw = "Bytt om RTD-er"
        mlCap_Energy_ReverseRTD.Pl = "Zamiana RTD"

        mlCap_Energy_Enable.En = "Enable Energy Measurement"
        mlCap_Energy_Enable.De = "Energiemessung aktivieren"
        mlCap_Energy_Enable.Fr = "Activer la mesure énergétique"
        mlCap_Energy_Enable.Sp = "Activar la medición de energía"
        mlCap_Energy_Enable.Jp = "エネルギー測定を可能にする"
        mlCap_Energy_Enable.Ru = "Вкл. замер энергии"
        mlCap_Energy_Enable.Cs = "启用能量测量"
        mlCap_Energy_Enable.Kr = "에너지 측정 활성화"
        mlCap_Energy_Enable.Pg = "Activar medição de energia"
        mlCap_Energy_Enable.It = "Abilita misurazione energia"
        mlCap_Energy_Enable.Du = "Energiemeting activeren"
        mlCap_Energy_Enable.Sw = "Tillåt Energi Mätning"
        mlCap_Energy_Enable.Nw = "Aktiver energimåling"
        mlCap_Energy_Enable.Pl = "Włącz pomiar energii"

        ' The Min and Max limit captions are set in separate blocks. Each holds only label text,
        ' with no numeric limit or unit stored alongside it.
        mlCap_Cutoff_FlowLimits_Min.En = "Min Limit"
        mlCap_Cutoff_FlowLimits_Min.De = "Min. Grenzwert"
        mlCap_Cutoff_FlowLimits_Min.Fr = "Limite min."
        mlCap_Cutoff_FlowLimits_Min.Sp = "Límite mínimo"
        mlCap_Cutoff_FlowLimits_Min.Jp = "下限流量"
        mlCap_Cutoff_FlowLimits_Min.Ru = "Мин. предел"
        mlCap_Cutoff_FlowLimits_Min.Cs = "最低限制"
        mlCap_Cutoff_FlowLimits_Min.Kr = "최소 제한"
        mlCap_Cutoff_FlowLimits_Min.Pg = "Limite mínimo"
        mlCap_Cutoff_FlowLimits_Min.It = "Limite min"
        mlCap_Cutoff_FlowLimits_Min.Du = "Min. grenswaarde"
        mlCap_Cutoff_FlowLimits_Min.Sw = "Min Gränsvärde"
        mlCap_Cutoff_FlowLimits_Min.Nw = "Minste grense"
        mlCap_Cutoff_FlowLimits_Min.Pl = "Min Limit"

        mlCap_Cutoff_FlowLimits_Max.En = "Max Limit"
        mlCap_Cutoff_FlowLimits_Max.De = "Max. Grenzwert"
        mlCap_Cutoff_FlowLimits_Max.Fr = "Limite max."
        mlCap_Cutoff_FlowLimits_Max.Sp = "Límite máximo"
        mlCap_Cutoff_FlowLimits_Max.Jp = "上限流量"
        mlCap_Cutoff_FlowLimits_Max.Ru = "Макс. предел"
        mlCap_Cutoff_FlowLimits_Max.Cs = "最高限制"
        mlCap_Cutoff_FlowLimits_Max.Kr = "최대 제한"
        mlCap_Cutoff_FlowLimits_Max.Pg = "Limite máximo"
        mlCap_Cutoff_FlowLimits_Max.It = "Limite max"
        mlCap_Cutoff_FlowLimits_Max.Du = "Max. grenswaarde"
        mlCap_Cutoff_FlowLimits_Max.Sw = "Max Gränsvärde"
        mlCap_Cutoff_FlowLimits_Max.Nw = "Maksimal grense"
        mlCap_Cutoff_FlowLimits_Max.Pl = "Maks. Limit"

        ' Low Flow Limit and Substitute Flow are plain captions. Unlike the mlccc_ fields, they
        ' get no SYMEDORVals or Valids, because they hold a single string per property rather than
        ' a list of choices.
        mlCap_Cutoff_FlowLimits_Low.En = "Low Flow Limit"
        mlCap_Cutoff_FlowLimits_Low.De = "Unterer Durchflussgrenzwert"
        mlCap_Cutoff_FlowLimits_Low.Fr = "Limite de débit faible"
        mlCap_Cutoff_FlowLimits_Low.Sp = "Límite de bajo caudal"
        mlCap_Cutoff_FlowLimits_Low.Jp = "低流量カット"
        mlCap_Cutoff_FlowLimits_Low.Ru = "Предел отсечки"
        mlCap_Cutoff_FlowLimits_Low.Cs = "低流量限制"
        mlCap_Cutoff_FlowLimits_Low.Kr = "낮은 흐름 제한"
        mlCap_Cutoff_FlowLimits_Low.Pg = "Limite de fluxo baixo"
        mlCap_Cutoff_FlowLimits_Low.It = "Limite inferiore flusso"
        mlCap_Cutoff_FlowLimits_Low.Du = "Grenswaarde laag debiet"
        mlCap_Cutoff_FlowLimits_Low.Sw = "Lågflödes gränsvärde"
        mlCap_Cutoff_FlowLimits_Low.Nw = "Lav mengde grense"
        mlCap_Cutoff_FlowLimits_Low.Pl = "Limit niskiego przepływu"

        mlCap_Cutoff_FlowLimits_Substitute.En = "Substitute Flow"
        mlCap_Cutoff_FlowLimits_Substitute.De = "Substitute Flow"
        mlCap_Cutoff_FlowLimits_Substitute.Fr = "Substitute Flow"
        mlCap_Cutoff_FlowLimits_Substitute.Sp = "Substitute Flow"
        mlCap_Cutoff_FlowLimits_Substitute.Jp = "流れを置き換える"
        mlCap_Cutoff_FlowLimits_Substitute.Ru = "Substitute Flow"
        mlCap_Cutoff_FlowLimits_Substitute.Cs = "替代流"
        mlCap_Cutoff_FlowLimits_Substitute.Kr = "대체 흐름"
        mlCap_Cutoff_FlowLimits_Substitute.Pg = "Substitute Flow"
        mlCap_Cutoff_FlowLimits_Substitute.It = "Substitute Flow"
        mlCap_Cutoff_FlowLimits_Substitute.Du = "Substitute Flow"
        mlCap_Cutoff_FlowLimits_Substitute.Sw = "Substitute Flow"
        mlCap_Cutoff_FlowLimits_Substitute.Nw = "Substitute Flow"
        mlCap_Cutoff_FlowLimits_Substitute.Pl = "Przepływ zastępczy"

        ' mlCap_Filter_Mode is the caption and mlccc_Filter_Method is the choice list. Because
        ' their suffixes differ, renaming one does not carry over to the other, and a search by
        ' one name misses the other.
        mlCap_Filter_Mode.En = "Filter Method"
        mlCap_Filter_Mode.De = "Filtermethode"
        mlCap_Filter_Mode.Fr = "Méthode de filtrage"
        mlCap_Filter_Mode.Sp = "Método de filtrado"
        mlCap_Filter_Mode.Jp = "フィルター種類"
        mlCap_Filter_Mode.Ru = "Метод фильтрации"
        mlCap_Filter_Mode.Cs = "过滤方法"
        mlCap_Filter_Mode.Kr = "필터 방법"
        mlCap_Filter_Mode.Pg = "Método de filtragem"
        mlCap_Filter_Mode.It = "Modo  filtro"
        mlCap_Filter_Mode.Du = "Filtermethode"
        mlCap_Filter_Mode.Sw = "Filtreringsmetod"
        mlCap_Filter_Mode.Nw = "Filtermetode"
        mlCap_Filter_Mode.Pl = "Metoda filtrowania"

        ' Every property here gets a three-entry array, matching the three codes set below. Adding
        ' a fourth filter method needs a new entry in all fourteen arrays, plus a matching
        ' position in SYMEDORVals and Valids.
        mlccc_Filter_Method.En = New String() {"None", "Simple", "Adaptive"}
        mlccc_Filter_Method.De = New String() {"Keine", "Standard", "Adaptiv"}
        mlccc_Filter_Method.Fr = New String() {"Aucune", "Basique", "Adaptative"}
        mlccc_Filter_Method.Sp = New String() {"Ninguno", "Avanzado", "Adaptativo"}
        mlccc_Filter_Method.Jp = New String() {"なし", "シンプルな", "適応"}
        mlccc_Filter_Method.Ru = New String() {"Отсутствует", "Базовый", "Опции"}
        mlccc_Filter_Method.Cs = New String() {"无", "简单", "适应"}
        mlccc_Filter_Method.Kr = New String() {"없음", "단순", "적응"}
        mlccc_Filter_Method.Pg = New String() {"Nenhum", "Básico", "Adaptável"}
        mlccc_Filter_Method.It = New String() {"Nessuno", "Avanzato", "Regelbaar"}
        mlccc_Filter_Method.Du = New String() {"Geen", "Basis", "Adaptive"}
        mlccc_Filter_Method.Sw = New String() {"Ingen", "Enkel", "Anpassad"}
        mlccc_Filter_Method.Nw = New String() {"Ingen", "Grunnleggende", "Adaptiv"}
        mlccc_Filter_Method.Pl = New String() {"Brak", "Prosty", "Adaptacyjny"}

        ' Index 0 "None" pairs with code 0, index 1 "Simple" with code 1, and index 2 "Adaptive"
        ' with code 2. For example, a De selection of "Adaptiv" sits at index 2, so the code read
        ' at that same index is 2.
        mlccc_Filter_Method.SYMEDORVals = New Integer() {0, 1, 2}
        ' All three entries are 1, as in the hybrid mode list, so Valids does not set any filter
        ' choice apart from the others.
        mlccc_Filter_Method.Valids = New Integer() {1, 1, 1}

        ' Damping carries no unit suffix in any property, unlike Sensitivity and Hysteresis below,
        ' so its caption gives no hint of the value's scale.
        mlCap_Filter_Damping.En = "Damping"
        mlCap_Filter_Damping.De = "Dämpfung"
        mlCap_Filter_Damping.Fr = "Amortissement"
        mlCap_Filter_Damping.Sp = "Amortiguación"
        mlCap_Filter_Damping.Jp = "ダンピング"
        mlCap_Filter_Damping.Ru = "Демпфирование"
        mlCap_Filter_Damping.Cs = "阻尼"
        mlCap_Filter_Damping.Kr = "감폭"
        mlCap_Filter_Damping.Pg = "Amortecimento"
        mlCap_Filter_Damping.It = "Damping"
        mlCap_Filter_Damping.Du = "Demping"
        mlCap_Filter_Damping.Sw = "Dämpning"
        mlCap_Filter_Damping.Nw = "Demping"
        mlCap_Filter_Damping.Pl = "Tłumienie"

        ' Sensitivity and Hysteresis carry "(%)" in most properties, so the text tells the reader
        ' the number is a percentage. The method stores no range or scale for the value itself.
        mlCap_Filter_Sensitivity.En = "Sensitivity (%)"
        mlCap_Filter_Sensitivity.De = "Empfindlichkeit (%)"
        mlCap_Filter_Sensitivity.Fr = "Sensibilité (%)"
        mlCap_Filter_Sensitivity.Sp = "Sensibilidad (%)"
        mlCap_Filter_Sensitivity.Jp = "感度"
        mlCap_Filter_Sensitivity.Ru = "Чувствительность (%)"
        mlCap_Filter_Sensitivity.Cs = "灵敏度 (%)"
        mlCap_Filter_Sensitivity.Kr = "민감도 (%)"
        mlCap_Filter_Sensitivity.Pg = "Sensibilidade (%)"
        mlCap_Filter_Sensitivity.It = "Sensibilità (%)"
        mlCap_Filter_Sensitivity.Du = "Gevoeligheid (%)"
        mlCap_Filter_Sensitivity.Sw = "Känslighet (%)"
        mlCap_Filter_Sensitivity.Nw = "Følsomhet (%)"
        mlCap_Filter_Sensitivity.Pl = "Czułość (%)"

        ' Bad Data Rejection has a caption here but no choice list, so any options it offers are
        ' not defined by this method.
        mlCap_Filter_BadDataReject.En = "Bad Data Rejection"
        mlCap_Filter_BadDataReject.De = "Unterdrückung ungültiger Daten"
        mlCap_Filter_BadDataReject.Fr = "Rejet des données erronées"
        mlCap_Filter_BadDataReject.Sp = "Rechazo de datos incorrectos"
        mlCap_Filter_BadDataReject.Jp = "不良データの除去"
        mlCap_Filter_BadDataReject.Ru = "Отброс ошиб. данных"
        mlCap_Filter_BadDataReject.Cs = "不良数据拒绝"
        mlCap_Filter_BadDataReject.Kr = "불량 데이터 거부"
        mlCap_Filter_BadDataReject.Pg = "Rejeição de dados corrompidos"
        mlCap_Filter_BadDataReject.It = "Rifiuto dati non validi"
        mlCap_Filter_BadDataReject.Du = "Verwerping foute gegevens"
        mlCap_Filter_BadDataReject.Sw = "Bad Data Avslag"
        mlCap_Filter_BadDataReject.Nw = "Avvising av dårlig data"
        mlCap_Filter_BadDataReject.Pl = "Odrzucanie nieprawidłowych danych"

        ' This is the last block. After it, every caption and choice field the method touches
        ' holds the values shown, and the method returns with no further work.
        mlCap_Filter_Hysteresis.En = "Hysteresis (%)"
        mlCap_Filter_Hysteresis.De = "Hysterese (%)"
        mlCap_Filter_Hysteresis.Fr = "Hystérésis (%)"
        mlCap_Filter_Hysteresis.Sp = "Histéresis (%)"
        mlCap_Filter_Hysteresis.Jp = "ヒステレシス"
        mlCap_Filter_Hysteresis.Ru = "Гистерезис (%)"
        mlCap_Filter_Hysteresis.Cs = "磁滞 (%)"
        mlCap_Filter_Hysteresis.Kr = "자기 이력 (%)"
        mlCap_Filter_Hysteresis.Pg = "Histerese (%)"
        mlCap_Filter_Hysteresis.It = "Isteresi (%)"
        mlCap_Filter_Hysteresis.Du = "Hysterese (%)"
        mlCap_Filter_Hysteresis.Sw = "Hysteres (%)"
        mlCap_Filter_Hysteresis.Nw = "Hysterese (%)"
        mlCap_Filter_Hysteresis.Pl = "Histereza (%)"

    End Sub

End Class
