' Partial, designer-style half of a keyboard user control that holds its key buttons, layout
' panel, shift and colour state, text limits and two public events. The constructor runs
' InitializeComponent, and Dispose releases the designer's component container before the base
' control cleans up.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class TKeyBoardKeys
    Inherits System.Windows.Forms.UserControl

    Public Sub New()
        InitializeComponent()
    End Sub

    'UserControl overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Finally makes the base UserControl dispose even if releasing the components throws.
        Try
            ' Managed components are released only on an explicit Dispose, not on the finalizer
            ' path.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets Handles clauses bind to these buttons, and assigning a new button rebinds
    ''' them.
    ''' </summary>
    Friend WithEvents cbtn_ShiftR As CButtonLib.CButton
    Friend WithEvents cbtn_slash As CButtonLib.CButton
    Friend WithEvents cbtn_period As CButtonLib.CButton
    Friend WithEvents cbtn_comma As CButtonLib.CButton
    Friend WithEvents cbtn_M As CButtonLib.CButton
    Friend WithEvents cbtn_N As CButtonLib.CButton
    Friend WithEvents cbtn_B As CButtonLib.CButton
    Friend WithEvents cbtn_V As CButtonLib.CButton
    Friend WithEvents cbtn_X As CButtonLib.CButton
    Friend WithEvents TableLayoutPanel5 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents cbtn_space As CButtonLib.CButton
    Friend WithEvents cbtn_ArrowR As CButtonLib.CButton
    Friend WithEvents cbtn_ArrowL As CButtonLib.CButton
    Friend WithEvents cbtn_Del As CButtonLib.CButton
    Friend WithEvents cbtn_Ins As CButtonLib.CButton
    Friend WithEvents cbtn_Backspace As CButtonLib.CButton

    ''' <summary>
    ''' The keyboard starts unshifted.
    ''' </summary>
    Private mCurrentShiftState As ShiftState = ShiftState.NotShifted

    Private mDisabledColorFillBlend As CButtonLib.cBlendItems
    ''' <summary>
    ''' Disabled key text defaults to DimGray, while the normal and shift font colours default to
    ''' Color.Empty until assigned.
    ''' </summary>
    Private mDisabledFontColor As Color = System.Drawing.Color.DimGray
    Private mNormalColorFillBlend As CButtonLib.cBlendItems
    Private mNormalFontColor As Color
    Private mShiftColorFillBlend As CButtonLib.cBlendItems
    Private mShiftFontColor As Color

    Private mShiftBlockNumericChars As Boolean

    Private mSpecializedKeys As SpecialKeysState

    Private mMaxCharacters As Integer
    Private mCurrentString As String
    ''' <summary>
    ''' This field is publicly writable and starts at 0.
    ''' </summary>
    Public mCursorLocationFromEnd As Integer = 0

    Public Event TStringChange As TStringChangeEventHandler
    Public Event TAnyKeyPress As TAnyKeyPressEventHandler

End Class
