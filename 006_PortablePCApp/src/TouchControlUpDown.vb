' A touch-oriented numeric entry control that shows a value between an up button on the left and a
' down button on the right, with an optional caption at the far left. Every value change goes
' through CheckValue, which rounds the value to DecimalPlaces, clamps it to the range and writes
' it to the number label; the label's TextChanged then raises TValueChanged. Pressing a button
' starts a 50 ms timer that tells a tap from a hold and speeds up stepping the longer the button
' is held. Clicking the number opens a modal keypad shared by every instance. A second timer keeps
' a short-lived focus flag that TFocused reports, and CheckButtons recomputes the layout whenever
' size or appearance settings change.
Imports System.ComponentModel

Public Class TouchControlUpDown
    ''' <summary>
    ''' Raised from the number label's TextChanged, so the sender passed on is the label, not this
    ''' control.
    ''' </summary>
    Public Event TValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

    ''' <summary>
    ''' Reads return the stored value, which CheckValue has already rounded and clamped, so it can
    ''' differ from what was assigned.
    ''' </summary>
    <Category("Data"), DefaultValue(1.1)> Public Property Value() As Double
        Get
            Return mTUDValue
        End Get
        Set(ByVal value As Double)
            CheckValue(value)
        End Set
    End Property

    ''' <summary>
    ''' Changing a bound rechecks the current value at once, so narrowing the range pulls it in; for
    ''' example, with the value at 8, setting ValueMaximum to 5 stores 5.
    ''' </summary>
    <Category("Data"), DefaultValue(-10.0)> Public Property ValueMinimum() As Double
        Get
            Return mValueMinimum
        End Get
        Set(ByVal value As Double)
            mValueMinimum = value
            CheckValue(mTUDValue)
        End Set
    End Property
    <Category("Data"), DefaultValue(10.0)> Public Property ValueMaximum() As Double
        Get
            Return mValueMaximum
        End Get
        Set(ByVal value As Double)
            mValueMaximum = value
            CheckValue(mTUDValue)
        End Set
    End Property
    ''' <summary>
    ''' Limited to 0..6, which covers every format case in DisplayValueString. Lowering it rounds
    ''' the stored value for good: 1.2345 at 2 places becomes 1.23, and going back to 4 shows
    ''' 1.2300.
    ''' </summary>
    <Category("Data"), DefaultValue(4)> Public Property DecimalPlaces() As Integer
        Get
            Return mDecimalPlaces
        End Get
        Set(ByVal value As Integer)
            If value > 6 Then
                value = 6
            End If
            If value < 0 Then
                value = 0
            End If
            mDecimalPlaces = value
            CheckValue(mTUDValue)
        End Set
    End Property
    <Category("Data"), DefaultValue("TouchTitle")> Public Property HelperTitle() As String
        Get
            Return mTouchTitle
        End Get
        Set(ByVal value As String)
            mTouchTitle = value
        End Set
    End Property

    ''' <summary>
    ''' The fraction of Height used for each square button, kept between 0.05 and 0.95.
    ''' </summary>
    <Category("Appearance"), DefaultValue(0.2)> Public Property ButtonSizeRatio() As Double
        Get
            Return mHButtonSize
        End Get
        Set(ByVal value As Double)
            If value > 0.95 Then
                value = 0.95
            End If
            If value < 0.05 Then
                value = 0.05
            End If
            mHButtonSize = value
            CheckButtons()
        End Set
    End Property

    <Category("Appearance"), DefaultValue(GetType(Color), "Transparent")> Public Property ChangingColor() As Color
        Get
            Return mChangingColor
        End Get
        Set(ByVal value As Color)
            mChangingColor = value
            CheckButtons()
        End Set
    End Property
    <Category("Data"), DefaultValue("Caption")> Public Property LabelCaption() As String
        Get
            Return mLabelString
        End Get
        Set(ByVal value As String)
            mLabelString = value
            CheckButtons()
        End Set
    End Property

    <Category("Appearance"), DefaultValue(False)> Public Property UseLabel() As Boolean
        Get
            If (mUseLabel) Then
                Return True
            Else
                Return False
            End If
        End Get
        Set(ByVal value As Boolean)
            If (value = True) Then
                mUseLabel = True
            Else
                mUseLabel = False
            End If
            CheckButtons()
        End Set
    End Property

    ''' <summary>
    ''' A percentage of Width, from 5 to 90, given to the caption; CheckButtons divides it by 100.
    ''' </summary>
    <Category("Appearance"), DefaultValue(0.5)> Public Property LabelSizePercentage() As Double
        Get
            Return mLabelSizePercent
        End Get
        Set(ByVal value As Double)
            If value > 90 Then
                value = 90
            End If
            If value < 5 Then
                value = 5
            End If
            mLabelSizePercent = value
            CheckButtons()
        End Set
    End Property

    ''' <summary>
    ''' When no font has been set, the getter returns the shared default and stores it, so it never
    ''' returns Nothing.
    ''' </summary>
    <Category("Appearance")> Public Property NumericFont() As Font
        Get
            If mNumericFont Is Nothing Then
                mNumericFont = mDefaultNumericFont
            End If
            Return mNumericFont
        End Get
        Set(ByVal value As Font)
            If value Is Nothing Then
                mNumericFont = mDefaultNumericFont
            Else
                mNumericFont = value
            End If

            CheckButtons()
        End Set
    End Property

    ''' <summary>
    ''' WinForms designer convention: ShouldSerializeNumericFont and ResetNumericFont are found by
    ''' name, so the default font is not written to designer code and can be reset from the property
    ''' grid.
    ''' </summary>
    Public Function ShouldSerializeNumericFont() As Boolean
        If mNumericFont Is Nothing OrElse mNumericFont.Equals(mDefaultNumericFont) Then
            Return False
        End If
        Return True
    End Function

    Public Function ResetNumericFont() As Boolean
        mNumericFont = mDefaultNumericFont
        NumericFont = mDefaultNumericFont
        CheckButtons()
    End Function

    ''' <summary>
    ''' Lays out the caption, the two buttons and the number label side by side. The buttons are
    ''' square and vertically centred, and 1 px gaps separate the parts.
    ''' </summary>
    Private Sub CheckButtons()
        Dim mLabelSizePercentDec As Double
        Dim mButtonSizePercent As Integer
        Dim mTUDSizeDec As Double

        tudLabel.Font = mNumericFont
        If mUseLabel Then
            mLabelSizePercentDec = mLabelSizePercent / 100
            mTUDSizeDec = 1 - mLabelSizePercentDec
            lblTUDCaption.Visible = True
            lblTUDCaption.Font = Font
            lblTUDCaption.Location = New Point(0, 0)
            lblTUDCaption.Size = New Size(Math.Floor(Width * mLabelSizePercentDec), Height)
            lblTUDCaption.Text = mLabelString
            ' With Width 502, Height 50, ratio 0.2 and 30%, the buttons are 10 px, the caption is
            ' 150 px wide, and the number label is floor(351.4) - 22 = 329 px wide.
            mButtonSizePercent = Math.Floor(mHButtonSize * Height)
            tudUp.Size = New Size(mButtonSizePercent, mButtonSizePercent)
            tudDown.Size = New Size(mButtonSizePercent, mButtonSizePercent)
            tudLabel.Size = New Size(Math.Floor(Width * mTUDSizeDec) - (mButtonSizePercent * 2) - 2, Height)
            tudUp.Location = New Point(Math.Floor(Width * mLabelSizePercentDec), Math.Floor((Height - mButtonSizePercent) / 2))
            tudLabel.Location = New Point(tudUp.Location.X + mButtonSizePercent + 1, 0)
            tudDown.Location = New Point(tudLabel.Location.X + tudLabel.Width + 1, tudUp.Location.Y)
        Else

            lblTUDCaption.Visible = False
            ' Without a caption, for Width 200, Height 50 and ratio 0.2: the buttons are 10 px,
            ' the label is 178 px wide at x 11, and the down button sits at x 190, ending exactly
            ' at the right edge.
            mButtonSizePercent = Math.Floor(mHButtonSize * Height)
            tudUp.Size = New Size(mButtonSizePercent, mButtonSizePercent)
            tudDown.Size = New Size(mButtonSizePercent, mButtonSizePercent)
            tudLabel.Size = New Size(Math.Floor(Width - (mButtonSizePercent * 2)) - 2, Height)
            tudUp.Location = New Point(0, Math.Floor((Height - mButtonSizePercent) / 2))
            tudLabel.Location = New Point(tudUp.Location.X + mButtonSizePercent + 1, 0)
            tudDown.Location = New Point(tudLabel.Location.X + tudLabel.Width + 1, tudUp.Location.Y)
        End If

    End Sub


    Private Sub CheckValue(ByVal _mTUDValue As Double)
        Dim ValueLabelString As String
        Dim Val As Double
        ' The value is formatted to the current decimal places and then read back as a number, so the
        ' stored value always matches the display. For example, with 2 places 1.239 becomes "1.24"
        ' and is stored as 1.24.
        ValueLabelString = DisplayValueString(_mTUDValue)
        Val = Double.Parse(ValueLabelString)
        ' The range check uses the rounded value. An out-of-range value is replaced by the bound
        ' formatted the same way.
        If Val < mValueMinimum Then
            ValueLabelString = DisplayValueString(mValueMinimum)
        End If
        If Val > mValueMaximum Then
            ValueLabelString = DisplayValueString(mValueMaximum)
        End If

        ' Parsed again so the stored value matches the clamped text shown in the label.
        Val = Double.Parse(ValueLabelString)
        mTUDValue = (Val)
        tudLabel.Text = ValueLabelString

    End Sub

    ''' <summary>
    ''' A format such as "#0.00" always gives that many decimals and at least one integer digit, so
    ''' 0.5 shows as "0.50".
    ''' </summary>
    Private Function DisplayValueString(ByVal _mTUDValue As Double) As String
        Select Case mDecimalPlaces
            ' With 0 places the value is floored rather than rounded, so -2.5 becomes -3. Str puts
            ' a leading space before positive numbers, and the parse skips it.
            Case 0 : Return Str(Math.Floor(_mTUDValue))
            Case 1 : Return Format(_mTUDValue, "#0.0")
            Case 2 : Return Format(_mTUDValue, "#0.00")
            Case 3 : Return Format(_mTUDValue, "#0.000")
            Case 4 : Return Format(_mTUDValue, "#0.0000")
            Case 5 : Return Format(_mTUDValue, "#0.00000")
            Case 6 : Return Format(_mTUDValue, "#0.000000")
            ' DecimalPlaces only stores 0..6, so this case is not reached through the property.
            Case Else : Return "DesignErr"
        End Select
    End Function

    ''' <summary>
    ''' The value and layout are both refreshed on load. Layout also fires on resize, so the
    ''' geometry follows the control's size.
    ''' </summary>
    Private Sub TouchControlUpDown_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        CheckValue(mTUDValue)
        CheckButtons()
    End Sub

    Private Sub TouchControlUpDown_Layout(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LayoutEventArgs) Handles Me.Layout
        CheckValue(mTUDValue)
        CheckButtons()
    End Sub

    Private Sub tudLabel_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tudLabel.TextChanged
        RaiseEvent TValueChanged(sender, e)
    End Sub

    Private Sub tudDown_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
    End Sub

    Private Sub tudUp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
    End Sub


    ''' <summary>
    ''' The up and down handlers differ only in direction. Both clear the release flag before the
    ''' timer starts and tint the control with ChangingColor while it is in use.
    ''' </summary>
    Private Sub tudUp_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles tudUp.MouseDown
        mIncDec_Inc = True
        mMouseUpDown_UpTrue = False
        IncDec_MouseDown()
        BackColor = mChangingColor
    End Sub

    Private Sub tudUp_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
    End Sub

    Private Sub tudDown_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles tudDown.MouseDown
        mIncDec_Inc = False
        mMouseUpDown_UpTrue = False
        IncDec_MouseDown()
        BackColor = mChangingColor
    End Sub

    Private Sub tudDown_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
    End Sub

    ''' <summary>
    ''' Restarts the 500 ms focus timer and marks the control as recently used. The repeat timer
    ''' calls this on every tick while a button is held.
    ''' </summary>
    Private Sub KickFocusTimer()
        If True Then
            tudFocusTimer.Interval = 500
            tudFocusTimer.Start()
        Else
            tudFocusTimer.Stop()
            tudFocusTimer.Interval = 1
        End If
        mTimedFocus = True
    End Sub

    ''' <summary>
    ''' True from a press or keypad launch until a focus-timer tick finds the keypad hidden.
    ''' </summary>
    Public Function TFocused() As Boolean
        If mTimedFocus = True Then
            TFocused = True
            Return True
        Else
            TFocused = False
            Return False
        End If
    End Function

    ''' <summary>
    ''' While the shared keypad is visible, the focus flag stays set and the timer keeps running.
    ''' The first tick after it closes clears the flag and stops the timer.
    ''' </summary>
    Private Sub tudFocusTimer_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tudFocusTimer.Tick
        If KeyPad.Visible Then
            mKeypadFocus = False
            mTimedFocus = True
            tudFocusTimer.Interval = 500
        Else
            mTimedFocus = False
            tudFocusTimer.Stop()
        End If
    End Sub

    ''' <summary>
    ''' Starts the 50 ms repeat timer and resets the elapsed time, step pacing and acceleration, so
    ''' each press starts from the slow phase.
    ''' </summary>
    Private Sub IncDec_MouseDown()

        TouchUpDownTimer.Interval = 50
        TouchUpDownTimer.Start()
        mPrevTimerElapsedTime = 0
        mTimerElapsedTime = 0
        mTimerAccelerationCounter = 0
        KickFocusTimer()
    End Sub

    Private Sub IncDec_MouseUp()

    End Sub

    ''' <summary>
    ''' Elapsed time is counted in timer intervals, 50 ms per tick, not read from a clock.
    ''' </summary>
    Private Sub TouchUpDownTimer_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles TouchUpDownTimer.Tick

        mTimerElapsedTime = mTimerElapsedTime + TouchUpDownTimer.Interval
        ' MouseButtons is the control's shared property for the global button state, so a release
        ' anywhere ends the press.
        If MouseButtons = Windows.Forms.MouseButtons.None Then
            mMouseUpDown_UpTrue = True
        Else
            KickFocusTimer()
        End If

        If mMouseUpDown_UpTrue Then
            TouchUpDownTimer.Stop()
            ' A release before 400 ms counts as a tap and gives exactly one step of
            ' 10^-DecimalPlaces, for example 0.01 at 2 places. A longer hold has already stepped
            ' and adds nothing on release.
            If mTimerElapsedTime < 400 Then
                If mIncDec_Inc Then
                    Value = Value + 10 ^ (-mDecimalPlaces)
                Else
                    Value = Value - 10 ^ (-mDecimalPlaces)
                End If
            End If
            mTimerElapsedTime = 0
        Else
            mValueIncrement = 0

            ' Holding has phases: no change before 400 ms, paced single steps until 1.5 s, one
            ' step per tick until 3 s, then growing steps.
            If mTimerElapsedTime < 400 Then    'below 0.4 s: do nothing
            ElseIf mTimerElapsedTime < 1500 Then      'up to 1.5 s
                ' Because the paced time starts at 0, steps land at 400, 700, 1000 and 1300 ms.
                ' Each needs more than 250 ms since the last one, so a gap of exactly 250 ms waits
                ' one more tick.
                If mTimerElapsedTime - mPrevTimerElapsedTime > 250 Then
                    'levels up every 250 ms
                    mPrevTimerElapsedTime = mTimerElapsedTime
                    mValueIncrement = 10 ^ (-mDecimalPlaces)
                Else
                    mValueIncrement = 0
                End If

            ElseIf mTimerElapsedTime < 3000 Then 'up to 3 seconds
                mValueIncrement = 10 ^ (-mDecimalPlaces)

            ElseIf True Then
                ' The counter grows by 1 each tick, plus 1 more once more than 500 ms have passed
                ' since the last bump. At 2 places the step is 0.02 at 3000 ms, 0.03 at 3050 ms,
                ' and so on.
                If mTimerElapsedTime - mPrevTimerElapsedTime > 500 Then
                    mPrevTimerElapsedTime = mTimerElapsedTime
                    mTimerAccelerationCounter += 1
                End If
                mTimerAccelerationCounter += 1
                mValueIncrement = 10 ^ (-mDecimalPlaces) * mTimerAccelerationCounter
            ElseIf False Then
                If mTimerElapsedTime - mPrevTimerElapsedTime > 1000 Then
                    mPrevTimerElapsedTime = mTimerElapsedTime
                    mTimerAccelerationCounter += 1
                End If
                mValueIncrement = 10 ^ (-mDecimalPlaces) * 2 ^ mTimerAccelerationCounter
            Else
                If mTimerElapsedTime - mPrevTimerElapsedTime > 1000 Then
                    mPrevTimerElapsedTime = mTimerElapsedTime
                    mTimerAccelerationCounter += 1
                    mValueIncrement = 10 ^ (-mDecimalPlaces) * 10 ^ mTimerAccelerationCounter
                End If
            End If

            ' A step that would pass a bound lands exactly on it, so a hold stops at the limit.
            If mIncDec_Inc AndAlso Value + mValueIncrement > ValueMaximum Then
                Value = ValueMaximum
            ElseIf Not mIncDec_Inc AndAlso Value - mValueIncrement < ValueMinimum Then
                Value = ValueMinimum
            Else

                If mIncDec_Inc Then
                    Value = Value + mValueIncrement
                Else
                    Value = Value - mValueIncrement
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Opens the shared keypad with the current value, range, decimal places and caption, then
    ''' takes its result as the new value.
    ''' </summary>
    Public Sub LaunchKeyPad()
        mKeypadFocus = True
        mTimedFocus = True
        ' A 100 ms interval lets the first focus tick see the keypad soon. Later ticks reset the
        ' interval to 500 ms.
        tudFocusTimer.Interval = 100
        tudFocusTimer.Start()
        KeyPad.InitializeTKeyPad(Value, mValueMinimum, mValueMaximum, mDecimalPlaces, mLabelString, Font, "Min", "Max")
        ' ParentForm must be non-null, so the control has to be hosted on a form.
        KeyPad.Location = ParentForm.Location
        ' ShowDialog blocks until the keypad closes. The message loop keeps running meanwhile, so
        ' the focus timer still ticks.
        KeyPad.ShowDialog()
        ' Val reads the leading numeric part of the text. Assigning Value rounds and clamps the
        ' result like any other input.
        Value = Val(KeyPad.lblTouchKeyPad_Value.Text)
    End Sub

    Private Sub tudLabel_MouseDoubleClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles tudLabel.MouseDoubleClick
    End Sub

    ''' <summary>
    ''' A single click on the number opens the keypad.
    ''' </summary>
    Private Sub tudLabel_MouseClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles tudLabel.MouseClick
        LaunchKeyPad()
    End Sub

    Dim mLabelString As String
    Dim mUseLabel As Boolean
    Dim mLabelSizePercent As Double
    Dim mValueMinimum As Double = -10
    Dim mValueMaximum As Double = 10
    Dim mValueIncrement As Double
    Dim mDecimalPlaces As Integer = 4
    Dim mHButtonSize As Double = 0.2
    Dim mTUDValue As Double = 1.1
    ''' <summary>
    ''' Set once a tick finds no mouse button pressed, which ends the current press.
    ''' </summary>
    Dim mMouseUpDown_UpTrue As Boolean = True
    Dim mIncDec_Inc As Boolean = True
    Dim mPrevIncDec_Inc As Boolean = True

    ''' <summary>
    ''' Elapsed time at the last paced step or acceleration bump, used to space them out.
    ''' </summary>
    Dim mPrevTimerElapsedTime As Integer
    Dim mTimerElapsedTime As Integer
    Dim mTimerAccelerationCompare As Integer = 2000
    Dim mTimerDigitCounter As Integer = 0
    ''' <summary>
    ''' Multiplier for the step size once a hold passes 3 s.
    ''' </summary>
    Dim mTimerAccelerationCounter As Integer = 0
    Dim mTouchTitle As String
    Dim mTimedFocus As Boolean
    Dim mKeypadFocus As Boolean
    ''' <summary>
    ''' One keypad instance is shared by every control of this class, so the focus check sees it
    ''' while any instance has it open.
    ''' </summary>
    Public Shared WithEvents KeyPad As New TKeyPad
    Dim mNumericFont As Font
    ''' <summary>
    ''' Each instance creates its own default font object. ShouldSerializeNumericFont compares
    ''' against it with Equals.
    ''' </summary>
    Dim mDefaultNumericFont As New Font("Lucida Console", 20, FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Dim mPrevColor As Color
    Dim mChangingColor As Color
End Class
