' A touch-oriented combo box made of a label, two buttons and a dropdown list control
' (ctDropDownList) that is hosted in a ToolStripDropDown popup. Either button toggles the popup
' through DropDown_Control, which sizes the popup and opens it below or above the control
' depending on where the control sits vertically in its top-level form. mProtectedSelectedIndex
' holds the committed selection, while the list's own SelectedIndex is a proposed value that the
' list's advance and retreat events move while the popup is open. A set event from the list
' commits that value through TSelectedIndex; cancel, leave or a toggle-close resets it to the
' committed index instead. TCMBOLayout repositions the child controls whenever the size or the
' label settings change.
Imports System.ComponentModel
Public Class TouchComboML

#Region " Variables"
    ''' <summary>
    ''' Popup that hosts ctDropDownList; it is created once here, filled in Load, and then shown and
    ''' closed repeatedly by DropDown_Control.
    ''' </summary>
    Private ToolStripDropDown_Popup As New ToolStripDropDown
    Private ToolStripControlHost_Host As ToolStripControlHost
    Private WithEvents MainFormCopy As New Form
    Private ModelessListboxHost As Form
    Private m_string() As String
    Private m_LabelString As String
    Private m_UseLabel As Boolean
    Private m_LabelSizePct As Double
    Private m_ExtraDropDownSizePct As Double
    ''' <summary>
    ''' True while a dropdown action is recent; the focus timer clears it 500 ms after the popup
    ''' closes, and TFocused reports it.
    ''' </summary>
    Private mTimedFocus As Boolean
    ''' <summary>
    ''' Committed selection returned by TSelectedIndex; the list's SelectedIndex may hold a
    ''' different, uncommitted value while the popup is open.
    ''' </summary>
    Private mProtectedSelectedIndex As Integer
    ''' <summary>
    ''' Starts at an index no list can have, so the first TSelectedIndex assignment (even to 0 or
    ''' -1) counts as a change and raises TSelectedItemChanged.
    ''' </summary>
    Private mPreviousSelectedIndex As Integer = -1000
    ''' <summary>
    ''' Tracks whether the popup is open; DropDown_Control flips it, and the button, leave and list
    ''' handlers check it.
    ''' </summary>
    Private m_IsDropped As Boolean
#End Region

    '
    ' declaration of event raised when the selected item changes
    '
    Public Event TSelectedItemChanged(ByVal sender As Object)

#Region " Properties "

    <TypeConverter(GetType(Windows.Forms.ComboBox.ObjectCollection))> _
    <CategoryAttribute("Data")> _
    Public Property Items() As String()
        Get
            ' When no items were ever set, the getter stores and returns a one-element array whose
            ' entry is Nothing.
            If m_string Is Nothing Then m_string = New String(0) {}
            Return m_string
        End Get
        Set(ByVal value() As String)
            ' Nothing is replaced by an empty array, so AddRange gets a valid array and the list
            ' simply ends up cleared.
            If value Is Nothing Then value = New String(-1) {}
            m_string = value
            With ctDropDownList
                .SuspendLayout()
                .clstbxDropDownList.Items.Clear()
                .clstbxDropDownList.Items.AddRange(value)
                .clstbxDropDownList.RightToLeft = RightToLeft.No
                .ResumeLayout()
                .Validate()
            End With

        End Set
    End Property

    <CategoryAttribute("Data")> _
    Public Property TSelectedIndex() As Integer
        Get
            Return mProtectedSelectedIndex
        End Get
        Set(ByVal value As Integer)

            ' Clamps the value into the list's range. With 3 items, 5 becomes 2 and -4 becomes 0.
            ' With 0 items, any value ends at -1 (Count-1 and Math.Min(0,-1) both give -1).
            If value < ctDropDownList.clstbxDropDownList.Items.Count And value >= 0 Then
                mProtectedSelectedIndex = value

            ElseIf value >= ctDropDownList.clstbxDropDownList.Items.Count Then
                mProtectedSelectedIndex = ctDropDownList.clstbxDropDownList.Items.Count - 1
            Else
                mProtectedSelectedIndex = Math.Min(0, ctDropDownList.clstbxDropDownList.Items.Count - 1)

            End If

            ' The list must be updated before the button text, because GetSelectedString reads the
            ' list's SelectedItem.
            ctDropDownList.clstbxDropDownList.SelectedIndex = mProtectedSelectedIndex
            cbtnFakeCombo.Text = GetSelectedString()
            ' The event fires only when the committed index actually changes, so setting the same
            ' value again is silent.
            If mPreviousSelectedIndex <> mProtectedSelectedIndex Then
                mPreviousSelectedIndex = mProtectedSelectedIndex
                RaiseEvent TSelectedItemChanged(Me)

            End If
        End Set
    End Property

    <CategoryAttribute("Data")> _
    <DefaultValueAttribute("Caption")> _
    Public Property LabelCaption() As String
        Get
            Return m_LabelString
        End Get
        Set(ByVal value As String)
            m_LabelString = value

        End Set
    End Property

    <CategoryAttribute("Appearance")> _
    <DefaultValueAttribute(False)> _
    Public Property UseLabel() As Boolean
        Get
            If m_UseLabel = True Then
                Return True
            Else
                Return False
            End If
        End Get
        Set(ByVal value As Boolean)
            If value = True Then
                m_UseLabel = True
            Else
                m_UseLabel = False
            End If
            TCMBOLayout()
        End Set
    End Property

    <CategoryAttribute("Appearance")> _
    <DefaultValueAttribute(0.5)> _
    Public Property LabelSizePercentage() As Double
        Get
            Return m_LabelSizePct
        End Get
        Set(ByVal value As Double)
            ' Clamped to 5..90; TCMBOLayout treats it as a percent of the control's width for the
            ' label.
            If value > 90 Then value = 90
            If value < 5 Then value = 5
            m_LabelSizePct = value
            TCMBOLayout()
        End Set
    End Property

    <CategoryAttribute("Appearance")> _
    <DefaultValueAttribute(0.0)> _
    Public Property ExtraDropDownSizePct() As Double
        Get
            Return m_ExtraDropDownSizePct

        End Get
        Set(ByVal value As Double)
            ' Clamped to 0..100 percent of the fake combo's width, which DropDown_Control adds to
            ' the popup's width on its left side.
            If value > 100 Then value = 100
            If value < 0 Then value = 0
            m_ExtraDropDownSizePct = value
            TCMBOLayout()
        End Set
    End Property

#End Region

    ''' <summary>
    ''' The label takes LabelSizePct percent of the width; the open button is 35% of the height wide
    ''' (minus 1) and 75% tall, offset down by 12.5% of the height; the fake combo fills the rest.
    ''' Example: Width 200, Height 40, 25% label gives a 50x40 label, a 13x30 button at (51,5), and
    ''' a fake combo at x 65 that is 135 wide.
    ''' </summary>
    Private Sub TCMBOLayout()
        If m_UseLabel = True Then
            tlblLabel.Visible = True
            tlblLabel.Text = m_LabelString
            tlblLabel.Location = New Point(0, 0)
            tlblLabel.Size = New Size(Me.Width * (CDec(m_LabelSizePct) / 100), Me.Height)
            cbtnComboOpen.Size = New Size(Me.Height * 0.35 - 1, Me.Height * 0.75)
            cbtnComboOpen.Location = New Point(tlblLabel.Right + 1, Me.Height * 0.25 / 2)
            cbtnFakeCombo.Size = New Size(Me.Width - cbtnComboOpen.Right - 1, Me.Height * 0.75)
            cbtnFakeCombo.Location = New Point(cbtnComboOpen.Right + 1, Me.Height * 0.25 / 2)
        Else
            tlblLabel.Visible = False
            tlblLabel.Text = m_LabelString
            cbtnComboOpen.Size = New Size(Me.Height * 0.35 - 1, Me.Height * 0.75)
            cbtnComboOpen.Location = New Point(0, Me.Height * 0.25 / 2)
            cbtnFakeCombo.Size = New Size(Me.Width - cbtnComboOpen.Right - 1, Me.Height * 0.75)
            cbtnFakeCombo.Location = New Point(cbtnComboOpen.Right + 1, Me.Height * 0.25 / 2)

        End If

        ' Turns off auto-sizing so the explicit sizes that DropDown_Control assigns to the popup
        ' are used.
        ToolStripDropDown_Popup.AutoSize = False

    End Sub

    Private Sub TouchCombo_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        ' Runs once the control is sited, so TopLevelControl is the containing form.
        MainFormCopy = Me.TopLevelControl
        m_IsDropped = False
        'Initilize ToolStripPopupdown
        ToolStripDropDown_Popup.Margin = Padding.Empty
        ToolStripDropDown_Popup.Padding = Padding.Empty
        ' The host wraps ctDropDownList, and all margins and padding are zero so the list fills
        ' the popup exactly.
        ToolStripControlHost_Host = New ToolStripControlHost(ctDropDownList)
        ToolStripControlHost_Host.Margin = Padding.Empty
        ToolStripControlHost_Host.Padding = Padding.Empty
        ToolStripDropDown_Popup.Items.Add(ToolStripControlHost_Host)
        ' With AutoClose off, outside clicks do not dismiss the popup; closing is left to
        ' DropDown_Control.
        ToolStripDropDown_Popup.AutoClose = False

        TCMBOLayout()

        ' Showing and immediately closing the popup while its layout is suspended creates its
        ' window before the first real toggle.
        ToolStripDropDown_Popup.SuspendLayout()
        ToolStripDropDown_Popup.Show()
        ToolStripDropDown_Popup.Close()
        ToolStripDropDown_Popup.ResumeLayout()
    End Sub

    Private Sub TouchCombo_Layout(ByVal sender As Object, ByVal e As LayoutEventArgs) Handles MyBase.Layout
        TCMBOLayout()
    End Sub

    Public Enum ForceDropDownState
        Toggled
        ForceOpen
        ForceClosed
    End Enum
    ''' <summary>
    ''' Closes when the popup is open and ForceOpen was not requested, or whenever ForceClosed is
    ''' requested. Otherwise it opens a closed popup. ForceOpen on an already open popup returns
    ''' without change.
    ''' </summary>
    Public Sub DropDown_Control(ByVal ForcedState As ForceDropDownState)
        Dim drawnSize As Point
        If (m_IsDropped And ForcedState <> ForceDropDownState.ForceOpen) Or ForcedState = ForceDropDownState.ForceClosed Then

            m_IsDropped = False
            ToolStripDropDown_Popup.Close()

        ElseIf m_IsDropped = False Then
            m_IsDropped = True
            ' Screen position of the top-level form's bottom-right corner.
            Dim RHSOnForm As Point = Me.TopLevelControl.Location + Me.TopLevelControl.Size
            Dim AbsoluteScreenCoord As Point = Me.Parent.PointToScreen(New Point(Me.Left, Me.Bottom))
            ' The control's bottom-left corner relative to the form's outer origin. Example: form
            ' height 600 with that corner at y 300 gives 255 < 300, so the list drops down; at y
            ' 400 it drops up.
            Dim coordinates As Point = Me.Parent.PointToScreen(New Point(Me.Left, Me.Bottom)) - Me.TopLevelControl.Location

            If coordinates.Y - 45 < Me.TopLevelControl.Size.Height / 2 Then 'Drop Down
                ' drawnSize.Y is the distance from the control's bottom to the form's bottom edge,
                ' used as the popup height so the popup reaches the form's bottom.
                drawnSize = RHSOnForm - Me.Parent.PointToScreen(New Point(Me.Left, Me.Bottom))
                ' Example: fake combo 135 wide at 20% gives 27, so the popup is 162 wide and
                ' starts 27 pixels left of the fake combo.
                Dim extraSizeoffset As Integer = cbtnFakeCombo.Width * m_ExtraDropDownSizePct / 100
                ToolStripDropDown_Popup.Size = New Size(cbtnFakeCombo.Width + extraSizeoffset, drawnSize.Y)
                ToolStripDropDown_Popup.Location = New Point(cbtnFakeCombo.Left - extraSizeoffset, cbtnFakeCombo.Bottom + 1)
                ctDropDownList.Size = ToolStripDropDown_Popup.Size
                ' Show(Me, point) takes the point in this control's coordinates; the list is then
                ' reset to the committed index so each opening starts from it.
                ToolStripDropDown_Popup.Show(Me, New Point(cbtnFakeCombo.Left - extraSizeoffset, cbtnFakeCombo.Bottom + 1))
                ctDropDownList.clstbxDropDownList.SelectedIndex = mProtectedSelectedIndex
            Else ' Drop Up
                ' For dropping up, the height is Me.Top, the control's top within its parent, and
                ' the popup is placed that far above the control.
                drawnSize = New Point(Me.Right, Me.Top)

                Dim extraSizeoffset As Integer = cbtnFakeCombo.Width * m_ExtraDropDownSizePct / 100
                ToolStripDropDown_Popup.Size = New Size(cbtnFakeCombo.Width + extraSizeoffset, drawnSize.Y)
                ToolStripDropDown_Popup.Location = New Point(cbtnFakeCombo.Left - extraSizeoffset, -drawnSize.Y + 1)
                ctDropDownList.Size = ToolStripDropDown_Popup.Size
                ToolStripDropDown_Popup.Show(Me, New Point(cbtnFakeCombo.Left - extraSizeoffset, -drawnSize.Y + 1))
                ctDropDownList.clstbxDropDownList.SelectedIndex = mProtectedSelectedIndex
            End If
            drawnSize = New Point(0, 0)
            ' Focus is pulled back into the control so that moving away later raises Leave, which
            ' closes the popup.
            Me.Focus()
        Else

            Return

        End If

    End Sub

    Private Sub tcmboComboBox_SelectedValueChanged(ByVal sender As Object, ByVal e As EventArgs)

        RaiseEvent TSelectedItemChanged(Me)

    End Sub

    ''' <summary>
    ''' Reports mTimedFocus, which stays true for 500 ms after the popup closes.
    ''' </summary>
    Public Function TFocused() As Boolean
        If mTimedFocus Then
            TFocused = True
            TFocused = True
        Else
            TFocused = False
            TFocused = False
        End If
        Return TFocused
    End Function

    ''' <summary>
    ''' Returns an empty string when the committed index is negative; otherwise it returns the
    ''' list's current SelectedItem as text.
    ''' </summary>
    Public Function GetSelectedString() As String
        Dim temp As String = ""
        If (TSelectedIndex >= 0) Then
            temp = CStr(ctDropDownList.clstbxDropDownList.SelectedItem)
        End If
        Return temp
    End Function

    Private Sub tcmboComboBox_SelectionChangeCommitted(ByVal sender As Object, ByVal e As EventArgs)

    End Sub

    Private Sub tcmboComboBox_DropDown(ByVal sender As Object, ByVal e As EventArgs)
        mTimedFocus = True

    End Sub

    ''' <summary>
    ''' One-shot: clears the recent-dropdown flag and stops the timer until the next close restarts
    ''' it.
    ''' </summary>
    Private Sub tcmboFocusTimer_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles tcmboFocusTimer.Tick

        mTimedFocus = False
        tcmboFocusTimer.Interval = 1
        tcmboFocusTimer.Stop()

    End Sub

    ''' <summary>
    ''' Copies the list's index into the committed selection and keeps mTimedFocus true for 500 ms.
    ''' </summary>
    Private Sub tcmboComboBox_DropDownClosed(ByVal sender As Object, ByVal e As EventArgs)

        mProtectedSelectedIndex = ctDropDownList.clstbxDropDownList.SelectedIndex
        mTimedFocus = True
        'This assures that 500 ms have passed before the focus is lost
        tcmboFocusTimer.Interval = 500
        tcmboFocusTimer.Start()

        RaiseEvent TSelectedItemChanged(Me)

    End Sub
    ''' <summary>
    ''' Toggling while open first restores the list to the committed index, so an uncommitted move
    ''' is discarded when the popup closes.
    ''' </summary>
    Private Sub cbtnFakeCombo_ClickButtonArea(ByVal Sender As Object, ByVal e As EventArgs) Handles cbtnFakeCombo.ClickButtonArea

        If (m_IsDropped) Then
            ctDropDownList.clstbxDropDownList.SelectedIndex = mProtectedSelectedIndex
        End If
        DropDown_Control(ForceDropDownState.Toggled)

    End Sub

    Private Sub cbtnComboOpen_ClickButtonArea(ByVal Sender As Object, ByVal e As EventArgs) Handles cbtnComboOpen.ClickButtonArea

        If (m_IsDropped) Then
            ctDropDownList.clstbxDropDownList.SelectedIndex = mProtectedSelectedIndex
        End If
        DropDown_Control(ForceDropDownState.Toggled)

    End Sub

    ''' <summary>
    ''' Leaving the control discards any uncommitted move and forces the popup closed.
    ''' </summary>
    Private Sub TouchCombo_Leave(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Leave
        If (m_IsDropped) Then
            ctDropDownList.clstbxDropDownList.SelectedIndex = mProtectedSelectedIndex
        End If
        DropDown_Control(ForceDropDownState.ForceClosed)

    End Sub

    ''' <summary>
    ''' While open, moves the proposed selection down one item and stops at the last item. With 5
    ''' items, index 3 becomes 4, and index 4 stays.
    ''' </summary>
    Private Sub ctDropDownList_TProposedItemChangedAdvance(ByVal sender As Object, ByVal e As System.EventArgs) Handles ctDropDownList.TProposedItemChangedAdvance
        If (m_IsDropped) Then
            If (False) Then
                If (ctDropDownList.clstbxDropDownList.SelectedIndex <= ctDropDownList.clstbxDropDownList.Items.Count - 2) Then
                    ctDropDownList.clstbxDropDownList.SelectedIndex += 1
                Else
                    ctDropDownList.clstbxDropDownList.SelectedIndex = 0
                End If
            Else
                If (ctDropDownList.clstbxDropDownList.SelectedIndex <= ctDropDownList.clstbxDropDownList.Items.Count - 2) Then
                    ctDropDownList.clstbxDropDownList.SelectedIndex += 1
                End If
            End If

        End If

    End Sub
    ''' <summary>
    ''' While open, moves the proposed selection up one item and stops at index 0.
    ''' </summary>
    Private Sub ctDropDownList_TProposedItemChangedRetreat(ByVal sender As Object, ByVal e As System.EventArgs) Handles ctDropDownList.TProposedItemChangedRetreat
        If (m_IsDropped) Then
            If (False) Then
                If (ctDropDownList.clstbxDropDownList.SelectedIndex <= ctDropDownList.clstbxDropDownList.Items.Count - 2) Then
                    ctDropDownList.clstbxDropDownList.SelectedIndex += 1
                Else
                    ctDropDownList.clstbxDropDownList.SelectedIndex = 0
                End If
            Else
                If (ctDropDownList.clstbxDropDownList.SelectedIndex > 0) Then
                    ctDropDownList.clstbxDropDownList.SelectedIndex -= 1
                End If
            End If

        End If

    End Sub
    ''' <summary>
    ''' Commits through TSelectedIndex, which clamps the index, updates the button text and raises
    ''' the change event, then closes the popup.
    ''' </summary>
    Private Sub ctDropDownList_TDropDownSet(ByVal sender As Object, ByVal e As System.EventArgs) Handles ctDropDownList.TDropDownSet

        TSelectedIndex = ctDropDownList.clstbxDropDownList.SelectedIndex
        DropDown_Control(ForceDropDownState.ForceClosed)

    End Sub

    Private Sub ctDropDownList_TDropDownItemChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ctDropDownList.TDropDownItemChanged

    End Sub
    ''' <summary>
    ''' Cancelling restores the committed index in the list before closing, so the popup reopens on
    ''' it.
    ''' </summary>
    Private Sub ctDropDownList_TDropDownCancelled(ByVal sender As Object, ByVal e As System.EventArgs) Handles ctDropDownList.TDropDownCancelled
        ctDropDownList.clstbxDropDownList.SelectedIndex = mProtectedSelectedIndex
        DropDown_Control(ForceDropDownState.ForceClosed)

    End Sub

End Class
