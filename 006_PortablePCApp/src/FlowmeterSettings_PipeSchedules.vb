' Holds the pipe tables for each material and turns a chosen material, schedule, nominal size and
' liner into an outside diameter, wall thickness and liner wall thickness in base units. GUI
' combo-box positions are mapped through ReverseLookup onto the codes sent on the bus. Each setter
' for a higher level clears the levels below it when its value changes: schedule and size go to 0,
' and the liner goes to 1. CalculateSchedules then reads those codes, installs the matching
' schedule list, nominal-size validity and liner list as the active combo contents, and derives
' the base-unit dimensions. The GUI setters read these active lists, so CalculateSchedules must
' run after a material or schedule change before the next level is mapped from the GUI. Three
' small data classes at the end carry meter setup, waveform and flow readings.
Option Strict On
Option Explicit On
Imports System.Math
Imports PortablePCApp.modSYMEDORBusComm_Constants

Partial Public Class FlowmeterSettings_PipeSchedules

    ''' <summary>
    ''' Unit system chosen by SetEntryUnits; MakeActiveNominalSizingArrays reads it to decide which
    ''' nominal-size text list judges whether a size slot is usable.
    ''' </summary>
    Public mEntryUnits As RFIbus_EntryUnits

    '*******************************************************************************************************************
    'These contain plain deep-language text equivalents of enumerated values
    Public mlCap_ScheduledPipeMaterial As PortablePCApp.MultiLanguageStructures.MultiLanguageString
    ''' <summary>
    ''' Material list shown to the user; SetMaterial_asGUI converts a combo position to a material
    ''' code by counting only the entries of its Valids that are above zero.
    ''' </summary>
    Public mlccc_ScheduledPipeMaterial As PortablePCApp.MultiLanguageStructures.MultiLanguageComboControlContents
    ''' <summary>
    ''' Installed as the active schedule list by the Else branch of CalculateSchedules, for material
    ''' codes that have no table here.
    ''' </summary>
    Public mlccc_DefaultScheduledSchedules As PortablePCApp.MultiLanguageStructures.MultiLanguageComboControlContents    'no schedules appropriate
    ''' <summary>
    ''' Fallback OD/ID tables, used whenever the schedule code is not one a material's Select Case
    ''' knows; the nominal size is forced to 0 in that case.
    ''' </summary>
    Public Default_OD() As Single
    Public Default_ID() As Single
    ''' <summary>
    ''' Active liner table for every material except ductile iron with a chosen size and liner 1 or
    ''' 2. It is only read when the material is 11, so for other materials its contents never reach
    ''' Active_LWT_BaseUnits.
    ''' </summary>
    Public Default_LWT() As Single              '*** Liner WallThickness
    Public mlCap_DefaultLiner As PortablePCApp.MultiLanguageStructures.MultiLanguageString                'Used when there is no pipe liner
    Public mlccc_DefaultLiner As PortablePCApp.MultiLanguageStructures.MultiLanguageComboControlContents    'no liners appropriate

    'These two labels are substituted in for "Nominal Size" text because some material types use dimensional (rather than numeric)
    Public mlCap_Default_NominalSize_Met As PortablePCApp.MultiLanguageStructures.MultiLanguageString
    Public mlCap_Default_NominalSize_Eng As PortablePCApp.MultiLanguageStructures.MultiLanguageString

    ''' <summary>
    ''' These three captions label the schedule combo: Schedule for aluminum, brass, the PSC
    ''' materials and the fallback, Type for copper, and Class for cast and ductile iron.
    ''' </summary>
    Public mlCap_SinglePhrase_Schedule As PortablePCApp.MultiLanguageStructures.MultiLanguageString
    Public mlCap_SinglePhrase_Type As PortablePCApp.MultiLanguageStructures.MultiLanguageString
    Public mlCap_SinglePhrase_Class As PortablePCApp.MultiLanguageStructures.MultiLanguageString

    '*******************************************************************************************************************
    'NON-SCHEDULED PIPE SIZING
    Public mlccc_Nominal_Sz_Eng As PortablePCApp.MultiLanguageStructures.MultiLanguageComboControlContents
    ''' <summary>
    ''' Slot k of each list describes table index k-1. MakeActiveNominalSizingArrays marks a slot
    ''' unusable when the En text of the list for the current unit system does not parse to a
    ''' non-zero number.
    ''' </summary>
    Public mlccc_Nominal_Sz_Met As PortablePCApp.MultiLanguageStructures.MultiLanguageComboControlContents

    '*******************************************************************************************************************
    'PSC  1 = BPACS_PipingSchedule_t.PSC__Standard
    Public mlccc_PSC_Schedules_Eng As PortablePCApp.MultiLanguageStructures.MultiLanguageComboControlContents
    ''' <summary>
    ''' Each OD/ID pair is a parallel table. Element i belongs to nominal-size code i+1, and an ID
    ''' of 0.001 or less marks that size as unavailable for the schedule.
    ''' </summary>
    Public PSC_Schedule_Standard_OD() As Single
    Public PSC_Schedule_Standard_ID() As Single
    'PSC  2 = BPACS_PipingSchedule_t.PSC__5
    Public PSC_Schedule_5_OD() As Single
    Public PSC_Schedule_5_ID() As Single
    'PSC  3 = BPACS_PipingSchedule_t.PSC__10
    Public PSC_Schedule_10_OD() As Single
    Public PSC_Schedule_10_ID() As Single
    'PSC  4 = BPACS_PipingSchedule_t.PSC__20
    Public PSC_Schedule_20_OD() As Single
    Public PSC_Schedule_20_ID() As Single
    'PSC  5 = BPACS_PipingSchedule_t.PSC__30
    Public PSC_Schedule_30_OD() As Single
    Public PSC_Schedule_30_ID() As Single
    'PSC  6 = BPACS_PipingSchedule_t.PSC__40
    Public PSC_Schedule_40_OD() As Single
    Public PSC_Schedule_40_ID() As Single
    'PSC  7 = BPACS_PipingSchedule_t.PSC__60
    Public PSC_Schedule_60_OD() As Single
    Public PSC_Schedule_60_ID() As Single
    'PSC  8 = BPACS_PipingSchedule_t.PSC__SuperStrong
    Public PSC_Schedule_SStrong_OD() As Single
    Public PSC_Schedule_SStrong_ID() As Single
    'PSC  9 = BPACS_PipingSchedule_t.PSC__80
    Public PSC_Schedule_80_OD() As Single
    Public PSC_Schedule_80_ID() As Single
    'PSC 10 = BPACS_PipingSchedule_t.PSC__100
    Public PSC_Schedule_100_OD() As Single
    Public PSC_Schedule_100_ID() As Single
    'PSC 11 = BPACS_PipingSchedule_t.PSC__120
    Public PSC_Schedule_120_OD() As Single
    Public PSC_Schedule_120_ID() As Single
    'PSC 12 = BPACS_PipingSchedule_t.PSC__140
    Public PSC_Schedule_140_OD() As Single
    Public PSC_Schedule_140_ID() As Single
    'PSC 13 = BPACS_PipingSchedule_t.PSC__160
    Public PSC_Schedule_160_OD() As Single
    Public PSC_Schedule_160_ID() As Single
    'PSC 14 = BPACS_PipingSchedule_t.PSC__180
    Public PSC_Schedule_180_OD() As Single
    Public PSC_Schedule_180_ID() As Single

    '*******************************************************************************************************************
    'ALUMINUM
    'BPACS_PipingSchedule_t.eCU_(PipeAluminum)
    Public mlccc_Aluminum_Schedules_Eng As PortablePCApp.MultiLanguageStructures.MultiLanguageComboControlContents
    ''' <summary>
    ''' Aluminum (material 2) has only schedule code 1; any other code falls back to the default
    ''' tables.
    ''' </summary>
    Public Aluminum_Schedule_Standard_OD() As Single
    Public Aluminum_Schedule_Standard_ID() As Single

    '*******************************************************************************************************************
    'COPPER
    'CTA =  1 = BPACS_PipingSchedule_t.eCTA_(TypeK)
    'CTA =  2 = BPACS_PipingSchedule_t.eCTB_(TypeL)
    'CTA =  3 = BPACS_PipingSchedule_t.eCTC_(TypeM)
    'CTA =  4 = BPACS_PipingSchedule_t.eCU_(PipeCopper)
    Public mlccc_Copper_Schedules_Eng As PortablePCApp.MultiLanguageStructures.MultiLanguageComboControlContents
    ''' <summary>
    ''' Copper (material 7) uses schedule codes 1 to 4 for types K, L, M and pipe, in this order of
    ''' fields.
    ''' </summary>
    Public Copper_Schedule_Type_K_OD() As Single
    Public Copper_Schedule_Type_K_ID() As Single
    Public Copper_Schedule_Type_L_OD() As Single
    Public Copper_Schedule_Type_L_ID() As Single
    Public Copper_Schedule_Type_M_OD() As Single
    Public Copper_Schedule_Type_M_ID() As Single
    Public Copper_Schedule_Pipe_OD() As Single
    Public Copper_Schedule_Pipe_ID() As Single

    '*******************************************************************************************************************
    'BRASS
    'BRS 1 = BPACS_PipingSchedule_t.eBRSSTD_(Brass)
    Public mlccc_Brass_Schedules_Eng As PortablePCApp.MultiLanguageStructures.MultiLanguageComboControlContents
    ''' <summary>
    ''' Brass (material 4) has only schedule code 1.
    ''' </summary>
    Public Brass_Schedule_Standard_OD() As Single
    Public Brass_Schedule_Standard_ID() As Single

    '*******************************************************************************************************************
    'CASTIRON
    'CIM 1 = BPACS_PipingSchedule_t.eCIA_(Class__A)
    'CIM 2 = BPACS_PipingSchedule_t.eCIB_(Class__B)
    'CIM 3 = BPACS_PipingSchedule_t.eCIC_(Class__C)
    'CIM 4 = BPACS_PipingSchedule_t.eCID_(Class__D)
    'CIM 5 = BPACS_PipingSchedule_t.eCIE_(Class__E)
    'CIM 6 = BPACS_PipingSchedule_t.eCIF_(Class__F)
    'CIM 7 = BPACS_PipingSchedule_t.eCIG_(Class__G)
    'CIM 8 = BPACS_PipingSchedule_t.eCIH_(Class__H)
    Public mlccc_CastIron_Schedules_Eng As PortablePCApp.MultiLanguageStructures.MultiLanguageComboControlContents
    ''' <summary>
    ''' Cast iron (material 10) maps schedule codes 1 to 8 onto classes A to H in this order.
    ''' </summary>
    Public CastIron_Schedule_Class_A_OD() As Single
    Public CastIron_Schedule_Class_A_ID() As Single
    Public CastIron_Schedule_Class_B_OD() As Single
    Public CastIron_Schedule_Class_B_ID() As Single
    Public CastIron_Schedule_Class_C_OD() As Single
    Public CastIron_Schedule_Class_C_ID() As Single
    Public CastIron_Schedule_Class_D_OD() As Single
    Public CastIron_Schedule_Class_D_ID() As Single
    Public CastIron_Schedule_Class_E_OD() As Single
    Public CastIron_Schedule_Class_E_ID() As Single
    Public CastIron_Schedule_Class_F_OD() As Single
    Public CastIron_Schedule_Class_F_ID() As Single
    Public CastIron_Schedule_Class_G_OD() As Single
    Public CastIron_Schedule_Class_G_ID() As Single
    Public CastIron_Schedule_Class_H_OD() As Single
    Public CastIron_Schedule_Class_H_ID() As Single

    '*******************************************************************************************************************
    'DUCTILE IRON
    'DIC  1 = BPACS_PipingSchedule_t.eCL50_(Class__50)
    'DIC  2 = BPACS_PipingSchedule_t.eCL51_(Class__51)
    'DIC  3 = BPACS_PipingSchedule_t.eCL52_(Class__52)
    'DIC  4 = BPACS_PipingSchedule_t.eCL53_(Class__53)
    'DIC  5 = BPACS_PipingSchedule_t.eCL54_(Class__54)
    'DIC  6 = BPACS_PipingSchedule_t.eCL55_(Class__55)
    'DIC  7 = BPACS_PipingSchedule_t.eCL56_(Class__56)
    Public mlccc_DuctileIron_Schedules_Eng As PortablePCApp.MultiLanguageStructures.MultiLanguageComboControlContents
    ''' <summary>
    ''' Ductile iron (material 11) maps schedule codes 1 to 7 onto classes 50 to 56; it is also the
    ''' only material given a liner list.
    ''' </summary>
    Public DuctileIron_Schedule_Class_50_OD() As Single
    Public DuctileIron_Schedule_Class_50_ID() As Single
    Public DuctileIron_Schedule_Class_51_OD() As Single
    Public DuctileIron_Schedule_Class_51_ID() As Single
    Public DuctileIron_Schedule_Class_52_OD() As Single
    Public DuctileIron_Schedule_Class_52_ID() As Single
    Public DuctileIron_Schedule_Class_53_OD() As Single
    Public DuctileIron_Schedule_Class_53_ID() As Single
    Public DuctileIron_Schedule_Class_54_OD() As Single
    Public DuctileIron_Schedule_Class_54_ID() As Single
    Public DuctileIron_Schedule_Class_55_OD() As Single
    Public DuctileIron_Schedule_Class_55_ID() As Single
    Public DuctileIron_Schedule_Class_56_OD() As Single
    Public DuctileIron_Schedule_Class_56_ID() As Single
    ''' <summary>
    ''' Liner list made active only for ductile iron. Its Valids is swapped between the two arrays
    ''' below depending on whether a nominal size is chosen.
    ''' </summary>
    Public mlccc_DuctileIron_Liners_Eng As PortablePCApp.MultiLanguageStructures.MultiLanguageComboControlContents
    ''' <summary>
    ''' Valids arrays assigned whole to the active liner list: the None set while no size is picked,
    ''' and the All set once the size code is above 0.
    ''' </summary>
    Public DuctileIron_Liners_Valids_None() As Integer
    Public DuctileIron_Liners_Valids_All() As Integer
    ''' <summary>
    ''' Liner wall thickness per nominal size, indexed like the OD tables (size code minus 1). Liner
    ''' code 1 selects Standard and 2 selects Double.
    ''' </summary>
    Public DuctileIron_Liner_Standard_WT() As Single
    Public DuctileIron_Liner_Double_WT() As Single

    '******************************************************************************************************************
    'Properties referring to active (visible) pipesize or pipeset 

    Public mlCap_Active_NominalSize_Caption As PortablePCApp.MultiLanguageStructures.MultiLanguageString
    Public mlCap_Active_Schedule_Caption As PortablePCApp.MultiLanguageStructures.MultiLanguageString
    Public mlCap_Active_Liner_Caption As PortablePCApp.MultiLanguageStructures.MultiLanguageString

    ''' <summary>
    ''' Active schedule list, set by MakeActiveGuiScheduleArrays; SetSchedule_asGUI maps combo
    ''' positions through its Valids.
    ''' </summary>
    Public mlccc_Active_ScheduledSchedules As PortablePCApp.MultiLanguageStructures.MultiLanguageComboControlContents
    ''' <summary>
    ''' Active nominal-size list. SetEntryUnits picks it, then MakeActiveNominalSizingArrays
    ''' rewrites its Valids and SYMEDORVals, so SetEntryUnits must run before CalculateSchedules.
    ''' </summary>
    Public mlccc_Active_NominalSizes As PortablePCApp.MultiLanguageStructures.MultiLanguageComboControlContents
    Public mlccc_Active_LinerTypes As PortablePCApp.MultiLanguageStructures.MultiLanguageComboControlContents

    ''' <summary>
    ''' Working OD and wall-thickness tables written by MakeActiveNominalSizingArrays.
    ''' CalculateSchedules reads element size code minus 1, so they must be at least as long as the
    ''' longest ID table.
    ''' </summary>
    Private Active_OD_Array() As Single
    Private Active_WT_Array() As Single
    Private Active_LWT_Array() As Single

    ''' <summary>
    ''' Results of CalculateSchedules, equal to 1000 times the table value. With no nominal size
    ''' chosen they default to 1000, 100 and 0.
    ''' </summary>
    Public Active_OD_BaseUnits As Single
    Public Active_WT_BaseUnits As Single
    Public Active_LWT_BaseUnits As Single       'Liner Wall Thickness

    'Quasi-SerialPortParameters
    'These values are what will be sent to the RFIbus.
    '-- for each valid value of Material, there are one or more acceptable schedules
    '-- for each valid combination of material/schedule there, there may be one or more nominal sizes
    '-- for each valid combination of material/schedule/nominalsize there are one or more liners
    'These are the same regardless of engineering/metric units...
    Public mSelectedMaterial_RFIbus As Integer
    Public mSelectedSchedule_RFIbus As Integer
    Public mSelectedNominalSize_RFIbus As Integer
    Public mSelectedLiner_RFIbus As Integer      '0->no liner; 1->single wall, 2->double wall

    ''' <summary>
    ''' Combo-position state, written only by CheckUpdateMaterialSetting_GUI, which clears all
    ''' three.
    ''' </summary>
    Private mSelectedSchedule_GUI As Integer
    Private mSelectedNominalSize_GUI As Integer
    Private mSelectedLiner_GUI As Integer

    ' ******************************************************************************
    ' *****************************************************************************
    ' *****************************************************************************
    ' *****************************************************************************
    Private Function ReverseLookup(ByVal mTmp As Integer, ByVal mArray() As Integer) As Integer
        Dim i As Integer
        Dim j As Integer
        Dim iReturn As Integer

        iReturn = 0
        j = 0

        ' j counts enabled entries seen so far. The loop stops at the enabled entry whose count
        ' equals mTmp, leaving i at its index.
        For i = 0 To mArray.Length - 1
            If (mArray(i) > 0) Then
                If (mTmp = j) Then
                    Exit For
                End If
                j = j + 1
            End If
        Next i

        ' When no match exists the For loop leaves i equal to Length, so the result falls back to
        ' index 0. Callers treat 0 as "nothing selected".
        If (i >= mArray.Length) Then i = 0

        iReturn = i
        ReverseLookup = iReturn
    End Function

    ' ******************************************************************************
    '   Convert from displayed combo-box selection to the encoded "true" SYMEDOR value
    Private Function CheckUpdateMaterialSetting_GUI(ByVal mTmpMaterial_GUI As Integer) As Object
        Dim bRet As Object
        Dim mRegionalIndex As Integer

        bRet = False

        mRegionalIndex = ReverseLookup(mTmpMaterial_GUI, mlccc_Active_ScheduledSchedules.Valids)

        ' A position of 0 clears the dependants even when the mapped index matches the stored
        ' material.
        If (mSelectedMaterial_RFIbus <> mRegionalIndex) Or (mTmpMaterial_GUI = 0) Then
            mSelectedSchedule_GUI = 0
            mSelectedNominalSize_GUI = 0
            mSelectedLiner_GUI = 0
        End If

        CheckUpdateMaterialSetting_GUI = bRet
    End Function
    ' ******************************************************************************
    ' *****************************************************************************
    ' *****************************************************************************
    ' *****************************************************************************
    Public Sub SetEntryUnits(ByVal tmpmEntryUnits As RFIbus_EntryUnits)
        mEntryUnits = tmpmEntryUnits

        If (mEntryUnits = RFIbus_EntryUnits.EntryUnits_English) Then
            mlccc_Active_NominalSizes = mlccc_Nominal_Sz_Eng
            mlCap_Active_NominalSize_Caption = mlCap_Default_NominalSize_Eng
        Else
            mlccc_Active_NominalSizes = mlccc_Nominal_Sz_Met
            mlCap_Active_NominalSize_Caption = mlCap_Default_NominalSize_Met
        End If

    End Sub

    ' ******************************************************************************
    ' *****************************************************************************
    ' *****************************************************************************
    Public Sub SetMaterial_asSYMEDORBus(ByVal mTmp As Integer)
        'If there is a change, reset dependent variables to zero...
        If (mSelectedMaterial_RFIbus <> mTmp) Or (mSelectedMaterial_RFIbus = 0) Then
            mSelectedSchedule_RFIbus = 0
            mSelectedNominalSize_RFIbus = 0
            mSelectedLiner_RFIbus = 1
        End If
        mSelectedMaterial_RFIbus = mTmp
    End Sub
    ''' <summary>
    ''' For example, a material Valids of {1,0,1} with combo position 1 stores material code 2.
    ''' </summary>
    Public Sub SetMaterial_asGUI(ByVal mTmp As Integer)
        Dim mSYMEDOR As Integer

        mSYMEDOR = ReverseLookup(mTmp, mlccc_ScheduledPipeMaterial.Valids)
        SetMaterial_asSYMEDORBus(mSYMEDOR)
    End Sub

    ' ******************************************************************************
    ' *****************************************************************************
    ' *****************************************************************************
    Public Sub SetSchedule_asSYMEDORBus(ByVal mTmp As Integer)
        'If there is a change, reset dependent variables to zero...
        If (mSelectedSchedule_RFIbus <> mTmp) Then
            mSelectedNominalSize_RFIbus = 0
            mSelectedLiner_RFIbus = 1
        End If
        mSelectedSchedule_RFIbus = mTmp
    End Sub
    ''' <summary>
    ''' Reads the schedule Valids installed by the last CalculateSchedules, so that call must follow
    ''' every material change before this one is used.
    ''' </summary>
    Public Sub SetSchedule_asGUI(ByVal mTmp As Integer)
        Dim mSYMEDOR As Integer

        mSYMEDOR = ReverseLookup(mTmp, mlccc_Active_ScheduledSchedules.Valids)
        SetSchedule_asSYMEDORBus(mSYMEDOR)
    End Sub

    ' ******************************************************************************
    ' *****************************************************************************
    ' *****************************************************************************
    'Some NominalSizes must be reset to 0 if the Material or Schedule is changed
    Public Sub SetNominalSize_asSYMEDORBus(ByVal mTmp As Integer)
        'If there is a change, reset dependent variables to zero...
        If (mSelectedNominalSize_RFIbus <> mTmp) Then mSelectedLiner_RFIbus = 1
        mSelectedNominalSize_RFIbus = mTmp
    End Sub
    Public Sub SetNominalSize_asGUI(ByVal mTmp As Integer)
        Dim mSYMEDOR As Integer

        ' Uses the Valids written by MakeActiveNominalSizingArrays. Slot 0 is always enabled
        ' there, so position 0 maps to size code 0.
        mSYMEDOR = ReverseLookup(mTmp, mlccc_Active_NominalSizes.Valids)
        SetNominalSize_asSYMEDORBus(mSYMEDOR)
    End Sub

    ' ******************************************************************************
    Public Sub SetLiner_asSYMEDORBus(ByVal mTmp As Integer)
        mSelectedLiner_RFIbus = mTmp
    End Sub
    Public Sub SetLiner_asGUI(ByVal mTmp As Integer)
        ' The full-list index found by ReverseLookup is stored directly as the liner code. An
        ' out-of-range position gives 0.
        mSelectedLiner_RFIbus = ReverseLookup(mTmp, mlccc_Active_LinerTypes.Valids)
    End Sub


    ' ******************************************************************************
    Private Sub MakeActiveGuiScheduleArrays(ByVal ActiveSchedules As MultiLanguageStructures.MultiLanguageComboControlContents)
        mlccc_Active_ScheduledSchedules.En = ActiveSchedules.En
        mlccc_Active_ScheduledSchedules.De = ActiveSchedules.De
        mlccc_Active_ScheduledSchedules.Fr = ActiveSchedules.Fr
        mlccc_Active_ScheduledSchedules.Sp = ActiveSchedules.Sp
        mlccc_Active_ScheduledSchedules.Jp = ActiveSchedules.Jp
        mlccc_Active_ScheduledSchedules.Ru = ActiveSchedules.Ru
        mlccc_Active_ScheduledSchedules.Cs = ActiveSchedules.Cs
        mlccc_Active_ScheduledSchedules.Kr = ActiveSchedules.Kr
        mlccc_Active_ScheduledSchedules.Pg = ActiveSchedules.Pg
        mlccc_Active_ScheduledSchedules.It = ActiveSchedules.It
        mlccc_Active_ScheduledSchedules.Du = ActiveSchedules.Du
        mlccc_Active_ScheduledSchedules.Sw = ActiveSchedules.Sw
        mlccc_Active_ScheduledSchedules.Nw = ActiveSchedules.Nw
        mlccc_Active_ScheduledSchedules.Pl = ActiveSchedules.Pl

        mlccc_Active_ScheduledSchedules = ActiveSchedules
    End Sub


    ' ******************************************************************************
    ' This sets up all the Pipe Combo Controls AND copies them into mActive pointers.
    '  For any pipe, the ID and OD vectors must point to locations of constant values.
    '  If there are multiple IDs for given OD (for different pipe classes), then the
    '  schedule text list must begin each slot with a schedule name.
    Private Sub MakeActiveNominalSizingArrays(ByVal tmpOD() As Single, ByVal tmpID() As Single)
        Dim i As Integer

        ' Slot 0 stands for "no size" and is kept enabled, so combo position 0 maps to size code 0
        ' and table element i lands in slot i+1.
        mlccc_Active_NominalSizes.Valids(0) = 1     'This is a list of valid pipe sizes
        mlccc_Active_NominalSizes.SYMEDORVals(0) = 0    'Needs to be a dummy for 0'th entry

        For i = 0 To tmpID.Length - 1
            mlccc_Active_NominalSizes.SYMEDORVals(i + 1) = i
            ' The 0.001 threshold absorbs Single rounding, so a table entry of 0 or a negative
            ' value disables the size.
            If (tmpID(i) <= 0.001) Then             'A zero or negative value indicates that this pipesize is not valid
                mlccc_Active_NominalSizes.Valids(i + 1) = 0
            Else
                mlccc_Active_NominalSizes.Valids(i + 1) = 1
            End If

            ' Val reads the leading number of the text and gives 0 when it has none, so an entry
            ' such as a label without digits disables the slot even if the table has an ID.
            If (mEntryUnits = RFIbus_EntryUnits.EntryUnits_English) Then
                If (Val(mlccc_Nominal_Sz_Eng.En(i + 1)) = 0.0#) Then mlccc_Active_NominalSizes.Valids(i + 1) = 0
            Else
                If (Val(mlccc_Nominal_Sz_Met.En(i + 1)) = 0.0#) Then mlccc_Active_NominalSizes.Valids(i + 1) = 0
            End If
            ' Disabled sizes still get an OD and a wall thickness computed; only the Valids flag
            ' keeps them from being chosen.
            Active_OD_Array(i) = tmpOD(i)
            ' Wall thickness is half the difference between OD and ID. For example, (4.5 -
            ' 4.026) / 2 = 0.237.
            Active_WT_Array(i) = (tmpOD(i) - tmpID(i)) / (2.0F)
        Next i
    End Sub

    ' ******************************************************************************
    Public Sub CalculateSchedules()

        ' Material codes not listed here (including 0 and 1, per the Else comment) get the
        ' fallback lists and have every selection cleared.
        Select Case mSelectedMaterial_RFIbus

            Case 2      'Aluminum
                MakeActiveGuiScheduleArrays(Me.mlccc_Aluminum_Schedules_Eng)

                Select Case mSelectedSchedule_RFIbus
                    '---------------
                    Case 1
                        MakeActiveNominalSizingArrays(Aluminum_Schedule_Standard_OD, Aluminum_Schedule_Standard_ID)
                    ' An unknown schedule code forces the size to 0, so the base units below take
                    ' their defaults.
                    Case Else
                        mSelectedNominalSize_RFIbus = 0
                        MakeActiveNominalSizingArrays(Me.Default_OD, Me.Default_ID)
                End Select
                mlCap_Active_Schedule_Caption = Me.mlCap_SinglePhrase_Schedule
                mlCap_Active_Liner_Caption = Me.mlCap_DefaultLiner
                mlccc_Active_LinerTypes = Me.mlccc_DefaultLiner
                Active_LWT_Array = Default_LWT

            Case 4      'Brass
                MakeActiveGuiScheduleArrays(Me.mlccc_Brass_Schedules_Eng)

                Select Case mSelectedSchedule_RFIbus
                    '---------------
                    Case 1
                        MakeActiveNominalSizingArrays(Brass_Schedule_Standard_OD, Brass_Schedule_Standard_ID)
                    Case Else
                        mSelectedNominalSize_RFIbus = 0
                        MakeActiveNominalSizingArrays(Me.Default_OD, Me.Default_ID)
                End Select
                mlCap_Active_Schedule_Caption = Me.mlCap_SinglePhrase_Schedule
                mlCap_Active_Liner_Caption = Me.mlCap_DefaultLiner
                mlccc_Active_LinerTypes = Me.mlccc_DefaultLiner
                Active_LWT_Array = Default_LWT

            ' These material codes all share the PSC list and the 14 PSC tables.
            Case 5, 19, 21 To 27   'all of these use the PSC pipe schedules
                MakeActiveGuiScheduleArrays(Me.mlccc_PSC_Schedules_Eng)

                Select Case mSelectedSchedule_RFIbus
                    '---------------
                    Case 1
                        MakeActiveNominalSizingArrays(PSC_Schedule_Standard_OD, PSC_Schedule_Standard_ID)
                    Case 2
                        MakeActiveNominalSizingArrays(PSC_Schedule_5_OD, PSC_Schedule_5_ID)
                    Case 3
                        MakeActiveNominalSizingArrays(PSC_Schedule_10_OD, PSC_Schedule_10_ID)
                    Case 4
                        MakeActiveNominalSizingArrays(PSC_Schedule_20_OD, PSC_Schedule_20_ID)
                    Case 5
                        MakeActiveNominalSizingArrays(PSC_Schedule_30_OD, PSC_Schedule_30_ID)
                    Case 6
                        MakeActiveNominalSizingArrays(PSC_Schedule_40_OD, PSC_Schedule_40_ID)
                    Case 7
                        MakeActiveNominalSizingArrays(PSC_Schedule_60_OD, PSC_Schedule_60_ID)
                    Case 8
                        MakeActiveNominalSizingArrays(PSC_Schedule_SStrong_OD, PSC_Schedule_SStrong_ID)
                    Case 9
                        MakeActiveNominalSizingArrays(PSC_Schedule_80_OD, PSC_Schedule_80_ID)
                    Case 10
                        MakeActiveNominalSizingArrays(PSC_Schedule_100_OD, PSC_Schedule_100_ID)
                    Case 11
                        MakeActiveNominalSizingArrays(PSC_Schedule_120_OD, PSC_Schedule_120_ID)
                    Case 12
                        MakeActiveNominalSizingArrays(PSC_Schedule_140_OD, PSC_Schedule_140_ID)
                    Case 13
                        MakeActiveNominalSizingArrays(PSC_Schedule_160_OD, PSC_Schedule_160_ID)
                    Case 14
                        MakeActiveNominalSizingArrays(PSC_Schedule_180_OD, PSC_Schedule_180_ID)
                    Case Else
                        mSelectedNominalSize_RFIbus = 0
                        MakeActiveNominalSizingArrays(Me.Default_OD, Me.Default_ID)
                End Select
                mlCap_Active_Schedule_Caption = Me.mlCap_SinglePhrase_Schedule
                mlCap_Active_Liner_Caption = Me.mlCap_DefaultLiner
                mlccc_Active_LinerTypes = Me.mlccc_DefaultLiner
                Active_LWT_Array = Default_LWT

            Case 7      'Copper
                MakeActiveGuiScheduleArrays(Me.mlccc_Copper_Schedules_Eng)

                Select Case mSelectedSchedule_RFIbus
                    '---------------
                    Case 1
                        MakeActiveNominalSizingArrays(Copper_Schedule_Type_K_OD, Copper_Schedule_Type_K_ID)
                    Case 2
                        MakeActiveNominalSizingArrays(Copper_Schedule_Type_L_OD, Copper_Schedule_Type_L_ID)
                    Case 3
                        MakeActiveNominalSizingArrays(Copper_Schedule_Type_M_OD, Copper_Schedule_Type_M_ID)
                    Case 4
                        MakeActiveNominalSizingArrays(Copper_Schedule_Pipe_OD, Copper_Schedule_Pipe_ID)
                    Case Else
                        mSelectedNominalSize_RFIbus = 0
                        MakeActiveNominalSizingArrays(Me.Default_OD, Me.Default_ID)
                End Select
                ' Copper labels its schedules as Type rather than Schedule.
                mlCap_Active_Schedule_Caption = Me.mlCap_SinglePhrase_Type
                mlCap_Active_Liner_Caption = Me.mlCap_DefaultLiner
                mlccc_Active_LinerTypes = Me.mlccc_DefaultLiner
                Active_LWT_Array = Default_LWT

            ' Ductile iron is the only case where liners are offered and where Active_LWT_Array
            ' depends on the liner code.
            Case 11     'Ductile Iron
                MakeActiveGuiScheduleArrays(Me.mlccc_DuctileIron_Schedules_Eng)

                Select Case mSelectedSchedule_RFIbus
                    '---------------
                    Case 1
                        MakeActiveNominalSizingArrays(DuctileIron_Schedule_Class_50_OD, DuctileIron_Schedule_Class_50_ID)
                    Case 2
                        MakeActiveNominalSizingArrays(DuctileIron_Schedule_Class_51_OD, DuctileIron_Schedule_Class_51_ID)
                    Case 3
                        MakeActiveNominalSizingArrays(DuctileIron_Schedule_Class_52_OD, DuctileIron_Schedule_Class_52_ID)
                    Case 4
                        MakeActiveNominalSizingArrays(DuctileIron_Schedule_Class_53_OD, DuctileIron_Schedule_Class_53_ID)
                    Case 5
                        MakeActiveNominalSizingArrays(DuctileIron_Schedule_Class_54_OD, DuctileIron_Schedule_Class_54_ID)
                    Case 6
                        MakeActiveNominalSizingArrays(DuctileIron_Schedule_Class_55_OD, DuctileIron_Schedule_Class_55_ID)
                    Case 7
                        MakeActiveNominalSizingArrays(DuctileIron_Schedule_Class_56_OD, DuctileIron_Schedule_Class_56_ID)
                    Case Else
                        mSelectedNominalSize_RFIbus = 0
                        MakeActiveNominalSizingArrays(Me.Default_OD, Me.Default_ID)
                End Select
                mlCap_Active_Schedule_Caption = Me.mlCap_SinglePhrase_Class
                mlCap_Active_Liner_Caption = Me.mlCap_DefaultLiner
                mlccc_Active_LinerTypes = Me.mlccc_DefaultLiner

                ' This replaces the default liner list set just above. Liners stay disabled until
                ' a size is chosen.
                mlccc_Active_LinerTypes = mlccc_DuctileIron_Liners_Eng
                mlccc_Active_LinerTypes.Valids = DuctileIron_Liners_Valids_None
                ' While the size code is 0, Active_LWT_Array keeps its earlier value. That is
                ' harmless because it is only read below when the size code is above 0.
                If (0 < mSelectedNominalSize_RFIbus) Then

                    mlccc_Active_LinerTypes.Valids = DuctileIron_Liners_Valids_All
                    ' A liner code of 0 or above 2 falls back to the default liner table.
                    If (mSelectedLiner_RFIbus = 1) Then
                        Active_LWT_Array = DuctileIron_Liner_Standard_WT
                    ElseIf (mSelectedLiner_RFIbus = 2) Then
                        Active_LWT_Array = DuctileIron_Liner_Double_WT
                    Else
                        Active_LWT_Array = Default_LWT
                    End If

                End If

            Case 10     'Cast Iron
                MakeActiveGuiScheduleArrays(Me.mlccc_CastIron_Schedules_Eng)

                Select Case mSelectedSchedule_RFIbus
                    '---------------
                    Case 1
                        MakeActiveNominalSizingArrays(CastIron_Schedule_Class_A_OD, CastIron_Schedule_Class_A_ID)
                    Case 2
                        MakeActiveNominalSizingArrays(CastIron_Schedule_Class_B_OD, CastIron_Schedule_Class_B_ID)
                    Case 3
                        MakeActiveNominalSizingArrays(CastIron_Schedule_Class_C_OD, CastIron_Schedule_Class_C_ID)
                    Case 4
                        MakeActiveNominalSizingArrays(CastIron_Schedule_Class_D_OD, CastIron_Schedule_Class_D_ID)
                    Case 5
                        MakeActiveNominalSizingArrays(CastIron_Schedule_Class_E_OD, CastIron_Schedule_Class_E_ID)
                    Case 6
                        MakeActiveNominalSizingArrays(CastIron_Schedule_Class_F_OD, CastIron_Schedule_Class_F_ID)
                    Case 7
                        MakeActiveNominalSizingArrays(CastIron_Schedule_Class_G_OD, CastIron_Schedule_Class_G_ID)
                    Case 8
                        MakeActiveNominalSizingArrays(CastIron_Schedule_Class_H_OD, CastIron_Schedule_Class_H_ID)
                    Case Else
                        mSelectedNominalSize_RFIbus = 0
                        MakeActiveNominalSizingArrays(Me.Default_OD, Me.Default_ID)
                End Select
                mlCap_Active_Schedule_Caption = Me.mlCap_SinglePhrase_Class
                mlCap_Active_Liner_Caption = Me.mlCap_DefaultLiner
                mlccc_Active_LinerTypes = Me.mlccc_DefaultLiner
                Active_LWT_Array = Default_LWT

            ' The fallback also sets the liner to 0 ("no liner"), unlike the setters, which use 1.
            Case Else
                'Used for 0(Not Selected) & 1 (Custom Pipe)
                mlCap_Active_Schedule_Caption = Me.mlCap_SinglePhrase_Schedule

                mSelectedSchedule_RFIbus = 0
                mSelectedNominalSize_RFIbus = 0
                mSelectedLiner_RFIbus = 0
                MakeActiveGuiScheduleArrays(Me.mlccc_DefaultScheduledSchedules)
                MakeActiveNominalSizingArrays(Me.Default_OD, Me.Default_ID)
                mlCap_Active_Schedule_Caption = Me.mlCap_SinglePhrase_Schedule
                mlCap_Active_Liner_Caption = Me.mlCap_DefaultLiner
                mlccc_Active_LinerTypes = Me.mlccc_DefaultLiner
                Active_LWT_Array = Default_LWT

        End Select

        ' The size code is a 1-based slot, so element code minus 1 is read; a code past the table
        ' length throws.
        If (mSelectedNominalSize_RFIbus > 0) Then
            ' Table values are scaled by 1000 into base units. For example, OD 4.5 and ID
            ' 4.026 give a WT of 0.237, so Active_OD_BaseUnits = 4500 and Active_WT_BaseUnits =
            ' 237.
            Active_OD_BaseUnits = 1000.0F * Active_OD_Array(mSelectedNominalSize_RFIbus - 1)
            Active_WT_BaseUnits = 1000.0F * Active_WT_Array(mSelectedNominalSize_RFIbus - 1)
            Active_LWT_BaseUnits = 0.0F
            ' Only ductile iron with a liner code above 0 gets a liner thickness. For example,
            ' liner 2 with size code 3 gives 1000 times DuctileIron_Liner_Double_WT(2). Both tests
            ' are always evaluated, because And does not short-circuit.
            If ((mSelectedMaterial_RFIbus = 11) And (mSelectedLiner_RFIbus > 0)) Then
                Active_LWT_BaseUnits = 1000.0F * Active_LWT_Array(mSelectedNominalSize_RFIbus - 1)
            End If
        Else
            ' With no size chosen the base values are 1000 for OD, 100 for wall thickness and 0
            ' for the liner, whatever the material.
            Active_OD_BaseUnits = 1000.0F
            Active_WT_BaseUnits = 100.0F
            Active_LWT_BaseUnits = 0.0F
        End If

    End Sub

End Class

''' <summary>
''' Plain holder for a site's setup: unit codes as integers plus the first and last measurement
''' times and a measurement count.
''' </summary>
Public Class MeterSetupStructure
    Public SiteName As String
    Public FlowUnits As Integer
    Public TotalizerUnits As Integer
    Public EntryUnits As Integer

    Public FirstMeasurement As Date
    Public LastMeasurement As Date
    Public CountsMeasurement As Integer

End Class

Public Class WaveSignalStructure
    ''' <summary>
    ''' A bound of 1 gives two elements per array, indices 0 and 1.
    ''' </summary>
    Public WaveUp(1) As Integer
    Public WaveDown(1) As Integer
    Public Span As Double = 0
    Public Phase As Double = 0
    Public Timestamp As Long = 0
    ''' <summary>
    ''' Starts as WaveformContents.None and a zero timestamp until a waveform is stored.
    ''' </summary>
    Public Contents As WaveformContents = WaveformContents.None
    ''' <summary>
    ''' The current and previous monitor selections are kept side by side.
    ''' </summary>
    Public MonitorType As MONITOR_WAVEFORM_SELECTTYPE
    Public MonitorTypePrevious As MONITOR_WAVEFORM_SELECTTYPE

End Class


''' <summary>
''' One set of flow readings, each field starting at zero.
''' </summary>
Public Class FlowDataStructure

    Public fDeltaT As Single = 0.0
    Public fFilteredDeltaT As Single = 0.0
    Public fFlowRate As Single = 0.0
    Public fSignalStrength As Single = 0.0
    ''' <summary>
    ''' The totals are unsigned 32-bit, so they hold 0 to 4294967295 and cannot go negative;
    ''' positive and negative totals are kept in separate fields.
    ''' </summary>
    Public ulTotalFlow As UInteger = 0
    Public ulTotalPositiveFlow As UInteger = 0
    Public ulTotalNegativeFlow As UInteger = 0
    Public fFlowVelocity As Single = 0.0
    Public fSignalTravelTime As Single = 0.0
    Public fFluidSoundSpeed As Single = 0.0
    Public ulSumFilteredDeltaT As UInteger = 0
    Public ulErrorMask As UInteger = 0
    Public Timestamp As Long = 0

End Class
