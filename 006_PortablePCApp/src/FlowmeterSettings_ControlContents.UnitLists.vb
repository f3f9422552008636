' Sets the caption and choice lists for seven unit settings: entry, flow volume, flow rate, total,
' total exponent, power and energy. Each setting pairs an mlCap_ field, which holds one caption
' string per language, with an mlccc_ field, which holds one label array per language plus the
' SYMEDORVals and Valids arrays. Set_Strings_Units runs straight through with no branching. The
' only link between blocks is that the total setting takes its labels and values from the
' flow-volume setting, so the flow-volume block must run first.
Imports System.Threading
Imports ExportLibrary.ExportClass
Imports System.Xml.Serialization
Imports System.Security


Partial Public Class FlowmeterSettings_ControlContents

    ''' <summary>
    ''' Fills the caption and the option lists for each unit setting in all fourteen languages.
    ''' Within one setting, every language list, SYMEDORVals and Valids are read position by position,
    ''' so all of them must have the same length and order.
    ''' </summary>
    Private Sub Set_Strings_Units()

        ' Each language property gets a single caption string. The fourteen property names are the
        ' same on every mlCap_ field below, so a language missing here would leave that caption
        ' unset for that setting.
        With mlCap_Units_Entry
            .En = "Entry Units"
            .De = "Eingabeeinheiten"
            .Fr = "Unités d'entrée"
            .Sp = "Unidades de entrada"
            .Jp = "単位の選択"
            .Ru = "Вступление единиц"
            .Cs = "输入单位"
            .Kr = "입력 단위"
            .Pg = "Unidades de entrada"
            .It = "Digitare Unità"
            .Du = "Invoereenheden"
            .Sw = "Ingångs Enhet."
            .Nw = "Inngangsenheter"
            .Pl = "Jednostki wprowadzania"
        End With

        ' Only two choices here, and both are allowed. Position 0 is the English-system label and
        ' position 1 the metric label in every language.
        With mlccc_Units_Entry
            .En = {"English", "Metric"}
            .De = {"Englisch", "Metrisch"}
            .Fr = {"Anglais", "Métrique"}
            .Sp = {"Inglés", "Métrico"}
            .Jp = {"インチ", "メートル"}
            .Ru = {"английский", "метрика"}
            .Cs = {"英制", "公制"}
            .Kr = {"영국 단위", "미터법"}
            .Pg = {"Inglês", "Métrico"}
            .It = {"Inglese", "Metriche"}
            .Du = {"Engels", "Metrisch"}
            .Sw = {"Engelska", "Metrisk"}
            .Nw = {"Engelsk", "Metrisk"}
            .Pl = {"Brytyjskie", "Metryczne"}

            ' Position and value match here, so the label at index 0 stands for value 0 and the
            ' label at index 1 for value 1.
            .SYMEDORVals = {0, 1}
            .Valids = {1, 1}

        End With

        '------------------------------------------------------------------------------------------

        With mlCap_Units_FlowVolume
            ' Same caption layout as the entry setting. Only the wording per language differs.
            .En = "Flow Units - Volume"
            .De = "Durchflusseinheiten - Volumen"
            .Fr = "Unités de débit - Volume"
            .Sp = "Unidades de Caudal - Volumen"
            .Jp = "流量単位"
            .Ru = "Единицы расхода - объём"
            .Cs = "流量单位 - 体积"
            .Kr = "흐름 단위 - 부피"
            .Pg = "Unidades de caudal - Volume"
            .It = "Unità di flusso - Volume"
            .Du = "Debieteenheden: volume"
            .Sw = "Flödesenheter - Volym"
            .Nw = "Mengde enheter - Volum"
            .Pl = "Jednostki przepływu – Objętość"
        End With
        With mlccc_Units_FlowVolume
            ' The fifteen labels are in display order. The first entry stays "Custom" in every
            ' language, so the index of each unit is the same across all fourteen arrays.
            .En = {"Custom", "US Gallons", "Liters", "Mega US Gallons", "UK Gallons", "Mega UK Gallons", _
                   "Cubic Feet", "Cubic Meters", "Acre Foot", "Oil Barrel", _
                   "Liquid Barrel", "Feet", "Meters", "Pound", "Kilogram"}

            ' Each translation must keep the same fifteen positions as the English list. For
            ' example, index 6 must stay cubic feet and index 13 pound, or the value mapping below
            ' would pair the wrong label with the wrong value.
            .De = {"Custom", "US Gallonen", "Liter", "Mega-US-Gallonen", "UK Gallonen", "Mega-UK-Gallonen", _
                   "Kubikfuß", "Kubikmeter", "Acre Foot", "Öl-Barrel", _
                   "Liquid Barrel", "Fuß", "Messungen", "Pfund", "Kilogramm"}

            .Fr = {"Custom", "US Gallons", "Litres", "Méga US gallons", "UK Gallons", "Méga UK gallons", _
                   "Pieds cubes", "Mètres cubes", "Acres-pieds", "Baril de pétrole", _
                   "Baril de liquide", "Pieds", "Mètres", "Livre", "Kilogramme"}

            .Sp = {"Custom", "US Galones", "Litros", "Mega US galones", "UK Galones", "Mega UK galones", _
                   "Pies cúbicos", "Metros cúbicos", "Acre-pie", "Barril de petróleo", _
                   "Barril líquido", "Pies", "Metros", "Libra", "Kilogramo"}

            .Jp = {"Custom", "US ガロン", "リッター", "US 百万ガロン", "UK ガロン", "UK 百万ガロン", _
                   "立方フィート", "立方米", "エーカー", "油バレル", _
                   "液バレル", "フィート", "メーター", "ポンド", "キログラム"}

            .Ru = {"Custom", "US Галлоны", "Литры", "Мега US Галлоны", "UK Галлоны", "Мега UK Галлоны", _
                   "Кубические футы", "Кубические метры", "Акро-футы", "Нефтяные баррели", _
                   "Жидкостные баррели", "Футы", "Метры", "Фунты", "Килограммы"}

            .Cs = {"Custom", "加仑 US", "公升", "百万加仑 US", "加仑 UK", "百万加仑 UK", _
                   "立方英尺", "立方米", "英亩英尺", "桶（石油）", _
                   "桶（液体）", "英尺", "米", "磅", "千克"}

            .Kr = {"Custom", "갤런 US", "리터", "메가 갤런 US", "갤런 UK", "메가 갤런 UK", _
                   "입방 피트", "입방 미터", "에이커 풋", "오일 배럴", _
                   "액체 배럴", "피트", "미터", "파운드", "킬로그램"}

            .Pg = {"Custom", "US Galões", "Litros", "Mega US galões", "UK Galões", "Mega UK galões", _
                   "Pés cúbicos", "Metros cúbicos", "Pés acre", "Barril de petróleo", _
                   "Barril para líquido", "Pés", "Medidor", "Libra", "Quilograma"}

            .It = {"Custom", "US Galloni", "Litri", "Mega US Galloni", "UK Galloni", "Mega UK Galloni", _
                   "Piedi cubici", "Metri cubi", "Acre Feet", "Barile petrolio", _
                   "Barile liquidi", "Piedi", "Metri", "Libbra", "Kilogrammo"}

            .Du = {"Custom", "US Gallons", "Liters", "Mega US Gallons", "UK Gallons", "Mega UK Gallons", _
                   "Kubieke Feet", "Kubieke meter", "Acre Feet", "Olievat", _
                   "Vloeistofvat", "Feet", "Meters", "Pond", "Kilogram"}

            .Sw = {"Custom", "US Gallons", "Liters", "Mega US Gallons", "UK Gallons", "Mega UK Gallons", _
                   "Kubik Fot", "Kubik Meter", "Acre Feet", "Oil Barrel", _
                   "Liquid Barrel", "Fot", "Meters", "Pund", "Kilogram"}

            .Nw = {"Custom", "US Gallons", "Liters", "Mega US Gallons", "UK Gallons", "Mega UK Gallons", _
                   "Kubikkfot", "Kubikkmeter", "Acre Foot", "Oljefat", _
                   "Væskefat", "Fot", "Meters", "Pound", "Kilogram"}

            .Pl = {"Custom", "US Galony", "Litry", "Mega US Galony", "UK Galony", "Mega UK Galony", _
                   "Stopy sześcienne", "Metry sześcienne", "Acre Foot", "Baryłka ropy", _
                   "Baryłka cieczy", "Stopa", "Metr", "Funt", "Kilogram"}

            ' Unlike the other settings, display order and value order differ here. UK Gallons at
            ' position 4 pairs with 13 and Mega UK Gallons at position 5 with 14. Cubic Feet at
            ' position 6 pairs with 4, so every unit after the UK entries sits two positions later
            ' than its value. Any lookup from value to label has to search this array rather than
            ' use the value as an index.
            .SYMEDORVals = {0, 1, 2, 3, 13, 14, 4, 5, 6, 7, 8, 9, 10, 11, 12}
            ' One flag per choice: 1 means selectable and 0 means not, and here only Custom is
            ' blocked. The count must match SYMEDORVals and each language list, 15 entries.
            .Valids = {0, 1, 1, 1, 1, 1, 1, 1, 1, 1, _
                       1, 1, 1, 1, 1}

        End With

        '---------------------------------------------------------------------------------------------

        With mlCap_Units_FlowRate
            ' Caption for the time base of the flow rate, kept separate from the volume caption
            ' above.
            .En = "Flow Units - Rate"
            .De = "Durchflusseinheiten - Zeit"
            .Fr = "Unités de débit - Taux"
            .Sp = "Unidades de Caudal - Instantáneo"
            .Jp = "時間単位"
            .Ru = "Единицы расхода - скорость"
            .Cs = "流量单位 - 速率"
            .Kr = "흐름 단위 - 비율"
            .Pg = "Unidades de caudal - Cadência"
            .It = "Unità di flusso - Portata"
            .Du = "Debieteenheden: snelheid"
            .Sw = "Flödesenheter - Tid"
            .Nw = "Mengde enheter - Øyeblikksverdi"
            .Pl = "Jednostki przepływu - Natężenie"

        End With
        ' Five positions: Custom, then seconds, minutes, hours and days. Every translated list
        ' keeps that order.
        With mlccc_Units_FlowRate
            .En = {"Custom", "Seconds", "Minutes", "Hours", "Days"}
            .De = {"Custom", "Sekunden", "Minuten", "Stunden", "Tage"}
            .Fr = {"Custom", "Secondes", "Minutes", "Heures", "Jours"}
            .Sp = {"Custom", "Segundos", "Minutos", "Horas", "Días"}
            .Jp = {"Custom", "sec", "分", "時", "日"}
            .Ru = {"Custom", "секунды", "минуты", "часы", "дни"}
            .Cs = {"Custom", "秒", "分钟", "小时", "天"}
            .Kr = {"Custom", "초", "분", "시간", "일"}
            .Pg = {"Custom", "Segundos", "Minutos", "Horas", "Dias"}
            .It = {"Custom", "Secondi", "Minuti", "Ore", "Giorni"}
            .Du = {"Custom", "Seconden", "Minuten", "Uren", "Dagen"}
            .Sw = {"Custom", "Sekunder", "Minuter", "Timmar", "Dagar"}
            .Nw = {"Custom", "Sekunder", "Minutter", "Timer", "Dager"}
            .Pl = {"Custom", "Sekundy", "Minuty", "Godziny", "Dni"}

            ' Position equals value here. Only the Custom entry at index 0 is flagged 0 in Valids,
            ' matching the pattern used for flow volume.
            .SYMEDORVals = {0, 1, 2, 3, 4}
            .Valids = {0, 1, 1, 1, 1}
        End With

        '----------------------------------------------------------------

        With mlCap_Units_Total
            ' Caption for the totalizer unit setting. Its choice list is filled from the
            ' flow-volume lists just below.
            .En = "Total Units"
            .De = "Zähler-Einheiten"
            .Fr = "Unités du totaliseur"
            .Sp = "Unidades del totalizador"
            .Jp = "積算の単位"
            .Ru = "Единицы сумматора"
            .Cs = "总数单位"
            .Kr = "총 단위"
            .Pg = "Unidades do totalizador"
            .It = "Unità totalizzatore"
            .Du = "Teller, eenheden"
            .Sw = "Summeringenheter"
            .Nw = "Total enheter"
            .Pl = "Całkowita liczba jednostek"
        End With

        ' The total unit list reuses the flow-volume labels for each language, so it offers the
        ' same fifteen units in the same order. This only works because the flow-volume block
        ' above has already run; moving these lines earlier would copy whatever those fields held
        ' before.
        mlccc_Units_Total.En = mlccc_Units_FlowVolume.En
        mlccc_Units_Total.De = mlccc_Units_FlowVolume.De
        mlccc_Units_Total.Fr = mlccc_Units_FlowVolume.Fr
        mlccc_Units_Total.Sp = mlccc_Units_FlowVolume.Sp
        mlccc_Units_Total.Jp = mlccc_Units_FlowVolume.Jp
        mlccc_Units_Total.Ru = mlccc_Units_FlowVolume.Ru
        mlccc_Units_Total.Cs = mlccc_Units_FlowVolume.Cs
        mlccc_Units_Total.Kr = mlccc_Units_FlowVolume.Kr
        mlccc_Units_Total.Pg = mlccc_Units_FlowVolume.Pg
        mlccc_Units_Total.It = mlccc_Units_FlowVolume.It
        mlccc_Units_Total.Du = mlccc_Units_FlowVolume.Du
        mlccc_Units_Total.Sw = mlccc_Units_FlowVolume.Sw
        mlccc_Units_Total.Nw = mlccc_Units_FlowVolume.Nw
        mlccc_Units_Total.Pl = mlccc_Units_FlowVolume.Pl

        ' The value array is taken from flow volume as well, so position 4 (UK Gallons) maps to 13
        ' for totals just as it does for volume.
        mlccc_Units_Total.SYMEDORVals = mlccc_Units_FlowVolume.SYMEDORVals

        With mlccc_Units_Total
            ' Valids is not copied from flow volume but given its own literal. It currently has
            ' the same contents, with Custom at index 0 set to 0, and it can be changed for totals
            ' without touching the volume setting.
            .Valids = {0, 1, 1, 1, 1, 1, 1, 1, 1, 1, _
                       1, 1, 1, 1, 1}
        End With

        '-------------------------------------------------------------------

        With mlCap_Units_TotalExponent
            ' Caption for the power-of-ten multiplier applied to the totalizer.
            .En = "Total Exponent"
            .De = "Zähler-Exponent"
            .Fr = "Exposant du totaliseur"
            .Sp = "Exponente del totalizador"
            .Jp = "Total Exponent"
            .Ru = "Степень сумм. в-ны"
            .Cs = "总指数"
            .Kr = "총 지수"
            .Pg = "Expoente do totalizador"
            .It = "Esponente totalizzatore"
            .Du = "Teller, exponent"
            .Sw = "Summeringsexponent"
            .Nw = "Total eksponent"
            .Pl = "Wykładnik całkowity"
        End With

        With mlccc_Units_TotalExponent
            ' The exponent labels are identical in all languages. They run from E-1, through plain
            ' 1, up to E+6, giving eight entries.
            .En = {"E-1", "1", "E+1", "E+2", "E+3", "E+4", "E+5", "E+6"}
            .De = {"E-1", "1", "E+1", "E+2", "E+3", "E+4", "E+5", "E+6"}
            .Fr = {"E-1", "1", "E+1", "E+2", "E+3", "E+4", "E+5", "E+6"}
            .Sp = {"E-1", "1", "E+1", "E+2", "E+3", "E+4", "E+5", "E+6"}
            .Jp = {"E-1", "1", "E+1", "E+2", "E+3", "E+4", "E+5", "E+6"}
            .Ru = {"E-1", "1", "E+1", "E+2", "E+3", "E+4", "E+5", "E+6"}
            .Cs = {"E-1", "1", "E+1", "E+2", "E+3", "E+4", "E+5", "E+6"}
            .Kr = {"E-1", "1", "E+1", "E+2", "E+3", "E+4", "E+5", "E+6"}
            .Pg = {"E-1", "1", "E+1", "E+2", "E+3", "E+4", "E+5", "E+6"}
            .It = {"E-1", "1", "E+1", "E+2", "E+3", "E+4", "E+5", "E+6"}
            .Du = {"E-1", "1", "E+1", "E+2", "E+3", "E+4", "E+5", "E+6"}
            .Sw = {"E-1", "1", "E+1", "E+2", "E+3", "E+4", "E+5", "E+6"}
            .Nw = {"E-1", "1", "E+1", "E+2", "E+3", "E+4", "E+5", "E+6"}
            .Pl = {"E-1", "1", "E+1", "E+2", "E+3", "E+4", "E+5", "E+6"}
            ' In this table each value is one more than the power of ten its label shows. For
            ' example, E-1 at position 0 gets 0, plain 1 gets 1, and E+3 at position 4 gets 4.
            .SYMEDORVals = {0, 1, 2, 3, 4, 5, 6, 7}
            ' There is no Custom entry here, so all eight flags are 1.
            .Valids = {1, 1, 1, 1, 1, 1, 1, 1}
        End With

        '----------------------------------------------------------------

        With mlCap_Units_Power
            ' Caption for the power unit setting. Its list has nine entries starting with "Custom
            ' (?)".
            .En = "Power Units"
            .De = "Leistungseinheiten"
            .Fr = "Unités de puissance"
            .Sp = "Unidades de potencia"
            .Jp = "力率単位"
            .Ru = "Единицы мощности"
            .Cs = "功率单位"
            .Kr = "전력 단위"
            .Pg = "Unidades de potência"
            .It = "Unità di potenza"
            .Du = "Voedingseenheden"
            .Sw = "Effektenheter"
            .Nw = "Strømenheter"
            .Pl = "Jednostki mocy"
        End With

        With mlccc_Units_Power
            ' Only the first two labels vary much between languages. Most lists keep the kW, MW,
            ' BTU/hr and kJ/hr abbreviations as they are, while the Russian list translates every
            ' abbreviation.
            .En = {"Custom (?)", "Watts", "kW", "MW", "BTU/hr", "MBTU/hr", "MMBTU/hr", "kJ/hr", "MJ/hr"}
            .De = {"Custom (?)", "Watt", "kW", "MW", "BTU/hr", "MBTU/hr", "MMBTU/hr", "kJ/hr", "MJ/hr"}
            .Fr = {"Custom (?)", "Watts", "kW", "MW", "BTU/hr", "MBTU/hr", "MMBTU/hr", "kJ/hr", "MJ/hr"}
            .Sp = {"Custom (?)", "Vatios", "kW", "MW", "BTU/hr", "MBTU/hr", "MMBTU/hr", "kJ/hr", "MJ/hr"}
            .Jp = {"Custom (?)", "ワット", "kW", "MW", "BTU/hr", "MBTU/hr", "MMBTU/hr", "kJ/hr", "MJ/hr"}
            .Ru = {"Custom (?)", "Ватт", "kВт", "MВт", "БТЕ/ч", "МБТЕ/ч", "ММБТЕ/ч", "кДж/ч", "МДж/ч"}
            .Cs = {"Custom (?)", "瓦特", "kW", "MW", "BTU/hr", "MBTU/hr", "MMBTU/hr", "kJ/hr", "MJ/hr"}
            .Kr = {"Custom (?)", "와트", "kW", "MW", "BTU/hr", "MBTU/hr", "MMBTU/hr", "kJ/hr", "MJ/hr"}
            .Pg = {"Custom (?)", "Watts", "kW", "MW", "BTU/hr", "MBTU/hr", "MMBTU/hr", "kJ/hr", "MJ/hr"}
            .It = {"Custom (?)", "Watt", "kW", "MW", "BTU/hr", "MBTU/hr", "MMBTU/hr", "kJ/hr", "MJ/hr"}
            .Du = {"Custom (?)", "Watts", "kW", "MW", "BTU/hr", "MBTU/hr", "MMBTU/hr", "kJ/hr", "MJ/hr"}
            ' The Nw line comes before Sw here, the reverse of the other blocks. Each line assigns
            ' by property name, so the line order has no effect.
            .Nw = {"Custom (?)", "Watts", "kW", "MW", "BTU/hr", "MBTU/hr", "MMBTU/hr", "kJ/hr", "MJ/hr"}
            .Sw = {"Custom (?)", "Watts", "kW", "MW", "BTU/hr", "MBTU/hr", "MMBTU/hr", "kJ/hr", "MJ/hr"}
            .Pl = {"Custom (?)", "Waty", "kW", "MW", "BTU/hr", "MBTU/hr", "MMBTU/hr", "kJ/hr", "MJ/hr"}
            ' Position equals value for all nine power units, and only "Custom (?)" at index 0 is
            ' flagged 0.
            .SYMEDORVals = {0, 1, 2, 3, 4, 5, 6, 7, 8}
            .Valids = {0, 1, 1, 1, 1, 1, 1, 1, 1}
        End With

        '-----------------------------------------------------------------

        With mlCap_Units_Energy
            ' Caption for the energy unit setting. It follows the same nine-entry layout as power.
            .En = "Energy Units"
            .De = "Energieeinheiten"
            .Fr = "Unités d'énergie"
            .Sp = "Unidades de energía"
            .Jp = "熱量単位"
            .Ru = "Единицы энергии"
            .Cs = "能量单位"
            .Kr = "에너지 단위"
            .Pg = "Unidades de energia"
            .It = "Unità di energia"
            .Du = "Energie-eenheden"
            .Sw = "Energienheter"
            .Nw = "Energienheter"
            .Pl = "Jednostki energii"
        End With

        With mlccc_Units_Energy
            ' The labels line up one for one with the power list above: BTU with BTU/hr, kJ with
            ' kJ/hr, kWh with Watts-based units. TON at index 4 is translated in only some
            ' languages.
            .En = {"Custom (?)", "BTU", "MBTU", "MMBTU", "TON", "kJ", "MJ", "kWh", "MWh"}
            .De = {"Custom (?)", "BTU", "MBTU", "MMBTU", "Tonnen", "kJ", "MJ", "kWh", "MWh"}
            .Fr = {"Custom (?)", "BTU", "MBTU", "MMBTU", "TONNE", "kJ", "MJ", "kWh", "MWh"}
            .Sp = {"Custom (?)", "BTU", "MBTU", "MMBTU", "TONELADA", "kJ", "MJ", "kWh", "MWh"}
            .Jp = {"Custom (?)", "BTU", "MBTU", "MMBTU", "TON", "キロジュール", "メガジュール", "kWh", "MWh"}
            .Ru = {"Custom (?)", "БТЕ", "МБТЕ", "ММБТЕ", "Тонны", "кДж", "МДж", "kВтч", "MВтч"}
            .Cs = {"Custom (?)", "BTU", "MBTU", "MMBTU", "TON", "kJ", "MJ", "kWh", "MWh"}
            .Kr = {"Custom (?)", "BTU", "MBTU", "MMBTU", "톤", "kJ", "MJ", "kWh", "MWh"}
            .Pg = {"Custom (?)", "BTU", "MBTU", "MMBTU", "TON", "kJ", "MJ", "kWh", "MWh"}
            .It = {"Custom (?)", "BTU", "MBTU", "MMBTU", "TON", "kJ", "MJ", "kWh", "MWh"}
            .Du = {"Custom (?)", "BTU", "MBTU", "MMBTU", "TON", "kJ", "MJ", "kWh", "MWh"}
            .Nw = {"Custom (?)", "BTU", "MBTU", "MMBTU", "TON", "kJ", "MJ", "kWh", "MWh"}
            .Sw = {"Custom (?)", "BTU", "MBTU", "MMBTU", "TON", "kJ", "MJ", "kWh", "MWh"}
            .Pl = {"Custom (?)", "BTU", "MBTU", "MMBTU", "TON", "kJ", "MJ", "kWh", "MWh"}
            ' Position equals value again. Energy uses the same nine-entry value and flag arrays
            ' as power, with Custom at index 0 flagged 0.
            .SYMEDORVals = {0, 1, 2, 3, 4, 5, 6, 7, 8}
            .Valids = {0, 1, 1, 1, 1, 1, 1, 1, 1}
        End With

        '-----------------------------------------------------------------

    End Sub

End Class
