' Side bar user control that shows either graph-axis navigation buttons or scroll buttons, on the
' left or the right, and turns their clicks into parameterless events for the host. The host picks
' the mode through SideBarType and the side through IsRightSide, and sets the current axis through
' SetGraphAxesSelection or GraphSelectNextAxis. Each of these stores the value and calls
' UpdateControls, which positions the sub-panels and sets the axis caption and button visibility.
' Mode and axis are Shared fields, so every instance reads and writes the same pair. Clicking the
' axis button only raises SBGraph_ChangeAxis, and the caption changes once the host sends back a
' new axis.
Option Strict On

Public Class SideControl
#Region " Class Members "
    ''' <summary>
    ''' Shared by all instances, so a value set through one control is what any other instance uses
    ''' on its next UpdateControls call.
    ''' </summary>
    Public Shared mGraphAxesSelection As SideControl_GraphAxesSeletion = SideControl_GraphAxesSeletion.Control_None
    ''' <summary>
    ''' Also Shared, and the Load handler of any instance resets it to LiveGraph.
    ''' </summary>
    Public Shared mSideBarType As SelectedSideControl = SelectedSideControl.None

    Private mRightSideControl As Boolean = True
    ''' <summary>
    ''' Mode seen at the last UpdateControls that had a parent; it lets the graph layout hide the
    ''' scroll panel only when leaving ScrollingPanel1.
    ''' </summary>
    Private mPreviousSelectedPanel As SelectedSideControl = SelectedSideControl.None
#End Region

#Region " Multilingual Captions "

    ''' <summary>
    ''' Public Shared so the host can replace them with translated text; the new text appears only
    ''' after the next UpdateControls call.
    ''' </summary>
    Public Shared p_mlCap_GraphControl_Axes As String = "Axes"
    Public Shared p_mlCap_GraphControl_Right As String = "Rt"
    Public Shared p_mlCap_GraphControl_Left As String = "Lt"
    Public Shared p_mlCap_GraphControl_Home As String = "Home"

#End Region
#Region " Delegates "
    ''' <summary>
    ''' All delegates take no arguments, so handlers learn only which button was pressed, not which
    ''' axis is selected; they can read that with GetGraphAxesSelection.
    ''' </summary>
    Public Delegate Sub SBGraph_HomeAxis_Delegate()
    Public Delegate Sub SBGraph_ChangeAxis_Delegate()
    Public Delegate Sub SBGraph_ZoomOutAxis_Delegate()
    Public Delegate Sub SBGraph_ZoomInAxis_Delegate()
    Public Delegate Sub SBGraph_ShiftUpAxis_Delegate()
    Public Delegate Sub SBGraph_ShiftDownAxis_Delegate()

    Public Delegate Sub SBPanel_ScrollDown_Delegate()
    Public Delegate Sub SBPanel_ScrollUp_Delegate()
#End Region
#Region " Events "
    'GRAPH CONTROL EVENT
    Public Event SBGraph_HomeAxis As SBGraph_HomeAxis_Delegate
    Public Event SBGraph_ChangeAxis As SBGraph_ChangeAxis_Delegate
    Public Event SBGraph_ZoomOutAxis As SBGraph_ZoomOutAxis_Delegate
    Public Event SBGraph_ZoomInAxis As SBGraph_ZoomInAxis_Delegate
    Public Event SBGraph_ShiftUpAxis As SBGraph_ShiftUpAxis_Delegate
    Public Event SBGraph_ShiftDownAxis As SBGraph_ShiftDownAxis_Delegate

    'PANEL CONTROL EVENT
    Public Event SBPanel_ScrollDown As SBPanel_ScrollDown_Delegate
    Public Event SBPanel_ScrollUp As SBPanel_ScrollUp_Delegate

#End Region

#Region "Interface "

#Region "Properties"

    ''' <summary>
    ''' Setting this stores the mode in the shared field, rebuilds layout and captions, then
    ''' repaints the whole control.
    ''' </summary>
    <System.ComponentModel.Category("Appearance")> _
    <System.ComponentModel.DefaultValue(0)> _
    Public Property SideBarType() As SelectedSideControl
        Get
            Return mSideBarType
        End Get
        Set(ByVal value As SelectedSideControl)
            mSideBarType = value
            UpdateControls()
            Me.Invalidate()
        End Set
    End Property

    ''' <summary>
    ''' False selects the left-hand sub-panels; true selects the right-hand graph panel, and in
    ''' scroll mode no panel is made visible.
    ''' </summary>
    <System.ComponentModel.Category("Appearance")> _
   <System.ComponentModel.DefaultValue(True)> _
   Public Property IsRightSide() As Boolean
        Get
            Return mRightSideControl
        End Get
        Set(ByVal value As Boolean)
            mRightSideControl = value
            UpdateControls()
            Me.Invalidate()
        End Set
    End Property

    ''' <summary>
    ''' Does the same as SetGraphAxesSelection: it stores the given axis and refreshes captions. It
    ''' does not step to a next axis itself, so the caller passes the one to show.
    ''' </summary>
    Sub GraphSelectNextAxis(ByVal AxesSelection As SideControl_GraphAxesSeletion)
        mGraphAxesSelection = AxesSelection
        UpdateControls()
    End Sub

    ''' <summary>
    ''' Reads the shared field, so it reflects the last value set through any instance.
    ''' </summary>
    Function GetGraphAxesSelection() As SideControl_GraphAxesSeletion
        GetGraphAxesSelection = mGraphAxesSelection
    End Function

    Sub SetGraphAxesSelection(ByVal aGraphAxes As SideControl_GraphAxesSeletion)
        mGraphAxesSelection = aGraphAxes
        UpdateControls()
    End Sub


#End Region

#End Region

#Region " PRIVATE "

    ''' <summary>
    ''' Changes the mode like the SideBarType setter, but without invalidating the whole control.
    ''' </summary>
    Sub SelectPanel(ByVal mNewPanel As SelectedSideControl)

        mSideBarType = mNewPanel
        UpdateControls()
    End Sub

    ''' <summary>
    ''' Works in two passes: layout runs only once the control has a parent, while caption and
    ''' visibility updates always run. In graph modes the sub-panels are invalidated at the end so
    ''' the new state is drawn.
    ''' </summary>
    Sub UpdateControls()

        ' Without a parent, the layout pass and the mPreviousSelectedPanel update are skipped, so
        ' the previous mode stays as it was.
        If Not IsNothing(Me.Parent) Then

            Select Case Me.mSideBarType
                Case SelectedSideControl.LiveGraph, SelectedSideControl.HistoricGraph
                    ' Only the panel for the chosen side is shown and moved to the edge. The scroll
                    ' panel shown for the previous mode is hidden here.
                    If mPreviousSelectedPanel = SelectedSideControl.ScrollingPanel1 Then
                        Me.SubPanelLeft_ScrollNavigation.Visible = False
                    End If
                    If Me.mRightSideControl Then
                        Me.SubPanelRight_GraphNavigation.Visible = True
                        ' The right graph panel sits at x 5, the left one at x 0.
                        Me.SubPanelRight_GraphNavigation.Location = New Point(5, 0)
                    Else
                        Me.SubPanelLeft_GraphNavigation.Visible = True
                        Me.SubPanelLeft_GraphNavigation.Location = New Point(0, 0)
                    End If


                Case SelectedSideControl.ScrollingPanel1

                    If Me.mRightSideControl Then
                    Else
                        Me.SubPanelLeft_ScrollNavigation.Visible = True
                        Me.SubPanelLeft_ScrollNavigation.Location = New Point(0, 0)
                    End If

                ' For None and any other mode, all three sub-panels are moved to x 85 instead of
                ' being hidden.
                Case Else
                    Me.SubPanelRight_GraphNavigation.Location = New Point(85, 0)
                    Me.SubPanelLeft_GraphNavigation.Location = New Point(85, 0)
                    Me.SubPanelLeft_ScrollNavigation.Location = New Point(85, 0)

            End Select
            mPreviousSelectedPanel = mSideBarType
        End If

        ''--- LIVE GRAPH DYNAMIC CONTHOLS ------
        Me.GraphControl_Home.Text = p_mlCap_GraphControl_Home
        ' Example: LiveGraph with Control_X gives the caption Axes, a line break, then X, and
        ' shows only the zoom buttons, while Home and the shift buttons stay hidden.
        Select Case Me.mSideBarType
            Case SelectedSideControl.LiveGraph
                Select Case mGraphAxesSelection
                    Case SideControl_GraphAxesSeletion.Control_X
                        Me.GraphControl_AxesSelect.Text = p_mlCap_GraphControl_Axes & vbCrLf & "X"
                        Me.GraphControl_Home.Visible = False
                        Me.GraphControl_ShiftDown.Visible = False
                        Me.GraphControl_ShiftUp.Visible = False
                        Me.GraphControl_ZoomIn.Visible = True
                        Me.GraphControl_ZoomOut.Visible = True
                    Case SideControl_GraphAxesSeletion.Control_Y_Left
                        ' Y Left shows all five buttons, with the caption Axes, a line break, then
                        ' Y followed by the left caption, giving Y Lt by default.
                        Me.GraphControl_AxesSelect.Text = p_mlCap_GraphControl_Axes & vbCrLf & "Y " & p_mlCap_GraphControl_Left
                        Me.GraphControl_Home.Visible = True
                        Me.GraphControl_ShiftDown.Visible = True
                        Me.GraphControl_ShiftUp.Visible = True
                        Me.GraphControl_ZoomIn.Visible = True
                        Me.GraphControl_ZoomOut.Visible = True
                    Case SideControl_GraphAxesSeletion.Control_Y_Right
                        Me.GraphControl_AxesSelect.Text = p_mlCap_GraphControl_Axes & vbCrLf & "Y " & p_mlCap_GraphControl_Right
                        Me.GraphControl_Home.Visible = True
                        Me.GraphControl_ShiftDown.Visible = True
                        Me.GraphControl_ShiftUp.Visible = True
                        Me.GraphControl_ZoomIn.Visible = True
                        Me.GraphControl_ZoomOut.Visible = True
                    ' Covers Control_None: the caption ends in a dash and no axis button is
                    ' visible.
                    Case Else
                        Me.GraphControl_AxesSelect.Text = p_mlCap_GraphControl_Axes & vbCrLf + "-"
                        Me.GraphControl_Home.Visible = False
                        Me.GraphControl_ShiftDown.Visible = False
                        Me.GraphControl_ShiftUp.Visible = False
                        Me.GraphControl_ZoomIn.Visible = False
                        Me.GraphControl_ZoomOut.Visible = False
                End Select
                Me.SubPanelLeft_GraphNavigation.Invalidate()
                Me.SubPanelRight_GraphNavigation.Invalidate()
                ''--- HISTORIC GRAPH DYNAMIC CONTROLS --- 
            Case SelectedSideControl.HistoricGraph
                ' In historic mode the X axis shows all five buttons, unlike live mode.
                ' Control_Y_Right has no case here, so it takes the Case Else branch: the caption
                ' is Axes then a dash, and every button is hidden.
                Select Case mGraphAxesSelection
                    Case SideControl_GraphAxesSeletion.Control_X
                        Me.GraphControl_AxesSelect.Text = p_mlCap_GraphControl_Axes & vbCrLf & "X"
                        Me.GraphControl_Home.Visible = True
                        Me.GraphControl_ShiftDown.Visible = True
                        Me.GraphControl_ShiftUp.Visible = True
                        Me.GraphControl_ZoomIn.Visible = True
                        Me.GraphControl_ZoomOut.Visible = True
                    Case SideControl_GraphAxesSeletion.Control_Y_Left
                        Me.GraphControl_AxesSelect.Text = p_mlCap_GraphControl_Axes & vbCrLf & "Y " & p_mlCap_GraphControl_Left
                        Me.GraphControl_Home.Visible = True
                        Me.GraphControl_ShiftDown.Visible = True
                        Me.GraphControl_ShiftUp.Visible = True
                        Me.GraphControl_ZoomIn.Visible = True
                        Me.GraphControl_ZoomOut.Visible = True
                    Case Else
                        Me.GraphControl_AxesSelect.Text = p_mlCap_GraphControl_Axes & vbCrLf + "-"
                        Me.GraphControl_Home.Visible = False
                        Me.GraphControl_ShiftDown.Visible = False
                        Me.GraphControl_ShiftUp.Visible = False
                        Me.GraphControl_ZoomIn.Visible = False
                        Me.GraphControl_ZoomOut.Visible = False
                End Select
                Me.SubPanelLeft_GraphNavigation.Invalidate()
                Me.SubPanelRight_GraphNavigation.Invalidate()

                ''-- SCROLLBAR CONTROLS --- 
            Case SelectedSideControl.ScrollingPanel1
                Me.SubPanelLeft_ScrollNavigation.Invalidate()
        End Select


    End Sub
    ''' <summary>
    ''' On load the mode is forced to LiveGraph whatever was set before. The previous mode is
    ''' cleared so no scroll panel gets hidden on the first layout.
    ''' </summary>
    Private Sub SideControl_Right_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        mSideBarType = SelectedSideControl.LiveGraph
        mPreviousSelectedPanel = SelectedSideControl.None
        UpdateControls()
    End Sub

    ''' <summary>
    ''' Only raises the event; the shared axis selection is unchanged until the host calls
    ''' SetGraphAxesSelection or GraphSelectNextAxis.
    ''' </summary>
    Private Sub GraphControl_AxesSelect_ClickButtonArea(ByVal Sender As Object, ByVal e As EventArgs) Handles GraphControl_AxesSelect.ClickButtonArea
        RaiseEvent SBGraph_ChangeAxis()
    End Sub

    ''' <summary>
    ''' Home and the shift and zoom handlers below work the same way, each mapping one button to one
    ''' event and changing no state here.
    ''' </summary>
    Private Sub GraphControl_Home_ClickButtonArea(ByVal Sender As Object, ByVal e As EventArgs) Handles GraphControl_Home.ClickButtonArea
        RaiseEvent SBGraph_HomeAxis()
    End Sub

    Private Sub GraphControl_ShiftDown_ClickButtonArea(ByVal Sender As Object, ByVal e As EventArgs) Handles GraphControl_ShiftDown.ClickButtonArea
        RaiseEvent SBGraph_ShiftDownAxis()
    End Sub

    Private Sub GraphControl_ShiftUp_ClickButtonArea(ByVal Sender As Object, ByVal e As EventArgs) Handles GraphControl_ShiftUp.ClickButtonArea
        RaiseEvent SBGraph_ShiftUpAxis()
    End Sub

    ''' <summary>
    ''' Bound to the ZoomIn button, which raises SBGraph_ZoomInAxis.
    ''' </summary>
    Private Sub GraphControl_Contract_ClickButtonArea(ByVal Sender As Object, ByVal e As EventArgs) Handles GraphControl_ZoomIn.ClickButtonArea
        RaiseEvent SBGraph_ZoomInAxis()
    End Sub

    Private Sub GraphControl_ZoomOut_ClickButtonArea(ByVal Sender As Object, ByVal e As EventArgs) Handles GraphControl_ZoomOut.ClickButtonArea
        RaiseEvent SBGraph_ZoomOutAxis()
    End Sub

    ''' <summary>
    ''' Scroll buttons forward their clicks the same way, and scrolling itself is left to the host's
    ''' handler.
    ''' </summary>
    Private Sub PanelControl_ScrollDown_ClickButtonArea(ByVal Sender As Object, ByVal e As EventArgs) Handles PanelControl_ScrollDown.ClickButtonArea
        RaiseEvent SBPanel_ScrollDown()
    End Sub

    Private Sub PanelControl_ScrollUp_ClickButtonArea(ByVal Sender As Object, ByVal e As EventArgs) Handles PanelControl_ScrollUp.ClickButtonArea
        RaiseEvent SBPanel_ScrollUp()
    End Sub

#End Region

  
End Class
