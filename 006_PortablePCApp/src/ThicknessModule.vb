Public Class ThicknessModule
    Private mGetDataPingPong As Boolean = True
    Private mPk1Value_mInches As Single
    Private mPk2Value_mInches As Single
    Private mPkMValue_mInches As Single
    Private mStoreValue_mInches As Single
    Private mPipeMaterialTypeString As String
    Private mPipeMaterialTypeSYMEDOR As Integer
    Private mPipeOD As Decimal
    Private mEntryUnits As RFIbus_EntryUnits

    Private mRxTxMode As Integer
    'var for toggle action and displaying if auto chosen found wall thickness peak.
    'use Bestvalue code if Bestvalue= PK1 then display crosshairs on PK1 until Bestvalue changes to something 
    'other or it goes back to NONE
    Private mAutoMode As Boolean
    Private mAutoPick As BestValue

    'Zoom level variables
    Private mYOffset As Integer 'Stores the Offset from 0 in count
    Private mYSpan As Integer 'Stores the Span that we are viewing
    Private mYZoomCount As Integer 'Stores the status if the count is zoom further or away
    Private mXOffset As Integer 'Stores the Offset from 0 in count
    Private mXSpan As Integer 'Stores the Span that we are viewing
    Private mXZoomCount As Integer 'Stores the status if the count is zoom further or away

    ''' <summary>
    ''' Zoom state starts at defaults; the X values are replaced when ShowZoomX next runs with the
    ''' real sample count for the mode.
    ''' </summary>
    Private Sub ThicknessModule_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        mYZoomCount = 0
        mYOffset = 0
        mYSpan = 70000
        mXZoomCount = 0
        mXOffset = 512 / 2
        mXSpan = 512
        mRxTxMode = 0
        'Initialize the form with current params
        lbl_Thickness_Title.Text = ScreenForm.commInternalComm.Settings.ComboInits.p_mlcap_THX_ModuleTitle

        'Start to get updated data
        timer_Thickness_GetData.Enabled = True

        'set the display units
        mEntryUnits = ScreenForm.commInternalComm.Settings.GetSettingBase_ListVal(ParameterEnum.RFIBUS_PARAM_UNITS_ENTRY)
        'Start the module in Automatic Mode
        Me.THX_AutomaticMode(True)

        'Set the Pipe Type and Diameter
        cbtn_Thickness_LockHi.Text = ""
        cbtn_Thickness_LockMid.Text = ""
        cbtn_Thickness_LockLo.Text = ""
        If mEntryUnits = RFIbus_EntryUnits.EntryUnits_English Then
            ' mPipeOD is in thousandths of an inch, so 2000 shows as OD=2 in, or 2000 / 1000 *
            ' 25.4 = 50.8 mm.
            lblPipeMaterial.Text = mPipeMaterialTypeString & "  OD=" & ((CSng(mPipeOD)) / 1000).ToString & " in"
        Else
            lblPipeMaterial.Text = mPipeMaterialTypeString & "  OD=" & CSng((CSng(mPipeOD) / 1000) * 25.4).ToString & " mm"
        End If

        'Set refrence Lock to unlock
        tchk_Thickness_ReferenceLock.Checked = 0
        tchk_Thickness_ReferenceLock.LabelText = ScreenForm.commInternalComm.Settings.ComboInits.p_mlcap_THX_SetRefrence

        ' Send the message
        Dim setreflockmsg As New clsSYMEDORBusMessage("L"c, 2064, "i"c, 0.ToString)
        ' The reference lock always starts cleared: the checkbox is unchecked above and the device
        ' is told the same.
        ScreenForm.commInternalComm.AddMessageRequest(setreflockmsg)
    End Sub

    ''' <summary>
    ''' The timer is stopped first so no further monitor requests are queued after the exit message.
    ''' </summary>
    Private Sub Thickness_Quit_ClickButtonArea(ByVal Sender As System.Object, ByVal e As System.EventArgs) Handles cbtn_Thickness_Quit.ClickButtonArea
        'Move into automodesettings
        timer_Thickness_GetData.Enabled = False

        'Tell the internal comm that the module has exited
        Dim exitmsg As New clsSYMEDORBusMessage("L"c, 2062, "i"c, 0.ToString)
        ' Value 0 on parameter 2062 reports that the module has exited; 1 and 2 select automatic
        ' and manual mode.
        ScreenForm.commInternalComm.AddMessageRequest(exitmsg)

        ScreenForm.ExitThicknessMode()
        Me.Close()
    End Sub

    ''' <summary>
    ''' Only a real change of mode clears the stored value and resets the store button text;
    ''' repeated calls keep them. Automatic mode also polls parameter 2063, the same one the mode
    ''' combo writes.
    ''' </summary>
    Private Sub THX_AutomaticMode(ByVal IsAutomatic As Boolean)
        If mAutoMode <> IsAutomatic Then
            mStoreValue_mInches = 0
            If IsAutomatic Then
                cbtn_Thickness_StoreValue.Text = "Waiting For Data"
            Else
                cbtn_Thickness_StoreValue.Text = "Store to Pipe Wall Setting"
            End If
        End If
        mAutoMode = IsAutomatic 'We need to set this as it controls objects created in the GUI_AutomaticMode

        If IsAutomatic Then
            Dim poll As New clsSYMEDORBusMessage("R"c, 2063, "i"c)
            ScreenForm.commInternalComm.AddMessageRequest(poll)
            tcmbo_Thickness_TxRxMode.Enabled = False
            tchk_Thickness_DiffMode.Enabled = False
        Else
            ' Manual mode drops any automatic pick, so incoming readings no longer overwrite the
            ' stored value and the Lock buttons are the only way to set it.
            mAutoPick = BestValue.ManualorNone
            tcmbo_Thickness_TxRxMode.Enabled = True
            tchk_Thickness_DiffMode.Enabled = True
        End If
        GUI_AutomaticMode(mAutoMode)

    End Sub

    ''' <summary>
    ''' Marker indices follow the order the designer adds them to the chart: 0/1 reference line and
    ''' label, 2/3 Pk1, 4/5 Pk2, 6/7 PkM. Reordering the designer annotations breaks every index
    ''' here and in UpdateReadings. This also writes mAutoMode, so a direct call changes the mode
    ''' flag without the bus poll or the store-value reset done in THX_AutomaticMode.
    ''' </summary>
    Private Sub GUI_AutomaticMode(ByVal IsAutomatic As Boolean)
        'Set the zoom characteristic and Values shown to match the Automode status
        'There is a programatic setting and change mode Sub called the GUI can change this value as well
        mAutoMode = IsAutomatic

        If IsAutomatic Then

            tchk_Thickness_DiffMode.Enabled = False
            cbtn_Thickness_LockLo.Enabled = False
            cbtn_Thickness_LockMid.Enabled = False
            cbtn_Thickness_LockHi.Enabled = False
            tcmbo_Thickness_TxRxMode.Enabled = False

            pnl_AutoMode.BackColor = Color.DarkGray
            tchk_Thickness_AutoMode.BackColor = Color.SteelBlue

            'AutoMode is on
            If 0 = mRxTxMode Then
                ' Setting reference annotation for Tubing mode
                mschartThickness.Annotations(0).Visible = False
                mschartThickness.Annotations(1).Visible = False
                ' In mode 0 the reference marker is hidden and PkM is always shown in red,
                ' whatever the automatic pick is.
                mschartThickness.Annotations(6).Visible = True
                mschartThickness.Annotations(7).Visible = True
                mschartThickness.Annotations(6).LineColor = Color.Red
                mschartThickness.Annotations(7).ForeColor = Color.Red
            Else
                ' Setting reference annotation for other modes
                mschartThickness.Annotations(0).Visible = True
                mschartThickness.Annotations(1).Visible = True
                mschartThickness.Annotations(0).LineColor = Color.Red
                mschartThickness.Annotations(1).ForeColor = Color.Red
                If mAutoPick = BestValue.PkM Then
                    mschartThickness.Annotations(6).Visible = True
                    mschartThickness.Annotations(7).Visible = True
                    mschartThickness.Annotations(6).LineColor = Color.White
                    mschartThickness.Annotations(7).ForeColor = Color.White
                Else
                    mschartThickness.Annotations(6).Visible = False
                    mschartThickness.Annotations(7).Visible = False
                End If
            End If

            ' A PkM pick hides the Pk1 and Pk2 markers, the same as when there is no automatic
            ' pick.
            Select Case mAutoPick
                Case BestValue.Pk1
                    mschartThickness.Annotations(2).Visible = True
                    mschartThickness.Annotations(3).Visible = True
                    mschartThickness.Annotations(4).Visible = False
                    mschartThickness.Annotations(5).Visible = False
                Case BestValue.Pk2
                    mschartThickness.Annotations(2).Visible = False
                    mschartThickness.Annotations(3).Visible = False
                    mschartThickness.Annotations(4).Visible = True
                    mschartThickness.Annotations(5).Visible = True
                Case BestValue.PkM, BestValue.ManualorNone
                    mschartThickness.Annotations(2).Visible = False
                    mschartThickness.Annotations(3).Visible = False
                    mschartThickness.Annotations(4).Visible = False
                    mschartThickness.Annotations(5).Visible = False
            End Select
        Else
            tchk_Thickness_DiffMode.Enabled = True
            'Automode must be off
            cbtn_Thickness_LockLo.Enabled = True
            cbtn_Thickness_LockMid.Enabled = True
            cbtn_Thickness_LockHi.Enabled = True
            tcmbo_Thickness_TxRxMode.Enabled = True

            pnl_AutoMode.BackColor = Color.Transparent
            tchk_Thickness_AutoMode.BackColor = Color.Transparent

            mschartThickness.Annotations(0).Visible = True
            mschartThickness.Annotations(1).Visible = True
            mschartThickness.Annotations(2).Visible = True
            mschartThickness.Annotations(3).Visible = True
            mschartThickness.Annotations(4).Visible = True
            mschartThickness.Annotations(5).Visible = True
            mschartThickness.Annotations(6).Visible = True
            mschartThickness.Annotations(7).Visible = True
        End If

        'Hide any graphics that are outside the chart bounds
        If mschartThickness.Annotations(0).X < 1 Then
            ' This block must stay after all the visibility settings above because it overrides
            ' them. It hides any line or label whose X is below 1. That includes markers still at
            ' the designer default X = 0 and peak times under 500 from UpdateReadings.
            mschartThickness.Annotations(0).Visible = False
        End If
        If mschartThickness.Annotations(1).X < 1 Then
            mschartThickness.Annotations(1).Visible = False
        End If
        If mschartThickness.Annotations(2).X < 1 Then
            mschartThickness.Annotations(2).Visible = False
        End If
        If mschartThickness.Annotations(3).X < 1 Then
            mschartThickness.Annotations(3).Visible = False
        End If
        If mschartThickness.Annotations(4).X < 1 Then
            mschartThickness.Annotations(4).Visible = False
        End If
        If mschartThickness.Annotations(5).X < 1 Then
            mschartThickness.Annotations(5).Visible = False
        End If
        If mschartThickness.Annotations(6).X < 1 Then
            mschartThickness.Annotations(6).Visible = False
        End If
        If mschartThickness.Annotations(7).X < 1 Then
            mschartThickness.Annotations(7).Visible = False
        End If

    End Sub

    Public Sub UpdateReadings(ByRef Value As Single, ByVal reading As MonitorDataEnum)
        Select Case reading
            Case MonitorDataEnum.MonitorData_BestAutoVal 'Bestvaluemeas
                ' The pick arrives as a Single and is converted to BestValue, so the device must
                ' send one of its member values. The peak button colours follow the new pick only
                ' when the next peak value arrives.
                mAutoPick = Value 'peak selected
            Case MonitorDataEnum.MonitorData_Pk1Val 'WallThk_Flow1MVal
                mPk1Value_mInches = Value 'peak thickness/flow values in tenths of mils
                UpdatePk1Value(Value)
                ' Only in automatic mode, and only for the picked peak, does a new reading
                ' overwrite the value the store button will save.
                If mAutoPick = BestValue.Pk1 And mAutoMode Then UpdateStorageValue(Value) ' or maybe push key
            Case MonitorDataEnum.MonitorData_Pk2Val
                mPk2Value_mInches = Value
                UpdatePk2Value(Value)
                If mAutoPick = BestValue.Pk2 And mAutoMode Then UpdateStorageValue(Value) 'or maybe push key
            Case MonitorDataEnum.MonitorData_PkmVal
                mPkMValue_mInches = Value
                UpdatePkMValue(Value)
                If mAutoPick = BestValue.PkM And mAutoMode Then UpdateStorageValue(Value) 'or maybe push key

                'chart updates (in microsec), change to micrseconds if use ui units
            Case MonitorDataEnum.MonitorData_Pk1Time
                ' Peak times are divided by 1000 and rounded with CInt, which rounds halves to
                ' even. For example, 12345 gives X = 12, 12500 gives 12 and 13500 gives 14.
                mschartThickness.Annotations(2).X = CInt(Value / 1000)
                mschartThickness.Annotations(3).X = CInt(Value / 1000)
                If mAutoPick = BestValue.Pk1 Then
                    mschartThickness.Annotations(2).LineColor = Color.Yellow
                Else
                    mschartThickness.Annotations(2).LineColor = Color.White
                End If
            Case MonitorDataEnum.MonitorData_Pk2Time
                mschartThickness.Annotations(4).X = CInt(Value / 1000)
                mschartThickness.Annotations(5).X = CInt(Value / 1000)
                If mAutoPick = BestValue.Pk2 Then
                    mschartThickness.Annotations(4).LineColor = Color.Yellow
                Else
                    mschartThickness.Annotations(4).LineColor = Color.White
                End If
            Case MonitorDataEnum.MonitorData_PkmTime
                mschartThickness.Annotations(6).X = CInt(Value / 1000)
                mschartThickness.Annotations(7).X = CInt(Value / 1000)
                If mAutoPick = BestValue.PkM Then
                    mschartThickness.Annotations(6).LineColor = Color.Yellow
                Else
                    mschartThickness.Annotations(6).LineColor = Color.White
                End If
            Case MonitorDataEnum.MonitorData_Rpktime
                mschartThickness.Annotations(0).X = CInt(Value / 1000)
                mschartThickness.Annotations(1).X = CInt(Value / 1000)
            Case Else
                'none read here
                Exit Sub
        End Select
        ' Every recognised reading re-runs the visibility rules, so a marker moved below X = 1 is
        ' hidden and the pick colours follow. Unrecognised readings leave the chart untouched.
        GUI_AutomaticMode(mAutoMode)

    End Sub
    Public Sub UpdatePk1Value(ByRef Value As Single)
        ' Reads mPk1Value_mInches, not Value, so the field must be assigned before this call. Pk1
        ' is shown on the Mid button.
        UpdateLowMidHiStoGUI(cbtn_Thickness_LockMid, ScreenForm.commInternalComm.Settings.ComboInits.p_mlcap_THX_Peak1, mPk1Value_mInches)
        ' Yellow marks the automatic pick, dark gray the other peaks in automatic mode, and white
        ' all peaks in manual mode.
        If mAutoPick = BestValue.Pk1 Then
            cbtn_Thickness_LockMid.ForeColor = Color.Yellow
        Else
            If mAutoMode Then
                cbtn_Thickness_LockMid.ForeColor = Color.DarkGray
            Else
                cbtn_Thickness_LockMid.ForeColor = Color.White
            End If

        End If
    End Sub

    Public Sub UpdatePk2Value(ByRef Value As Single)
        ' Pk2 is shown on the Low button; the Low click handler stores the same peak.
        UpdateLowMidHiStoGUI(cbtn_Thickness_LockLo, ScreenForm.commInternalComm.Settings.ComboInits.p_mlcap_THX_Peak2, mPk2Value_mInches)
        If mAutoPick = BestValue.Pk2 Then
            cbtn_Thickness_LockLo.ForeColor = Color.Yellow
        Else
            If mAutoMode Then
                cbtn_Thickness_LockLo.ForeColor = Color.DarkGray
            Else
                cbtn_Thickness_LockLo.ForeColor = Color.White
            End If

        End If

    End Sub
    Public Sub UpdatePkMValue(ByRef Value As Single)
        ' PkM is shown on the High button; the High click handler stores the same peak.
        UpdateLowMidHiStoGUI(cbtn_Thickness_LockHi, ScreenForm.commInternalComm.Settings.ComboInits.p_mlcap_THX_PeakM, mPkMValue_mInches)
        If mAutoPick = BestValue.PkM Then
            cbtn_Thickness_LockHi.ForeColor = Color.Yellow
        Else
            If mAutoMode Then
                cbtn_Thickness_LockHi.ForeColor = Color.DarkGray
            Else
                cbtn_Thickness_LockHi.ForeColor = Color.White
            End If
        End If

    End Sub
    Public Sub UpdateStorageValue(ByRef Value As Single)
        ' Values below 1 are stored as 0, which blanks the store button and makes a later store
        ' click do nothing.
        If Value < 1 Then
            mStoreValue_mInches = 0
            UpdateLowMidHiStoGUI(cbtn_Thickness_StoreValue, ScreenForm.commInternalComm.Settings.ComboInits.p_mlcap_THX_Store, mStoreValue_mInches)
        Else
            mStoreValue_mInches = Value
            UpdateLowMidHiStoGUI(cbtn_Thickness_StoreValue, ScreenForm.commInternalComm.Settings.ComboInits.p_mlcap_THX_Store, mStoreValue_mInches)
        End If
    End Sub

    ''' <summary>
    ''' value is in thousandths of an inch, so 250 shows as 0.250 in, or 250 / 1000 * 25.4 = 6.350
    ''' mm. Values of 1 or less show emptystring instead, so a zero reading blanks the button.
    ''' </summary>
    Public Sub UpdateLowMidHiStoGUI(ByRef cbtn As CButtonLib.CButton, ByRef caption As String, ByRef value As Single, Optional ByRef emptystring As String = "")
        Dim valueuserunit As Single
        If mEntryUnits = RFIbus_EntryUnits.EntryUnits_English Then
            'Write value to GUI ensuring that Value is displayed in compatible units
            valueuserunit = (value / 1000)
        Else
            'Write value to GUI ensuring that Value is displayed in compatible units
            valueuserunit = (value / 1000) * 25.4
        End If

        If value > 1 Then
            If mEntryUnits = RFIbus_EntryUnits.EntryUnits_English Then
                cbtn.Text = caption & vbCrLf & valueuserunit.ToString("F3") & " in"
            Else
                cbtn.Text = caption & vbCrLf & valueuserunit.ToString("F3") & " mm"
            End If
        Else
            cbtn.Text = emptystring
        End If

    End Sub

    Private Sub cbtn_Thickness_LockHi_ClickButtonArea(ByVal Sender As System.Object, ByVal e As System.EventArgs) Handles cbtn_Thickness_LockHi.ClickButtonArea
        UpdateStorageValue(mPkMValue_mInches)
    End Sub

    Private Sub cbtn_Thickness_LockMid_ClickButtonArea(ByVal Sender As System.Object, ByVal e As System.EventArgs) Handles cbtn_Thickness_LockMid.ClickButtonArea
        UpdateStorageValue(mPk1Value_mInches)
    End Sub

    Private Sub cbtn_Thickness_LockLo_ClickButtonArea(ByVal Sender As System.Object, ByVal e As System.EventArgs) Handles cbtn_Thickness_LockLo.ClickButtonArea
        UpdateStorageValue(mPk2Value_mInches)
    End Sub

    ''' <summary>
    ''' Must be called before the form is shown, because Shown builds the pipe label from these
    ''' fields. The EntryUnits passed here are replaced in Shown by the units setting.
    ''' </summary>
    Public Sub InitializeTM(ByVal PipeMaterialTypeString As String, ByVal PipeMaterialTypeSYMEDOR As Integer, ByVal pipeOD As Decimal, ByVal EntryUnits As RFIbus_EntryUnits)
        mPipeMaterialTypeString = PipeMaterialTypeString
        mPipeMaterialTypeSYMEDOR = PipeMaterialTypeSYMEDOR
        mPipeOD = pipeOD
        mEntryUnits = EntryUnits
    End Sub

    Private Sub cbtn_Thickness_StoreValue_ClickButtonArea(ByVal Sender As System.Object, ByVal e As System.EventArgs) Handles cbtn_Thickness_StoreValue.ClickButtonArea
        'Save the Value Displayed to the pipe wall thickness setting via LYMP command
        'entire pipes wall thickness setting is based on peak thickness entry from 0 to 65535*0.1 mils and regime of flow
        If mStoreValue_mInches > 1 Then
            ' Only values above 1 are written. CInt rounds to the nearest whole unit, halves to
            ' even, so 250.5 is stored as 250.
            ScreenForm.commInternalComm.Settings.ForceGUI_Base_ListVal(ParameterEnum.RFIBUS_PARAM_PIPE_WALLTHICKNESS, CInt(mStoreValue_mInches))
        End If
    End Sub

    Private Sub timer_Thickness_GetData_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles timer_Thickness_GetData.Tick

        'adjust timer for automatic updating of signal from peaks
        If mAutoMode Then
            timer_Thickness_GetData.Interval = 500 'ms
        Else
            timer_Thickness_GetData.Interval = 1000 'ms
        End If
        ' Ticks alternate between peak-time requests and peak-value requests, so each set is
        ' refreshed every second tick. That is every 1 s in automatic mode (500 ms interval) and
        ' every 2 s in manual mode. mGetDataPingPong starts True, so the first tick asks for
        ' values.
        mGetDataPingPong = Not mGetDataPingPong
        If mGetDataPingPong Then
            'Get all the peak messages
            Dim getpk1timemsg As New clsSYMEDORBusMessage("M"c, CUShort(MonitorDataEnum.MonitorData_Pk1Time), "i"c)
            ScreenForm.commInternalComm.AddMessageRequest(getpk1timemsg)

            Dim getpk2timemsg As New clsSYMEDORBusMessage("M"c, CUShort(MonitorDataEnum.MonitorData_Pk2Time), "i"c)
            ScreenForm.commInternalComm.AddMessageRequest(getpk2timemsg)

            Dim getpkmtimemsg As New clsSYMEDORBusMessage("M"c, CUShort(MonitorDataEnum.MonitorData_PkmTime), "i"c)
            ScreenForm.commInternalComm.AddMessageRequest(getpkmtimemsg)

            Dim getrpktimemsg As New clsSYMEDORBusMessage("M"c, CUShort(MonitorDataEnum.MonitorData_Rpktime), "i"c)
            ScreenForm.commInternalComm.AddMessageRequest(getrpktimemsg)
        Else
            'Get the value that is displayed on the button
            Dim getpk1valuemsg As New clsSYMEDORBusMessage("M"c, CUShort(MonitorDataEnum.MonitorData_Pk1Val), "i"c)
            ScreenForm.commInternalComm.AddMessageRequest(getpk1valuemsg)

            Dim getpk2valuemsg As New clsSYMEDORBusMessage("M"c, CUShort(MonitorDataEnum.MonitorData_Pk2Val), "i"c)
            ScreenForm.commInternalComm.AddMessageRequest(getpk2valuemsg)

            Dim getpkmvalusmsg As New clsSYMEDORBusMessage("M"c, CUShort(MonitorDataEnum.MonitorData_PkmVal), "i"c)
            ScreenForm.commInternalComm.AddMessageRequest(getpkmvalusmsg)

            Dim getbestamsg As New clsSYMEDORBusMessage("M"c, CUShort(MonitorDataEnum.MonitorData_BestAutoVal), "i"c)
            ScreenForm.commInternalComm.AddMessageRequest(getbestamsg)

        End If
    End Sub

    Private Sub cbtn_Thickness_ShiftDownY_ClickButtonArea(ByVal Sender As System.Object, ByVal e As System.EventArgs) Handles cbtn_Thickness_ShiftDownY.ClickButtonArea
        ' Pans by a tenth of the current span, e.g. 500 at span 5000; ShowZoomY then clamps the
        ' offset.
        mYOffset += mYSpan / 10
        ShowZoomY(False)
    End Sub

    Private Sub cbtn_Thickness_ShiftUpY_ClickButtonArea(ByVal Sender As System.Object, ByVal e As System.EventArgs) Handles cbtn_Thickness_ShiftUpY.ClickButtonArea
        mYOffset -= mYSpan / 10
        ShowZoomY(False)
    End Sub

    Private Sub cbtn_Thickness_ShiftUpX_ClickButtonArea(ByVal Sender As System.Object, ByVal e As System.EventArgs) Handles cbtn_Thickness_ShiftUpX.ClickButtonArea
        ' Pans by a tenth of the span, e.g. 15 samples at span 150; ShowZoomX clamps the result.
        mXOffset -= mXSpan / 10
        ShowZoomX(False)
    End Sub

    Private Sub cbtn_Thickness_ShiftDownX_ClickButtonArea(ByVal Sender As System.Object, ByVal e As System.EventArgs) Handles cbtn_Thickness_ShiftDownX.ClickButtonArea
        mXOffset += mXSpan / 10
        ShowZoomX(False)
    End Sub

    Private Sub cbtn_Thickness_ZoomOutY_ClickButtonArea(ByVal Sender As System.Object, ByVal e As System.EventArgs) Handles cbtn_Thickness_ZoomOutY.ClickButtonArea
        ' The count is clamped to 0..10 in ShowZoomY, so extra presses at either end do nothing.
        mYZoomCount -= 1
        ShowZoomY(False)
    End Sub

    Private Sub cbtn_Thickness_ZoomInY_ClickButtonArea(ByVal Sender As System.Object, ByVal e As System.EventArgs) Handles cbtn_Thickness_ZoomInY.ClickButtonArea
        mYZoomCount += 1
        ShowZoomY(False)
    End Sub

    Private Sub cbtn_Thickness_ZoomOutX_ClickButtonArea(ByVal Sender As System.Object, ByVal e As System.EventArgs) Handles cbtn_Thickness_ZoomOutX.ClickButtonArea
        ' ShowZoomX clamps the count, and zooming out past the sample count is stepped back.
        mXZoomCount -= 1
        ShowZoomX(False)
    End Sub

    Private Sub cbtn_Thickness_ZoomInX_ClickButtonArea(ByVal Sender As System.Object, ByVal e As System.EventArgs) Handles cbtn_Thickness_ZoomInX.ClickButtonArea
        mXZoomCount += 1
        ShowZoomX(False)
    End Sub

    ''' <summary>
    ''' Zoom count 0..10 picks a span from 70000 down to 100 counts. The view is mYOffset ± span/2,
    ''' kept inside the fixed -35000..35000 axis range. DoResetZoom returns to the full range.
    ''' </summary>
    Private Sub ShowZoomY(ByVal DoResetZoom As Boolean)
        Dim IntervalcalledforFullScaleChart As Boolean
        Dim TempMinY As Double
        Dim TempMaxY As Double
        Dim LastSpan As Integer

        'Determine the Span for the selected zoomcount
        'Enforce zoomcount limitation
        If DoResetZoom Then
            'If we are being told to rest the zoom do so 
            mYZoomCount = 0
            mYOffset = 0
        End If
        If mYZoomCount > 10 Then
            mYZoomCount = 10
        End If

        If mYZoomCount < 0 Then
            mYZoomCount = 0
        End If

        'Keep track of the last span
        LastSpan = mYSpan

        ' Set the units back to vertical UV
        Select Case mYZoomCount
            ' Count 0 is the full axis range and always recentres on zero.
            Case 0
                mYSpan = 70000
                mYOffset = 0
            Case 1
                mYSpan = 50000
            Case 2
                mYSpan = 25000
            Case 3
                mYSpan = 15000
            Case 4
                mYSpan = 10000
            Case 5
                mYSpan = 5000
            Case 6
                mYSpan = 2500
            Case 7
                mYSpan = 1000
            Case 8
                mYSpan = 500
            Case 9
                mYSpan = 250
            Case 10
                mYSpan = 100
            Case Else
                mYSpan = 50
        End Select


        'Enforce that point count set in Offset should allow current span to touch zero
        If mYOffset > mYSpan / 2 Then
            ' The offset is held within ± span/2 so the view always includes zero. At span 5000
            ' the offset stops at 2500, giving a view of 0..5000.
            mYOffset = mYSpan / 2
        End If
        If mYOffset < -(mYSpan / 2) Then
            mYOffset = -(mYSpan / 2)
        End If
        'If the last span is smaller than the current span, the chart is zooming in and interval is larger
        If LastSpan > mYSpan Then
            IntervalcalledforFullScaleChart = True
        End If
        'Calculate the point count range that you want and convert to voltage
        TempMinY = mYOffset - (mYSpan / 2)
        ' Clipped to the designer's axis limits; at count 0 the view is exactly -35000..35000.
        TempMaxY = mYOffset + (mYSpan / 2)
        'If the Min or the max values are out of bounds then adjust them
        If TempMinY < -35000 Then TempMinY = -35000
        If TempMinY > 35000 Then TempMinY = 35000
        If TempMaxY > 35000 Then TempMaxY = 35000
        If TempMaxY < -35000 Then TempMaxY = -35000

        'Zoom in on y-axis with range
        mschartThickness.ChartAreas(0).AxisY.ScaleView.Zoom(TempMinY, TempMaxY)

        'Set the interval to match minor tick marks if intervalcalledforfulland doing zoom in operation
        'If we are zooming in then make the interval a little larger
        mschartThickness.ChartAreas(0).AxisY.MajorTickMark.Interval = mYSpan / 5
        ' Five major intervals per view, e.g. 1000 at span 5000.
        mschartThickness.ChartAreas(0).AxisY.Interval = mYSpan / 5

    End Sub


    ''' <summary>
    ''' mXOffset is used as the centre of the view and mXSpan as its width in samples. The span may
    ''' not exceed the sample count of the selected mode. DoResetZoom centres on the full signal.
    ''' </summary>
    Private Sub ShowZoomX(ByVal DoResetZoom As Boolean)
        Dim IntervalcalledforFullScaleChart As Boolean
        Dim TempMinx As Double
        Dim TempMaxx As Double
        Dim lastSpan As Integer
        Dim counter As Integer

        'Determine the Span for the selected zoomcount
        'Enforce zoomcount limitation
        If DoResetZoom Then
            'If we are being told to rest the zoom do so

            mXZoomCount = 0
            mXOffset = GetNumberSamplesSignal() / 2
        End If
        If mXZoomCount > 10 Then
            mXZoomCount = 10
        End If

        If mXZoomCount < 0 Then
            mXZoomCount = 0
        End If

        'Keep track of the last span
        lastSpan = mXSpan

        ' Set span based on mode
        If GetXZoomSamplesSignal(mXZoomCount) > GetNumberSamplesSignal() Then
            ' Zoom past samples can display so need to over zoom
            counter = 1
            ' Steps the zoom count up until the span fits the sample count, then recentres. With
            ' 100 samples, count 0 (span 1000) steps to count 6 (span 100, centre 50). Zooming out
            ' past the fit is undone the same way. The smallest sample count, 100, fits by count
            ' 6, so ten steps are enough.
            While counter <= 10
                mXZoomCount += 1
                If GetXZoomSamplesSignal(mXZoomCount) <= GetNumberSamplesSignal() Then
                    mXOffset = GetNumberSamplesSignal() / 2
                    Exit While
                End If

                counter += 1
            End While
        End If
        ' Base on number of samples for the span
        mXSpan = GetXZoomSamplesSignal(mXZoomCount)

        ' Now represents the start sample
        If mXOffset > (GetNumberSamplesSignal() - 10) Then mXOffset = GetNumberSamplesSignal() - 10
        ' The centre is held within 0..sample count - 10.
        If mXOffset < 0 Then mXOffset = 0

        'If the last span is smaller than the current span, the chart is zooming in and intervals are Larger
        If lastSpan > mXSpan Then
            IntervalcalledforFullScaleChart = True
        End If

        ' Now represents the start of samples
        'Calculate the point count range that you want and convert to time
        TempMinx = mXOffset - (mXSpan / 2)
        TempMaxx = mXOffset + (mXSpan / 2)
        'If the Min or the max values are out of bounds then adjust them


        If TempMinx < 0 Then TempMinx = 0
        ' The view starts no later than sample count - 10 and ends no earlier than 10, within
        ' 0..sample count. With 350 samples, span 150 and centre 175 give 100..250.
        If TempMinx > GetNumberSamplesSignal() - 10 Then TempMinx = GetNumberSamplesSignal() - 10
        If TempMaxx > GetNumberSamplesSignal() Then TempMaxx = GetNumberSamplesSignal()
        If TempMaxx < 10 Then TempMaxx = 10

        'Zoom in on x-axis with range
        mschartThickness.ChartAreas(0).AxisX.ScaleView.Zoom(TempMinx, TempMaxx)

        'Set the interval to match minor tick marks if intervalcalledforfulland doing zoom in operation
        'If we are zooming in then make the interval a little larger
        mschartThickness.ChartAreas(0).AxisX.MajorTickMark.Interval = mXSpan / 10
        ' Ten major intervals per view, e.g. 15 at span 150.
        mschartThickness.ChartAreas(0).AxisX.Interval = mXSpan / 10


    End Sub

    ''' <summary>
    ''' Span in samples for zoom counts 0..10; any other count returns 0.
    ''' </summary>
    Private Function GetXZoomSamplesSignal(ByVal TestCount As Integer) As Integer
        ' Set the units back to vertical datapoints per second
        Select Case TestCount
            Case 0
                GetXZoomSamplesSignal = 1000
            Case 1
                GetXZoomSamplesSignal = 700
            Case 2
                GetXZoomSamplesSignal = 500
            Case 3
                GetXZoomSamplesSignal = 350
            Case 4
                GetXZoomSamplesSignal = 250
            Case 5
                GetXZoomSamplesSignal = 150
            Case 6
                GetXZoomSamplesSignal = 100
            Case 7
                GetXZoomSamplesSignal = 50
            Case 8
                GetXZoomSamplesSignal = 30
            Case 9
                GetXZoomSamplesSignal = 20
            Case 10
                GetXZoomSamplesSignal = 10
        End Select

    End Function

    ''' <summary>
    ''' Sample count plotted for each index of the mode combo. Unlisted indices, including no
    ''' selection, give 100.
    ''' </summary>
    Private Function GetNumberSamplesSignal() As Integer
        GetNumberSamplesSignal = 100
        Select Case tcmbo_Thickness_TxRxMode.TSelectedIndex
            Case 0 'AutoMode
                GetNumberSamplesSignal = 100
            Case 1 'Tubing
                GetNumberSamplesSignal = 150
            Case 2 'Thin Pipe (2 EQ Pulse)
                GetNumberSamplesSignal = 150
            Case 3 'Generic Metals (4 EQ Pulse)
                GetNumberSamplesSignal = 350
            Case 4 'Plastics, Iron Pipe
                GetNumberSamplesSignal = 700
            Case 5 'Thick Plastics, Ceramic,
                'Mortar, and Concrete (15P)
                GetNumberSamplesSignal = 1000
        End Select

    End Function

    ''' <summary>
    ''' Unlike UpdateLowMidHiStoGUI, the units come from the current settings rather than
    ''' mEntryUnits. No unit suffix is added, and values of 1 or less still show as numbers.
    ''' </summary>
    Public Sub UpdateLowMidHiStoGraph(ByRef cbtn As CButtonLib.CButton, ByRef caption As String, ByRef value As Single)

        Dim valueuserunit As Single
        If ScreenForm.commInternalComm.Settings.CurrentEntryUnits = SettingsUnits_EntryType.English Then
            'Write value to GUI ensuring that Value is displayed in compatible units
            valueuserunit = (value / 1000)
        Else
            'Write value to GUI ensuring that Value is displayed in compatible units
            valueuserunit = (value / 1000) * 25.4
        End If

        cbtn.Text = caption & vbCrLf & valueuserunit.ToString("F3")

    End Sub

    ''' <summary>
    ''' Redraws both series from a new waveform. For the listed types the X value is the sample
    ''' index. For other types each point is shifted by -1 (i * 1 - 1), and zoom and legends are
    ''' left as they were.
    ''' </summary>
    Public Sub UpdateSignalGraphs(ByRef WaveSignal As WaveSignalStructure)
        Dim i As Integer

        Dim WaveUpMultiplier As Double = 1
        Dim WaveDownMultiplier As Double = 1
        Dim SampleRateNumerator As Double
        Dim ModeSuppressionTime As Double
        SampleRateNumerator = 1
        ModeSuppressionTime = 1
        Select Case WaveSignal.MonitorType
            Case MONITOR_WAVEFORM_SELECTTYPE.MONITOR_WAVEFORM_SELECTTYPE_TT_RX_SIGNALS, _
                 MONITOR_WAVEFORM_SELECTTYPE.MONITOR_WAVEFORM_SELECTTYPE_TT_RX_ANALYZED, _
                 MONITOR_WAVEFORM_SELECTTYPE.MONITOR_WAVEFORM_SELECTTYPE_TT_RX_NOISE, _
                 MONITOR_WAVEFORM_SELECTTYPE.MONITOR_WAVEFORM_SELECTTYPE_TT_RX_ENVELOPE, _
                 MONITOR_WAVEFORM_SELECTTYPE.MONITOR_WAVEFORM_SELECTTYPE_TT_RX_ALT, _
                 MONITOR_WAVEFORM_SELECTTYPE.MONITOR_WAVEFORM_SELECTTYPE_TT_TX_SIGNALS, _
                 MONITOR_WAVEFORM_SELECTTYPE.MONITOR_WAVEFORM_SELECTTYPE_TT_THICKNESS_ENVELOPE, _
                 MONITOR_WAVEFORM_SELECTTYPE.MONITOR_WAVEFORM_SELECTTYPE_TT_THICKNESS_RAW
                WaveDownMultiplier = 1
                WaveUpMultiplier = 1
                SampleRateNumerator = 1
                ModeSuppressionTime = 0
        End Select

        mschartThickness.SuspendLayout()


        'Trigger automatic zoom on X axis  when you check monitor type
        If WaveSignal.MonitorTypePrevious <> WaveSignal.MonitorType Then
            ' A change of monitor type drops the chart's zoom; for the listed types ShowZoomX and
            ' ShowZoomY below reapply the stored span and offset.
            mschartThickness.ChartAreas(0).AxisX.ScaleView.ZoomReset()
            mschartThickness.ChartAreas(0).AxisY.ScaleView.ZoomReset()
        End If

        mschartThickness.Series(0).Points.Clear()
        mschartThickness.Series(1).Points.Clear()

        ' If the two arrays differ in length, only WaveUp is drawn and series 1 stays empty, since
        ' both were cleared above.
        If WaveSignal.WaveUp.Length <> WaveSignal.WaveDown.Length Then
            For i = 0 To WaveSignal.WaveUp.Length - 1
                mschartThickness.Series(0).Points.AddXY(i * SampleRateNumerator - ModeSuppressionTime,
                                                        WaveSignal.WaveUp(i) * WaveUpMultiplier)
            Next i
        Else
            For i = 0 To WaveSignal.WaveUp.Length - 1
                mschartThickness.Series(0).Points.AddXY(i * SampleRateNumerator - ModeSuppressionTime,
                                                        WaveSignal.WaveUp(i) * WaveUpMultiplier)
                mschartThickness.Series(1).Points.AddXY(i * SampleRateNumerator - ModeSuppressionTime,
                                                        WaveSignal.WaveDown(i) * WaveDownMultiplier)
            Next i
        End If
        mschartThickness.ResumeLayout()
        ' Show zoom 2 calls in the Xaxis in the Y axis
        Select Case WaveSignal.MonitorType
            Case MONITOR_WAVEFORM_SELECTTYPE.MONITOR_WAVEFORM_SELECTTYPE_TT_RX_SIGNALS, _
                 MONITOR_WAVEFORM_SELECTTYPE.MONITOR_WAVEFORM_SELECTTYPE_TT_RX_ANALYZED, _
                 MONITOR_WAVEFORM_SELECTTYPE.MONITOR_WAVEFORM_SELECTTYPE_TT_RX_NOISE, _
                 MONITOR_WAVEFORM_SELECTTYPE.MONITOR_WAVEFORM_SELECTTYPE_TT_RX_ENVELOPE, _
                 MONITOR_WAVEFORM_SELECTTYPE.MONITOR_WAVEFORM_SELECTTYPE_TT_RX_ALT, _
                 MONITOR_WAVEFORM_SELECTTYPE.MONITOR_WAVEFORM_SELECTTYPE_TT_TX_SIGNALS, _
                 MONITOR_WAVEFORM_SELECTTYPE.MONITOR_WAVEFORM_SELECTTYPE_TT_THICKNESS_ENVELOPE, _
                 MONITOR_WAVEFORM_SELECTTYPE.MONITOR_WAVEFORM_SELECTTYPE_TT_THICKNESS_RAW
                ShowZoomX(False)
                ShowZoomY(False)
                mschartThickness.Series(1).Enabled = True
                If WaveSignal.MonitorType = MONITOR_WAVEFORM_SELECTTYPE.MONITOR_WAVEFORM_SELECTTYPE_TT_RX_SIGNALS Then
                    mschartThickness.Series(0).LegendText = "TT Up Raw"
                    mschartThickness.Series(1).LegendText = "TT Down Raw"
                ElseIf WaveSignal.MonitorType = MONITOR_WAVEFORM_SELECTTYPE.MONITOR_WAVEFORM_SELECTTYPE_TT_RX_ANALYZED Then
                    mschartThickness.Series(0).LegendText = "TT Up Analyzed"
                    mschartThickness.Series(1).LegendText = "TT Down Analyzed"
                ElseIf WaveSignal.MonitorType = MONITOR_WAVEFORM_SELECTTYPE.MONITOR_WAVEFORM_SELECTTYPE_TT_RX_NOISE Then
                    mschartThickness.Series(0).LegendText = "TT Up Noise"
                    mschartThickness.Series(1).LegendText = "TT Down Noise"
                ElseIf WaveSignal.MonitorType = MONITOR_WAVEFORM_SELECTTYPE.MONITOR_WAVEFORM_SELECTTYPE_TT_RX_ENVELOPE Then
                    mschartThickness.Series(0).LegendText = "TT Up Envelope"
                    mschartThickness.Series(1).LegendText = "TT Down Envelope"
                ElseIf WaveSignal.MonitorType = MONITOR_WAVEFORM_SELECTTYPE.MONITOR_WAVEFORM_SELECTTYPE_TT_RX_ALT Then
                    mschartThickness.Series(0).LegendText = "TT Up Alt"
                    mschartThickness.Series(1).LegendText = "TT Down Alt"
                ElseIf WaveSignal.MonitorType = MONITOR_WAVEFORM_SELECTTYPE.MONITOR_WAVEFORM_SELECTTYPE_TT_TX_SIGNALS Then
                    mschartThickness.Series(0).LegendText = "TT Tx"
                    mschartThickness.Series(1).LegendText = "TT Tx Alt"
                ElseIf WaveSignal.MonitorType = MONITOR_WAVEFORM_SELECTTYPE.MONITOR_WAVEFORM_SELECTTYPE_TT_THICKNESS_ENVELOPE Then
                    mschartThickness.Series(0).LegendText = "Thickness Envelope"
                    mschartThickness.Series(1).LegendText = "Thickness Envelope"
                ElseIf WaveSignal.MonitorType = MONITOR_WAVEFORM_SELECTTYPE.MONITOR_WAVEFORM_SELECTTYPE_TT_THICKNESS_RAW Then
                    mschartThickness.Series(0).LegendText = "Thickness Waveform"
                    mschartThickness.Series(1).LegendText = "Thickness Envelope"
                Else
                    mschartThickness.Series(0).LegendText = "Wave A"
                    mschartThickness.Series(1).LegendText = "Wave B"
                End If

        End Select
        mschartThickness.ResumeLayout()
        mschartThickness.Invalidate()
    End Sub


    ''' <summary>
    ''' Sends the new mode index as parameter 2063. mRxTxMode is not changed here; it is set by
    ''' RxTxMode.
    ''' </summary>
    Private Sub tcmbo_Thickness_Regime_TSelectedItemChanged(ByVal sender As Object) Handles tcmbo_Thickness_TxRxMode.TSelectedItemChanged
        Dim changeTHXmodemsg As New clsSYMEDORBusMessage("L"c, 2063, "i"c, tcmbo_Thickness_TxRxMode.TSelectedIndex.ToString)
        ScreenForm.commInternalComm.AddMessageRequest(changeTHXmodemsg)

    End Sub

    ''' <summary>
    ''' Parameter 2064 carries the lock state: 1 locked, 0 unlocked.
    ''' </summary>
    Private Sub tchk_Thickness_ReferenceLock_TCheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tchk_Thickness_ReferenceLock.TCheckedChanged
        If tchk_Thickness_ReferenceLock.Checked Then

            Dim setreflockmsg As New clsSYMEDORBusMessage("L"c, 2064, "i"c, 1.ToString)
            ScreenForm.commInternalComm.AddMessageRequest(setreflockmsg)

        Else
            Dim setreflockmsg As New clsSYMEDORBusMessage("L"c, 2064, "i"c, 0.ToString)
            ScreenForm.commInternalComm.AddMessageRequest(setreflockmsg)

        End If
    End Sub

    Private Sub tchk_Thickness_ManualMode_TCheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tchk_Thickness_AutoMode.TCheckedChanged
        'Clear the reference lock
        Dim setreflockmsg As New clsSYMEDORBusMessage("L"c, 2064, "i"c, 0.ToString)
        ' Switching mode always clears the reference lock before sending the new mode on parameter
        ' 2062.
        ScreenForm.commInternalComm.AddMessageRequest(setreflockmsg)

        If tchk_Thickness_AutoMode.Checked Then
            Dim changeTHXtoAutomodemsg As New clsSYMEDORBusMessage("L"c, 2062, "i"c, 1.ToString)
            ScreenForm.commInternalComm.AddMessageRequest(changeTHXtoAutomodemsg)
        Else
            Dim changeTHXtoManualmodemsg As New clsSYMEDORBusMessage("L"c, 2062, "i"c, 2.ToString)
            ScreenForm.commInternalComm.AddMessageRequest(changeTHXtoManualmodemsg)
        End If
    End Sub

    ''' <summary>
    ''' 2 selects manual mode and any other value selects automatic. mAutoMode is set before
    ''' THX_AutomaticMode, so that call sees no change and keeps the stored value and the store
    ''' button text. Zoom is reset on both axes.
    ''' </summary>
    Public Sub SetThicknessMode(ByVal iThicknessMode As Integer)
        If 2 = iThicknessMode Then
            'Diff and or Manual
            mAutoMode = False
            tchk_Thickness_AutoMode.Checked = 0
            THX_AutomaticMode(False)
        Else
            mAutoMode = True
            tchk_Thickness_AutoMode.Checked = 65535
            THX_AutomaticMode(True)
        End If

        ShowZoomX(True)
        ShowZoomY(True)

    End Sub

    ''' <summary>
    ''' 0 clears the lock checkbox; any other value checks it.
    ''' </summary>
    Public Sub IsRefLocked(ByVal iIsRefLocked As Integer)
        If 0 = iIsRefLocked Then
            tchk_Thickness_ReferenceLock.Checked = 0
        Else
            tchk_Thickness_ReferenceLock.Checked = 65535
        End If

    End Sub

    Public Sub RxTxMode(ByVal iWallMode As Integer)
        ' Compared before mRxTxMode is updated: if the combo index differs from the last mode, the
        ' reference lock is cleared.
        If tcmbo_Thickness_TxRxMode.TSelectedIndex <> mRxTxMode Then
            'Force the wall mode to change so that the screen updates correct
            Dim setreflockmsg As New clsSYMEDORBusMessage("L"c, 2064, "i"c, 0.ToString)
            ScreenForm.commInternalComm.AddMessageRequest(setreflockmsg)
        End If

        tcmbo_Thickness_TxRxMode.TSelectedIndex = iWallMode
        mRxTxMode = iWallMode
        ' Mode 0 uses the tubing reference caption, matching the mode 0 marker rules in
        ' GUI_AutomaticMode.
        If 0 = mRxTxMode Then
            tchk_Thickness_ReferenceLock.LabelText = ScreenForm.commInternalComm.Settings.ComboInits.p_mlcap_THX_SetRefrenceTubing
        Else
            tchk_Thickness_ReferenceLock.LabelText = ScreenForm.commInternalComm.Settings.ComboInits.p_mlcap_THX_SetRefrence
        End If

        ' Need to redraw this graphic since the number of samples has changed
        ShowZoomX(True)
        ShowZoomY(True)

    End Sub

End Class
