''' <summary>
''' A touch-screen numeric entry dialog: the digit, sign and point buttons append characters to a
''' value label, and two counters limit how many integer and fraction digits can be typed. OK
''' accepts the entry only when it lies between the stored minimum and maximum. A caller first runs
''' one of the InitializeTKeyPad overloads, which sets the range and decimal places, derives the
''' allowed integer digit count and resets the pad through TKeyPadStartOver. The label text is the
''' shared state: click handlers edit it, TextChanged recolours it, and the caller reads it after
''' the dialog ends through its DialogResult.
''' </summary>
Public Class TKeyPad
    '=============================================================
    '** Module Variables
    '=============================================================
    Public mCurrentValue As Double = 0
    Public mValueMinimum As Double = -1000000000
    Public mValueMaximum As Double = 1000000000
    Public mDecimalPlaces As Integer = 4
    Public mTotalDigits As Integer = 4
    ''' <summary>
    ''' Integer digits allowed before a point is forced. InitializeTKeyPad sets it from the longer
    ''' text of the truncated minimum and maximum, and a minus sign counts as a digit.
    ''' </summary>
    Public mIntegerDigits As Integer = 4
    ''' <summary>
    ''' -1 means no point has been typed yet; from 0 upward it counts the fraction digits typed.
    ''' </summary>
    Public mDecimalPlacesCounter As Integer = 0
    ''' <summary>
    ''' -1 after a reset means the next key clears the label first. After the point is entered it
    ''' equals mIntegerDigits, so any further digit goes to the fraction branch.
    ''' </summary>
    Private mDigitCounter As Integer = 0
    ''' <summary>
    ''' Font built by the second overload, kept so that the next call can dispose of it.
    ''' </summary>
    Private mExternalFont As Font = Nothing

    '=============================================================
    '** Button Events
    '=============================================================
    Private Sub TCancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TCancel_Button.Click
        ' The previous value goes back into the label before hiding, so a caller reading the label
        ' afterwards gets the value it started with. The dialog ends through its DialogResult, which
        ' hides it as Hide does (under Mono, Hide leaves the form below disabled).
        lblTouchKeyPad_Value.Text = DisplayValueString(Val(mCurrentValue))
        Me.DialogResult = DialogResult.Cancel
    End Sub

    Private Sub TOK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TOK_Button.Click
        ' Val reads the leading numeric part, and reformatting makes the accepted text canonical:
        ' "12." with 2 places becomes "12.00", and an empty label becomes "0.00".
        lblTouchKeyPad_Value.Text = DisplayValueString(Val(lblTouchKeyPad_Value.Text))
        If IsTextValueValid() Then
            Me.DialogResult = DialogResult.OK
        Else
            ' OK stays disabled until Clear calls TKeyPadStartOver.
            TOK_Button.Enabled = False
            lblTouchKeyPad_Value.Text = "Invalid Entry: Out of Range "
        End If
    End Sub

    Private Sub TClear_Button_Click(ByVal Sender As System.Object, ByVal e As System.EventArgs) Handles TClear_Button.Click, TClear_Button.ClickButtonArea
        TKeyPadStartOver()
    End Sub

    ''' <summary>
    ''' One handler serves every entry key; the button's own text is the character that gets
    ''' appended.
    ''' </summary>
    Private Sub CButton_ClickButtonArea(ByVal Sender As System.Object, ByVal e As System.EventArgs) Handles CButton1.ClickButtonArea, CButton2.ClickButtonArea, CButton3.ClickButtonArea, CButton4.ClickButtonArea, CButton5.ClickButtonArea, CButton6.ClickButtonArea, CButton7.ClickButtonArea, CButton8.ClickButtonArea, CButton9.ClickButtonArea, CButtonPM.ClickButtonArea, CButton10.ClickButtonArea, CButtonD.ClickButtonArea
        Dim CB As CButtonLib.CButton
        CB = CType(Sender, CButtonLib.CButton)

        ' First key after a reset: start from an empty label with no integer digits and no point.
        If mDigitCounter < 0 Then
            lblTouchKeyPad_Value.Text = ""
            mDigitCounter = 0
            mDecimalPlacesCounter = -1
        End If

        If CB.Text = "+/-" Then 'Use -, determine direction +/- does not matter
            ' The sign key acts only when the range allows negatives. It toggles a leading minus
            ' without counting as a digit.
            If mValueMinimum < 0 Or mValueMaximum < 0 Then
                Dim valueText As String = lblTouchKeyPad_Value.Text
                If valueText.StartsWith("-") Then
                    valueText = valueText.Remove(0, 1)
                Else
                    valueText = "-" + valueText
                End If
                lblTouchKeyPad_Value.Text = valueText
            End If
        Else
            ' A point is accepted only once. With no integer digits typed, a zero is prefixed, so
            ' "." gives "0.".
            If CB.Text = "." And mDecimalPlacesCounter < 0 Then
                If mDigitCounter = 0 Then
                    lblTouchKeyPad_Value.Text = lblTouchKeyPad_Value.Text + "0"
                End If
                lblTouchKeyPad_Value.Text = lblTouchKeyPad_Value.Text + "."
                mDecimalPlacesCounter = 0
                mDigitCounter = mIntegerDigits
                CButtonD.Enabled = False
            Else
                mDigitCounter += 1
                ' Example: min -50 and max 200 give 3 integer digits. Typing 1, 2, 5 gives "125",
                ' and the third digit appends the point automatically, or disables all numbers
                ' when no decimals are allowed.
                If mDigitCounter <= mIntegerDigits Then
                    lblTouchKeyPad_Value.Text = lblTouchKeyPad_Value.Text + CB.Text
                    If mDigitCounter = mIntegerDigits Then
                        If mDecimalPlaces > 0 Then
                            lblTouchKeyPad_Value.Text = lblTouchKeyPad_Value.Text + "."
                        Else
                            TKeyPadEnableNumbers(False)
                        End If
                        mDecimalPlacesCounter = 0
                        CButtonD.Enabled = False
                    End If
                Else
                    ' The counter rises before the test, so with 2 places the first fraction digit
                    ' is appended and the second is appended and then locks the number keys, which
                    ' allows exactly mDecimalPlaces digits.
                    mDecimalPlacesCounter += 1
                    If mDecimalPlacesCounter < mDecimalPlaces Then
                        lblTouchKeyPad_Value.Text = lblTouchKeyPad_Value.Text + CB.Text
                    Else
                        lblTouchKeyPad_Value.Text = lblTouchKeyPad_Value.Text + CB.Text
                        TKeyPadEnableNumbers(False)
                    End If
                End If

            End If
        End If
    End Sub

    '=============================================================
    '** Module Functions
    '=============================================================
    Private Sub InvalidTextLimit()
        ' Clamps the label to the crossed bound and shows it in red.
        If Val(lblTouchKeyPad_Value.Text) >= mValueMaximum Then
            lblTouchKeyPad_Value.Text = DisplayValueString(mValueMaximum)
            lblTouchKeyPad_Value.ForeColor = Color.Red
        ElseIf Val(lblTouchKeyPad_Value.Text) <= mValueMinimum Then
            lblTouchKeyPad_Value.Text = DisplayValueString(mValueMinimum)
            lblTouchKeyPad_Value.ForeColor = Color.Red
        End If
    End Sub

    ''' <summary>
    ''' Formats with exactly mDecimalPlaces fraction digits in invariant culture, so the point is
    ''' always "." as Val expects. For example, 3 places turns 1.5 into "1.500". With 0 places Str
    ''' of the floor is used, which gives a leading space for non-negative values and turns -2.5
    ''' into "-3". More than 6 places gives "DesignErr".
    ''' </summary>
    Private Function DisplayValueString(ByVal _mTUDValue As Double) As String
        Select Case mDecimalPlaces
            Case 0
                Return (Str(Math.Floor(_mTUDValue)))
            Case 1
                Return (_mTUDValue.ToString("#0.0", System.Globalization.CultureInfo.InvariantCulture))
            Case 2
                Return (_mTUDValue.ToString("#0.00", System.Globalization.CultureInfo.InvariantCulture))
            Case 3
                Return (_mTUDValue.ToString("#0.000", System.Globalization.CultureInfo.InvariantCulture))
            Case 4
                Return (_mTUDValue.ToString("#0.0000", System.Globalization.CultureInfo.InvariantCulture))
            Case 5
                Return (_mTUDValue.ToString("#0.00000", System.Globalization.CultureInfo.InvariantCulture))
            Case 6
                Return (_mTUDValue.ToString("#0.000000", System.Globalization.CultureInfo.InvariantCulture))
            Case Else
                Return ("DesignErr")
        End Select
    End Function

    ''' <summary>
    ''' Bounds are inclusive. Val turns empty or non-numeric text into 0, so such text is judged as
    ''' 0.
    ''' </summary>
    Private Function IsTextValueValid() As Boolean
        Dim isValid As Boolean = True
        If Val(lblTouchKeyPad_Value.Text) > mValueMaximum Then
            isValid = False
        ElseIf Val(lblTouchKeyPad_Value.Text) < mValueMinimum Then
            isValid = False
        End If
        Return isValid
    End Function

    Private Sub lblTouchKeyPad_Value_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblTouchKeyPad_Value.TextChanged
        ' Every label change recolours it, so an entry drifting out of range turns red while it is
        ' typed.
        If IsTextValueValid() Then
            lblTouchKeyPad_Value.ForeColor = Color.Black
        Else
            lblTouchKeyPad_Value.ForeColor = Color.Red
        End If
    End Sub

    ''' <summary>
    ''' Covers the numbered buttons and the point button but not the sign button, so the sign can
    ''' still be toggled after the digits are locked.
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

        ' The sign key is offered only if at least one bound is negative.
        If mValueMinimum < 0 Or mValueMaximum < 0 Then
            CButtonPM.Enabled = True
        Else
            CButtonPM.Enabled = False
        End If

        TOK_Button.Enabled = True
        lblTouchKeyPad_Value.Text = ""
        ' Both counters at -1 make the next entry key clear the label and start counting from
        ' scratch.
        mDigitCounter = -1
        mDecimalPlacesCounter = -1

        TKeyPadEnableNumbers(True)

    End Sub


    Public Sub InitializeTKeyPad(ByVal Value As Decimal, ByVal Min As Decimal, ByVal Max As Decimal, ByVal Dec As Integer, ByVal LabelString As String)
        ' Kept so that Cancel can put the starting value back into the label.
        mCurrentValue = Value
        mValueMinimum = Min
        mValueMaximum = Max
        mDecimalPlaces = Dec
        ' Fix truncates toward zero, and the minus sign counts in the length: min -1000 and max
        ' 500 give lengths 5 and 3, so 5 digits are allowed. Values beyond the Integer range make
        ' CInt throw an OverflowException.
        Dim min_val_len As Integer = CInt(Fix(mValueMinimum)).ToString.Length
        Dim max_val_len As Integer = CInt(Fix(mValueMaximum)).ToString.Length
        mIntegerDigits = Math.Max(min_val_len, max_val_len)

        lblTouchKeyPad_MaxValue.Text = DisplayValueString(mValueMaximum)
        lblTouchKeyPad_MinValue.Text = DisplayValueString(mValueMinimum)
        ' This overload prefixes the caption with "Parameter" and "Currently".
        lblTouchKeyPad_Caption.Text = "Parameter " + LabelString + " Currently = " + DisplayValueString(Value)
        lblTouchKeyPad_Value.Text = ""
        mDigitCounter = -1

        TKeyPadStartOver()
    End Sub

    Public Sub InitializeTKeyPad(ByVal Value As Decimal, ByVal Min As Decimal, ByVal Max As Decimal, ByVal Dec As Integer, ByVal LabelString As String, ByVal StrFonts As Font, ByVal strMin As String, ByVal strMax As String)
        'Initialize with external Fonts
        mCurrentValue = Value
        mValueMinimum = Min
        mValueMaximum = Max
        mDecimalPlaces = Dec

        Dim min_val_len As Integer = CInt(Fix(mValueMinimum)).ToString.Length
        Dim max_val_len As Integer = CInt(Fix(mValueMaximum)).ToString.Length
        mIntegerDigits = Math.Max(min_val_len, max_val_len)

        lblTouchKeyPad_MaxValue.Text = DisplayValueString(mValueMaximum)
        lblTouchKeyPad_MinValue.Text = DisplayValueString(mValueMinimum)
        ' Same setup as the first overload but with a shorter caption and labels that take an
        ' external font.
        lblTouchKeyPad_Caption.Text = LabelString + " = " + DisplayValueString(Value)
        lblTouchKeyPad_Value.Text = ""
        mDigitCounter = -1

        Dim oldFont As Font = mExternalFont
        ' A new bold 12-point font is built from the given family on each call. It is assigned to
        ' the labels before the previous one is disposed.
        mExternalFont = New Drawing.Font(StrFonts.FontFamily, 12.0F, FontStyle.Bold)
        lblTouchKeyPad_MinLabel.Font = mExternalFont
        lblTouchKeyPad_MaxLabel.Font = mExternalFont
        lblTouchKeyPad_Caption.Font = mExternalFont
        ' The framework's labels keep their font when handed an equal one, so the old font may still be theirs.
        If oldFont IsNot Nothing AndAlso oldFont IsNot lblTouchKeyPad_Caption.Font Then oldFont.Dispose()
        ' The reset comes last, after range and decimal places are set, because the sign key's
        ' state depends on the new bounds.
        TKeyPadStartOver()
    End Sub
End Class
