' Handles the on-screen keyboard's shift behaviour and text entry for a user control made of
' CButton keys. A letter, digit or punctuation click raises TAnyKeyPress, inserts the clicked
' button's current Text into mCurrentString at the cursor offset, raises TStringChange and then
' calls UpdateKeys. Because the inserted character is read from the button label, the case or
' symbol typed is whatever UpdateKeysForShifts last wrote onto that key. The Shift key cycles
' mCurrentShiftState through three states, and key faces are recolored from color schemes captured
' in Load. mCurrentString, mCursorLocationFromEnd and mMaxCharacters are shared by the insert,
' backspace and delete helpers.
Option Explicit On
Option Strict On

Imports CButtonLib

Partial Public Class TKeyBoardKeys
    Inherits System.Windows.Forms.UserControl

    'Define some screen colors:

    Public Delegate Sub TAnyKeyPressEventHandler()
    ''' <summary>
    ''' Both handler delegates take no arguments, so listeners of TAnyKeyPress or TStringChange get
    ''' no key or text and must read the control's state themselves.
    ''' </summary>
    Public Delegate Sub TStringChangeEventHandler()

    ''' <summary>
    ''' Rewrites the label, fill blend and font color of every letter, digit, punctuation and Shift
    ''' key from mCurrentShiftState, so the labels must be current before the next click reads them
    ''' as input.
    ''' </summary>
    Private Sub UpdateKeysForShifts()

        'need to cover cases for:

        'No shift = A B C D E F G ...
        '           Lower case letters
        '           Normal color/scheme
        'Shift Once = Upper case letters
        '               Highlight color/scheme
        '               revert to case #1 after a single key is pressed.
        'Shift Locked = Upper Case Letters
        '               Highlight Color/scheme
        '               Stay here until user presses the shift button to change...

        'presumed we will call ths routine after each key press.  and the shift key press also calls this routine...

        If mCurrentShiftState = ShiftState.NotShifted Then
            'No shift = A B C D E F G ...
            '           Lower case letters
            '           Normal color/scheme
            cbtn_A.Text = "a"
            ' Every key in the unshifted branch gets the normal scheme captured from the space bar
            ' in Load, so a key never keeps the shift colors after shift is released.
            cbtn_A.ColorFillBlend = mNormalColorFillBlend
            cbtn_A.ForeColor = mNormalFontColor

            cbtn_B.Text = "b"
            cbtn_B.ColorFillBlend = mNormalColorFillBlend
            cbtn_B.ForeColor = mNormalFontColor

            cbtn_C.Text = "c"
            cbtn_C.ColorFillBlend = mNormalColorFillBlend
            cbtn_C.ForeColor = mNormalFontColor

            cbtn_D.Text = "d"
            cbtn_D.ColorFillBlend = mNormalColorFillBlend
            cbtn_D.ForeColor = mNormalFontColor

            cbtn_E.Text = "e"
            cbtn_E.ColorFillBlend = mNormalColorFillBlend
            cbtn_E.ForeColor = mNormalFontColor

            cbtn_F.Text = "f"
            cbtn_F.ColorFillBlend = mNormalColorFillBlend
            cbtn_F.ForeColor = mNormalFontColor

            cbtn_G.Text = "g"
            cbtn_G.ColorFillBlend = mNormalColorFillBlend
            cbtn_G.ForeColor = mNormalFontColor

            cbtn_H.Text = "h"
            cbtn_H.ColorFillBlend = mNormalColorFillBlend
            cbtn_H.ForeColor = mNormalFontColor

            cbtn_I.Text = "i"
            cbtn_I.ColorFillBlend = mNormalColorFillBlend
            cbtn_I.ForeColor = mNormalFontColor

            cbtn_J.Text = "j"
            cbtn_J.ColorFillBlend = mNormalColorFillBlend
            cbtn_J.ForeColor = mNormalFontColor

            cbtn_K.Text = "k"
            cbtn_K.ColorFillBlend = mNormalColorFillBlend
            cbtn_K.ForeColor = mNormalFontColor

            cbtn_L.Text = "l"
            cbtn_L.ColorFillBlend = mNormalColorFillBlend
            cbtn_L.ForeColor = mNormalFontColor

            cbtn_M.Text = "m"
            cbtn_M.ColorFillBlend = mNormalColorFillBlend
            cbtn_M.ForeColor = mNormalFontColor

            cbtn_N.Text = "n"
            cbtn_N.ColorFillBlend = mNormalColorFillBlend
            cbtn_N.ForeColor = mNormalFontColor

            cbtn_O.Text = "o"
            cbtn_O.ColorFillBlend = mNormalColorFillBlend
            cbtn_O.ForeColor = mNormalFontColor

            cbtn_P.Text = "p"
            cbtn_P.ColorFillBlend = mNormalColorFillBlend
            cbtn_P.ForeColor = mNormalFontColor

            cbtn_Q.Text = "q"
            cbtn_Q.ColorFillBlend = mNormalColorFillBlend
            cbtn_Q.ForeColor = mNormalFontColor

            cbtn_R.Text = "r"
            cbtn_R.ColorFillBlend = mNormalColorFillBlend
            cbtn_R.ForeColor = mNormalFontColor

            cbtn_S.Text = "s"
            cbtn_S.ColorFillBlend = mNormalColorFillBlend
            cbtn_S.ForeColor = mNormalFontColor

            cbtn_T.Text = "t"
            cbtn_T.ColorFillBlend = mNormalColorFillBlend
            cbtn_T.ForeColor = mNormalFontColor

            cbtn_U.Text = "u"
            cbtn_U.ColorFillBlend = mNormalColorFillBlend
            cbtn_U.ForeColor = mNormalFontColor

            cbtn_V.Text = "v"
            cbtn_V.ColorFillBlend = mNormalColorFillBlend
            cbtn_V.ForeColor = mNormalFontColor

            cbtn_W.Text = "w"
            cbtn_W.ColorFillBlend = mNormalColorFillBlend
            cbtn_W.ForeColor = mNormalFontColor

            cbtn_X.Text = "x"
            cbtn_X.ColorFillBlend = mNormalColorFillBlend
            cbtn_X.ForeColor = mNormalFontColor

            cbtn_Y.Text = "y"
            cbtn_Y.ColorFillBlend = mNormalColorFillBlend
            cbtn_Y.ForeColor = mNormalFontColor

            cbtn_Z.Text = "z"
            cbtn_Z.ColorFillBlend = mNormalColorFillBlend
            cbtn_Z.ForeColor = mNormalFontColor
        Else
            'Shift Once = Upper case letters
            '               Highlight color/scheme
            '               revert to case #1 after a single key is pressed.
            'Shift Locked = Upper Case Letters
            '               Highlight Color/scheme
            '               Stay here until user presses the shift button to change...
            cbtn_A.Text = "A"
            ' ShiftOnce and ShiftLocked share this branch, so letters look identical in both
            ' states; only the Shift key's own label tells them apart.
            cbtn_A.ColorFillBlend = mShiftColorFillBlend
            cbtn_A.ForeColor = mShiftFontColor

            cbtn_B.Text = "B"
            cbtn_B.ColorFillBlend = mShiftColorFillBlend
            cbtn_B.ForeColor = mShiftFontColor

            cbtn_C.Text = "C"
            cbtn_C.ColorFillBlend = mShiftColorFillBlend
            cbtn_C.ForeColor = mShiftFontColor

            cbtn_D.Text = "D"
            cbtn_D.ColorFillBlend = mShiftColorFillBlend
            cbtn_D.ForeColor = mShiftFontColor

            cbtn_E.Text = "E"
            cbtn_E.ColorFillBlend = mShiftColorFillBlend
            cbtn_E.ForeColor = mShiftFontColor

            cbtn_F.Text = "F"
            cbtn_F.ColorFillBlend = mShiftColorFillBlend
            cbtn_F.ForeColor = mShiftFontColor

            cbtn_G.Text = "G"
            cbtn_G.ColorFillBlend = mShiftColorFillBlend
            cbtn_G.ForeColor = mShiftFontColor

            cbtn_H.Text = "H"
            cbtn_H.ColorFillBlend = mShiftColorFillBlend
            cbtn_H.ForeColor = mShiftFontColor

            cbtn_I.Text = "I"
            cbtn_I.ColorFillBlend = mShiftColorFillBlend
            cbtn_I.ForeColor = mShiftFontColor

            cbtn_J.Text = "J"
            cbtn_J.ColorFillBlend = mShiftColorFillBlend
            cbtn_J.ForeColor = mShiftFontColor

            cbtn_K.Text = "K"
            cbtn_K.ColorFillBlend = mShiftColorFillBlend
            cbtn_K.ForeColor = mShiftFontColor

            cbtn_L.Text = "L"
            cbtn_L.ColorFillBlend = mShiftColorFillBlend
            cbtn_L.ForeColor = mShiftFontColor

            cbtn_M.Text = "M"
            cbtn_M.ColorFillBlend = mShiftColorFillBlend
            cbtn_M.ForeColor = mShiftFontColor

            cbtn_N.Text = "N"
            cbtn_N.ColorFillBlend = mShiftColorFillBlend
            cbtn_N.ForeColor = mShiftFontColor

            cbtn_O.Text = "O"
            cbtn_O.ColorFillBlend = mShiftColorFillBlend
            cbtn_O.ForeColor = mShiftFontColor

            cbtn_P.Text = "P"
            cbtn_P.ColorFillBlend = mShiftColorFillBlend
            cbtn_P.ForeColor = mShiftFontColor

            cbtn_Q.Text = "Q"
            cbtn_Q.ColorFillBlend = mShiftColorFillBlend
            cbtn_Q.ForeColor = mShiftFontColor

            cbtn_R.Text = "R"
            cbtn_R.ColorFillBlend = mShiftColorFillBlend
            cbtn_R.ForeColor = mShiftFontColor

            cbtn_S.Text = "S"
            cbtn_S.ColorFillBlend = mShiftColorFillBlend
            cbtn_S.ForeColor = mShiftFontColor

            cbtn_T.Text = "T"
            cbtn_T.ColorFillBlend = mShiftColorFillBlend
            cbtn_T.ForeColor = mShiftFontColor

            cbtn_U.Text = "U"
            cbtn_U.ColorFillBlend = mShiftColorFillBlend
            cbtn_U.ForeColor = mShiftFontColor

            cbtn_V.Text = "V"
            cbtn_V.ColorFillBlend = mShiftColorFillBlend
            cbtn_V.ForeColor = mShiftFontColor

            cbtn_W.Text = "W"
            cbtn_W.ColorFillBlend = mShiftColorFillBlend
            cbtn_W.ForeColor = mShiftFontColor

            cbtn_X.Text = "X"
            cbtn_X.ColorFillBlend = mShiftColorFillBlend
            cbtn_X.ForeColor = mShiftFontColor

            cbtn_Y.Text = "Y"
            cbtn_Y.ColorFillBlend = mShiftColorFillBlend
            cbtn_Y.ForeColor = mShiftFontColor

            ' Z is the last letter set here; a new letter key needs a matching pair of entries in
            ' both branches, or it keeps the previous state's label and colors.
            cbtn_Z.Text = "Z"
            cbtn_Z.ColorFillBlend = mShiftColorFillBlend
            cbtn_Z.ForeColor = mShiftFontColor
        End If

        ' Digits stay normal when unshifted or when mShiftBlockNumericChars is True. For example,
        ' in ShiftOnce with the flag True the key shows "1" in normal colors, but with the flag
        ' False it shows "!" in shift colors.
        If (mCurrentShiftState = ShiftState.NotShifted) Or (mShiftBlockNumericChars = True) Then
            cbtn_1.Text = "1"
            cbtn_1.ColorFillBlend = mNormalColorFillBlend
            cbtn_1.ForeColor = mNormalFontColor

            cbtn_2.Text = "2"
            cbtn_2.ColorFillBlend = mNormalColorFillBlend
            cbtn_2.ForeColor = mNormalFontColor

            cbtn_3.Text = "3"
            cbtn_3.ColorFillBlend = mNormalColorFillBlend
            cbtn_3.ForeColor = mNormalFontColor

            cbtn_4.Text = "4"
            cbtn_4.ColorFillBlend = mNormalColorFillBlend
            cbtn_4.ForeColor = mNormalFontColor

            cbtn_5.Text = "5"
            cbtn_5.ColorFillBlend = mNormalColorFillBlend
            cbtn_5.ForeColor = mNormalFontColor

            cbtn_6.Text = "6"
            cbtn_6.ColorFillBlend = mNormalColorFillBlend
            cbtn_6.ForeColor = mNormalFontColor

            cbtn_7.Text = "7"
            cbtn_7.ColorFillBlend = mNormalColorFillBlend
            cbtn_7.ForeColor = mNormalFontColor

            cbtn_8.Text = "8"
            cbtn_8.ColorFillBlend = mNormalColorFillBlend
            cbtn_8.ForeColor = mNormalFontColor

            cbtn_9.Text = "9"
            cbtn_9.ColorFillBlend = mNormalColorFillBlend
            cbtn_9.ForeColor = mNormalFontColor

            cbtn_0.Text = "0"
            cbtn_0.ColorFillBlend = mNormalColorFillBlend
            cbtn_0.ForeColor = mNormalFontColor
        Else
            ' The shifted digit symbols follow the US layout order, with 1 through 0 mapping to !
            ' @ # $ % ^ & * ( ).
            cbtn_1.Text = "!"
            cbtn_1.ColorFillBlend = mShiftColorFillBlend
            cbtn_1.ForeColor = mShiftFontColor

            cbtn_2.Text = "@"
            cbtn_2.ColorFillBlend = mShiftColorFillBlend
            cbtn_2.ForeColor = mShiftFontColor

            cbtn_3.Text = "#"
            cbtn_3.ColorFillBlend = mShiftColorFillBlend
            cbtn_3.ForeColor = mShiftFontColor

            cbtn_4.Text = "$"
            cbtn_4.ColorFillBlend = mShiftColorFillBlend
            cbtn_4.ForeColor = mShiftFontColor

            cbtn_5.Text = "%"
            cbtn_5.ColorFillBlend = mShiftColorFillBlend
            cbtn_5.ForeColor = mShiftFontColor

            cbtn_6.Text = "^"
            cbtn_6.ColorFillBlend = mShiftColorFillBlend
            cbtn_6.ForeColor = mShiftFontColor

            cbtn_7.Text = "&"
            cbtn_7.ColorFillBlend = mShiftColorFillBlend
            cbtn_7.ForeColor = mShiftFontColor

            cbtn_8.Text = "*"
            cbtn_8.ColorFillBlend = mShiftColorFillBlend
            cbtn_8.ForeColor = mShiftFontColor

            cbtn_9.Text = "("
            cbtn_9.ColorFillBlend = mShiftColorFillBlend
            cbtn_9.ForeColor = mShiftFontColor

            cbtn_0.Text = ")"
            cbtn_0.ColorFillBlend = mShiftColorFillBlend
            cbtn_0.ForeColor = mShiftFontColor
        End If

        ' Punctuation is not affected by mShiftBlockNumericChars; it follows the shift state
        ' alone, like the letters.
        If mCurrentShiftState = ShiftState.NotShifted Then
            cbtn_tick.Text = "`"
            cbtn_tick.ColorFillBlend = mNormalColorFillBlend
            cbtn_tick.ForeColor = mNormalFontColor

            cbtn_dash.Text = "-"
            cbtn_dash.ColorFillBlend = mNormalColorFillBlend
            cbtn_dash.ForeColor = mNormalFontColor

            cbtn_equals.Text = "="
            cbtn_equals.ColorFillBlend = mNormalColorFillBlend
            cbtn_equals.ForeColor = mNormalFontColor

            cbtn_bracket_open.Text = "["
            cbtn_bracket_open.ColorFillBlend = mNormalColorFillBlend
            cbtn_bracket_open.ForeColor = mNormalFontColor

            cbtn_bracket_closed.Text = "]"
            cbtn_bracket_closed.ColorFillBlend = mNormalColorFillBlend
            cbtn_bracket_closed.ForeColor = mNormalFontColor

            cbtn_backslash.Text = "\"
            cbtn_backslash.ColorFillBlend = mNormalColorFillBlend
            cbtn_backslash.ForeColor = mNormalFontColor

            cbtn_scolon.Text = ";"
            cbtn_scolon.ColorFillBlend = mNormalColorFillBlend
            cbtn_scolon.ForeColor = mNormalFontColor

            cbtn_quote.Text = "'"
            cbtn_quote.ColorFillBlend = mNormalColorFillBlend
            cbtn_quote.ForeColor = mNormalFontColor

            cbtn_comma.Text = ","
            cbtn_comma.ColorFillBlend = mNormalColorFillBlend
            cbtn_comma.ForeColor = mNormalFontColor

            cbtn_period.Text = "."
            cbtn_period.ColorFillBlend = mNormalColorFillBlend
            cbtn_period.ForeColor = mNormalFontColor

            cbtn_slash.Text = "/"
            cbtn_slash.ColorFillBlend = mNormalColorFillBlend
            cbtn_slash.ForeColor = mNormalFontColor
        Else
            ' The shifted pairs mirror a US keyboard: ` to ~, - to _, = to +, [ to {, ] to }, \ to
            ' |, ; to :, ' to a double quote, , to <, . to > and / to ?.
            cbtn_tick.Text = "~"
            cbtn_tick.ColorFillBlend = mShiftColorFillBlend
            cbtn_tick.ForeColor = mShiftFontColor

            cbtn_dash.Text = "_"
            cbtn_dash.ColorFillBlend = mShiftColorFillBlend
            cbtn_dash.ForeColor = mShiftFontColor

            cbtn_equals.Text = "+"
            cbtn_equals.ColorFillBlend = mShiftColorFillBlend
            cbtn_equals.ForeColor = mShiftFontColor

            cbtn_bracket_open.Text = "{"
            cbtn_bracket_open.ColorFillBlend = mShiftColorFillBlend
            cbtn_bracket_open.ForeColor = mShiftFontColor

            cbtn_bracket_closed.Text = "}"
            cbtn_bracket_closed.ColorFillBlend = mShiftColorFillBlend
            cbtn_bracket_closed.ForeColor = mShiftFontColor

            cbtn_backslash.Text = "|"
            cbtn_backslash.ColorFillBlend = mShiftColorFillBlend
            cbtn_backslash.ForeColor = mShiftFontColor

            cbtn_scolon.Text = ":"
            cbtn_scolon.ColorFillBlend = mShiftColorFillBlend
            cbtn_scolon.ForeColor = mShiftFontColor

            ' Four quote characters in a row form a one-character string holding a double quote,
            ' since VB escapes a quote by doubling it.
            cbtn_quote.Text = """"
            cbtn_quote.ColorFillBlend = mShiftColorFillBlend
            cbtn_quote.ForeColor = mShiftFontColor

            cbtn_comma.Text = "<"
            cbtn_comma.ColorFillBlend = mShiftColorFillBlend
            cbtn_comma.ForeColor = mShiftFontColor

            cbtn_period.Text = ">"
            cbtn_period.ColorFillBlend = mShiftColorFillBlend
            cbtn_period.ForeColor = mShiftFontColor

            cbtn_slash.Text = "?"
            cbtn_slash.ColorFillBlend = mShiftColorFillBlend
            cbtn_slash.ForeColor = mShiftFontColor
        End If

        ' The Shift key's label shows which of the three states is active, because the letter keys
        ' cannot distinguish ShiftOnce from ShiftLocked.
        If mCurrentShiftState = ShiftState.NotShifted Then
            cbtn_ShiftR.Text = "Shift"
            cbtn_ShiftR.ColorFillBlend = mNormalColorFillBlend
            cbtn_ShiftR.ForeColor = mNormalFontColor
        ElseIf mCurrentShiftState = ShiftState.ShiftOnce Then
            ' "Abc" marks a one-time shift and "ABC" a locked shift.
            cbtn_ShiftR.Text = "Shift Abc"
            cbtn_ShiftR.ColorFillBlend = mShiftColorFillBlend
            cbtn_ShiftR.ForeColor = mShiftFontColor
        ElseIf mCurrentShiftState = ShiftState.ShiftLocked Then
            cbtn_ShiftR.Text = "Shift ABC"
            cbtn_ShiftR.ColorFillBlend = mShiftColorFillBlend
            cbtn_ShiftR.ForeColor = mShiftFontColor
        End If

    End Sub

    ''' <summary>
    ''' Inserts InsertChar at the cursor, measured as mCursorLocationFromEnd characters back from
    ''' the end of mCurrentString, as long as the string is below mMaxCharacters.
    ''' </summary>
    Private Sub InsertPressedCharacter(ByVal InsertChar As String)

        ' With mMaxCharacters = 5, a 4-character string still accepts one character and reaches 5;
        ' the next press inserts nothing, but TStringChange is still raised below.
        If mMaxCharacters > mCurrentString.Length Then
            ' An empty string takes the character directly, without using the cursor offset.
            If mCurrentString.Length = 0 Then
                mCurrentString = InsertChar
            Else
                ' Example: "abc" with the cursor 1 from the end gives insert index 3 - 1 = 2, so
                ' inserting "X" yields "abXc". With offset 0 the character is appended.
                mCurrentString = mCurrentString.Insert(mCurrentString.Length - mCursorLocationFromEnd, InsertChar)
            End If
        Else
            '--its full, raise an exception??
        End If

        ' This is raised on every call, even when the string was full and did not change, so
        ' listeners cannot treat the event as proof of an edit.
        RaiseEvent TStringChange()

    End Sub

    ''' <summary>
    ''' Removes the character just before the cursor, like a physical Backspace key.
    ''' </summary>
    Private Sub BackspaceChar()

        ' Requiring Length > mCursorLocationFromEnd keeps the remove index, Length - offset - 1,
        ' at zero or above. With the cursor at the very start of the text, nothing is removed.
        If (mCurrentString.Length > 0) And (mCurrentString.Length > mCursorLocationFromEnd) Then
            ' Example: "abcd" with offset 1 gives index 4 - 1 - 1 = 2, so "c" is removed and the
            ' result is "abd".
            mCurrentString = mCurrentString.Remove((mCurrentString.Length - mCursorLocationFromEnd) - 1, 1)
        End If

        ' As with insertion, the event fires whether or not a character was removed.
        RaiseEvent TStringChange()

    End Sub

    ''' <summary>
    ''' Removes the character just after the cursor, at index Length - mCursorLocationFromEnd.
    ''' </summary>
    Private Sub DeleteChar()

        If (mCurrentString.Length > (mCursorLocationFromEnd + 1)) Then
            ' Example: "abcd" with offset 2 passes the 4 > 3 test and removes index 2, giving
            ' "abd".
            mCurrentString = mCurrentString.Remove(mCurrentString.Length - mCursorLocationFromEnd, 1)
        End If

        ' The change event fires even when the length test skips the removal.
        RaiseEvent TStringChange()

    End Sub

    ''' <summary>
    ''' One handler serves all 26 letter keys, and the Sender tells which button was pressed.
    ''' </summary>
    Private Sub AlphaKeyPress_ClickButtonArea(ByVal Sender As Object, ByVal e As System.EventArgs) Handles cbtn_A.Click, _
                                     cbtn_B.Click, _
                                     cbtn_C.Click, _
                                     cbtn_D.Click, _
                                     cbtn_E.Click, _
                                     cbtn_F.Click, _
                                     cbtn_G.Click, _
                                     cbtn_H.Click, _
                                     cbtn_I.Click, _
                                     cbtn_J.Click, _
                                     cbtn_K.Click, _
                                     cbtn_L.Click, _
                                     cbtn_M.Click, _
                                     cbtn_N.Click, _
                                     cbtn_O.Click, _
                                     cbtn_P.Click, _
                                     cbtn_Q.Click, _
                                     cbtn_R.Click, _
                                     cbtn_S.Click, _
                                     cbtn_T.Click, _
                                     cbtn_U.Click, _
                                     cbtn_V.Click, _
                                     cbtn_W.Click, _
                                     cbtn_X.Click, _
                                     cbtn_Y.Click, _
                                     cbtn_Z.Click

        ' TAnyKeyPress is raised before the text changes, so a listener that reads the string here
        ' still sees the value from before this key.
        RaiseEvent TAnyKeyPress()

        ' The label text is what gets typed, so after UpdateKeysForShifts shows "A" instead of "a"
        ' the uppercase letter is inserted. A Sender that is not a CButton would fail this cast.
        InsertPressedCharacter(CType(Sender, CButtonLib.CButton).Text)

        ' Key presses pass True to UpdateKeys, while the Shift handler and Load pass False.
        UpdateKeys(True)

    End Sub

    ''' <summary>
    ''' The digit keys use the same path as the letters, so when shifted and not blocked they insert
    ''' the shown symbol, for example "!" from the 1 key.
    ''' </summary>
    Private Sub NumericKeyPress_ClickButtonArea(ByVal Sender As Object, ByVal e As System.EventArgs) Handles cbtn_0.Click, _
                                               cbtn_9.Click, _
                                               cbtn_8.Click, _
                                               cbtn_7.Click, _
                                               cbtn_6.Click, _
                                               cbtn_5.Click, _
                                               cbtn_4.Click, _
                                               cbtn_2.Click, _
                                               cbtn_1.Click, _
                                               cbtn_3.Click
        RaiseEvent TAnyKeyPress()

        ' What the 1 to 0 keys type depends on mShiftBlockNumericChars through the labels that
        ' UpdateKeysForShifts sets.
        InsertPressedCharacter(CType(Sender, CButtonLib.CButton).Text)

        UpdateKeys(True)

    End Sub

    ''' <summary>
    ''' One handler serves the eleven punctuation keys, which type their current label exactly like
    ''' the letter and digit handlers.
    ''' </summary>
    Private Sub CharKeyPress_ClickButtonArea(ByVal Sender As Object, ByVal e As System.EventArgs) Handles cbtn_equals.Click, _
                                   cbtn_dash.Click, _
                                   cbtn_tick.Click, _
                                   cbtn_backslash.Click, _
                                   cbtn_bracket_closed.Click, _
                                   cbtn_bracket_open.Click, _
                                   cbtn_quote.Click, _
                                   cbtn_scolon.Click, _
                                   cbtn_slash.Click, _
                                   cbtn_period.Click, _
                                   cbtn_comma.Click

        RaiseEvent TAnyKeyPress()

        ' A shifted comma key shows "<", so "<" is inserted rather than ",".
        InsertPressedCharacter(CType(Sender, CButtonLib.CButton).Text)

        UpdateKeys(True)

    End Sub

    ''' <summary>
    ''' Each press moves one step around the cycle NotShifted, then ShiftOnce, then ShiftLocked,
    ''' then back to NotShifted.
    ''' </summary>
    Private Sub cbtn_ShiftR_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbtn_ShiftR.Click
        If mCurrentShiftState = ShiftState.NotShifted Then
            mCurrentShiftState = ShiftState.ShiftOnce
        ElseIf mCurrentShiftState = ShiftState.ShiftOnce Then
            mCurrentShiftState = ShiftState.ShiftLocked
        Else
            ' Any state other than the first two, including ShiftLocked, goes back to NotShifted.
            mCurrentShiftState = ShiftState.NotShifted
        End If

        ' The keys are refreshed before TAnyKeyPress is raised, so listeners see the new labels.
        ' No text is inserted and TStringChange is not raised.
        UpdateKeys(False)

        RaiseEvent TAnyKeyPress()
    End Sub

    ''' <summary>
    ''' Handles both Click and DoubleClick, so each of the two events inserts a space.
    ''' </summary>
    Private Sub cbtn_space_ClickButtonArea(ByVal Sender As Object, ByVal e As System.EventArgs) Handles cbtn_space.DoubleClick, cbtn_space.Click
        ' A space is inserted without calling UpdateKeys, so this handler leaves the key labels
        ' and shift state untouched. Unlike the other character keys, TAnyKeyPress is raised after
        ' the insert.
        InsertPressedCharacter(" ")
        RaiseEvent TAnyKeyPress()
    End Sub

    ''' <summary>
    ''' Reads the designer-set colors of three buttons to build the disabled, normal and shift
    ''' schemes used by all the relabelling code.
    ''' </summary>
    Private Sub TKeyBoardKeys_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        'Store our inital color scheme as the DISABLED color scheme...
        mDisabledColorFillBlend = cbtn_Backspace.ColorFillBlend
        ' This must be read before Backspace is recolored a few lines below, or the disabled
        ' scheme would capture the normal colors instead.
        mDisabledFontColor = cbtn_Backspace.ForeColor

        ' The space bar is never recolored in this file, so its designer colors serve as the
        ' normal scheme.
        mNormalColorFillBlend = cbtn_space.ColorFillBlend
        mNormalFontColor = cbtn_space.ForeColor

        ' The Shift key is captured before UpdateKeys runs here, because UpdateKeysForShifts later
        ' overwrites its colors with these same fields.
        mShiftColorFillBlend = cbtn_ShiftR.ColorFillBlend
        mShiftFontColor = cbtn_ShiftR.ForeColor

        ' Backspace is given the normal colors once its own design colors have been saved as the
        ' disabled scheme.
        cbtn_Backspace.ColorFillBlend = mNormalColorFillBlend
        cbtn_Backspace.ForeColor = mNormalFontColor
        'I think I will force the keyboard to use the NORMAL scheme, or just the "SHIFTED" scheme
        'because I am running into issues with re-drawing during the casing change...
        '--also for the DOWN/UP case.

        'Dont allw the ability to move up or down in the string by default -- this is done by certain user controls, 
        'such as the VIN ENTER screen later in the program
        mCursorLocationFromEnd = 0

        'Initial click to update the keys...
        UpdateKeys(False)
    End Sub

    ''' <summary>
    ''' Backspace is wired to ClickButtonArea rather than Click, which the character keys use.
    ''' </summary>
    Private Sub cbtn_Backspace_ClickButtonArea(ByVal Sender As Object, ByVal e As System.EventArgs) Handles cbtn_Backspace.ClickButtonArea

        ' Only the text is edited here: neither TAnyKeyPress nor UpdateKeys is called, so shift
        ' state and key labels stay as they were. BackspaceChar still raises TStringChange.
        BackspaceChar()

    End Sub


End Class
