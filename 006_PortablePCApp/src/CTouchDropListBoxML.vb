''' <summary>
''' A touch-style drop-down list control with a list box filling the centre and four buttons in the
''' corners, two down each side. The Layout and Resize events both run the same layout routine, so
''' the child controls follow every size change. Clicks on the buttons are passed on as this
''' control's own events, and list items are owner-drawn in a font chosen by each item's index.
''' </summary>
Public Class CTouchDropListBoxML
    Private mIsCheckListType As Boolean
    Private m_ExtraDropDownSizePct As Double

    Public Event TDropDownItemChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
    Public Event TDropDownSet(ByVal sender As System.Object, ByVal e As System.EventArgs)
    Public Event TProposedItemChangedAdvance(ByVal sender As System.Object, ByVal e As System.EventArgs)
    Public Event TProposedItemChangedRetreat(ByVal sender As System.Object, ByVal e As System.EventArgs)
    Public Event TDropDownCancelled(ByVal sender As System.Object, ByVal e As System.EventArgs)
    Public Event TSelectedItemAdded(ByVal sender As System.Object, ByVal e As System.EventArgs)

    Private Sub CTDropDownListLayout()

        Dim ButtonHight, ButtonWidth As Integer
        If Me.Height < 100 Then
            ButtonHight = Me.Height / 2
        ElseIf Me.Height < 150 Then
            ButtonHight = 50 + (Me.Height - 100) / 2
        Else
            ButtonHight = 75
        End If
        ButtonHight = 50
        If Me.Width < 100 Then
            ButtonWidth = Me.Width / 2
        ElseIf Me.Width < 150 Then
            ButtonWidth = 50 + (Me.Width - 100) / 2
        Else
            ButtonWidth = 75
        End If
        ButtonWidth = 50
        ' The list takes the width left between the left and right button columns, and the full
        ' height. For example, a width of 300 gives a 200-wide list placed at x = 50.
        clstbxDropDownList.Size = New Size(Me.Width - ButtonWidth * 2, Me.Height)
        clstbxDropDownList.Location = New Point(ButtonWidth, 0)

        cbtnEnter.Size = New Size(ButtonWidth, ButtonHight)
        cbtnCancel.Size = New Size(ButtonWidth, ButtonHight)
        cbtnAdvance.Size = New Size(ButtonWidth, ButtonHight)
        cbtnRetreat.Size = New Size(ButtonWidth, ButtonHight)

        ' Cancel sits top-left, Enter bottom-left, Retreat top-right and Advance bottom-right. The
        ' bottom buttons start at Height minus the button height, so a height of 120 puts them at
        ' y = 70.
        cbtnCancel.Location = New Point(0, 0)
        cbtnEnter.Location = New Point(0, Me.Height - ButtonHight)
        cbtnAdvance.Location = New Point(Me.Width - ButtonWidth, Me.Height - ButtonHight)
        cbtnRetreat.Location = New Point(Me.Width - ButtonWidth, 0)

    End Sub
    Private Sub CTouchDropListBox_Layout(ByVal sender As Object, ByVal e As System.Windows.Forms.LayoutEventArgs) Handles Me.Layout
        CTDropDownListLayout()
    End Sub

    Private Sub CTouchDropListBox_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
        CTDropDownListLayout()
    End Sub
    ''' <summary>
    ''' The button, not this control, is passed on as the event's sender.
    ''' </summary>
    Private Sub cbtnEnter_ClickButtonArea(ByVal Sender As Object, ByVal e As System.EventArgs) Handles cbtnEnter.ClickButtonArea
        RaiseEvent TDropDownSet(Sender, e)
    End Sub

    Private Sub cbtnAdvance_ClickButtonArea(ByVal Sender As Object, ByVal e As System.EventArgs) Handles cbtnAdvance.ClickButtonArea
        RaiseEvent TProposedItemChangedAdvance(Sender, e)
    End Sub
    Private Sub cbtnCancel_ClickButtonArea(ByVal Sender As Object, ByVal e As System.EventArgs) Handles cbtnCancel.ClickButtonArea
        RaiseEvent TDropDownCancelled(Sender, e)
    End Sub
    Private Sub cbtnRetreat_ClickButtonArea(ByVal Sender As Object, ByVal e As System.EventArgs) Handles cbtnRetreat.ClickButtonArea
        RaiseEvent TProposedItemChangedRetreat(Sender, e)
    End Sub

    Private Sub CTouchDropListBox_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Leave

    End Sub

    ''' <summary>
    ''' The background is drawn first, then the text, then the focus rectangle, so the text lies
    ''' over the selection highlight and the focus mark lies over both.
    ''' </summary>
    Private Sub clstbxDropDownList_DrawItem(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DrawItemEventArgs) Handles clstbxDropDownList.DrawItem
        e.DrawBackground()

        Dim myfont As Font
        If e.State = DrawItemState.Selected Then
        ElseIf e.State = DrawItemState.None Then
        End If
        ' Items 4, 6 and 7 each get their own font name and size offset. For example, item 6 uses
        ' the list's font size plus one in regular style. Every other item uses the strFont_En
        ' font in bold.
        If e.Index = 4 Then
            myfont = New Font(global_constants.strFont_Jp, e.Font.Size - 0, FontStyle.Bold)
        ElseIf e.Index = 6 Then
            myfont = New Font(global_constants.strFont_Cs, e.Font.Size + 1, FontStyle.Regular)
        ElseIf e.Index = 7 Then
            myfont = New Font(global_constants.strFont_Kr, e.Font.Size - 1, FontStyle.Bold)
        Else
            myfont = New Font(global_constants.strFont_En, e.Font.Size - 0, FontStyle.Bold)
        End If

        Using myBrush As New SolidBrush(clstbxDropDownList.ForeColor)
            e.Graphics.DrawString(clstbxDropDownList.Items.Item(e.Index), myfont, myBrush, e.Bounds)
        End Using
        ' The font is made fresh for each item draw, so it is disposed here once the text is
        ' drawn.
        myfont.Dispose()
        e.DrawFocusRectangle()

    End Sub
End Class
