''' <summary>
''' A touch keypad form builds a numeric entry key by key in a label, within a minimum, a maximum
''' and a set number of decimal places. InitializeTKeyPad stores the value and limits, sizes the
''' integer part from the limits, fills the caption labels and resets the pad through
''' TKeyPadStartOver. Key presses append to the label while two counters track integer and decimal
''' positions and disable keys once the entry is full. Text changes recolour the label by range, and
''' OK hides the form only when the value is in range.
''' </summary>
Public Class TKeyPadNetAddresses
    Public mCurrentValue As Double = 0
    Public mValueMinimum As Double = -1000000000
    Public mValueMaximum As Double = 1000000000
    Public mDecimalPlaces As Integer = 4
    Public mTotalDigits As Integer = 4
    Public mIntegerDigits As Integer = 4
    ''' <summary>
    ''' Decimal digits typed after the point; -1 means no point has been entered yet.
    ''' </summary>
    Public mDecimalPlacesCounter As Integer = 0
    ''' <summary>
    ''' Integer digits typed; -1 means the label still holds earlier text and must be cleared on the
    ''' next key press.
    ''' </summary>
    Dim mDigitCounter As Integer = 0

    Private Sub TCancel_Button_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles TCancel_Button.Click
        ' Cancel shows the value given at initialisation again, formatted to the decimal places.
        lblTouchKeyPad_Value.Text = DisplayValueString(Val(mCurrentValue))
        Me.Hide()
    End Sub


    Private Sub TOK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TOK_Button.Click
        ' Val reads only the leading number, so an empty entry becomes 0, and with 2 decimal
        ' places "12.5" becomes "12.50".
        lblTouchKeyPad_Value.Text = DisplayValueString(Val(lblTouchKeyPad_Value.Text))
        If IsTextValueValid() = True Then
            Me.Hide()
        Else
            ' OK stays disabled until Clear runs TKeyPadStartOver.
            TOK_Button.Enabled = False
            lblTouchKeyPad_Value.Text = "Invalid Entry: Out of Range "
        End If
    End Sub
    Private Sub TClear_Button_Click(ByVal Sender As Object, ByVal e As System.EventArgs) Handles TClear_Button.ClickButtonArea, TClear_Button.Click
        TKeyPadStartOver()
    End Sub

    Private Sub CButton_ClickButtonArea(ByVal Sender As Object, ByVal e As System.EventArgs) _
    Handles CButton1.ClickButtonArea, CButton3.ClickButtonArea, CButton5.ClickButtonArea, _
            CButton7.ClickButtonArea, CButtonPM.ClickButtonArea, CButton10.ClickButtonArea, _
            CButton9.ClickButtonArea, CButton6.ClickButtonArea, CButton4.ClickButtonArea, _
            CButton2.ClickButtonArea, CButtonD.ClickButtonArea, CButton8.ClickButtonArea


        Dim ctrl As CButtonLib.CButton = CType(Sender, CButtonLib.CButton)
        Dim digit As String
        ' On the first key press after a reset, the label is cleared and the state is set to no
        ' integer digits and no decimal point.
        If mDigitCounter < 0 Then
            lblTouchKeyPad_Value.Text = ""
            mDigitCounter = 0
            mDecimalPlacesCounter = -1
        End If
        If ctrl.Text = "+/-" Then
            ' The sign can be toggled only when a limit is negative; it adds or strips a leading
            ' minus and leaves the counters alone.
            If mValueMinimum < 0 Or mValueMaximum < 0 Then
                digit = lblTouchKeyPad_Value.Text
                If digit.StartsWith("-") Then
                    digit = digit.Remove(0, 1)
                Else
                    digit = "-" & digit
                End If
                lblTouchKeyPad_Value.Text = digit
            End If
        ElseIf ctrl.Text = "." And mDecimalPlacesCounter < 0 Then
            If mDigitCounter = 0 Then
                lblTouchKeyPad_Value.Text = lblTouchKeyPad_Value.Text & "0"
            End If
            lblTouchKeyPad_Value.Text = lblTouchKeyPad_Value.Text & "."
            mDecimalPlacesCounter = 0
            mDigitCounter = mIntegerDigits
            CButtonD.Enabled = False
        Else
            ' With 3 integer digits and 2 decimal places, pressing 1, 2, 3 gives "123." with the
            ' point added automatically; 4 gives "123.4"; 5 gives "123.45" and disables the number
            ' keys.
            mDigitCounter += 1
            If mDigitCounter <= mIntegerDigits Then
                lblTouchKeyPad_Value.Text = lblTouchKeyPad_Value.Text & ctrl.Text
                If mDigitCounter = mIntegerDigits Then
                    If mDecimalPlaces > 0 Then
                        lblTouchKeyPad_Value.Text = lblTouchKeyPad_Value.Text & "."
                    Else
                        TKeyPadEnableNumbers(False)
                    End If
                    mDecimalPlacesCounter = 0
                    CButtonD.Enabled = False
                End If
            Else
                mDecimalPlacesCounter += 1
                If mDecimalPlacesCounter < mDecimalPlaces Then
                    lblTouchKeyPad_Value.Text = lblTouchKeyPad_Value.Text & ctrl.Text
                Else
                    lblTouchKeyPad_Value.Text = lblTouchKeyPad_Value.Text & ctrl.Text
                    TKeyPadEnableNumbers(False)
                End If
            End If
        End If
    End Sub

    Private Sub InvalidTextLimit()
        ' The comparisons are inclusive, so a value exactly at a limit is also rewritten to that
        ' limit and shown in red.
        If Val(lblTouchKeyPad_Value.Text) >= mValueMaximum Then
            lblTouchKeyPad_Value.Text = DisplayValueString(mValueMaximum)
            lblTouchKeyPad_Value.ForeColor = Color.Red
        ElseIf Val(lblTouchKeyPad_Value.Text) <= mValueMinimum Then
            lblTouchKeyPad_Value.Text = DisplayValueString(mValueMinimum)
            lblTouchKeyPad_Value.ForeColor = Color.Red
        End If
    End Sub

    Private Function DisplayValueString(ByVal _mTUDValue As Double) As String

        ' Invariant culture always uses '.', which matches the point the keypad appends and the
        ' one Val expects. With 0 places the value is floored and passed to Str, which puts a
        ' leading space before non-negative numbers.
        Select Case mDecimalPlaces
            Case 0
                Return (Str(Math.Floor(_mTUDValue)))
            Case 1
                Return CDbl(_mTUDValue).ToString("#0.0", System.Globalization.CultureInfo.InvariantCulture)
            Case 2
                Return CDbl(_mTUDValue).ToString("#0.00", System.Globalization.CultureInfo.InvariantCulture)
            Case 3
                Return CDbl(_mTUDValue).ToString("#0.000", System.Globalization.CultureInfo.InvariantCulture)
            Case 4
                Return CDbl(_mTUDValue).ToString("#0.0000", System.Globalization.CultureInfo.InvariantCulture)
            Case 5
                Return CDbl(_mTUDValue).ToString("#0.00000", System.Globalization.CultureInfo.InvariantCulture)
            Case 6
                Return CDbl(_mTUDValue).ToString("#0.000000", System.Globalization.CultureInfo.InvariantCulture)
            Case Else
                Return "DesignErr"
        End Select
    End Function


    Private Function IsTextValueValid() As Boolean
        Dim OK As Boolean = True
        ' Both bounds are inclusive, and text without a leading number counts as 0.
        If Val(lblTouchKeyPad_Value.Text) > mValueMaximum Then
            OK = False
        ElseIf Val(lblTouchKeyPad_Value.Text) < mValueMinimum Then
            OK = False
        End If
        Return OK
    End Function


    Private Sub lblTouchKeyPad_Value_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblTouchKeyPad_Value.TextChanged
        If IsTextValueValid() = True Then
            lblTouchKeyPad_Value.ForeColor = Color.Black
        Else
            lblTouchKeyPad_Value.ForeColor = Color.Red
        End If
    End Sub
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
        ' The decimal-point key is switched along with the digits.
        CButtonD.Enabled = Enabled
    End Sub

    Public Sub TKeyPadStartOver()
        ' The sign key is offered only when a negative value could be in range.
        If mValueMinimum < 0 Or mValueMaximum < 0 Then
            CButtonPM.Enabled = True
        Else
            CButtonPM.Enabled = False
        End If

        TOK_Button.Enabled = True
        lblTouchKeyPad_Value.Text = ""
        mDigitCounter = -1
        mDecimalPlacesCounter = -1
        TKeyPadEnableNumbers(True)
    End Sub

    Public Sub InitializeTKeyPad(ByVal Value As Decimal, ByVal Min As Decimal, ByVal Max As Decimal, ByVal Dec As Integer, ByVal LabelString As String)
        mCurrentValue = CType(Value, Double)
        mValueMinimum = CType(Min, Double)
        mValueMaximum = CType(Max, Double)
        mDecimalPlaces = Dec
        ' Integer width is the longer text of the two truncated limits, and a minus sign counts
        ' toward it: Min -50 and Max 100 both give 3.
        mIntegerDigits = System.Math.Max(CType(System.Math.Truncate(mValueMinimum), Integer).ToString.Length, CType(System.Math.Truncate(mValueMaximum), Integer).ToString.Length)
        lblTouchKeyPad_MaxValue.Text = DisplayValueString(mValueMaximum)
        lblTouchKeyPad_MinValue.Text = DisplayValueString(mValueMinimum)
        lblTouchKeyPad_Caption.Text = "Parameter " & LabelString & " Currently = " & DisplayValueString(Value)
        lblTouchKeyPad_Value.Text = ""
        mDigitCounter = -1
        TKeyPadStartOver()
    End Sub


End Class
