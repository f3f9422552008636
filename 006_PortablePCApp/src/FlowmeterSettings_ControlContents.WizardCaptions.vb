' Loads the translated text for every prompt and button of the guided setup wizard in the
' flowmeter settings screen, as one part of a partial class. A single private method does all the
' work: for each wizard caption object it assigns fourteen parallel strings that carry the same
' message in different languages. Nothing is read, computed or returned, and every statement is a
' plain assignment, so the method can run any number of times and the last run wins. Line breaks
' inside a caption are characters embedded in the string itself, so a caption's line layout is set
' here rather than by the screen.
Partial Public Class FlowmeterSettings_ControlContents


    ''' <summary>
    ''' The only effect is writing to the members of the caption objects named below, which are
    ''' declared outside this method. It reads no input and takes no arguments, so its result does
    ''' not depend on any earlier call. Each block sets fourteen members, one per language, in the
    ''' same member order. The blocks do not depend on each other, so their order only matters for
    ''' reading. A new caption needs all fourteen assignments: any member left out is simply not
    ''' assigned by this method.
    ''' </summary>
    Private Sub Set_Strings_WIZARD()

        '===================================================================================================================================
        'Setup Wizard
        '===================================================================================================================================
        'Set Text Strings for this screen
        mlCap_Wizard_SiteName.En = "Click 'Create Site' button for new site" & Chr(13) & "or select existing site"
        ' Like the English line above, the message splits into two lines with Chr(13), a
        ' carriage-return character, between the button hint and the alternative of choosing an
        ' existing site. The doubled quote after the German button name is how Visual Basic writes
        ' one literal quote character inside a string literal. Here it closes the low opening
        ' quotation mark that starts the name.
        mlCap_Wizard_SiteName.De = "Klicken Sie auf „Site erstellen"", um eine neue Site zu erstellen," & Chr(13) & "oder wählen Sie eine Site aus."
        ' Chr(160) is a non-breaking space. It keeps each French guillemet attached to the button
        ' name, so a wrap cannot leave a lone guillemet at the start or end of a line. The same
        ' character reappears in the French monitoring caption further down.
        mlCap_Wizard_SiteName.Fr = "Cliquer sur le bouton «" & Chr(160) & "Créer un site" & Chr(160) & "» pour créer un nouveau site" & Chr(13) & "ou sélectionner un site existant"
        mlCap_Wizard_SiteName.Sp = "Hacer clic en el botón 'Crear sitio' para crear un nuevo sitio" & Chr(13) & "o seleccionar un sitio ya existente"
        ' The Japanese, Chinese and Korean texts of this caption contain no Chr(13). Each stays
        ' one unbroken string, unlike the European texts around it, which all carry a break
        ' between their two clauses.
        mlCap_Wizard_SiteName.Jp = "「サイト作成」ボタンをクリックして新しくサイトを作成するか既存サイトを選択してください"
        mlCap_Wizard_SiteName.Ru = "Нажмите кнопку 'Создать объект' для создания нового" & Chr(13) & "выберите существующий"
        mlCap_Wizard_SiteName.Cs = "单击'创建站点'按钮以新建站点或者选择现有的站点"
        mlCap_Wizard_SiteName.Kr = "’사이트 생성' 단추를 클릭해 새 사이트를 생성하거나 기존 사이트 선택"
        ' Each doubled pair of quotes inside the Portuguese, Swedish and Norwegian literals
        ' produces one ordinary double-quote character around the button name. Most other
        ' languages in this block quote the name with single quotes instead.
        mlCap_Wizard_SiteName.Pg = "Clique no botão ""criar site"" para um novo site" & Chr(13) & "ou selecione um site existente"
        mlCap_Wizard_SiteName.It = "Fare clic sul pulsante 'Crea sito' per un nuovo sito" & Chr(13) & "o selezionare il sito esistente"
        mlCap_Wizard_SiteName.Du = "Klik op 'Locatie aanmaken' voor een nieuwe locatie" & Chr(13) & "of selecteer een bestaande locatie"
        mlCap_Wizard_SiteName.Sw = "Klicka ""Skapa Plats"" knapp för ny Plats" & Chr(13) & "eller välj existerande Plats"
        mlCap_Wizard_SiteName.Nw = "Klikk på knappen ""Opprett side"" for ny side" & Chr(13) & "eller for å velge en eksisterende side"
        mlCap_Wizard_SiteName.Pl = "Kliknij przycisk 'Utwórz miejsce'," & Chr(13) & "by utworzyć nowe miejsce lub wybierz istniejące"

        ' Prompt for picking the entry unit system. None of the fourteen strings contains a break,
        ' so each text is one line exactly as written. The wording differs between languages, with
        ' some naming inches or imperial units instead of English units.
        mlCap_Wizard_UnitsEntry.En = "Select English or Metric Entry units"
        mlCap_Wizard_UnitsEntry.De = "Wählen Sie zwischen englischen und metrischen Einheiten aus."
        mlCap_Wizard_UnitsEntry.Fr = "Sélectionner les unités d'entrée anglaises ou métriques"
        mlCap_Wizard_UnitsEntry.Sp = "Seleccionar unidades de entrada del sistema métrico decimal o del sistema imperial"
        mlCap_Wizard_UnitsEntry.Jp = "インチかメートルの何れかの単位を選択してください"
        mlCap_Wizard_UnitsEntry.Ru = "Выберите английские или метрические единицы для ввода"
        mlCap_Wizard_UnitsEntry.Cs = "选择英制或公制输入单位"
        mlCap_Wizard_UnitsEntry.Kr = "영국 입력 단위 또는 미터 입력 단위 선택"
        mlCap_Wizard_UnitsEntry.Pg = "Selecione unidades Inglesas ou unidades métricas"
        mlCap_Wizard_UnitsEntry.It = "Selezionare le unità di misura inglesi o metriche"
        mlCap_Wizard_UnitsEntry.Du = "Engelse of metrische eenheden selecteren"
        mlCap_Wizard_UnitsEntry.Sw = "Välj Engelska eller Metriska enheter"
        mlCap_Wizard_UnitsEntry.Nw = "Velg engelsk eller metriske oppføringsenheter"
        mlCap_Wizard_UnitsEntry.Pl = "Wybierz brytyjskie lub metryczne jednostki miar"


        ' Short label for choosing the fluid. Every string in this block is a single plain literal
        ' with no concatenation, so it can be edited directly without minding break characters.
        mlCap_Wizard_FluidMaterial.En = "Select Fluid"
        mlCap_Wizard_FluidMaterial.De = "Flüssigkeit auswählen"
        mlCap_Wizard_FluidMaterial.Fr = "Sélectionner le fluide"
        mlCap_Wizard_FluidMaterial.Sp = "Seleccionar fluido"
        mlCap_Wizard_FluidMaterial.Jp = "液体を選択してください"
        mlCap_Wizard_FluidMaterial.Ru = "Выберите тип жидкости"
        mlCap_Wizard_FluidMaterial.Cs = "选择液体"
        mlCap_Wizard_FluidMaterial.Kr = "유체 선택"
        mlCap_Wizard_FluidMaterial.Pg = "Selecionar fluido"
        mlCap_Wizard_FluidMaterial.It = "Selezionare il fluido"
        mlCap_Wizard_FluidMaterial.Du = "Vloeistof selecteren"
        mlCap_Wizard_FluidMaterial.Sw = "Välj Vätska"
        mlCap_Wizard_FluidMaterial.Nw = "Velg væske"
        mlCap_Wizard_FluidMaterial.Pl = "Wybierz ciecz"

        ' Two-line hint for finding pipe diameters from tables. The Chr(13) falls at a different
        ' point in each language. The Japanese and Korean texts have no break at all, and the
        ' Polish text breaks right after the word for material.
        mlCap_Wizard_PipeTableMaterial.En = "Select Material if using Tables" & Chr(13) & "to find Pipe OD, ID"
        mlCap_Wizard_PipeTableMaterial.De = "Werkstoff auswählen, wenn Tabellen" & Chr(13) & "für OD und ID des Rohrs verwendet werden"
        mlCap_Wizard_PipeTableMaterial.Fr = "Sélectionner le matériau en cas d'utilisation de tableaux" & Chr(13) & "pour trouver le diamètre ext. et int. de la conduite"
        mlCap_Wizard_PipeTableMaterial.Sp = "Seleccione el material si se usa tablas" & Chr(13) & "para encontrar el DE o DI de la tubería"
        mlCap_Wizard_PipeTableMaterial.Jp = "一覧表より管種を選択してください"
        mlCap_Wizard_PipeTableMaterial.Ru = "Выберите материал, если используете таблицы" & Chr(13) & "для поиска наружного и внутреннего диаметров трубы"
        mlCap_Wizard_PipeTableMaterial.Cs = "如果使用表格来查找管道外径和内径" & Chr(13) & "则选择材料"
        mlCap_Wizard_PipeTableMaterial.Kr = "파이프 OD, ID를 찾는 데 테이블을 사용하는 경우 원료 선택"
        mlCap_Wizard_PipeTableMaterial.Pg = "Selecionar material se estiver usando tabelas" & Chr(13) & "para encontrar tubo, OD, OI"
        mlCap_Wizard_PipeTableMaterial.It = "Selezionare il materiale se si utilizzano le tabelle" & Chr(13) & "per trovare DI e DE del tubo"
        mlCap_Wizard_PipeTableMaterial.Du = "Materiaal selecteren als tabellen worden gebruikt" & Chr(13) & "om buiten-/binnendiameter te vinden"
        mlCap_Wizard_PipeTableMaterial.Sw = "Välj Material om ni använder Tabeller" & Chr(13) & "för att finna Rör OD, ID"
        mlCap_Wizard_PipeTableMaterial.Nw = "Velg materiale hvis tabeller brukes" & Chr(13) & "for å finne slange OD, ID"
        mlCap_Wizard_PipeTableMaterial.Pl = "Wybierz materiał," & Chr(13) & "jeśli wyszukujesz średnicę i identyfikator rury w tabeli"

        ' Prompt for choosing a schedule or class during table lookup. It is one line in every
        ' language, so no break character needs to be kept in sync when editing.
        mlCap_Wizard_PipeTableSchedule.En = "Select Schedule or Class"
        mlCap_Wizard_PipeTableSchedule.De = "Verzeichnis oder Klasse auswählen"
        mlCap_Wizard_PipeTableSchedule.Fr = "Sélectionner la norme ou la classe"
        mlCap_Wizard_PipeTableSchedule.Sp = "Seleccionar Estándar o Clase"
        mlCap_Wizard_PipeTableSchedule.Jp = "スケジュールまたはクラスを選んでください"
        mlCap_Wizard_PipeTableSchedule.Ru = "Выберите типоразмер или класс"
        mlCap_Wizard_PipeTableSchedule.Cs = "选择计划表或种类"
        mlCap_Wizard_PipeTableSchedule.Kr = "표 또는 클래스 선택"
        mlCap_Wizard_PipeTableSchedule.Pg = "Selecione tabela ou Classe"
        mlCap_Wizard_PipeTableSchedule.It = "Selezionare la schedula o la classe"
        mlCap_Wizard_PipeTableSchedule.Du = "Schema of klasse selecteren"
        mlCap_Wizard_PipeTableSchedule.Sw = "Välj Schema eller Klass"
        mlCap_Wizard_PipeTableSchedule.Nw = "Velg tidsplan eller klasse"
        mlCap_Wizard_PipeTableSchedule.Pl = "Wybierz schemat lub klasę"

        ' Prompt for choosing the nominal diameter in the table path. Like the schedule prompt, it
        ' is a single literal per language.
        mlCap_Wizard_PipeTableNominal.En = "Select Nominal Diameter"
        mlCap_Wizard_PipeTableNominal.De = "Nominalen Durchmesser auswählen"
        mlCap_Wizard_PipeTableNominal.Fr = "Sélectionner le diamètre nominal"
        mlCap_Wizard_PipeTableNominal.Sp = "Seleccionar diámetro nominal"
        mlCap_Wizard_PipeTableNominal.Jp = "呼び径を選んでください"
        mlCap_Wizard_PipeTableNominal.Ru = "Выберите номинальный диаметр"
        mlCap_Wizard_PipeTableNominal.Cs = "选择标称直径"
        mlCap_Wizard_PipeTableNominal.Kr = "공칭 지름 선택"
        mlCap_Wizard_PipeTableNominal.Pg = "Selecione diâmetro nominal"
        mlCap_Wizard_PipeTableNominal.It = "Selezionare il diametro nominale"
        mlCap_Wizard_PipeTableNominal.Du = "Nominale diameter selecteren"
        mlCap_Wizard_PipeTableNominal.Sw = "Välj Nominell Diameter"
        mlCap_Wizard_PipeTableNominal.Nw = "Velg nominell diamanter"
        mlCap_Wizard_PipeTableNominal.Pl = "Wybierz średnicę nominalną"

        ' Two-line hint for picking a liner from the schedule. The Japanese, Korean, Swedish and
        ' Norwegian texts are single lines, so changing the break in one language's text does not
        ' change the layout of the others. The Chinese text keeps its break and wraps the
        ' condition in full-width parentheses.
        mlCap_Wizard_PipeTableLiner.En = "Select Liner from Schedule" & Chr(13) & "if Avalilable"
        mlCap_Wizard_PipeTableLiner.De = "Auskleidung aus Verzeichnis auswählen," & Chr(13) & "wenn vorhanden"
        mlCap_Wizard_PipeTableLiner.Fr = "Sélectionner la chemise dans les paramètres Norme," & Chr(13) & "le cas échéant"
        mlCap_Wizard_PipeTableLiner.Sp = "Seleccionar estándar del revestimiento" & Chr(13) & "si está disponible"
        mlCap_Wizard_PipeTableLiner.Jp = "ライニングの厚さを選んでください"
        mlCap_Wizard_PipeTableLiner.Ru = "Выберите покрытие из типоразмера," & Chr(13) & "если доступно"
        mlCap_Wizard_PipeTableLiner.Cs = "从计划表选择衬套" & Chr(13) & "（如果可用）"
        mlCap_Wizard_PipeTableLiner.Kr = "사용 가능한 경우에서 라이너 선택"
        mlCap_Wizard_PipeTableLiner.Pg = "Selecione revestimento da tabela" & Chr(13) & "se disponível"
        mlCap_Wizard_PipeTableLiner.It = "Selezionare il rivestimento dalla schedula" & Chr(13) & "se disponibile"
        mlCap_Wizard_PipeTableLiner.Du = "Liner selecteren in schema" & Chr(13) & "indien beschikbaar"
        mlCap_Wizard_PipeTableLiner.Sw = "Välj Lining Schema om möjligt"
        mlCap_Wizard_PipeTableLiner.Nw = "Velg linje fra tidsplan hvis tilgjengelig"
        mlCap_Wizard_PipeTableLiner.Pl = "Wybierz wyłożenie ze schematu," & Chr(13) & "jeśli jest dostępne"


        ' According to their own text, this prompt and the outside diameter and wall thickness
        ' prompts after it cover manual entry for users who skip the schedule tables above. Each
        ' is a single line in every language.
        mlCap_Wizard_PipeMaterial.En = "Enter Pipe Material if not using schedules"
        mlCap_Wizard_PipeMaterial.De = "Rohrwerkstoff eingeben, wenn kein Verzeichnis verwendet wird"
        mlCap_Wizard_PipeMaterial.Fr = "Entrer le matériau de la conduite en cas de non-utilisation de normes"
        mlCap_Wizard_PipeMaterial.Sp = "Entrar el material de la tubería, si no se usa el estándar"
        mlCap_Wizard_PipeMaterial.Jp = "スケジュール表を使わない場合には管材質を選んでください"
        mlCap_Wizard_PipeMaterial.Ru = "Введите материал трубы, если Вы не используете типоразмеры"
        mlCap_Wizard_PipeMaterial.Cs = "如果未使用计划表，则输入管材"
        mlCap_Wizard_PipeMaterial.Kr = "표를 사용하지 않는 경우 파이프 원료 입력"
        mlCap_Wizard_PipeMaterial.Pg = "Insira material da tubagem se não estiver usando tabelas"
        mlCap_Wizard_PipeMaterial.It = "Immettere il materiale del tubo se non si utilizzano le schedule"
        mlCap_Wizard_PipeMaterial.Du = "Leidingmateriaal invoeren als schema's niet worden gebruikt"
        mlCap_Wizard_PipeMaterial.Sw = "Ange Rör Material om ni ej använder Schema"
        mlCap_Wizard_PipeMaterial.Nw = "Angi slangemateriale hvis ikke tidsplan brukes"
        mlCap_Wizard_PipeMaterial.Pl = "Wpisz materiał rury, jeśli nie używasz schematów"

        ' The English abbreviation OD stays inside most translations. The French and Spanish texts
        ' use their own abbreviation in the parentheses, and the Dutch text has no abbreviation at
        ' all.
        mlCap_Wizard_PipeOD.En = "Enter Pipe Outside Diameter (OD)"
        mlCap_Wizard_PipeOD.De = "Außendurchmesser des Rohrs angeben (OD)"
        mlCap_Wizard_PipeOD.Fr = "Entre le diamètre externe (DE) de la conduite"
        mlCap_Wizard_PipeOD.Sp = "Entrar el diámetro exterior de la tubería (DE)"
        mlCap_Wizard_PipeOD.Jp = "管の外口径寸法（OD)を入力してください"
        mlCap_Wizard_PipeOD.Ru = "Введите наружный диаметр трубы (OD)"
        mlCap_Wizard_PipeOD.Cs = "输入管道外径 (OD)"
        mlCap_Wizard_PipeOD.Kr = "파이프 외부 지름(OD) 입력"
        mlCap_Wizard_PipeOD.Pg = "Insira o Diâmetro externo (OD) da tubagem"
        mlCap_Wizard_PipeOD.It = "Immettere il diametro esterno (OD) del tubo"
        mlCap_Wizard_PipeOD.Du = "Buitendiameter van leiding invoeren"
        mlCap_Wizard_PipeOD.Sw = "Ange Rör Ytter Diameter (OD)"
        mlCap_Wizard_PipeOD.Nw = "Angi slange utenfor diamanter (OD)"
        mlCap_Wizard_PipeOD.Pl = "Wpisz zewnętrzną średnicę rury (OD)"

        ' Same pattern as the outside diameter prompt. The English abbreviation WT appears in most
        ' languages, the French and Spanish texts replace it with local letters, and the Dutch
        ' text omits it.
        mlCap_Wizard_PipeWallT.En = "Enter Pipe Wall Thickness (WT)"
        mlCap_Wizard_PipeWallT.De = "Wandstärke des Rohrs angeben (WT)"
        mlCap_Wizard_PipeWallT.Fr = "Entrer l'épaisseur de la paroi de la conduite (ÉP)"
        mlCap_Wizard_PipeWallT.Sp = "Entrar el grosor de la pared de la tubería (GT)"
        mlCap_Wizard_PipeWallT.Jp = "管の肉厚寸法（WT)を入力してください"
        mlCap_Wizard_PipeWallT.Ru = "Введите толщину стенки трубы (WT)"
        mlCap_Wizard_PipeWallT.Cs = "输入管壁厚度 (WT)"
        mlCap_Wizard_PipeWallT.Kr = "파이프 벽 두께(WT) 입력"
        mlCap_Wizard_PipeWallT.Pg = "Insira Espessura de parede (WT) da tubagem"
        mlCap_Wizard_PipeWallT.It = "Immettere lo spessore della parete (WT) del tubo"
        mlCap_Wizard_PipeWallT.Du = "Dikte van leidingwand invoeren"
        mlCap_Wizard_PipeWallT.Sw = "Ange Godstjocklek (WT)"
        mlCap_Wizard_PipeWallT.Nw = "Angi tykkelse på slangevegg (WT)"
        mlCap_Wizard_PipeWallT.Pl = "Wpisz grubość ścianki rury (WT)"

        ' Liner counterpart of the pipe material prompt. The wording is built in parallel sentence
        ' by sentence, and every language is a single line.
        mlCap_Wizard_LinerMaterial.En = "Enter Liner Material if not using schedules"
        mlCap_Wizard_LinerMaterial.De = "Auskleidungswerkstoff eingeben, wenn kein Verzeichnis verwendet wird"
        mlCap_Wizard_LinerMaterial.Fr = "Entrer le matériau de la chemise en cas de non-utilisation de normes"
        mlCap_Wizard_LinerMaterial.Sp = "Entrar el material del revestimiento, si no se usa el estándar"
        mlCap_Wizard_LinerMaterial.Jp = "スケジュール表を使わない場合にはライニング材質を選んでください"
        mlCap_Wizard_LinerMaterial.Ru = "Введите материал покрытия, если не используете типоразмеры"
        mlCap_Wizard_LinerMaterial.Cs = "如果未使用计划表，则输入衬套材料"
        mlCap_Wizard_LinerMaterial.Kr = "표를 사용하지 않는 경우 라이너 원료 입력"
        mlCap_Wizard_LinerMaterial.Pg = "Insira material de revestimento se não estiver usando tabelas"
        mlCap_Wizard_LinerMaterial.It = "Immettere il materiale del rivestimento se non si utilizzano le schedule"
        mlCap_Wizard_LinerMaterial.Du = "Linermateriaal invoeren als schema's niet worden gebruikt"
        mlCap_Wizard_LinerMaterial.Sw = "Ange Lining Material om ni ej använder Schema"
        mlCap_Wizard_LinerMaterial.Nw = "Angi linjemateriale hvis ikke tidsplan brukes"
        mlCap_Wizard_LinerMaterial.Pl = "Wpisz materiał wyłożenia, jeśli nie używasz schematów"

        ' Liner counterpart of the pipe wall thickness prompt. It follows the same abbreviation
        ' choices per language as the pipe wall thickness prompt: local letters in French and
        ' Spanish, none in Dutch.
        mlCap_Wizard_LinerWallT.En = "Enter Liner Wall Thickness (WT)"
        mlCap_Wizard_LinerWallT.De = "Wandstärke der Auskleidung angeben (WT)"
        mlCap_Wizard_LinerWallT.Fr = "Entrer l'épaisseur de la paroi de la chemise (ÉP)"
        mlCap_Wizard_LinerWallT.Sp = "Entrar el grosor de la pared del revestimiento (GT)"
        mlCap_Wizard_LinerWallT.Jp = "ライニングの肉厚寸法（WT)を入力してください"
        mlCap_Wizard_LinerWallT.Ru = "Введите толщину стенки покрытия (WT)"
        mlCap_Wizard_LinerWallT.Cs = "输入衬套壁厚度 (WT)"
        mlCap_Wizard_LinerWallT.Kr = "라이너 벽 두께(WT) 입력"
        mlCap_Wizard_LinerWallT.Pg = "Insira Espessura de parede (WT) do revestimento"
        mlCap_Wizard_LinerWallT.It = "Immettere lo spessore della parete (WT) del rivestimento"
        mlCap_Wizard_LinerWallT.Du = "Dikte van linerwand invoeren"
        mlCap_Wizard_LinerWallT.Sw = "Ange Lining Godstjocklek (WT)"
        mlCap_Wizard_LinerWallT.Nw = "Angi tykkelse på linjevegg (WT)"
        mlCap_Wizard_LinerWallT.Pl = "Wpisz grubość ścianki wyłożenia (WT)"

        ' The transducer model codes inside the text are left untranslated in every language, so
        ' they read the same everywhere. The Japanese text is one line. Every other language
        ' splits into two lines with Chr(13), after the small-pipe advice.
        mlCap_Wizard_TransducerModel.En = "Enter Transducer Model- Use DTTSU for Small Pipes" & Chr(13) & "DTTN for Medium Pipes, DTTL for Large Pipes"
        mlCap_Wizard_TransducerModel.De = "Sensor-Modell angeben - DTTSU für kleine Rohre," & Chr(13) & "DTTN für mittlere Rohre und DTTL für große Rohre"
        mlCap_Wizard_TransducerModel.Fr = "Entrer le modèle de transducteur - Utiliser DTTSU pour les petites conduites," & Chr(13) & "DTTN pour les conduites moyennes, DTTL pour les conduites de grande dimension"
        mlCap_Wizard_TransducerModel.Sp = "Entrar el modelo del transductores – Usar DTTSU para tuberías pequeñas, " & Chr(13) & "DTTN para tuberías intermedias, DTTL para tuberías grandes"
        mlCap_Wizard_TransducerModel.Jp = "小口径にはDTTSUを中口径にはDTTNを大口径にはDTTLを選んでください"
        mlCap_Wizard_TransducerModel.Ru = "Введите модель УЗП- используйте DTTSU для маленьких труб," & Chr(13) & "DTTN - для средних, DTTL - для больших"
        mlCap_Wizard_TransducerModel.Cs = "输入传感器型号 - 小管道使用 DTTSU," & Chr(13) & "中管道使用 DTTN，大管道使用 DTTL"
        mlCap_Wizard_TransducerModel.Kr = "변환기 모델 입력 - 소형 파이프는 DTTSU," & Chr(13) & "중형 파이프는 DTTN, 대형 파이프는 DTTL 사용"
        mlCap_Wizard_TransducerModel.Pg = "Insira o modelo de transdutor- Use DTTSU para tubos pequenos" & Chr(13) & "DTTN para tubos médios e DTTL para tubos grandes"
        mlCap_Wizard_TransducerModel.It = "Immettere il modello del trasduttore - Usare DTTSU per i tubi piccoli," & Chr(13) & "DTTN per i tubi medi, DTTL per i tubi grandi"
        mlCap_Wizard_TransducerModel.Du = "Transducermodel invoeren: gebruik DTTSU voor kleine leidingen" & Chr(13) & "DTTN voor middelgrote leidingen, DTTL voor grote leidingen"
        mlCap_Wizard_TransducerModel.Sw = "Ange Sensor Modell - Använd DTTSU för Små Rör," & Chr(13) & "DTTN för Medium Rör, DTTL för Stora Rör"
        mlCap_Wizard_TransducerModel.Nw = "Angi transdusermodell – Bruk DTTSU for små slanger," & Chr(13) & "DTTN for medium slanger og DTTL for store slanger"
        mlCap_Wizard_TransducerModel.Pl = "Wpisz model przetwornika: użyj DTTSU dla małych rur," & Chr(13) & "DTTN dla średnich rur i DTTL dla dużych rur"

        ' Each text joins two instructions with Chr(13): choosing the transit time mounting, then
        ' placing the transducers on the pipe now. Unlike several earlier captions, the Japanese,
        ' Chinese and Korean texts keep the break too.
        mlCap_Wizard_TransducerMount.En = "Enter Transit Time Transducer Mounting" & Chr(13) & "Place Transit Time Transducers on Pipe Now"
        mlCap_Wizard_TransducerMount.De = "Befestigung des Laufzeit Sensors (TT) angeben" & Chr(13) & "Laufzeit-Sensoren jetzt am Rohr befestigen"
        mlCap_Wizard_TransducerMount.Fr = "Entrer le montage du transducteur de temps de transit" & Chr(13) & "Placer les transducteurs de temps de transit sur la conduite"
        mlCap_Wizard_TransducerMount.Sp = "Entrar el tipo de montaje de los tranductores de Tiempo de Tránsito" & Chr(13) & "Colocar los transductores de Tiempo de Tránsito en la tubería ahora"
        mlCap_Wizard_TransducerMount.Jp = "時間差トランスデューサの設置モードを入力してください" & Chr(13) & "時間差トランスデューサを管上に設置してください"
        mlCap_Wizard_TransducerMount.Ru = "Выберите способ монтажа УЗП для ВИР" & Chr(13) & "Теперь установите на трубу  УЗП для ВИР"
        mlCap_Wizard_TransducerMount.Cs = "输入传送时间传感器安装" & Chr(13) & "立即在管道上安放传送时间传感器"
        mlCap_Wizard_TransducerMount.Kr = "통과 시간 변환기 마운트 입력" & Chr(13) & "지금 파이프에 통과 시간 변환기 장착"
        mlCap_Wizard_TransducerMount.Pg = "Iniciar montagem de transdutor Transit Time" & Chr(13) & "Coloque Transdutores Transit Time no tubo agora"
        mlCap_Wizard_TransducerMount.It = "Immettere il supporto per trasduttori a tempo di transito" & Chr(13) & "Collocare ora i trasduttori a tempo di transito sul tubo"
        mlCap_Wizard_TransducerMount.Du = "Houder transducer overdrachtstijd invoeren" & Chr(13) & "Transducer overdrachtstijd nu op leiding installeren"
        mlCap_Wizard_TransducerMount.Sw = "Ange Transit Time Sensor Montering" & Chr(13) & "Plasera Transit Time Sensorer på Röret Nu"
        mlCap_Wizard_TransducerMount.Nw = "Angi overføringstid for transdusermontering" & Chr(13) & "Plasser overføringstid for transdusere på slange nå"
        mlCap_Wizard_TransducerMount.Pl = "Wpisz mocowanie przetwornika mierzącego czas przesyłu" & Chr(13) & "Zainstaluj teraz na rurze przetworniki mierzące czas przesyłu"

        ' Doppler counterpart of the mounting caption, built with the same two-part shape and a
        ' Chr(13) in every language. The first part names the transducer type, and the second asks
        ' for placement on the pipe.
        mlCap_Wizard_DopplerDucers.En = "Enter Doppler Transducer Type" & Chr(13) & "Place Doppler Transducers on Pipe Now"
        mlCap_Wizard_DopplerDucers.De = "Doppler-Sensor-Typ angeben" & Chr(13) & "Doppler-Sensoren jetzt am Rohr befestigen"
        mlCap_Wizard_DopplerDucers.Fr = "Entrer le type de transducteur Doppler" & Chr(13) & "Placer les transducteurs Doppler sur la conduite"
        mlCap_Wizard_DopplerDucers.Sp = "Entrar el modelo de transductores Doppler" & Chr(13) & "Colocar los transductores Doppler en la tubería ahora"
        mlCap_Wizard_DopplerDucers.Jp = "ドップラー・トランスデューサの型式を入力してください" & Chr(13) & "ドップラー・トランスデューサを管上に設置してください"
        mlCap_Wizard_DopplerDucers.Ru = "Введите тип  УЗП для ДР" & Chr(13) & "Теперь установите на трубу  УЗП для ДР"
        mlCap_Wizard_DopplerDucers.Cs = "输入多普勒传感器类型 " & Chr(13) & "立即在管道上安放多普勒传感器"
        mlCap_Wizard_DopplerDucers.Kr = "도플러 변환기 유형 입력" & Chr(13) & "지금 파이프에 도플러 변환기 배정"
        mlCap_Wizard_DopplerDucers.Pg = "Insira o tipo de transdutor Doppler" & Chr(13) & "Coloque Transdutores Doppler no tubo agora"
        mlCap_Wizard_DopplerDucers.It = "Immettere il tipo di trasduttore Doppler" & Chr(13) & "Collocare ora i trasduttori Doppler sul tubo"
        mlCap_Wizard_DopplerDucers.Du = "Type Doppler-transducer invoeren" & Chr(13) & "Doppler-transducers nu op leiding installeren"
        mlCap_Wizard_DopplerDucers.Sw = "Ange Doppler Sensor Typ" & Chr(13) & "Placera Doppler Sensorer på Röret Nu"
        mlCap_Wizard_DopplerDucers.Nw = "Angi transdusertype for doppler " & Chr(13) & "Plasser transduser for doppler på slange nå"
        mlCap_Wizard_DopplerDucers.Pl = "Podaj typ przetwornika Dopplera " & Chr(13) & "Zainstaluj teraz na rurze przetworniki Dopplera"

        ' This is the longest caption, at three lines. The underscore ending the first source line
        ' continues the statement, so the whole expression is still one assignment. Every language
        ' follows the same order: a basic hint about signal strength, an advanced hint about
        ' waveforms, and a pointer to the manual. The three parts are separated by exactly two
        ' Chr(13) characters.
        mlCap_Wizard_MonitorWaveSelect.En = "Basic: Look For Good Signal Strength (Signal Icon, left)" & Chr(13) & _
            "Advanced: Observe Acceptable Waveforms (Above Graph)" & Chr(13) & "See Manual for further details"

        ' The German text keeps the same three-part split, with both breaks at the same points as
        ' in English.
        mlCap_Wizard_MonitorWaveSelect.De = "Grundlegend: Suchen Sie nach einer hohen Signalstärke (Signal-Anzeige links)" & Chr(13) & _
            "Erweitert: Achten Sie auf eine annehmbare Wellenform (Graph oben)" & Chr(13) & "Beachten Sie das Handbuch für weitere Einzelheiten."

        ' Chr(160) before each French colon follows French spacing. It binds the colon to the
        ' preceding word, so a wrap cannot push the colon alone onto a new line.
        mlCap_Wizard_MonitorWaveSelect.Fr = "Basique" & Chr(160) & ": Rechercher la puissance de signal appropriée (icône de signal, gauche)" & Chr(13) & _
            "Avancé" & Chr(160) & ": Observez les formes d'ondes acceptables (graphique au-dessus)" & Chr(13) & "Se reporter au manuel pour plus d'informations"

        mlCap_Wizard_MonitorWaveSelect.Sp = "Básico: Buscar una buena amplificación de señal (icono de señal, izquierda)" & Chr(13) & _
            "Avanzado: Observar si las formas de onda son aceptables (gráfico arriba)" & Chr(13) & "Consultar el manual para más detalles"

        mlCap_Wizard_MonitorWaveSelect.Jp = "ベーシック：受信強度が良好な個所を探してください(信号アイコン　左" & Chr(13) & _
            "アドバンスト：グラフ上の受信波形を観察してください" & Chr(13) & "詳しくはマニュアルを参照してください"

        mlCap_Wizard_MonitorWaveSelect.Ru = "Основной: Найдите хороший уровень сигнала (иконка сигнала, слева)" & Chr(13) & _
            "Расширенный: Следите за приемлимыми формами сигнала (над графиком)" & Chr(13) & "Обратитесь к руководству за дальнейшими подробностями"

        ' The Chinese text uses full-width colons and parentheses but keeps the same two Chr(13)
        ' breaks, so it also shows as three lines.
        mlCap_Wizard_MonitorWaveSelect.Cs = "基本： 寻找良好的信号强度（信号图标，左）" & Chr(13) & _
            "高级： 观察可接受的波形（上图）" & Chr(13) & "有关更多详情，请参见手册。"

        mlCap_Wizard_MonitorWaveSelect.Kr = "기본: 양호한 신호 강도 찾기(신호 아이콘, 왼쪽)" & Chr(13) & _
            "고급: 허용되는 파형 관찰(그래프 위)" & Chr(13) & "자세한 내용은 설명서 참조"

        mlCap_Wizard_MonitorWaveSelect.Pg = "Básico: Procure uma boa intensidade de sinal (ícone, esquerda)" & Chr(13) & _
            "Avançado: Observe as formas de onda aceitáveis (acima do gráfico)" & Chr(13) & "Consulte o manual para mais informações"

        mlCap_Wizard_MonitorWaveSelect.It = "Base: Osservare che la forza del segnale sia buona (icona del segnale a sinistra)" & Chr(13) & _
            "Avanzato: Osservare che le forme d'onda siano accettabili (sul grafico)" & Chr(13) & "Vedere il manuale per ulteriori dettagli"

        mlCap_Wizard_MonitorWaveSelect.Du = "Basis: Zoek goed signaal (signaalsymbooltje, links)" & Chr(13) & _
            "Geavanceerd: Acceptabele golfvormen opvolgen (boven grafiek)" & Chr(13) & "Zie handleiding voor meer informatie"

        mlCap_Wizard_MonitorWaveSelect.Sw = "Grundläggande: Sök efter Bra Signalstyrka (Signal Ikon till vänster)" & Chr(13) & _
            "Avancerat: Observera Acceptabel Waveform (Ovan Graf)" & Chr(13) & "Se Manualen för vidare detaljer"

        mlCap_Wizard_MonitorWaveSelect.Nw = "Grunnleggende: Se etter god signalstyrke (signalikon, venstre)" & Chr(13) & _
            "Avansert: Overvåk akseptabel bølgeform (over graf)" & Chr(13) & "Se brukerhåndbok for mer informasjon"

        mlCap_Wizard_MonitorWaveSelect.Pl = "Podstawowe: Sprawdź, czy siła sygnału jest dobra (ikona sygnału po lewej)" & Chr(13) & _
            "Zaawansowane: Obserwuj dopuszczalne kształty fali (powyższy wykres)" & Chr(13) & "Więcej informacji znajdziesz w instrukcji obsługi"

        ' Prompt for the step where a calibration null value is typed in or refreshed with a
        ' button. The message is split into two lines in every language.
        mlCap_Wizard_TransitCalNull.En = "Enter Transit Cal Null " & Chr(13) & "or Press Button to Update"
        mlCap_Wizard_TransitCalNull.De = "Null für Transit-Kal. angeben " & Chr(13) & "oder Schaltfläche drücken, um zu aktualisieren"
        mlCap_Wizard_TransitCalNull.Fr = "Entrer la valeur nulle d'étalonnage de transit" & Chr(13) & "ou appuyer sur le bouton pour effectuer une mise à jour"
        mlCap_Wizard_TransitCalNull.Sp = "Entrar Calibración de Tránsito Nula" & Chr(13) & "o presionar el botón para Actualizar"
        mlCap_Wizard_TransitCalNull.Jp = "時間差の校正値を入力してください" & Chr(13) & "ボタンを押してアップデートしてください"
        mlCap_Wizard_TransitCalNull.Ru = "Введите нуль калибровки" & Chr(13) & "для времяимпульсного режима"
        mlCap_Wizard_TransitCalNull.Cs = "输入传送校正空" & Chr(13) & "或者按按钮以更新"
        mlCap_Wizard_TransitCalNull.Kr = "통과 Cal Null 입력" & Chr(13) & "또는 업데이트하려면 단추를 누름"
        mlCap_Wizard_TransitCalNull.Pg = "Insira calibração nula Transit" & Chr(13) & "ou pressione o botão para Atualizar"
        mlCap_Wizard_TransitCalNull.It = "Immettere Cal transito nulla" & Chr(13) & "o premere il pulsante per aggiornare"
        mlCap_Wizard_TransitCalNull.Du = "Nulwaarde kalibratie overdracht invoeren" & Chr(13) & "of druk op knop om bij te werken"
        mlCap_Wizard_TransitCalNull.Sw = "Ange Transit Kal Null" & Chr(13) & "eller Tryck på Knappen för att Uppdatera"
        mlCap_Wizard_TransitCalNull.Nw = "Angi null for overføringskalibrering" & Chr(13) & "eller trykk på knapp for å oppdatere"
        mlCap_Wizard_TransitCalNull.Pl = "Ustaw zerową kalibrację przesyłu" & Chr(13) & "lub naciśnij przycisk, by zaktualizować"

        ' Sound speed offset prompt. It has the same two-line shape and the same second line about
        ' pressing the button as the null prompt above, so the two captions read alike.
        mlCap_Wizard_TransitCalSOSOffset.En = "Enter Soundspeed Offset " & Chr(13) & "or Press Button to Update"
        mlCap_Wizard_TransitCalSOSOffset.De = "Schallgeschwindigkeits-Achsversetzung angeben" & Chr(13) & "oder Schaltfläche drücken, um zu aktualisieren"
        mlCap_Wizard_TransitCalSOSOffset.Fr = "Entrer la déviation de vitesse du son" & Chr(13) & "ou appuyer sur le bouton pour effectuer une mise à jour"
        mlCap_Wizard_TransitCalSOSOffset.Sp = "Entrar incremento para la velocidad del sonido" & Chr(13) & "o presionar el botón para Actualizar"
        mlCap_Wizard_TransitCalSOSOffset.Jp = "音速オフセットを入力してください" & Chr(13) & "ボタンを押してアップデートしてください"
        mlCap_Wizard_TransitCalSOSOffset.Ru = "Введите смещение скорости звука" & Chr(13) & "или нажмите на кнопку для обновления"
        mlCap_Wizard_TransitCalSOSOffset.Cs = "输入声速偏移 " & Chr(13) & "或者按按钮以更新"
        mlCap_Wizard_TransitCalSOSOffset.Kr = "음속 오프셋 입력" & Chr(13) & "또는 업데이트하려면 단추를 누름"
        mlCap_Wizard_TransitCalSOSOffset.Pg = "Insira desvio de velocidade do som" & Chr(13) & "ou pressione o botão para Atualizar"
        mlCap_Wizard_TransitCalSOSOffset.It = "Immettere scostamento velocità del suono" & Chr(13) & "o premere il pulsante per aggiornare"
        mlCap_Wizard_TransitCalSOSOffset.Du = "Offset geluidssnelheid invoeren" & Chr(13) & "of druk op knop om bij te werken"
        mlCap_Wizard_TransitCalSOSOffset.Sw = "Ange Ljudhastighet Förskjutning" & Chr(13) & "eller Tryck på Knappen för att Uppdatera"
        mlCap_Wizard_TransitCalSOSOffset.Nw = "Angi offset for lydhastighet" & Chr(13) & "eller trykk på knapp for å oppdatere"
        mlCap_Wizard_TransitCalSOSOffset.Pl = "Ustaw przesunięcie prędkości dźwięku" & Chr(13) & "lub naciśnij przycisk, by zaktualizować"

        ' The flow units captions split the unit into a volume part and a time part, each prompted
        ' separately. Every language is a single line, with a dash before the part name.
        mlCap_Wizard_UnitsFlowVolume.En = "Enter Flow Units - Volume"
        mlCap_Wizard_UnitsFlowVolume.De = "Flusseinheiten angeben - Volumen"
        mlCap_Wizard_UnitsFlowVolume.Fr = "Entrer les unités de débit - Volume"
        mlCap_Wizard_UnitsFlowVolume.Sp = "Entrar unidades de caudal - Volumen"
        mlCap_Wizard_UnitsFlowVolume.Jp = "流量単位（容積）を入力してください"
        mlCap_Wizard_UnitsFlowVolume.Ru = "Введите единицы для расхода - Объем"
        mlCap_Wizard_UnitsFlowVolume.Cs = "输入流量单位 - 体积"
        mlCap_Wizard_UnitsFlowVolume.Kr = "흐름 단위 입력 - 부피"
        mlCap_Wizard_UnitsFlowVolume.Pg = "Insira unidades de caudal - Volume"
        mlCap_Wizard_UnitsFlowVolume.It = "Immettere le unità di flusso - Volume"
        mlCap_Wizard_UnitsFlowVolume.Du = "Debieteenheden invoeren: volume"
        mlCap_Wizard_UnitsFlowVolume.Sw = "Ange Flödes Enhet - Volym"
        mlCap_Wizard_UnitsFlowVolume.Nw = "Angi strømningsenheter - Volum"
        mlCap_Wizard_UnitsFlowVolume.Pl = "Wpisz jednostki przepływu – Objętość"

        ' Time half of the flow unit prompts. Its wording mirrors the volume caption, so the two
        ' differ only in the final word.
        mlCap_Wizard_UnitsFlowTime.En = "Enter Flow Units - Time"
        mlCap_Wizard_UnitsFlowTime.De = "Flusseinheiten angeben - Zeit"
        mlCap_Wizard_UnitsFlowTime.Fr = "Entrer les unités de débit - Temps"
        mlCap_Wizard_UnitsFlowTime.Sp = "Entrar unidades de caudal - Base de tiempo"
        mlCap_Wizard_UnitsFlowTime.Jp = "流量単位（時間）を入力してください"
        mlCap_Wizard_UnitsFlowTime.Ru = "Введите единицы для расхода - Время"
        mlCap_Wizard_UnitsFlowTime.Cs = "输入流量单位 - 时间"
        mlCap_Wizard_UnitsFlowTime.Kr = "흐름 단위 입력 - 시간"
        mlCap_Wizard_UnitsFlowTime.Pg = "Insira unidades de caudal - Tempo"
        mlCap_Wizard_UnitsFlowTime.It = "Immettere le unità di flusso - Tempo"
        mlCap_Wizard_UnitsFlowTime.Du = "Debieteenheden invoeren: tijd"
        mlCap_Wizard_UnitsFlowTime.Sw = "Ange Flödes Enhet - Tid"
        mlCap_Wizard_UnitsFlowTime.Nw = "Angi strømningsenheter - Tid"
        mlCap_Wizard_UnitsFlowTime.Pl = "Wpisz jednostki przepływu – Czas"

        ' Totalizer units are asked for volume only, by their own text. There is no matching time
        ' caption in this method.
        mlCap_Wizard_UnitsTotal.En = "Enter Totalizer Units - Volume"
        mlCap_Wizard_UnitsTotal.De = "Zählereinheiten angeben - Volumen"
        mlCap_Wizard_UnitsTotal.Fr = "Entrer les unités du totaliseur - Volume"
        mlCap_Wizard_UnitsTotal.Sp = "Entrar unidades del totalizador – Volumen"
        mlCap_Wizard_UnitsTotal.Jp = "積算の単位（容積）を入力してください"
        mlCap_Wizard_UnitsTotal.Ru = "Введите единицы для сумматора - Объем"
        mlCap_Wizard_UnitsTotal.Cs = "输入加法计算器单位 - 体积"
        mlCap_Wizard_UnitsTotal.Kr = "적산계 단위 입력 - 부피"
        mlCap_Wizard_UnitsTotal.Pg = "Insira unidades de totalizador - Volume"
        mlCap_Wizard_UnitsTotal.It = "Immettere le unità del totalizzatore - Volume"
        mlCap_Wizard_UnitsTotal.Du = "Tellereenheden invoeren: volume"
        mlCap_Wizard_UnitsTotal.Sw = "Ange Summerings Enhet - Volym"
        mlCap_Wizard_UnitsTotal.Nw = "Angi måleapparatenheter - Volum"
        mlCap_Wizard_UnitsTotal.Pl = "Wpisz jednostki licznika – Objętość"

        ' Two-line prompt, with a Chr(13) in every language: adjust the low flow limit, then check
        ' the minimum and maximum limits. Most texts end their first line with a space before the
        ' break.
        mlCap_Wizard_FlowLimits.En = "Adjust Low Flow Limit " & Chr(13) & "Verify Minimum and Maximum Limits as needed"
        mlCap_Wizard_FlowLimits.De = "Passen Low Flow-Grenze " & Chr(13) & "Stellen Sie sicher, Mindest- und Höchstgrenzen nach Bedarf"
        mlCap_Wizard_FlowLimits.Fr = "Ajustez la limite faible débit " & Chr(13) & "Vérifiez limites minimales et maximales en fonction des besoins"
        mlCap_Wizard_FlowLimits.Sp = "Ajuste Límite de flujo bajo " & Chr(13) & "Verifique límites mínimo y máximo, según sea necesario"
        mlCap_Wizard_FlowLimits.Jp = "低流量制限を調整 " & Chr(13) & "必要に応じて下限と上限を確認してください"
        mlCap_Wizard_FlowLimits.Ru = "Настройте нижний предел расхода " & Chr(13) & "Проверьте минимальные и максимальные пределы по мере необходимости"
        mlCap_Wizard_FlowLimits.Cs = "调整低流量限制" & Chr(13) & "根据需要确认最低和最高限制"
        mlCap_Wizard_FlowLimits.Kr = "낮은 흐름 한도 조정 " & Chr(13) & "필요한 경우 최소 및 최대 한도 확인"
        mlCap_Wizard_FlowLimits.Pg = "Ajuste do limite de vazão baixa " & Chr(13) & "Verifique limites mínimo e máximo, conforme necessário"
        mlCap_Wizard_FlowLimits.It = "Regolare basso flusso Limite " & Chr(13) & "Verifica limiti minimo e massimo in base alle esigenze"
        mlCap_Wizard_FlowLimits.Du = "Pas lage vloeigrens " & Chr(13) & "Controleert Minimum en maximum inzetten als nodig"
        mlCap_Wizard_FlowLimits.Sw = "Justera gräns lågt flöde " & Chr(13) & "Verifiera minimi- och maximigränser som behövs"
        mlCap_Wizard_FlowLimits.Nw = "Juster grensen lav vannføring " & Chr(13) & "Verifisere minimums- og maksimumsgrensene etter behov"
        mlCap_Wizard_FlowLimits.Pl = "Ustaw limit niskiego przepływu" & Chr(13) & "W razie potrzeby sprawdź minimalny i maksymalny limit"

        ' Final message of the wizard. It is one short line in every language.
        mlCap_Wizard_Complete.En = "Wizard Complete"
        mlCap_Wizard_Complete.De = "Assistent abgeschlossen"
        mlCap_Wizard_Complete.Fr = "Assistant terminé"
        mlCap_Wizard_Complete.Sp = "Asistente completo"
        mlCap_Wizard_Complete.Jp = "これでウィザードは完了です"
        mlCap_Wizard_Complete.Ru = "Работа 'мастера' завершена"
        mlCap_Wizard_Complete.Cs = "向导完成"
        mlCap_Wizard_Complete.Kr = "마법사 완료"
        mlCap_Wizard_Complete.Pg = "Assistente concluído"
        mlCap_Wizard_Complete.It = "Procedura guidata completa"
        mlCap_Wizard_Complete.Du = "Wizard voltooid"
        mlCap_Wizard_Complete.Sw = "Wizard färdig"
        mlCap_Wizard_Complete.Nw = "Veiviser fullført"
        mlCap_Wizard_Complete.Pl = "Kreator zakończył działanie"


        ' Bare title word for the wizard. The Dutch and Swedish texts reuse the English word
        ' unchanged.
        mlCap_Wizard_Wizard.En = "Wizard"
        mlCap_Wizard_Wizard.De = "Assistent"
        mlCap_Wizard_Wizard.Fr = "Assistant"
        mlCap_Wizard_Wizard.Sp = "Asistente"
        mlCap_Wizard_Wizard.Jp = "ウィザード"
        mlCap_Wizard_Wizard.Ru = "мастера"
        mlCap_Wizard_Wizard.Cs = "向导"
        mlCap_Wizard_Wizard.Kr = "마법사"
        mlCap_Wizard_Wizard.Pg = "Assistente"
        mlCap_Wizard_Wizard.It = "Procedura guidata"
        mlCap_Wizard_Wizard.Du = "Wizard"
        mlCap_Wizard_Wizard.Sw = "Wizard"
        mlCap_Wizard_Wizard.Nw = "Veiviser"
        mlCap_Wizard_Wizard.Pl = "Kreator"


        ' Unlike the other captions, the break here is Chr(13) & Chr(10), a full carriage-return
        ' and line-feed pair, which stacks the words of this short label. The Italian text uses
        ' two pairs and so spans three lines. The Japanese and Chinese texts have no break, while
        ' the Korean text keeps one.
        mlCap_Wizard_BeginWizard.En = "Begin" & Chr(13) & Chr(10) & "Wizard"
        mlCap_Wizard_BeginWizard.De = "Assistent" & Chr(13) & Chr(10) & "beginnen"
        mlCap_Wizard_BeginWizard.Fr = "Commencez" & Chr(13) & Chr(10) & "Assistant"
        mlCap_Wizard_BeginWizard.Sp = "Comience" & Chr(13) & Chr(10) & "Asistente"
        mlCap_Wizard_BeginWizard.Jp = "ウィザードを開始します。"
        mlCap_Wizard_BeginWizard.Ru = "начать" & Chr(13) & Chr(10) & "'мастера'"
        mlCap_Wizard_BeginWizard.Cs = "开始向导"
        mlCap_Wizard_BeginWizard.Kr = "마법사를" & Chr(13) & Chr(10) & "시작합니다"
        mlCap_Wizard_BeginWizard.Pg = "Comece" & Chr(13) & Chr(10) & "Assistente"
        mlCap_Wizard_BeginWizard.It = "Inizia" & Chr(13) & Chr(10) & "Procedura" & Chr(13) & Chr(10) & "guidata"
        mlCap_Wizard_BeginWizard.Du = "Begin" & Chr(13) & Chr(10) & "Wizard"
        mlCap_Wizard_BeginWizard.Sw = "Börja" & Chr(13) & Chr(10) & "Wizard"
        mlCap_Wizard_BeginWizard.Nw = "Begynn" & Chr(13) & Chr(10) & "Veiviser"
        mlCap_Wizard_BeginWizard.Pl = "Rozpocznie" & Chr(13) & Chr(10) & "Kreatora"


        ' Every translation starts with the same << characters followed by a space, so the prefix
        ' looks identical whatever language is chosen. Only the words after it are translated.
        mlCap_Wizard_BeginWizardButton.En = "<< Press button to begin Guided Setup Wizard"
        mlCap_Wizard_BeginWizardButton.De = "<< Drücken Sie die Taste, um geführte Setup-Assistenten beginnen"
        mlCap_Wizard_BeginWizardButton.Fr = "<< Appuyez sur le bouton pour commencer assistant de configuration guidée"
        mlCap_Wizard_BeginWizardButton.Sp = "<< Pulse el botón para iniciar el asistente de configuración guiada"
        mlCap_Wizard_BeginWizardButton.Jp = "<< ガイド付きセットアップ·ウィザードを開始するボタンを押して、"
        mlCap_Wizard_BeginWizardButton.Ru = "<< Нажмите кнопку, чтобы начать Экскурсии 'мастера' установки"
        mlCap_Wizard_BeginWizardButton.Cs = "<< 按下按钮开始指导安装向导"
        mlCap_Wizard_BeginWizardButton.Kr = "<< 버튼을 눌러 가이드 설치 마법사를 시작합니다"
        mlCap_Wizard_BeginWizardButton.Pg = "<< Pressione o botão para começar a assistente de configuração guiada"
        mlCap_Wizard_BeginWizardButton.It = "<< Premere il pulsante per avviare la procedura guidata di configurazione"
        mlCap_Wizard_BeginWizardButton.Du = "<< Druk op de knop om begeleide setup wizard te starten"
        mlCap_Wizard_BeginWizardButton.Sw = "<< Tryck knappen för att starta guidad installationsguiden Wizard"
        mlCap_Wizard_BeginWizardButton.Nw = "<< Trykk knappen for å starte guidet konfigurasjonsveiviseren"
        mlCap_Wizard_BeginWizardButton.Pl = "<< Naciśnij przycisk, aby rozpocząć kreatora konfiguracji z przewodnikiem"

        ' Each text keeps the >> prefix of the English caption. This block is the last assignment,
        ' and the method ends right after it without any further work.
        mlCap_Wizard_Next.En = ">> Next"
        mlCap_Wizard_Next.De = ">> Nächste"
        mlCap_Wizard_Next.Fr = ">> Prochain"
        mlCap_Wizard_Next.Sp = ">> Próximo"
        mlCap_Wizard_Next.Jp = ">> 明くる"
        mlCap_Wizard_Next.Ru = ">> продвигаться"
        mlCap_Wizard_Next.Cs = ">> 下一个"
        mlCap_Wizard_Next.Kr = ">> 다음에"
        mlCap_Wizard_Next.Pg = ">> Próximo"
        mlCap_Wizard_Next.It = ">> Prossimo"
        mlCap_Wizard_Next.Du = ">> Volgende"
        mlCap_Wizard_Next.Sw = ">> Nästa"
        mlCap_Wizard_Next.Nw = ">> Neste"
        mlCap_Wizard_Next.Pl = ">> Następny"


    End Sub

End Class
