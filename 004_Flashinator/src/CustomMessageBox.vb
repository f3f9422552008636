''' <summary>
''' A message dialog whose OK and Cancel buttons each set the form's DialogResult and then close it.
''' When the form is shown, mBoxType decides which buttons are visible and enabled, and the shared
''' font is applied to the caption label. Set mBoxType before showing the form, because it is read
''' in the Shown handler.
''' </summary>
Public Class CustomMessageBox
    Public Enum cmsgboxtype
        OKCANCEL = 0
        OK = 1
        CANCEL = 2
        NONE = 3
    End Enum
    ''' <summary>
    ''' Shared, so every dialog uses this one Font instance, and replacing it changes boxes shown
    ''' afterwards.
    ''' </summary>
    Public Shared usefont As New Font("Microsoft Sans Serif", 12.0!, FontStyle.Regular)
    Public mBoxType As cmsgboxtype = cmsgboxtype.OKCANCEL

    Private Sub cbtnCANCEL_ClickButtonArea(ByVal Sender As System.Object, ByVal e As MouseEventArgs) Handles cbtnCANCEL.ClickButtonArea
        DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub cbtnOK_ClickButtonArea(ByVal Sender As System.Object, ByVal e As MouseEventArgs) Handles cbtnOK.ClickButtonArea
        DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    ''' <summary>
    ''' Enabled buttons get a Gray-Gainsboro-Gray gradient with stops at 0, 0.5 and 1. Disabled
    ''' buttons get solid gray at the same stops.
    ''' </summary>
    Private Sub SetCButtonEnableVisible(ByRef Cbtn As CButtonLib.CButton, ByRef IsEnabled As Boolean, ByRef IsVisible As Boolean)
        Dim cb As CButtonLib.cBlendItems = New CButtonLib.cBlendItems()
        If IsEnabled = True Then
            cb.iColor = New Color() {Color.Gray, Color.Gainsboro, Color.Gray}
            cb.iPoint = New Single() {0.0F, 0.5F, 1.0F}
        Else
            cb.iColor = New Color() {Color.Gray, Color.Gray, Color.Gray}
            cb.iPoint = New Single() {0.0F, 0.5F, 1.0F}
        End If

        Cbtn.ColorFillBlend = cb
        Cbtn.Enabled = IsEnabled
        Cbtn.Visible = IsVisible

    End Sub
    Private Sub UpdateButtonType()
        Select Case mBoxType
            Case cmsgboxtype.OK
                SetCButtonEnableVisible(cbtnOK, True, True)
                SetCButtonEnableVisible(cbtnCANCEL, False, False)
            Case cmsgboxtype.CANCEL
                SetCButtonEnableVisible(cbtnOK, False, False)
                SetCButtonEnableVisible(cbtnCANCEL, True, True)
            Case cmsgboxtype.OKCANCEL
                SetCButtonEnableVisible(cbtnOK, True, True)
                SetCButtonEnableVisible(cbtnCANCEL, True, True)
            ' This catches NONE and any value not listed above. It hides both buttons, leaving no
            ' button to close the dialog.
            Case Else
                SetCButtonEnableVisible(cbtnOK, False, False)
                SetCButtonEnableVisible(cbtnCANCEL, False, False)
        End Select
    End Sub


    Private Sub CustomMessageBox_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        UpdateButtonType()
        lblMessageBoxCaption.Font = usefont
    End Sub


End Class
