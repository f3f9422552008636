' Provides the status strip of the portable app as a user control: it shows flow, signal, battery,
' logging, clock and site name, and switches between several sub-panels stacked at its bottom
' edge. The host form pushes data in through the public UpdateStatusBar_* and Update* methods and
' reacts to the T* events that the control raises from clicks. Panel switching is driven by
' mSelectedStatusPanel. DoNavigation and ForcePanel change it, and UpdateSelectedPanel moves
' panels only when it differs from mPrevSelectedStatusPanel. The shutdown slider, the low-battery
' countdown and the home-button hold each run on their own timer, and all of them share the
' mShutdown_LockBegin flag once shutdown starts.
Imports System.ComponentModel

Public Class StatusBar
	Inherits System.Windows.Forms.UserControl

    ''' <summary>
    ''' Milliseconds the home button has been held down. StatusBar_HomeTimer adds its interval to it
    ''' on each tick, and a press resets it to zero.
    ''' </summary>
    Private mFingerCount As Integer

	'Private globals
	Private clocktickcount As Integer = 0
	Private mEntryUnits As RFIbus_EntryUnits
	''' <summary>
	''' Set by LowPowerShutoffMode_On. LowPowerShutoffMode_Off restores the earlier panel only while
	''' this is set, so the many Off calls made from battery updates do not keep forcing panels.
	''' </summary>
	Private bLowPowerShutoffEngaged As Boolean = False

	'Public events to calling form in mdi form
    Public Event TBeginShutdown()
	Public Event TGoHome()
	Public Event TToggleFullScreen()
	Public Event TWizardModeChange()
    Public Event TWizardAdvance()
	Public Event TPowerIconClick()
	Public Event TSignalStrengthIconClick()
	Public Event TLogIconClick()
	Public Event TSiteIconClick()
	Public Event TConnectionIconClick()
    Public Event TSBLanguageClick()

    ''' <summary>
    ''' The panel that should be shown. UpdateSelectedPanel repositions panels only when this
    ''' differs from mPrevSelectedStatusPanel.
    ''' </summary>
    Public mSelectedStatusPanel As SelectedStatusBar = SelectedStatusBar.Standard
    ''' <summary>
    ''' The panel last laid out. Setting it to None or -1 makes the next UpdateSelectedPanel see a
    ''' change and lay the panels out again.
    ''' </summary>
    Private mPrevSelectedStatusPanel As SelectedStatusBar = SelectedStatusBar.None

	'-----------------------------------------
	'Shutting down code
    Private mShutdown_ShutDownButtonLocation As Point
    ''' <summary>
    ''' Parent form location at the moment of the press; subtracting it turns screen coordinates
    ''' into form coordinates.
    ''' </summary>
    Private mShutdown_FormCursorOffset As Point
    ''' <summary>
    ''' Form-relative cursor at the press; subtracting it gives the drag distance since the press.
    ''' </summary>
    Private mShutdown_DeltaCursorOffset As Point
    ''' <summary>
    ''' Press point expressed in the coordinates of the button's parent (button location plus click
    ''' offset inside the button).
    ''' </summary>
    Private mShutdown_LocalCursorOffset As Point
    ''' <summary>
    ''' True while the slide button sits locked at the far end. A mouse up in that state starts the
    ''' shutdown.
    ''' </summary>
    Private mShutdown_ButtonLocked As Boolean = False
    ''' <summary>
    ''' Set once DoShutDown runs. All slide handlers then exit early, and nothing in this class
    ''' clears it again.
    ''' </summary>
    Private mShutdown_LockBegin As Boolean = False

	Private mFullScreenControl As Boolean = False

	''' <summary>
	''' Flipped on each click of StatusBar_NullValue.
	''' </summary>
	Private mNullableValue_FlowOrTime_ As Boolean = False
	''' <summary>
	''' Written by FlowmeterConnected.
	''' </summary>
	Private mFlowmeter_IsConnected As Boolean = False


	Private colorControlBorder3D_Top_1 As Color = System.Drawing.Color.Black
    Private colorControlBorder3D_Right_1 As Color = System.Drawing.Color.Black
    Private colorControlBorder3D_Left_1 As Color = System.Drawing.Color.Black
    Private colorControlBorder3D_Bottom_1 As Color = System.Drawing.Color.Black

	''' <summary>
	''' Changing this re-runs UpdateSelectedPanel. While it is True, cbtnHomeClick does not raise
	''' TGoHome.
	''' </summary>
	<DefaultValue(False), _
	Category("Appearance")> _
	Public Property IsFullScreenControl() As Boolean
		Get
			Return (mFullScreenControl)
		End Get
		Set(ByVal Value As Boolean)
			mFullScreenControl = Value
			UpdateSelectedPanel()
		End Set
	End Property
	''' <summary>
	''' Panel that was showing before low-power mode forced the Shutdown panel;
	''' LowPowerShutoffMode_Off restores it.
	''' </summary>
	Private mAutoShutdownPrevPanel As SelectedStatusBar = SelectedStatusBar.Shutdown
	''' <summary>
	''' Initialised from the constant below. VB constants are fixed at compile time, so the
	''' declaration order does not matter.
	''' </summary>
	Private mAutoShutdownCounter As Integer = mAutoShutdownCounterMax
	''' <summary>
	''' The auto-shutdown timer ticks every 1000 ms, so this is the starting number of countdown
	''' seconds.
	''' </summary>
	Private Const mAutoShutdownCounterMax As Integer = 120 '120 seconds = 2 minutes.
	'This variable should be moved entirely to saved settings.
	Public mSBTimeDisplayType1224_24True As Boolean = False 'False=AM/PM, True = 24 Hour Clock

	''' <summary>
	''' With DoRotate True, the panel advances Standard, TTSetup, SystemDebug, Wizard, About,
	''' Shutdown, then back to Standard. With False, only the layout is reapplied. Leaving the
	''' Wizard panel raises TWizardModeChange so the host can react.
	''' </summary>
	Public Sub DoNavigation(Optional ByVal DoRotate As Boolean = True)

		If DoRotate = True Then
            Select Case mSelectedStatusPanel
                Case SelectedStatusBar.Standard
                    mSelectedStatusPanel = SelectedStatusBar.TTSetup
                Case SelectedStatusBar.TTSetup
                    mSelectedStatusPanel = SelectedStatusBar.SystemDebug
                Case SelectedStatusBar.SystemDebug
                    mSelectedStatusPanel = SelectedStatusBar.Wizard
                Case SelectedStatusBar.Wizard
                    RaiseEvent TWizardModeChange()
                    mSelectedStatusPanel = SelectedStatusBar.About
                Case SelectedStatusBar.About
                    mSelectedStatusPanel = SelectedStatusBar.Shutdown
                Case SelectedStatusBar.Shutdown
                    mSelectedStatusPanel = SelectedStatusBar.Standard
                ' Logging, None and any other value are not in the rotation; they fall back to
                ' Standard and reset the previous panel so the layout is redone.
                Case Else
                    mSelectedStatusPanel = SelectedStatusBar.Standard
                    mPrevSelectedStatusPanel = SelectedStatusBar.None
            End Select
        Else
        End If
        UpdateSelectedPanel()
    End Sub

    ''' <summary>
    ''' Each release of the nav button advances one panel. Focus returns to the status bar
    ''' afterwards.
    ''' </summary>
    Private Sub cbtnStatusNav_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles cbtnStatusNav.MouseUp
        DoNavigation(True)
        Me.Focus()
    End Sub

    ''' <summary>
    ''' Setting the previous panel to -1 makes UpdateSelectedPanel see a change whenever the current
    ''' panel value is not -1. The fonts and shutdown caption are reloaded for the current language
    ''' before the relayout.
    ''' </summary>
    Public Sub ForcePanelUpdate()
        mPrevSelectedStatusPanel = -1
        Me.StatusBar_NullValue.Font = ScreenForm.commInternalComm.Settings.ComboInits.MultiLanguage_GetCurrentFont(8, FontStyle.Bold)
        Me.lblStatus_Spacing.Font = ScreenForm.commInternalComm.Settings.ComboInits.MultiLanguage_GetCurrentFont(8, FontStyle.Bold)
        Me.StatusBar_WizardText.Font = ScreenForm.commInternalComm.Settings.ComboInits.MultiLanguage_GetCurrentFont(8, FontStyle.Bold)
        Me.cbtnWizard_ModeStartStop.Font = ScreenForm.commInternalComm.Settings.ComboInits.MultiLanguage_GetCurrentFont(8, FontStyle.Bold)
        Me.lblStatus_Battery_Debug.Font = ScreenForm.commInternalComm.Settings.ComboInits.MultiLanguage_GetCurrentFont(10, FontStyle.Bold)
        Me.lblStatus_PC_Debug.Font = ScreenForm.commInternalComm.Settings.ComboInits.MultiLanguage_GetCurrentFont(10, FontStyle.Bold)
        Me.lblStatus_About_Version.Font = ScreenForm.commInternalComm.Settings.ComboInits.MultiLanguage_GetCurrentFont(12, FontStyle.Bold)
        Me.cbtnShutdown_Label.Text = ScreenForm.commInternalComm.Settings.ComboInits.p_mlcap_StatusBar_SlideToShutDown

        DoNavigation(False)
    End Sub

    ''' <summary>
    ''' Jumps straight to the given panel without rotating, then lays out the panels.
    ''' </summary>
    Public Sub ForcePanel(ByRef sbarpanel As SelectedStatusBar)
        mSelectedStatusPanel = sbarpanel
        DoNavigation(False)
    End Sub

    ''' <summary>
    ''' Panels are swapped by moving them rather than hiding them. A Y of Me.Height puts a panel
    ''' just below the control's bottom edge, out of sight, while Height minus the Standard panel
    ''' height minus 4 places it inside. For example, Height 60 and panel height 50 give a visible Y
    ''' of 6. X stays at 94 in both cases.
    ''' </summary>
    Private Sub UpdateSelectedPanel()
        ' Both Y values are replaced just below; only the X of 94 carries over.
        Dim kOffScreenActiveCorner As Point = New Point(94, mAutoShutdownCounterMax)
        Dim kOffScreenInActiveCorner As Point = New Point(94, 6)

        kOffScreenActiveCorner.Y = Me.Height
        kOffScreenInActiveCorner.Y = Me.Height - SubPanel_Standard1.Height - 4

        ' Nothing moves until the control has a parent, and nothing moves if the panel has not
        ' changed, so repeated calls cost nothing.
        If Not (Me.Parent Is Nothing) And Not (mPrevSelectedStatusPanel = mSelectedStatusPanel) Then
            ' A panel stays Visible once it has been shown, so this check only skips panels that
            ' were never shown.
            If SubPanel_Standard1.Visible = True Then
                SubPanel_Standard1.Location = kOffScreenActiveCorner
            End If
            If SubPanel_ShutDown1.Visible = True Then
                SubPanel_ShutDown1.Location = kOffScreenActiveCorner
            End If
            If SubPanel_Logging1.Visible = True Then
                SubPanel_Logging1.Location = kOffScreenActiveCorner
            End If
            If SubPanel_Wizard1.Visible = True Then
                SubPanel_Wizard1.Location = kOffScreenActiveCorner
            End If
            ' The version text is rebuilt whenever a relayout finds the About panel already
            ' visible.
            If SubPanel_About1.Visible = True Then
                If Not ScreenForm.commInternalComm Is Nothing Then
                    Me.lblStatus_About_Version.Text = ScreenForm.commInternalComm.Settings.ComboInits.p_mlCap_StatusBar_Version + " " + VersionRev
                Else : lblStatus_About_Version.Text = ""
                End If
                SubPanel_About1.Location = kOffScreenActiveCorner
            End If

            If SubPanel_TT_Setup1.Visible = True Then
                SubPanel_TT_Setup1.Location = kOffScreenActiveCorner
            End If

            If SubPanel_SystemDebug1.Visible = True Then
                SubPanel_SystemDebug1.Location = kOffScreenActiveCorner
            End If

            ' Logging is reachable only through ForcePanel. None matches no case, so all panels
            ' stay off-screen.
            Select Case mSelectedStatusPanel
                Case SelectedStatusBar.Standard
                    SubPanel_Standard1.Visible = True
                    SubPanel_Standard1.Location = kOffScreenInActiveCorner
                Case SelectedStatusBar.Shutdown
                    SubPanel_ShutDown1.Visible = True
                    SubPanel_ShutDown1.Location = kOffScreenInActiveCorner
                Case SelectedStatusBar.Logging
                    SubPanel_Logging1.Visible = True
                    SubPanel_Logging1.Location = kOffScreenInActiveCorner
                Case SelectedStatusBar.Wizard
                    SubPanel_Wizard1.Visible = True
                    SubPanel_Wizard1.Location = kOffScreenInActiveCorner
                Case SelectedStatusBar.About
                    SubPanel_About1.Visible = True
                    SubPanel_About1.Location = kOffScreenInActiveCorner
                Case SelectedStatusBar.SystemDebug
                    SubPanel_SystemDebug1.Visible = True
                    SubPanel_SystemDebug1.Location = kOffScreenInActiveCorner
                Case SelectedStatusBar.TTSetup
                    SubPanel_TT_Setup1.Visible = True
                    SubPanel_TT_Setup1.Location = kOffScreenInActiveCorner
            End Select

            ' Recording the laid-out panel is what lets the next call skip work when nothing
            ' changed.
            mPrevSelectedStatusPanel = mSelectedStatusPanel
        End If

        ' The nav button image is resized only while the Standard panel is selected.
        If mSelectedStatusPanel = SelectedStatusBar.Standard Then
            cbtnStatusNav.ImageSize = New Point(20, 20)
            If mFullScreenControl = True Then
            Else
            End If
        Else
        End If
    End Sub

    Private Sub StatusBar_Layout(ByVal sender As Object, ByVal e As System.Windows.Forms.LayoutEventArgs) Handles Me.Layout

    End Sub

    ''' <summary>
    ''' Capturing the shutdown button's home location here must happen before any drag, because
    ''' ReturnShutdownButtonHome and the tick handler use it. Setting the previous panel to None
    ''' forces the first layout.
    ''' </summary>
    Private Sub StatusBar_Load(ByVal sender As Object, _
	 ByVal e As System.EventArgs) Handles MyBase.Load
        mSelectedStatusPanel = SelectedStatusBar.Standard
        mPrevSelectedStatusPanel = SelectedStatusBar.None
        mAutoShutdownPrevPanel = SelectedStatusBar.Standard
        mShutdown_ShutDownButtonLocation = Me.cbtnShutDown.Location
        mShutdown_LockBegin = False
        UpdateSelectedPanel()
    End Sub

    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        Me.SetStyle(ControlStyles.AllPaintingInWmPaint, True)
        Me.SetStyle(ControlStyles.UserPaint, True)
        Me.SetStyle(ControlStyles.DoubleBuffer, True)
        Me.SetStyle(ControlStyles.SupportsTransparentBackColor, True)


    End Sub

	''' <summary>
	''' Screen cursor minus the parent form location gives form-relative coordinates.
	''' </summary>
	Private Function GetFormRefdCursor() As Point
        Return System.Windows.Forms.Cursor.Position - CType(mShutdown_FormCursorOffset, Size)
	End Function

	''' <summary>
	''' Drag distance since the press. For example, a press at form point (300,40) with the cursor
	''' now at (350,42) gives (50,2).
	''' </summary>
	Private Function GetDeltaCursor() As Point
		Return GetFormRefdCursor() - CType(mShutdown_DeltaCursorOffset, Size)
	End Function

	''' <summary>
	''' Current cursor in the button parent's coordinates. For example, a click at (10,8) inside a
	''' button at (5,4) stores (15,12); with a delta of (50,2) this returns (65,14).
	''' </summary>
	Private Function GetLocalRefdCursor() As Point
		Return GetDeltaCursor() + CType(mShutdown_LocalCursorOffset, Size)
	End Function

	''' <summary>
	''' Once shutdown has begun, the button is left where it is.
	''' </summary>
	Private Sub ReturnShutdownButtonHome()
        If mShutdown_LockBegin = True Then
            Exit Sub
        End If

		'Abort or stop button.
        StatusBar_ShutdownTimer.Stop()
        mShutdown_ButtonLocked = False
        Me.cbtnShutDown.Location = mShutdown_ShutDownButtonLocation
	End Sub

	''' <summary>
	''' Shows the shutting-down caption, stops the slide timer and sets the lock before raising
	''' TBeginShutdown. The DoEvents calls let the caption repaint and pending messages run first.
	''' </summary>
	Private Sub DoShutDown()
        Me.cbtnShutdown_Label.Text = ScreenForm.commInternalComm.Settings.ComboInits.p_mlcap_StatusBar_ShuttingDown
		Application.DoEvents() ' Allows Beep or you can use vb Timer.
        Me.StatusBar_ShutdownTimer.Stop()
		Application.DoEvents() ' Allows Beep or you can use vb Timer.
        mShutdown_LockBegin = True
		Application.DoEvents() ' Allows Beep or you can use vb Timer.
		RaiseEvent TBeginShutdown()
	End Sub

	''' <summary>
	''' A 20 ms timer (about 50 updates a second) tracks the finger while it is down. The offsets
	''' taken here are the reference for GetDeltaCursor and GetLocalRefdCursor, and ParentForm must
	''' exist for this to work.
	''' </summary>
	Private Sub cbtnShutDown_MouseDown(ByVal sender As Object, _
	 ByVal e As System.Windows.Forms.MouseEventArgs) Handles cbtnShutDown.MouseDown

        If mShutdown_LockBegin = True Then
            Exit Sub
        End If

        Me.StatusBar_ShutdownTimer.Interval = 20
        Me.StatusBar_ShutdownTimer.Start()
        mShutdown_ButtonLocked = False
        mShutdown_FormCursorOffset = Me.ParentForm.Location
        mShutdown_DeltaCursorOffset = GetFormRefdCursor()
		'Local cursor ref. plus local button pos.
        mShutdown_LocalCursorOffset = e.Location + CType(cbtnShutDown.Location, Size)
	End Sub

    ''' <summary>
    ''' Leaving the shutdown panel cancels the slide.
    ''' </summary>
    Private Sub SubPanel_ShutDown1_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles SubPanel_ShutDown1.MouseLeave
        If mShutdown_LockBegin = True Then
            Exit Sub
        End If
        ReturnShutdownButtonHome()
    End Sub

    ''' <summary>
    ''' Releasing at the locked far end shuts down; releasing anywhere else snaps the button back
    ''' home.
    ''' </summary>
    Private Sub cbtnShutDown_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles cbtnShutDown.MouseUp
        If (mShutdown_LockBegin = True) Then
            Exit Sub
        End If

        If (mShutdown_ButtonLocked = True) Then

            DoShutDown()

        Else
            ReturnShutdownButtonHome()
        End If
    End Sub

	''' <summary>
	''' Runs every 20 ms during a drag. The handler cancels the slide if the cursor goes above or
	''' below the control or left of the origin, locks the button at the far end, or otherwise makes
	''' it follow the finger horizontally.
	''' </summary>
	Private Sub StatusBar_ShutdownTimer_Tick(ByVal sender As System.Object, _
	 ByVal e As System.EventArgs) Handles StatusBar_ShutdownTimer.Tick
		
        If (mShutdown_LockBegin = True) Then
            StatusBar_ShutdownTimer.Stop()
            Exit Sub
        End If
		
        If GetLocalRefdCursor().Y < 0 Or GetLocalRefdCursor().Y > Me.Height Or GetLocalRefdCursor().X < 0 Then
            ReturnShutdownButtonHome()
            Exit Sub
        End If

		'when mouse across end of SubPanel_ShutDown1 -- Lock to end?
        If (GetLocalRefdCursor().X > SubPanel_ShutDown1.Width - (cbtnShutDown.Width * 1.5)) Then
            cbtnShutDown.Location = New Point(CInt(SubPanel_ShutDown1.Width - cbtnShutDown.Width - 1), mShutdown_ShutDownButtonLocation.Y)
            mShutdown_ButtonLocked = True 'Pop and ready to release;
        Else 'Continue FingerTracking.
            ' The button moves from its home X by the horizontal drag distance, clamped at 0. Y
            ' stays fixed, so vertical finger motion is ignored.
            cbtnShutDown.Location = New Point(Math.Max(mShutdown_ShutDownButtonLocation.X + GetDeltaCursor().X, 0), mShutdown_ShutDownButtonLocation.Y)
            mShutdown_ButtonLocked = False
        End If

	End Sub


	''' <summary>
	''' Called on every battery update at or below 5%. The flag is set each time, but a running
	''' countdown is not restarted. The current panel is saved before the Shutdown panel is forced.
	''' </summary>
	Public Sub LowPowerShutoffMode_On()
        bLowPowerShutoffEngaged = True
        If StatusBar_AutoShutdownTimer.Enabled = True Then
            Exit Sub
        End If

        mAutoShutdownPrevPanel = Me.mSelectedStatusPanel
        ForcePanel(SelectedStatusBar.Shutdown)
        Me.cbtnShutdown_Label.Text = ScreenForm.commInternalComm.Settings.ComboInits.p_mlcap_StatusBar_AutoShuttingDown
        mAutoShutdownCounter = StatusBar.mAutoShutdownCounterMax
        StatusBar_AutoShutdownTimer.Interval = 1000
        StatusBar_AutoShutdownTimer.Enabled = True
    End Sub

	''' <summary>
	''' Called on most battery updates, so the caption and counter are reset and the countdown
	''' stopped each time. The panel is restored only when low-power mode was actually engaged.
	''' </summary>
	Public Sub LowPowerShutoffMode_Off()
		If bLowPowerShutoffEngaged = True Then
			ForcePanel(mAutoShutdownPrevPanel)
		End If
		bLowPowerShutoffEngaged = False
        Me.cbtnShutdown_Label.Text = ScreenForm.commInternalComm.Settings.ComboInits.p_mlcap_StatusBar_SlideToShutDown
        mAutoShutdownCounter = StatusBar.mAutoShutdownCounterMax
        StatusBar_AutoShutdownTimer.Enabled = False
    End Sub

	''' <summary>
	''' Shutdown fires only once the counter drops below -1. Starting from 120, the label counts 120
	''' down to 1, the counter then passes 0 and -1, and DoShutDown runs on the 123rd tick, about
	''' 123 seconds after the countdown starts.
	''' </summary>
	Private Sub StatusBar_AutoShutdownTimer_Tick(ByVal sender As System.Object, _
	 ByVal e As System.EventArgs) Handles StatusBar_AutoShutdownTimer.Tick
        If mAutoShutdownCounter < -1 Then
            mAutoShutdownCounter = 0 'For tick code below'
            StatusBar_AutoShutdownTimer.Enabled = False
            DoShutDown()
        End If
        If mAutoShutdownCounter > 0 Then
            Me.cbtnShutdown_Label.Text = ScreenForm.commInternalComm.Settings.ComboInits.p_mlcap_StatusBar_AutoShuttingDown & " " & mAutoShutdownCounter.ToString
        End If
        mAutoShutdownCounter -= 1

    End Sub

    ''' <summary>
    ''' In English units, the inch value and fraction string are shown as given. Otherwise the
    ''' inches are converted to millimetres: "1.5" becomes 38.1 and shows "38.1mm". Text that Val
    ''' cannot parse becomes 0, which the "#.0" format shows as ".0".
    ''' </summary>
    Public Sub UpdateStatusBar_From_SpacingData(ByVal SpacingInches As String, ByVal SpacingFractionString As String, ByVal SpacingMode As String, ByVal EntryUnits As RFIbus_EntryUnits)
        If EntryUnits = RFIbus_EntryUnits.EntryUnits_English Then
            lblStatus_Spacing.Text = ScreenForm.commInternalComm.Settings.ComboInits.p_mlcap_StatusBar_TT_TransducerSpacing & " " _
                & SpacingInches & " = " _
                & SpacingFractionString & " : " _
                & SpacingMode & " Mode "
        Else
            lblStatus_Spacing.Text = ScreenForm.commInternalComm.Settings.ComboInits.p_mlcap_StatusBar_TT_TransducerSpacing & " " _
                & (Val(SpacingInches) * 25.4).ToString("#.0") & "mm: " _
                & SpacingMode & " Mode "
        End If
    End Sub


    ''' <summary>
    ''' Each call steps the icon through 4, 5, 6, 1 and back to 4, so repeated calls animate it. Any
    ''' other starting index jumps to 4. Refresh repaints immediately rather than waiting for the
    ''' message loop.
    ''' </summary>
    Public Sub UpdateStatusBar_UpdatingFlowmeter()
        StatusBar_OverStatus.SuspendLayout()
        Select Case StatusBar_OverStatus.ImageIndex
            Case 4
                StatusBar_OverStatus.ImageIndex = 5
            Case 5
                StatusBar_OverStatus.ImageIndex = 6
            Case 6
                StatusBar_OverStatus.ImageIndex = 1
            Case Else
                StatusBar_OverStatus.ImageIndex = 4
        End Select
        StatusBar_OverStatus.ResumeLayout()
        StatusBar_OverStatus.Refresh()
    End Sub

    Public Sub UpdateStatusBar_NoNewSettings()
        ' Index 0 is the same "Okay" icon set by the flow snapshot update.
        StatusBar_OverStatus.ImageIndex = 0
    End Sub


    ''' <summary>
    ''' Shows placeholders when no meter is connected. Power index 11 is the same icon used for a
    ''' missing battery or suppressed readings.
    ''' </summary>
    Public Sub UpdateStatusBar_NoConnection()
        Me.StatusBar_NullValue.Text = "--"
        Me.StatusBar_FlowRate.Text = "--"
        Me.StatusBar_Power.ImageIndex = 11
        Me.lblStatus_Battery_Debug.Text = ScreenForm.commInternalComm.Settings.ComboInits.p_mlcap_StatusBar_NoConnection
        Me.StatusBar_SignalStrength1.Text = "NC"
        Me.StatusBar_SignalStrength2.Text = "NC"
        Me.StatusBar_SignalStrength3.Text = "NC"
        Me.StatusBar_SignalStrength1.ImageIndex = 0
        Me.StatusBar_SignalStrength2.ImageIndex = 0
        Me.StatusBar_SignalStrength3.ImageIndex = 0
        Me.lblStatus_Spacing.Text = ScreenForm.commInternalComm.Settings.ComboInits.p_mlcap_StatusBar_NoConnection
        StatusBar_OverStatus.ImageIndex = 1
    End Sub

	''' <summary>
	''' The flow rate is shown to two decimals with its units on a second line. The raw delta-T (ns)
	''' and offset (us) share the NullValue label. The meter mode selects which quality figure
	''' drives the signal icons.
	''' </summary>
	Public Sub UpdateStatusBar_From_FlowSnapshot(ByVal SnapshotData As PortableFullSnapshotV1)
		Me.StatusBar_OverStatus.ImageIndex = 0 'Okay!
        Me.StatusBar_FlowRate.Text = Format(SnapshotData.GetDataDecimal(MonitorDataEnum.RFIBUS_MONITOR_METER_FLOWRATE), "#0.00") & vbCrLf & SnapshotData.GetUnitsString_ByMonitor(MonitorDataEnum.RFIBUS_MONITOR_METER_FLOWRATE)
        Me.StatusBar_NullValue.Text = ScreenForm.commInternalComm.Settings.ComboInits.p_mlcap_StatusBar_TT_RawDT & " " _
                    & Format(SnapshotData.GetDataDecimal(MonitorDataEnum.RFIBUS_MONITOR_TRANSIT_DELTAT_LONGAVE), "##0.000") & " ns" & vbCrLf _
                    & ScreenForm.commInternalComm.Settings.ComboInits.p_mlcap_StatusBar_TT_Offset & " " _
                    & Format(SnapshotData.GetDataDecimal(MonitorDataEnum.RFIBUS_MONITOR_TRANSIT_TOF_DELTACALC_LONGAVE), "##0.000") & " us"

        Dim SignalQuality As Decimal
        Select Case SnapshotData.GetDataDecimal(MonitorDataEnum.RFIBUS_MONITOR_METER_MODE)
            Case RFIbus_MeterMode.MeterMode_Transit
                Me.StatusBar_SignalStrength1.Text = "T"
                Me.StatusBar_SignalStrength2.Text = "T"
                Me.StatusBar_SignalStrength3.Text = "T"

                SignalQuality = SnapshotData.GetDataDecimal(MonitorDataEnum.RFIBUS_MONITOR_TRANSIT_SIGNAL_QUALITY)
            Case RFIbus_MeterMode.MeterMode_Doppler
                Me.StatusBar_SignalStrength1.Text = "D"
                Me.StatusBar_SignalStrength2.Text = "D"
                Me.StatusBar_SignalStrength3.Text = "D"

                SignalQuality = SnapshotData.GetDataDecimal(MonitorDataEnum.RFIBUS_MONITOR_DOPPLER_QUALITY)
            Case Else
                Me.StatusBar_SignalStrength1.Text = "-"
                Me.StatusBar_SignalStrength2.Text = "-"
                Me.StatusBar_SignalStrength3.Text = "-"

                SignalQuality = 0
        End Select

        ' The tests use strict greater-than, so a quality of exactly 50 gets level 2, not 3.
        ' Transit or Doppler quality above 10 gives at least level 1, and unknown modes always get
        ' 0.
        If 75 < SignalQuality Then 'Level 4 - High
            Me.StatusBar_SignalStrength1.ImageIndex = 4
            Me.StatusBar_SignalStrength2.ImageIndex = 4
            Me.StatusBar_SignalStrength3.ImageIndex = 4
        ElseIf 50 < SignalQuality Then 'Level 3 - MedH
            Me.StatusBar_SignalStrength1.ImageIndex = 3
            Me.StatusBar_SignalStrength2.ImageIndex = 3
            Me.StatusBar_SignalStrength3.ImageIndex = 3
        ElseIf 25 < SignalQuality Then 'Level 2 - MedL
            Me.StatusBar_SignalStrength1.ImageIndex = 2
            Me.StatusBar_SignalStrength2.ImageIndex = 2
            Me.StatusBar_SignalStrength3.ImageIndex = 2
        ElseIf 10 < SignalQuality Then 'Level 1 - Low
            Me.StatusBar_SignalStrength1.ImageIndex = 1
            Me.StatusBar_SignalStrength2.ImageIndex = 1
            Me.StatusBar_SignalStrength3.ImageIndex = 1
        Else
            Me.StatusBar_SignalStrength1.ImageIndex = 0
            Me.StatusBar_SignalStrength2.ImageIndex = 0
            Me.StatusBar_SignalStrength3.ImageIndex = 0
        End If

	End Sub

    ''' <summary>
    ''' The two Static flags keep their values between calls on this instance. The battery state of
    ''' charge picks an icon and turns low-power mode on or off. A normally charging charger then
    ''' overrides that icon, and heat or cycle-count warnings finally replace it with index 11.
    ''' </summary>
    Public Sub UpdateStatusBar_From_BatterySnapshot(ByVal PowerData As PortablePowerSnapshotV1)
        Static mBatteryAlreadyConnected As Boolean = False
        Static mChargerAlreadyConnected As Boolean = False

        Dim bSuppressFullUnknown As Boolean = False
        Dim bSuppressNormal As Boolean = False
        Dim bChargerChargingNormally As Boolean
        Dim bChargerCharging_HasEstimatedTime As Boolean

        If (PowerData.IsChargerConnected) Then
            'Fully/Unknown charge code.
            If PowerData.ChargerStatus And 32768 Then
                bChargerChargingNormally = True
            Else
                bChargerChargingNormally = False
            End If

            ' Ends True only when a positive time-to-full is reported and ChargerMode is
            ' PowerChargerMode_NotCharging, because any other mode clears it below.
            If 0 < PowerData.AverageTimeToFull_min And PowerData.IsChargerConnected = True Then
                bChargerCharging_HasEstimatedTime = True
            Else
                bChargerCharging_HasEstimatedTime = False
            End If

            If PowerData.ChargerMode <> PowerChargerModeEnum.PowerChargerMode_NotCharging Then
                bChargerCharging_HasEstimatedTime = False
            End If
        Else
            bChargerChargingNormally = False
            bChargerCharging_HasEstimatedTime = False
        End If

        If PowerData.IsBatteryConnected Then
            ' Indicate super high, very low temperature.
            If PowerData.Temperature_C > 80 Then
                bSuppressNormal = True
            ElseIf PowerData.Temperature_C > 65 Then
                bSuppressFullUnknown = True
            ElseIf PowerData.Temperature_C < -40 Then
            ElseIf PowerData.Temperature_C < -20 Then
            End If

            ' Any cycle count of 300 or more sets bSuppressFullUnknown, since both remaining
            ' branches set it.
            If PowerData.CycleCounts_N < 300 Then
            ElseIf PowerData.CycleCounts_N > 400 Then
                bSuppressFullUnknown = True
            Else
                bSuppressFullUnknown = True
            End If
        Else
        End If

        If PowerData.IsBatteryConnected Then
            mBatteryAlreadyConnected = True
            ' State-of-charge tiers: above 90 gives 4, above 70 gives 3, above 45 gives 2, above
            ' 20 gives 1, and otherwise 0. Only 5% or less turns low-power mode on; 6% turns it
            ' off.
            If PowerData.GetAdjustedStateOfCharge_Pct > 90 Then
                StatusBar_Power.ImageIndex = 4
                LowPowerShutoffMode_Off()
            ElseIf PowerData.GetAdjustedStateOfCharge_Pct > 70 Then
                StatusBar_Power.ImageIndex = 3
                LowPowerShutoffMode_Off()
            ElseIf PowerData.GetAdjustedStateOfCharge_Pct > 45 Then
                StatusBar_Power.ImageIndex = 2
                LowPowerShutoffMode_Off()
            ElseIf PowerData.GetAdjustedStateOfCharge_Pct > 20 Then
                StatusBar_Power.ImageIndex = 1
                LowPowerShutoffMode_Off()
            ElseIf PowerData.GetAdjustedStateOfCharge_Pct > 10 Then
                StatusBar_Power.ImageIndex = 0
                LowPowerShutoffMode_Off()
            ElseIf PowerData.GetAdjustedStateOfCharge_Pct > 5 Then
                StatusBar_Power.ImageIndex = 0
                LowPowerShutoffMode_Off()
            Else
                StatusBar_Power.ImageIndex = 0
                LowPowerShutoffMode_On()
            End If
        Else
            'Battery not connected.
            If mBatteryAlreadyConnected = True Then
                LowPowerShutoffMode_Off()
            End If
            mBatteryAlreadyConnected = False
            StatusBar_Power.ImageIndex = 11
        End If

        If PowerData.IsChargerConnected Then
            ' A normal charge cancels the countdown even at 5% or less, and replaces the battery
            ' icon: 9 to 5 by the same tiers when a time estimate exists, otherwise 10. A charger
            ' that is connected but not charging normally leaves the battery icon in place.
            If bChargerChargingNormally Then
                LowPowerShutoffMode_Off()

                If bChargerCharging_HasEstimatedTime = True Then
                    'Battery not ready, full charge - as expected.
                    If PowerData.GetAdjustedStateOfCharge_Pct > 90 Then
                        StatusBar_Power.ImageIndex = 9
                    ElseIf PowerData.GetAdjustedStateOfCharge_Pct > 70 Then
                        StatusBar_Power.ImageIndex = 8
                    ElseIf PowerData.GetAdjustedStateOfCharge_Pct > 45 Then
                        StatusBar_Power.ImageIndex = 7
                    ElseIf PowerData.GetAdjustedStateOfCharge_Pct > 20 Then
                        StatusBar_Power.ImageIndex = 6
                    Else
                        StatusBar_Power.ImageIndex = 5
                    End If
                Else
                    StatusBar_Power.ImageIndex = 10
                End If
            End If
        Else
            ' With neither charger nor battery, index 11 is set here as well.
            If Not PowerData.IsBatteryConnected Then StatusBar_Power.ImageIndex = 11
            If mChargerAlreadyConnected = True Then
                LowPowerShutoffMode_Off()
            End If
            mChargerAlreadyConnected = False
        End If

        ' These flags override any icon chosen above. For example, 95% charge at 70 C first picks
        ' 4, then ends at 11.
        If bSuppressFullUnknown Then
            StatusBar_Power.ImageIndex = 11
        End If

        If bSuppressNormal Then
            StatusBar_Power.ImageIndex = 11
        End If

        ' The debug label always shows the raw figures, even when the icon has been suppressed.
        Me.lblStatus_Battery_Debug.Text = ScreenForm.commInternalComm.Settings.ComboInits.p_mlCap_StatusBar_Battery & ": " _
                  & PowerData.GetAdjustedStateOfCharge_Pct.ToString & "%" _
				  & ", " & PowerData.AverageCurrent_A.ToString("#0.0") & "A" _
				  & ", " & PowerData.Temperature_C.ToString("#0.0") & "C"
    End Sub

	Public Sub UpdateStatusBar_From_CPUData(ByVal cpupct As Integer, _
	 ByVal cpuram As Integer, ByVal cputemp As Integer)
        Me.lblStatus_PC_Debug.Text = "PC CPU: " + cpupct.ToString & "%" + "  " & cpuram.ToString & "MB" + " " & cputemp.ToString & "C"
    End Sub

	Public Sub UpdateStatusBar_From_LogStatus(ByVal LogStatus As DataLogHandlerClass.DataLogState)
		' Any state other than Recording shows the idle icon.
		If LogStatus = DataLogHandlerClass.DataLogState.Recording Then
			Me.StatusBar_LogStatus.ImageIndex = 1
		Else
			Me.StatusBar_LogStatus.ImageIndex = 0
        End If
    End Sub

	Private Sub cbtnWizard_ModeStartStop_ClickButtonArea(ByVal Sender As Object, ByVal e As System.EventArgs) Handles cbtnWizard_ModeStartStop.ClickButtonArea
        RaiseEvent TWizardAdvance()
    End Sub

    ''' <summary>
    ''' Returns to the Standard panel if another panel is showing. TGoHome is raised only outside
    ''' full-screen control, but TWizardModeChange is raised in every case.
    ''' </summary>
    Private Sub cbtnHomeClick()
        If Not Me.Parent Is Nothing And mSelectedStatusPanel <> SelectedStatusBar.Standard Then
            mSelectedStatusPanel = SelectedStatusBar.Standard
            UpdateSelectedPanel()
        End If

		If mFullScreenControl Then
			'Do nothing if outside absolute root layer.
		Else
			RaiseEvent TGoHome()
        End If
        RaiseEvent TWizardModeChange()
        Me.Focus()
    End Sub

    Private Sub StatusBar_FlowRate_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles StatusBar_FlowRate.Click
        RaiseEvent TToggleFullScreen()
        Me.Focus()
    End Sub

    Private Sub StatusBar_NullValue_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles StatusBar_NullValue.Click
        ' Only the flag changes; the label's content is left as it is.
        mNullableValue_FlowOrTime_ = Not mNullableValue_FlowOrTime_
        Me.Focus()
    End Sub

	''' <summary>
	''' Purpose:  To update the time of day on the screen.
	''' </summary>
	Public Sub UpdateTime()
        If clocktickcount = 0 Then
            ' The interval is set to the milliseconds left until the next whole minute, so the
            ' clock updates on the minute. At second 45 this gives 15000 ms; at second 0 it gives
            ' 60000 ms.
            StatusBar_ClockUpdateTimer.Interval = (1000 * (60 - My.Computer.Clock.LocalTime.Second))
        ElseIf 1 = clocktickcount Then
            StatusBar_ClockUpdateTimer.Interval = (1000 * (60 - My.Computer.Clock.LocalTime.Second))
        Else
            StatusBar_ClockUpdateTimer.Interval = (1000 * (60 - My.Computer.Clock.LocalTime.Second))
        End If

        If mSBTimeDisplayType1224_24True = True Then
            ' The 24-hour setting shows day-month-year; otherwise month/day/year with a 12-hour
            ' time and AM/PM.
            Me.cbtnHome1.Text = My.Computer.Clock.LocalTime.ToString("dd-MM-yyyy HH:mm")
        Else
            Me.cbtnHome1.Text = My.Computer.Clock.LocalTime.ToString("M/d/yyyy hh:mm tt")
        End If
    End Sub

	''' <summary>
	''' Checks the length of the site name and auto-resizes the site
	''' name font accordingly.
	''' </summary>
	''' <param name="NewSiteName"></param>
	''' <remarks></remarks>
	Public Sub UpdateSiteName(ByVal NewSiteName As String)
        ' Names under 15 characters get 14 pt, under 30 get 12 pt, and under 45 get 8 pt. Longer
        ' names keep whatever font was last set, which may be from an earlier call. A Nothing
        ' argument throws on .Length.
        If NewSiteName.Length < 15 Then 'Autosize up if small.
            StatusBar_SiteName.Font = New Font(StatusBar_SiteName.Font.OriginalFontName, 14, FontStyle.Bold)
            StatusBar_SiteName2.Font = New Font(StatusBar_SiteName2.Font.OriginalFontName, 14, FontStyle.Bold)
        ElseIf NewSiteName.Length < 30 Then
            StatusBar_SiteName.Font = New Font(StatusBar_SiteName.Font.OriginalFontName, 12, FontStyle.Bold)
            StatusBar_SiteName2.Font = New Font(StatusBar_SiteName2.Font.OriginalFontName, 12, FontStyle.Bold)
        ElseIf NewSiteName.Length < 45 Then
            StatusBar_SiteName.Font = New Font(StatusBar_SiteName.Font.OriginalFontName, 8, FontStyle.Bold)
            StatusBar_SiteName2.Font = New Font(StatusBar_SiteName2.Font.OriginalFontName, 8, FontStyle.Bold)
            'Else Use default Font.
        End If
        StatusBar_SiteName.Text = NewSiteName
        StatusBar_SiteName2.Text = NewSiteName
    End Sub


    ''' <summary>
    ''' Purpose:  Records whether the flowmeter is connected.
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub FlowmeterConnected(ByVal IsConnected As Boolean)
        mFlowmeter_IsConnected = IsConnected
        ' The connection icon is reset to the "Okay" index whether IsConnected is True or False.
        StatusBar_OverStatus.ImageIndex = 0
        Return
    End Sub

	Private Sub StatusBar_ClockUpdateTimer_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles StatusBar_ClockUpdateTimer.Tick
		' UpdateTime recomputes the interval on each tick, so any drift is corrected against the
		' clock's seconds.
		UpdateTime()
	End Sub

    Private Sub StatusBar_Power_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles StatusBar_Power.Click
        RaiseEvent TPowerIconClick()
    End Sub

    Private Sub StatusBar_LogStatus_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles StatusBar_LogStatus.Click
        RaiseEvent TLogIconClick()
    End Sub

    Private Sub StatusBar_OverStatus_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles StatusBar_OverStatus.Click
        RaiseEvent TConnectionIconClick()
    End Sub

    Private Sub StatusBar_SiteName_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles StatusBar_SiteName.Click
        RaiseEvent TSiteIconClick()
    End Sub

    Private Sub StatusBar_SignalStrength1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles StatusBar_SignalStrength1.Click
        RaiseEvent TSignalStrengthIconClick()
    End Sub

    Private Sub lbl_Language_Select_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lbl_Language_Select.Click
        RaiseEvent TSBLanguageClick()
    End Sub

    Private Sub cbtnHome1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles cbtnHome1.MouseDown
        ' Starts polling every 200 ms to tell a short tap from a long hold.
        StatusBar_HomeTimer.Interval = 200
        mFingerCount = 0
        StatusBar_HomeTimer.Enabled = True
    End Sub

    Private Sub cbtnHome1_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles cbtnHome1.MouseUp
    End Sub

    Private Sub StatusBar_HomeTimer_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles StatusBar_HomeTimer.Tick

		' Control.MouseButtons is polled because the release may happen anywhere. With the counter
		' zeroed first, the < 2000 test passes, so cbtnHomeClick runs on each release detected
		' here.
		If Control.MouseButtons = System.Windows.Forms.MouseButtons.None Then
			StatusBar_HomeTimer.Enabled = False 'Click action:
			mFingerCount = 0
			If mFingerCount < 2000 Then
				cbtnHomeClick()
			End If
			Exit Sub
		Else
			' While held, the counter grows by 200 per tick, so it first exceeds 3000 on the 16th
			' tick (3200 ms).
			mFingerCount += StatusBar_HomeTimer.Interval
			If mFingerCount > 3000 Then
                ' The capture is named after the site text. Disabling the button and stopping this
                ' timer means the later release does not also trigger the home action.
                Dim ScreenCapturer As New Capture
                ScreenCapturer.DoScreenGrab(StatusBar_SiteName.Text)
                StatusBar_HomeTimer.Enabled = False
                Me.cbtnHome1.Enabled = False
                StatusBar_HomeTimerFlash.Interval = 300
                StatusBar_HomeTimerFlash.Enabled = True
                Exit Sub
            End If
        End If

    End Sub

    Private Sub StatusBar_HomeTimerFlash_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles StatusBar_HomeTimerFlash.Tick
        ' Re-enables the home button once, 300 ms after a screen grab.
        Me.cbtnHome1.Enabled = True
        StatusBar_HomeTimerFlash.Enabled = False
    End Sub
End Class
