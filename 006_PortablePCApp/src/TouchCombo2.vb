Imports CButtonLib
Imports System.Windows.Forms

''' <summary>
''' Touch drop-down picker. The popup list is only opened and closed through DropDown_Control, and
''' the confirmed choice is held in mProtectedSelectedIndex apart from the list box's live
''' selection.
''' </summary>
Public Class TouchCombo2

    ''' <summary>
    ''' Raised with the control itself as sender. The TSelectedIndex setter raises it only when the
    ''' stored index actually changes.
    ''' </summary>
    Public Event TSelectedItemChanged(ByVal sender As Object)

    ' These Items are not Populated When Designer1 is Accessed!! 
    <System.ComponentModel.TypeConverter(GetType(System.Windows.Forms.ComboBox.ObjectCollection)), System.ComponentModel.Category("Data")> Property Items() As String()
        Get
            If m_string Is Nothing Then
                m_string = New String(0) {}
            End If
            Return m_string
        End Get
        Set(ByVal value As String())
            If value Is Nothing Then
                value = New String(-1) {}
            End If

            m_string = value
            ' Replaces the whole list, so the list box selection is lost and the stored index is
            ' not re-checked against the new count.
            ctDropDownList.clstbxDropDownList.Items.Clear()
            ctDropDownList.clstbxDropDownList.Items.AddRange(value)
            ctDropDownList.Validate()
        End Set
    End Property
    <System.ComponentModel.Category("Data")> Property TSelectedIndex() As Integer
        Get
            Return mProtectedSelectedIndex
        End Get
        Set(ByVal value As Integer)
            ' Temporary Solution to Not Leaving Integer Value in Property Out of bounds. 
            ' Use Text=String Property to Set Form Value. 
            If value < ctDropDownList.clstbxDropDownList.Items.Count And value >= 0 Then
                mProtectedSelectedIndex = value
            Else
                mProtectedSelectedIndex = 0
            End If

            SelectStoredIndexInList()

            ' Disaply Location as Combo Box Value. 
            cbtnFakeCombo.Text = GetSelectedString()

            ' Only Raise Event if there is a New SelectedIndex = Selected Index Change. 
            If mPreviousSelectedIndex <> mProtectedSelectedIndex Then
                mPreviousSelectedIndex = mProtectedSelectedIndex
                RaiseEvent TSelectedItemChanged(Me)
            End If
        End Set
    End Property

    <System.ComponentModel.Category("Data"), System.ComponentModel.DefaultValue("Caption")> Property LabelCaption() As String
        Get
            Return m_LabelString
        End Get
        Set(ByVal Value As String)
            m_LabelString = Value
        End Set
    End Property
    <System.ComponentModel.Category("Appearance"), System.ComponentModel.DefaultValue(False)> Public Property UseLabel() As Boolean
        Get
            If m_UseLabel = True Then
                Return True
            Else
                Return False
            End If
        End Get
        Set(ByVal Value As Boolean)
            If Value Then
                m_UseLabel = True

            Else
                m_UseLabel = False

            End If
            TCMBOLayout()
        End Set
    End Property

    <System.ComponentModel.Category("Appearance"), System.ComponentModel.DefaultValue(0.5)> Public Property LabelSizePercentage() As Double
        Get
            Return m_LabelSizePct
        End Get
        Set(ByVal Value As Double)
            If Value > 90.0 Then
                Value = 90.0
            End If
            If Value < 5.0 Then
                Value = 5.0
            End If
            m_LabelSizePct = Value
            TCMBOLayout()
        End Set
    End Property

    <System.ComponentModel.DefaultValue(0.0), System.ComponentModel.Category("Appearance")> Public Property ExtraDropDownSizePct() As Double
        Get
            Return m_ExtraDropDownSizePct
        End Get
        Set(ByVal Value As Double)
            If Value > 100.0 Then
                Value = 100.0
            End If
            If Value < 0.0 Then
                Value = 0.0
            End If
            m_ExtraDropDownSizePct = Value
            TCMBOLayout()
        End Set
    End Property
    Private Enum ForceDropDownState As Integer
        Toggled = 0
        ForceOpen = 1
        ForceClosed = 2
    End Enum
    ' Reference to the top most Parent Form. 
    Private WithEvents MainFormCopy As Form = New Form
    Private ModelessListboxHost As Form

    ' Data Storage Variables
    Dim m_string As String()
    Dim m_LabelString As String
    Dim m_UseLabel As Boolean
    Dim m_LabelSizePct As Double
    Dim m_ExtraDropDownSizePct As Double
    Dim mTimedFocus As Boolean
    Private mProtectedSelectedIndex As Integer
    Private mPreviousSelectedIndex As Integer = -1000
    ''' <summary>
    ''' Selects the stored index in the list, or its last item when Items has since been replaced
    ''' by a shorter list (none when it is empty).
    ''' </summary>
    Private Sub SelectStoredIndexInList()
        ctDropDownList.clstbxDropDownList.SelectedIndex = Math.Min(mProtectedSelectedIndex, ctDropDownList.clstbxDropDownList.Items.Count - 1)
    End Sub

    ' Alternative method of driving the DropDown from a ToolStripDropDown mimicking a 
    ' a combobox dropdown with a transparent groupbox Container and Custom ClistBox 
    Private ToolStripDropDown_Popup As New ToolStripDropDown
    Private ToolStripControlHost_Host As ToolStripControlHost
    Private m_IsDropped As Boolean
    Private Sub TCMBOLayout()
        ' Use this function to Set the Fonts and Sizes for the Combo and its Labels. 
        If m_UseLabel = True Then
            tlblLabel.Visible = True
            tlblLabel.Text = m_LabelString
            tlblLabel.Location = New System.Drawing.Point(0, 0)
            ' Label width is a percentage of the control width, e.g. Width 400 at 30 gives 120 px.
            tlblLabel.Size = New System.Drawing.Size(Decimal.Multiply(Me.Width, Decimal.Divide(m_LabelSizePct, 100)), Me.Height)
            ' Open button takes 10% of the width less 1 px and 90% of the height, centred
            ' vertically. E.g. 400x40 gives a 39x36 button at top 2.
            cbtnComboOpen.Size = New System.Drawing.Size(Me.Width * 0.1 - 1, Me.Height * 0.9)
            cbtnComboOpen.Location = New System.Drawing.Point(tlblLabel.Right + 1, Me.Height * (1 - 0.9) / 2)
            ' Value button fills whatever width is left to the right of the open button, after a 1
            ' px gap.
            cbtnFakeCombo.Size = New System.Drawing.Size(Me.Width - cbtnComboOpen.Right - 1, Me.Height * 0.9)
            cbtnFakeCombo.Location = New System.Drawing.Point(cbtnComboOpen.Right + 1, Me.Height * (1 - 0.9) / 2)

        Else
            tlblLabel.Visible = False
            tlblLabel.Text = m_LabelString
            cbtnComboOpen.Size = New System.Drawing.Size(Me.Width * 0.1 - 1, Me.Height * 0.9)
            cbtnComboOpen.Location = New System.Drawing.Point(0, Me.Height * (1 - 0.9) / 2)
            cbtnFakeCombo.Size = New System.Drawing.Size(Me.Width - cbtnComboOpen.Right - 1, Me.Height * 0.9)
            cbtnFakeCombo.Location = New System.Drawing.Point(cbtnComboOpen.Right + 1, Me.Height * (1 - 0.9) / 2)

        End If
        ' Keeps the size set in DropDown_Control instead of letting the drop-down size itself to
        ' its content.
        ToolStripDropDown_Popup.AutoSize = False

    End Sub

    Private Sub TouchCombo_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Get Copy or Handle to Main Form. 
        MainFormCopy = Me.TopLevelControl
        m_IsDropped = False

        ' Setup ToolStripDropDown_Popup
        ToolStripDropDown_Popup.Margin = Padding.Empty
        ToolStripDropDown_Popup.Padding = Padding.Empty
        ToolStripControlHost_Host = New ToolStripControlHost(ctDropDownList)
        ToolStripControlHost_Host.Margin = Padding.Empty
        ToolStripControlHost_Host.Padding = Padding.Empty
        ToolStripDropDown_Popup.Items.Add(ToolStripControlHost_Host)
        ' The popup does not close by itself on outside clicks. Leave, set, cancel and the buttons
        ' close it through DropDown_Control.
        ToolStripDropDown_Popup.AutoClose = False
        TCMBOLayout()
        ' Ghost Show the ToolStripDropDown_Popup to Initialize it. 
        ToolStripDropDown_Popup.SuspendLayout()
        ToolStripDropDown_Popup.Show()
        ToolStripDropDown_Popup.Close()
        ToolStripDropDown_Popup.ResumeLayout()
    End Sub

    Private Sub TouchCombo_Layout(ByVal sender As Object, ByVal e As System.Windows.Forms.LayoutEventArgs) Handles Me.Layout
        TCMBOLayout()
    End Sub

    ' This Is How the TouchCombo Opens the DropDown. This code uses the ToolStripDropDown
    ' to act as a Popup that pops over everthing and raises to the top. 
    ' This Also Triggers Any Events Associated With Opening the List Box and Sets Focus to 
    ' Cause FormLeave Event to Trigger When Focus Moves Out of the Touchcombo. 

    Private Sub DropDown_Control(ByVal ForcedState As ForceDropDownState)
        Dim OffsetPosition As Point, FormOverSize As Integer
        ' When the popup is open, any call closes it, even ForceOpen. When it is closed, anything
        ' but ForceClosed opens it, so Toggled and ForceOpen act alike.
        If m_IsDropped = True Or ForcedState = ForceDropDownState.ForceClosed Then
            m_IsDropped = False
            ToolStripDropDown_Popup.Close()
        ElseIf m_IsDropped = False Or ForcedState = ForceDropDownState.ForceOpen Then
            m_IsDropped = True
            ' Determine Where to Put the Popup on the screen. 
            OffsetPosition = Me.TopLevelControl.Location + Me.TopLevelControl.Size - Me.Parent.PointToScreen(New Point(Me.Left, Me.Bottom))
            ' Extra width as a percentage of the value button, e.g. 200 px at 20 gives 40 px. The
            ' popup is widened by that much and shifted left by the same amount.
            FormOverSize = Me.cbtnFakeCombo.Width * Me.m_ExtraDropDownSizePct / 100.0
            ToolStripDropDown_Popup.Size = New System.Drawing.Size(Me.Width + FormOverSize, OffsetPosition.Y)
            ToolStripDropDown_Popup.Location = New Point(Me.Left - FormOverSize, Me.cbtnFakeCombo.Bottom + 1)
            ctDropDownList.Size = ToolStripDropDown_Popup.Size
            ToolStripDropDown_Popup.Show(Me, New Point(-FormOverSize, Me.cbtnFakeCombo.Bottom + 1))
            ' Initialize the Selected Index Now that Popup Has Expanded on first Show() Statement. 
            SelectStoredIndexInList()
            OffsetPosition = New Point(0, 0)
            ' Set Focus to Me so that the Leave Event closes the Popup. 
            Me.Focus()
            ' Else it is a Transient Event and a Widget Should Not Do Anything Here.
        Else
        End If
    End Sub


    Private Sub tcmboComboBox_SelectedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        RaiseEvent TSelectedItemChanged(Me)
    End Sub

    ''' <summary>
    ''' Reports mTimedFocus, which the focus timer clears on its first tick.
    ''' </summary>
    Function TFocused() As Boolean
        Dim ReturnValue As Boolean
        If mTimedFocus = True Then
            ReturnValue = True
            ReturnValue = True
        Else
            ReturnValue = False
            ReturnValue = False
        End If
        Return ReturnValue
    End Function
    Function GetSelectedString() As String
        Dim TCMBOString As String = ""
        ' Returns an empty string when the stored index is below zero.
        If Not TSelectedIndex < 0 Then
            TCMBOString = ctDropDownList.clstbxDropDownList.SelectedItem
        End If
        Return TCMBOString
    End Function

    Private Sub tcmboComboBox_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs)
        ' Alternative Occurance - Appears Before Dropp Down Event. Useful State for Monitoring Sequence of Event
    End Sub

    Private Sub tcmboComboBox_DropDown(ByVal sender As Object, ByVal e As System.EventArgs)
        ' Combo box Dropped down. Timer Check for Change in Dropped Box state. 

        mTimedFocus = True
        ' Changes because of Inherited Focus. This creates a problem, 
        ' but only a tiny amount of time is needed to override the 
        ' Normal event to allow the Dropped Box to Capture Focus. 
        ' Just Want to Output an event when the Dropped list Box 
        ' is Open and is Active been closed and become Inactive. 
        ' Uninitialized State mTimedFocus = False
        ' Active State      mTimedFocus = True 
        ' Inactive          mTimedFocus = False
    End Sub

    Private Sub tcmboFocusTimer_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles tcmboFocusTimer.Tick
        ' Close Dropped List box Focus even Checker. Calls Code After the Inital Blur Event. 
        mTimedFocus = False
        ' Leaves a 1 ms interval behind after the 500 ms wait is used up.
        tcmboFocusTimer.Interval = 1
        tcmboFocusTimer.Stop()
    End Sub

    Private Sub tcmboComboBox_DropDownClosed(ByVal sender As Object, ByVal e As System.EventArgs)
        mProtectedSelectedIndex = ctDropDownList.clstbxDropDownList.SelectedIndex
        mTimedFocus = True
        tcmboFocusTimer.Interval = 500
        tcmboFocusTimer.Start()
        RaiseEvent TSelectedItemChanged(Me)
        ' This Should Complete a Selection Event and Necessarily Close the Drop Down. Send a Signal for an 
        ' Item was Clicked. Update the Value in the Combo Box. 
    End Sub


    Private Sub cbtnFakeCombo_ClickButtonArea(ByVal Sender As Object, ByVal e As System.EventArgs) Handles cbtnFakeCombo.ClickButtonArea
        ' Puts the list back to the stored choice before toggling, so closing with this button
        ' discards an item that was only browsed.
        If m_IsDropped = True Then
            SelectStoredIndexInList()
        End If
        DropDown_Control(ForceDropDownState.Toggled)
    End Sub

    Private Sub cbtnComboOpen_ClickButtonArea(ByVal Sender As Object, ByVal e As System.EventArgs) Handles cbtnComboOpen.ClickButtonArea
        If m_IsDropped = True Then
            SelectStoredIndexInList()
        End If
        DropDown_Control(ForceDropDownState.Toggled)
    End Sub

    ''' <summary>
    ''' Leaving the control acts as a cancel: the browsed item is dropped and the popup is forced
    ''' shut.
    ''' </summary>
    Private Sub TouchCombo_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Leave
        If m_IsDropped = True Then
            SelectStoredIndexInList()
        End If
        DropDown_Control(ForceDropDownState.ForceClosed)

    End Sub

    Private Sub ctDropDownList_TProposedItemChangedAdvance(ByVal sender As Object, ByVal e As System.EventArgs) Handles ctDropDownList.TProposedItemChangedAdvance
        ' Stepping is ignored while the popup is closed.
        If m_IsDropped = False Then
        Else
            ' Moves down one item and stops at the last. With 5 items, index 3 goes to 4 and index
            ' 4 stays. An empty list (-1 against -2) is left alone.
            If ctDropDownList.clstbxDropDownList.SelectedIndex <= ctDropDownList.clstbxDropDownList.Items.Count - 2 Then
                ctDropDownList.clstbxDropDownList.SelectedIndex = ctDropDownList.clstbxDropDownList.SelectedIndex + 1
            Else
                ' Cant go down any further. 
            End If
        End If
    End Sub

    Private Sub ctDropDownList_TProposedItemChangedRetreat(ByVal sender As Object, ByVal e As System.EventArgs) Handles ctDropDownList.TProposedItemChangedRetreat
        If m_IsDropped = False Then
        Else
            ' Moves up one and stops at the first item. An index of -1 is also left alone.
            If ctDropDownList.clstbxDropDownList.SelectedIndex > 0 Then
                ctDropDownList.clstbxDropDownList.SelectedIndex = ctDropDownList.clstbxDropDownList.SelectedIndex - 1
            Else
                ' Cant go up any further. 
            End If
        End If
    End Sub

    Private Sub ctDropDownList_TDropDownSet(ByVal sender As Object, ByVal e As System.EventArgs) Handles ctDropDownList.TDropDownSet
        ' Commits through TSelectedIndex so the value button text and the change event follow the
        ' choice. The event fires while the popup is still showing.
        TSelectedIndex = ctDropDownList.clstbxDropDownList.SelectedIndex
        DropDown_Control(ForceDropDownState.ForceClosed)
    End Sub

    Private Sub ctDropDownList_TDropDownItemChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ctDropDownList.TDropDownItemChanged
    End Sub

    Private Sub ctDropDownList_TDropDownCancelled(ByVal sender As Object, ByVal e As System.EventArgs) Handles ctDropDownList.TDropDownCancelled
        ' Restores the confirmed choice before closing, so the list never keeps a cancelled
        ' selection.
        SelectStoredIndexInList()
        DropDown_Control(ForceDropDownState.ForceClosed)
    End Sub
End Class
