' Formats a decimal inch value to the nearest 1/32 fraction, reads a spacing value from a bus
' message, keeps the pipe-table combo boxes and the pipe and liner fields that depend on them
' consistent, runs a step-by-step guided wizard over settings, and stores the user's entry-unit
' choice as marker files. PipeTable_SelectionChanges first refreshes the enable states through
' PipeTable_GUIStates, then resets the selections below the changed combo on ScheduleHelper,
' recalculates, and pushes the new lists and values into the settings. AddNextToWizard fills
' parallel arrays indexed by step. StartWizard, AdvanceNextWizard and EndWizard move
' mWizardCurrentShow and mWizardPrevShow through those arrays, and SetWizardToCurrent shows each
' step. The entry units are read and written as marker files in one fixed state folder.
Imports CgosClr
Imports CGC_ProgressBar
Imports MultiLanguageStructures

Partial Public Class FlowmeterSettings
#Region "Declares"
#End Region

#Region "Handle the display items"

    ''' <summary>
    ''' Splits the value into whole inches and a remainder, rounds the remainder to 32nds, and
    ''' reduces the fraction. For example, 2.40 gives 2 and 0.40, and 0.40 × 32 = 12.8 rounds to 13,
    ''' so the result is "2--13/32''". For 1.99, the remainder 0.99 × 32 = 31.68 rounds to 32, which
    ''' carries into the whole part and gives "2''". For negative input, Floor moves the whole part
    ''' down: -0.5 gives -1 plus 16/32, so the result is "-1--1/2''".
    ''' </summary>
    Public Function FormatInchesDecimalToFractions(ByVal Inches As Single) As String
        Dim mathVar As Decimal
        Dim div32 As Short

        ' Floor, not truncation, so the remainder is always in [0, 1). Converting a value outside
        ' the Short range to Short throws OverflowException.
        Dim numUnits As Short = CType(System.Math.Floor(CDec(Inches)), Short)
        mathVar = CType((Inches - CType(numUnits, Decimal)), Decimal)

        '    .00 0
        '    .03125  1
        '    .0625   2
        '    .09375  3
        '    .125    4 
        '    .15625  5
        '    .1875   6
        '    .21875  7
        '    .25     8
        '    .28125  9
        '    .3125   10
        '    .34375  11
        '    .375    12 
        '    .40625  13
        '    .4375   14
        '    .46875  15
        '    .5      16
        '    .53125  17
        '    .5625   18
        '    .59375  19
        '    .625    20
        '    .65625  21
        '    .6875   22
        '    .71875  23
        '    .75     24
        '    .78125  25
        '    .8125   26
        '    .84375  27
        '    .875    28
        '    .90625  29
        '    .9375   30
        '    .96875  31

        div32 = CType(System.Math.Round(CDec(mathVar * 32), 0), Short)

        ' The Select groups each count of 32nds by the largest power of two that divides it, which
        ' reduces the fraction to lowest terms. For example, 12 is divisible by 4 but not 8, so it
        ' becomes 3/8, and 24 becomes 3/4. The divisions are exact, so Round only converts the
        ' result to an integer.
        Dim denom As Short
        Dim numer As Short
        Select Case div32
            Case 1, 3, 5, 7, 9, 11, 13, 15, 17, 19, 21, 23, 25, 27, 29, 31
                numer = div32 : denom = 32
            Case 2, 6, 10, 14, 18, 22, 26, 30
                numer = CType(System.Math.Round(div32 / 2, 0), Short) : denom = 16
            Case 4, 12, 20, 28
                numer = CType(System.Math.Round(div32 / 4, 0), Short) : denom = 8
            Case 8, 24
                numer = CType(System.Math.Round(div32 / 8, 0), Short) : denom = 4
            Case 16
                numer = CType(System.Math.Round(div32 / 16, 0), Short) : denom = 2
            ' A zero remainder leaves denom at 0, which marks a whole number for the formatting
            ' below.
            Case 0
                numer = 0 : denom = 0
            ' 32 occurs only when the remainder is at least 31.5/32 and rounds up to a full inch,
            ' so the inch is added to the whole part.
            Case 32
                numUnits = CType(numUnits + 1, Short)
                numer = 0 : denom = 0
        End Select

        ' A denominator of 0 means there is no fraction part. Str puts a leading space before
        ' non-negative numbers, and Trim removes it. The whole and fraction parts are joined by
        ' "--", and two apostrophes form the inch mark.
        If denom > 0 Then
            Return Str(numUnits).Trim & "--" & Str(numer).Trim & "/" & Str(denom).Trim & "''"
        Else
            Return Str(numUnits).Trim & "''"
        End If
    End Function

    ''' <summary>
    ''' Builds a string from the received characters and parses it with Val, which reads only the
    ''' leading numeric part and gives 0 if there is none. The result is divided by 1000, so "12500"
    ''' becomes 12.5.
    ''' </summary>
    Public Function ReadSpacingFromDSPMsg(ByVal Msg As clsSYMEDORBusMessage) As Single
        ReadSpacingFromDSPMsg = CSng(Val(New String(Msg.SYMEDORRxDataChars))) / 1000
    End Function

    ''' <summary>
    ''' Runs the pipe-table cascade for whichever combo changed, in the order material, schedule,
    ''' nominal size, liner. Each level resets the helper's selections below it, applies the new GUI
    ''' index, calls CalculateSchedules, and then reloads the dependent combo lists or forces the
    ''' dependent setting values. A negative selected index means nothing is selected, and that
    ''' branch does nothing.
    ''' </summary>
    Public Sub PipeTable_SelectionChanges(ByVal whochanged As PipeSchedules_GUIChanges)
        Dim ind As Integer
        Dim indWT As Integer

        Dim indLine As Integer
        Dim indOD As Integer

        ' With no screen, the whole method is skipped, including the entry-unit update.
        If Me.PortableScreen Is Nothing Then
            'if the screen isn't loaded yet, nothing to do
        Else
            ' The entry units come from the current entry-units setting. They are handed to the
            ' helper before any recalculation below.
            ComboInits.ScheduleHelper.SetEntryUnits(CType(Me.GetSettingBase_ListVal(ParameterEnum.RFIBUS_PARAM_UNITS_ENTRY), RFIbus_EntryUnits))

            ' Enable and disable states are applied from the combo indices as they are now, before
            ' this cascade changes lists or values.
            Me.PipeTable_GUIStates()

            'change the data based on the value
            Select Case whochanged
                Case PipeSchedules_GUIChanges.ChangeduiMaterial '
                    If 0 <= Me.PortableScreen.tcmbo_PipeTable_Material.TSelectedIndex Then
                        'established what is now the SelectedSchedule
                        'CalculateSchedules, to get the list of schedules available
                        ComboInits.ScheduleHelper.mSelectedSchedule_RFIbus = 0
                        ' Schedule and nominal size reset to 0, while liner resets to 1. The
                        ' resets happen before the new material is applied and CalculateSchedules
                        ' runs.
                        ComboInits.ScheduleHelper.mSelectedNominalSize_RFIbus = 0
                        ComboInits.ScheduleHelper.mSelectedLiner_RFIbus = 1
                        ComboInits.ScheduleHelper.SetMaterial_asGUI(Me.PortableScreen.tcmbo_PipeTable_Material.TSelectedIndex)

                        ComboInits.ScheduleHelper.CalculateSchedules()

                        'fix the sched, nominal, and liner lists to match the new availabilies
                        Me.UpdateItem(ParameterEnum.RFIBUS_PARAM_PIPETABLE_SCHEDULE, ComboInits.ScheduleHelper.mlccc_Active_ScheduledSchedules, True, SettingsUnits_Base.None, 0, SettingsUnits_Entry.None, 0)
                        ' The nominal size and liner lists are rebuilt from the recalculated
                        ' helper lists. Captions follow the active schedule and nominal size.
                        Me.UpdateItem(ParameterEnum.RFIBUS_PARAM_PIPETABLE_NOMINAL, ComboInits.ScheduleHelper.mlccc_Active_NominalSizes, True, SettingsUnits_Base.None, 0, SettingsUnits_Entry.None, 0)
                        Me.UpdateItem(ParameterEnum.RFIBUS_PARAM_PIPETABLE_LINER_SCHEDULE, ComboInits.ScheduleHelper.mlccc_DefaultLiner, True, SettingsUnits_Base.None, 0, SettingsUnits_Entry.None, 0)

                        Me.UpdateItem_Caption(ParameterEnum.RFIBUS_PARAM_PIPETABLE_SCHEDULE, ComboInits.ScheduleHelper.mlCap_Active_Schedule_Caption)
                        Me.UpdateItem_Caption(ParameterEnum.RFIBUS_PARAM_PIPETABLE_NOMINAL, ComboInits.ScheduleHelper.mlCap_Active_NominalSize_Caption)

                        ' Index 0 is the ALL filter, so the pipe-material setting is forced only
                        ' when a specific material is chosen.
                        If 0 < Me.PortableScreen.tcmbo_PipeTable_Material.TSelectedIndex Then 'NOTE: 'ALL filter uses no value
                            ind = SafeFindIndex(ParameterEnum.RFIBUS_PARAM_PIPE_MATERIAL)
                            Me.m_clsSettingArray(ind).ForceLoadGUIValue_BaseUnits(ComboInits.ScheduleHelper.mSelectedMaterial_RFIbus)
                        End If

                    Else
                        'no value selected.  Do nothing.
                    End If
                    '''''''''''''''''''''''''''''''''''''''''''
                    '''''''''''''''''''''''''''''''''''''''''''
                    '''''''''''''''''''''''''''''''''''''''''''
                Case PipeSchedules_GUIChanges.ChangeduiSchedule

                    ' Choosing a schedule keeps the material, resets nominal size to 0 and liner
                    ' to 1, and then rebuilds the nominal size and liner lists.
                    If 0 <= Me.PortableScreen.tcmbo_PipeTable_Schedule.TSelectedIndex Then
                        'established what is now the SelectedNominalSize
                        'CalculateSchedules, to get the list of schedules available
                        ComboInits.ScheduleHelper.mSelectedNominalSize_RFIbus = 0
                        ComboInits.ScheduleHelper.mSelectedLiner_RFIbus = 1
                        ComboInits.ScheduleHelper.SetSchedule_asGUI(Me.PortableScreen.tcmbo_PipeTable_Schedule.TSelectedIndex)

                        ComboInits.ScheduleHelper.CalculateSchedules()

                        'fix the list to match the new availabilies
                        Me.UpdateItem(ParameterEnum.RFIBUS_PARAM_PIPETABLE_NOMINAL, ComboInits.ScheduleHelper.mlccc_Active_NominalSizes, True, SettingsUnits_Base.None, 0, SettingsUnits_Entry.None, 0)
                        Me.UpdateItem(ParameterEnum.RFIBUS_PARAM_PIPETABLE_LINER_SCHEDULE, ComboInits.ScheduleHelper.mlccc_DefaultLiner, True, SettingsUnits_Base.None, 0, SettingsUnits_Entry.None, 0)
                        Me.UpdateItem_Caption(ParameterEnum.RFIBUS_PARAM_PIPETABLE_NOMINAL, ComboInits.ScheduleHelper.mlCap_Active_NominalSize_Caption)
                    Else
                    End If

                    '''''''''''''''''''''''''''''''''''''''''''
                    '''''''''''''''''''''''''''''''''''''''''''
                    '''''''''''''''''''''''''''''''''''''''''''
                Case PipeSchedules_GUIChanges.ChangeduiNominalSize
                    'NOTE: no need to disable ID box, because it's always disabled

                    If 0 <= Me.PortableScreen.tcmbo_PipeTable_NominalSize.TSelectedIndex Then
                        ' Choosing a nominal size keeps the material and schedule and resets only
                        ' the liner to 1 before recalculating.
                        ComboInits.ScheduleHelper.mSelectedLiner_RFIbus = 1
                        ComboInits.ScheduleHelper.SetNominalSize_asGUI(Me.PortableScreen.tcmbo_PipeTable_NominalSize.TSelectedIndex)

                        ComboInits.ScheduleHelper.CalculateSchedules()

                        ' The count of English entries decides whether there is a choice. With one
                        ' entry or none, the liner combo is disabled and its current list is left
                        ' as it is.
                        If ComboInits.ScheduleHelper.mlccc_Active_LinerTypes.En.Length > 1 Then
                            'the user can choose between a liner schedule.  Enable the combobox
                            Me.UpdateItem(ParameterEnum.RFIBUS_PARAM_PIPETABLE_LINER_SCHEDULE, ComboInits.ScheduleHelper.mlccc_Active_LinerTypes, True, SettingsUnits_Base.None, 0, SettingsUnits_Entry.None, 0)
                        Else
                            'the user cannot choose between different liners. Don't enable the combobox, but set it to the choice forced when a nominal size was selected
                            Me.PortableScreen.tcmbo_PipeTable_LinerSchedule.Enabled = False
                        End If

                        ' OD and wall thickness are forced from the table only when a specific
                        ' material is chosen, not under the ALL filter.
                        If 0 < Me.PortableScreen.tcmbo_PipeTable_Material.TSelectedIndex Then

                            indOD = SafeFindIndex(ParameterEnum.RFIBUS_PARAM_PIPE_OD)
                            Me.m_clsSettingArray(indOD).ForceLoadGUIValue_BaseUnits(ComboInits.ScheduleHelper.Active_OD_BaseUnits)

                            indWT = SafeFindIndex(ParameterEnum.RFIBUS_PARAM_PIPE_WALLTHICKNESS)
                            Me.m_clsSettingArray(indWT).ForceLoadGUIValue_BaseUnits(ComboInits.ScheduleHelper.Active_WT_BaseUnits)

                        End If

                    Else
                    End If

                    '''''''''''''''''''''''''''''''''''''''''''
                    '''''''''''''''''''''''''''''''''''''''''''
                    '''''''''''''''''''''''''''''''''''''''''''
                Case PipeSchedules_GUIChanges.ChangeduiLiner

                    ' The liner wall thickness is always loaded from the table. The liner material
                    ' becomes Mortar under a specific material and None under the ALL filter.
                    If 0 <= Me.PortableScreen.tcmbo_PipeTable_LinerSchedule.TSelectedIndex Then
                        ComboInits.ScheduleHelper.SetLiner_asGUI(Me.PortableScreen.tcmbo_PipeTable_LinerSchedule.TSelectedIndex)

                        ComboInits.ScheduleHelper.CalculateSchedules()

                        indLine = SafeFindIndex(ParameterEnum.RFIBUS_PARAM_LINER_WALLTHICKNESS)
                        Me.m_clsSettingArray(indLine).ForceLoadGUIValue_BaseUnits(ComboInits.ScheduleHelper.Active_LWT_BaseUnits)

                        If 0 < Me.PortableScreen.tcmbo_PipeTable_Material.TSelectedIndex Then
                            'use a valid liner material
                            ind = SafeFindIndex(ParameterEnum.RFIBUS_PARAM_LINER_MATERIAL)
                            Me.m_clsSettingArray(ind).ForceLoadGUIValue_BaseUnits(RFIbus_LinerMaterial.LinerMaterial_Mortar)
                        Else
                            ind = SafeFindIndex(ParameterEnum.RFIBUS_PARAM_LINER_MATERIAL)
                            Me.m_clsSettingArray(ind).ForceLoadGUIValue_BaseUnits(RFIbus_LinerMaterial.LinerMaterial_None)
                        End If

                    End If
                    '''''''''''''''''''''''''''''''''''''''''''
                    '''''''''''''''''''''''''''''''''''''''''''
                    '''''''''''''''''''''''''''''''''''''''''''
            End Select

        End If
    End Sub
    ''' <summary>
    ''' Walks the four pipe-table combos from material down to liner. The first combo found at index
    ''' 0 (ALL) has every combo below it reset to 0 and disabled. For example, with material chosen
    ''' and schedule at ALL, nominal size and liner are disabled, pipe material is disabled, and
    ''' diameter, walls and liner material stay editable. Only with all four chosen are all five
    ''' manual pipe and liner fields disabled.
    ''' </summary>
    Public Sub PipeTable_GUIStates()
        'this function sets teh enable/disable states of the GUI
        'dependent on what is selected in the pipe table seciton only

        If Me.PortableScreen Is Nothing Then
            'if the screen isn't loaded yet, nothing to do
        Else

            ' With material at ALL, every manual field stays editable, including pipe material.
            If 0 = Me.PortableScreen.tcmbo_PipeTable_Material.TSelectedIndex Then
                'user has selected ALL filter, so make selection selection puts the other wells into automatic mode
                Me.PortableScreen.tcmbo_PipeTable_Schedule.TSelectedIndex = 0 : Me.PortableScreen.tcmbo_PipeTable_Schedule.Enabled = False
                Me.PortableScreen.tcmbo_PipeTable_NominalSize.TSelectedIndex = 0 : Me.PortableScreen.tcmbo_PipeTable_NominalSize.Enabled = False
                Me.PortableScreen.tcmbo_PipeTable_LinerSchedule.TSelectedIndex = 0 : Me.PortableScreen.tcmbo_PipeTable_LinerSchedule.Enabled = False

                Me.PortableScreen.tcmbo_Pipe_Material.Enabled = True
                Me.PortableScreen.tnud_Pipe_Diameter.Enabled = True
                Me.PortableScreen.tnud_Pipe_Wall.Enabled = True
                Me.PortableScreen.tcmbo_Liner_Material.Enabled = True
                Me.PortableScreen.tnud_Liner_Wall.Enabled = True
            Else
                Me.PortableScreen.tcmbo_PipeTable_Schedule.Enabled = True
                If 0 = Me.PortableScreen.tcmbo_PipeTable_Schedule.TSelectedIndex Then
                    'user has selected ALL filter, so make selection selection puts the other wells into automatic mode
                    Me.PortableScreen.tcmbo_PipeTable_NominalSize.TSelectedIndex = 0 : Me.PortableScreen.tcmbo_PipeTable_NominalSize.Enabled = False
                    Me.PortableScreen.tcmbo_PipeTable_LinerSchedule.TSelectedIndex = 0 : Me.PortableScreen.tcmbo_PipeTable_LinerSchedule.Enabled = False

                    Me.PortableScreen.tcmbo_Pipe_Material.Enabled = False
                    Me.PortableScreen.tnud_Pipe_Diameter.Enabled = True
                    Me.PortableScreen.tnud_Pipe_Wall.Enabled = True
                    Me.PortableScreen.tcmbo_Liner_Material.Enabled = True
                    Me.PortableScreen.tnud_Liner_Wall.Enabled = True
                Else
                    Me.PortableScreen.tcmbo_PipeTable_NominalSize.Enabled = True
                    If 0 = Me.PortableScreen.tcmbo_PipeTable_NominalSize.TSelectedIndex Then
                        'user has selected ALL filter, so make selection selection puts the other wells into automatic mode
                        Me.PortableScreen.tcmbo_PipeTable_LinerSchedule.TSelectedIndex = 0 : Me.PortableScreen.tcmbo_PipeTable_LinerSchedule.Enabled = False

                        Me.PortableScreen.tcmbo_Pipe_Material.Enabled = False
                        Me.PortableScreen.tnud_Pipe_Diameter.Enabled = True
                        Me.PortableScreen.tnud_Pipe_Wall.Enabled = True
                        Me.PortableScreen.tcmbo_Liner_Material.Enabled = True
                        Me.PortableScreen.tnud_Liner_Wall.Enabled = True
                    Else
                        Me.PortableScreen.tcmbo_PipeTable_LinerSchedule.Enabled = True
                        ' With liner at ALL, the pipe fields come from the table and are locked,
                        ' while the liner fields stay editable.
                        If 0 = Me.PortableScreen.tcmbo_PipeTable_LinerSchedule.TSelectedIndex Then
                            'user has selected ALL filter, so make selection selection puts the other wells into automatic mode

                            Me.PortableScreen.tcmbo_Pipe_Material.Enabled = False
                            Me.PortableScreen.tnud_Pipe_Diameter.Enabled = False
                            Me.PortableScreen.tnud_Pipe_Wall.Enabled = False

                            Me.PortableScreen.tcmbo_Liner_Material.Enabled = True
                            Me.PortableScreen.tnud_Liner_Wall.Enabled = True
                        Else
                            Me.PortableScreen.tcmbo_Pipe_Material.Enabled = False
                            Me.PortableScreen.tnud_Pipe_Diameter.Enabled = False
                            Me.PortableScreen.tnud_Pipe_Wall.Enabled = False

                            Me.PortableScreen.tcmbo_Liner_Material.Enabled = False : Me.PortableScreen.tnud_Liner_Wall.Enabled = False
                        End If
                    End If
                End If
            End If


        End If

    End Sub

#End Region

#Region "Guided Wizard"

    ''' <summary>
    ''' Appends one wizard step across five parallel arrays. The count is raised first and the step
    ''' is stored at count - 1, while each array is resized to upper bound count, which always
    ''' leaves one spare slot. On the first call the arrays are Nothing and are sized to 1, which
    ''' gives two slots with the step at 0. On a third call the count is 3, the arrays are resized
    ''' to (3), and the step is stored at index 2.
    ''' </summary>
    Public Sub AddNextToWizard(ByVal ParamNumber As ParameterEnum, ByVal MainTabPage As Integer, ByVal SubTabPage As Integer, ByVal HelpMLString As MultiLanguageString)
        Dim ind As Integer

        ' The setting's position in m_clsSettingArray is stored for the step. The wizard routines
        ' skip a negative position.
        ind = SafeFindIndex(ParamNumber)

        mWizardTotalCount = mWizardTotalCount + 1

        If mWizardLookup Is Nothing Then
            ReDim Preserve mWizardParam(1)
            ReDim Preserve mWizardLookup(1)

            ReDim Preserve mWizardMainPageLookup(1)
            ReDim Preserve mWizardSubPageLookup(1)

            ReDim Preserve mWizardHelpMLString(1)
        Else
            ReDim Preserve mWizardParam(mWizardTotalCount)
            ReDim Preserve mWizardLookup(mWizardTotalCount)

            ReDim Preserve mWizardMainPageLookup(mWizardTotalCount)
            ReDim Preserve mWizardSubPageLookup(mWizardTotalCount)

            ReDim Preserve mWizardHelpMLString(mWizardTotalCount)
        End If

        mWizardParam(mWizardTotalCount - 1) = ParamNumber
        mWizardLookup(mWizardTotalCount - 1) = ind

        mWizardMainPageLookup(mWizardTotalCount - 1) = MainTabPage
        mWizardSubPageLookup(mWizardTotalCount - 1) = SubTabPage

        mWizardHelpMLString(mWizardTotalCount - 1) = HelpMLString
    End Sub

    ''' <summary>
    ''' Wraps a plain help string so it can use the multi-language overload. Only the English field
    ''' is filled in.
    ''' </summary>
    Public Sub AddNextToWizard(ByVal ParamNumber As ParameterEnum, ByVal MainTabPage As Integer, ByVal SubTabPage As Integer, ByVal HelpString As String)
        'hack to allow older version to occur
        Dim hack As New MultiLanguageString

        hack.En = HelpString

        Me.AddNextToWizard(ParamNumber, MainTabPage, SubTabPage, hack)
    End Sub

    ''' <summary>
    ''' At least one AddNextToWizard call must come first, because SetWizardToCurrent reads step 0
    ''' from the arrays. A previous step of -1 means there is no highlight to clear.
    ''' </summary>
    Public Sub StartWizard()
        mWizardCurrentShow = 0
        mWizardPrevShow = -1
        SetWizardToCurrent()
    End Sub

    ''' <summary>
    ''' Clears the highlight of both the previous and the current step, sets both indexes to -1 so
    ''' later calls see no active step, and restores the start button and status text.
    ''' </summary>
    Public Sub EndWizard()

        If mWizardPrevShow >= 0 Then
            If mWizardLookup(mWizardPrevShow) >= 0 Then
                Me.m_clsSettingArray(mWizardLookup(mWizardPrevShow)).ClearSettingCurrentWizard()
            Else
            End If
        Else

        End If
        ' When called from AdvanceNextWizard after the last step, mWizardCurrentShow equals
        ' mWizardTotalCount. The spare slot added by AddNextToWizard keeps that index within the
        ' array.
        If mWizardCurrentShow >= 0 Then
            If mWizardLookup(mWizardCurrentShow) >= 0 Then
                Me.m_clsSettingArray(mWizardLookup(mWizardCurrentShow)).ClearSettingCurrentWizard()
            Else
            End If
        Else
        End If

        mWizardCurrentShow = -1
        mWizardPrevShow = -1

        Me.PortableScreen.StatusBar1.cbtnWizard_ModeStartStop.Text = Me.ComboInits.p_mlstr_Wizard_BeginWizard
        Me.PortableScreen.StatusBar1.StatusBar_WizardText.Text = Me.ComboInits.p_mlstr_Wizard_BeginWizardButton
    End Sub

    ''' <summary>
    ''' Moves one step forward and keeps the old step so its highlight can be cleared. With 3 steps,
    ''' advancing from step 2 gives 3, which is not below 3, so the screen goes home and the wizard
    ''' ends.
    ''' </summary>
    Public Sub AdvanceNextWizard()

        mWizardPrevShow = mWizardCurrentShow
        mWizardCurrentShow = mWizardCurrentShow + 1

        If mWizardTotalCount > mWizardCurrentShow Then
            SetWizardToCurrent()
            Me.PortableScreen.StatusBar1.cbtnWizard_ModeStartStop.Text = Me.ComboInits.p_mlstr_Wizard_Next
        Else
            Me.PortableScreen.NavHome()
            EndWizard()
        End If

    End Sub

    ''' <summary>
    ''' Clears the previous step's highlight, highlights the current step's setting, selects the
    ''' step's main tab and then the sub-tab inside it, and writes "Step n of total" in the chosen
    ''' language. The step number is one-based, so step index 0 of 5 shows "Step 1 of 5: ...".
    ''' </summary>
    Private Sub SetWizardToCurrent()
        Dim HelpString As String

        ' The clear and highlight calls run only when the stored lookup is greater than 0.
        ' Otherwise the Select on the parameter is reached, and its SITE_NAME case has no action.
        If mWizardPrevShow >= 0 Then
            'Hide the info from the previous one
            If mWizardLookup(mWizardPrevShow) > 0 Then
                Me.m_clsSettingArray(mWizardLookup(mWizardPrevShow)).ClearSettingCurrentWizard()
            Else
                Select Case mWizardParam(mWizardPrevShow)
                    Case ParameterEnum.RFIBUS_PARAM_SITE_NAME

                End Select
            End If
        End If

        If mWizardCurrentShow >= 0 Then
            'Show the next one's info
            If mWizardLookup(mWizardCurrentShow) > 0 Then
                Me.m_clsSettingArray(mWizardLookup(mWizardCurrentShow)).MakeSettingCurrentWizard()
            Else

                Select Case mWizardParam(mWizardCurrentShow)
                    Case ParameterEnum.RFIBUS_PARAM_SITE_NAME

                End Select
            End If
        Else
        End If

        ' StartWizard and AdvanceNextWizard call this only with mWizardCurrentShow between 0 and
        ' mWizardTotalCount - 1, so these reads are in range. A main page outside 0 to 7 changes
        ' no sub-tab.
        Me.PortableScreen.Main_TabControl.SelectedIndex = mWizardMainPageLookup(mWizardCurrentShow)
        Select Case mWizardMainPageLookup(mWizardCurrentShow)
            Case 0 : Me.PortableScreen.Display_CTabControl.SelectedIndex = mWizardSubPageLookup(mWizardCurrentShow)
            Case 1 : Me.PortableScreen.Site_CTabControl.SelectedIndex = mWizardSubPageLookup(mWizardCurrentShow)
            Case 2 : Me.PortableScreen.Meter_CTabControl.SelectedIndex = mWizardSubPageLookup(mWizardCurrentShow)
            Case 3 : Me.PortableScreen.Log_CTabControl.SelectedIndex = mWizardSubPageLookup(mWizardCurrentShow)
            Case 4 : Me.PortableScreen.IO_CTabControl.SelectedIndex = mWizardSubPageLookup(mWizardCurrentShow)
            Case 5 : Me.PortableScreen.Advanced_CTabControl.SelectedIndex = mWizardSubPageLookup(mWizardCurrentShow)
            Case 6 : Me.PortableScreen.Cal_CTabControl.SelectedIndex = mWizardSubPageLookup(mWizardCurrentShow)
            Case 7 : Me.PortableScreen.System_CTabControl.SelectedIndex = mWizardSubPageLookup(mWizardCurrentShow)

        End Select

        HelpString = ""

        ' The shared language setting picks which field of the step's help text is shown. Any
        ' language not listed falls back to English.
        Select Case FlowmeterSetting.mLanguage
            Case UserLanguage.German
                Me.PortableScreen.StatusBar1.StatusBar_WizardText.Text = "Schritt " + (mWizardCurrentShow + 1).ToString + " von " + mWizardTotalCount.ToString + ": " + mWizardHelpMLString(mWizardCurrentShow).De
            Case UserLanguage.French
                Me.PortableScreen.StatusBar1.StatusBar_WizardText.Text = "Étape " + (mWizardCurrentShow + 1).ToString + " sur " + mWizardTotalCount.ToString + ": " + mWizardHelpMLString(mWizardCurrentShow).Fr
            Case UserLanguage.Spanish
                Me.PortableScreen.StatusBar1.StatusBar_WizardText.Text = "Paso " + (mWizardCurrentShow + 1).ToString + " de " + mWizardTotalCount.ToString + ": " + mWizardHelpMLString(mWizardCurrentShow).Sp
            Case UserLanguage.Japanese
                Me.PortableScreen.StatusBar1.StatusBar_WizardText.Text = "音程 " + (mWizardCurrentShow + 1).ToString + " 最終段階 " + mWizardTotalCount.ToString + ": " + mWizardHelpMLString(mWizardCurrentShow).Jp
            Case UserLanguage.Russian
                Me.PortableScreen.StatusBar1.StatusBar_WizardText.Text = "Шаг " + (mWizardCurrentShow + 1).ToString + " из " + mWizardTotalCount.ToString + " : " + mWizardHelpMLString(mWizardCurrentShow).Ru
            Case UserLanguage.Chinese_Simplified
                Me.PortableScreen.StatusBar1.StatusBar_WizardText.Text = "步骤 " + (mWizardCurrentShow + 1).ToString + " / " + mWizardTotalCount.ToString + " : " + mWizardHelpMLString(mWizardCurrentShow).Cs
            Case UserLanguage.Korean
                Me.PortableScreen.StatusBar1.StatusBar_WizardText.Text = "단계 " + (mWizardCurrentShow + 1).ToString + " / " + mWizardTotalCount.ToString + " : " + mWizardHelpMLString(mWizardCurrentShow).Kr
            Case UserLanguage.Portuguese_Brazillian
                Me.PortableScreen.StatusBar1.StatusBar_WizardText.Text = "Etapa " + (mWizardCurrentShow + 1).ToString + " de " + mWizardTotalCount.ToString + ": " + mWizardHelpMLString(mWizardCurrentShow).Pg
            Case UserLanguage.Italian
                Me.PortableScreen.StatusBar1.StatusBar_WizardText.Text = "Passo " + (mWizardCurrentShow + 1).ToString + " di " + mWizardTotalCount.ToString + ": " + mWizardHelpMLString(mWizardCurrentShow).It
            Case UserLanguage.Dutch
                Me.PortableScreen.StatusBar1.StatusBar_WizardText.Text = "Stap " + (mWizardCurrentShow + 1).ToString + " van " + mWizardTotalCount.ToString + ": " + mWizardHelpMLString(mWizardCurrentShow).Du
            Case UserLanguage.Norwegian
                Me.PortableScreen.StatusBar1.StatusBar_WizardText.Text = "Trinn " + (mWizardCurrentShow + 1).ToString + " av " + mWizardTotalCount.ToString + ": " + mWizardHelpMLString(mWizardCurrentShow).Nw
            Case UserLanguage.Swedish
                Me.PortableScreen.StatusBar1.StatusBar_WizardText.Text = "Steg " + (mWizardCurrentShow + 1).ToString + " av " + mWizardTotalCount.ToString + ": " + mWizardHelpMLString(mWizardCurrentShow).Sw
            Case UserLanguage.Polish
                Me.PortableScreen.StatusBar1.StatusBar_WizardText.Text = "Krok " + (mWizardCurrentShow + 1).ToString + " z " + mWizardTotalCount.ToString + ": " + mWizardHelpMLString(mWizardCurrentShow).Pl

            Case Else
                Me.PortableScreen.StatusBar1.StatusBar_WizardText.Text = "Step " + (mWizardCurrentShow + 1).ToString + " of " + mWizardTotalCount.ToString + ": " + mWizardHelpMLString(mWizardCurrentShow).En

        End Select
    End Sub



#End Region

#Region "Saved User Entry Units"
    ''' <summary>
    ''' Reads the entry units from marker files in a fixed state folder. If the folder is missing or
    ''' neither file exists, the result is English. A metric file alone gives Metric. If both files
    ''' exist, the metric file is deleted and English wins.
    ''' </summary>
    Public Function FindSavedUserEntryUnits() As SettingsUnits_EntryType
        Dim CurrentSettings As SettingsUnits_EntryType
        CurrentSettings = SettingsUnits_EntryType.English

        Dim indir As New System.IO.DirectoryInfo("D:\Flowmeter\state")

        If indir.Exists Then
            Dim eng As New System.IO.FileInfo(System.IO.Path.Combine(indir.FullName, "eng_units.inf"))
            If eng.Exists Then
                CurrentSettings = SettingsUnits_EntryType.English
            End If

            Dim met As New System.IO.FileInfo(System.IO.Path.Combine(indir.FullName, "met_units.inf"))
            If eng.Exists And met.Exists Then
                met.Delete()
                ' FileInfo caches its Exists state, so Refresh is needed for the check below to
                ' see the deletion.
                met.Refresh()
            End If

            If met.Exists Then
                CurrentSettings = SettingsUnits_EntryType.Metric
            End If
            If Not eng.Exists And Not met.Exists Then
                'default to English
                CurrentSettings = SettingsUnits_EntryType.English
            End If
        End If

        Return CurrentSettings
    End Function

    ''' <summary>
    ''' Deletes whichever marker file does not match the requested units and creates the matching
    ''' file if it is absent. A unit type that is neither English nor Metric deletes both files and
    ''' creates none. Nothing happens if the state folder is missing.
    ''' </summary>
    Public Shared Sub UserEntryUnits_ChangeINFFile(ByVal pEntryUnits As SettingsUnits_EntryType)
        Dim indir As New System.IO.DirectoryInfo("D:\Flowmeter\state")

        If indir.Exists Then
            Dim eng As New System.IO.FileInfo(System.IO.Path.Combine(indir.FullName, "eng_units.inf"))
            If eng.Exists And pEntryUnits <> SettingsUnits_EntryType.English Then
                'to convert back to metric
                eng.Delete()
            End If
            Dim met As New System.IO.FileInfo(System.IO.Path.Combine(indir.FullName, "met_units.inf"))
            If met.Exists And pEntryUnits <> SettingsUnits_EntryType.Metric Then
                met.Delete()
            End If


            If pEntryUnits = SettingsUnits_EntryType.English And Not eng.Exists Then
                'to convert to English
                Dim tempfile As System.IO.FileStream = eng.Create
                ' Create returns an open stream. Disposing it closes the handle, which leaves an
                ' empty marker file behind.
                tempfile.Dispose()
            End If
            If pEntryUnits = SettingsUnits_EntryType.Metric And Not met.Exists Then
                'to convert back to metric
                Dim tempfile As System.IO.FileStream = met.Create
                tempfile.Dispose()
            End If
        End If
    End Sub
#End Region

End Class
