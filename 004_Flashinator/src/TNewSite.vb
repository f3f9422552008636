' Collects a new site name typed on an on-screen keyboard and passes the user's create or cancel
' choice to whoever handles this control's events. The keyboard raises a change notice on each
' edit, and the handler copies its text into a preview label. The create and cancel buttons each
' raise one argument-free event.
#Region " Namespaces "
Imports System.DirectoryServices
Imports System.Net.Sockets
Imports Microsoft.VisualBasic
Imports Microsoft.VisualBasic.FileIO
Imports CgosDotNet
Imports CgosDotNet.Boards
#End Region

Public Class TNewSite

#Region " # Delegate # "
    Public Delegate Sub TNewSiteNameChangeEventHandler()
    Public Delegate Sub TNewSiteCreateEventHandler()
    Public Delegate Sub TNewSiteNameCancelEventHandler()

#End Region

#Region " # Events # "
    Public Event TNewSiteNameChange As TNewSiteNameChangeEventHandler
    Public Event TNewSiteNameCreate As TNewSiteCreateEventHandler
    Public Event TNewSiteNameCancel As TNewSiteNameCancelEventHandler

#End Region

#Region " # Events Handlers # "
    ''' <summary>
    ''' The event carries no data, so listeners only learn that cancel was pressed.
    ''' </summary>
    Private Sub cbtn_Site_Cancel_ClickButtonArea(ByVal Sender As Object, ByVal e As System.EventArgs) Handles cbtn_Site_Cancel.ClickButtonArea
        RaiseEvent TNewSiteNameCancel()
    End Sub

    Private Sub cbtn_Create_Site_ClickButtonArea(ByVal Sender As Object, ByVal e As System.EventArgs) Handles cbtn_Create_Site.ClickButtonArea
        RaiseEvent TNewSiteNameCreate()
    End Sub

    Private Sub TNewSite_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Caps the name at 20 characters and clears any earlier text each time the control loads.
        TKeyBoardKeys1.MaxStringLength = 20
        TKeyBoardKeys1.WorkingString = ""

    End Sub


    Private Sub TKeyBoardKeys1_TStringChange() Handles TKeyBoardKeys1.TStringChange
        ' An empty string shows a placeholder prompt, so deleting every character of "Lab" shows
        ' the prompt again. Otherwise the label mirrors the keyboard's text.
        If TKeyBoardKeys1.WorkingString = "" Then
            lbl_Proposed_SiteName.Text = "<type name>"
        ElseIf lbl_Proposed_SiteName.Text.Length < TKeyBoardKeys1.MaxStringLength Then
            lbl_Proposed_SiteName.Text = TKeyBoardKeys1.WorkingString
        Else
            lbl_Proposed_SiteName.Text = TKeyBoardKeys1.WorkingString
        End If


    End Sub

#End Region


End Class
