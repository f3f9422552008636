''' <summary>
''' Shows one live measurement as a small panel: a parameter selector on top, a large value label, a
''' units label and an optional mini bar graph. SetValuesFromSnapshot asks the settings which
''' monitor this meter shows. It rebuilds the number format only when that monitor changes, then
''' writes the value and units on every call. FlexDisplay_SetupDisplayMonitorType moves the selector
''' to a given monitor code and resets the labels and ranges. RedrawMeter picks fonts and row
''' heights from the meter count and the plus-sized flag, and it runs again on size, visibility,
''' layout, count and bar-option changes, while ChangeMonitorFlag is raised by selector events and
''' lowered by both setup methods.
''' </summary>
Public Class FlexDisplay

    Public TotalDisplays As Integer
    Private mEntryUnits As modSYMEDORBusComm_Constants.RFIbus_EntryUnits

    'Parameters over which the user can change at runtime'
    Public DisplayMonitorType As modSYMEDORBusComm_Constants.MonitorDataEnum = modSYMEDORBusComm_Constants.MonitorDataEnum.RFIBUS_MONITOR_UNKNOWN
    ''' <summary>
    ''' Format pattern for the value label, set from the snapshot's decimal places or from the
    ''' defaults in FlexDisplay_SetupDisplayMonitorType.
    ''' </summary>
    Public ValueFormatString As String
    ''' <summary>
    ''' Width the formatted value is left-padded to, so values of the same monitor line up on the
    ''' right.
    ''' </summary>
    Public ValueStringPadding As Integer
    ''' <summary>
    ''' Set to -1..1 for an unknown monitor and to -1,000,000..1,000,000 otherwise by
    ''' FlexDisplay_SetupDisplayMonitorType.
    ''' </summary>
    Public ValueMin As Decimal
    Public ValueMax As Decimal
    Public MiniGraphScaling As Decimal

    ''' <summary>
    ''' Raised when the user picks another parameter in the selector, and lowered when the display
    ''' is configured from code or from a snapshot.
    ''' </summary>
    Private ChangeMonitorFlag As Boolean = True

#Region "FlexDisplay Display Options"
    ''' <summary>
    ''' The setter lays the control out again and invalidates it, so the new fonts and row heights
    ''' appear at once.
    ''' </summary>
    <System.ComponentModel.Category("Appearance"), System.ComponentModel.DefaultValue(4)> _
    Public Property MeterCount() As FlexDisplay_MeterCount
        Get
            Return mMeterCount
        End Get
        Set(ByVal value As FlexDisplay_MeterCount)
            mMeterCount = value
            RedrawMeter()
            Me.Invalidate()
        End Set
    End Property

    ''' <summary>
    ''' Settings key passed to GetSettingBase_SYMEDORListVal to find which monitor this meter shows.
    ''' </summary>
    Public mMeterSYMEDORParam As Integer = 2807
    Public mMeterIndex As FlexDisplay_Index = FlexDisplay_Index.A
    Public mMeterCount As FlexDisplay_MeterCount = FlexDisplay_MeterCount.Four
    Public mMeterSizingType As FlexDisplay_MetersSizingType = FlexDisplay_MetersSizingType.Normal
    ''' <summary>
    ''' Decides whether RedrawMeter keeps FD_MiniGraph among the child controls.
    ''' </summary>
    Public mShowBar As FlexDisplay_WeeBar
    ''' <summary>
    ''' The setter reruns the layout so the graph is added or removed and the row heights are shared
    ''' out again.
    ''' </summary>
    <System.ComponentModel.Category("Appearance"), System.ComponentModel.DefaultValue(1)> _
    Public Property ShowBarGraph() As FlexDisplay_WeeBar
        Get
            Return mShowBar
        End Get
        Set(ByVal value As FlexDisplay_WeeBar)
            mShowBar = value
            RedrawMeter()
        End Set
    End Property

    ''' <summary>
    ''' Within each meter-count layout, picks the larger of two font sets.
    ''' </summary>
    Public mIsPlusSized As Boolean = False

    ''' <summary>
    ''' RedrawMeter replaces this and mValueFont on each pass and disposes the previous instances
    ''' once the labels no longer use them.
    ''' </summary>
    Public mUnitsFont As Font
    Public mUnitsFontColor As Color = Color.Lime

    Public mValueFont As Font
    Public mValueFontColor As Color = Color.Lime

    Public mDropDownFont As Font
    Public mDropDownFontColor As Color = Color.Lime

    ''' <summary>
    ''' Small selector font kept as a field so that the 3-up and 4-up layouts reuse one instance
    ''' instead of building one on each redraw.
    ''' </summary>
    Private mSmallTComboFont As New Font("Microsoft Sans Serif", 6, FontStyle.Bold)

#End Region

    ''' <summary>
    ''' The format and padding are recomputed only when the settings name a different monitor than
    ''' the one shown. For example, DataDecPlaces 2 gives "#.00", and DataIntPlaces 4 gives a
    ''' padding of 6. The units and value are refreshed on every call.
    ''' </summary>
    Public Sub SetValuesFromSnapshot(ByRef SnapshotData As PortableFullSnapshotV1, ByRef Settings As FlowmeterSettings)
        If DisplayMonitorType <> Settings.GetSettingBase_SYMEDORListVal(mMeterSYMEDORParam) Then
            DisplayMonitorType = Settings.GetSettingBase_SYMEDORListVal(mMeterSYMEDORParam)
            Dim SnapshotFileIndex As Integer = SnapshotData.FindFileIndexByMonitor(DisplayMonitorType)
            ' Decimal places outside 1 to 3, including 0, fall to "#0", which shows a whole
            ' number.
            Select Case SnapshotData.DataDecPlaces(SnapshotFileIndex)
                Case 1
                ValueFormatString = "#.0"
                Case 2
                ValueFormatString = "#.00"
                Case 3
                ValueFormatString = "#.000"
            Case Else
                ValueFormatString = "#0"
            End Select
            ' Two characters beyond the integer places: 5 integer places gives width 7. PadLeft
            ' never cuts a longer string, so wider values just take more room.
            ValueStringPadding = SnapshotData.DataIntPlaces(SnapshotFileIndex) + 2
            FD_Label_Units.Text = SnapshotData.GetUnitsString_ByMonitor(DisplayMonitorType)
        End If
        ChangeMonitorFlag = False
        ' The units are written again even when the monitor has not changed, so the label matches
        ' the current snapshot.
        FD_Label_Units.Text = SnapshotData.GetUnitsString_ByMonitor(DisplayMonitorType)
        ' Type 1 is read as a Single and type 2 as an Integer. Any other type leaves the value
        ' label's earlier text in place.
        If 1 = SnapshotData.GetDataType(DisplayMonitorType) Then
            FD_Label_Value.Text = Format(SnapshotData.GetDataSingle(DisplayMonitorType), ValueFormatString).PadLeft(ValueStringPadding)
        ElseIf 2 = SnapshotData.GetDataType(DisplayMonitorType) Then
            FD_Label_Value.Text = Format(SnapshotData.GetDataInteger(DisplayMonitorType), ValueFormatString).PadLeft(ValueStringPadding)
        End If

    End Sub

    ''' <summary>
    ''' Each known monitor code maps to a fixed selector position, so this order must match the
    ''' order of the items in FD_TCombo_SelectParam. An unlisted code leaves the selection where it
    ''' was. The labels are written after the selector moves, so any clearing done by the selector's
    ''' change handler is overwritten.
    ''' </summary>
    Public Sub FlexDisplay_SetupDisplayMonitorType(ByVal MonitorType As Integer)
        ChangeMonitorFlag = False
        Select Case MonitorType
            Case 1102 'Totalizer Net'
                FD_TCombo_SelectParam.TSelectedIndex = 0
            Case 1104 'Totalizer Pos'
                FD_TCombo_SelectParam.TSelectedIndex = 1
            Case 1105 'Totalizer Neg'
                FD_TCombo_SelectParam.TSelectedIndex = 2
            Case 1107 'Totlaizer DOP'
                FD_TCombo_SelectParam.TSelectedIndex = 3
            Case 1101 'Flow Velocity'
                FD_TCombo_SelectParam.TSelectedIndex = 4
            Case 1109 'Flow Reynolds'
                FD_TCombo_SelectParam.TSelectedIndex = 5
            Case 1113 'Current Energy Net'
                FD_TCombo_SelectParam.TSelectedIndex = 6
            Case 1111 'Current Energy Power'
                FD_TCombo_SelectParam.TSelectedIndex = 7
            Case 1419 'Current Delta Temp'
                FD_TCombo_SelectParam.TSelectedIndex = 8
            Case 1204 'TT Flow'
                FD_TCombo_SelectParam.TSelectedIndex = 9
            Case 1222 'TT Gain'
                FD_TCombo_SelectParam.TSelectedIndex = 10
            Case 1225 'TT Signal Quality'
                FD_TCombo_SelectParam.TSelectedIndex = 11
            Case 1302 'DOP Flow'
                FD_TCombo_SelectParam.TSelectedIndex = 12
            Case 1308 'DOP Gain'
                FD_TCombo_SelectParam.TSelectedIndex = 13
            Case 1313 'DOP Signal Quality'
                FD_TCombo_SelectParam.TSelectedIndex = 14
            Case 1206 'TT DeltaT'
                FD_TCombo_SelectParam.TSelectedIndex = 15
            Case 1221 'TT Sound Speed'
                FD_TCombo_SelectParam.TSelectedIndex = 16
            Case 1304 'DOP Frequency'
                FD_TCombo_SelectParam.TSelectedIndex = 17
        End Select

        DisplayMonitorType = MonitorType
        ' An unknown monitor gives blank, greyed-out labels, a -1..1 range, a scaling of 1 and a
        ' hidden graph.
        If DisplayMonitorType = modSYMEDORBusComm_Constants.MonitorDataEnum.RFIBUS_MONITOR_UNKNOWN Then
            FD_Label_Value.Text = ""
            ValueFormatString = "#.00"
            ValueStringPadding = 10
            ValueMin = -1
            ValueMax = 1
            FD_Label_Units.Text = ""
            MiniGraphScaling = 1
            FD_Label_Value.ForeColor = Color.Gray
            FD_Label_Units.ForeColor = Color.Gray
            FD_MiniGraph.Visible = False
        Else
            ' Placeholder text stays until the first snapshot fills in real units and values.
            FD_Label_Units.Text = "--"
            FD_Label_Value.Text = "..."
            ValueFormatString = "#0.00"
            ValueStringPadding = 9
            ValueMin = -1000000
            ValueMax = 1000000
            FD_MiniGraph.Visible = False

            FD_TCombo_SelectParam.Font = New Font("Microsoft Sans Serif", 8, FontStyle.Bold)
            FD_TCombo_SelectParam.ForeColor = Color.White
            ' Reuses the fonts RedrawMeter last built for the current layout.
            FD_Label_Value.Font = mValueFont
            FD_Label_Units.Font = mUnitsFont
            FD_Label_Value.ForeColor = Color.Lime
            FD_Label_Units.ForeColor = Color.Lime
        End If
    End Sub

    ''' <summary>
    ''' u, x and v are percentages of the control height for the selector, value and units rows. For
    ''' example, in the 4-up layout with Height 200, the selector gets 40 and the value gets 120.
    ''' The units get 40 when the graph is shown, and the graph takes the rest minus the border.
    ''' Without the graph, the units take everything below the value.
    ''' </summary>
    Private Sub RedrawMeter()
        Dim no_controls_font As New Font("Microsoft Sans Serif", 14, FontStyle.Bold)
        Dim one_control_font As Font = New Font("Microsoft Sans Serif", 10, FontStyle.Bold)
        Dim TCbox_font As Font = one_control_font
        Dim iWidth As Integer = 1
        ' The old fonts are kept so they can be disposed after the labels switch to the new ones.
        Dim oldUnitsFont As Font = mUnitsFont
        Dim oldValueFont As Font = mValueFont

        Dim u, v, w, x As Single
        ' Groups the size and position changes below into one layout pass at ResumeLayout.
        SuspendLayout()

        ' Only counts 1, 3 and 4 are handled. Any other count leaves u and x at 0, so the selector
        ' and value rows get no height, the units fill the panel and the fonts stay unchanged.
        Select Case mMeterCount
            Case 1 '-- FULLSCREEN'
                u = 10
                x = 70
                v = 20
                w = 0
                TCbox_font = no_controls_font
                If mIsPlusSized Then
                    mUnitsFont = New Font("Lucida Console", 28, FontStyle.Bold)
                    mValueFont = New Font("Lucida Console", 58, FontStyle.Bold)
                Else
                    mUnitsFont = New Font("Lucida Console", 28, FontStyle.Bold)
                    mValueFont = New Font("Lucida Console", 72, FontStyle.Bold)
                End If
            Case 3 '-- HALFSCREEN'
                If False Then
                    If mMeterIndex = FlexDisplay_Index.A Then
                        u = 10
                        x = 70
                        v = 20
                        w = 0
                        TCbox_font = no_controls_font
                        If mIsPlusSized Then
                            mUnitsFont = New Font("Lucida Console", 32, FontStyle.Bold)
                            mValueFont = New Font("Lucida Console", 56, FontStyle.Bold)
                        Else
                            mUnitsFont = New Font("Lucida Console", 28, FontStyle.Bold)
                            mValueFont = New Font("Lucida Console", 50, FontStyle.Bold)
                        End If
                    Else
                        TCbox_font = one_control_font
                        u = 20
                        x = 60
                        v = 20
                        w = 0
                        If mIsPlusSized Then
                            mUnitsFont = New Font("Lucida Console", 16, FontStyle.Bold)
                            mValueFont = New Font("Lucida Console", 28, FontStyle.Bold)
                        Else
                            mUnitsFont = New Font("Lucida Console", 12, FontStyle.Bold)
                            mValueFont = New Font("Lucida Console", 24, FontStyle.Bold)
                        End If
                    End If
                Else
                    ' In the three-meter layout, meter A gets the large, full-screen-like
                    ' proportions, and every other meter gets the 4-up proportions.
                    If mMeterIndex = FlexDisplay_Index.A Then
                        u = 10
                        x = 70
                        v = 20
                        w = 0
                        FD_TCombo_SelectParam.Font = mSmallTComboFont
                        TCbox_font = no_controls_font
                        If mIsPlusSized Then
                            mUnitsFont = New Font("Lucida Console", 32, FontStyle.Bold)
                            mValueFont = New Font("Lucida Console", 72, FontStyle.Bold)
                        Else
                            mUnitsFont = New Font("Lucida Console", 28, FontStyle.Bold)
                            mValueFont = New Font("Lucida Console", 64, FontStyle.Bold)
                        End If
                    Else
                        u = 20
                        x = 60
                        v = 20
                        w = 0
                        TCbox_font = one_control_font

                        If mIsPlusSized Then
                            mUnitsFont = New Font("Lucida Console", 18, FontStyle.Bold)
                            mValueFont = New Font("Lucida Console", 28, FontStyle.Bold)
                        Else
                            mUnitsFont = New Font("Lucida Console", 16, FontStyle.Bold)
                            mValueFont = New Font("Lucida Console", 24, FontStyle.Bold)
                        End If
                    End If
                End If
            Case 4 '-- 4-up sreen'
                u = 20
                x = 60
                v = 20
                w = 0
                FD_TCombo_SelectParam.Font = mSmallTComboFont
                TCbox_font = one_control_font
                If mIsPlusSized Then
                    mUnitsFont = New Font("Lucida Console", 18, FontStyle.Bold)
                    mValueFont = New Font("Lucida Console", 34, FontStyle.Bold)
                Else
                    mUnitsFont = New Font("Lucida Console", 16, FontStyle.Bold)
                    mValueFont = New Font("Lucida Console", 30, FontStyle.Bold)
                End If
        End Select


        ' The Contains checks keep FD_MiniGraph from being added twice or removed when it is
        ' absent. Any option other than AlwaysShow removes and hides it.
        If mShowBar = FlexDisplay_WeeBar.AlwaysShow Then
            If Me.Controls.Contains(FD_MiniGraph) Then
            Else : Me.Controls.Add(FD_MiniGraph)
            End If
        Else
            If Me.Controls.Contains(FD_MiniGraph) Then
                Me.Controls.Remove(FD_MiniGraph)
            Else

            End If
            FD_MiniGraph.Visible = False
        End If

        '-- set width stuff'
        Dim iFullWidth As Integer = Width
        ' iWidth is a 1-pixel border, so each child is Width minus 2 wide and starts at x = 1.
        FD_TCombo_SelectParam.Width = iFullWidth - iWidth * 2
        FD_Label_Value.Width = iFullWidth - iWidth * 2
        FD_Label_Units.Width = iFullWidth - iWidth * 2
        FD_MiniGraph.Width = iFullWidth - iWidth * 2

        '-- set height stuff -'
        FD_TCombo_SelectParam.Location = New Point(iWidth, iWidth)
        ' The Single product is converted to the Integer Height, so 20/100 * 199 = 39.8 becomes
        ' 40.
        FD_TCombo_SelectParam.Height = u / 100 * Height
        FD_Label_Value.Location = New Point(iWidth, FD_TCombo_SelectParam.Location.Y + FD_TCombo_SelectParam.Height + 0)
        FD_Label_Value.Height = x / 100 * Height

        ' The graph's membership in Controls, set just above, decides whether the units row gets a
        ' fixed share or all the remaining height.
        If Me.Controls.Contains(FD_MiniGraph) Then
            FD_Label_Units.Location = New Point(iWidth, FD_Label_Value.Location.Y + FD_Label_Value.Height + 0)
            FD_Label_Units.Height = v / 100 * Height
            FD_MiniGraph.Location = New Point(iWidth, FD_Label_Units.Location.Y + FD_Label_Units.Height + 0)
            FD_MiniGraph.Height = Height - FD_MiniGraph.Location.Y - iWidth
        Else
            FD_Label_Units.Location = New Point(iWidth, FD_Label_Value.Location.Y + FD_Label_Value.Height + 0)
            FD_Label_Units.Height = Height - FD_Label_Units.Location.Y - iWidth
            ' With no graph, it is parked at the bottom-right corner with zero height.
            FD_MiniGraph.Location = Size
            FD_MiniGraph.Height = 0

        End If

        FD_Label_Value.Font = mValueFont
        FD_Label_Units.Font = mUnitsFont
        ' An old font is disposed only when neither the field nor the label still refers to it.
        ' For an unhandled count, the field keeps the same object, so nothing is freed.
        If oldUnitsFont IsNot Nothing AndAlso oldUnitsFont IsNot mUnitsFont AndAlso oldUnitsFont IsNot FD_Label_Units.Font Then oldUnitsFont.Dispose()
        If oldValueFont IsNot Nothing AndAlso oldValueFont IsNot mValueFont AndAlso oldValueFont IsNot FD_Label_Value.Font Then oldValueFont.Dispose()
        ' These temporary fonts were only given to TCbox_font, which no control receives, so they
        ' can be released here.
        no_controls_font.Dispose()
        one_control_font.Dispose()
        ResumeLayout()
    End Sub

    ''' <summary>
    ''' Every size, visibility and layout change runs the whole layout again and rebuilds the fonts.
    ''' </summary>
    Private Sub FlexDisplay_SizeChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.SizeChanged
        RedrawMeter()
    End Sub

    Private Sub FlexDisplay_VisibleChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.VisibleChanged

        RedrawMeter()
    End Sub

    Private Sub FlexDisplay_Layout(ByVal sender As Object, ByVal e As System.Windows.Forms.LayoutEventArgs) Handles Me.Layout
        RedrawMeter()
    End Sub

    Private Sub FD_Button_SelectParam_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Marks that the user asked to change the shown parameter.
        ChangeMonitorFlag = True
    End Sub

    ''' <summary>
    ''' A selection by the user clears both labels until the next setup call or snapshot fills them
    ''' again.
    ''' </summary>
    Private Sub FD_TCombo_SelectParam_TSelectedItemChanged(ByVal sender As Object) Handles FD_TCombo_SelectParam.TSelectedItemChanged
        ChangeMonitorFlag = True

        FD_Label_Value.Text = ""
        FD_Label_Units.Text = ""
    End Sub
End Class
