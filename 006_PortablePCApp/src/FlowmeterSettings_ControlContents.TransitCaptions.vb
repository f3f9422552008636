' Assigns the display texts for the transit-time flowmeter settings in fourteen languages, all
' inside one private routine of a partial class. Captions take one string per language property.
' Choice lists take one string array per language, plus two integer arrays that run parallel to
' them. Most steps write literals, but two kinds of step read back what was just written: eight
' language slots of the analysis-method list reuse the English array, and the Null and Offset
' click captions are taken from their finished captions, so each of those steps must stay after
' its source. Option Explicit On requires every variable to be declared before use.
Option Explicit On

Imports CPx = ValtezoTypes.ProcessUnits

Imports ClientInterfaces

Partial Public Class FlowmeterSettings_ControlContents
    Inherits ValtezoTypes.UserControlContentsClass

    ''' <summary>
    ''' Fills in the transit-time captions and choice lists for every display language. Each caption
    ''' (mlCap_) gets one string per language property: En, De, Fr, Sp, Jp, Ru, Cs, Kr, Pg, It, Du,
    ''' Sw, Nw and Pl. Each choice list (mlccc_) gets one string array per language, plus SYMEDORVals
    ''' and Valids. For a given list, position i in every language array lines up with SYMEDORVals(i)
    ''' and Valids(i), so all of those arrays must keep the same length and order.
    ''' </summary>
    Private Sub Set_Strings_TT()

        ' The En, Jp, Ru, Cs, Kr and Pl arrays are translated; the other languages carry the English
        ' list. Each holds seven entries to match the seven codes and flags below.
        mlccc_TT_AnalysisMethod.En = {"Automatic", "Harmonic 2SinPH", "Harmonic EnvPH", "Harmonic NoPH", _
                                            "Correlation MaxPH", "Correlation EnvPH", "Correlation NoPH"}
        ' Jp keeps the Latin method codes such as 2SinPH and EnvPH and translates only the leading
        ' word, so each entry can be matched to the English entry at the same position by its
        ' suffix.
        mlccc_TT_AnalysisMethod.Jp = {"自動", "高調波 2SinPH", "高調波 EnvPH", "高調波 NoPH", _
                                            "相関 MaxPH", "相関 EnvPH", "相関 NoPH"}
        ' Ru keeps the English "Automatic" at position 0 and folds the PH suffixes into phrases,
        ' but it still holds seven entries. When checking alignment with the integer arrays, count
        ' the entries rather than matching the wording.
        mlccc_TT_AnalysisMethod.Ru = {"Automatic", "Выброс гармоники 2Sin", "Выброс гармоники Env", "Нет выброса гармоники", _
                                            "Выброс корреляции Max", "Выброс корреляции Env", "Нет выброса корреляции"}
        ' Cs, like Jp, Kr and Pl, keeps the method codes in Latin letters, which makes a
        ' position-by-position check against En straightforward.
        mlccc_TT_AnalysisMethod.Cs = {"自动", "谐波 2SinPH", "谐波 EnvPH", "谐波 NoPH", _
                                            "相关性 MaxPH", "相关性 EnvPH", "相关性 NoPH"}
        mlccc_TT_AnalysisMethod.Kr = {"자동", "고조파 2SinPH", "고조파 EnvPH", "고조파 NoPH", _
                                            "상호 MaxPH", "상호 EnvPH", "상호 NoPH"}
        ' Pl is the last language with its own array; every language assigned after this line
        ' reuses En.
        mlccc_TT_AnalysisMethod.Pl = {"Automatyczne", "Harmoniczne 2SinPH", "Harmoniczne EnvPH", "Harmoniczne NoPH", _
                                            "Korelacja MaxPH", "Korelacja EnvPH", "Korelacja NoPH"}
        ' In VB.NET an array is a reference type, so this line and the next seven make De, Fr, Sp,
        ' Pg, It, Du, Sw and Nw point to the same array object as En instead of to copies. Editing
        ' an element of En afterward shows up in all nine languages. Assigning a new array to En
        ' afterward would leave these eight on the old one, which is why they are set only after
        ' En is filled.
        mlccc_TT_AnalysisMethod.De = mlccc_TT_AnalysisMethod.En
        mlccc_TT_AnalysisMethod.Fr = mlccc_TT_AnalysisMethod.En
        mlccc_TT_AnalysisMethod.Sp = mlccc_TT_AnalysisMethod.En
        mlccc_TT_AnalysisMethod.Pg = mlccc_TT_AnalysisMethod.En
        mlccc_TT_AnalysisMethod.It = mlccc_TT_AnalysisMethod.En
        mlccc_TT_AnalysisMethod.Du = mlccc_TT_AnalysisMethod.En
        mlccc_TT_AnalysisMethod.Sw = mlccc_TT_AnalysisMethod.En
        ' This completes the shared slots: nine languages now use one array, and five (Jp, Ru, Cs,
        ' Kr, Pl) hold their own.
        mlccc_TT_AnalysisMethod.Nw = mlccc_TT_AnalysisMethod.En
        ' SYMEDORVals gives the value code for each position, and here each code equals its position.
        ' For example, "Correlation MaxPH" sits at position 4 and carries code 4. Adding a choice
        ' means appending to every language array and to both integer arrays.
        mlccc_TT_AnalysisMethod.SYMEDORVals = New Integer() {0, 1, 2, 3, 4, 5, 6}
        ' Every position here carries 1 except position 1, "Harmonic 2SinPH", which carries 0.
        ' Position 0, "Automatic", is flagged 1.
        mlccc_TT_AnalysisMethod.Valids = New Integer() {1, 0, 1, 1, 1, 1, 1}

        ' Each caption from here on is a single string per language, with no codes or flags, so
        ' its fourteen lines can be edited independently of one another and of the choice lists.
        mlCap_TT_TransducerModel.En = "Transducer"
        mlCap_TT_TransducerModel.De = "Sensor"
        mlCap_TT_TransducerModel.Fr = "Transducteur"
        mlCap_TT_TransducerModel.Sp = "Transductores"
        mlCap_TT_TransducerModel.Jp = "トランスデューサ"
        ' Ru uses the abbreviation УЗП here, and the same abbreviation recurs in the mount and
        ' spacing captions below.
        mlCap_TT_TransducerModel.Ru = "УЗП"
        mlCap_TT_TransducerModel.Cs = "传感器"
        mlCap_TT_TransducerModel.Kr = "변환기"
        mlCap_TT_TransducerModel.Pg = "Transdutor"
        mlCap_TT_TransducerModel.It = "Trasduttore"
        ' Du uses the same word as En for this caption.
        mlCap_TT_TransducerModel.Du = "Transducer"
        mlCap_TT_TransducerModel.Sw = "Sensorer"
        mlCap_TT_TransducerModel.Nw = "Transduser"
        mlCap_TT_TransducerModel.Pl = "Przetwornik"

        ' Unlike the analysis-method list, each language gets its own array literal here, even
        ' though all fourteen hold the same five English strings. Changing the text of one entry
        ' therefore means editing fourteen literals, and each literal must keep five entries in
        ' this order.
        mlccc_TT_TransducerModel.En = {"Custom", _
                                       "DTTN / DTTR (1 MHz):  2 ... 98 in. (50 ... 2500 mm)", _
                                       "DTTL (0.5 MHz): 16 ... 120 in. (400 ... 3050 mm)", _
                                       "DTTSU (2 MHz): 0.5 ... 2.4 in. (12 ... 60 mm)", _
                                       "DTTH (1 MHz):  2 ... 98 in. (50 ... 2500 mm) HI TEMP"}
        mlccc_TT_TransducerModel.De = {"Custom", _
                                       "DTTN / DTTR (1 MHz):  2 ... 98 in. (50 ... 2500 mm)", _
                                       "DTTL (0.5 MHz): 16 ... 120 in. (400 ... 3050 mm)", _
                                       "DTTSU (2 MHz): 0.5 ... 2.4 in. (12 ... 60 mm)", _
                                       "DTTH (1 MHz):  2 ... 98 in. (50 ... 2500 mm) HI TEMP"}
        mlccc_TT_TransducerModel.Fr = {"Custom", _
                                       "DTTN / DTTR (1 MHz):  2 ... 98 in. (50 ... 2500 mm)", _
                                       "DTTL (0.5 MHz): 16 ... 120 in. (400 ... 3050 mm)", _
                                       "DTTSU (2 MHz): 0.5 ... 2.4 in. (12 ... 60 mm)", _
                                       "DTTH (1 MHz):  2 ... 98 in. (50 ... 2500 mm) HI TEMP"}
        mlccc_TT_TransducerModel.Sp = {"Custom", _
                                       "DTTN / DTTR (1 MHz):  2 ... 98 in. (50 ... 2500 mm)", _
                                       "DTTL (0.5 MHz): 16 ... 120 in. (400 ... 3050 mm)", _
                                       "DTTSU (2 MHz): 0.5 ... 2.4 in. (12 ... 60 mm)", _
                                       "DTTH (1 MHz):  2 ... 98 in. (50 ... 2500 mm) HI TEMP"}
        mlccc_TT_TransducerModel.Jp = {"Custom", _
                                       "DTTN / DTTR (1 MHz):  2 ... 98 in. (50 ... 2500 mm)", _
                                       "DTTL (0.5 MHz): 16 ... 120 in. (400 ... 3050 mm)", _
                                       "DTTSU (2 MHz): 0.5 ... 2.4 in. (12 ... 60 mm)", _
                                       "DTTH (1 MHz):  2 ... 98 in. (50 ... 2500 mm) HI TEMP"}
        mlccc_TT_TransducerModel.Ru = {"Custom", _
                                       "DTTN / DTTR (1 MHz):  2 ... 98 in. (50 ... 2500 mm)", _
                                       "DTTL (0.5 MHz): 16 ... 120 in. (400 ... 3050 mm)", _
                                       "DTTSU (2 MHz): 0.5 ... 2.4 in. (12 ... 60 mm)", _
                                       "DTTH (1 MHz):  2 ... 98 in. (50 ... 2500 mm) HI TEMP"}
        mlccc_TT_TransducerModel.Cs = {"Custom", _
                                       "DTTN / DTTR (1 MHz):  2 ... 98 in. (50 ... 2500 mm)", _
                                       "DTTL (0.5 MHz): 16 ... 120 in. (400 ... 3050 mm)", _
                                       "DTTSU (2 MHz): 0.5 ... 2.4 in. (12 ... 60 mm)", _
                                       "DTTH (1 MHz):  2 ... 98 in. (50 ... 2500 mm) HI TEMP"}
        mlccc_TT_TransducerModel.Kr = {"Custom", _
                                       "DTTN / DTTR (1 MHz):  2 ... 98 in. (50 ... 2500 mm)", _
                                       "DTTL (0.5 MHz): 16 ... 120 in. (400 ... 3050 mm)", _
                                       "DTTSU (2 MHz): 0.5 ... 2.4 in. (12 ... 60 mm)", _
                                       "DTTH (1 MHz):  2 ... 98 in. (50 ... 2500 mm) HI TEMP"}
        mlccc_TT_TransducerModel.Pg = {"Custom", _
                                       "DTTN / DTTR (1 MHz):  2 ... 98 in. (50 ... 2500 mm)", _
                                       "DTTL (0.5 MHz): 16 ... 120 in. (400 ... 3050 mm)", _
                                       "DTTSU (2 MHz): 0.5 ... 2.4 in. (12 ... 60 mm)", _
                                       "DTTH (1 MHz):  2 ... 98 in. (50 ... 2500 mm) HI TEMP"}
        mlccc_TT_TransducerModel.It = {"Custom", _
                                       "DTTN / DTTR (1 MHz):  2 ... 98 in. (50 ... 2500 mm)", _
                                       "DTTL (0.5 MHz): 16 ... 120 in. (400 ... 3050 mm)", _
                                       "DTTSU (2 MHz): 0.5 ... 2.4 in. (12 ... 60 mm)", _
                                       "DTTH (1 MHz):  2 ... 98 in. (50 ... 2500 mm) HI TEMP"}
        mlccc_TT_TransducerModel.Du = {"Custom", _
                                       "DTTN / DTTR (1 MHz):  2 ... 98 in. (50 ... 2500 mm)", _
                                       "DTTL (0.5 MHz): 16 ... 120 in. (400 ... 3050 mm)", _
                                       "DTTSU (2 MHz): 0.5 ... 2.4 in. (12 ... 60 mm)", _
                                       "DTTH (1 MHz):  2 ... 98 in. (50 ... 2500 mm) HI TEMP"}
        mlccc_TT_TransducerModel.Sw = {"Custom", _
                                       "DTTN / DTTR (1 MHz):  2 ... 98 in. (50 ... 2500 mm)", _
                                       "DTTL (0.5 MHz): 16 ... 120 in. (400 ... 3050 mm)", _
                                       "DTTSU (2 MHz): 0.5 ... 2.4 in. (12 ... 60 mm)", _
                                       "DTTH (1 MHz):  2 ... 98 in. (50 ... 2500 mm) HI TEMP"}
        mlccc_TT_TransducerModel.Nw = {"Custom", _
                                       "DTTN / DTTR (1 MHz):  2 ... 98 in. (50 ... 2500 mm)", _
                                       "DTTL (0.5 MHz): 16 ... 120 in. (400 ... 3050 mm)", _
                                       "DTTSU (2 MHz): 0.5 ... 2.4 in. (12 ... 60 mm)", _
                                       "DTTH (1 MHz):  2 ... 98 in. (50 ... 2500 mm) HI TEMP"}
        ' Pl is the fourteenth literal. After it, the order Custom, DTTN / DTTR, DTTL, DTTSU, DTTH
        ' is what the two integer arrays below index into.
        mlccc_TT_TransducerModel.Pl = {"Custom", _
                                       "DTTN / DTTR (1 MHz):  2 ... 98 in. (50 ... 2500 mm)", _
                                       "DTTL (0.5 MHz): 16 ... 120 in. (400 ... 3050 mm)", _
                                       "DTTSU (2 MHz): 0.5 ... 2.4 in. (12 ... 60 mm)", _
                                       "DTTH (1 MHz):  2 ... 98 in. (50 ... 2500 mm) HI TEMP"}
        ' Codes again equal positions. For example, "DTTSU (2 MHz)" sits at position 3 and gets
        ' code 3.
        mlccc_TT_TransducerModel.SYMEDORVals = New Integer() {0, 1, 2, 3, 4}
        ' Only position 0, "Custom", is flagged 0; the four named models at positions 1 to 4 are
        ' flagged 1.
        mlccc_TT_TransducerModel.Valids = New Integer() {0, 1, 1, 1, 1}

        ' This caption sits beside the four-entry mount list below and, like it, is filled for all
        ' fourteen languages.
        mlCap_TT_TransducerMount.En = "Transducer Mount"
        mlCap_TT_TransducerMount.De = "Sensorbefestigung"
        mlCap_TT_TransducerMount.Fr = "Montage transducteur"
        mlCap_TT_TransducerMount.Sp = "Montaje de los transductores"
        mlCap_TT_TransducerMount.Jp = "取り付け方法"
        mlCap_TT_TransducerMount.Ru = "Способ установки УЗП"
        mlCap_TT_TransducerMount.Cs = "传感器安装"
        mlCap_TT_TransducerMount.Kr = "변환기 마운트"
        mlCap_TT_TransducerMount.Pg = "Montagem de transdutor"
        mlCap_TT_TransducerMount.It = "Montaggio trasduttore"
        mlCap_TT_TransducerMount.Du = "Montagebeugel transducer"
        mlCap_TT_TransducerMount.Sw = "Sensormontering"
        mlCap_TT_TransducerMount.Nw = "Montering av transduser"
        mlCap_TT_TransducerMount.Pl = "Mocowanie przetwornika"

        ' The four mount choices are identical in every language, and each language gets a
        ' separate literal. Position 0, "Fixed", pairs with code 0, and "Z", "V" and "W" pair with
        ' codes 1, 2 and 3.
        mlccc_TT_TransducerMount.En = {"Fixed", "Z", "V", "W"}
        mlccc_TT_TransducerMount.De = {"Fixed", "Z", "V", "W"}
        mlccc_TT_TransducerMount.Fr = {"Fixed", "Z", "V", "W"}
        mlccc_TT_TransducerMount.Sp = {"Fixed", "Z", "V", "W"}
        mlccc_TT_TransducerMount.Jp = {"Fixed", "Z", "V", "W"}
        mlccc_TT_TransducerMount.Ru = {"Fixed", "Z", "V", "W"}
        mlccc_TT_TransducerMount.Cs = {"Fixed", "Z", "V", "W"}
        mlccc_TT_TransducerMount.Kr = {"Fixed", "Z", "V", "W"}
        mlccc_TT_TransducerMount.Pg = {"Fixed", "Z", "V", "W"}
        mlccc_TT_TransducerMount.It = {"Fixed", "Z", "V", "W"}
        mlccc_TT_TransducerMount.Du = {"Fixed", "Z", "V", "W"}
        mlccc_TT_TransducerMount.Sw = {"Fixed", "Z", "V", "W"}
        mlccc_TT_TransducerMount.Nw = {"Fixed", "Z", "V", "W"}
        mlccc_TT_TransducerMount.Pl = {"Fixed", "Z", "V", "W"}
        mlccc_TT_TransducerMount.SYMEDORVals = New Integer() {0, 1, 2, 3}
        ' As in the transducer list, the first entry, "Fixed", is the only one flagged 0.
        mlccc_TT_TransducerMount.Valids = New Integer() {0, 1, 1, 1}

        ' This routine assigns only the caption for spacing; no choice list is set for it here.
        mlCap_TT_TransducerSpacing.En = "Required Spacing"
        mlCap_TT_TransducerSpacing.De = "Erforderlicher Abstand"
        mlCap_TT_TransducerSpacing.Fr = "Espacement requis"
        mlCap_TT_TransducerSpacing.Sp = "Espacio requerido"
        mlCap_TT_TransducerSpacing.Jp = "必要な間隔"
        mlCap_TT_TransducerSpacing.Ru = "Расстояние между УЗП"
        mlCap_TT_TransducerSpacing.Cs = "所需间隔"
        mlCap_TT_TransducerSpacing.Kr = "필수 간격"
        mlCap_TT_TransducerSpacing.Pg = "Espaçamento necessário"
        mlCap_TT_TransducerSpacing.It = "Spaziatura richiesta"
        mlCap_TT_TransducerSpacing.Du = "Vereiste ruimte"
        mlCap_TT_TransducerSpacing.Sw = "Avstånd mellan Sensorer"
        mlCap_TT_TransducerSpacing.Nw = "Nødvendig avstand"
        mlCap_TT_TransducerSpacing.Pl = "Wymagany odstęp"

        ' Only Jp and Ru receive text for the waveform-type caption; the other twelve languages
        ' are set to the empty string.
        mlCap_TT_WaveoutType.En = ""
        mlCap_TT_WaveoutType.De = ""
        mlCap_TT_WaveoutType.Fr = ""
        mlCap_TT_WaveoutType.Sp = ""
        mlCap_TT_WaveoutType.Jp = "波形"
        mlCap_TT_WaveoutType.Ru = "форма сигнала"
        mlCap_TT_WaveoutType.Cs = ""
        mlCap_TT_WaveoutType.Kr = ""
        mlCap_TT_WaveoutType.Pg = ""
        mlCap_TT_WaveoutType.It = ""
        mlCap_TT_WaveoutType.Du = ""
        mlCap_TT_WaveoutType.Sw = ""
        mlCap_TT_WaveoutType.Nw = ""
        mlCap_TT_WaveoutType.Pl = ""

        ' Fourteen waveform choices per language. Each language array must keep exactly this count
        ' and order, because position i maps to SYMEDORVals(i) and Valids(i) below.
        mlccc_TT_WaveoutSelect.En = {"Custom - File", "Automatic", "Sin", "Sin Carrot Top", "SinSin", "SinSin Carrot Top", "Sin AM Sin", "Sin AM Sin Carrot Top", "Chirp", "Chirp Carrot Top", "Best Barker", "Best Barker Square", "SinAlt", "Sin Carrot Top Alt"}
        ' Position 9 in De ends in three quote marks. In a VB string literal a doubled quote
        ' yields one quote character, and the third mark closes the string, so this entry shows a
        ' trailing quote and the array still holds fourteen entries.
        mlccc_TT_WaveoutSelect.De = {"Custom - File", "Automatisch", "Sinus", "Obere Sinus Kurve", "SinusSinus", "Obere SinusSinus Kurve", "Sin AM Sin", "Sin AM Sin Carrot Top", "Warnton", "Warnton „Obere Sinus Kurve""", "Barker-Sequenz", "quadratische Barker-Sequenz", "SinAlt", "Sin Carrot Top Alt"}
        mlccc_TT_WaveoutSelect.Fr = {"Custom - File", "Automatique", "Sinus", "Sinus Carrot supérieur", "SinSin", "SinSin Carrot Top", "Sin AM Sin", "Sin AM Sin Carrot Top", "Compression d'impulsions", "Compression d'impulsions Carrot supérieur", "Séquence Barker", "Séquence Barker carrée", "SinAlt", "Sin Carrot Top Alt"}
        mlccc_TT_WaveoutSelect.Sp = {"Custom - File", "Automático", "Sinusoidal", "Sinusoidal con parte superior en punta", "SinSin", "SinSin Carrot Top", "Sin AM Sin", "Sin AM Sin Carrot Top", "Chirp", "Chirp Carrot Top", "Best Barker", "Best Barker Square", "SinAlt", "Sin Carrot Top Alt"}
        mlccc_TT_WaveoutSelect.Jp = {"Custom - File", "自動", "Sin", "Sin Carrot Top", "SinSin", "SinSin Carrot Top", "Sin AM Sin", "Sin AM Sin Carrot Top", "Chirp", "Chirp Carrot Top", "Best Barker", "Best Barker Square", "SinAlt", "Sin Carrot Top Alt"}
        ' The Ru array continues onto the next line with a line continuation. It holds eight
        ' entries on this line and six on the next, fourteen in all, matching the integer arrays.
        mlccc_TT_WaveoutSelect.Ru = {"Custom - File", "Автоматический", "Синус", "Верх синусоиды", "Синус", "Синус Верх синусоиды", "Синус AM Синус", "Синус AM Sin Верх", _
                                     "Радиоимпульс с ЛЧМ", "Верх импульса с ЛЧМ", "Ряд Баркера", "Квадрат ряда Баркера", "SinAlt", "Sin Верх Alt"}
        ' Cs writes the Alt of positions 12 and 13 as a word instead of the Latin suffix, so
        ' alignment must be checked by position rather than by matching suffixes.
        mlccc_TT_WaveoutSelect.Cs = {"Custom - File", "自动", "Sin", "Sin 胡萝卜顶部", "SinSin", "SinSin 胡萝卜顶部", "Sin AM Sin", "Sin AM Sin 胡萝卜顶部", "线性调频", "线性调频 胡萝卜顶部", "最佳巴克", "最佳巴克平方", "Sin 交替", "Sin 胡萝卜顶部 交替"}
        mlccc_TT_WaveoutSelect.Kr = {"Custom - File", "자동", "사인", "사인 캐럿 톱", "사인사인", "사인사인 캐럿 톱", "사인 AM 사인", "사인 AM 사인 캐럿 톱", "처프", "처프 캐럿 톱", "최고 바커", "최고 바커 스퀘어", "사인Alt", "사인 캐럿 톱 Alt"}
        mlccc_TT_WaveoutSelect.Pg = {"Custom - File", "Automático", "Seno", "Seno Carrot top", "SinSin", "SinSin Carrot Top", "Sin AM Sin", "Sin AM Sin Carrot Top", "Chirp", "Chirp Carrot Top", "Best Barker", "Best Barker Square", "SinAlt", "Sin Carrot Top Alt"}
        mlccc_TT_WaveoutSelect.It = {"Custom - File", "Automatico", "Seno", "Seno - Sommità a carota", "SenoSeno", "SenoSeno - Sommità a carota", "Sin AM Sin", "Sin AM Sin Carrot Top", "Chirp", "Chirp Carrot Top", "Best Barker", "Best Barker Square", "SinAlt", "Sin Carrot Top Alt"}
        mlccc_TT_WaveoutSelect.Du = {"Custom - File", "Automatisch", "Sine", "Sine Carrot Top", "SineSine", "SineSine Carrot Top", "Sin AM Sin", "Sin AM Sin Carrot Top", "Chirp", "Chirp Carrot Top", "Barker-code", "Barker-code, vierkant", "SinAlt", "Sin Carrot Top Alt"}
        ' Sw carries the English list unchanged, but as its own literal rather than as a shared
        ' reference to En like the analysis-method list uses.
        mlccc_TT_WaveoutSelect.Sw = {"Custom - File", "Automatic", "Sin", "Sin Carrot Top", "SinSin", "SinSin Carrot Top", "Sin AM Sin", "Sin AM Sin Carrot Top", "Chirp", "Chirp Carrot Top", "Best Barker", "Best Barker Square", "SinAlt", "Sin Carrot Top Alt"}
        mlccc_TT_WaveoutSelect.Nw = {"Custom - File", "Automatisk", "Sinus", "Sinusagn på topp", "SinusSinus", "SinusSinusagn på topp", "Sin AM Sin", "Sin AM Sin Carrot Top", "Sikre", "Sikre på topp", "Barkersekvens", "Firkant for barkersekvens", "SinAlt", "Sin Carrot Top Alt"}
        ' Position 13 in Pl is longer than its English counterpart but is still one entry, so the
        ' array keeps fourteen.
        mlccc_TT_WaveoutSelect.Pl = {"Custom - File", "Automatyczne", "Sin", "Sin z ostrym szczytem", "SinSin", "SinSin z ostrym szczytem", "Sin AM Sin", "Sin AM z ostrym szczytem", "Świergotowa", "Świergotowa z ostrym szczytem", "Najlepsza Barkera", "Najlepsza prostokątna Barkera", "SinAlt", "Sin Sinusoidalna z ostrym szczytem Alt"}
        ' Codes 0 to 13 equal positions. For example, "Chirp" at position 8 carries code 8.
        mlccc_TT_WaveoutSelect.SYMEDORVals = New Integer() {0, 1, 2, 3, 4, 5, 6, 7, 8, 9, 10, 11, 12, 13}
        ' Six positions are flagged 1: 1, 2, 3, 8, 10 and 11 (Automatic, Sin, Sin Carrot Top,
        ' Chirp, Best Barker, Best Barker Square). The other eight are flagged 0, including
        ' "Custom - File" at 0 and the Alt variants at 12 and 13. For example, "Chirp" is 1 while
        ' "Chirp Carrot Top" at position 9 is 0.
        mlccc_TT_WaveoutSelect.Valids = New Integer() {0, 1, 1, 1, 0, 0, 0, 0, 1, 0, 1, 1, 0, 0}

        ' Several captions from here on carry a unit in parentheses: "(%)" here, and "(ns)" and
        ' "(us)" further down. The unit is part of each language's text, so changing it means
        ' editing all fourteen lines of that caption.
        mlCap_TT_WaveoutDuration.En = "Waveform Duration (%)"
        mlCap_TT_WaveoutDuration.De = "Periodendauer der Wellenform (%)"
        mlCap_TT_WaveoutDuration.Fr = "Durée de forme d'onde (%)"
        mlCap_TT_WaveoutDuration.Sp = "Duración de la onda (%)"
        mlCap_TT_WaveoutDuration.Jp = "波形幅（％）"
        mlCap_TT_WaveoutDuration.Ru = "Период сигнала (%)"
        mlCap_TT_WaveoutDuration.Cs = "波形持续时间 (%)"
        mlCap_TT_WaveoutDuration.Kr = "파형 지속 시간 (%)"
        mlCap_TT_WaveoutDuration.Pg = "Duração de onda (%)"
        mlCap_TT_WaveoutDuration.It = "Durata forma d'onda (%)"
        mlCap_TT_WaveoutDuration.Du = "Duur golfvorm (%)"
        ' Sw gets the English text here, as it also does for the nominal-frequency,
        ' secondary-or-width, analysis-method and auto-Tx captions below.
        mlCap_TT_WaveoutDuration.Sw = "Waveform Duration (%)"
        mlCap_TT_WaveoutDuration.Nw = "Varighet på bølgeform (%)"
        mlCap_TT_WaveoutDuration.Pl = "Czas trwania kształtu fali (%)"

        mlCap_TT_TxFreqCenter.En = "Nominal Frequency (%)"
        mlCap_TT_TxFreqCenter.De = "Nominale Frequenz (%)"
        mlCap_TT_TxFreqCenter.Fr = "Fréquence nominale (%)"
        mlCap_TT_TxFreqCenter.Sp = "Frecuencia nominal (%)"
        mlCap_TT_TxFreqCenter.Jp = "呼称周波数 (%)"
        mlCap_TT_TxFreqCenter.Ru = "Ном. частота (%)"
        mlCap_TT_TxFreqCenter.Cs = "标称频率 (%)"
        mlCap_TT_TxFreqCenter.Kr = "공칭 주파수 (%)"
        mlCap_TT_TxFreqCenter.Pg = "Frequência nominal (%)"
        mlCap_TT_TxFreqCenter.It = "Frequenza nominale (%)"
        mlCap_TT_TxFreqCenter.Du = "Nominale frequentie (%)"
        mlCap_TT_TxFreqCenter.Sw = "Nominal Frequency (%)"
        mlCap_TT_TxFreqCenter.Nw = "Nominell frekvens (%)"
        mlCap_TT_TxFreqCenter.Pl = "Częstotliwość nominalna (%)"

        mlCap_TT_TxFreqAdjust.En = "Secondary or Width (%)"
        mlCap_TT_TxFreqAdjust.De = "Sekundär oder Breite (%)"
        mlCap_TT_TxFreqAdjust.Fr = "Secondaire ou largeur (%)"
        mlCap_TT_TxFreqAdjust.Sp = "Secundario o ancho (%)"
        mlCap_TT_TxFreqAdjust.Jp = "セコンダリー/幅 (%)"
        mlCap_TT_TxFreqAdjust.Ru = "Зап. частота/полоса (%)"
        mlCap_TT_TxFreqAdjust.Cs = "二次或宽度 (%)"
        mlCap_TT_TxFreqAdjust.Kr = "보조 또는 너비 (%)"
        mlCap_TT_TxFreqAdjust.Pg = "Secundário ou largura (%)"
        mlCap_TT_TxFreqAdjust.It = "Secondario o ampiezza (%)"
        mlCap_TT_TxFreqAdjust.Du = "Secundaire of breedte (%)"
        mlCap_TT_TxFreqAdjust.Sw = "Secondary or Width (%)"
        mlCap_TT_TxFreqAdjust.Nw = "Sekundær eller bredde (%)"
        mlCap_TT_TxFreqAdjust.Pl = "Drugorzędna lub szerokość (%)"

        ' This caption is a separate member from the analysis-method choice list filled at the top
        ' of the routine. Neither assignment reads the other, so the distance between them has no
        ' effect.
        mlCap_TT_AnalysisMethod.En = "Analysis Method"
        mlCap_TT_AnalysisMethod.De = "Analysemethode"
        mlCap_TT_AnalysisMethod.Fr = "Méthode d'analyse"
        mlCap_TT_AnalysisMethod.Sp = "Método de análisis"
        mlCap_TT_AnalysisMethod.Jp = "分析法"
        mlCap_TT_AnalysisMethod.Ru = "метод анализа"
        mlCap_TT_AnalysisMethod.Cs = "分析方法"
        mlCap_TT_AnalysisMethod.Kr = "분석 방법"
        mlCap_TT_AnalysisMethod.Pg = "Método de análise"
        mlCap_TT_AnalysisMethod.It = "Metodo di analisi"
        mlCap_TT_AnalysisMethod.Du = "Analysemethode"
        mlCap_TT_AnalysisMethod.Sw = "Analysis Method"
        mlCap_TT_AnalysisMethod.Nw = "Analysemetode"
        mlCap_TT_AnalysisMethod.Pl = "Metoda analizy"

        ' Every language here keeps the "(%)" unit at the end, as in the waveform-duration and
        ' frequency captions.
        mlCap_TT_ApertureDuration.En = "Analysis Duration (%)"
        mlCap_TT_ApertureDuration.De = "Analyse Dauer (%)"
        mlCap_TT_ApertureDuration.Fr = "Durée d'analyse (%)"
        mlCap_TT_ApertureDuration.Sp = "Análisis de Duración (%)"
        mlCap_TT_ApertureDuration.Jp = "分析時間 (%)"
        mlCap_TT_ApertureDuration.Ru = "Анализ Длительность (%)"
        mlCap_TT_ApertureDuration.Cs = "分析持续时间 (%)"
        mlCap_TT_ApertureDuration.Kr = "분석 시간 (%)"
        mlCap_TT_ApertureDuration.Pg = "Duração análise (%)"
        mlCap_TT_ApertureDuration.It = "Analisi Durata (%)"
        mlCap_TT_ApertureDuration.Du = "Analyse Duur (%)"
        mlCap_TT_ApertureDuration.Sw = "Analys Varaktighet (%)"
        mlCap_TT_ApertureDuration.Nw = "Analyse Varighet (%)"
        mlCap_TT_ApertureDuration.Pl = "Czas trwania analizy (%)"

        ' The "1/" prefix before the amplitude word is kept in all fourteen texts.
        mlCap_TT_AutoTxAmp.En = "Auto Tx or 1/Amp"
        mlCap_TT_AutoTxAmp.De = "Automatisch TX oder 1/Amplitude"
        mlCap_TT_AutoTxAmp.Fr = "TX automatique ou 1/Amplitude"
        mlCap_TT_AutoTxAmp.Sp = "TX automático o 1/Amplitud"
        mlCap_TT_AutoTxAmp.Jp = "自動TXまたは１/増幅"
        mlCap_TT_AutoTxAmp.Ru = "Авто-пер. или 1/Ампл"
        mlCap_TT_AutoTxAmp.Cs = "自动 TX 或 1/波幅"
        mlCap_TT_AutoTxAmp.Kr = "자동 TX 또는 1/진폭"
        mlCap_TT_AutoTxAmp.Pg = "TX Automático ou 1/Amplitude"
        mlCap_TT_AutoTxAmp.It = "TX automatica o 1/Ampiezza"
        mlCap_TT_AutoTxAmp.Du = "Automatische TX of 1/amplitude"
        mlCap_TT_AutoTxAmp.Sw = "Auto Tx or 1/Amp"
        mlCap_TT_AutoTxAmp.Nw = "Automatisk TX eller 1/amplitude"
        mlCap_TT_AutoTxAmp.Pl = "Automatyczne TX lub 1/amplituda"

        ' TxAmpDiv is set to the empty string in all fourteen languages, and so is RxGain below.
        mlCap_TT_TxAmpDiv.En = ""
        mlCap_TT_TxAmpDiv.De = ""
        mlCap_TT_TxAmpDiv.Fr = ""
        mlCap_TT_TxAmpDiv.Sp = ""
        mlCap_TT_TxAmpDiv.Jp = ""
        mlCap_TT_TxAmpDiv.Ru = ""
        mlCap_TT_TxAmpDiv.Cs = ""
        mlCap_TT_TxAmpDiv.Kr = ""
        mlCap_TT_TxAmpDiv.Pg = ""
        mlCap_TT_TxAmpDiv.It = ""
        mlCap_TT_TxAmpDiv.Du = ""
        mlCap_TT_TxAmpDiv.Sw = ""
        mlCap_TT_TxAmpDiv.Nw = ""
        mlCap_TT_TxAmpDiv.Pl = ""

        mlCap_TT_RxGain.En = ""
        mlCap_TT_RxGain.De = ""
        mlCap_TT_RxGain.Fr = ""
        mlCap_TT_RxGain.Sp = ""
        mlCap_TT_RxGain.Jp = ""
        mlCap_TT_RxGain.Ru = ""
        mlCap_TT_RxGain.Cs = ""
        mlCap_TT_RxGain.Kr = ""
        mlCap_TT_RxGain.Pg = ""
        mlCap_TT_RxGain.It = ""
        mlCap_TT_RxGain.Du = ""
        mlCap_TT_RxGain.Sw = ""
        mlCap_TT_RxGain.Nw = ""
        mlCap_TT_RxGain.Pl = ""

        ' Lengths vary widely between languages, from the short Jp and Ru forms to the long De, Fr
        ' and Sw phrases. Nothing in this routine shortens or checks them.
        mlCap_TT_AGCEnable.En = "Transit AGC or Gain"
        mlCap_TT_AGCEnable.De = "Transit - automatische Verstärkersteuerung oder Verstärkung eingeben"
        mlCap_TT_AGCEnable.Fr = "Contrôle de gain automatique de transit ou gain d'entrée"
        mlCap_TT_AGCEnable.Sp = "Control automático de ganancia o ganancia manual"
        mlCap_TT_AGCEnable.Jp = "時間差AGC制御/利得"
        mlCap_TT_AGCEnable.Ru = "АРУ в ВИР/ввод коэфф"
        mlCap_TT_AGCEnable.Cs = "传送 AGC 或增益"
        mlCap_TT_AGCEnable.Kr = "통과 AGC 또는 게인"
        mlCap_TT_AGCEnable.Pg = "Ganho de controle automático transito ou inserir ganho"
        mlCap_TT_AGCEnable.It = "Controllo guadagno automatico transito o immettere guadagno"
        mlCap_TT_AGCEnable.Du = "Overdracht automatische volumeregeling of volume invoeren"
        mlCap_TT_AGCEnable.Sw = "Transit Automatic Gain Control or Enter Gain"
        mlCap_TT_AGCEnable.Nw = "Overfør automatisk vektkontroll eller angi vekt"
        mlCap_TT_AGCEnable.Pl = "Przesył AGC lub przyrost"

        ' The "(ns)" unit is written inside every language's text; the Cs text spells the unit out
        ' instead.
        mlCap_TT_Null.En = "Set Zero (ns)"
        mlCap_TT_Null.De = "Setzen Null (ns)"
        mlCap_TT_Null.Fr = "Réglez zéro (ns)"
        mlCap_TT_Null.Sp = "Valor cero (ns)"
        mlCap_TT_Null.Jp = "ゼロを設定します (ns)"
        mlCap_TT_Null.Ru = "Установить нулевую (ns)"
        mlCap_TT_Null.Cs = "置零（毫微秒）"
        mlCap_TT_Null.Kr = "제로 설정 (ns)"
        mlCap_TT_Null.Pg = "Definir Zero (ns)"
        mlCap_TT_Null.It = "Valore zero (ns)"
        mlCap_TT_Null.Du = "Nulwaarde (ns)"
        mlCap_TT_Null.Sw = "Ställ Zero (ns)"
        mlCap_TT_Null.Nw = "Still Zero (ns)"
        mlCap_TT_Null.Pl = "Ustaw Zero (ns)"

        ' This line runs after all fourteen Null assignments, so the _Click member receives the
        ' caption once every language is filled. The Offset pair below follows the same order.
        mlCap_TT_Null_Click = mlCap_TT_Null

        ' The "(us)" unit is kept in Latin letters in every language, including Jp, Ru, Cs and Kr.
        mlCap_TT_Offset.En = "Soundspeed Offset (us)"
        mlCap_TT_Offset.De = "Schallgeschwindigkeits-Offset (us)"
        mlCap_TT_Offset.Fr = "Déviation de vitesse du son (us)"
        mlCap_TT_Offset.Sp = "Ajuste de velocidad del sonido (us)"
        mlCap_TT_Offset.Jp = "音速オフセット (us)"
        mlCap_TT_Offset.Ru = "Смещение ск. зв. (us)"
        mlCap_TT_Offset.Cs = "声速偏移 (us)"
        mlCap_TT_Offset.Kr = "음속 오프셋 (us)"
        mlCap_TT_Offset.Pg = "Desvio de velocidade do som (us)"
        mlCap_TT_Offset.It = "Scostamento velocità del suono (us)"
        mlCap_TT_Offset.Du = "Offset geluidssnelheid (us)"
        mlCap_TT_Offset.Sw = "Ljudhastighetförskjutning (us)"
        mlCap_TT_Offset.Nw = "Offset for lydhastighet (us)"
        mlCap_TT_Offset.Pl = "Przesunięcie prędkości dźwięku (us)"

        ' Like the Null pair above, this line must follow the fourteen Offset assignments it takes
        ' its texts from.
        mlCap_TT_Offset_Click = mlCap_TT_Offset

        ' This is one of the plain captions: one string per language, with no list, code or flag
        ' attached.
        mlCap_TT_FudgeFactor.En = "User Adjustment"
        mlCap_TT_FudgeFactor.De = "Benutzereinstellungen"
        mlCap_TT_FudgeFactor.Fr = "Réglage par l'utilisateur"
        mlCap_TT_FudgeFactor.Sp = "Ajuste de usuario"
        mlCap_TT_FudgeFactor.Jp = "ユーザー調整"
        mlCap_TT_FudgeFactor.Ru = "Регулировка клиента"
        mlCap_TT_FudgeFactor.Cs = "用户调整"
        mlCap_TT_FudgeFactor.Kr = "사용자 조정"
        mlCap_TT_FudgeFactor.Pg = "Ajuste do utilizador"
        mlCap_TT_FudgeFactor.It = "Regolazione utente"
        mlCap_TT_FudgeFactor.Du = "Gebruikersinstelling"
        mlCap_TT_FudgeFactor.Sw = "Användarinställning"
        mlCap_TT_FudgeFactor.Nw = "Brukerjustering"
        mlCap_TT_FudgeFactor.Pl = "Ustawienie użytkownika"

        mlCap_TT_PositiveFlow.En = "Positive Flow"
        mlCap_TT_PositiveFlow.De = "Positiver Durchfluss"
        mlCap_TT_PositiveFlow.Fr = "Débit positif"
        mlCap_TT_PositiveFlow.Sp = "Caudal positivo"
        mlCap_TT_PositiveFlow.Jp = "正方向流量"
        mlCap_TT_PositiveFlow.Ru = "Полож. поток"
        mlCap_TT_PositiveFlow.Cs = "正流"
        mlCap_TT_PositiveFlow.Kr = "양수 흐름"
        mlCap_TT_PositiveFlow.Pg = "Caudal positivo"
        mlCap_TT_PositiveFlow.It = "Flusso positivo"
        mlCap_TT_PositiveFlow.Du = "Positive flow"
        mlCap_TT_PositiveFlow.Sw = "Positivt flöde"
        mlCap_TT_PositiveFlow.Nw = "Positiv strøm"
        mlCap_TT_PositiveFlow.Pl = "Przepływ dodatni"

        mlCap_TT_ReynoldsCorrecting.En = "Reynolds Correcting"
        mlCap_TT_ReynoldsCorrecting.De = "Reynolds-Korrektur"
        mlCap_TT_ReynoldsCorrecting.Fr = "Correction de Reynolds"
        mlCap_TT_ReynoldsCorrecting.Sp = "Corrección de Reynolds"
        mlCap_TT_ReynoldsCorrecting.Jp = "レイノルズ数補正"
        mlCap_TT_ReynoldsCorrecting.Ru = "Корр. на Рейнольдса"
        mlCap_TT_ReynoldsCorrecting.Cs = "雷诺纠正"
        mlCap_TT_ReynoldsCorrecting.Kr = "Reynolds 수정"
        mlCap_TT_ReynoldsCorrecting.Pg = "Correção Reynolds"
        mlCap_TT_ReynoldsCorrecting.It = "Correzione Reynolds"
        mlCap_TT_ReynoldsCorrecting.Du = "Correctie Reynolds-getal"
        mlCap_TT_ReynoldsCorrecting.Sw = "Reynolds Korrektion"
        mlCap_TT_ReynoldsCorrecting.Nw = "Reynolds korrigering"
        mlCap_TT_ReynoldsCorrecting.Pl = "Poprawka liczby Reynoldsa"

        ' This is the last assignment in the routine. En uses the short form "SOS Comp", while
        ' most languages spell the phrase out; Cs, Kr and Pl keep the Latin letters SOS.
        mlCap_TT_SOSCorrecting.En = "SOS Comp"
        mlCap_TT_SOSCorrecting.De = "Schallgeschwindigkeits-Kompensation"
        mlCap_TT_SOSCorrecting.Fr = "Compensation de vitesse du son"
        mlCap_TT_SOSCorrecting.Sp = "Compensación de la velocidad del sonido"
        mlCap_TT_SOSCorrecting.Jp = "音速補正"
        mlCap_TT_SOSCorrecting.Ru = "Компенсация ск. зв."
        mlCap_TT_SOSCorrecting.Cs = "SOS 组件"
        mlCap_TT_SOSCorrecting.Kr = "SOS 보상"
        mlCap_TT_SOSCorrecting.Pg = "Compensação de velocidade do som"
        mlCap_TT_SOSCorrecting.It = "Compensazione velocità del suono"
        mlCap_TT_SOSCorrecting.Du = "Compensatie geluidssnelheid"
        mlCap_TT_SOSCorrecting.Sw = "Ljudhastighetkompensering"
        mlCap_TT_SOSCorrecting.Nw = "Kompensasjon for lydhastighet"
        mlCap_TT_SOSCorrecting.Pl = "Por. SOS"

    End Sub

End Class
