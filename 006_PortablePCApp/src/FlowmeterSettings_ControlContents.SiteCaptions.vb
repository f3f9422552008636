' Loads the display text for the site, fluid, pipe and liner settings screens into caption and
' list fields of this class, with one string or string array for each of the 14 language
' properties from En to Pl. A caption holds a single string per language. A list object also
' carries an integer SYMEDORVals array of codes and an integer Valids array of 0/1 flags, and only
' array position ties these to the names. Pipe and liner codes equal their positions, but the
' fluid codes are shuffled, so reordering the fluid list does the most harm. Once the pipe
' material arrays exist, the pipe caption and its 14 name arrays are handed to ScheduleHelper, so
' that step must run after those arrays are built.
Partial Public Class FlowmeterSettings_ControlContents

#Region "Startup Procedures"

    ''' <summary>
    ''' Fills in the text of every caption and drop-down list on the site, fluid, pipe and liner
    ''' screens, with one property per language from En through Pl. Each drop-down has a set of
    ''' per-language name arrays plus an SYMEDORVals array and a Valids array, and all of them are
    ''' matched by position. The sub only assigns literals, so calling it again sets the same
    ''' values, and each call builds new arrays for the lists.
    ''' </summary>
    Private Sub Set_Strings_SITE()
        'If you add strings here, make sure you add new combobox options in ChangeLanguage_MultilingualStrings Function also.
        '(1) Screen

        mlCap_Site_CreateFromDefaults.En = "Create New Site From" & vbCrLf & "DEFAULT Settings"
        ' vbCrLf is a carriage return plus a line feed, so each caption joined with it holds two
        ' lines of text. The En caption on the line before is "Create New Site From" (20
        ' characters), then the two break characters, then "DEFAULT Settings" (16 characters), 38
        ' characters in all. Moving the vbCrLf only moves the break, since nothing in this sub
        ' measures the pieces. The Jp, Cs and Kr values are single literals with no break.
        mlCap_Site_CreateFromDefaults.De = "Neues Projekt mit" & vbCrLf & "STANDARD-Einstellungen erstellen"
        mlCap_Site_CreateFromDefaults.Fr = "Créer le nouveau site à partir" & vbCrLf & "des paramètres par défaut"
        mlCap_Site_CreateFromDefaults.Sp = "Crear nuevo sitio a partir" & vbCrLf & "de la configuración por defecto"
        ' The Jp text is one short phrase with no vbCrLf, so in Japanese this caption shows as one
        ' line while most other languages show two.
        mlCap_Site_CreateFromDefaults.Jp = "サイト作成"
        mlCap_Site_CreateFromDefaults.Ru = "Создать новый объект из" & vbCrLf & "установок по умолчанию"
        mlCap_Site_CreateFromDefaults.Cs = "从 默认 设置创建新站点"
        mlCap_Site_CreateFromDefaults.Kr = "기본 설정에서 새 사이트 생성"
        mlCap_Site_CreateFromDefaults.Pg = "Criar novo site de" & vbCrLf & "Configurações PADRÃO"
        mlCap_Site_CreateFromDefaults.It = "Crea nuovo sito dalle" & vbCrLf & "impostazioni PREDEFINITE"
        mlCap_Site_CreateFromDefaults.Du = "Nieuwe site vanuit" & vbCrLf & "STANDAARD-instellingen aanmaken"
        mlCap_Site_CreateFromDefaults.Sw = "Skapa ny Plats Från" & vbCrLf & "DEFAULT inst."
        mlCap_Site_CreateFromDefaults.Nw = "Opprett ny side fra" & vbCrLf & "STANDARD innstillinger"
        mlCap_Site_CreateFromDefaults.Pl = "Utwórz nowe miejsce przy" & vbCrLf & "użyciu ustawień DOMYŚLNYCH"

        ' In each language these captions share their first line with the CreateFromDefaults
        ' captions just before them; only the text after vbCrLf differs. For example, De ends in
        ' "aktuellen Einstellungen erstellen" here and "STANDARD-Einstellungen erstellen" there.
        ' In Jp, Cs and Kr the two captions differ as whole strings. If the shared first line is
        ' edited in one caption and not the other, the first lines of the pair no longer match.
        mlCap_Site_CreateFromCurrent.En = "Create New Site From" & vbCrLf & "CURRENT Settings"
        mlCap_Site_CreateFromCurrent.De = "Neues Projekt mit" & vbCrLf & "aktuellen Einstellungen erstellen"
        mlCap_Site_CreateFromCurrent.Fr = "Créer le nouveau site à partir" & vbCrLf & "des paramètres actuels"
        mlCap_Site_CreateFromCurrent.Sp = "Crear nuevo sitio a partir" & vbCrLf & "de la configuración actual"
        mlCap_Site_CreateFromCurrent.Jp = "新規作成"
        mlCap_Site_CreateFromCurrent.Ru = "Создать новый объект из" & vbCrLf & "текущих установок"
        mlCap_Site_CreateFromCurrent.Cs = "从 当前 设置创建新站点"
        mlCap_Site_CreateFromCurrent.Kr = "현재 설정에서 새 사이트 생성"
        mlCap_Site_CreateFromCurrent.Pg = "Criar novo site de" & vbCrLf & "Configurações atuais"
        mlCap_Site_CreateFromCurrent.It = "Crea nuovo sito dalle" & vbCrLf & "impostazioni correnti"
        mlCap_Site_CreateFromCurrent.Du = "Nieuwe site vanuit" & vbCrLf & "huidige instellingen aanmaken"
        ' Sw shortens the second line to "Nuvarande inst.", the same "inst." abbreviation used by
        ' its CreateFromDefaults and LoadDefaults captions. The line is kept short like its
        ' partner.
        mlCap_Site_CreateFromCurrent.Sw = "Skapa ny Plats Från" & vbCrLf & "Nuvarande inst."
        mlCap_Site_CreateFromCurrent.Nw = "Opprett ny side fra" & vbCrLf & "gjeldende innstillinger"
        mlCap_Site_CreateFromCurrent.Pl = "Utwórz nowe miejsce przy" & vbCrLf & "użyciu ustawień BIEŻĄCYCH"

        ' The site name caption is one line in every language, with no vbCrLf, unlike the two
        ' create-site captions before it.
        mlCap_Site_SiteName.En = "Site Name"
        mlCap_Site_SiteName.De = "Projektname"
        mlCap_Site_SiteName.Fr = "Nom du site"
        mlCap_Site_SiteName.Sp = "Nombre del sitio"
        mlCap_Site_SiteName.Jp = "サイト名称"
        mlCap_Site_SiteName.Ru = "Имя объекта"
        mlCap_Site_SiteName.Cs = "站点名称"
        mlCap_Site_SiteName.Kr = "사이트 이름"
        mlCap_Site_SiteName.Pg = "Nome do site"
        mlCap_Site_SiteName.It = "Nome sito"
        mlCap_Site_SiteName.Du = "Locatie naam"
        mlCap_Site_SiteName.Sw = "Plats Namn"
        mlCap_Site_SiteName.Nw = "Stedsnavn"
        mlCap_Site_SiteName.Pl = "Nazwa miejsca"

        ' All 14 properties hold the same text "Default", so this caption reads the same whichever
        ' language is active. To translate it for one language, change only that language's
        ' property; the other 13 stay as they are.
        mlCap_Site_Default.En = "Default"
        mlCap_Site_Default.De = "Default"
        mlCap_Site_Default.Fr = "Default"
        mlCap_Site_Default.Sp = "Default"
        mlCap_Site_Default.Jp = "Default"
        mlCap_Site_Default.Ru = "Default"
        mlCap_Site_Default.Cs = "Default"
        mlCap_Site_Default.Kr = "Default"
        mlCap_Site_Default.Pg = "Default"
        mlCap_Site_Default.It = "Default"
        mlCap_Site_Default.Du = "Default"
        mlCap_Site_Default.Sw = "Default"
        mlCap_Site_Default.Nw = "Default"
        mlCap_Site_Default.Pl = "Default"

        ' The En unlock caption is "Unlock " followed by the En LoadDefaults caption set just
        ' after this block. Several languages build theirs the same way; It, for example, is
        ' "Sblocca " followed by "Carica impostazioni predefinite".
        mlCap_Site_UnlockLoadDefaults.En = "Unlock Load Default Settings"
        ' Inside a VB string literal a doubled quote "" stands for one " character. So the value
        ' here is „Standardeinstellungen laden" entsperren: the low opening mark „ is an ordinary
        ' character, and the "" becomes one straight closing quote. Removing one of the two quotes
        ' would end the literal early, and the line would not compile.
        mlCap_Site_UnlockLoadDefaults.De = "„Standardeinstellungen laden"" entsperren"
        mlCap_Site_UnlockLoadDefaults.Fr = "Déverrouiller le chargement des paramètres par défaut"
        mlCap_Site_UnlockLoadDefaults.Sp = "Desbloquear carga de configuración por defecto"
        mlCap_Site_UnlockLoadDefaults.Jp = "既定値の変更"
        mlCap_Site_UnlockLoadDefaults.Ru = "Разблокировать загрузку значений по умолчанию"
        ' The Cs text ends in a space, and that space is part of the stored caption like any other
        ' character.
        mlCap_Site_UnlockLoadDefaults.Cs = "解锁 加载默认设置 "
        mlCap_Site_UnlockLoadDefaults.Kr = "기본 설정 로드 잠금 해제"
        mlCap_Site_UnlockLoadDefaults.Pg = "Desbloquear Carregar configurações padrão"
        mlCap_Site_UnlockLoadDefaults.It = "Sblocca Carica impostazioni predefinite"
        mlCap_Site_UnlockLoadDefaults.Du = "Standaardinstellingen laden ontgrendelen"
        mlCap_Site_UnlockLoadDefaults.Sw = "Lås upp Ladda DEFAULT inst"
        mlCap_Site_UnlockLoadDefaults.Nw = "Lås opp lasting av standard innstillinger"
        mlCap_Site_UnlockLoadDefaults.Pl = "Odblokuj wczytywanie ustawień domyślnych"


        ' The En, De, Pg, It and Du texts here appear word for word inside the matching unlock
        ' captions just before. Rewording one of them here leaves the unlock caption with the old
        ' wording unless it is edited too.
        mlCap_Site_LoadDefaults.En = "Load Default Settings"
        mlCap_Site_LoadDefaults.De = "Standardeinstellungen laden"
        mlCap_Site_LoadDefaults.Fr = "Charger les paramètres par défaut"
        mlCap_Site_LoadDefaults.Sp = "Carga configuración por defecto"
        mlCap_Site_LoadDefaults.Jp = "既定値の選択"
        ' The Ru caption is abbreviated with periods and a hyphen. The Ru fluid captions further
        ' down use the same shortened style.
        mlCap_Site_LoadDefaults.Ru = "Загруз. станд. в-ны"
        mlCap_Site_LoadDefaults.Cs = "加载默认设置"
        mlCap_Site_LoadDefaults.Kr = "기본 설정 로드"
        mlCap_Site_LoadDefaults.Pg = "Carregar configurações padrão"
        mlCap_Site_LoadDefaults.It = "Carica impostazioni predefinite"
        mlCap_Site_LoadDefaults.Du = "Standaardinstellingen laden"
        mlCap_Site_LoadDefaults.Sw = "Ladda DEFAULT inst."
        mlCap_Site_LoadDefaults.Nw = "Last standard innstillinger"
        mlCap_Site_LoadDefaults.Pl = "Wczytaj ustawienia domyślne"

        '(9a) Screen

        mlCap_Fluid_Material.En = "Fluid"
        ' This caption labels the fluid drop-down whose per-language names, codes and flags are
        ' filled in just after it. The caption holds a single string per language, while the list
        ' fields hold parallel arrays.
        mlCap_Fluid_Material.De = "Flüssigkeit"
        mlCap_Fluid_Material.Fr = "fluide"
        mlCap_Fluid_Material.Sp = "Nombre del fluido"
        mlCap_Fluid_Material.Jp = "液体名称"
        mlCap_Fluid_Material.Ru = "Тип жид-ти"
        mlCap_Fluid_Material.Cs = "液体"
        mlCap_Fluid_Material.Kr = "유체"
        mlCap_Fluid_Material.Pg = "Fluido"
        mlCap_Fluid_Material.It = "Fluido"
        mlCap_Fluid_Material.Du = "Vloeistof"
        mlCap_Fluid_Material.Sw = "Vätska"
        mlCap_Fluid_Material.Nw = "Væske"
        mlCap_Fluid_Material.Pl = "Ciecz"

        ' Must use same translations in DataParser.vb
        mlccc_Fluid_Material.En = {"Water-Tap",
                                   "Water-Black",
                                   "Acetone",
                                   "Ammonia",
                                   "Benzene",
                                   "Brine",
                                   "Ethanol",
                                   "Ethylene Glycol 100%",
                                   "Ethylene Glycol 50%",
                                   "Ethylene Glycol 25%",
                                   "Gasoline",
                                   "Glycerin",
                                   "Isopropanol",
                                   "Kerosene",
                                   "Jet Fuel A1/JP8",
                                   "Jet Fuel B/JP4",
                                   "Jet Fuel JP10",
                                   "Methanol",
                                   "Milk 4%",
                                   "Oil Diesel",
                                   "Oil Diesel #1",
                                   "Oil Diesel #2",
                                   "Oil Hydraulic (Petro)",
                                   "Oil Lubricating",
                                   "Oil Motor (SAE 20/30)",
                                   "Propylene Glycol 100%",
                                   "Propylene Glycol 50%",
                                   "Propylene Glycol 25%",
                                   "Stoddard Solvent",
                                   "Water Distilled",
                                   "Water Sea",
                               "Custom",
                               "Ultem-Test"}
        ' Each language array lists the same 33 fluids in the same order as the En array. Only the
        ' position ties an entry to its code in SYMEDORVals, so an entry may be reworded but not
        ' moved, added or dropped in one language alone. The trailing remarks on the first two
        ' entries name the En entries they stand for.
        mlccc_Fluid_Material.De = {"Wasser", 'water-Tap
                                   "Abwasser",  'Water-Black
                                   "Aceton",
                                   "Ammoniak",
                                   "Benzol",
                                   "Sole",
                                   "Ethanol",
                                   "Ethylen-Glykol 100%",
                                   "Ethylen-Glykol 50%",
                                   "Ethylen-Glykol 25%",
                                   "Benzin",
                                   "Glycerin",
                                   "Isopropanol",
                                   "Kerosin",
                                   "Jet Fuel A1/JP8",
                                   "Jet Fuel B/JP4",
                                   "Jet Fuel JP10",
                                   "Methanol",
                                   "Milch 4%",
                                   "Dieselöl",
                                   "Dieselöl #1",
                                   "Dieselöl #2",
                                   "Hydrauliköl (Petro)",
                                   "Schmieröl",
                                   "Motoröl (SAE 20/30)",
                                   "Propylene-Glykol 100%",
                                   "Propylene-Glykol 50%",
                                   "Propylene-Glykol 25%",
                                   "Stoddard Solvent",
                                   "destilliertes Wasser",
                                   "Seewasser",
                                   "Benutzerdefiniert",
                               "Ultem-Test"}
        ' This array has 33 entries in the En order. "Custom" stays in English at position 31, and
        ' it still maps through position 31 of SYMEDORVals to code 0.
        mlccc_Fluid_Material.Fr = {"L'eau-Tap",
                                   "Eau-d'égout",
                                   "l'acétone",
                                   "ammoniac",
                                   "Benzène",
                                   "saumure",
                                   "L'éthanol",
                                   "L'éthylène glycol 100%",
                                   "L'éthylène glycol 50%",
                                   "L'éthylène glycol 25%",
                                   "Essence",
                                   "glycérine",
                                   "Isopropanol",
                                   "Kérosène",
                                   "Jet Fuel A1/JP8",
                                   "Jet Fuel B/JP4",
                                   "Jet Fuel JP10",
                                   "Le méthanol",
                                   "lait de 4%",
                                   "Huile Diesel",
                                   "Huile Diesel #1",
                                   "Huile Diesel #2",
                                   "huile hydraulique (Petro)",
                                   "Huile de graissage",
                                   "huile moteur (SAE 20/30)",
                                   "Propylene Glycol 100%",
                                   "Propylene Glycol 50%",
                                   "Propylene Glycol 25%",
                                   "Solvant Stoddard",
                                   "l'eau distillée",
                                   "eau de mer",
                               "Custom",
                               "Ultem-Test"}

        ' In Sp the custom choice is "Personal" at position 31, so it maps to code 0 like "Custom"
        ' in En. Worked trace: "Metanol" at position 17 reads SYMEDORVals(17) = 16, not 17,
        ' because positions 13 to 16 hold the codes 15, 14, 32 and 31.
        mlccc_Fluid_Material.Sp = {"El agua-Tap",
                                   "Aguas Residuales",
                                   "Acetona",
                                   "amoníaco",
                                   "Benceno",
                                   "salmuera",
                                   "Etanol",
                                   "El etileno glicol 100%",
                                   "El etileno glicol 50%",
                                   "El etileno glicol 25%",
                                   "Gasolina",
                                   "glicerina",
                                   "isopropanol",
                                   "Kerosene",
                                   "Jet Fuel A1/JP8",
                                   "Jet Fuel B/JP4",
                                   "Jet Fuel JP10",
                                   "Metanol",
                                   "Leche 4%",
                                   "Diesel Oil",
                                   "Diesel Oil #1",
                                   "Diesel Oil #2",
                                   "aceite hidráulico (Petro)",
                                   "Aceite Lubricante",
                                   "Aceite de motor (SAE 20/30)",
                                   "Propylene glicol 100%",
                                   "Propylene glicol 75%",
                                   "Propylene glicol 25%",
                                   "Disolvente de Stoddard",
                                   "agua destilada",
                                   "Agua de Mar",
                               "Personal",
                               "Ultem-Test"}

        ' Several Jp entries stay in English (the glycols, Gasoline, Glycerin, the jet fuels) and
        ' still line up only by position. The milk entry at position 18 is written with full-width
        ' digits and an ideographic space, stored just as written; it maps through SYMEDORVals(18)
        ' to code 17. "その他" at position 31 is the custom choice, with code 0.
        mlccc_Fluid_Material.Jp = {"水道水",
                                   "河川水",
                                   "アセトン",
                                   "アンモニア",
                                   "ベンゼン",
                                   "ブライン",
                                   "エタノール",
                                   "Ethylene Glycol 100%",
                                   "Ethylene Glycol 50%",
                                   "Ethylene Glycol 25%",
                                   "Gasoline",
                                   "Glycerin",
                                   "イソプロパノール",
                                   "ケロシン",
                                   "Jet Fuel A1/JP8",
                                   "Jet Fuel B/JP4",
                                   "Jet Fuel JP10",
                                   "メタノール",
                                   "牛乳　４％",
                                   "ディーゼル油",
                                   "ディーゼル油 #1",
                                   "ディーゼル油 #2",
                                   "油圧オイル",
                                   "潤滑オイル",
                                   "潤滑油（SAE20/30)",
                                   "Propylene Glycol 100%",
                                   "Propylene Glycol 50%",
                                   "Propylene Glycol 25%",
                                   "溶剤",
                                   "純水",
                                   "海水",
                               "その他",
                               "Ultem-Test"}

        ' The Ru jet fuel names are much longer than the En ones, but length does not matter
        ' because position alone links a name to its code. Worked trace: the B/JP4 entry at
        ' position 15 maps to 32, the largest code in the list, and the JP10 entry at position 16
        ' maps to 31.
        mlccc_Fluid_Material.Ru = {"Водопроводный кран",
                                   "сточные воды",
                                   "Ацетон",
                                   "Аммиак",
                                   "Бензол",
                                   "рассола",
                                   "Этанол",
                                   "этиленгликоля 100%",
                                   "этиленгликоля 50%",
                                   "Этиленгликоля 25%",
                                   "Бензин",
                                   "Глицерин",
                                   "изопропанол",
                                   "Керосин",
                                   "Топливо для реактивных двигателей A1/JP8",
                                   "Топливо для реактивных двигателей B/JP4",
                                   "Топливо для реактивных двигателей JP10",
                                   "Метанол",
                                   "молоко 4%",
                                   "дизельного топлива",
                                   "дизельного топлива #1",
                                   "дизельного топлива #2",
                                   "Масло гидравлическое (Петр)",
                                   "Смазочные масла",
                                   "моторное масло (SAE 20/30)",
                                   "Поли гликоль 100%",
                                   "Поли гликоль 75%",
                                   "Поли гликоля 25%",
                                   "Стоддард растворителя",
                                   "Вода дистиллированная",
                                   "морской воды",
                               "Пользовательский",
                               "Ultem-Тест"}

        ' Cs translates every fluid, including the custom choice "自定义" at position 31, which maps
        ' to code 0. Worked trace: "丙二醇 100%" at position 25 reads SYMEDORVals(25) = 22, three
        ' below its position, as for every entry from Oil Hydraulic at 22 through Water Sea at 30.
        mlccc_Fluid_Material.Cs = {"水龙头",
                                   "黑水",
                                   "丙酮",
                                   "氨",
                                   "苯",
                                   "盐水",
                                   "乙醇",
                                   "乙二醇 100%",
                                   "乙二醇 50%",
                                   "乙二醇 25%",
                                   "汽油",
                                   "甘油",
                                   "异丙醇",
                                   "煤油",
                                   "航空煤油 A1/JP8",
                                   "航空煤油 B/JP4",
                                   "航空煤油 JP10",
                                   "甲醇",
                                   "牛奶 4%",
                                   "柴油",
                                   "柴油 #1",
                                   "柴油 #2",
                                   "液压油 (Petro)",
                                   "润滑油",
                                   "机油 (SAE 20/30)",
                                   "丙二醇 100%",
                                   "丙二醇 50%",
                                   "丙二醇 25%",
                                   "斯托达溶剂",
                                   "蒸馏水",
                                   "海水",
                               "自定义",
                               "Ultem 测试"}

        ' This array must hold exactly 33 entries, the same length as SYMEDORVals and Valids, so count
        ' the entries after any edit.
        mlccc_Fluid_Material.Kr = {"수돗물",
                                   "침전물이 있는 물",
                                   "아세톤",
                                   "암모니아",
                                   "벤젠",
                                   "간수",
                                   "에탄올",
                                   "에탄올 글리콜 100%",
                                   "에탄올 글리콜 50%",
                                   "에탄올 글리콜 25%",
                                   "가솔린",
                                   "글리세린",
                                   "이소프로필 알코올",
                                   "등유",
                                   "제트 연료 A1/JP8",
                                   "제트 연료 B/JP4",
                                   "제트 연료 JP10",
                                   "메탄올",
                                   "우유 4%",
                                   "오일 디젤",
                                   "오일 디젤 #1",
                                   "오일 디젤 #2",
                                   "오일 수압(석유 산업)",
                                   "오일 급유",
                                   "오일 모터(SAE 20/30)",
                                   "프로필렌 글리콜 100%",
                                   "프로필렌 글리콜 50%",
                                   "프로필렌 글리콜 25%",
                                   "스토다드 용제",
                                   "증류수",
                                   "해수",
                               "사용자 정의",
                               "Ultem-테스트"}

        ' Pg mixes Portuguese names with English ones such as "Brine", "Milk 4%" and "Motor Oil
        ' (SAE 20/30)". None of that matters to the codes. Worked trace: "Óleo Diesel #2" at
        ' position 21 reads SYMEDORVals(21) = 30, one of the two diesel codes placed near the top
        ' of the range.
        mlccc_Fluid_Material.Pg = {"A água da torneira",
                                   "Água esgoto",
                                   "acetona",
                                   "amoníaco",
                                   "Benzeno",
                                   "Brine",
                                   "Etanol",
                                   "Etileno Glicol 100%",
                                   "Etileno Glicol 50%",
                                   "Etileno Glicol 25%",
                                   "Gasolina",
                                   "Glicerina",
                                   "Isopropanol",
                                   "Querosene",
                                   "Jet Fuel A1/JP8",
                                   "Jet Fuel B/JP4",
                                   "Jet Fuel JP10",
                                   "Metanol",
                                   "Milk 4%",
                                   "Óleo Diesel",
                                   "Óleo Diesel #1",
                                   "Óleo Diesel #2",
                                   "óleo hidráulico (Petro)",
                                   "Óleo lubrificante",
                                   "Motor Oil (SAE 20/30)",
                                   "Glicol Propylene 100%",
                                   "Glicol Propylene 50%",
                                   "Glicol Propylene 25%",
                                   "Stoddard Solvent",
                                   "Água destilada",
                                   "Água do Mar",
                               "Custom",
                               "Ultem-Test"}

        ' Worked trace for It: "Olio idraulico (Petro)" at position 22 reads SYMEDORVals(22) = 19.
        ' "Gasolio #1" at position 20 reads 29. Neighbouring names can therefore have codes far
        ' apart, so the position, not the code, is what must stay in step with En.
        mlccc_Fluid_Material.It = {"Acqua-Tap",
                                   "Acqua-da scolo",
                                   "acetone",
                                   "Ammonia",
                                   "Benzene",
                                   "salamoia",
                                   "L'etanolo",
                                   "Glicole etilenico 100%",
                                   "Glicole etilenico 50%",
                                   "Glicole etilenico 25%",
                                   "Gasoline",
                                   "Glicerina",
                                   "isopropanolo",
                                   "Kerosene",
                                   "Jet Fuel A1/JP8",
                                   "Jet Fuel B/JP4",
                                   "Jet Fuel JP10",
                                   "Metanolo",
                                   "Milk 4%",
                                   "Gasolio",
                                   "Gasolio #1",
                                   "Gasolio #2",
                                   "Olio idraulico (Petro)",
                                   "Olio lubrificante",
                                   "Olio motore (SAE 20/30)",
                                   "Propylene Glicole 100%",
                                   "Propylene Glicole 50%",
                                   "Propylene Glicole 25%",
                                   "Stoddard solvente",
                                   "Acqua distillata",
                                   "Acqua di mare",
                               "Custom",
                               "Ultem-Test"}

        ' Du repeats several En names unchanged, such as "Water-Tap", "Stoddard Solvent" and
        ' "Water Sea". Worked trace: "olie Diesel" at position 19 reads SYMEDORVals(19) = 18, and
        ' "Milk 4%" at position 18 reads 17.
        mlccc_Fluid_Material.Du = {"Water-Tap",
                                   "Water-riool",
                                   "Aceton",
                                   "Ammoniak",
                                   "Benzeen",
                                   "Pekel",
                                   "Ethanol",
                                   "Ethyleen Glycol 100%",
                                   "Ethyleen Glycol 50%",
                                   "Ethyleen Glycol 25%",
                                   "Gasoline",
                                   "Glycerine",
                                   "Isopropanol",
                                   "Kerosine",
                                   "Jet Fuel A1/JP8",
                                   "Jet Fuel B/JP4",
                                   "Jet Fuel JP10",
                                   "Methanol",
                                   "Milk 4%",
                                   "olie Diesel",
                                   "olie Diesel #1",
                                   "olie Diesel #2",
                                   "olie Hydraulische (Petro)",
                                   "Olie smeren",
                                   "olie motor (SAE 20/30)",
                                   "Propylene Glycol 100%",
                                   "Propylene Glycol 50%",
                                   "Propylene Glycol 25% ",
                                   "Stoddard Solvent",
                                   "Water gedistilleerd",
                                   "Water Sea",
                               "Custom",
                               "Ultem-Test"}

        ' Sw writes the last entry as "Ultem-test" with a lower-case t. Only its position, 32,
        ' ties it to its code and flag, so the spelling changes nothing there. Worked trace:
        ' "Vatten Destillerat" at position 29 reads SYMEDORVals(29) = 26.
        mlccc_Fluid_Material.Sw = {"Vatten-Tap",
                                   "Vatten-avlopp",
                                   "aceton",
                                   "Ammoniak",
                                   "Bensen",
                                   "brine",
                                   "Ethanol",
                                   "Etylenglykol 100%",
                                   "Etylenglykol 50%",
                                   "Etylenglykol 25%",
                                   "lättbensin",
                                   "glycerin",
                                   "Isopropanol",
                                   "Fotogen",
                                   "Jet Fuel A1/JP8",
                                   "Jet Fuel B/JP4",
                                   "Jet Fuel JP10",
                                   "Metanol",
                                   "Milk 4%",
                                   "olja Diesel",
                                   "olja Diesel #1",
                                   "olja Diesel #2",
                                   "Oil Hydraulic (Petro)",
                                   "Olja Smörjning",
                                   "Oil Motor (SAE 20/30)",
                                   "Propylene glykol 100%",
                                   "Propylene glykol 50%",
                                   "Propylene glykol 25%",
                                   "Stoddard Solvent",
                                   "Vatten Destillerat",
                                   "Vatten Sea",
                               "Custom",
                               "Ultem-test"}

        ' Nw keeps much of the En wording, for example "Oil Diesel" and "Vann Sea". Worked trace:
        ' "Vann Sea" at position 30 reads SYMEDORVals(30) = 27, the highest code among the
        ' ordinary fluids that come after the shuffled diesel entries.
        mlccc_Fluid_Material.Nw = {"Vann-Tap",
                                   "Vann-kloakk",
                                   "aceton",
                                   "Ammonia",
                                   "Benzen",
                                   "Brine",
                                   "Etanol",
                                   "Etylenglykol 100%",
                                   "Etylenglykol 50%",
                                   "Etylenglykol 25%",
                                   "Bensin",
                                   "glyserin",
                                   "Isopropanol",
                                   "Parafin",
                                   "Jet Fuel A1/JP8",
                                   "Jet Fuel B/JP4",
                                   "Jet Fuel JP10",
                                   "Metanol",
                                   "Milk 4%",
                                   "Oil Diesel",
                                   "Oil Diesel #1",
                                   "Oil Diesel #2",
                                   "Oil Hydraulic (Petro)",
                                   "Oil Smøring",
                                   "Oil Motor (SAE 20/30)",
                                   "Propylene Glycol 100%",
                                   "Propylene Glycol 50%",
                                   "Propylene Glycol 25%",
                                   "Stoddard Solvent",
                                   "Vann Destillert",
                                   "Vann Sea",
                               "Custom",
                               "Ultem-Test"}

        ' Pl uses "Niestandardowe" at position 31 for the custom choice, the same word it uses at
        ' position 0 of the pipe and liner lists. In all three lists that entry maps to code 0.
        ' Worked trace: "Rozpuszczalnik Stoddarda" at position 28 reads SYMEDORVals(28) = 25.
        mlccc_Fluid_Material.Pl = {"Woda-wodociągowa",
                                   "Woda-czarna",
                                   "Aceton",
                                   "Amoniak",
                                   "Benzen",
                                   "Solanka",
                                   "Etanol",
                                   "Glikol etylenowy 100%",
                                   "Glikol etylenowy 50%",
                                   "Glikol etylenowy 25%",
                                   "Benzyna",
                                   "Gliceryna",
                                   "Izopropanol",
                                   "Nafta",
                                   "Paliwo odrzutowych A1/JP8",
                                   "Paliwo odrzutowych B/JP4",
                                   "Paliwo odrzutowych JP10",
                                   "Metanol",
                                   "Mleko 4%",
                                   "Olej napędowy",
                                   "Olej napędowy #1",
                                   "Olej napędowy #2",
                                   "Olej hydrauliczny (Petro)",
                                   "Olej smarowy",
                                   "Olej silnikowy (SAE 20/30)",
                                   "Glikol propylenowy  100%",
                                   "Glikol propylenowy  50%",
                                   "Glikol propylenowy  25%",
                                   "Rozpuszczalnik Stoddarda",
                                   "Woda destylowana",
                                   "Woda morska",
                               "Niestandardowe",
                               "Ultem-Test"}

        ' SYMEDORVals holds the device code for each fluid, matched by position to the name arrays. It
        ' is not in code order. Water-Tap at position 0 has code 1, Kerosene at 13 has 15, Jet
        ' Fuel A1/JP8 at 14 has 14, Jet Fuel B/JP4 at 15 has 32, Oil Diesel #1 at 20 has 29,
        ' Custom at 31 has 0 and Ultem-Test at 32 has 28. The 33 values are 0 to 32 with each used
        ' once, so every code belongs to exactly one entry. Reordering the names means reordering
        ' this array the same way.
        mlccc_Fluid_Material.SYMEDORVals = New Integer() {1, 2, 3, 4, 5, 6, 7, 8, 9, 10,
                                       11, 12, 13, 15, 14, 32, 31, 16, 17, 18,
                                       29, 30, 19, 20, 21, 22, 23, 24, 25, 26,
                                       27, 0, 28}

        ' Valids flags whether each fluid may be selected, with 1 for yes and 0 for no, matched by
        ' position. Only the last entry, Ultem-Test at position 32, is 0. Custom at position 31 is
        ' 1, so a custom fluid may be picked. This array must stay 33 long, the same as SYMEDORVals
        ' and the name arrays.
        mlccc_Fluid_Material.Valids = New Integer() {1, 1, 1, 1, 1, 1, 1, 1, 1, 1,
                                                     1, 1, 1, 1, 1, 1, 1, 1, 1, 1,
                                                     1, 1, 1, 1, 1, 1, 1, 1, 1, 1,
                                                     1, 1, 0}


        ' Ten of these captions end in a space (En, De, Fr, Sp, Ru, Pg, It, Du, Sw, Nw), and Jp,
        ' Cs, Kr and Pl do not. The space is part of the string, so any text joined after this
        ' caption gets the space in ten languages but not in the other four. Unlike the captions
        ' after it, none of these includes a unit.
        mlCap_Fluid_SoundSpeed.En = "Sound Speed "
        mlCap_Fluid_SoundSpeed.De = "Schallgeschwindigkeit der Flüssigkeit "
        mlCap_Fluid_SoundSpeed.Fr = "Vitesse du son dans le fluide "
        mlCap_Fluid_SoundSpeed.Sp = "Velocidad del sonido en fluido "
        mlCap_Fluid_SoundSpeed.Jp = "音速"
        mlCap_Fluid_SoundSpeed.Ru = "Ск. зв. в жид-ти "
        mlCap_Fluid_SoundSpeed.Cs = "声速"
        mlCap_Fluid_SoundSpeed.Kr = "음속"
        mlCap_Fluid_SoundSpeed.Pg = "Velocidade do som em fluidos "
        mlCap_Fluid_SoundSpeed.It = "Velocità del suono nel fluido "
        mlCap_Fluid_SoundSpeed.Du = "Vloeistof, geluidssnelheid "
        mlCap_Fluid_SoundSpeed.Sw = "Vätskans Ljudhastighet "
        mlCap_Fluid_SoundSpeed.Nw = "Lydhastighet for væske "
        mlCap_Fluid_SoundSpeed.Pl = "Prędkość dźwięku"

        ' The unit "(mFPS/C)" is written the same way in all 14 languages, and the Jp caption is
        ' the En text unchanged. Translators have only altered the words before the unit, so the
        ' unit reads the same whatever language is active.
        mlCap_Fluid_SoundSpeedTempco.En = "Sound Speed Tempco (mFPS/C)"
        mlCap_Fluid_SoundSpeedTempco.De = "Schallgeschwindigkeits-Temperaturkoeffizient (mFPS/C)"
        mlCap_Fluid_SoundSpeedTempco.Fr = "Coefficient vitesse du son - température (mFPS/C)"
        mlCap_Fluid_SoundSpeedTempco.Sp = "Coeficiente de temperatura de la velocidad del sonido (mFPS/C)"
        mlCap_Fluid_SoundSpeedTempco.Jp = "Sound Speed Tempco (mFPS/C)"
        mlCap_Fluid_SoundSpeedTempco.Ru = "Темп. коэфф. ск. зв. (mFPS/C)"
        mlCap_Fluid_SoundSpeedTempco.Cs = "声速温度系数 (mFPS/C)"
        mlCap_Fluid_SoundSpeedTempco.Kr = "음속 온도 계수 (mFPS/C)"
        mlCap_Fluid_SoundSpeedTempco.Pg = "Coeficiente de temperatura da velocidade do som (mFPS/C)"
        mlCap_Fluid_SoundSpeedTempco.It = "Coefficiente di temperatura della velocità del suono (mFPS/C)"
        mlCap_Fluid_SoundSpeedTempco.Du = "Geluidssnelheid temperatuur coëfficiënt (mFPS/C)"
        mlCap_Fluid_SoundSpeedTempco.Sw = "Ljudhastighet Temperatur Koefficient (mFPS/C)"
        mlCap_Fluid_SoundSpeedTempco.Nw = "Lydhastighet temperaturkoeffisient (mFPS/C)"
        mlCap_Fluid_SoundSpeedTempco.Pl = "Współczynnik temperaturowy prędkości dźwięku (mFPS/C)"

        ' Specific gravity is a ratio, and none of the 14 strings carries a unit. The captions
        ' around it do carry units.
        mlCap_Fluid_SpecificGravity.En = "Specific Gravity"
        mlCap_Fluid_SpecificGravity.De = "Dichte"
        mlCap_Fluid_SpecificGravity.Fr = "Densité"
        mlCap_Fluid_SpecificGravity.Sp = "Gravedad específica"
        mlCap_Fluid_SpecificGravity.Jp = "比重"
        mlCap_Fluid_SpecificGravity.Ru = "Плотность"
        mlCap_Fluid_SpecificGravity.Cs = "比重"
        mlCap_Fluid_SpecificGravity.Kr = "비중"
        mlCap_Fluid_SpecificGravity.Pg = "Gravidade específica"
        mlCap_Fluid_SpecificGravity.It = "Peso specifico"
        mlCap_Fluid_SpecificGravity.Du = "Soortelijk gewicht"
        mlCap_Fluid_SpecificGravity.Sw = "Specifik Vikt"
        mlCap_Fluid_SpecificGravity.Nw = "Spesifikk vekt"
        mlCap_Fluid_SpecificGravity.Pl = "Ciężar właściwy"

        ' Every language except Jp ends with the unit "(cp)"; the Jp value "粘度" has only the word.
        ' The property name is used as spelled, since it must match the field it sets.
        mlCap_Fluid_Viscocity.En = "Viscocity (cp)"
        mlCap_Fluid_Viscocity.De = "Viskosität (cp)"
        mlCap_Fluid_Viscocity.Fr = "Viscosité (cp)"
        mlCap_Fluid_Viscocity.Sp = "Viscosidad (cp)"
        mlCap_Fluid_Viscocity.Jp = "粘度"
        mlCap_Fluid_Viscocity.Ru = "Вязкость (cp)"
        mlCap_Fluid_Viscocity.Cs = "粘度 (cp)"
        mlCap_Fluid_Viscocity.Kr = "점도 (cp)"
        mlCap_Fluid_Viscocity.Pg = "Viscosidade (cp)"
        mlCap_Fluid_Viscocity.It = "Viscosità (cp)"
        mlCap_Fluid_Viscocity.Du = "Viscositeit (cp)"
        mlCap_Fluid_Viscocity.Sw = "Viskositet (cp)"
        mlCap_Fluid_Viscocity.Nw = "Viskositet (cp)"
        mlCap_Fluid_Viscocity.Pl = "Lepkość (cp)"

        ' All 14 captions end with the same unit "(kJ/kg.K)", including Jp. The period between kg
        ' and K is part of the text as written.
        mlCap_Fluid_SpecificHeat.En = "Spec. Heat Cap. (kJ/kg.K)"
        mlCap_Fluid_SpecificHeat.De = "Wärmekapazität (kJ/kg.K)"
        mlCap_Fluid_SpecificHeat.Fr = "Capacité calorifique spécifique (kJ/kg.K)"
        mlCap_Fluid_SpecificHeat.Sp = "Calor específico (kJ/kg.K)"
        mlCap_Fluid_SpecificHeat.Jp = "比熱容量 (kJ/kg.K)"
        mlCap_Fluid_SpecificHeat.Ru = "Уд. теплоёмкость (kJ/kg.K)"
        mlCap_Fluid_SpecificHeat.Cs = "比热容 (kJ/kg.K)"
        mlCap_Fluid_SpecificHeat.Kr = "비열 용량 (kJ/kg.K)"
        mlCap_Fluid_SpecificHeat.Pg = "Capacidade térmica específica (kJ/kg.K)"
        mlCap_Fluid_SpecificHeat.It = "Capacità termica specifica (kJ/kg.K)"
        mlCap_Fluid_SpecificHeat.Du = "Specifiek warmtevermogen (kJ/kg.K)"
        mlCap_Fluid_SpecificHeat.Sw = "Specifik Värmekapacitet (kJ/kg.K)"
        mlCap_Fluid_SpecificHeat.Nw = "Spesifikk varmekapasitet (kJ/kg.K)"
        mlCap_Fluid_SpecificHeat.Pl = "Właściwa pojemność cieplna (kJ/kg.K)"

        ' All 14 captions end with "(C)", so the temperature unit reads the same in every
        ' language. Only the words before it change.
        mlCap_Fluid_NominalTemp.En = "Nominal Fluid Temperature (C)"
        mlCap_Fluid_NominalTemp.De = "Nominale Temperatur der Flüssigkeit (C)"
        mlCap_Fluid_NominalTemp.Fr = "Température nominale du fluide (C)"
        mlCap_Fluid_NominalTemp.Sp = "Temperatura nominal del fluido (C)"
        mlCap_Fluid_NominalTemp.Jp = "名目上の流体温度 (C)"
        mlCap_Fluid_NominalTemp.Ru = "Ном. темп. жид-ти (C)"
        mlCap_Fluid_NominalTemp.Cs = "液体标称温度 (C)"
        mlCap_Fluid_NominalTemp.Kr = "유체 공칭 온도 (C)"
        mlCap_Fluid_NominalTemp.Pg = "Temperatura nominal do fluido (C)"
        mlCap_Fluid_NominalTemp.It = "Temperatura nominale del fluido (C)"
        mlCap_Fluid_NominalTemp.Du = "Vloeistof, nominale temperatuur (C)"
        mlCap_Fluid_NominalTemp.Sw = "Vätska Nominell Temperatur (C)"
        mlCap_Fluid_NominalTemp.Nw = "Nominell temperatur for væske (C)"
        mlCap_Fluid_NominalTemp.Pl = "Nominalna temperatura cieczy (C)"

        ' This caption is read again after the pipe material lists are built, where it is assigned
        ' to ScheduleHelper. The values set in this block are therefore the ones that assignment
        ' receives during the same call.
        mlCap_Pipe_Material.En = "Pipe Material"
        mlCap_Pipe_Material.De = "Rohrmaterial"
        mlCap_Pipe_Material.Fr = "Matière de la conduite"
        mlCap_Pipe_Material.Sp = "Material de la tubería"
        mlCap_Pipe_Material.Jp = "管の種類"
        mlCap_Pipe_Material.Ru = "Материал трубы"
        mlCap_Pipe_Material.Cs = "管材"
        mlCap_Pipe_Material.Kr = "파이프 원료"
        mlCap_Pipe_Material.Pg = "Material de tubagem"
        mlCap_Pipe_Material.It = "Materiale tubo"
        mlCap_Pipe_Material.Du = "Leidingmateriaal"
        mlCap_Pipe_Material.Sw = "Rörmaterial"
        mlCap_Pipe_Material.Nw = "Rørmateriale"
        mlCap_Pipe_Material.Pl = "Materiał rury"

        ' Must use same translations in DataParser.vb
        mlccc_Pipe_Material.En = {"Custom",
                                  "Acrylic",
                                  "Aluminum",
                                  "Asbestos Cement",
                                  "Brass Naval",
                                  "Carbon Steel",
                                  "Concrete",
                                  "Copper",
                                  "CuNi 70Cu 30Ni",
                                  "CuNi 90Cu 10Ni",
                                  "Iron - Cast",
                                  "Iron - Ductile",
                                  "Fiberglass Epoxy",
                                  "Glass Pyrex",
                                  "Nylon",
                                  "HD Polyethylene",
                                  "LD Polyethylene",
                                  "Polypropylene",
                                  "PFA Teflon",
                                  "PVC CPVC",
                                  "PVDF",
                                  "Stainless-302/303",
                                  "Stainless-304",
                                  "Stainless-304L",
                                  "Stainless-316",
                                  "Stainless-347",
                                  "Stainless-410",
                                  "Stainless-430",
                                  "Titanium"}

        ' De keeps "Custom" in English at position 0, and several other names stay English too.
        ' Only position gives a name its code. For example, "Gusseisen" at position 10 reads
        ' SYMEDORVals(10) = 10, the same code as En "Iron - Cast".
        mlccc_Pipe_Material.De = {"Custom",
                                  "Acryl",
                                  "Aluminium",
                                  "Asbestzement",
                                  "Brass Naval",
                                  "Carbon Steel",
                                  "Beton",
                                  "Copper",
                                  "CuNi 70Cu 30Ni",
                                  "CuNi 90Cu 10Ni",
                                  "Gusseisen",
                                  "Sphäroguss",
                                  "Glasfaser-Epoxid",
                                  "Glas Pyrex",
                                  "Nylon",
                                  "HD-Polyethylen",
                                  "LD-Polyethylen",
                                  "Polypropylen",
                                  "Teflon PFA",
                                  "PVC CPVC",
                                  "PVDF",
                                  "Edelstahl-302/303",
                                  "Edelstahl-304",
                                  "Edelstahl-304L",
                                  "Edelstahl-316",
                                  "Edelstahl-347",
                                  "Edelstahl-410",
                                  "Edelstahl-430",
                                  "Titanium"}

        ' Worked trace for Fr: "Acier Inoxydable-316" at position 24 reads SYMEDORVals(24) = 24,
        ' matching En "Stainless-316". "Fonte" at position 10 reads 10. Because the pipe codes
        ' equal the positions, each name here carries its position as its code.
        mlccc_Pipe_Material.Fr = {"Custom",
                                  "Acrylique",
                                  "Aluminium",
                                  "En amiante-ciment",
                                  "Brass navale",
                                  "En acier au carbone",
                                  "Béton",
                                  "Cuivre",
                                  "CuNi 70Cu 30Ni",
                                  "CuNi 90Cu 10Ni",
                                  "Fonte",
                                  "En fonte ductile",
                                  "En fibre de verre époxy",
                                  "Verre Pyrex",
                                  "Nylon",
                                  "Polyéthylène HD",
                                  "Polyéthylène LD",
                                  "polypropylène",
                                  "Teflon PFA",
                                  "PVC CPVC",
                                  "PVDF",
                                  "Acier Inoxydable-302/303",
                                  "Acier Inoxydable-304",
                                  "Acier Inoxydable 304L-",
                                  "Acier Inoxydable-316",
                                  "Acier Inoxydable-347",
                                  "Acier Inoxydable-410",
                                  "Acier Inoxydable-430",
                                  "Titane"}

        ' Sp spells out the density grades ("de alta densidad", "de baja densidad") where En
        ' writes HD and LD, at positions 15 and 16. Those positions still give codes 15 and 16,
        ' the same as the En HD Polyethylene and LD Polyethylene entries.
        mlccc_Pipe_Material.Sp = {"Custom",
                                  "Acrílico",
                                  "Aluminio",
                                  "Fibrocemento",
                                  "Latón Naval",
                                  "Acero al carbono",
                                  "Concreto",
                                  "Cobre",
                                  "CuNi 70CU 30Ni",
                                  "CuNi 90Cu 10Ni",
                                  "Hierro fundido",
                                  "Hierro dúctil",
                                  "De fibra de vidrio epoxi",
                                  "Vidrio Pyrex",
                                  "Nylon",
                                  "Polietileno de alta densidad",
                                  "Polietileno de baja densidad",
                                  "Polipropileno",
                                  "PFA Teflon",
                                  "PVC CPVC",
                                  "PVDF",
                                  "Acero Inoxidable-302/303",
                                  "Acero Inoxidable-304",
                                  "Acero Inoxidable 304L",
                                  "Acero Inoxidable-316",
                                  "Acero Inoxidable-347",
                                  "Acero Inoxidable-410",
                                  "Acero Inoxidable-430",
                                  "Titanium"}

        ' The Jp stainless entries at positions 21 to 23 carry different grade labels (SUS27,
        ' SUS32, SUS32L) from En, yet they map to codes 21, 22 and 23 just like En
        ' Stainless-302/303, -304 and -304L. Only position links them. "Titanium" stays in English
        ' at position 28.
        mlccc_Pipe_Material.Jp = {"Custom",
                                  "アクリル樹脂",
                                  "アルミ",
                                  "石綿管",
                                  "真鍮",
                                  "鋼管",
                                  "コンクリート管",
                                  "銅管",
                                  "ニッケル銅  30/70",
                                  "ニッケル銅　10/90",
                                  "鋳鉄管",
                                  "ダクタイル管",
                                  "FRP",
                                  "強化ガラス",
                                  "ナイロン樹脂",
                                  "高密度ポリエチレン",
                                  "低密度ポリエチレン",
                                  "ポリプロピレン",
                                  "PFA テフロン",
                                  "塩ビ管",
                                  "PVDF",
                                  "ステンレス管　SUS27",
                                  "ステンレス管　SUS32",
                                  "ステンレス管　SUS32L",
                                  "ステンレス管　316",
                                  "ステンレス管   347",
                                  "ステンレス管   410",
                                  "ステンレス管   430",
                                  "Titanium"}

        ' Ru keeps "Custom" in English at position 0, which maps to code 0 with a Valids flag of
        ' 0. Worked trace: "Титан" at position 28 reads SYMEDORVals(28) = 28, the last code of the
        ' 29-entry list.
        mlccc_Pipe_Material.Ru = {"Custom",
                                  "Акриловый",
                                  "Алюминий",
                                  "асбестоцементные",
                                  "Морской латунь",
                                  "Углеродистая сталь",
                                  "Бетон",
                                  "Медь",
                                  "CuNi 70Cu 30Ni",
                                  "CuNi 90Cu 10Ni",
                                  "чугуна",
                                  "высокопрочного чугуна",
                                  "Стекловолокно Эпоксидные",
                                  "Стекло Pyrex",
                                  "нейлон",
                                  "HD Полиэтилен",
                                  "LD Полиэтилен",
                                  "Полипропилен",
                                  "тефлон PFA",
                                  "ПВХ ХПВХ",
                                  "PVDF",
                                  "нержавеющая сталь-302/303",
                                  "нержавеющая сталь-304",
                                  "нержавеющая сталь 304L",
                                  "нержавеющая сталь-316",
                                  "нержавеющая сталь-347",
                                  "нержавеющая сталь-410",
                                  "нержавеющая сталь-430",
                                  "Титан"}

        ' Unlike most pipe lists, Cs translates the custom choice ("自定义") at position 0. It still
        ' maps to code 0 with a Valids flag of 0, so translating it changes only what is shown.
        mlccc_Pipe_Material.Cs = {"自定义",
                                  "腈纶",
                                  "铝",
                                  "石棉水泥",
                                  "黄铜",
                                  "碳钢",
                                  "混凝土",
                                  "铜",
                                  "铜镍合金 70% 铜 30% 镍",
                                  "铜镍合金 90% 铜 10% 镍",
                                  "铸铁",
                                  "球磨铸铁",
                                  "环氧树脂玻璃钢",
                                  "派瑞克斯玻璃",
                                  "尼龙",
                                  "高密度聚乙烯",
                                  "低密度聚乙烯",
                                  "聚丙烯",
                                  "可溶性聚四氟乙烯",
                                  "PVC CPVC",
                                  "PVDF",
                                  "不锈钢-302/303",
                                  "不锈钢-304",
                                  "不锈钢-304L",
                                  "不锈钢-316",
                                  "不锈钢-347",
                                  "不锈钢-410",
                                  "不锈钢-430",
                                  "钛"}

        ' Kr writes its custom choice "사용자 정의" at position 0 here, the same text it uses at
        ' position 31 of its fluid list. Here the code is 0 and the flag is 0, while in the fluid
        ' list the flag is 1.
        mlccc_Pipe_Material.Kr = {"사용자 정의",
                                  "아크릴",
                                  "알루미늄",
                                  "석면 시멘트",
                                  "네이벌 황동",
                                  "탄소강",
                                  "콘크리트",
                                  "구리",
                                  "CuNi 70Cu 30Ni",
                                  "CuNi 90Cu 10Ni",
                                  "주철",
                                  "연철",
                                  "유리섬유 에폭시",
                                  "유리 파이렉스",
                                  "나일론",
                                  "HD 폴리에틸렌",
                                  "LD 폴리에틸렌",
                                  "폴리프로필렌",
                                  "PFA 테플론",
                                  "PVC CPVC",
                                  "PVDF",
                                  "스테인리스-302/303",
                                  "스테인리스-304",
                                  "스테인리스-304L",
                                  "스테인리스-316",
                                  "스테인리스-347",
                                  "스테인리스-410",
                                  "스테인리스-430",
                                  "티타늄"}

        ' Pg leaves a few names in English, such as "Aluminum", "Concrete" and "Fiberglass Epoxy".
        ' Worked trace: "PVC CPVC" at position 19, identical in most languages, reads
        ' SYMEDORVals(19) = 19.
        mlccc_Pipe_Material.Pg = {"Custom",
                                  "Acrílico",
                                  "Aluminum",
                                  "Cimento Amianto",
                                  "Brass Naval",
                                  "Aço Carbono",
                                  "Concrete",
                                  "Cobre",
                                  "CuNi 70CU 30Ni",
                                  "CuNi 90Cu 10Ni",
                                  "Ferro Fundido",
                                  "Ferro Fundido Dúctil",
                                  "Fiberglass Epoxy",
                                  "Vidro Pyrex",
                                  "Nylon",
                                  "Polietileno HD",
                                  "Polietileno LD",
                                  "Polipropileno",
                                  "PFA Teflon",
                                  "PVC CPVC",
                                  "PVDF",
                                  "Aço Inoxidável-302/303",
                                  "Aço Inoxidável-304",
                                  "Aço Inoxidável 304L",
                                  "Aço Inoxidável-316",
                                  "Aço Inoxidável-347",
                                  "Aço Inoxidável-410",
                                  "Aço Inoxidável-430",
                                  "Titanium"}

        ' Worked trace for It: "Acciaio Inox 304L" at position 23 reads SYMEDORVals(23) = 23 and
        ' Valids(23) = 1, so it is a selectable choice with the same code as En "Stainless-304L".
        mlccc_Pipe_Material.It = {"Custom",
                                  "Acrilico",
                                  "Alluminio",
                                  "Cemento Amianto",
                                  "Brass Navale",
                                  "Acciaio al Carbonio",
                                  "Calcestruzzo",
                                  "Copper",
                                  "CuNi 70Cu 30Ni",
                                  "CuNi 90Cu 10Ni",
                                  "Ghisa",
                                  "In ghisa sferoidale",
                                  "Vetroresina Epossidica",
                                  "Glass Pyrex",
                                  "Nylon",
                                  "HD Polietilene",
                                  "LD Polietilene",
                                  "Polipropilene",
                                  "PFA Teflon",
                                  "PVC CPVC",
                                  "PVDF",
                                  "Acciaio Inox-302/303",
                                  "Acciaio Inox-304",
                                  "Acciaio Inox 304L",
                                  "Acciaio Inox-316",
                                  "Acciaio Inox-347",
                                  "Acciaio Inox-410",
                                  "Acciaio Inox-430",
                                  "Titanium"}

        ' Du keeps many En names unchanged ("Brass Naval", "Carbon Steel", "Concrete", "Copper")
        ' and translates others. Worked trace: "Nodulair Gietijzer" at position 11 reads code 11,
        ' matching En "Iron - Ductile".
        mlccc_Pipe_Material.Du = {"Custom",
                                  "Akryl",
                                  "Aluminium",
                                  "Asbest Cement",
                                  "Brass Naval",
                                  "Carbon Steel",
                                  "Concrete",
                                  "Copper",
                                  "CuNi 70Cu 30Ni",
                                  "CuNi 90Cu 10Ni",
                                  "Gietijzer",
                                  "Nodulair Gietijzer",
                                  "Polyester Epoxy",
                                  "Glass Pyrex",
                                  "Nylon",
                                  "HD polyethyleen",
                                  "LD Polyethylene",
                                  "Polypropyleen",
                                  "PFA Teflon",
                                  "PVC CPVC",
                                  "PVDF",
                                  "Roestvrij Staal-302/303",
                                  "Roestvrij Staal-304",
                                  "Roestvrij Staal-304L",
                                  "Roestvrij Staal-316",
                                  "Roestvrij Staal-347",
                                  "Roestvrij Staal-410",
                                  "Roestvrij Staal-430",
                                  "Titanium"}

        ' Sw translates the custom choice as "Anpassad" at position 0, although its liner list
        ' keeps "Custom" there. Both map to code 0 with a flag of 0, so the difference is only in
        ' the displayed text.
        mlccc_Pipe_Material.Sw = {"Anpassad",
                                  "Akryl",
                                  "Aluminium",
                                  "Asbest Cement",
                                  "Brass Naval",
                                  "Carbon Steel",
                                  "Concrete",
                                  "Copper",
                                  "CuNi 70Cu 30Ni",
                                  "CuNi 90Cu 10Ni",
                                  "Gjutjärn",
                                  "Segjärn",
                                  "Glasfiber epoxy",
                                  "Glass Pyrex",
                                  "Nylon",
                                  "HD-Polyeten",
                                  "LD-Polyeten",
                                  "Polypropen",
                                  "PFA Teflon",
                                  "PVC CPVC",
                                  "PVDF",
                                  "Rostfritt Stål-302/303",
                                  "Rostfritt Stål-304",
                                  "Rostfritt Stål-304L",
                                  "Rostfritt Stål-316",
                                  "Rostfritt Stål-347",
                                  "Rostfritt Stål-410",
                                  "Rostfritt Stål-430",
                                  "Titanium"}

        ' Worked trace for Nw: "Seigjern" at position 11 reads SYMEDORVals(11) = 11, and
        ' "Rustfritt Stål-316" at position 24 reads 24. As in every pipe list, the code is simply
        ' the position.
        mlccc_Pipe_Material.Nw = {"Custom",
                                  "Akryl",
                                  "aluminium",
                                  "asbestsement",
                                  "Brass Naval",
                                  "Carbon Steel",
                                  "Concrete",
                                  "Copper",
                                  "CuNi 70Cu 30Ni",
                                  "CuNi 90Cu 10Ni",
                                  "Støpejern",
                                  "Seigjern",
                                  "CSF Epoxy",
                                  "Glass Pyrex",
                                  "Nylon",
                                  "HD Polyetylen",
                                  "LD Polyetylen",
                                  "Polypropylen",
                                  "PFA Teflon",
                                  "PVC CPVC",
                                  "PVDF",
                                  "Rustfritt Stål-302/303",
                                  "Rustfritt Stål-304",
                                  "Rustfritt Stål-304L",
                                  "Rustfritt Stål-316",
                                  "Rustfritt Stål-347",
                                  "Rustfritt Stål-410",
                                  "Rustfritt Stål-430",
                                  "Titanium"}

        ' "Niestandardowe" at position 0 is the Custom choice. The array must stay 29 long to
        ' match SYMEDORVals and Valids.
        mlccc_Pipe_Material.Pl = {"Niestandardowe",
                                  "Akryl",
                                  "Aluminium",
                                  "Cement azbestowy",
                                  "Mosiądz okrętowy",
                                  "Stal węglowa",
                                  "Beton",
                                  "Miedź",
                                  "CuNi 70Cu 30Ni",
                                  "CuNi 90Cu 10Ni",
                                  "Żeliwo",
                                  "Żelazo ciągliwe",
                                  "Żywica epoksydowa",
                                  "Szkło pyreksowe",
                                  "Nylon",
                                  "Polietylen wysokiej gęstości",
                                  "Polietylen niskiej gęstości",
                                  "Polipropylen",
                                  "Politetrafluoroetylen Teflon",
                                  "PCW C-PCW",
                                  "Polifluorek winylidenu",
                                  "Nierdzewna-302/303",
                                  "Nierdzewna-304",
                                  "Nierdzewna-304L",
                                  "Nierdzewna-316",
                                  "Nierdzewna-347",
                                  "Nierdzewna-410",
                                  "Nierdzewna-430",
                                  "Tytan"}

        ' The pipe codes equal their positions, from 0 to 28, so position 24 has code 24. Unlike
        ' the fluid table, an inserted or moved name would shift every code after it. To keep the
        ' existing codes, this array must be rewritten along with the names rather than left as a
        ' simple count.
        mlccc_Pipe_Material.SYMEDORVals = New Integer() {0, 1, 2, 3, 4, 5, 6, 7, 8, 9,
                                                     10, 11, 12, 13, 14, 15, 16, 17, 18, 19,
                                                     20, 21, 22, 23, 24, 25, 26, 27, 28}

        ' Twenty-eight entries are 1 and only position 0, the custom choice, is 0. The fluid list
        ' does the reverse: its custom entry is 1 and its last entry is 0. The array has 29
        ' entries, matching SYMEDORVals and each name array.
        mlccc_Pipe_Material.Valids = New Integer() {0, 1, 1, 1, 1, 1, 1, 1, 1, 1,
                                                     1, 1, 1, 1, 1, 1, 1, 1, 1, 1,
                                                     1, 1, 1, 1, 1, 1, 1, 1, 1}

        ' The pipe table's material list names the same materials in the same order, with its own
        ' codes and flags (ScheduleHelper, made just before this runs).
        ScheduleHelper.mlCap_ScheduledPipeMaterial = mlCap_Pipe_Material
        ' This must run after the 14 mlccc_Pipe_Material arrays are built in this call. If it ran
        ' earlier, it would pick up whatever arrays those fields held before this call. Because
        ' each call builds new arrays, running it within this sub keeps ScheduleHelper pointing at
        ' the current arrays.
        With ScheduleHelper.mlccc_ScheduledPipeMaterial
            ' Assigning an array in VB copies the reference and not the elements. After this line
            ' both fields refer to the same En array, so a change made to an element through
            ' either field is seen through the other, until one of the fields is given a new
            ' array.
            .En = mlccc_Pipe_Material.En
            .De = mlccc_Pipe_Material.De
            .Fr = mlccc_Pipe_Material.Fr
            .Sp = mlccc_Pipe_Material.Sp
            .Jp = mlccc_Pipe_Material.Jp
            .Ru = mlccc_Pipe_Material.Ru
            .Cs = mlccc_Pipe_Material.Cs
            .Kr = mlccc_Pipe_Material.Kr
            .Pg = mlccc_Pipe_Material.Pg
            .It = mlccc_Pipe_Material.It
            .Du = mlccc_Pipe_Material.Du
            .Sw = mlccc_Pipe_Material.Sw
            .Nw = mlccc_Pipe_Material.Nw
            ' The With block covers all 14 language properties, En through Pl, the same set filled
            ' for every caption and list in this sub. A language added elsewhere also needs a line
            ' here.
            .Pl = mlccc_Pipe_Material.Pl
        End With


        ' En uses the abbreviation OD, while most translations spell out "outer diameter". No
        ' caption carries a unit, unlike the fluid captions with "(C)" or "(cp)".
        mlCap_Pipe_Diameter.En = "Pipe OD"
        mlCap_Pipe_Diameter.De = "Außendurchmesser des Rohres"
        mlCap_Pipe_Diameter.Fr = "Diamètre extérieur de la conduite"
        mlCap_Pipe_Diameter.Sp = "Diámetro exterior de la tubería"
        mlCap_Pipe_Diameter.Jp = "外径寸法"
        mlCap_Pipe_Diameter.Ru = "Наружный D трубы"
        mlCap_Pipe_Diameter.Cs = "管道外径"
        mlCap_Pipe_Diameter.Kr = "파이프 OD"
        mlCap_Pipe_Diameter.Pg = "Diâmetro externo da tubagem"
        mlCap_Pipe_Diameter.It = "Diametro esterno tubo"
        mlCap_Pipe_Diameter.Du = "Buitendiameter leiding"
        mlCap_Pipe_Diameter.Sw = "Rör Utvändig Diameter"
        mlCap_Pipe_Diameter.Nw = "Ytre rør diameter"
        mlCap_Pipe_Diameter.Pl = "Średnica zewnętrzna rury"

        ' The wall thickness caption is one line in every language and, like the pipe OD caption,
        ' carries no unit.
        mlCap_Pipe_WallThickness.En = "Pipe Wall"
        mlCap_Pipe_WallThickness.De = "Wandstärke des Rohres"
        mlCap_Pipe_WallThickness.Fr = "Épaisseur de paroi de la conduite"
        mlCap_Pipe_WallThickness.Sp = "Grosor de la pared de la tubería"
        mlCap_Pipe_WallThickness.Jp = "管の肉厚"
        mlCap_Pipe_WallThickness.Ru = "Толщина стенки трубы"
        mlCap_Pipe_WallThickness.Cs = "管壁"
        mlCap_Pipe_WallThickness.Kr = "파이프 벽"
        mlCap_Pipe_WallThickness.Pg = "Espessura da parede da tubagem"
        mlCap_Pipe_WallThickness.It = "Spessore parete tubo"
        mlCap_Pipe_WallThickness.Du = "Dikte leidingwand"
        mlCap_Pipe_WallThickness.Sw = "Rör godstjocklek"
        mlCap_Pipe_WallThickness.Nw = "Tykkelse på rørvegg"
        mlCap_Pipe_WallThickness.Pl = "Ścianka rury"

        ' These pipe roughness captions are separate from the liner roughness captions set at the
        ' end of the sub, although both En values read "Roughness". Many translations here name
        ' the pipe, for example De "Rauheit des Rohres" against the liner's plain "Rauheit".
        mlCap_Pipe_Roughness.En = "Roughness"
        mlCap_Pipe_Roughness.De = "Rauheit des Rohres"
        mlCap_Pipe_Roughness.Fr = "Rugosité de la conduite"
        mlCap_Pipe_Roughness.Sp = "Rugosidad de la tubería"
        mlCap_Pipe_Roughness.Jp = "管内面の粗さ"
        mlCap_Pipe_Roughness.Ru = "Шероховат. трубы"
        mlCap_Pipe_Roughness.Cs = "粗度"
        mlCap_Pipe_Roughness.Kr = "거칠기"
        mlCap_Pipe_Roughness.Pg = "Rugosidade da tubagem"
        mlCap_Pipe_Roughness.It = "Ruvidità tubo"
        mlCap_Pipe_Roughness.Du = "Stroefheid leiding"
        mlCap_Pipe_Roughness.Sw = "Invändig Ytjämnhet"
        mlCap_Pipe_Roughness.Nw = "Ruhet på slange"
        mlCap_Pipe_Roughness.Pl = "Chropowatość"

        ' This caption labels the liner drop-down whose names, codes and flags follow. Unlike the
        ' pipe caption, it is not passed to ScheduleHelper.
        mlCap_Liner_Material.En = "Liner Material"
        mlCap_Liner_Material.De = "Auskleidungswerkstoff"
        mlCap_Liner_Material.Fr = "Matière du revêtement"
        mlCap_Liner_Material.Sp = "Material del revestimiento"
        mlCap_Liner_Material.Jp = "ライニングの種類"
        mlCap_Liner_Material.Ru = "Материал покрытия"
        mlCap_Liner_Material.Cs = "衬套材料"
        mlCap_Liner_Material.Kr = "라이너 원료"
        mlCap_Liner_Material.Pg = "Material de revestimento"
        mlCap_Liner_Material.It = "Materiale rivestimento"
        mlCap_Liner_Material.Du = "Materiaal liner"
        mlCap_Liner_Material.Sw = "Lining Material"
        mlCap_Liner_Material.Nw = "Formateriale"
        mlCap_Liner_Material.Pl = "Materiał wyłożenia"

        ' Must use same translations in DataParser.vb
        mlccc_Liner_Material.En = {"Custom",
                                   "None",
                                   "Acrylic",
                                   "Asbestos Cement",
                                   "Ebonite",
                                   "Mortar",
                                   "HD Polyethylene",
                                   "LD Polyethylene",
                                   "Polypropylene",
                                   "Polystyrene",
                                   "Rubber",
                                   "Tar Epoxy",
                                   "Teflon",
                                   "Glass",
                               "Fiberglass"}

        ' De keeps "Custom" in English at position 0 and translates the rest. Worked trace:
        ' "Keiner" at position 1 is the no-liner choice with code 1. "Gummi" at position 10 has
        ' code 10, the same as En "Rubber".
        mlccc_Liner_Material.De = {"Custom",
                                   "Keiner",
                                   "Acryl",
                                   "Asbestzement",
                                   "Ebonite",
                                   "Mörtel",
                                   "HD-Polyethylen",
                                   "LD-Polyethylen",
                                   "Polypropylen",
                                   "Polystyrol",
                                   "Gummi",
                                   "Tar Epoxy",
                                   "Teflon",
                                   "Glas",
                               "Glasfaser"}

        ' Fr leaves "Acrylic", "Rubber" and "Tar Epoxy" in English at positions 2, 10 and 11. They
        ' still map to codes 2, 10 and 11, because the liner codes equal their positions.
        mlccc_Liner_Material.Fr = {"Custom",
                                   "Aucun",
                                   "Acrylic",
                                   "En amiante-ciment",
                                   "Ébonite",
                                   "Mortier",
                                   "Polyéthylène HD",
                                   "Polyéthylène LD",
                                   "Polypropylène",
                                   "Polystyrène",
                                   "Rubber",
                                   "Tar Epoxy",
                                   "Teflon",
                                   "Verre",
                               "Fibre de verre"}

        ' Worked trace for Sp: "Caucho" at position 10 reads SYMEDORVals(10) = 10 and Valids(10) =
        ' 1. "Ninguno" at position 1 is the no-liner choice, with code 1.
        mlccc_Liner_Material.Sp = {"Custom",
                                   "Ninguno",
                                  "Acrylic",
                                   "Fibrocemento",
                                   "Ebonita",
                                   "Mortero",
                                   "Polietileno de alta densidad HD",
                                   "Polietileno de baja densidad LD",
                                   "Polipropileno",
                                   "Poliestireno",
                                   "Caucho",
                                   "Tar Epoxy",
                                   "Teflon",
                                   "Vidrio",
                               "Fibra de vidrio"}

        ' In Jp, "ライニングなし" at position 1 is the no-liner choice, with code 1. Position 14,
        ' "グラスファイバー", reads code 14, the last in the 15-entry list. "Custom" stays in English at
        ' position 0.
        mlccc_Liner_Material.Jp = {"Custom",
                                   "ライニングなし",
                                   "アクリル樹脂",
                                   "アスベスト",
                                   "エボナイト",
                                   "モルタル",
                                   "高密度ポリエチレン",
                                   "低密度ポリエチレン",
                                   "ポリプロピレン",
                                   "ポリスチレン",
                                   "ゴム",
                                   "タール・エポキシ樹脂",
                                   "テフロン樹脂",
                                   "ガラス",
                               "グラスファイバー"}

        ' Ru keeps "Custom" in English at position 0 (code 0, flag 0). Worked trace: "стекло" at
        ' position 13 reads SYMEDORVals(13) = 13, the same code as En "Glass".
        mlccc_Liner_Material.Ru = {"Custom",
                                   "никто",
                                   "Акриловый",
                                   "асбестоцементные",
                                   "эбонит",
                                   "миномет",
                                   "HD Полиэтилен",
                                   "LD Полиэтилен",
                                   "Полипропилен",
                                   "Полистирол",
                                   "резиновый",
                                   "Смолы эпоксидный",
                                   "тефлон",
                                   "стекло",
                               "стекловолокно"}

        ' Cs translates the custom choice "自定义" at position 0, as in its pipe list. It still maps
        ' to code 0 with a flag of 0. "无" at position 1 is the no-liner choice, with code 1.
        mlccc_Liner_Material.Cs = {"自定义",
                                   "无",
                                   "腈纶",
                                   "石棉水泥",
                                   "硬橡胶",
                                   "砂浆",
                                   "高密度聚乙烯",
                                   "低密度聚乙烯",
                                   "聚丙烯",
                                   "聚苯乙烯",
                                   "橡胶",
                                   "焦油环氧树脂",
                                   "聚四氟乙烯",
                                   "玻璃",
                               "玻璃纤维"}

        ' Kr translates every liner entry, including "사용자 정의" at position 0 and "없음" at position
        ' 1. Worked trace: "유리섬유" at position 14 reads code 14, the last value in SYMEDORVals.
        mlccc_Liner_Material.Kr = {"사용자 정의",
                                   "없음",
                                   "아크릴",
                                   "석면 시멘트",
                                   "에보나이트",
                                   "모르타르",
                                   "HD 폴리에틸렌",
                                   "LD 폴리에틸렌",
                                   "폴리프로필렌",
                                   "폴리스티렌",
                                   "고무",
                                   "타르 에폭시",
                                   "테플론",
                                   "유리",
                               "유리섬유"}

        ' Worked trace for Pg: "Argamassa" at position 5 reads SYMEDORVals(5) = 5, matching En
        ' "Mortar". "Ebonite" and "Tar Epoxy" stay in English at positions 4 and 11.
        mlccc_Liner_Material.Pg = {"Custom",
                                   "Nenhum",
                                   "Acrílico",
                                   "Cimento Amianto",
                                   "Ebonite",
                                   "Argamassa",
                                   "Polietileno HD",
                                   "Polietileno LD",
                                   "Polipropileno",
                                   "Poliestireno",
                                  "Borracha",
                                   "Tar Epoxy",
                                   "Teflon",
                                   "Vidro",
                               "Fibra de vidro"}

        ' Worked trace for It: "Lana di vetro" at position 14 reads code 14, the same as En
        ' "Fiberglass". "Rubber" and "Tar Epoxy" stay in English at positions 10 and 11.
        mlccc_Liner_Material.It = {"Custom",
                                   "Nessuno",
                                   "Acrilico",
                                   "Cemento Amianto",
                                   "Ebanite",
                                   "Mortaio",
                                   "HD Polietilene",
                                   "LD Polietilene",
                                   "Polipropilene",
                                   "Polistirolo",
                                   "Rubber",
                                   "Tar Epoxy",
                                   "Teflon",
                                   "Vetro",
                               "Lana di vetro"}

        ' Du keeps some names in En form, such as "LD Polyethylene", "Rubber" and "Tar Epoxy".
        ' Worked trace: "Geen" at position 1 is the no-liner choice with code 1, and "Glasvezel"
        ' at position 14 has code 14.
        mlccc_Liner_Material.Du = {"Custom",
                                   "Geen",
                                   "Akryl",
                                   "Asbest Cement",
                                   "Eboniet",
                                   "Mortel",
                                   "HD Polyethyleen",
                                   "LD Polyethylene",
                                   "Polypropyleen",
                                   "Polystyreen",
                                   "Rubber",
                                   "Tar Epoxy",
                                   "Teflon",
                                   "Glas",
                               "Glasvezel"}

        ' Sw keeps "Custom" in English at position 0 here, although its pipe list uses "Anpassad".
        ' The code and flag are both 0 either way. Worked trace: "Gummi" at position 10 reads code
        ' 10.
        mlccc_Liner_Material.Sw = {"Custom",
                                   "Ingen",
                                   "Akryl",
                                   "Asbest Cement",
                                   "Ebonit",
                                   "Mortar",
                                   "HD-Polyeten",
                                   "LD-Polyeten",
                                   "Polypropen",
                                   "Polystyren",
                                   "Gummi",
                                   "Tar Epoxi",
                                   "Teflon",
                                   "Glas",
                               "Glasfiber"}

        ' Worked trace for Nw: "Isopor" at position 9 stands where En has "Polystyrene" and reads
        ' SYMEDORVals(9) = 9. "Ingen" at position 1 is the no-liner choice.
        mlccc_Liner_Material.Nw = {"Custom",
                                   "Ingen",
                                   "Akryl",
                                   "Asbestsement",
                                   "Ebonitt",
                                   "Mørtel",
                                   "HD Polyetylen",
                                   "LD Polyetylen",
                                   "Polypropylen",
                                   "Isopor",
                                   "Gummi",
                                   "Tar Epoxy",
                                   "Teflon",
                                   "Glass",
                               "Glassfiber"}

        ' Pl uses "Niestandardowe" at position 0 and "Brak" at position 1, the custom and no-liner
        ' choices, with codes 0 and 1. Worked trace: "Włókno szklane" at position 14 reads code
        ' 14.
        mlccc_Liner_Material.Pl = {"Niestandardowe",
                                   "Brak",
                                   "Akryl",
                                   "Cement azbestowy",
                                   "Ebonit",
                                   "Zaprawa",
                                   "Polietylen wysokiej gęstości",
                                   "Polietylen niskiej gęstości",
                                   "Polipropylen",
                                   "Polistyren",
                                   "Guma",
                                   "Smoła epoksydowa",
                                   "Teflon",
                                   "Szkło",
                               "Włókno szklane"}

        ' The liner codes equal their positions, from 0 to 14, as in the pipe table. Worked trace:
        ' "Glass" at position 13 has code 13. Inserting a name would shift every code after it
        ' unless this array is rewritten to match.
        mlccc_Liner_Material.SYMEDORVals = New Integer() {0, 1, 2, 3, 4, 5, 6, 7, 8, 9,
                                                      10, 11, 12, 13, 14}

        ' As in the pipe list, Custom at position 0 is flagged 0. None and every material are 1.
        ' The array must stay 15 long, the same as SYMEDORVals and the name arrays.
        mlccc_Liner_Material.Valids = New Integer() {0, 1, 1, 1, 1, 1, 1, 1, 1, 1,
                                                     1, 1, 1, 1, 1}

        ' The liner wall captions are one line each with no unit, like the pipe wall caption. Most
        ' keep the word "Liner" untranslated; Jp, Ru, Cs, Kr and Pl translate it.
        mlCap_Liner_WallThickness.En = "Liner Wall"
        mlCap_Liner_WallThickness.De = "Liner-Wand"
        mlCap_Liner_WallThickness.Fr = "Liner mur"
        mlCap_Liner_WallThickness.Sp = "Espesor de pared Liner"
        mlCap_Liner_WallThickness.Jp = "ライニング肉厚"
        mlCap_Liner_WallThickness.Ru = "Толшина покрытия"
        mlCap_Liner_WallThickness.Cs = "衬套壁厚度"
        mlCap_Liner_WallThickness.Kr = "라이너 벽 두께"
        mlCap_Liner_WallThickness.Pg = "Parede Liner"
        mlCap_Liner_WallThickness.It = "Parete Liner"
        mlCap_Liner_WallThickness.Du = "Liner muur"
        mlCap_Liner_WallThickness.Sw = "Liner vägg"
        mlCap_Liner_WallThickness.Nw = "Liner veggen"
        mlCap_Liner_WallThickness.Pl = "Grubość ścianki wyłożenia"

        ' These liner roughness captions are a separate object from the pipe roughness captions,
        ' even where the text matches. En "Roughness", Cs "粗度", Kr "거칠기" and Pl "Chropowatość" are
        ' the same in both, so either object can be reworded without changing the other.
        mlCap_Liner_Roughness.En = "Roughness"
        mlCap_Liner_Roughness.De = "Rauheit"
        mlCap_Liner_Roughness.Fr = "Rugosité"
        mlCap_Liner_Roughness.Sp = "Aspereza"
        mlCap_Liner_Roughness.Jp = "表面粗さ"
        mlCap_Liner_Roughness.Ru = "Шероховат. покрытия"
        mlCap_Liner_Roughness.Cs = "粗度"
        mlCap_Liner_Roughness.Kr = "거칠기"
        mlCap_Liner_Roughness.Pg = "Rugosidade"
        mlCap_Liner_Roughness.It = "Ruvidezza"
        mlCap_Liner_Roughness.Du = "Ruwheid"
        mlCap_Liner_Roughness.Sw = "Ytråhet"
        mlCap_Liner_Roughness.Nw = "Ruhet"
        mlCap_Liner_Roughness.Pl = "Chropowatość"

    End Sub

#End Region

End Class
