Partial Public Class FlowmeterSettings_PipeSchedules

    ''' <summary>
    ''' Fills the captions, lists and dimension tables, then shows no material: the active lists
    ''' are the defaults until CalculateSchedules runs for a chosen material.
    ''' </summary>
    Public Sub New()
        Set_Strings_PipeTables()
        Set_Tables_PSC()
        Set_Tables_CopperBrassAluminum()
        Set_Tables_Iron()

        ReDim Active_OD_Array(Default_OD.Length - 1)
        ReDim Active_WT_Array(Default_OD.Length - 1)
        SetEntryUnits(mEntryUnits)
        CalculateSchedules()
    End Sub

#Region " Captions and lists "
    ''' <summary>
    ''' The pipe table lists, each with its codes and flags. A schedule, size or liner code is its
    ''' position in the list, position 0 (-) being no selection; a size at position k reads row k - 1
    ''' of the tables. The material list's names are the pipe material list's (Set_Strings_SITE);
    ''' only the materials that CalculateSchedules has tables for are flagged. Lists of numbers and
    ''' letters have English alone: UpdateGUILanguage keeps the English list for a language that
    ''' has none.
    ''' </summary>
    Private Sub Set_Strings_PipeTables()
        With mlCap_DefaultLiner
            .En = "Liner"
            .De = "Auskleidung"
            .Fr = "Revêtement"
            .Sp = "Revestimiento"
            .Jp = "ライニング"
            .Ru = "Покрытие"
            .Cs = "衬套"
            .Kr = "라이너"
            .Pg = "Revestimento"
            .It = "Rivestimento"
            .Du = "Liner"
            .Sw = "Lining"
            .Nw = "Fôring"
            .Pl = "Wyłożenie"
        End With
        With mlCap_Default_NominalSize_Eng
            .En = "Nominal Size (in)"
            .De = "Nennweite (Zoll)"
            .Fr = "Diamètre nominal (po)"
            .Sp = "Diámetro nominal (pulg)"
            .Jp = "呼び径 (インチ)"
            .Ru = "Условный диаметр (дюйм)"
            .Cs = "公称直径 (英寸)"
            .Kr = "호칭 지름 (인치)"
            .Pg = "Diâmetro nominal (pol)"
            .It = "Diametro nominale (pollici)"
            .Du = "Nominale diameter (inch)"
            .Sw = "Nominell storlek (tum)"
            .Nw = "Nominell størrelse (tommer)"
            .Pl = "Średnica nominalna (cale)"
        End With
        With mlCap_Default_NominalSize_Met
            .En = "Nominal Size (DN)"
            .De = "Nennweite (DN)"
            .Fr = "Diamètre nominal (DN)"
            .Sp = "Diámetro nominal (DN)"
            .Jp = "呼び径 (DN)"
            .Ru = "Условный диаметр (DN)"
            .Cs = "公称直径 (DN)"
            .Kr = "호칭 지름 (DN)"
            .Pg = "Diâmetro nominal (DN)"
            .It = "Diametro nominale (DN)"
            .Du = "Nominale diameter (DN)"
            .Sw = "Nominell storlek (DN)"
            .Nw = "Nominell størrelse (DN)"
            .Pl = "Średnica nominalna (DN)"
        End With
        With mlCap_SinglePhrase_Schedule
            .En = "Schedule"
            .De = "Schedule"
            .Fr = "Schedule"
            .Sp = "Cédula"
            .Jp = "スケジュール"
            .Ru = "Сортамент"
            .Cs = "管壁等级"
            .Kr = "스케줄"
            .Pg = "Schedule"
            .It = "Schedule"
            .Du = "Schedule"
            .Sw = "Schedule"
            .Nw = "Schedule"
            .Pl = "Schedule"
        End With
        With mlCap_SinglePhrase_Type
            .En = "Type"
            .De = "Typ"
            .Fr = "Type"
            .Sp = "Tipo"
            .Jp = "タイプ"
            .Ru = "Тип"
            .Cs = "类型"
            .Kr = "유형"
            .Pg = "Tipo"
            .It = "Tipo"
            .Du = "Type"
            .Sw = "Typ"
            .Nw = "Type"
            .Pl = "Typ"
        End With
        With mlCap_SinglePhrase_Class
            .En = "Class"
            .De = "Klasse"
            .Fr = "Classe"
            .Sp = "Clase"
            .Jp = "クラス"
            .Ru = "Класс"
            .Cs = "等级"
            .Kr = "등급"
            .Pg = "Classe"
            .It = "Classe"
            .Du = "Klasse"
            .Sw = "Klass"
            .Nw = "Klasse"
            .Pl = "Klasa"
        End With

        ' Codes as RFIbus_PipeMaterial: 0 Custom (no table), 2 aluminum, 4 brass, 5 carbon steel, 7 copper,
        ' 10 cast iron, 11 ductile iron, 19 PVC, 21 to 27 stainless steels.
        mlccc_ScheduledPipeMaterial.SYMEDORVals = New Integer() {0, 1, 2, 3, 4, 5, 6, 7, 8, 9, 10, 11, 12, 13, 14, 15, 16, 17, 18, 19, 20, 21, 22, 23, 24, 25, 26, 27, 28}
        mlccc_ScheduledPipeMaterial.Valids = New Integer() {1, 0, 1, 0, 1, 1, 0, 1, 0, 0, 1, 1, 0, 0, 0, 0, 0, 0, 0, 1, 0, 1, 1, 1, 1, 1, 1, 1, 0}

        With mlccc_DefaultScheduledSchedules
            .En = New String() {"-"}
            .SYMEDORVals = New Integer() {0}
            .Valids = New Integer() {1}
        End With
        With mlccc_DefaultLiner
            .En = New String() {"None"}
            .De = New String() {"Keine"}
            .Fr = New String() {"Aucun"}
            .Sp = New String() {"Ninguno"}
            .Jp = New String() {"なし"}
            .Ru = New String() {"Нет"}
            .Cs = New String() {"无"}
            .Kr = New String() {"없음"}
            .Pg = New String() {"Nenhum"}
            .It = New String() {"Nessuno"}
            .Du = New String() {"Geen"}
            .Sw = New String() {"Ingen"}
            .Nw = New String() {"Ingen"}
            .Pl = New String() {"Brak"}
            .SYMEDORVals = New Integer() {0}
            .Valids = New Integer() {1}
        End With
        With mlccc_PSC_Schedules_Eng
            ' ASME B36.10 (steel) schedules; 5 and 10 are B36.19's 5S and 10S where B36.10 has none. No
            ' standard has a schedule 180, so it is not shown.
            .En = New String() {"-", "STD", "5", "10", "20", "30", "40", "60", "XS", "80", "100", "120", "140", "160", "180"}
            .SYMEDORVals = New Integer() {0, 1, 2, 3, 4, 5, 6, 7, 8, 9, 10, 11, 12, 13, 14}
            .Valids = New Integer() {1, 1, 1, 1, 1, 1, 1, 1, 1, 1, 1, 1, 1, 1, 0}
        End With
        With mlccc_Aluminum_Schedules_Eng
            .En = New String() {"-", "STD"}
            .SYMEDORVals = New Integer() {0, 1}
            .Valids = New Integer() {1, 1}
        End With
        With mlccc_Brass_Schedules_Eng
            .En = New String() {"-", "STD"}
            .SYMEDORVals = New Integer() {0, 1}
            .Valids = New Integer() {1, 1}
        End With
        With mlccc_Copper_Schedules_Eng
            .En = New String() {"-", "K", "L", "M", "Pipe"}
            .De = New String() {"-", "K", "L", "M", "Rohr"}
            .Fr = New String() {"-", "K", "L", "M", "Tuyau"}
            .Sp = New String() {"-", "K", "L", "M", "Tubería"}
            .Jp = New String() {"-", "K", "L", "M", "パイプ"}
            .Ru = New String() {"-", "K", "L", "M", "Труба"}
            .Cs = New String() {"-", "K", "L", "M", "管"}
            .Kr = New String() {"-", "K", "L", "M", "파이프"}
            .Pg = New String() {"-", "K", "L", "M", "Tubo"}
            .It = New String() {"-", "K", "L", "M", "Tubo"}
            .Du = New String() {"-", "K", "L", "M", "Pijp"}
            .Sw = New String() {"-", "K", "L", "M", "Rör"}
            .Nw = New String() {"-", "K", "L", "M", "Rør"}
            .Pl = New String() {"-", "K", "L", "M", "Rura"}
            .SYMEDORVals = New Integer() {0, 1, 2, 3, 4}
            .Valids = New Integer() {1, 1, 1, 1, 1}
        End With
        With mlccc_CastIron_Schedules_Eng
            .En = New String() {"-", "A", "B", "C", "D", "E", "F", "G", "H"}
            .SYMEDORVals = New Integer() {0, 1, 2, 3, 4, 5, 6, 7, 8}
            .Valids = New Integer() {1, 1, 1, 1, 1, 1, 1, 1, 1}
        End With
        With mlccc_DuctileIron_Schedules_Eng
            .En = New String() {"-", "50", "51", "52", "53", "54", "55", "56"}
            .SYMEDORVals = New Integer() {0, 1, 2, 3, 4, 5, 6, 7}
            .Valids = New Integer() {1, 1, 1, 1, 1, 1, 1, 1}
        End With
        With mlccc_DuctileIron_Liners_Eng
            ' Cement-mortar lining: none, standard or double thickness (liner codes 0, 1, 2).
            .En = New String() {"None", "Standard", "Double"}
            .De = New String() {"Keine", "Standard", "Doppelt"}
            .Fr = New String() {"Aucun", "Standard", "Double"}
            .Sp = New String() {"Ninguno", "Estándar", "Doble"}
            .Jp = New String() {"なし", "標準", "二重"}
            .Ru = New String() {"Нет", "Стандартная", "Двойная"}
            .Cs = New String() {"无", "标准", "双层"}
            .Kr = New String() {"없음", "표준", "이중"}
            .Pg = New String() {"Nenhum", "Padrão", "Dupla"}
            .It = New String() {"Nessuno", "Standard", "Doppio"}
            .Du = New String() {"Geen", "Standaard", "Dubbel"}
            .Sw = New String() {"Ingen", "Standard", "Dubbel"}
            .Nw = New String() {"Ingen", "Standard", "Dobbel"}
            .Pl = New String() {"Brak", "Standardowa", "Podwójna"}
            .SYMEDORVals = New Integer() {0, 1, 2}
            .Valids = New Integer() {1, 1, 1}
        End With
        DuctileIron_Liners_Valids_None = New Integer() {1, 0, 0}
        DuctileIron_Liners_Valids_All = New Integer() {1, 1, 1}

        ' One size list for every table, in inches or as DN; MakeActiveNominalSizingArrays sets the
        ' codes and flags of the active one.
        With mlccc_Nominal_Sz_Eng
            .En = New String() {"-", "1/8", "1/4", "3/8", "1/2", "3/4", "1", "1-1/4", "1-1/2", "2", "2-1/2", "3", "3-1/2", "4", "5", "6", "8", "10", "12", "14", "16", "18", "20", "24", "30", "36", "42", "48", "54", "60"}
            .SYMEDORVals = New Integer() {0, 0, 1, 2, 3, 4, 5, 6, 7, 8, 9, 10, 11, 12, 13, 14, 15, 16, 17, 18, 19, 20, 21, 22, 23, 24, 25, 26, 27, 28}
            .Valids = New Integer() {1, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0}
        End With
        With mlccc_Nominal_Sz_Met
            .En = New String() {"-", "6", "8", "10", "15", "20", "25", "32", "40", "50", "65", "80", "90", "100", "125", "150", "200", "250", "300", "350", "400", "450", "500", "600", "750", "900", "1050", "1200", "1350", "1500"}
            .SYMEDORVals = New Integer() {0, 0, 1, 2, 3, 4, 5, 6, 7, 8, 9, 10, 11, 12, 13, 14, 15, 16, 17, 18, 19, 20, 21, 22, 23, 24, 25, 26, 27, 28}
            .Valids = New Integer() {1, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0}
        End With
    End Sub
#End Region

#Region " Dimension tables "
    ''' <summary>
    ''' Outside and inside diameters in inches, one entry per row of the size list (1/8 in to
    ''' 60 in); 0 where the standard has no such size. CalculateSchedules forces the settings to
    ''' 1000 times these (thousandths of an inch).
    ''' </summary>
    Private Sub Set_Tables_PSC()
        ' ASME B36.10 welded and seamless steel pipe (B36.19 stainless 5S and 10S); ASTM D1785 PVC
        ' schedule 40 and 80 pipe has the same dimensions.
        PSC_Schedule_Standard_OD = New Single() {0.405, 0.54, 0.675, 0.84, 1.05, 1.315, 1.66, 1.9, 2.375, 2.875, 3.5, 4, 4.5, 5.563, 6.625, 8.625, 10.75, 12.75, 14, 16, 18, 20, 24, 30, 36, 42, 48, 0, 0}
        PSC_Schedule_Standard_ID = New Single() {0.269, 0.364, 0.493, 0.622, 0.824, 1.049, 1.38, 1.61, 2.067, 2.469, 3.068, 3.548, 4.026, 5.047, 6.065, 7.981, 10.02, 12, 13.25, 15.25, 17.25, 19.25, 23.25, 29.25, 35.25, 41.25, 47.25, 0, 0}
        PSC_Schedule_5_OD = New Single() {0, 0, 0, 0.84, 1.05, 1.315, 1.66, 1.9, 2.375, 2.875, 3.5, 4, 4.5, 5.563, 6.625, 8.625, 10.75, 12.75, 14, 16, 18, 20, 24, 30, 0, 0, 0, 0, 0}
        PSC_Schedule_5_ID = New Single() {0, 0, 0, 0.71, 0.92, 1.185, 1.53, 1.77, 2.245, 2.709, 3.334, 3.834, 4.334, 5.345, 6.407, 8.407, 10.482, 12.438, 13.688, 15.67, 17.67, 19.624, 23.564, 29.5, 0, 0, 0, 0, 0}
        PSC_Schedule_10_OD = New Single() {0.405, 0.54, 0.675, 0.84, 1.05, 1.315, 1.66, 1.9, 2.375, 2.875, 3.5, 4, 4.5, 5.563, 6.625, 8.625, 10.75, 12.75, 14, 16, 18, 20, 24, 30, 36, 0, 0, 0, 0}
        PSC_Schedule_10_ID = New Single() {0.307, 0.41, 0.545, 0.674, 0.884, 1.097, 1.442, 1.682, 2.157, 2.635, 3.26, 3.76, 4.26, 5.295, 6.357, 8.329, 10.42, 12.39, 13.5, 15.5, 17.5, 19.5, 23.5, 29.376, 35.376, 0, 0, 0, 0}
        PSC_Schedule_20_OD = New Single() {0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 8.625, 10.75, 12.75, 14, 16, 18, 20, 24, 30, 36, 0, 0, 0, 0}
        PSC_Schedule_20_ID = New Single() {0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 8.125, 10.25, 12.25, 13.376, 15.376, 17.376, 19.25, 23.25, 29, 35, 0, 0, 0, 0}
        PSC_Schedule_30_OD = New Single() {0.405, 0.54, 0.675, 0.84, 1.05, 1.315, 1.66, 1.9, 2.375, 2.875, 3.5, 4, 4.5, 0, 0, 8.625, 10.75, 12.75, 14, 16, 18, 20, 24, 30, 36, 0, 0, 0, 0}
        PSC_Schedule_30_ID = New Single() {0.291, 0.394, 0.529, 0.65, 0.86, 1.087, 1.426, 1.65, 2.125, 2.499, 3.124, 3.624, 4.124, 0, 0, 8.071, 10.136, 12.09, 13.25, 15.25, 17.124, 19, 22.876, 28.75, 34.75, 0, 0, 0, 0}
        PSC_Schedule_40_OD = New Single() {0.405, 0.54, 0.675, 0.84, 1.05, 1.315, 1.66, 1.9, 2.375, 2.875, 3.5, 4, 4.5, 5.563, 6.625, 8.625, 10.75, 12.75, 14, 16, 18, 20, 24, 0, 36, 0, 0, 0, 0}
        PSC_Schedule_40_ID = New Single() {0.269, 0.364, 0.493, 0.622, 0.824, 1.049, 1.38, 1.61, 2.067, 2.469, 3.068, 3.548, 4.026, 5.047, 6.065, 7.981, 10.02, 11.938, 13.124, 15, 16.876, 18.812, 22.624, 0, 34.5, 0, 0, 0, 0}
        PSC_Schedule_60_OD = New Single() {0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 8.625, 10.75, 12.75, 14, 16, 18, 20, 24, 0, 0, 0, 0, 0, 0}
        PSC_Schedule_60_ID = New Single() {0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 7.813, 9.75, 11.626, 12.812, 14.688, 16.5, 18.376, 22.062, 0, 0, 0, 0, 0, 0}
        PSC_Schedule_SStrong_OD = New Single() {0.405, 0.54, 0.675, 0.84, 1.05, 1.315, 1.66, 1.9, 2.375, 2.875, 3.5, 4, 4.5, 5.563, 6.625, 8.625, 10.75, 12.75, 14, 16, 18, 20, 24, 30, 36, 42, 48, 0, 0}
        PSC_Schedule_SStrong_ID = New Single() {0.215, 0.302, 0.423, 0.546, 0.742, 0.957, 1.278, 1.5, 1.939, 2.323, 2.9, 3.364, 3.826, 4.813, 5.761, 7.625, 9.75, 11.75, 13, 15, 17, 19, 23, 29, 35, 41, 47, 0, 0}
        PSC_Schedule_80_OD = New Single() {0.405, 0.54, 0.675, 0.84, 1.05, 1.315, 1.66, 1.9, 2.375, 2.875, 3.5, 4, 4.5, 5.563, 6.625, 8.625, 10.75, 12.75, 14, 16, 18, 20, 24, 0, 0, 0, 0, 0, 0}
        PSC_Schedule_80_ID = New Single() {0.215, 0.302, 0.423, 0.546, 0.742, 0.957, 1.278, 1.5, 1.939, 2.323, 2.9, 3.364, 3.826, 4.813, 5.761, 7.625, 9.562, 11.374, 12.5, 14.312, 16.124, 17.938, 21.562, 0, 0, 0, 0, 0, 0}
        PSC_Schedule_100_OD = New Single() {0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 8.625, 10.75, 12.75, 14, 16, 18, 20, 24, 0, 0, 0, 0, 0, 0}
        PSC_Schedule_100_ID = New Single() {0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 7.437, 9.312, 11.062, 12.124, 13.938, 15.688, 17.438, 20.938, 0, 0, 0, 0, 0, 0}
        PSC_Schedule_120_OD = New Single() {0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 4.5, 5.563, 6.625, 8.625, 10.75, 12.75, 14, 16, 18, 20, 24, 0, 0, 0, 0, 0, 0}
        PSC_Schedule_120_ID = New Single() {0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 3.624, 4.563, 5.501, 7.187, 9.062, 10.75, 11.812, 13.562, 15.25, 17, 20.376, 0, 0, 0, 0, 0, 0}
        PSC_Schedule_140_OD = New Single() {0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 8.625, 10.75, 12.75, 14, 16, 18, 20, 24, 0, 0, 0, 0, 0, 0}
        PSC_Schedule_140_ID = New Single() {0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 7.001, 8.75, 10.5, 11.5, 13.124, 14.876, 16.5, 19.876, 0, 0, 0, 0, 0, 0}
        PSC_Schedule_160_OD = New Single() {0, 0, 0, 0.84, 1.05, 1.315, 1.66, 1.9, 2.375, 2.875, 3.5, 0, 4.5, 5.563, 6.625, 8.625, 10.75, 12.75, 14, 16, 18, 20, 24, 0, 0, 0, 0, 0, 0}
        PSC_Schedule_160_ID = New Single() {0, 0, 0, 0.464, 0.612, 0.815, 1.16, 1.338, 1.687, 2.125, 2.624, 0, 3.438, 4.313, 5.187, 6.813, 8.5, 10.126, 11.188, 12.812, 14.438, 16.062, 19.312, 0, 0, 0, 0, 0, 0}
        PSC_Schedule_180_OD = New Single() {0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0}
        PSC_Schedule_180_ID = New Single() {0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0}
    End Sub

    Private Sub Set_Tables_CopperBrassAluminum()
        ' ASTM B88 copper tube types K, L and M: the outside diameter is the size plus 1/8 in.
        Copper_Schedule_Type_K_OD = New Single() {0, 0.375, 0.5, 0.625, 0.875, 1.125, 1.375, 1.625, 2.125, 2.625, 3.125, 3.625, 4.125, 5.125, 6.125, 8.125, 10.125, 12.125, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0}
        Copper_Schedule_Type_K_ID = New Single() {0, 0.305, 0.402, 0.527, 0.745, 0.995, 1.245, 1.481, 1.959, 2.435, 2.907, 3.385, 3.857, 4.805, 5.741, 7.583, 9.449, 11.315, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0}
        Copper_Schedule_Type_L_OD = New Single() {0, 0.375, 0.5, 0.625, 0.875, 1.125, 1.375, 1.625, 2.125, 2.625, 3.125, 3.625, 4.125, 5.125, 6.125, 8.125, 10.125, 12.125, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0}
        Copper_Schedule_Type_L_ID = New Single() {0, 0.315, 0.43, 0.545, 0.785, 1.025, 1.265, 1.505, 1.985, 2.465, 2.945, 3.425, 3.905, 4.875, 5.845, 7.725, 9.625, 11.565, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0}
        Copper_Schedule_Type_M_OD = New Single() {0, 0, 0.5, 0.625, 0.875, 1.125, 1.375, 1.625, 2.125, 2.625, 3.125, 3.625, 4.125, 5.125, 6.125, 8.125, 10.125, 12.125, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0}
        Copper_Schedule_Type_M_ID = New Single() {0, 0, 0.45, 0.569, 0.811, 1.055, 1.291, 1.527, 2.009, 2.495, 2.981, 3.459, 3.935, 4.907, 5.881, 7.785, 9.701, 11.617, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0}
        ' ASTM B42 copper pipe, regular sizes; ASTM B43 brass pipe has the same dimensions.
        Copper_Schedule_Pipe_OD = New Single() {0.405, 0.54, 0.675, 0.84, 1.05, 1.315, 1.66, 1.9, 2.375, 2.875, 3.5, 4, 4.5, 5.562, 6.625, 8.625, 10.75, 12.75, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0}
        Copper_Schedule_Pipe_ID = New Single() {0.281, 0.376, 0.495, 0.626, 0.822, 1.063, 1.368, 1.6, 2.063, 2.501, 3.062, 3.5, 4, 5.062, 6.125, 8.001, 10.02, 12, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0}
        Brass_Schedule_Standard_OD = Copper_Schedule_Pipe_OD
        Brass_Schedule_Standard_ID = Copper_Schedule_Pipe_ID
        ' Aluminum pipe (ANSI H35.2) has the steel pipe dimensions.
        Aluminum_Schedule_Standard_OD = PSC_Schedule_Standard_OD
        Aluminum_Schedule_Standard_ID = PSC_Schedule_Standard_ID
    End Sub

    Private Sub Set_Tables_Iron()
        ' AWWA cast iron pipe, classes A to H (each pair of classes has its own outside diameter).
        CastIron_Schedule_Class_A_OD = New Single() {0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 3.8, 0, 4.8, 0, 6.9, 9.05, 11.1, 13.2, 15.3, 17.4, 19.5, 21.6, 25.8, 31.74, 37.96, 44.2, 50.5, 56.66, 62.8}
        CastIron_Schedule_Class_A_ID = New Single() {0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 3.02, 0, 3.96, 0, 6.02, 8.13, 10.1, 12.12, 14.16, 16.2, 18.22, 20.26, 24.28, 29.98, 35.98, 42, 47.98, 53.96, 60.02}
        CastIron_Schedule_Class_B_OD = New Single() {0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 3.96, 0, 5, 0, 7.1, 9.05, 11.1, 13.2, 15.3, 17.4, 19.5, 21.6, 25.8, 32, 38.3, 44.5, 50.8, 57.1, 63.4}
        CastIron_Schedule_Class_B_ID = New Single() {0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 3.12, 0, 4.1, 0, 6.14, 8.03, 9.96, 11.96, 13.98, 16, 18, 20, 24.02, 29.94, 36, 41.94, 47.96, 54, 60.06}
        CastIron_Schedule_Class_C_OD = New Single() {0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 3.96, 0, 5, 0, 7.1, 9.3, 11.4, 13.5, 15.65, 17.8, 19.92, 22.06, 26.32, 32.4, 38.7, 45.1, 51.4, 57.8, 64.2}
        CastIron_Schedule_Class_C_ID = New Single() {0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 3.06, 0, 4.04, 0, 6.08, 8.18, 10.16, 12.14, 14.17, 16.2, 18.18, 20.22, 24.22, 30, 35.98, 42.02, 47.98, 54, 60.2}
        CastIron_Schedule_Class_D_OD = New Single() {0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 3.96, 0, 5, 0, 7.1, 9.3, 11.4, 13.5, 15.65, 17.8, 19.92, 22.06, 26.32, 32.74, 39.16, 45.58, 51.98, 58.4, 64.82}
        CastIron_Schedule_Class_D_ID = New Single() {0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 3, 0, 3.96, 0, 6, 8.1, 10.04, 12, 14.01, 16.02, 18, 20, 24, 30, 36, 42.02, 47.98, 53.94, 60.06}
        CastIron_Schedule_Class_E_OD = New Single() {0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 7.22, 9.42, 11.6, 13.78, 15.98, 18.16, 20.34, 22.54, 26.9, 0, 0, 0, 0, 0, 0}
        CastIron_Schedule_Class_E_ID = New Single() {0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 6.06, 8.1, 10.12, 12.14, 14.18, 16.2, 18.2, 20.24, 24.28, 0, 0, 0, 0, 0, 0}
        CastIron_Schedule_Class_F_OD = New Single() {0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 7.22, 9.42, 11.6, 13.78, 15.98, 18.16, 20.34, 22.54, 26.9, 0, 0, 0, 0, 0, 0}
        CastIron_Schedule_Class_F_ID = New Single() {0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 6, 8, 10, 12, 14, 16, 18, 20, 24, 0, 0, 0, 0, 0, 0}
        CastIron_Schedule_Class_G_OD = New Single() {0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 7.38, 9.6, 11.84, 14.08, 16.32, 18.54, 20.78, 23.02, 0, 0, 0, 0, 0, 0, 0}
        CastIron_Schedule_Class_G_ID = New Single() {0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 6.08, 8.1, 10.12, 12.14, 14.18, 16.18, 18.22, 20.24, 0, 0, 0, 0, 0, 0, 0}
        CastIron_Schedule_Class_H_OD = New Single() {0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 7.38, 9.6, 11.84, 14.08, 16.32, 18.54, 20.78, 23.02, 0, 0, 0, 0, 0, 0, 0}
        CastIron_Schedule_Class_H_ID = New Single() {0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 6, 8, 10, 12, 14, 16, 18, 20, 0, 0, 0, 0, 0, 0, 0}
        ' AWWA C151 ductile iron pipe, thickness classes 50 to 56.
        DuctileIron_Schedule_Class_50_OD = New Single() {0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 6.9, 9.05, 11.1, 13.2, 15.3, 17.4, 19.5, 21.6, 25.8, 32, 38.3, 44.5, 50.8, 57.56, 0}
        DuctileIron_Schedule_Class_50_ID = New Single() {0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 6.4, 8.51, 10.52, 12.58, 14.64, 16.72, 18.8, 20.88, 25.04, 31.22, 37.44, 43.56, 49.78, 56.42, 0}
        DuctileIron_Schedule_Class_51_OD = New Single() {0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 3.96, 0, 4.8, 0, 6.9, 9.05, 11.1, 13.2, 15.3, 17.4, 19.5, 21.6, 25.8, 32, 38.3, 44.5, 50.8, 57.56, 0}
        DuctileIron_Schedule_Class_51_ID = New Single() {0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 3.46, 0, 4.28, 0, 6.34, 8.45, 10.46, 12.52, 14.58, 16.66, 18.74, 20.82, 24.98, 31.14, 37.34, 43.44, 49.64, 56.26, 0}
        DuctileIron_Schedule_Class_52_OD = New Single() {0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 3.96, 0, 4.8, 0, 6.9, 9.05, 11.1, 13.2, 15.3, 17.4, 19.5, 21.6, 25.8, 32, 38.3, 44.5, 50.8, 57.56, 0}
        DuctileIron_Schedule_Class_52_ID = New Single() {0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 3.4, 0, 4.22, 0, 6.28, 8.39, 10.4, 12.46, 14.52, 16.6, 18.68, 20.76, 24.92, 31.06, 37.24, 43.32, 49.5, 56.1, 0}
        DuctileIron_Schedule_Class_53_OD = New Single() {0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 3.96, 0, 4.8, 0, 6.9, 9.05, 11.1, 13.2, 15.3, 17.4, 19.5, 21.6, 25.8, 32, 38.3, 44.5, 50.8, 57.56, 0}
        DuctileIron_Schedule_Class_53_ID = New Single() {0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 3.34, 0, 4.16, 0, 6.22, 8.33, 10.34, 12.4, 14.46, 16.54, 18.62, 20.7, 24.86, 30.98, 37.14, 43.2, 49.36, 55.94, 0}
        DuctileIron_Schedule_Class_54_OD = New Single() {0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 3.96, 0, 4.8, 0, 6.9, 9.05, 11.1, 13.2, 15.3, 17.4, 19.5, 21.6, 25.8, 32, 38.3, 44.5, 50.8, 57.56, 0}
        DuctileIron_Schedule_Class_54_ID = New Single() {0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 3.28, 0, 4.1, 0, 6.16, 8.27, 10.28, 12.34, 14.4, 16.48, 18.56, 20.64, 24.8, 30.9, 37.04, 43.08, 49.22, 55.78, 0}
        DuctileIron_Schedule_Class_55_OD = New Single() {0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 3.96, 0, 4.8, 0, 6.9, 9.05, 11.1, 13.2, 15.3, 17.4, 19.5, 21.6, 25.8, 32, 38.3, 44.5, 50.8, 57.56, 0}
        DuctileIron_Schedule_Class_55_ID = New Single() {0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 3.22, 0, 4.04, 0, 6.1, 8.21, 10.22, 12.28, 14.34, 16.42, 18.5, 20.58, 24.74, 30.82, 36.94, 42.96, 49.08, 55.62, 0}
        DuctileIron_Schedule_Class_56_OD = New Single() {0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 3.96, 0, 4.8, 0, 6.9, 9.05, 11.1, 13.2, 15.3, 17.4, 19.5, 21.6, 25.8, 32, 38.3, 44.5, 50.8, 57.56, 0}
        DuctileIron_Schedule_Class_56_ID = New Single() {0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 3.16, 0, 3.98, 0, 6.04, 8.15, 10.16, 12.22, 14.28, 16.36, 18.44, 20.52, 24.68, 30.74, 36.84, 42.84, 48.94, 55.46, 0}
        ' AWWA C104 cement-mortar lining of ductile iron pipe, standard and double thickness.
        DuctileIron_Liner_Standard_WT = New Single() {0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0.0625, 0, 0.0625, 0, 0.0625, 0.0625, 0.0625, 0.0625, 0.09375, 0.09375, 0.09375, 0.09375, 0.09375, 0.125, 0.125, 0.125, 0.125, 0.125, 0}
        DuctileIron_Liner_Double_WT = New Single() {0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0.125, 0, 0.125, 0, 0.125, 0.125, 0.125, 0.125, 0.1875, 0.1875, 0.1875, 0.1875, 0.1875, 0.25, 0.25, 0.25, 0.25, 0.25, 0}

        ' No material, or no schedule: every size is invalid.
        Default_OD = New Single(28) {}
        Default_ID = New Single(28) {}
        Default_LWT = New Single(28) {}
    End Sub
#End Region

End Class
