''' <summary>
''' A touch keypad dialog for entering a four-octet dotted network address. A caller passes the
''' starting address to InitializeTKeyPadNetAddress, which stores it in mCurrentValue and resets the
''' four octet labels. After that, each digit or dot key goes through AddDigitDot, which uses
''' mOctetCounter and mSubDigitCounter to decide which label gets the digit and when entry moves on
''' to the next octet. The first octet is shown in NetLabel4 and the last in NetLabel1. OK accepts
''' the labels into mCurrentValue only when they form a valid address, and the caller reads
''' mCurrentValue once the dialog returns DialogResult.OK.
''' </summary>
Public Class TKeyPadNetAddresses
    Inherits System.Windows.Forms.Form
    '-------------------------------------------------------------------------------
    Dim mSubDigitCounter As Integer = 0
    ''' <summary>
    ''' mOctetCounter indexes the octet being edited, from 0 for NetLabel4 up to 3 for NetLabel1,
    ''' and 4 means all four are entered. It starts at 4, so nothing is edited until AddDigitDot("")
    ''' sets it to 0. mSubDigitCounter above counts the digits typed into that octet, and 0 means
    ''' the octet still shows its inherited value.
    ''' </summary>
    Dim mOctetCounter As Integer = 4
    ''' <summary>
    ''' Font that InitializeTKeyPadNetAddress creates for the caption; each later call replaces it
    ''' and disposes the old one.
    ''' </summary>
    Dim mCaptionFont As Font = Nothing
    '-------------------------------------------------------------------------------
    Private Sub TCancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TCancel_Button.Click
        ' Cancel never writes mCurrentValue, so the caller still sees the value given to
        ' InitializeTKeyPadNetAddress. The dialog ends through its DialogResult, which hides it
        ' as Hide does (under Mono, Hide leaves the form below disabled).
        Me.DialogResult = DialogResult.Cancel
    End Sub
    '-------------------------------------------------------------------------------
    Private Sub TOK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TOK_Button.Click
        '-------------------------------
        Dim tmpstr As String = Me.NetLabel4.Text & "." & Me.NetLabel3.Text & "." & _
                               Me.NetLabel2.Text & "." & Me.NetLabel1.Text
        ' Labels that don't form a valid address leave mCurrentValue unchanged.
        If IsValidNetAddress(tmpstr) Then
            mCurrentValue = tmpstr
        End If
        '-------------------------------
        If IsValidNetAddress(mCurrentValue) Then
            ' Also reached when the labels were rejected but mCurrentValue still holds a valid
            ' address, so OK then returns the earlier value.
            Me.DialogResult = DialogResult.OK
        Else
            ' Only reached when neither the labels nor mCurrentValue are valid. Disabling OK
            ' blocks further presses until AddDigitDot enables it again.
            Me.TOK_Button.Enabled = False
            Me.Label3.Text = "Invalid"
        End If
        '-------------------------------
    End Sub
    '-------------------------------------------------------------------------------
    Private Sub TClear_Button_Click(ByVal Sender As System.Object, ByVal e As System.EventArgs) Handles TClear_Button.ClickButtonArea, TClear_Button.Click
        ' An empty key reloads the labels from mCurrentValue, discarding any digits typed since
        ' the last accepted value.
        Me.AddDigitDot("")
    End Sub
    '-------------------------------------------------------------------------------
    Private Sub CButton_ClickButtonArea(ByVal Sender As System.Object, ByVal e As System.EventArgs) Handles _
        CButton10.ClickButtonArea, CButton9.ClickButtonArea, CButton8.ClickButtonArea, _
        CButton7.ClickButtonArea, CButton6.ClickButtonArea, CButton5.ClickButtonArea, _
        CButton4.ClickButtonArea, CButton3.ClickButtonArea, CButton2.ClickButtonArea, _
        CButton1.ClickButtonArea, CButtonD.ClickButtonArea
        '-------------------------------
        Dim tmpCButton As CButtonLib.CButton = CType(Sender, CButtonLib.CButton)
        ' The first character of the button caption is the key: a digit, or the dot of the
        ' ".  /  Tab" key.
        Me.AddDigitDot(tmpCButton.Text.Substring(0, 1))
    End Sub
    '-------------------------------------------------------------------------------
    Public Sub AddDigitDot(ByVal digidot As String)
        'valid add
        '1.5
        '10.3
        '25.102
        '4.is.using.the.period.and.TAB.key.to.fast.track.entry
        '---------------
        If digidot = "" Then                          'setup default value
            ' Ensures the Split below yields four parts, so indexes 0 to 3 exist.
            If Not IsValidNetAddress(mCurrentValue) Then mCurrentValue = "192.168.0.100"
            Dim tmpaddress() As String = Split(mCurrentValue, ".", -1, CompareMethod.Text)
            Me.NetLabel4.Text = tmpaddress(0)           'load Net 
            Me.NetLabel3.Text = tmpaddress(1)           'load addresses
            Me.NetLabel2.Text = tmpaddress(2)
            Me.NetLabel1.Text = tmpaddress(3)
            TOK_Button.Enabled = True
            ' Entry restarts at the first octet with no digits typed, and SelectCurrentOctet(0, 0)
            ' shows that octet light gray to mark a value the next digit will replace.
            mOctetCounter = 0
            mSubDigitCounter = 0
            Call SelectCurrentOctet(0, 0)
            Call TKeyPadNetAddressButtonStates(True)     'enable all buttons
            ' The labels now match mCurrentValue, so OK follows its validity and overrides the
            ' enable above.
            If IsUserValidAddress() Then
                TOK_Button.Enabled = True
            Else
                TOK_Button.Enabled = False
            End If
        Else
            If digidot = "." Then
                If mSubDigitCounter = 0 Then
                    Dim tmpaddress() As String = Split(mCurrentValue, ".", -1, CompareMethod.Text)
                    Select Case mOctetCounter
                        Case 0
                            NetLabel4.Text = tmpaddress(0)
                        Case 1
                            NetLabel3.Text = tmpaddress(1)
                        Case 2
                            NetLabel2.Text = tmpaddress(2)
                        Case 3
                            NetLabel1.Text = tmpaddress(3)
                        ' At octet 4 every octet is done, so the dot only refreshes OK and the
                        ' counters stay where they are.
                        Case Else
                            If IsUserValidAddress() Then
                                TOK_Button.Enabled = True
                            Else
                                TOK_Button.Enabled = False
                            End If
                            Exit Sub
                    End Select
                End If
                mOctetCounter += 1
                mSubDigitCounter = 0
            Else
                ' A third digit completes the octet, capped at 255 by AddDigitToCurrentOctet, so
                ' entry moves on automatically. For example, 1, 9, 2 gives 192 and selects the
                ' next octet.
                If mSubDigitCounter >= 2 Then                                          'are we in the 3 digit of the octet
                    Me.AddDigitToCurrentOctet(CType(Val(digidot), Integer))            'so automatically next octet
                    mSubDigitCounter = 0
                    mOctetCounter += 1
                ElseIf mSubDigitCounter = 1 Then                                         'are we in the 2nd digit of the octet
                    'If so then the first digit was not zero because of tab.
                    'Added not zero digit now goes to the next octet.
                    If AddDigitToCurrentOctet(CType(Val(digidot), Integer)) > 25 Then
                        ' A two-digit value above 25 can't take a third digit without passing 255,
                        ' since 26 times 10 is already 260, so entry moves on. For example, 2 then
                        ' 6 gives 26 and advances, while 2 then 5 gives 25 and waits for a third
                        ' digit.
                        mOctetCounter += 1
                        mSubDigitCounter = 0
                    Else
                        mSubDigitCounter += 1
                    End If
                Else                                                                'no digit in octet so need to clear it then add the digit
                    ' The first digit replaces the inherited value: after clearing, Val of the
                    ' empty label is 0, so the label becomes the digit alone.
                    ClearOctet(mOctetCounter)
                    AddDigitToCurrentOctet(CType(Val(digidot), Integer))
                    mSubDigitCounter += 1
                End If
            End If
            '-------------------------------------------------------
            Call SelectCurrentOctet(mOctetCounter, mSubDigitCounter)
            ' SelectCurrentOctet has already run with the unclamped counter; the clamp keeps later
            ' key handling within 0 to 4.
            If mOctetCounter < 0 Then mOctetCounter = 0
            If mOctetCounter > 4 Then mOctetCounter = 4
            ' Once all four octets are entered, the digit and dot keys are disabled, leaving OK,
            ' Clear and Cancel.
            If mOctetCounter = 4 Then
                Call TKeyPadNetAddressButtonStates(False)       'disable all buttons
            Else
                Call TKeyPadNetAddressButtonStates(True)       'enable all buttons
            End If
            If IsUserValidAddress() Then
                Me.TOK_Button.Enabled = True
            Else
                Me.TOK_Button.Enabled = False
            End If
        End If
        '------------------------------------
    End Sub
    '-------------------------------------------------------------------------------
    Public Function IsUserValidAddress() As Boolean
        ' Joins the labels first octet first, the same order OK uses, so OK's enabled state
        ' matches what OK would accept.
        Dim tmpstr As String = NetLabel4.Text & "." & NetLabel3.Text & "." & _
                               NetLabel2.Text & "." & NetLabel1.Text
        Return IsValidNetAddress(tmpstr)
    End Function
    '-------------------------------------------------------------------------------
    Public Sub TKeyPadNetAddressButtonStates(ByVal Enabled As Boolean)
        ' Covers the ten digit keys and the dot key; OK, Clear and Cancel keep their state.
        CButton1.Enabled = Enabled : CButton2.Enabled = Enabled : CButton3.Enabled = Enabled
        CButton4.Enabled = Enabled : CButton5.Enabled = Enabled : CButton6.Enabled = Enabled
        CButton7.Enabled = Enabled : CButton8.Enabled = Enabled : CButton9.Enabled = Enabled
        CButton10.Enabled = Enabled : CButtonD.Enabled = Enabled
    End Sub
    '-------------------------------------------------------------------------------
    Public Sub ClearOctet(ByVal octet As Integer)
        ' Octet numbers outside 0 to 3 change nothing.
        Select Case octet
            Case 0
                NetLabel4.Text = ""
            Case 1
                NetLabel3.Text = ""
            Case 2
                NetLabel2.Text = ""
            Case 3
                NetLabel1.Text = ""
        End Select
    End Sub
    '-------------------------------------------------------------------------------
    Public Sub SelectCurrentOctet(ByVal octet As Integer, ByVal subcount As Integer)
        Dim NotSelectedForeColor As Color = Color.Gray
        Dim SelectedForeColor As Color
        ' A subcount of 0 shows the selected octet light gray, meaning it still holds the
        ' inherited value; it turns black once a digit is typed.
        If subcount = 0 Then
            SelectedForeColor = Color.LightGray
        Else
            SelectedForeColor = Color.Black
        End If
        Select Case octet
            Case 0
                ' The selected octet gets a margin of 4 and the others 0, so spacing marks the
                ' highlight as well as color.
                NetLabel4.ForeColor = SelectedForeColor : NetLabel4.Margin = New Padding(4)
                NetLabel3.ForeColor = NotSelectedForeColor : NetLabel3.Margin = New Padding(0)
                NetLabel2.ForeColor = NotSelectedForeColor : NetLabel2.Margin = New Padding(0)
                NetLabel1.ForeColor = NotSelectedForeColor : NetLabel1.Margin = New Padding(0)
            Case 1
                NetLabel4.ForeColor = NotSelectedForeColor
                NetLabel4.Margin = New Padding(0)
                NetLabel3.ForeColor = SelectedForeColor
                NetLabel3.Margin = New Padding(4)
                NetLabel2.ForeColor = NotSelectedForeColor
                NetLabel2.Margin = New Padding(0)
                NetLabel1.ForeColor = NotSelectedForeColor
                NetLabel1.Margin = New Padding(0)
            Case 2
                NetLabel4.ForeColor = NotSelectedForeColor
                NetLabel4.Margin = New Padding(0)
                NetLabel3.ForeColor = NotSelectedForeColor
                NetLabel3.Margin = New Padding(0)
                NetLabel2.ForeColor = SelectedForeColor
                NetLabel2.Margin = New Padding(4)
                NetLabel1.ForeColor = NotSelectedForeColor
                NetLabel1.Margin = New Padding(0)
            Case 3
                NetLabel4.ForeColor = NotSelectedForeColor
                NetLabel4.Margin = New Padding(0)
                NetLabel3.ForeColor = NotSelectedForeColor
                NetLabel3.Margin = New Padding(0)
                NetLabel2.ForeColor = NotSelectedForeColor
                NetLabel2.Margin = New Padding(0)
                NetLabel1.ForeColor = SelectedForeColor
                NetLabel1.Margin = New Padding(4)
            ' Octet 4 means entry is complete, so all labels are black and no octet is
            ' highlighted.
            Case 4
                NetLabel4.ForeColor = Color.Black
                NetLabel4.Margin = New Padding(0)
                NetLabel3.ForeColor = Color.Black
                NetLabel3.Margin = New Padding(0)
                NetLabel2.ForeColor = Color.Black
                NetLabel2.Margin = New Padding(0)
                NetLabel1.ForeColor = Color.Black
                NetLabel1.Margin = New Padding(0)
        End Select
    End Sub
    '-------------------------------------------------------------------------------
    Public Function AddDigitToCurrentOctet(ByVal digit As Integer) As Integer
        Dim oct1 As Label
        ' The label to edit comes from mOctetCounter, not from a parameter, so callers must set
        ' the counter first. Outside 0 to 3 nothing changes and -1 is returned.
        Select Case mOctetCounter
            Case 0
                oct1 = NetLabel4
            Case 1
                oct1 = NetLabel3
            Case 2
                oct1 = NetLabel2
            Case 3
                oct1 = NetLabel1
            Case Else
                Return (-1)
        End Select
        ' Appends the digit in decimal, so label 19 and digit 2 give 192; an empty label counts as
        ' 0.
        Dim tmpint As Integer = CType(Val(oct1.Text) * 10 + digit, Integer)
        ' Values over 255 are capped rather than rejected. For example, 30 then 5 gives 305, and
        ' the label shows 255.
        If tmpint > 255 Then
            oct1.Text = CType(255, Byte).ToString
        Else
            oct1.Text = CType(Val(oct1.Text) * 10 + digit, Byte).ToString
        End If
        ' Returns the octet's new value, which AddDigitDot compares with 25 to decide whether to
        ' advance.
        Return CType(Val(oct1.Text), Byte)
    End Function
    '-------------------------------------------------------------------------------
    Public mCurrentValue As String = "0.0.0.0"
    '-------------------------------------------------------------------------------
    Public Sub InitializeTKeyPadNetAddress(ByVal tmpaddress As String, _
                                           ByVal LabelString As String, _
                                           ByVal StrFonts As Font)
        ' An invalid starting address is replaced by the same default that AddDigitDot uses.
        If IsValidNetAddress(tmpaddress) Then
            mCurrentValue = tmpaddress
        Else
            mCurrentValue = "192.168.0.100"
        End If
        ' The caption shows the value after that check, so an invalid input appears there as the
        ' default.
        Me.lblTouchKeyPad_Caption.Text = LabelString & " = " & mCurrentValue
        Dim oldFont As Font = mCaptionFont
        mCaptionFont = New Font(StrFonts.FontFamily, 12, FontStyle.Bold)
        Me.lblTouchKeyPad_Caption.Font = mCaptionFont
        ' The framework's labels keep their font when handed an equal one, so the old font may still be theirs.
        If oldFont IsNot Nothing AndAlso oldFont IsNot lblTouchKeyPad_Caption.Font Then oldFont.Dispose()
        '-------------------------------
        'resets the display
        AddDigitDot("")
    End Sub 'InitializeTKeyPadNetAddress
    '-------------------------------------------------------------------------------
    Public Function IsValidNetAddress(ByVal address As String) As Boolean
        ' Split with limit -1 keeps every part, so extra or missing dots change the count checked
        ' below.
        Dim tmpaddress As Object = Split(address, ".", -1, CompareMethod.Text)
        Dim tmpcount As Long
        Dim lpc As Long
        IsValidNetAddress = False
        If IsArray(tmpaddress) Then
            Try
                For lpc = LBound(tmpaddress) To UBound(tmpaddress)
                    tmpcount += 1
                    tmpaddress(lpc) = CType(tmpaddress(lpc), Byte)
                Next lpc
            Catch ex As InvalidCastException
                Return False
            Catch ex As OverflowException
                Return False
            End Try
            ' Exactly four convertible parts are required, so 10.0.0 fails with a count of 3.
            If tmpcount = 4 Then IsValidNetAddress = True
        End If
    End Function 'IsValidNetAddress
    '-------------------------------------------------------------------------------
    Private Sub NetLabel_MouseDown(ByVal sender As Object, _
                                   ByVal e As System.Windows.Forms.MouseEventArgs) _
            Handles NetLabel4.MouseDown, NetLabel3.MouseDown, NetLabel2.MouseDown, _
                    NetLabel1.MouseDown
        'Ignored: selecting an octet by touch is disabled
    End Sub

End Class
