' Draws a round LED indicator with a text label beside it, sized to fill the control's height.
' Each property setter, plus the Load and Layout handlers, calls LEDControl, which recomputes the
' indicator's geometry and the label's placement and picks the LED colours. The colours depend on
' the chosen palette and on whether the stored value is lit or unlit.
Imports System.Drawing.Drawing2D

Public Class TouchLED
    Public Enum TouchCheckState As Int32
        Unchecked
        Checked
        Indeterminate
    End Enum
    Public Event TCheckedChanged(sender As Object, e As EventArgs)
    Private mCheckWidth As Double = 0.2
    Private mText As String = "Label"
    ''' <summary>
    ''' Stores the on/off state as a number; the colour choice treats any nonzero value as lit, so
    ''' the initial 1 makes the control start lit.
    ''' </summary>
    Private mValue As UInt16 = 1
    Private mLEDColor As LedColor
    Private mCheckSquareSize As Int32
    Private mScaledCheckImages As ImageList

    '---------------------------------------------------------------------
    '::  Public Properties
    '---------------------------------------------------------------------
    <System.ComponentModel.DefaultValue(LedColor.Red)> _
    <System.ComponentModel.Category("Appearance")> _
    Public Property LEDColor() As LedColor
        Get
            Return mLEDColor
        End Get
        Set(ByVal value As LedColor)
            mLEDColor = value
            ' Reapplies layout and colours at once so a new palette shows without waiting for a
            ' layout pass.
            Me.LEDControl()
        End Set
    End Property
    <System.ComponentModel.DefaultValue(True)> _
    <System.ComponentModel.Category("Data")> _
    Public Property Value() As Boolean
        Get
            ' Nonzero converts to True, so this reads back the lit state.
            Return mValue
        End Get
        Set(ByVal value As Boolean)
            ' Setting the state also rewrites the label text and then recolours the LED.
            mValue = CUShort(value)
            Me.tledLabel.Text = mText
            Me.LEDControl()
        End Set
    End Property
    <System.ComponentModel.DefaultValue("Label")> _
    <System.ComponentModel.Category("Data")> _
     Public Property LabelText() As String
        Get
            Return mText
        End Get
        Set(ByVal value As String)
            mText = value
            ' Pushed straight to the label here; LEDControl also writes it again on every
            ' relayout.
            Me.tledLabel.Text = mText
            Me.LEDControl()
        End Set
    End Property
    '---------------------------------------------------------------------
    '::  Private Methods
    '---------------------------------------------------------------------
    Private Sub TouchCheck_Layout(sender As Object, e As LayoutEventArgs) Handles MyBase.Layout
        ' Runs on every layout pass, so the LED and label keep fitting the control when it is
        ' resized.
        Me.LEDControl()
    End Sub

    Private Sub TouchCheck_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.LEDControl()
    End Sub
    Private Sub LEDControl()
        ' The margin is 10% of the height. For example, a height of 30 gives a margin of 3,
        ' placing the indicator at (3,3) with a 24x24 size.
        Dim within As Int32 = CInt(Me.Height * 0.1) * 1
        Me.LEDIndicator.Location = New Point(within, within)
        Me.LEDIndicator.Size = New Size(Me.Height - within * 2, Me.Height - within * 2)
        ' Border width is also 10% of the height but clamped to between 1 and 6. A height of 30
        ' gives 3, a height of 80 gives 6, and a height of 5 gives 1.
        Me.LEDIndicator.BorderWidth = Math.Max(Math.Min(CInt(Me.Height * 0.1), 6), 1)
        ' The lit colours are brighter with a pale gradient, and the unlit ones are darker. A
        ' palette value not listed below leaves the previous colours in place.
        Select Case mLEDColor
            Case LedColor.Yellow
                If mValue Then
                    LEDIndicator.BorderColor = Color.Goldenrod
                    LEDIndicator.FillColor = Color.Orange
                    LEDIndicator.FillGradientColor = Color.Wheat
                Else
                    LEDIndicator.BorderColor = Color.DarkGoldenrod
                    LEDIndicator.FillColor = Color.Peru
                    LEDIndicator.FillGradientColor = Color.Goldenrod
                End If
            Case LedColor.Green
                If mValue Then
                    LEDIndicator.BorderColor = Color.LimeGreen
                    LEDIndicator.FillColor = Color.Lime
                    LEDIndicator.FillGradientColor = Color.Honeydew
                Else
                    LEDIndicator.BorderColor = Color.DarkGreen
                    LEDIndicator.FillColor = Color.ForestGreen
                    LEDIndicator.FillGradientColor = Color.DarkOliveGreen
                End If
            Case LedColor.Red
                If mValue Then
                    LEDIndicator.BorderColor = Color.Crimson
                    LEDIndicator.FillColor = Color.Red
                    LEDIndicator.FillGradientColor = Color.MistyRose
                Else
                    LEDIndicator.BorderColor = Color.Maroon
                    LEDIndicator.FillColor = Color.IndianRed
                    LEDIndicator.FillGradientColor = Color.Brown
                End If
            ' When lit, this palette looks the same as Red; when unlit, it shows greys instead of
            ' dimmed red.
            Case LedColor.Unknown
                If mValue Then
                    LEDIndicator.BorderColor = Color.Crimson
                    LEDIndicator.FillColor = Color.Red
                    LEDIndicator.FillGradientColor = Color.MistyRose
                Else
                    LEDIndicator.BorderColor = Color.LightGray
                    LEDIndicator.FillColor = Color.WhiteSmoke
                    LEDIndicator.FillGradientColor = Color.Gainsboro
                End If
        End Select
        ' The label starts just right of a square area as wide as the control's height and takes
        ' the remaining width. With a height of 30, it starts at x=31 and is Width-31 wide.
        Me.tledLabel.Width = Me.Width - Me.Height - 1
        Me.tledLabel.Location = New Point(Me.Height + 1, 0)
        Me.tledLabel.Height = Me.Height - 0
        ' Follows the control's own font and is vertically centred, so the label tracks font
        ' changes made on the control.
        Me.tledLabel.Font = Me.Font
        Me.tledLabel.TextAlign = ContentAlignment.MiddleLeft
        Me.tledLabel.Text = mText
    End Sub
    Private Sub tledLabel_TextChanged(sender As Object, e As EventArgs) Handles tledLabel.TextChanged


    End Sub
End Class
