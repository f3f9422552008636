''' <summary>
''' A touch-oriented list picker: a list fills the middle of the control, and four 50-pixel square
''' buttons sit in its corners. Cancel is top-left, Enter bottom-left, Retreat top-right and Advance
''' bottom-right. Whenever the control lays out or resizes, the list and buttons are repositioned
''' from the current Width and Height. Each button's area click is forwarded as one of this
''' control's own events, with the button as sender, so the host decides how to move the proposed
''' item, confirm or cancel.
''' </summary>
Public Class CTouchDropListBox

    Dim mIsCheckListType As Boolean

    Private m_ExtraDropDownSizePct As Double

    Public Event TDropDownItemChanged(sender As Object, e As EventArgs)
    ''' <summary>
    ''' Raised by the Enter button, so handlers receive that button, not this control, as sender.
    ''' </summary>
    Public Event TDropDownSet(sender As Object, e As EventArgs)
    Public Event TProposedItemChangedAdvance(sender As Object, e As EventArgs)
    Public Event TProposedItemChangedRetreat(sender As Object, e As EventArgs)
    Public Event TDropDownCancelled(sender As Object, e As EventArgs)
    Public Event TSelectedItemAdded(sender As Object, e As EventArgs)

    ''' <summary>
    ''' This procedure sets the position and sizes of the objects in this user control.
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub CTDropDownListLayout()

        Dim CommandRowHeight, ButtonColumnWidth As Integer

        If Me.Height < 100 Then
            CommandRowHeight = CInt(Me.Height / 2)
        ElseIf Me.Height < 150 Then
            CommandRowHeight = CInt(50 + ((Me.Height - 100) / 2))
        Else
            CommandRowHeight = 75
        End If

        CommandRowHeight = 50

        If Me.Width < 100 Then
            ButtonColumnWidth = CInt(Me.Width / 2)
        ElseIf Me.Width < 150 Then
            ButtonColumnWidth = CInt(50 + ((Me.Width - 100) / 2))
        Else
            ButtonColumnWidth = 75
        End If

        ButtonColumnWidth = 50

        ' With Width 300 and Height 200, the list is 200 wide, full height, at x 50, leaving a
        ' 50-pixel column on each side for the buttons.
        clstbxDropDownList.Size = New System.Drawing.Size(Width - (2 * ButtonColumnWidth), Height)
        clstbxDropDownList.Location = New Point(ButtonColumnWidth, 0)

        cbtnEnter.Size = New System.Drawing.Size(ButtonColumnWidth, CommandRowHeight)
        cbtnCancel.Size = New System.Drawing.Size(ButtonColumnWidth, CommandRowHeight)
        cbtnAdvance.Size = New System.Drawing.Size(ButtonColumnWidth, CommandRowHeight)
        cbtnRetreat.Size = New System.Drawing.Size(ButtonColumnWidth, CommandRowHeight)

        cbtnCancel.Location = New Point(0, 0)
        ' Anchored to the bottom edge by subtracting the row height, so with Height 200 the Enter
        ' and Advance buttons start at y 150.
        cbtnEnter.Location = New Point(0, Height - CommandRowHeight)
        cbtnAdvance.Location = New Point(Width - ButtonColumnWidth, Height - CommandRowHeight)
        cbtnRetreat.Location = New Point(Width - ButtonColumnWidth, 0)

    End Sub

#Region "Handle Events"

    ''' <summary>
    ''' Layout runs on both Layout and Resize, so the children follow every size change.
    ''' </summary>
    Private Sub CTouchDropListBox_Layout(sender As Object, e As System.Windows.Forms.LayoutEventArgs) Handles Me.Layout
        CTDropDownListLayout()
    End Sub

    Private Sub CTouchDropListBox_Resize(sender As Object, e As System.EventArgs) Handles Me.Resize
        CTDropDownListLayout()
    End Sub

    Private Sub cbtnEnter_ClickButtonArea(Sender As Object, e As EventArgs) Handles cbtnEnter.ClickButtonArea
        RaiseEvent TDropDownSet(Sender, e)
    End Sub

    Private Sub cbtnAdvance_ClickButtonArea(Sender As Object, e As EventArgs) Handles cbtnAdvance.ClickButtonArea
        RaiseEvent TProposedItemChangedAdvance(Sender, e)
    End Sub

    Private Sub cbtnCancel_ClickButtonArea(Sender As Object, e As EventArgs) Handles cbtnCancel.ClickButtonArea
        RaiseEvent TDropDownCancelled(Sender, e)
    End Sub

    Private Sub cbtnRetreat_ClickButtonArea(Sender As Object, e As EventArgs) Handles cbtnRetreat.ClickButtonArea
        RaiseEvent TProposedItemChangedRetreat(Sender, e)
    End Sub

    Private Sub CTouchDropListBox_Leave(sender As Object, e As System.EventArgs) Handles Me.Leave
    End Sub

#End Region


End Class
