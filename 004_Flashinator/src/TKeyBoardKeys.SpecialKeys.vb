' Holds the keyboard control's data settings and turns the chosen key-restriction mode into
' enabled or disabled buttons. SpecializedKeys, MaxStringLength and WorkingString only store their
' values; the buttons are not touched until UpdateKeys runs. UpdateKeys first settles a one-shot
' shift and sets a shift-blocking flag for the mode. It then refreshes the shift-dependent keys
' before UpdateSpecialKeys sets each punctuation, space and editing button. Enabled state and
' colour always change together.
Imports CButtonLib

Partial Public Class TKeyBoardKeys
    Inherits System.Windows.Forms.UserControl

#Region "Properties"

    ''' <summary>
    ''' Holds the mode that UpdateKeys and UpdateSpecialKeys read to choose which buttons work. The
    ''' setter only stores the value, so the buttons keep their old state until UpdateKeys is
    ''' called.
    ''' </summary>
    <System.ComponentModel.Category("Data"), _
    System.ComponentModel.DefaultValue(0)> _
    Public Property SpecializedKeys() As SpecialKeysState
        ' Enables the control to enforce what keys it will respond to, making it harder for users to enter the wrong data!
        Get
            Return mSpecializedKeys
        End Get
        Set(ByVal value As SpecialKeysState)
            mSpecializedKeys = value
        End Set
    End Property

    ''' <summary>
    ''' Caps how many characters the working string may hold. The setter clamps rather than rejects,
    ''' so any Integer is accepted and ends up within 0 to 32760.
    ''' </summary>
    <System.ComponentModel.Category("Data"), _
    System.ComponentModel.DefaultValue(32760)> _
    Public Property MaxStringLength() As Integer
        Get
            Return mMaxCharacters
        End Get
        Set(ByVal value As Integer)
            ' Begin validation 
            If value < 0 Then
                ' Negative values become zero, so -5 is stored as 0.
                value = 0
            ElseIf value > 32760 Then
                ' Values above the limit are pulled down, so 40000 is stored as 32760. That is
                ' also the designer default, so the cap can never be raised past its starting
                ' value.
                value = 32760
            End If
            ' end validation 

            mMaxCharacters = value
        End Set
    End Property

    ''' <summary>
    ''' Lets a parent read or replace the text being edited. Reading returns the stored string as it
    ''' is.
    ''' </summary>
    <System.ComponentModel.Category("Data"), _
    System.ComponentModel.DefaultValue("")> _
    Public Property WorkingString() As String
        ' If a parent adds the control and then wants to place specific text inside it can, and our cursor tracking is reset as this is presumably a fresh look at editing  
        Get
            Return mCurrentString
        End Get
        Set(ByVal value As String)
            ' The cursor offset counts back from the end, so setting "HELLO" puts the cursor at
            ' left-hand position 5 - 0 = 5, after the O.
            mCurrentString = value
            '< Once the data has been set, lets assume it is right up the end. Thus end. (- then gives us a pointer into the string from the RHS ie:  The LHS will be length - pointer value) 
            mCursorLocationFromEnd = 0
        End Set
    End Property
#End Region

#Region "Update keys and install an event to raise keys 'can see' in string form"

    ''' <summary>
    ''' Brings the keyboard's look in line with the current shift state and restriction mode. When
    ''' DoRotateShift is True, a one-shot shift is used up here.
    ''' </summary>
    Private Sub UpdateKeys(ByVal DoRotateShift As Boolean)
        If DoRotateShift Then
            ' Only ShiftOnce is cleared; any other ShiftState value is left as it was, whatever
            ' DoRotateShift says.
            If mCurrentShiftState = ShiftState.ShiftOnce Then
                mCurrentShiftState = ShiftState.NotShifted
            End If
        End If

        ' sets some key properties before updating the display, 
        Select Case mSpecializedKeys
            ' Both restricted modes set the same flag. Every other mode clears it through Case
            ' Else, including any other SpecialKeysState value.
            Case SpecialKeysState.NumericsAllowedNumOnly
                mShiftBlockNumericChars = True
            Case SpecialKeysState.HexAlpaAllowedHexOnly
                mShiftBlockNumericChars = True
            Case Else
                mShiftBlockNumericChars = False
        End Select

        ' The flag is set before this call, so the shift-dependent key update sees the value for
        ' the current mode. The special keys are refreshed afterwards, so their state is the last
        ' one applied here.
        UpdateKeysForShifts()
        UpdateSpecialKeys()
    End Sub

    ''' <summary>
    ''' Gives each of sixteen buttons one of two looks: enabled with the normal blend and font
    ''' colour, or disabled with the disabled ones. Every branch assigns all sixteen, so no button
    ''' carries a state over from a previous mode.
    ''' </summary>
    Private Sub UpdateSpecialKeys()
        Select Case mSpecializedKeys
            ' Numeric mode leaves only the dash enabled among these buttons. Tick, equals, both
            ' brackets, both slashes, semicolon, quote, comma, period and space are all greyed
            ' out.
            Case SpecialKeysState.NumericsAllowedNumOnly

                cbtn_tick.Enabled = False
                cbtn_tick.ColorFillBlend = mDisabledColorFillBlend
                cbtn_tick.ForeColor = mDisabledFontColor


                ' The dash is the single exception in numeric mode, so a numeric entry can still
                ' include a dash alongside whatever keys the shift update leaves active.
                cbtn_dash.Enabled = True
                cbtn_dash.ColorFillBlend = mNormalColorFillBlend
                cbtn_dash.ForeColor = mNormalFontColor


                cbtn_equals.Enabled = False
                cbtn_equals.ColorFillBlend = mDisabledColorFillBlend
                cbtn_equals.ForeColor = mDisabledFontColor


                cbtn_bracket_open.Enabled = False
                cbtn_bracket_open.ColorFillBlend = mDisabledColorFillBlend
                cbtn_bracket_open.ForeColor = mDisabledFontColor

                cbtn_bracket_closed.Enabled = False
                cbtn_bracket_closed.ColorFillBlend = mDisabledColorFillBlend
                cbtn_bracket_closed.ForeColor = mDisabledFontColor


                cbtn_backslash.Enabled = False
                cbtn_backslash.ColorFillBlend = mDisabledColorFillBlend
                cbtn_backslash.ForeColor = mDisabledFontColor


                cbtn_scolon.Enabled = False
                cbtn_scolon.ColorFillBlend = mDisabledColorFillBlend
                cbtn_scolon.ForeColor = mDisabledFontColor

                cbtn_quote.Enabled = False
                cbtn_quote.ColorFillBlend = mDisabledColorFillBlend
                cbtn_quote.ForeColor = mDisabledFontColor

                cbtn_comma.Enabled = False
                cbtn_comma.ColorFillBlend = mDisabledColorFillBlend
                cbtn_comma.ForeColor = mDisabledFontColor

                cbtn_period.Enabled = False
                cbtn_period.ColorFillBlend = mDisabledColorFillBlend
                cbtn_period.ForeColor = mDisabledFontColor

                cbtn_slash.Enabled = False
                cbtn_slash.ColorFillBlend = mDisabledColorFillBlend
                cbtn_slash.ForeColor = mDisabledFontColor

                cbtn_space.Enabled = False
                cbtn_space.ColorFillBlend = mDisabledColorFillBlend
                cbtn_space.ForeColor = mDisabledFontColor

                ' The arrow, Del and Ins buttons are disabled here and in both other branches. So
                ' for every mode, these buttons never become usable through this method.
                cbtn_ArrowL.Enabled = False
                cbtn_ArrowL.ColorFillBlend = mDisabledColorFillBlend
                cbtn_ArrowL.ForeColor = mDisabledFontColor

                cbtn_ArrowR.Enabled = False
                cbtn_ArrowR.ColorFillBlend = mDisabledColorFillBlend
                cbtn_ArrowR.ForeColor = mDisabledFontColor

                cbtn_Del.Enabled = False
                cbtn_Del.ColorFillBlend = mDisabledColorFillBlend
                cbtn_Del.ForeColor = mDisabledFontColor

                cbtn_Ins.Enabled = False
                cbtn_Ins.ColorFillBlend = mDisabledColorFillBlend
                cbtn_Ins.ForeColor = mDisabledFontColor


            ' Hex mode disables all sixteen buttons, including the dash that numeric mode keeps.
            Case SpecialKeysState.HexAlpaAllowedHexOnly

                cbtn_tick.Enabled = False
                cbtn_tick.ColorFillBlend = mDisabledColorFillBlend
                cbtn_tick.ForeColor = mDisabledFontColor


                cbtn_dash.Enabled = False
                cbtn_dash.ColorFillBlend = mDisabledColorFillBlend
                cbtn_dash.ForeColor = mDisabledFontColor


                cbtn_equals.Enabled = False
                cbtn_equals.ColorFillBlend = mDisabledColorFillBlend
                cbtn_equals.ForeColor = mDisabledFontColor


                cbtn_bracket_open.Enabled = False
                cbtn_bracket_open.ColorFillBlend = mDisabledColorFillBlend
                cbtn_bracket_open.ForeColor = mDisabledFontColor

                cbtn_bracket_closed.Enabled = False
                cbtn_bracket_closed.ColorFillBlend = mDisabledColorFillBlend
                cbtn_bracket_closed.ForeColor = mDisabledFontColor


                cbtn_backslash.Enabled = False
                cbtn_backslash.ColorFillBlend = mDisabledColorFillBlend
                cbtn_backslash.ForeColor = mDisabledFontColor


                cbtn_scolon.Enabled = False
                cbtn_scolon.ColorFillBlend = mDisabledColorFillBlend
                cbtn_scolon.ForeColor = mDisabledFontColor

                cbtn_quote.Enabled = False
                cbtn_quote.ColorFillBlend = mDisabledColorFillBlend
                cbtn_quote.ForeColor = mDisabledFontColor

                cbtn_comma.Enabled = False
                cbtn_comma.ColorFillBlend = mDisabledColorFillBlend
                cbtn_comma.ForeColor = mDisabledFontColor

                cbtn_period.Enabled = False
                cbtn_period.ColorFillBlend = mDisabledColorFillBlend
                cbtn_period.ForeColor = mDisabledFontColor

                cbtn_slash.Enabled = False
                cbtn_slash.ColorFillBlend = mDisabledColorFillBlend
                cbtn_slash.ForeColor = mDisabledFontColor

                cbtn_space.Enabled = False
                cbtn_space.ColorFillBlend = mDisabledColorFillBlend
                cbtn_space.ForeColor = mDisabledFontColor

                cbtn_ArrowL.Enabled = False
                cbtn_ArrowL.ColorFillBlend = mDisabledColorFillBlend
                cbtn_ArrowL.ForeColor = mDisabledFontColor

                cbtn_ArrowR.Enabled = False
                cbtn_ArrowR.ColorFillBlend = mDisabledColorFillBlend
                cbtn_ArrowR.ForeColor = mDisabledFontColor

                cbtn_Del.Enabled = False
                cbtn_Del.ColorFillBlend = mDisabledColorFillBlend
                cbtn_Del.ForeColor = mDisabledFontColor

                cbtn_Ins.Enabled = False
                cbtn_Ins.ColorFillBlend = mDisabledColorFillBlend
                cbtn_Ins.ForeColor = mDisabledFontColor

            ' Any mode other than the two restricted ones enables every punctuation button and
            ' space. It restores the normal blend and font colour that the restricted branches
            ' replaced.
            Case Else

                cbtn_tick.Enabled = True
                cbtn_tick.ColorFillBlend = mNormalColorFillBlend
                cbtn_tick.ForeColor = mNormalFontColor


                cbtn_dash.Enabled = True
                cbtn_dash.ColorFillBlend = mNormalColorFillBlend
                cbtn_dash.ForeColor = mNormalFontColor


                cbtn_equals.Enabled = True
                cbtn_equals.ColorFillBlend = mNormalColorFillBlend
                cbtn_equals.ForeColor = mNormalFontColor


                cbtn_bracket_open.Enabled = True
                cbtn_bracket_open.ColorFillBlend = mNormalColorFillBlend
                cbtn_bracket_open.ForeColor = mNormalFontColor

                cbtn_bracket_closed.Enabled = True
                cbtn_bracket_closed.ColorFillBlend = mNormalColorFillBlend
                cbtn_bracket_closed.ForeColor = mNormalFontColor


                cbtn_backslash.Enabled = True
                cbtn_backslash.ColorFillBlend = mNormalColorFillBlend
                cbtn_backslash.ForeColor = mNormalFontColor


                cbtn_scolon.Enabled = True
                cbtn_scolon.ColorFillBlend = mNormalColorFillBlend
                cbtn_scolon.ForeColor = mNormalFontColor

                cbtn_quote.Enabled = True
                cbtn_quote.ColorFillBlend = mNormalColorFillBlend
                cbtn_quote.ForeColor = mNormalFontColor

                cbtn_comma.Enabled = True
                cbtn_comma.ColorFillBlend = mNormalColorFillBlend
                cbtn_comma.ForeColor = mNormalFontColor

                cbtn_period.Enabled = True
                cbtn_period.ColorFillBlend = mNormalColorFillBlend
                cbtn_period.ForeColor = mNormalFontColor

                cbtn_slash.Enabled = True
                cbtn_slash.ColorFillBlend = mNormalColorFillBlend
                cbtn_slash.ForeColor = mNormalFontColor

                cbtn_space.Enabled = True
                cbtn_space.ColorFillBlend = mNormalColorFillBlend
                cbtn_space.ForeColor = mNormalFontColor

                ' Even in the unrestricted mode the editing buttons stay disabled with the
                ' disabled colours, the same as in the other two branches.
                cbtn_ArrowL.Enabled = False
                cbtn_ArrowL.ColorFillBlend = mDisabledColorFillBlend
                cbtn_ArrowL.ForeColor = mDisabledFontColor

                cbtn_ArrowR.Enabled = False
                cbtn_ArrowR.ColorFillBlend = mDisabledColorFillBlend
                cbtn_ArrowR.ForeColor = mDisabledFontColor

                cbtn_Del.Enabled = False
                cbtn_Del.ColorFillBlend = mDisabledColorFillBlend
                cbtn_Del.ForeColor = mDisabledFontColor

                cbtn_Ins.Enabled = False
                cbtn_Ins.ColorFillBlend = mDisabledColorFillBlend
                cbtn_Ins.ForeColor = mDisabledFontColor

        End Select

    End Sub
#End Region


End Class
