''' <summary>
''' A touch-friendly combo box built from two buttons, an optional caption label and a list shown in
''' a popup. The popup hosts ctDropDownList through a ToolStripControlHost and is opened and closed
''' only by DropDown_Control, because AutoClose is off. While the popup is open the list's highlight
''' is only a proposed choice. It becomes the committed mProtectedSelectedIndex only through
''' TSelectedIndex, which also updates the button text and raises TSelectedItemChanged. Cancelling,
''' leaving the control or clicking a button while open puts the highlight back to the committed
''' index before closing. Any change to the layout properties reruns TCMBOLayout.
''' </summary>
Public Class TouchCombo

    Private ToolStripDropDown_Popup As New ToolStripDropDown
    Private ToolStripControlHost_Host As ToolStripControlHost

    Private WithEvents MainFormCopy As New Form
    Private ModelessListboxHost As Form

    Private m_string As String()
    Private m_LabelString As String
    Private m_UseLabel As Boolean
    Private m_LabelSizePct As Double
    Private m_ExtraDropDownSizePct As Double

    Private mTimedFocus As Boolean
    Private mProtectedSelectedIndex As Integer
    ''' <summary>
    ''' The starting value of -1000 can never be produced by the clamping in TSelectedIndex, whose
    ''' lowest result is -1. So the first assignment to TSelectedIndex always raises
    ''' TSelectedItemChanged.
    ''' </summary>
    Private mPreviousSelectedIndex As Integer = -1000

    ''' <summary>
    ''' Records whether the popup is open. With AutoClose off, DropDown_Control is the only code
    ''' that shows or closes the popup and the only code that sets this flag.
    ''' </summary>
    Private m_IsDropped As Boolean

    ''' <summary>
    ''' Toggled flips the popup state. ForceOpen opens it only if it is closed. ForceClosed closes
    ''' it whatever its state.
    ''' </summary>
    Public Enum ForceDropDownState
        Toggled
        ForceOpen
        ForceClosed
    End Enum

    ' Constructor code
    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub

    ' **** Events, etc ****
    Public Event TSelectedItemChanged(ByVal sender As Object)

    ' **** Properties ****
    <ComponentModel.Category("Data")> _
    <ComponentModel.TypeConverter(GetType(ComboBox.ObjectCollection))> _
    Public Property Items() As String()
        Get
            ' If Items has never been set, the getter returns a one-element array whose only slot
            ' is Nothing.
            If m_string Is Nothing Then
                ReDim m_string(0)
            End If
            Return m_string
        End Get
        Set(value As String())
            ' Nothing is stored as an empty array, so the list is simply cleared.
            If value Is Nothing Then
                value = New String() {}
            End If
            ' The list contents are replaced as a whole. The committed index and the button text
            ' are not changed here; they change only when TSelectedIndex is next assigned.
            m_string = value
            Me.ctDropDownList.SuspendLayout()
            Me.ctDropDownList.clstbxDropDownList.Items.Clear()
            Me.ctDropDownList.clstbxDropDownList.Items.AddRange(value)
            Me.ctDropDownList.clstbxDropDownList.RightToLeft = False
            Me.ctDropDownList.ResumeLayout()
            Me.ctDropDownList.Validate()
        End Set
    End Property

    <ComponentModel.Category("Data")> _
    Public Property TSelectedIndex() As Integer
        Get
            Return Me.mProtectedSelectedIndex
        End Get
        Set(ByVal value As Integer)
            ' sets the index of the list box
            If value < Me.ctDropDownList.clstbxDropDownList.Items.Count And value >= 0 Then
                ' Out-of-range values are clamped instead of rejected. With 4 items, 7 becomes 3
                ' and -2 becomes Math.Min(0, 3) = 0. With an empty list, both branches give -1.
                Me.mProtectedSelectedIndex = value
            ElseIf value >= Me.ctDropDownList.clstbxDropDownList.Items.Count Then
                Me.mProtectedSelectedIndex = Me.ctDropDownList.clstbxDropDownList.Items.Count - 1
            Else
                Me.mProtectedSelectedIndex = Math.Min(0, Me.ctDropDownList.clstbxDropDownList.Items.Count - 1)
            End If

            ' set the index of the list box
            Me.ctDropDownList.clstbxDropDownList.SelectedIndex = Me.mProtectedSelectedIndex

            ' and align the combo text
            Me.cbtnFakeCombo.Text = GetSelectedString()

            ' raise an event if the selection changes
            If Not (Me.mPreviousSelectedIndex = Me.mProtectedSelectedIndex) Then
                ' The event fires only on a real change, so assigning the same index twice raises
                ' it once.
                Me.mPreviousSelectedIndex = Me.mProtectedSelectedIndex
                RaiseEvent TSelectedItemChanged(Me)
            End If
        End Set
    End Property

    <ComponentModel.Category("Data")> _
    <ComponentModel.DefaultValue("Caption")> _
    Public Property LabelCaption() As String
        Get
            Return m_LabelString
        End Get
        Set(ByVal value As String)
            ' Any caption change reruns the layout, because the label text is set there.
            m_LabelString = value
            TCMBOLayout()
        End Set
    End Property

    <ComponentModel.DefaultValue(False)> _
    <ComponentModel.Category("Appearance")> _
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

    <ComponentModel.DefaultValue(0.5)> _
    <ComponentModel.Category("Appearance")> _
    Public Property LabelSizePercentage() As Double
        Get
            Return m_LabelSizePct
        End Get
        Set(ByVal value As Double)
            ' The value is a percentage of the control width, clamped to 5 to 90. For example, 30
            ' on a 200-pixel-wide control gives a 60-pixel label.
            If value > 90 Then
                m_LabelSizePct = 90
            ElseIf value < 5 Then
                m_LabelSizePct = 5
            Else
                m_LabelSizePct = value
            End If
            TCMBOLayout()
        End Set
    End Property

    <ComponentModel.DefaultValue(0.0R)> _
    <ComponentModel.Category("Appearance")> _
    Public Property ExtraDropDownSizePct() As Double
        Get
            Return m_ExtraDropDownSizePct
        End Get
        Set(ByVal value As Double)
            ' Clamped to 0 to 100 percent of the fake combo width. DropDown_Control adds this
            ' width to the left side of the popup.
            If value > 100 Then
                m_ExtraDropDownSizePct = 100
            ElseIf value < 0 Then
                m_ExtraDropDownSizePct = 0
            Else
                m_ExtraDropDownSizePct = value
            End If
            TCMBOLayout()
        End Set
    End Property

    ' **** Routines, in some semblance of calling order ****
    Private Sub TCMBOLayout()
        ' Worked case with Width 200, Height 40, label at 30 percent: the label is 60 wide. The
        ' open button is 40*0.35-1 = 13 wide and 30 high at (61, 5). The fake combo takes the
        ' rest, 200-74-1 = 125 wide at x 75, so it ends at the right edge.
        If m_UseLabel = True Then
            Me.tlblLabel.Visible = True
            Me.tlblLabel.Text = Me.m_LabelString
            Me.tlblLabel.Location = New Point(0, 0)
            Me.tlblLabel.Size = New Size(Me.Width * (CDec(Me.m_LabelSizePct) / 100), Me.Height)
            Me.cbtnComboOpen.Size = New Size(Me.Height * 0.35 - 1, Me.Height * 0.75)
            Me.cbtnComboOpen.Location = New Point(tlblLabel.Right + 1, Me.Height * 0.25 / 2)
            Me.cbtnFakeCombo.Size = New Size(Me.Width - Me.cbtnComboOpen.Right - 1, Me.Height * 0.75)
            Me.cbtnFakeCombo.Location = New Point(Me.cbtnComboOpen.Right + 1, Me.Height * 0.25 / 2)
        Else
            ' Without a label, the open button starts at x 0 and the fake combo fills the
            ' remaining width after it.
            Me.tlblLabel.Visible = False
            Me.tlblLabel.Text = Me.m_LabelString
            Me.cbtnComboOpen.Size = New Size(Me.Height * 0.35 - 1, Me.Height * 0.75)
            Me.cbtnComboOpen.Location = New Point(0, Me.Height * 0.25 / 2)
            Me.cbtnFakeCombo.Size = New Size(Me.Width - Me.cbtnComboOpen.Right - 1, Me.Height * 0.75)
            Me.cbtnFakeCombo.Location = New Point(Me.cbtnComboOpen.Right + 1, Me.Height * 0.25 / 2)
        End If

        Me.ToolStripDropDown_Popup.AutoSize = False

        Return
    End Sub
    Private Sub TouchCombo_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load

        ' The top-level control is stored into a Form field, so this assumes the control sits on a
        ' Form.
        Me.MainFormCopy = Me.TopLevelControl

        Me.m_IsDropped = False

        Me.ToolStripDropDown_Popup.Margin = Padding.Empty
        Me.ToolStripDropDown_Popup.Padding = Padding.Empty

        Me.ToolStripControlHost_Host = New ToolStripControlHost(Me.ctDropDownList)
        Me.ToolStripControlHost_Host.Margin = Padding.Empty
        Me.ToolStripControlHost_Host.Padding = Padding.Empty

        Me.ToolStripDropDown_Popup.Items.Add(Me.ToolStripControlHost_Host)
        ' With AutoClose off, clicking elsewhere does not close the popup. Closing is left to the
        ' button, Leave and list event handlers, which all go through DropDown_Control.
        Me.ToolStripDropDown_Popup.AutoClose = False

        Me.TCMBOLayout()

        ' trickster force the popup to draw
        Me.ToolStripDropDown_Popup.SuspendLayout()
        Me.ToolStripDropDown_Popup.Show()
        Me.ToolStripDropDown_Popup.Close()
        Me.ToolStripDropDown_Popup.ResumeLayout()
    End Sub
    ''' <summary>
    ''' Rerunning the layout on every Layout event keeps the button and label proportions correct
    ''' after a resize.
    ''' </summary>
    Private Sub TouchCombo_Layout(sender As System.Object, e As System.Windows.Forms.LayoutEventArgs) Handles Me.Layout
        TCMBOLayout()

    End Sub
    Public Sub DropDown_Control(ByVal ForcedState As ForceDropDownState)
        Dim PopupSize As Point
        Dim ComboWidthAugmentation As Integer
        Dim ScreenClientMainForm As Point
        Dim ScreenClientDropDown As Point
        Dim NativeClientDropDown As Point

        ' The first branch closes on Toggled or ForceOpen? No: it closes when open and not
        ' ForceOpen, or on any ForceClosed. The second branch opens on Toggled or ForceOpen when
        ' closed. The final branch covers only ForceOpen while already open.
        If (Me.m_IsDropped = True And ForcedState <> ForceDropDownState.ForceOpen) Or (ForcedState = ForceDropDownState.ForceClosed) Then
            Me.m_IsDropped = False
            Me.ToolStripDropDown_Popup.Close()
        ElseIf (Me.m_IsDropped = False) Then
            Me.m_IsDropped = True

            ' The top-level window's bottom-right corner in screen coordinates.
            ScreenClientMainForm = Me.TopLevelControl.Location + Me.TopLevelControl.Size

            ScreenClientDropDown = Me.Parent.PointToScreen(New Point(Me.Left, Me.Bottom))
            ' The control's bottom-left corner, measured from the top-level window's top-left.
            NativeClientDropDown = Me.Parent.PointToScreen(New Point(Me.Left, Me.Bottom)) - Me.TopLevelControl.Location

            ' Chooses whether to drop down or up. In a 600-high window, a combo bottom at 250
            ' gives 205 < 300, so the list opens below. A combo bottom at 400 gives 355, so it
            ' opens above.
            If NativeClientDropDown.Y - 45 < Me.TopLevelControl.Size.Height / 2 Then
                ' Y is the distance from the combo's bottom to the window's bottom edge, so the
                ' popup fills the space below. For example, with ComboWidthAugmentation, a
                ' 125-wide combo at 20 percent gets a 150-wide popup shifted 25 pixels left.
                PopupSize = ScreenClientMainForm - Me.Parent.PointToScreen(New Point(Me.Left, Me.Bottom))
                ComboWidthAugmentation = Me.cbtnFakeCombo.Width * Me.m_ExtraDropDownSizePct / 100
                Me.ToolStripDropDown_Popup.Size = New Size(Me.cbtnFakeCombo.Width + ComboWidthAugmentation, PopupSize.Y)
                Me.ToolStripDropDown_Popup.Location = New Point(Me.cbtnFakeCombo.Left - ComboWidthAugmentation, Me.cbtnFakeCombo.Bottom + 1)
                ' The hosted list is sized to the popup so it fills it.
                Me.ctDropDownList.Size = Me.ToolStripDropDown_Popup.Size
                Me.ToolStripDropDown_Popup.Show(Me, New Point(Me.cbtnFakeCombo.Left - ComboWidthAugmentation, Me.cbtnFakeCombo.Bottom + 1))
                ' Every opening starts the highlight at the committed index, so earlier
                ' uncommitted browsing is not carried over.
                Me.ctDropDownList.clstbxDropDownList.SelectedIndex = Me.mProtectedSelectedIndex

            Else
                ' Opening upward, the height is the control's Top within its parent. For example,
                ' Top 320 gives a 320-high popup shown at y -319 relative to the control, ending
                ' just above it.
                PopupSize = New Point(Me.Right, Me.Top)
                ComboWidthAugmentation = Me.cbtnFakeCombo.Width * Me.m_ExtraDropDownSizePct / 100
                Me.ToolStripDropDown_Popup.Size = New Size(Me.cbtnFakeCombo.Width + ComboWidthAugmentation, PopupSize.Y)
                Me.ToolStripDropDown_Popup.Location = New Point(Me.cbtnFakeCombo.Left - ComboWidthAugmentation, 0 - PopupSize.Y + 1)
                Me.ctDropDownList.Size = Me.ToolStripDropDown_Popup.Size
                Me.ToolStripDropDown_Popup.Show(Me, New Point(Me.cbtnFakeCombo.Left - ComboWidthAugmentation, 0 - PopupSize.Y + 1))
                Me.ctDropDownList.clstbxDropDownList.SelectedIndex = Me.mProtectedSelectedIndex

            End If

            PopupSize = New Point(0, 0)

            ' Focus is put back on the combo so that leaving it later raises Leave, which
            ' force-closes the popup.
            Me.Focus()
        Else
            ' do nothing
        End If

    End Sub

    Private Sub tcmboComboBox_SelectedValueChanged(sender As System.Object, e As System.EventArgs)
        RaiseEvent TSelectedItemChanged(Me)
    End Sub
    ''' <summary>
    ''' Returns the timed flag that the focus timer clears.
    ''' </summary>
    Public Function TFocused() As Boolean
        If mTimedFocus = True Then
            Return True
        Else
            Return False
        End If
    End Function
    Public Function GetSelectedString() As String
        Dim ReturnString As String = ""

        ' A negative committed index, which happens only with an empty list, gives an empty
        ' string. Otherwise the list's SelectedItem is returned, which TSelectedIndex has just
        ' aligned with the committed index.
        If Not (Me.TSelectedIndex < 0) Then
            ReturnString = Me.ctDropDownList.clstbxDropDownList.SelectedItem
        End If

        Return ReturnString
    End Function
    Private Sub tcmboComboBox_SelectionChangeCommitted(sender As Object, e As System.EventArgs)
    End Sub
    Private Sub tcmboComboBox_DropDown(sender As Object, e As EventArgs)
        mTimedFocus = True
    End Sub
    ''' <summary>
    ''' Clears the flag after the timer interval and stops the timer, so TFocused is True only for
    ''' that window.
    ''' </summary>
    Private Sub tcmboFocusTimer_Tick(sender As Object, e As System.EventArgs) Handles tcmboFocusTimer.Tick
        mTimedFocus = False
        Me.tcmboFocusTimer.Interval = 1
        tcmboFocusTimer.Stop()
    End Sub
    Private Sub tcmboComboBox_DropDownClosed(sender As System.Object, e As System.EventArgs)
        Me.mProtectedSelectedIndex = Me.ctDropDownList.clstbxDropDownList.SelectedIndex
        mTimedFocus = True
        Me.tcmboFocusTimer.Interval = 500
        Me.tcmboFocusTimer.Start()
        RaiseEvent TSelectedItemChanged(Me)
    End Sub
    Private Sub cbtnFakeCombo_ClickButtonArea(ByVal Sender As Object, ByVal e As System.EventArgs) Handles cbtnFakeCombo.ClickButtonArea
        ' If the popup is open, the click is going to close it. The highlight is reset first so
        ' the uncommitted choice is thrown away.
        If Me.m_IsDropped = True Then
            Me.ctDropDownList.clstbxDropDownList.SelectedIndex = Me.mProtectedSelectedIndex
        End If
        Me.DropDown_Control(ForceDropDownState.Toggled)
    End Sub
    Private Sub cbtnComboOpen_ClickButtonArea(ByVal Sender As Object, ByVal e As System.EventArgs) Handles cbtnComboOpen.ClickButtonArea
        If Me.m_IsDropped = True Then
            Me.ctDropDownList.clstbxDropDownList.SelectedIndex = Me.mProtectedSelectedIndex
        End If
        Me.DropDown_Control(ForceDropDownState.Toggled)
    End Sub
    Private Sub TouchCombo_Leave(sender As System.Object, e As System.EventArgs) Handles Me.Leave
        ' Losing focus discards any browsed choice and always closes the popup.
        If Me.m_IsDropped = True Then
            Me.ctDropDownList.clstbxDropDownList.SelectedIndex = Me.mProtectedSelectedIndex
        End If
        Me.DropDown_Control(ForceDropDownState.ForceClosed)
    End Sub
    Private Sub ctDropDownList_TProposedItemChangedAdvance(ByVal sender As Object, ByVal e As System.EventArgs) Handles ctDropDownList.TProposedItemChangedAdvance
        If Me.m_IsDropped = True Then
            ' Moves the highlight one step down, only while open, and stops at the last item. With
            ' 5 items, index 3 becomes 4, and at 4 nothing changes.
            If Me.ctDropDownList.clstbxDropDownList.SelectedIndex <= Me.ctDropDownList.clstbxDropDownList.Items.Count - 2 Then
                Me.ctDropDownList.clstbxDropDownList.SelectedIndex = Me.ctDropDownList.clstbxDropDownList.SelectedIndex + 1
            End If

        End If
    End Sub
    Private Sub ctDropDownList_TProposedItemChangedRetreat(ByVal sender As Object, ByVal e As System.EventArgs) Handles ctDropDownList.TProposedItemChangedRetreat
        If Me.m_IsDropped = True Then
            ' Moves the highlight one step up and stops at index 0.
            If Me.ctDropDownList.clstbxDropDownList.SelectedIndex > 0 Then
                Me.ctDropDownList.clstbxDropDownList.SelectedIndex = Me.ctDropDownList.clstbxDropDownList.SelectedIndex - 1
            End If

        End If
    End Sub
    Private Sub ctDropDownList_TDropDownSet(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ctDropDownList.TDropDownSet
        ' Commits through TSelectedIndex so clamping, the button text and the change event all
        ' happen before the popup closes.
        Me.TSelectedIndex = Me.ctDropDownList.clstbxDropDownList.SelectedIndex
        Me.DropDown_Control(ForceDropDownState.ForceClosed)
    End Sub
    Private Sub ctDropDownList_TDropDownItemChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ctDropDownList.TDropDownItemChanged
        ' NO EVENT!
    End Sub
    Private Sub ctDropDownList_TDropDownCancelled(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ctDropDownList.TDropDownCancelled
        ' Restores the committed highlight, then closes without raising any event.
        Me.ctDropDownList.clstbxDropDownList.SelectedIndex = Me.mProtectedSelectedIndex
        Me.DropDown_Control(ForceDropDownState.ForceClosed)
    End Sub

End Class
