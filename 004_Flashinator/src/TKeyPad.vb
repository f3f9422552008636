''' <summary>
''' A touch keypad form for entering one number between a minimum and a maximum with a fixed number
''' of decimal places. InitializeTKeyPad stores the limits, fills the caption labels and calls
''' TKeyPadStartOver, which empties the entry and resets the counters. All digit, point and sign
''' keys share one handler that builds the entry text, using mDigitCounter and mDecimalPlacesCounter
''' to track how many integer and fractional digits have been typed. The text-changed handler turns
''' the entry red whenever it leaves the range. OK hides the form only for an in-range value, and
''' Cancel puts back the initial value before hiding.
''' </summary>
Public Class TKeyPad

    Public Sub InitializeTKeyPad(ByVal Value As Decimal, _
                                 ByVal Min As Decimal, _
                                 ByVal Max As Decimal, _
                                 ByVal Dec As Integer, _
                                 ByVal LabelString As String)

        mCurrentValue = Value
        mValueMinimum = Min
        mValueMaximum = Max
        mDecimalPlaces = Dec
        ' The minus sign counts as a digit here: Min -50 and Max 1000 give lengths 3 and 4, so 4
        ' integer digits are allowed.
        mIntegerDigits = Math.Max(CInt(Math.Truncate(mValueMinimum)).ToString.Length, _
                            CInt(Math.Truncate(mValueMaximum)).ToString.Length)
        lblTouchKeyPad_MaxValue.Text = DisplayValueString(mValueMaximum)
        lblTouchKeyPad_MinValue.Text = DisplayValueString(mValueMinimum)
        lblTouchKeyPad_Caption.Text = "Parameter " & LabelString & " Currently = " & DisplayValueString(Value)
        lblTouchKeyPad_Value.Text = ""
        mDigitCounter = -1
        TKeyPadStartOver()

    End Sub

    Private Sub TCancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TCancel_Button.Click

        ' Cancel drops whatever was typed and shows the value passed to InitializeTKeyPad,
        ' formatted to the decimal places.
        lblTouchKeyPad_Value.Text = DisplayValueString(Val(mCurrentValue))
        Me.Hide()

    End Sub

    Private Sub TOK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TOK_Button.Click

        ' The text is reformatted before the range check. Val reads the leading number, so "12."
        ' with 2 decimal places becomes "12.00", and empty text becomes 0.
        lblTouchKeyPad_Value.Text = DisplayValueString(Val(lblTouchKeyPad_Value.Text))
        If IsTextValueValid() Then
            Me.Hide()
        Else
            ' OK stays disabled until Clear runs TKeyPadStartOver. Val reads the message text as
            ' 0, so its colour depends on whether 0 is in range.
            TOK_Button.Enabled = False
            lblTouchKeyPad_Value.Text = "Invalid Entry: Out of Range "
        End If

    End Sub

    Private Sub TClear_Button_Click(ByVal Sender As Object, ByVal e As System.EventArgs) Handles TClear_Button.Click, TClear_Button.ClickButtonArea

        Call TKeyPadStartOver()

    End Sub

    Private Sub CButton_ClickButtonArea(ByVal Sender As Object, ByVal e As System.EventArgs) Handles CButton1.ClickButtonArea, CButton2.ClickButtonArea, CButton3.ClickButtonArea, CButton4.ClickButtonArea, CButton5.ClickButtonArea, CButton6.ClickButtonArea, CButton7.ClickButtonArea, CButton8.ClickButtonArea, CButton9.ClickButtonArea, CButton10.ClickButtonArea, CButtonD.ClickButtonArea, CButtonPM.ClickButtonArea

        Dim CurrMyControl As CButtonLib.CButton
        Dim ValueString As String

        CurrMyControl = Sender
        ' A negative counter means no key has been pressed since start-over, so the first key
        ' wipes the shown text and starts counting.
        If mDigitCounter < 0 Then
            lblTouchKeyPad_Value.Text = ""
            mDigitCounter = 0
            mDecimalPlacesCounter = -1
        End If
        ' The sign key only toggles a leading minus when the range allows negatives, and it does
        ' not count as a digit.
        If CurrMyControl.Text = "+/-" Then
            If (mValueMinimum < 0 Or mValueMaximum < 0) Then
                ValueString = lblTouchKeyPad_Value.Text
                If ValueString.StartsWith("-") Then
                    ValueString = ValueString.Remove(0, 1)
                Else
                    ValueString = "-" & ValueString
                End If
                lblTouchKeyPad_Value.Text = ValueString
            End If
        ElseIf CurrMyControl.Text = "." And mDecimalPlacesCounter < 0 Then
            If mDigitCounter = 0 Then
                lblTouchKeyPad_Value.Text &= "0"
            End If
            lblTouchKeyPad_Value.Text &= "."
            mDecimalPlacesCounter = 0
            mDigitCounter = mIntegerDigits
            CButtonD.Enabled = False
        Else
            ' With 2 integer digits and 1 decimal place, keys 1 and 2 give "12." (the point is
            ' added automatically). Key 5 then makes mDecimalPlacesCounter 1, which is not below
            ' 1, so "12.5" is shown and the digit keys lock.
            mDigitCounter += 1
            If mDigitCounter <= mIntegerDigits Then
                lblTouchKeyPad_Value.Text &= CurrMyControl.Text
                If mDigitCounter = mIntegerDigits Then
                    If mDecimalPlaces > 0 Then
                        lblTouchKeyPad_Value.Text &= "."
                    Else
                        TKeyPadEnableNumbers(False)
                    End If
                    mDecimalPlacesCounter = 0
                    CButtonD.Enabled = False
                End If
            Else
                mDecimalPlacesCounter += 1
                If mDecimalPlacesCounter < mDecimalPlaces Then
                    lblTouchKeyPad_Value.Text &= CurrMyControl.Text
                Else
                    lblTouchKeyPad_Value.Text &= CurrMyControl.Text
                    TKeyPadEnableNumbers(False)
                End If
            End If
        End If

    End Sub

    ''' <summary>
    ''' Equality counts as well: a value equal to a limit is rewritten as that limit and also
    ''' coloured red.
    ''' </summary>
    Private Sub InvalidTextLimit()

        If (Val(lblTouchKeyPad_Value.Text) >= mValueMaximum) Then
            lblTouchKeyPad_Value.Text = DisplayValueString(mValueMaximum)
            lblTouchKeyPad_Value.ForeColor = Color.Red
        ElseIf (Val(lblTouchKeyPad_Value.Text) <= mValueMinimum) Then
            lblTouchKeyPad_Value.Text = DisplayValueString(mValueMinimum)
            lblTouchKeyPad_Value.ForeColor = Color.Red
        End If

    End Sub

    ''' <summary>
    ''' The invariant culture keeps the separator a "." for every locale. With 0 places, Str of the
    ''' floor gives " 3" for 3.7 (leading space for non-negatives) and "-4" for -3.2. More than 6
    ''' places gives "DesignErr".
    ''' </summary>
    Private Function DisplayValueString(ByVal _mTUDValue As Double) As String
        Select Case mDecimalPlaces
            Case 0
                Return Str(Math.Floor(_mTUDValue))
            Case 1
                Return _mTUDValue.ToString("#0.0", System.Globalization.CultureInfo.InvariantCulture)
            Case 2
                Return _mTUDValue.ToString("#0.00", System.Globalization.CultureInfo.InvariantCulture)
            Case 3
                Return _mTUDValue.ToString("#0.000", System.Globalization.CultureInfo.InvariantCulture)
            Case 4
                Return _mTUDValue.ToString("#0.0000", System.Globalization.CultureInfo.InvariantCulture)
            Case 5
                Return _mTUDValue.ToString("#0.00000", System.Globalization.CultureInfo.InvariantCulture)
            Case 6
                Return _mTUDValue.ToString("#0.000000", System.Globalization.CultureInfo.InvariantCulture)
            Case Else
                Return ("DesignErr")
        End Select
    End Function

    ''' <summary>
    ''' Both limits are inclusive. Val stops at the first non-numeric character, so empty text
    ''' counts as 0.
    ''' </summary>
    Private Function IsTextValueValid() As Boolean

        IsTextValueValid = True
        If Val(lblTouchKeyPad_Value.Text) > mValueMaximum Then
            IsTextValueValid = False
        ElseIf Val(lblTouchKeyPad_Value.Text) < mValueMinimum Then
            IsTextValueValid = False
        End If

    End Function

    Private Sub lblTouchKeyPad_Value_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblTouchKeyPad_Value.TextChanged

        If IsTextValueValid() Then
            lblTouchKeyPad_Value.ForeColor = Color.Black
        Else
            lblTouchKeyPad_Value.ForeColor = Color.Red
        End If

    End Sub

    ''' <summary>
    ''' The decimal key is switched together with the digits, but the sign key is not.
    ''' </summary>
    Public Sub TKeyPadEnableNumbers(ByVal Enabled As Boolean)

        CButton1.Enabled = Enabled
        CButton2.Enabled = Enabled
        CButton3.Enabled = Enabled
        CButton4.Enabled = Enabled
        CButton5.Enabled = Enabled
        CButton6.Enabled = Enabled
        CButton7.Enabled = Enabled
        CButton8.Enabled = Enabled
        CButton9.Enabled = Enabled
        CButton10.Enabled = Enabled
        CButtonD.Enabled = Enabled

    End Sub

    Public Sub TKeyPadStartOver()

        ' The sign key is offered only when either limit is negative, matching the check in the
        ' key handler.
        If mValueMinimum < 0 Or mValueMaximum < 0 Then
            CButtonPM.Enabled = True
        Else
            CButtonPM.Enabled = False
        End If
        TOK_Button.Enabled = True
        lblTouchKeyPad_Value.Text = ""
        mDigitCounter = -1
        mDecimalPlacesCounter = -1
        Call TKeyPadEnableNumbers(True)

    End Sub

    ''' <summary>
    ''' This is the value shown on Cancel. The defaults below apply until InitializeTKeyPad
    ''' overwrites them.
    ''' </summary>
    Public mCurrentValue As Double = 0
    Public mValueMinimum As Double = -1000000000
    Public mValueMaximum As Double = +1000000000
    Public mDecimalPlaces As Integer = 4
    Public mTotalDigits As Integer = 4
    Public mIntegerDigits As Integer = 4
    ''' <summary>
    ''' Both counters use -1 for "nothing typed yet". mDecimalPlacesCounter also stays -1 until a
    ''' point has been placed.
    ''' </summary>
    Public mDecimalPlacesCounter As Integer = 0
    Private mDigitCounter As Integer = 0

End Class
