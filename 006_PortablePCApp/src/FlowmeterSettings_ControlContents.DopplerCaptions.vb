' Fills the Doppler settings' per-language captions and option lists by writing into fields this
' partial class shares with its other parts, so any member that reads these fields sees the text
' set here. Set_Strings_DOP assigns fourteen language slots, En through Pl, for each caption in
' the same order every time. For the two choice lists, transducer model and sample rate, it also
' sets a SYMEDORVals array and a Valids array whose positions line up with the option strings. The
' fudge-factor caption is not written out here but read from mlCap_TT_FudgeFactor, so those TT
' captions must already hold text when this method runs.
Partial Public Class FlowmeterSettings_ControlContents


    ''' <summary>
    ''' Takes no input and returns nothing; its whole effect is the assignments below. Each setting
    ''' is handled the same way: its caption first, then, for list settings, the per-language option
    ''' arrays followed by SYMEDORVals and Valids. All fourteen slots are written in one fixed
    ''' sequence, so a new setting needs all fourteen lines. A slot that is left out keeps whatever
    ''' value it held before this call.
    ''' </summary>
    Private Sub Set_Strings_DOP()
        ' Caption shown for the transducer-model list that follows. Only text is set in this
        ' block; the values that go with each model come from the arrays after the fourteen option
        ' lists.
        mlCap_Dop_Transducers.En = "Doppler Transducer"
        mlCap_Dop_Transducers.De = "Doppler-Sensor"
        mlCap_Dop_Transducers.Fr = "Transducteur Doppler"
        mlCap_Dop_Transducers.Sp = "Transductores doppler"
        mlCap_Dop_Transducers.Jp = "トランスデューサ"
        mlCap_Dop_Transducers.Ru = "УЗП для ДР"
        mlCap_Dop_Transducers.Cs = "多普勒传感器"
        mlCap_Dop_Transducers.Kr = "도플러 변환기"
        mlCap_Dop_Transducers.Pg = "Transdutores Doppler"
        mlCap_Dop_Transducers.It = "Trasduttori Doppler"
        mlCap_Dop_Transducers.Du = "Doppler-transducers"
        mlCap_Dop_Transducers.Sw = "Dopplersensorer"
        mlCap_Dop_Transducers.Nw = "Doppler transdusere"
        mlCap_Dop_Transducers.Pl = "Przetwornik Dopplera"

        ' The transducer names stay the same in every language, but each language still gets its
        ' own array. Each array literal builds a new array, so changing one language's list at run
        ' time leaves the others alone. Every list must keep the same six entries in the same
        ' order, because position i here lines up with SYMEDORVals(i) and Valids(i).
        mlccc_DOP_TransducerModel.En = {"Custom (Angle)",
                                           "DT9: 1 ... 60 in. (25 ... 1524 mm)",
                                           "DP7",
                                           "DT90x",
                                           "D1",
                                           "B1"}
        ' Each language's list repeats the six En entries word for word. No array refers to
        ' another, so renaming or adding a model means editing all fourteen arrays the same way
        ' and keeping the index order intact.
        mlccc_DOP_TransducerModel.De = {"Custom (Angle)",
                                           "DT9: 1 ... 60 in. (25 ... 1524 mm)",
                                           "DP7",
                                           "DT90x",
                                           "D1",
                                           "B1"}
        mlccc_DOP_TransducerModel.Fr = {"Custom (Angle)",
                                           "DT9: 1 ... 60 in. (25 ... 1524 mm)",
                                           "DP7",
                                           "DT90x",
                                           "D1",
                                           "B1"}
        mlccc_DOP_TransducerModel.Sp = {"Custom (Angle)",
                                           "DT9: 1 ... 60 in. (25 ... 1524 mm)",
                                           "DP7",
                                           "DT90x",
                                           "D1",
                                           "B1"}
        mlccc_DOP_TransducerModel.Jp = {"Custom (Angle)",
                                           "DT9: 1 ... 60 in. (25 ... 1524 mm)",
                                           "DP7",
                                           "DT90x",
                                           "D1",
                                           "B1"}
        mlccc_DOP_TransducerModel.Ru = {"Custom (Angle)",
                                           "DT9: 1 ... 60 in. (25 ... 1524 mm)",
                                           "DP7",
                                           "DT90x",
                                           "D1",
                                           "B1"}
        mlccc_DOP_TransducerModel.Cs = {"Custom (Angle)",
                                           "DT9: 1 ... 60 in. (25 ... 1524 mm)",
                                           "DP7",
                                           "DT90x",
                                           "D1",
                                           "B1"}
        mlccc_DOP_TransducerModel.Kr = {"Custom (Angle)",
                                           "DT9: 1 ... 60 in. (25 ... 1524 mm)",
                                           "DP7",
                                           "DT90x",
                                           "D1",
                                           "B1"}
        mlccc_DOP_TransducerModel.Pg = {"Custom (Angle)",
                                           "DT9: 1 ... 60 in. (25 ... 1524 mm)",
                                           "DP7",
                                           "DT90x",
                                           "D1",
                                           "B1"}
        mlccc_DOP_TransducerModel.It = {"Custom (Angle)",
                                           "DT9: 1 ... 60 in. (25 ... 1524 mm)",
                                           "DP7",
                                           "DT90x",
                                           "D1",
                                           "B1"}
        mlccc_DOP_TransducerModel.Du = {"Custom (Angle)",
                                           "DT9: 1 ... 60 in. (25 ... 1524 mm)",
                                           "DP7",
                                           "DT90x",
                                           "D1",
                                           "B1"}
        mlccc_DOP_TransducerModel.Sw = {"Custom (Angle)",
                                           "DT9: 1 ... 60 in. (25 ... 1524 mm)",
                                           "DP7",
                                           "DT90x",
                                           "D1",
                                           "B1"}
        mlccc_DOP_TransducerModel.Nw = {"Custom (Angle)",
                                           "DT9: 1 ... 60 in. (25 ... 1524 mm)",
                                           "DP7",
                                           "DT90x",
                                           "D1",
                                           "B1"}
        mlccc_DOP_TransducerModel.Pl = {"Custom (Angle)",
                                           "DT9: 1 ... 60 in. (25 ... 1524 mm)",
                                           "DP7",
                                           "DT90x",
                                           "D1",
                                           "B1"}
        ' Maps list position to value, and here each value equals its index: picking DP7 at index
        ' 2 yields 2, and B1 at index 5 yields 5. If an entry is inserted in the middle of the
        ' string lists, these numbers do not move with it. The inserted entry would take over its
        ' neighbour's number, and SYMEDORVals would be one element short of the lists.
        mlccc_DOP_TransducerModel.SYMEDORVals = {0, 1, 2, 3, 4, 5}
        ' Per-entry flag, in the same order as SYMEDORVals. Only index 1, the DT9 entry, is set to 1;
        ' the other five are 0. Keep the length at six when entries change.
        mlccc_DOP_TransducerModel.Valids = {0, 1, 0, 0, 0, 0}

        ' Caption for the transmit-frequency setting. This method attaches no option list,
        ' SYMEDORVals or Valids to it, so it is a caption only.
        mlCap_Dop_TxFreq.En = "Doppler Tx Freq (kHz)"
        mlCap_Dop_TxFreq.De = "Doppler-Übertragungsfrequenz (kHz)"
        mlCap_Dop_TxFreq.Fr = "Fréquence de transmission Doppler (kHz)"
        mlCap_Dop_TxFreq.Sp = "Frecuencia de transmisión de doppler (kHz)"
        mlCap_Dop_TxFreq.Jp = "ドップラーTx周波数 (kHz)"
        mlCap_Dop_TxFreq.Ru = "Частота передачи в ДР (kHz)"
        mlCap_Dop_TxFreq.Cs = "多普勒 Tx 频率 (KHz)"
        mlCap_Dop_TxFreq.Kr = "도플러 Tx 주파수 (KHz)"
        mlCap_Dop_TxFreq.Pg = "Frequência de transmissão Doppler (kHz)"
        mlCap_Dop_TxFreq.It = "Frequenza trasmissione Doppler (kHz)"
        mlCap_Dop_TxFreq.Du = "Doppler-overdrachtsfrequentie (kHz)"
        mlCap_Dop_TxFreq.Sw = "Doppler Transmit Frequency (kHz)"
        mlCap_Dop_TxFreq.Nw = "Overføringsfrekvens for doppler (kHz)"
        mlCap_Dop_TxFreq.Pl = "Doppler Częst. Tx (kHz)"

        ' Caption for the angle setting. Its wording matches the "Custom (Angle)" entry at index 0
        ' of the transducer list, which is the only model name here that mentions an angle.
        mlCap_Dop_CustomAngle.En = "Custom Transducer Angle (deg)"
        mlCap_Dop_CustomAngle.De = "Benutzerdef. Sensor-Winkel (deg)"
        mlCap_Dop_CustomAngle.Fr = "Angler de transducteur personnalisé (deg)"
        mlCap_Dop_CustomAngle.Sp = "Personalizar ángulo del transductor (deg)"
        mlCap_Dop_CustomAngle.Jp = "トランスデューサ角度 (度)"
        mlCap_Dop_CustomAngle.Ru = "Угол ввода УЗС  (deg)"
        mlCap_Dop_CustomAngle.Cs = "自定义传感器角度 (deg)"
        mlCap_Dop_CustomAngle.Kr = "사용자 정의 변환기 각도 (deg)"
        mlCap_Dop_CustomAngle.Pg = "Personalizar ângulo de transdutor (deg)"
        mlCap_Dop_CustomAngle.It = "Angolo trasduttore personalizzato (deg)"
        mlCap_Dop_CustomAngle.Du = "Aangepaste transducerrenhoek (deg)"
        mlCap_Dop_CustomAngle.Sw = "Custom Transducer Angle (deg)"
        mlCap_Dop_CustomAngle.Nw = "Egendefinert transduservinkel (deg)"
        mlCap_Dop_CustomAngle.Pl = "Niestandardowy kąt przetwornika (deg)"

        ' Caption for the sample-rate list below. The caption field is named DeciRate while the
        ' list field is named SampleRate, so a search for this setting needs both names.
        mlCap_Dop_DeciRate.En = "Doppler Sample Rate Control"
        mlCap_Dop_DeciRate.De = "Abtastratensteuerung"
        mlCap_Dop_DeciRate.Fr = "Contrôle de taux d'échantillonnage"
        mlCap_Dop_DeciRate.Sp = "Control de velocidad de muestreo"
        mlCap_Dop_DeciRate.Jp = "ドップラーサンプリング率"
        mlCap_Dop_DeciRate.Ru = "Контроль ч-ты опроса"
        mlCap_Dop_DeciRate.Cs = "多普勒采样率控制"
        mlCap_Dop_DeciRate.Kr = "도플러 샘플 비율 컨트롤"
        mlCap_Dop_DeciRate.Pg = "Controle de taxa de amostragem"
        mlCap_Dop_DeciRate.It = "Controllo portata campione"
        mlCap_Dop_DeciRate.Du = "Regelaar steekproeftempo"
        mlCap_Dop_DeciRate.Sw = "Doppler Sample Rate Control"
        mlCap_Dop_DeciRate.Nw = "Eksempel på hastighetskontroll"
        mlCap_Dop_DeciRate.Pl = "Częstotliwość kontroli próbki Dopplera"

        ' There are five sample-rate choices in every language, always in this order: automatic,
        ' full, high, medium, low. Some languages translate only the last four entries. Position,
        ' not wording, is what lines up with SYMEDORVals and Valids below, so a translation can change
        ' freely as long as the order stays.
        mlccc_DOP_SampleRate.En = {"Automatic",
                                           "Full Rate",
                                           "Hi Speed",
                                           "Med Speed",
                                           "Lo Speed"}
        ' From here on, each language's list differs only in wording; all of them keep five
        ' entries in the order automatic, full, high, medium, low.
        mlccc_DOP_SampleRate.De = {"Automatic",
                                           "Voll",
                                           "Hoch",
                                           "Mittel",
                                           "Gering"}
        mlccc_DOP_SampleRate.Fr = {"Automatic",
                                           "Plein",
                                           "Élevé",
                                           "Moyen",
                                           "Faible"}
        mlccc_DOP_SampleRate.Sp = {"Automatic",
                                           "Completo",
                                           "Alto",
                                           "Intermedio",
                                           "Bajo"}
        ' Jp, Cs, Kr and Pl translate the first entry as well as the other four. Ru and Sw reuse
        ' the En list unchanged, so their entries match En one for one.
        mlccc_DOP_SampleRate.Jp = {"オートマチック",
                                           "全",
                                           "高く",
                                           "並",
                                           "低置"}
        mlccc_DOP_SampleRate.Ru = {"Automatic",
                                           "Full Rate",
                                           "Hi Speed",
                                           "Med Speed",
                                           "Lo Speed"}
        mlccc_DOP_SampleRate.Cs = {"自动",
                                           "全速率",
                                           "高速",
                                           "中速",
                                           "低速"}
        mlccc_DOP_SampleRate.Kr = {"자동",
                                           "전체 비율",
                                           "높은 속도",
                                           "중간 속도",
                                           "낮은 속도"}
        mlccc_DOP_SampleRate.Pg = {"Automatic",
                                           "Pleno",
                                           "Alto",
                                           "Médio",
                                           "Baixo"}
        mlccc_DOP_SampleRate.It = {"Automatic",
                                           "Piena",
                                           "Alta",
                                           "Media",
                                           "Bassa"}
        mlccc_DOP_SampleRate.Du = {"Automatic",
                                           "Volledig",
                                           "Hoog",
                                           "Gemiddeld",
                                           "Laag"}
        mlccc_DOP_SampleRate.Sw = {"Automatic",
                                           "Full Rate",
                                           "Hi Speed",
                                           "Med Speed",
                                           "Lo Speed"}
        mlccc_DOP_SampleRate.Nw = {"Automatic",
                                           "Full",
                                           "Høy",
                                           "Medium",
                                           "Lav"}
        mlccc_DOP_SampleRate.Pl = {"Automatyczne",
                                           "Pełny zakres",
                                           "Wys. prędkość",
                                           "Śr. prędkość",
                                           "Nis. prędkość"}
        ' Same identity mapping as the transducer list: Automatic is 0 and Lo Speed is 4, so
        ' picking Med Speed at index 3 yields 3. A sixth option would need a sixth value here, and
        ' a sixth string in every language array.
        mlccc_DOP_SampleRate.SYMEDORVals = {0, 1, 2, 3, 4}
        ' Unlike the transducer list, where only DT9 is flagged, every sample-rate entry carries
        ' flag 1. This array must stay the same length as SYMEDORVals and each option list.
        mlccc_DOP_SampleRate.Valids = {1, 1, 1, 1, 1}

        ' Every slot of this caption gets the same literal, unlike the other captions here.
        ' Setting text for it means editing each of the fourteen lines, just as for the others.
        mlCap_Dop_ManualRxGain.En = ""
        mlCap_Dop_ManualRxGain.De = ""
        mlCap_Dop_ManualRxGain.Fr = ""
        mlCap_Dop_ManualRxGain.Sp = ""
        mlCap_Dop_ManualRxGain.Jp = ""
        mlCap_Dop_ManualRxGain.Ru = ""
        mlCap_Dop_ManualRxGain.Cs = ""
        mlCap_Dop_ManualRxGain.Kr = ""
        mlCap_Dop_ManualRxGain.Pg = ""
        mlCap_Dop_ManualRxGain.It = ""
        mlCap_Dop_ManualRxGain.Du = ""
        mlCap_Dop_ManualRxGain.Sw = ""
        mlCap_Dop_ManualRxGain.Nw = ""
        mlCap_Dop_ManualRxGain.Pl = ""

        ' Caption for the automatic gain control setting. Only text is set here; no option list or
        ' value arrays go with it in this method.
        mlCap_Dop_AGCEnable.En = "Doppler AGC Gain"
        mlCap_Dop_AGCEnable.De = "Doppler - Autom. Verstärkersteuerung"
        mlCap_Dop_AGCEnable.Fr = "Contrôle de gain automatique Doppler"
        mlCap_Dop_AGCEnable.Sp = "Control automático de ganancia doppler"
        mlCap_Dop_AGCEnable.Jp = "ドップラーAGC制御"
        mlCap_Dop_AGCEnable.Ru = "АРУ в ДР"
        mlCap_Dop_AGCEnable.Cs = "多普勒 AGC 增益"
        mlCap_Dop_AGCEnable.Kr = "도플러 AGC 게인"
        mlCap_Dop_AGCEnable.Pg = "Ganho de controle automático Doppler"
        mlCap_Dop_AGCEnable.It = "Controllo guadagno Doppler automatico"
        mlCap_Dop_AGCEnable.Du = "Doppler automatische versterkingsregeling"
        mlCap_Dop_AGCEnable.Sw = "Doppler Automatic Gain Control"
        mlCap_Dop_AGCEnable.Nw = "Automatisk vektkontroll for doppler"
        mlCap_Dop_AGCEnable.Pl = "Doppler Przyrost AGC"

        ' Copies each language slot from the TT fudge-factor caption instead of holding its own
        ' text. The value read is whatever mlCap_TT_FudgeFactor holds at the moment this line
        ' runs. If the TT captions are filled after this method, these slots keep the earlier TT
        ' values until this method runs again.
        mlCap_Dop_FudgeFactor.En = mlCap_TT_FudgeFactor.En
        mlCap_Dop_FudgeFactor.De = mlCap_TT_FudgeFactor.De
        mlCap_Dop_FudgeFactor.Fr = mlCap_TT_FudgeFactor.Fr
        mlCap_Dop_FudgeFactor.Sp = mlCap_TT_FudgeFactor.Sp
        mlCap_Dop_FudgeFactor.Jp = mlCap_TT_FudgeFactor.Jp
        mlCap_Dop_FudgeFactor.Ru = mlCap_TT_FudgeFactor.Ru
        mlCap_Dop_FudgeFactor.Cs = mlCap_TT_FudgeFactor.Cs
        mlCap_Dop_FudgeFactor.Kr = mlCap_TT_FudgeFactor.Kr
        mlCap_Dop_FudgeFactor.Pg = mlCap_TT_FudgeFactor.Pg
        mlCap_Dop_FudgeFactor.It = mlCap_TT_FudgeFactor.It
        mlCap_Dop_FudgeFactor.Du = mlCap_TT_FudgeFactor.Du
        mlCap_Dop_FudgeFactor.Sw = mlCap_TT_FudgeFactor.Sw
        mlCap_Dop_FudgeFactor.Nw = mlCap_TT_FudgeFactor.Nw
        ' Pl is the last slot copied. Each slot is copied by its own line, so a slot that gains
        ' text on mlCap_TT_FudgeFactor reaches this caption only if a matching line exists here.
        mlCap_Dop_FudgeFactor.Pl = mlCap_TT_FudgeFactor.Pl

        ' Caption for the positive-flow setting. The Du slot holds the same wording as En.
        mlCap_Dop_PositiveFlow.En = "Positive Flow"
        mlCap_Dop_PositiveFlow.De = "Positiver Durchfluss"
        mlCap_Dop_PositiveFlow.Fr = "Débit positif"
        mlCap_Dop_PositiveFlow.Sp = "Caudal positivo"
        mlCap_Dop_PositiveFlow.Jp = "正方向流量"
        mlCap_Dop_PositiveFlow.Ru = "Полож. поток"
        mlCap_Dop_PositiveFlow.Cs = "正流"
        mlCap_Dop_PositiveFlow.Kr = "양수 흐름"
        mlCap_Dop_PositiveFlow.Pg = "Caudal positivo"
        mlCap_Dop_PositiveFlow.It = "Flusso positivo"
        mlCap_Dop_PositiveFlow.Du = "Positive Flow"
        mlCap_Dop_PositiveFlow.Sw = "Positivt flöde"
        mlCap_Dop_PositiveFlow.Nw = "Positiv strøm"
        mlCap_Dop_PositiveFlow.Pl = "Przepływ dodatni"

        ' Last caption set by this method, and the Jp slot reuses the En wording. Nothing after
        ' this block reads these fields, so new Doppler captions can be appended below it without
        ' changing the order of earlier steps.
        mlCap_Dop_ReynoldsCorrecting.En = "Reynolds Correcting"
        mlCap_Dop_ReynoldsCorrecting.De = "Reynolds-Korrektur"
        mlCap_Dop_ReynoldsCorrecting.Fr = "Correction de Reynolds"
        mlCap_Dop_ReynoldsCorrecting.Sp = "Corrección de Reynolds"
        mlCap_Dop_ReynoldsCorrecting.Jp = "Reynolds Correcting"
        mlCap_Dop_ReynoldsCorrecting.Ru = "Корр. на Рейнольдса"
        mlCap_Dop_ReynoldsCorrecting.Cs = "雷诺纠正"
        mlCap_Dop_ReynoldsCorrecting.Kr = "Reynolds 수정"
        mlCap_Dop_ReynoldsCorrecting.Pg = "Correção Reynolds"
        mlCap_Dop_ReynoldsCorrecting.It = "Correzione Reynolds"
        mlCap_Dop_ReynoldsCorrecting.Du = "Correctie Reynolds-getal"
        mlCap_Dop_ReynoldsCorrecting.Sw = "Reynolds Korrektion"
        mlCap_Dop_ReynoldsCorrecting.Nw = "Reynolds Korrigering"
        mlCap_Dop_ReynoldsCorrecting.Pl = "Poprawka liczby Reynoldsa"

    End Sub

End Class
