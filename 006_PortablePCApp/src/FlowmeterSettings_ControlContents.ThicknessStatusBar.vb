' Fills the caption fields for the ultrasonic thickness gauge screen and for the status bar, with
' one text per language in the fourteen slots En, De, Fr, Sp, Jp, Ru, Cs, Kr, Pg, It, Du, Sw, Nw
' and Pl. The two private methods only assign values: they take no arguments, read no state and
' return nothing. They can therefore be called in either order, and calling one again rewrites the
' same texts. Most fields get a single string per slot, but the pipe-type choice list gets
' parallel arrays that must line up by index. Two-line captions are built by joining two strings
' with vbCrLf.
Imports System.Math
Imports System.Threading
Imports MultiLanguageStructures
Imports MathStuff
Imports FlowMeterStructures
Imports CPhysicalKeyboard
Imports System.IO.File

Partial Public Class FlowmeterSettings_ControlContents

#Region " GUI Translations "

    ''' <summary>
    ''' Assigns every language slot of each thickness caption field, from the gauge label down to
    ''' the two numbered peak labels. Each caption sets its fourteen slots in the same fixed order,
    ''' and a slot that is not assigned here is not written by this method at all. The choice list
    ''' is rebuilt with New arrays on every call, so after a repeat call its properties refer to
    ''' fresh arrays with the same contents.
    ''' </summary>
    Private Sub Set_Strings_Thickness()

        ' The Sw and Nw slots carry the same word as En. Each slot is still written explicitly, so
        ' changing the English text does not carry over into them.
        mlCap_THX_Gauge.En = "Gauge"
        mlCap_THX_Gauge.De = "Maßstab"
        mlCap_THX_Gauge.Fr = "Jauge"
        mlCap_THX_Gauge.Sp = "Indicador"
        mlCap_THX_Gauge.Jp = "計器"
        mlCap_THX_Gauge.Ru = "измеритель"
        mlCap_THX_Gauge.Cs = "计量器"
        mlCap_THX_Gauge.Kr = "게이지"
        mlCap_THX_Gauge.Pg = "Calibre"
        mlCap_THX_Gauge.It = "Misurare"
        mlCap_THX_Gauge.Du = "Maat"
        mlCap_THX_Gauge.Sw = "Gauge"
        mlCap_THX_Gauge.Nw = "Gauge"
        mlCap_THX_Gauge.Pl = "Miernik"

        ' Heading text for the thickness module. Every slot holds a full title rather than a short
        ' label like the Gauge caption above.
        mlCap_THX_ModuleTitle.En = "Ultrasonic Thickness Gauge"
        mlCap_THX_ModuleTitle.De = "Ultraschall-Dickenmessung"
        mlCap_THX_ModuleTitle.Fr = "Jauge d'épaisseur à ultrasons"
        mlCap_THX_ModuleTitle.Sp = "Medidor de espesor por ultrasonidos"
        mlCap_THX_ModuleTitle.Jp = "超音波厚さ計"
        mlCap_THX_ModuleTitle.Ru = "Ультразвуковой толщиномер"
        mlCap_THX_ModuleTitle.Cs = "超声测厚仪"
        mlCap_THX_ModuleTitle.Kr = "초음파 두께 게이지e"
        mlCap_THX_ModuleTitle.Pg = "Medidor de espessura ultra-sônico"
        mlCap_THX_ModuleTitle.It = "Calibro di spessore ad ultrasuoni"
        mlCap_THX_ModuleTitle.Du = "Ultrasoon diktemeter"
        mlCap_THX_ModuleTitle.Sw = "Ultrasonic tjockleksmätare"
        mlCap_THX_ModuleTitle.Nw = "Ultralyd Tykkelse Gauge"
        mlCap_THX_ModuleTitle.Pl = "Ultradźwiękowy miernik grubości"

        ' Close caption. Each language has its own wording here, unlike several captions below
        ' that keep the English text in some slots.
        mlCap_THX_Close.En = "Close"
        mlCap_THX_Close.De = "Schließen"
        mlCap_THX_Close.Fr = "Fermer"
        mlCap_THX_Close.Sp = "Cerrar"
        mlCap_THX_Close.Jp = "閉じる"
        mlCap_THX_Close.Ru = "закрывать"
        mlCap_THX_Close.Cs = "关闭"
        mlCap_THX_Close.Kr = "닫기"
        mlCap_THX_Close.Pg = "Fechar"
        mlCap_THX_Close.It = "Chiudere"
        mlCap_THX_Close.Du = "Sluiten"
        mlCap_THX_Close.Sw = "Stäng"
        mlCap_THX_Close.Nw = "Lukk"
        mlCap_THX_Close.Pl = "Zamknij"

        ' Prompt shown with the pipe-type list. Only the Cs, Kr and Pl slots are translated; the
        ' other eleven slots hold the English text unchanged.
        mlCap_THX_ThicknessStrategy.En = "Select Pipe Type"
        mlCap_THX_ThicknessStrategy.De = "Select Pipe Type"
        mlCap_THX_ThicknessStrategy.Fr = "Select Pipe Type"
        mlCap_THX_ThicknessStrategy.Sp = "Select Pipe Type"
        mlCap_THX_ThicknessStrategy.Jp = "Select Pipe Type"
        mlCap_THX_ThicknessStrategy.Ru = "Select Pipe Type"
        mlCap_THX_ThicknessStrategy.Cs = "选择管道类型"
        mlCap_THX_ThicknessStrategy.Kr = "파이프 유형 선택"
        mlCap_THX_ThicknessStrategy.Pg = "Select Pipe Type"
        mlCap_THX_ThicknessStrategy.It = "Select Pipe Type"
        mlCap_THX_ThicknessStrategy.Du = "Select Pipe Type"
        mlCap_THX_ThicknessStrategy.Sw = "Select Pipe Type"
        mlCap_THX_ThicknessStrategy.Nw = "Select Pipe Type"
        mlCap_THX_ThicknessStrategy.Pl = "Wybierz typ rury"

        ' The pipe-type choices are stored as parallel arrays. Every language array, SYMEDORVals and
        ' Valids holds exactly six entries, and an entry is matched to the others by its position.
        ' Adding, removing or reordering a choice therefore means changing all sixteen arrays the
        ' same way. A language array of a different length would no longer line up with SYMEDORVals.
        mlccc_THX_ThicknessStrategy.En = New String() {"01P Metal Tubing", "01P Thin Metal Pipe", _
            "02P Generic Metals", "03P Plastics, Iron Pipe", "05P Thick Plastics, Ceramics, Mortar", _
            "15P Very Thick"}
        ' Each translated list follows the En order entry by entry, so index 2 is the
        ' generic-metals choice in every language. Every label keeps its leading token (01P, 02P,
        ' 03P, 05P or 15P) untranslated. Indexes 0 and 1 both begin with 01P, so the token alone
        ' does not tell those two apart; only their position does.
        mlccc_THX_ThicknessStrategy.De = New String() {"01P Metallschläuche", "01P Thin Metal Pipe", _
            "02P Generische Metals", "03P Plastics, Iron Pipe", "05P Thick Kunststoffe, Keramik, Mörtel", _
            "15P Sehr dick"}
        mlccc_THX_ThicknessStrategy.Fr = New String() {"01P Tube métal", "01P Tuyaux de tôle mince", _
            "02P Métaux génériques", "03P Plastiques, Iron Pipe", "05P Matières plastiques épais, Céramique, mortier", _
            "15P Très épais"}
        mlccc_THX_ThicknessStrategy.Sp = New String() {"01P Tubería metálica", "01P Tubo de metal delgado", _
            "02P Metales genéricos", "03P Plásticos, tubería de hierro", "05P Plásticos gruesos, cerámica, mortero", _
            "15P Muy grueso"}
        ' The Jp, Cs and Kr labels keep the ASCII token and a space before the native text,
        ' matching the layout of the European entries.
        mlccc_THX_ThicknessStrategy.Jp = New String() {"01P 金属チューブ", "01P 薄い金属パイプ", _
            "02P 汎用の金属", "03P プラスチック、鉄パイプ", "05P 厚いプラスチック、セラミックス、モルタル", _
            "15P とても太い"}
        mlccc_THX_ThicknessStrategy.Ru = New String() {"01P металлических труб", "01P Тонкая металлическая труба", _
            "02P металлов", "03P Пластмассы, железной трубой", "05P Толстые пластмассы, керамика, раствор", _
            "15P Очень толстый"}
        mlccc_THX_ThicknessStrategy.Cs = New String() {"01P 金属管材", "01P 金属薄壁管", _
            "02P 普通金属", "03P 塑料、铁管", "05P 厚塑料、陶瓷、砂浆", _
            "15P 极厚"}
        mlccc_THX_ThicknessStrategy.Kr = New String() {"01P 금속 배관", "01P 얇은 금속 파이프", _
            "02P 일반 금속", "03P 플라스틱, 철 파이프", "05P 두꺼운 플라스틱, 세라믹, 모르타르", _
            "15P 아주 두꺼움"}
        mlccc_THX_ThicknessStrategy.Pg = New String() {"01P Tubos de metal", "01P Tubos de metal fino", _
            "02P Metalli generici", "03P Plásticos, tubos de ferro", "05P Plásticos de espessura, Cerâmica, Argamassa", _
            "15P Bem Grosso"}
        mlccc_THX_ThicknessStrategy.It = New String() {"01P Tubi di metallo", "01P Metallo del tubo sottile", _
            "02P Metalli generici", "03P Plastica, ferro tubo", "05P Plastica spessa, ceramica, malta", _
            "15P Molto spesso"}
        mlccc_THX_ThicknessStrategy.Du = New String() {"01P Metalen buizen", "01P Dunne metalen buizen in", _
            "02P Generieke Metals", "03P Plastics, Iron Pipe", "05P Dikke plastic, keramiek, Mortel", _
            "15P Zeer Dikke"}
        mlccc_THX_ThicknessStrategy.Sw = New String() {"01P Metallrör", "01P Tunn metallrör", _
            "02P Generiska Metaller", "03P Plast, järnrör", "05P Tjocka Plast, keramik, murbruk", _
            "15P mycket tjocka"}
        mlccc_THX_ThicknessStrategy.Nw = New String() {"01P Metallrør", "01P Tynn Metal Pipe", _
            "02P Generiske Metals", "03P Plast, Iron Pipe", "05P Tykke plast, keramikk, mørtel", _
            "15P svært tykk"}
        mlccc_THX_ThicknessStrategy.Pl = New String() {"01P Rura metalowa", "01P Cienka rura metalowa", _
            "02P Metale generyczne", "03P Rura z tworzywa sztucznego, żelaza", "05P Grube tworzywo sztuczne, ceramika, zaprawa", _
            "15P Bardzo grube"}
        ' Each value equals its own index, so the position of the selected label and the value it
        ' maps to are the same number. For example, picking index 5, "15P Very Thick" in En,
        ' yields 5. Moving a label in the text arrays without moving its value here would pair
        ' that label with a different number.
        mlccc_THX_ThicknessStrategy.SYMEDORVals = New Integer() {0, 1, 2, 3, 4, 5}
        ' All six flags are 1, so every choice is marked the same way. Setting one entry to
        ' another value affects only the choice at that index and leaves the other five as they
        ' are.
        mlccc_THX_ThicknessStrategy.Valids = New Integer() {1, 1, 1, 1, 1, 1}

        ' Caption for the automatic analysis mode. The It, Du, Sw and Nw slots hold the English
        ' text.
        mlCap_THX_AutomaticMode.En = "Automatic Analysis Mode"
        mlCap_THX_AutomaticMode.De = "Automatische Analyse-Modus"
        mlCap_THX_AutomaticMode.Fr = "Mode d'analyse automatique"
        mlCap_THX_AutomaticMode.Sp = "Modo de análisis automático"
        mlCap_THX_AutomaticMode.Jp = "自動解析モード"
        mlCap_THX_AutomaticMode.Ru = "Режим автоматического анализа"
        mlCap_THX_AutomaticMode.Cs = "自动分析模式"
        mlCap_THX_AutomaticMode.Kr = "자동 분석 모드"
        mlCap_THX_AutomaticMode.Pg = "Modo de Análise Automática"
        mlCap_THX_AutomaticMode.It = "Automatic Analysis Mode"
        mlCap_THX_AutomaticMode.Du = "Automatic Analysis Mode"
        mlCap_THX_AutomaticMode.Sw = "Automatic Analysis Mode"
        mlCap_THX_AutomaticMode.Nw = "Automatic Analysis Mode"
        mlCap_THX_AutomaticMode.Pl = "Tryb analizy automatycznej"

        ' Tubing mode caption. As with the automatic mode caption, the It, Du, Sw and Nw slots
        ' keep the English wording.
        mlCap_THX_TubingMode.En = "Tubing Mode"
        mlCap_THX_TubingMode.De = "Tubing-Modus"
        mlCap_THX_TubingMode.Fr = "Mode de tubes"
        mlCap_THX_TubingMode.Sp = "Tubería de modo"
        mlCap_THX_TubingMode.Jp = "チューブモード"
        mlCap_THX_TubingMode.Ru = "Трубы режим"
        mlCap_THX_TubingMode.Cs = "管道模式"
        mlCap_THX_TubingMode.Kr = "배관 모드"
        mlCap_THX_TubingMode.Pg = "Modo de tubulação"
        mlCap_THX_TubingMode.It = "Tubing Mode"
        mlCap_THX_TubingMode.Du = "Tubing Mode"
        mlCap_THX_TubingMode.Sw = "Tubing Mode"
        mlCap_THX_TubingMode.Nw = "Tubing Mode"
        mlCap_THX_TubingMode.Pl = "Tryb przewodu rurowego"

        ' Two-line instruction joined with vbCrLf, so the caption spans two lines: first take the
        ' transducer off the pipe and clean it, then tick to lock the reference. The Cs and Kr
        ' slots are single strings with no vbCrLf, so in those languages the whole instruction
        ' sits on one line.
        mlCap_THX_SetRefrence.En = "Remove from Pipe and Clean Transducer" & vbCrLf & "THEN Check to Lock Reference"
        mlCap_THX_SetRefrence.De = "Entfernen von Rohr und Clean Transducer" & vbCrLf & "Dann überprüfen Reference sperren"
        mlCap_THX_SetRefrence.Fr = "Retirer de la Pipe et du transducteur Clean" & vbCrLf & "Ensuite, vérifiez à l'écluse de référence"
        mlCap_THX_SetRefrence.Sp = "Retirar el tubo del transductor y limpio" & vbCrLf & "A continuación, comprobar para bloquear Referencia"
        mlCap_THX_SetRefrence.Jp = "パイプとクリーントランスデューサから削除" & vbCrLf & "[参照のロックを確認し"
        mlCap_THX_SetRefrence.Ru = "Удалить из трубы и чистой преобразователя" & vbCrLf & "Затем проверьте, Блокировка Ссылка"
        mlCap_THX_SetRefrence.Cs = "从管道移除并清除传感器, 然后检查以锁定参照"
        mlCap_THX_SetRefrence.Kr = "파이프에서 분리하고 변환기를 닦은 다음 참고 상태로 잠그려면 선택"
        mlCap_THX_SetRefrence.Pg = "Retire do Cachimbo e Transdutor Limpo" & vbCrLf & "Em seguida, verifique para Lock Referência"
        mlCap_THX_SetRefrence.It = "Remove from Pipe and Clean Transducer" & vbCrLf & "THEN Check to Lock Reference"
        mlCap_THX_SetRefrence.Du = "Remove from Pipe and Clean Transducer" & vbCrLf & "THEN Check to Lock Reference"
        mlCap_THX_SetRefrence.Sw = "Remove from Pipe and Clean Transducer" & vbCrLf & "THEN Check to Lock Reference"
        mlCap_THX_SetRefrence.Nw = "Remove from Pipe and Clean Transducer" & vbCrLf & "THEN Check to Lock Reference"
        mlCap_THX_SetRefrence.Pl = "Wyjmij przetwornik z rury i wyczyść go," & vbCrLf & "a NASTĘPNIE zaznacz, by zablokować punkt odniesienia"

        ' Counterpart of SetRefrence for tubing. The second line is the same lock instruction in
        ' every slot, and only the first line changes: it asks to apply the transducer and
        ' couplant to the pipe instead of removing it. The Cs and Kr slots again hold both steps
        ' on one line without vbCrLf.
        mlCap_THX_SetRefrenceTubing.En = "Apply Transducer and Couplant To Pipe" & vbCrLf & "THEN Check to Lock Reference"
        mlCap_THX_SetRefrenceTubing.De = "Bewerben Transducer und Koppelmittel Um Rohr" & vbCrLf & "Dann überprüfen Reference sperren"
        mlCap_THX_SetRefrenceTubing.Fr = "Appliquer transducteur et Couplant Pour tuyau" & vbCrLf & "Ensuite, vérifiez à l'écluse de référence"
        mlCap_THX_SetRefrenceTubing.Sp = "Aplicar transductor y el acoplador a la tubería" & vbCrLf & "A continuación, comprobar para bloquear Referencia"
        mlCap_THX_SetRefrenceTubing.Jp = "パイプにトランスデューサと接触媒質を適用" & vbCrLf & "[参照のロックを確認し"
        mlCap_THX_SetRefrenceTubing.Ru = "Применение преобразователей и контактная жидкость для труб" & vbCrLf & "Затем проверьте, Блокировка Ссылка"
        mlCap_THX_SetRefrenceTubing.Cs = "将传感器和耦合剂应用于管道，然后检查以锁定参照"
        mlCap_THX_SetRefrenceTubing.Kr = "변환기를 파이프에 장착하고 접촉매질을 바른 다음 참고 상태로 잠그려면 선택"
        mlCap_THX_SetRefrenceTubing.Pg = "Aplicar transdutor eo Acoplante Para Tubo" & vbCrLf & "Em seguida, verifique para Lock Referência"
        mlCap_THX_SetRefrenceTubing.It = "Apply Transducer and Couplant To Pipe" & vbCrLf & "THEN Check to Lock Reference"
        mlCap_THX_SetRefrenceTubing.Du = "Apply Transducer and Couplant To Pipe" & vbCrLf & "THEN Check to Lock Reference"
        mlCap_THX_SetRefrenceTubing.Sw = "Apply Transducer and Couplant To Pipe" & vbCrLf & "THEN Check to Lock Reference"
        mlCap_THX_SetRefrenceTubing.Nw = "Apply Transducer and Couplant To Pipe" & vbCrLf & "THEN Check to Lock Reference"
        mlCap_THX_SetRefrenceTubing.Pl = "Zamontuj przetwornik i substancję sprzęgającą na rurze," & vbCrLf & "a NASTĘPNIE zaznacz, by zablokować punkt odniesienia"

        ' Caption whose English text reads as an action that stores into the pipe wall setting.
        ' The It, Du, Sw and Nw slots carry that English text unchanged.
        mlCap_THX_Store.En = "Store to Pipe Wall Setting"
        mlCap_THX_Store.De = "Speichern, um Rohrwand Setting"
        mlCap_THX_Store.Fr = "Stocker à la paroi du tube de réglage"
        mlCap_THX_Store.Sp = "Guarde a Pipe Marco pared"
        mlCap_THX_Store.Jp = "管壁の設定を保存する"
        mlCap_THX_Store.Ru = "Хранить в настройки Стенка трубы"
        mlCap_THX_Store.Cs = "存储到管壁设置"
        mlCap_THX_Store.Kr = "파이프 벽 설정에 저장"
        mlCap_THX_Store.Pg = "Armazenar em Pipe Definição da parede"
        mlCap_THX_Store.It = "Store to Pipe Wall Setting"
        mlCap_THX_Store.Du = "Store to Pipe Wall Setting"
        mlCap_THX_Store.Sw = "Store to Pipe Wall Setting"
        mlCap_THX_Store.Nw = "Store to Pipe Wall Setting"
        mlCap_THX_Store.Pl = "Zapisz w ustawieniu ścianki rury"

        ' First of three peak captions: the best-peak label, followed by two numbered ones. It is
        ' the only one of the three with its own name rather than a number.
        mlCap_THX_PeakM.En = "Best Peak"
        mlCap_THX_PeakM.De = "Beste Spitze"
        mlCap_THX_PeakM.Fr = "Meilleur Crête"
        mlCap_THX_PeakM.Sp = "Mejor pico"
        mlCap_THX_PeakM.Jp = "ベストピーク"
        mlCap_THX_PeakM.Ru = "Лучший пик"
        mlCap_THX_PeakM.Cs = "最佳峰值"
        mlCap_THX_PeakM.Kr = "최고 피크"
        mlCap_THX_PeakM.Pg = "Melhor Pico"
        mlCap_THX_PeakM.It = "Best Peak"
        mlCap_THX_PeakM.Du = "Best Peak"
        mlCap_THX_PeakM.Sw = "Best Peak"
        mlCap_THX_PeakM.Nw = "Best Peak"
        mlCap_THX_PeakM.Pl = "Najwyższa wartość szczytowa"

        ' Peak 1 and Peak 2 differ only in the trailing digit in every slot, so the two captions
        ' stay parallel across all fourteen languages.
        mlCap_THX_Peak1.En = "Peak 1"
        mlCap_THX_Peak1.De = "Peak 1"
        mlCap_THX_Peak1.Fr = "Pic 1"
        mlCap_THX_Peak1.Sp = "El pico 1"
        mlCap_THX_Peak1.Jp = "ピーク1"
        mlCap_THX_Peak1.Ru = "Пик 1"
        mlCap_THX_Peak1.Cs = "峰值 1"
        mlCap_THX_Peak1.Kr = "피크 1"
        mlCap_THX_Peak1.Pg = "O pico 1"
        mlCap_THX_Peak1.It = "Peak 1"
        mlCap_THX_Peak1.Du = "Peak 1"
        mlCap_THX_Peak1.Sw = "Peak 1"
        mlCap_THX_Peak1.Nw = "Peak 1"
        mlCap_THX_Peak1.Pl = "Wartość szczytowa 1"

        mlCap_THX_Peak2.En = "Peak 2"
        mlCap_THX_Peak2.De = "Peak 2"
        mlCap_THX_Peak2.Fr = "Pic 2"
        mlCap_THX_Peak2.Sp = "El pico 2"
        mlCap_THX_Peak2.Jp = "ピーク2"
        mlCap_THX_Peak2.Ru = "Пик 2"
        mlCap_THX_Peak2.Cs = "峰值 2"
        mlCap_THX_Peak2.Kr = "피크 2"
        mlCap_THX_Peak2.Pg = "O pico 2"
        mlCap_THX_Peak2.It = "Peak 2"
        mlCap_THX_Peak2.Du = "Peak 2"
        mlCap_THX_Peak2.Sw = "Peak 2"
        mlCap_THX_Peak2.Nw = "Peak 2"
        mlCap_THX_Peak2.Pl = "Wartość szczytowa 2"


    End Sub


    ''' <summary>
    ''' Assigns the status bar texts: the TT spacing, raw TT and offset labels, the shutdown
    ''' messages, the no-connection warning, and the battery and version labels. Like the thickness
    ''' method, it writes all fourteen slots of each field and touches nothing else, so its result
    ''' does not depend on when it runs.
    ''' </summary>
    Private Sub Set_Strings_SBAR_STARTUP()
        '            SBAR_STARTUP                           En                    De                  Fr              Sp          Jp          Ru                          Cs          Kr         Pg               It                  Du             Sw           Nw               Pl
        mlCap_StatusBar_TT_TransducerSpacing.En = "TT Spacing:"
        mlCap_StatusBar_TT_TransducerSpacing.De = "TT-Abstand:"
        mlCap_StatusBar_TT_TransducerSpacing.Fr = "Espacement TT:"
        mlCap_StatusBar_TT_TransducerSpacing.Sp = "Espacio TT:"
        mlCap_StatusBar_TT_TransducerSpacing.Jp = "TT　スペーシング:"
        mlCap_StatusBar_TT_TransducerSpacing.Ru = "Расстояние между УЗП:"
        mlCap_StatusBar_TT_TransducerSpacing.Cs = "TT 间隔:"
        mlCap_StatusBar_TT_TransducerSpacing.Kr = "TT 간격:"
        mlCap_StatusBar_TT_TransducerSpacing.Pg = "Espaçamento TT:"
        mlCap_StatusBar_TT_TransducerSpacing.It = "Spaziatura TT:"
        mlCap_StatusBar_TT_TransducerSpacing.Du = "TT afstand:"
        mlCap_StatusBar_TT_TransducerSpacing.Sw = "TT Mellanrum:"
        mlCap_StatusBar_TT_TransducerSpacing.Nw = "TT-spredning:"
        mlCap_StatusBar_TT_TransducerSpacing.Pl = "Odstęp TT:"


        ' Raw TT label. The Sp, Pg, It, Du and Nw slots keep the English text.
        mlCap_StatusBar_TT_RawDT.En = "Raw TT"
        mlCap_StatusBar_TT_RawDT.De = "Roh TT"
        mlCap_StatusBar_TT_RawDT.Fr = "Brut TT"
        mlCap_StatusBar_TT_RawDT.Sp = "Raw TT"
        mlCap_StatusBar_TT_RawDT.Jp = "ヌル"
        mlCap_StatusBar_TT_RawDT.Ru = "Необр. дельта Т - ВИР"
        mlCap_StatusBar_TT_RawDT.Cs = "原始 TT"
        mlCap_StatusBar_TT_RawDT.Kr = "원시 TT"
        mlCap_StatusBar_TT_RawDT.Pg = "Raw TT"
        mlCap_StatusBar_TT_RawDT.It = "Raw TT"
        mlCap_StatusBar_TT_RawDT.Du = "Raw TT"
        mlCap_StatusBar_TT_RawDT.Sw = "Rå TT"
        mlCap_StatusBar_TT_RawDT.Nw = "Raw TT"
        mlCap_StatusBar_TT_RawDT.Pl = "Pierwotny TT"

        ' Offset label for the raw SS value. The Sp, It, Du and Nw slots hold the English text.
        mlCap_StatusBar_TT_Offset.En = "Raw SS Offset"
        mlCap_StatusBar_TT_Offset.De = "Roh SS Offset"
        mlCap_StatusBar_TT_Offset.Fr = "Brut SS Compenser"
        mlCap_StatusBar_TT_Offset.Sp = "Raw SS Offset"
        mlCap_StatusBar_TT_Offset.Jp = "オフセット"
        mlCap_StatusBar_TT_Offset.Ru = "Скорость звука смещение"
        mlCap_StatusBar_TT_Offset.Cs = "原始 SS 偏移"
        mlCap_StatusBar_TT_Offset.Kr = "원시 SS 오프셋"
        mlCap_StatusBar_TT_Offset.Pg = "Raw SS Compensar"
        mlCap_StatusBar_TT_Offset.It = "Raw SS Offset"
        mlCap_StatusBar_TT_Offset.Du = "Raw SS Offset"
        mlCap_StatusBar_TT_Offset.Sw = "Rå SS Offset"
        mlCap_StatusBar_TT_Offset.Nw = "Raw SS Offset"
        mlCap_StatusBar_TT_Offset.Pl = "Pierwotny SS Offset"

        ' The En, Cs, Kr and Pl texts end with a dash and a space, while the rest end with a bare
        ' dash. Any text placed directly after this caption is therefore spaced differently
        ' depending on the language.
        mlCap_StatusBar_AutoShuttingDown.En = "Low Battery - Shutting Down - "
        mlCap_StatusBar_AutoShuttingDown.De = "Low Battery - Wird abgeschaltet -"
        mlCap_StatusBar_AutoShuttingDown.Fr = "Batterie faible - Arrêt -"
        mlCap_StatusBar_AutoShuttingDown.Sp = "batería Baja - Apagando -"
        mlCap_StatusBar_AutoShuttingDown.Jp = "ローバッテリー - シャットダウン  -"
        mlCap_StatusBar_AutoShuttingDown.Ru = "низкий уровень заряда - Выключение  -"
        mlCap_StatusBar_AutoShuttingDown.Cs = "低电量 - 正在关闭 - "
        mlCap_StatusBar_AutoShuttingDown.Kr = "배터리 부족 - 종료 - "
        mlCap_StatusBar_AutoShuttingDown.Pg = "Low Battery - Desligar -"
        mlCap_StatusBar_AutoShuttingDown.It = "Batteria scarica - Chiusura in corso -"
        mlCap_StatusBar_AutoShuttingDown.Du = "low Battery - Wordt afgesloten -"
        mlCap_StatusBar_AutoShuttingDown.Sw = "Svagt batteri - Stänger Av -"
        mlCap_StatusBar_AutoShuttingDown.Nw = "Svakt batteri - Slår av -"
        mlCap_StatusBar_AutoShuttingDown.Pl = "Niski poziom baterii – wyłączanie - "

        ' Plain shutdown caption. In each language it uses the same wording as the middle part of
        ' the low-battery message, apart from letter case in Pl, without the surrounding dashes.
        mlCap_StatusBar_ShuttingDown.En = "Shutting Down"
        mlCap_StatusBar_ShuttingDown.De = "Wird abgeschaltet"
        mlCap_StatusBar_ShuttingDown.Fr = "Arrêt"
        mlCap_StatusBar_ShuttingDown.Sp = "Apagando"
        mlCap_StatusBar_ShuttingDown.Jp = "シャットダウン"
        mlCap_StatusBar_ShuttingDown.Ru = "Выключение"
        mlCap_StatusBar_ShuttingDown.Cs = "正在关闭"
        mlCap_StatusBar_ShuttingDown.Kr = "종료"
        mlCap_StatusBar_ShuttingDown.Pg = "Desligar"
        mlCap_StatusBar_ShuttingDown.It = "Chiusura in corso"
        mlCap_StatusBar_ShuttingDown.Du = "Wordt afgesloten"
        mlCap_StatusBar_ShuttingDown.Sw = "Stänger Av"
        mlCap_StatusBar_ShuttingDown.Nw = "Slår av"
        mlCap_StatusBar_ShuttingDown.Pl = "Wyłączanie"

        ' Every slot wraps the translated phrase in the same prefix of two arrows and the same
        ' suffix of two arrows plus a trailing space. This keeps the arrow padding identical in
        ' all languages, and a new translation has to keep that exact padding to match.
        mlCap_StatusBar_SlideToShutDown.En = ">   >   Slide To Shut Down   >   > "
        mlCap_StatusBar_SlideToShutDown.De = ">   >   Schieben, um abzuschalten   >   > "
        mlCap_StatusBar_SlideToShutDown.Fr = ">   >   Faire glisser pour arrêter   >   > "
        mlCap_StatusBar_SlideToShutDown.Sp = ">   >   Deslizar para apagar   >   > "
        mlCap_StatusBar_SlideToShutDown.Jp = ">   >   スライドS/W（シャットダウン）   >   > "
        mlCap_StatusBar_SlideToShutDown.Ru = ">   >   скользить для выкл   >   > "
        mlCap_StatusBar_SlideToShutDown.Cs = ">   >   滑动关闭   >   > "
        mlCap_StatusBar_SlideToShutDown.Kr = ">   >   밀어서 종료   >   > "
        mlCap_StatusBar_SlideToShutDown.Pg = ">   >   Deslize para desligar   >   > "
        mlCap_StatusBar_SlideToShutDown.It = ">   >   Scorrere per chiudere   >   > "
        mlCap_StatusBar_SlideToShutDown.Du = ">   >   Schuiven om te sluiten   >   > "
        mlCap_StatusBar_SlideToShutDown.Sw = ">   >   Dra För Att Stänga Av   >   > "
        mlCap_StatusBar_SlideToShutDown.Nw = ">   >   Skyv for å slå av   >   > "
        mlCap_StatusBar_SlideToShutDown.Pl = ">   >   Przesuń palcem, by wyłączyć   >   > "


        ' Every slot opens and closes with an exclamation mark, so the warning has the same
        ' framing in all fourteen languages.
        mlCap_StatusBar_NoConnection.En = "!No Connection!"
        mlCap_StatusBar_NoConnection.De = "!Keine Verbindung!"
        mlCap_StatusBar_NoConnection.Fr = "!Pas de connexion!"
        mlCap_StatusBar_NoConnection.Sp = "!Sin conexión!"
        mlCap_StatusBar_NoConnection.Jp = "!接続なし!"
        mlCap_StatusBar_NoConnection.Ru = "!не связаны!"
        mlCap_StatusBar_NoConnection.Cs = "!无连接!"
        mlCap_StatusBar_NoConnection.Kr = "!연결 없음!"
        mlCap_StatusBar_NoConnection.Pg = "!Sem conexão!"
        mlCap_StatusBar_NoConnection.It = "!Nessun Collegamento!"
        mlCap_StatusBar_NoConnection.Du = "!Geen verbinding!"
        mlCap_StatusBar_NoConnection.Sw = "!Ingen anslutning!"
        mlCap_StatusBar_NoConnection.Nw = "!Ingen Tilkobling!"
        mlCap_StatusBar_NoConnection.Pl = "!Brak połączenia!"


        ' Battery label. De and Fr share one word, as do Sw and Nw, and Sp and Pl differ only by
        ' an accent.
        mlCap_StatusBar_Battery.En = "Battery"
        mlCap_StatusBar_Battery.De = "Batterie"
        mlCap_StatusBar_Battery.Fr = "Batterie"
        mlCap_StatusBar_Battery.Sp = "Batería"
        mlCap_StatusBar_Battery.Jp = "電池"
        mlCap_StatusBar_Battery.Ru = "Батарея"
        mlCap_StatusBar_Battery.Cs = "电池"
        mlCap_StatusBar_Battery.Kr = "배터리"
        mlCap_StatusBar_Battery.Pg = "Bateria"
        mlCap_StatusBar_Battery.It = "Batteria"
        mlCap_StatusBar_Battery.Du = "Batterij"
        mlCap_StatusBar_Battery.Sw = "Batteri"
        mlCap_StatusBar_Battery.Nw = "Batteri"
        mlCap_StatusBar_Battery.Pl = "Bateria"


        ' Version label. The En, De, Fr and Sw slots hold the same text.
        mlCap_StatusBar_Version.En = "Version"
        mlCap_StatusBar_Version.De = "Version"
        mlCap_StatusBar_Version.Fr = "Version"
        mlCap_StatusBar_Version.Sp = "Versión"
        mlCap_StatusBar_Version.Jp = "バージョン"
        mlCap_StatusBar_Version.Ru = "Версия"
        mlCap_StatusBar_Version.Cs = "版本"
        mlCap_StatusBar_Version.Kr = "버전"
        mlCap_StatusBar_Version.Pg = "Versão"
        mlCap_StatusBar_Version.It = "Versione"
        mlCap_StatusBar_Version.Du = "Versie"
        mlCap_StatusBar_Version.Sw = "Version"
        mlCap_StatusBar_Version.Nw = "Versjon"
        mlCap_StatusBar_Version.Pl = "Wersja"


    End Sub

#End Region

End Class
