' Draws a two-state LED indicator with a caption to its right. Setting LEDColor, Value or
' LabelText first stores the new value in a field and then calls LEDControl. LEDControl also runs
' on Load and on every Layout, so the drawing always follows the control's current size. It sizes
' the LEDIndicator square from the control's height and picks a bright or dim colour set from the
' colour and the on/off state. It then fits tledLabel into the width that remains. Value is kept
' as a UShort, and only zero versus non-zero matters because every read goes through CBool.
Partial Public Class TouchLED
    Private mCheckWidth As Double = 0.2
    Private mText As String = "Label"
    ''' <summary>
    ''' Starts non-zero, so a new control shows lit.
    ''' </summary>
    Private mValue As UShort = CUShort(BooleanState.IsChecked)
    ''' <summary>
    ''' Left unset, this is 0, which is Orange.
    ''' </summary>
    Private mLEDColor As LedColor
    Private mCheckSquareSize As Integer
    Private mScaledCheckImages As ImageList

    Public Event TCheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
    <System.ComponentModel.Category("Appearance"), System.ComponentModel.DefaultValue(1)> _
    Public Property LEDColor() As LedColor
        Get
            Return mLEDColor
        End Get
        Set(ByVal value As LedColor)
            mLEDColor = value
            Call LEDControl()
        End Set
    End Property
    <System.ComponentModel.Category("Data"), System.ComponentModel.DefaultValue(True)> _
      Public Property Value() As Boolean
        Get
            Return CBool(mValue)
        End Get

        Set(ByVal value As Boolean)

            mValue = CUShort(value)

            tledLabel.Text = mText
            Call LEDControl()
        End Set
    End Property

    <System.ComponentModel.Category("Data"), _
      System.ComponentModel.DefaultValue("Label")> _
    Public Property LabelText() As String
        Get
            Return mText
        End Get
        Set(ByVal Value As String)
            mText = Value
            tledLabel.Text = mText
            LEDControl()
        End Set
    End Property

    ''' <summary>
    ''' Re-running LEDControl on each layout keeps the LED square and the label fitted after a
    ''' resize.
    ''' </summary>
    Private Sub TouchCheck_Layout(ByVal sender As Object, ByVal e As System.Windows.Forms.LayoutEventArgs) Handles Me.Layout
        Call LEDControl()
    End Sub

    Private Sub TouchCheck_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Call LEDControl()
    End Sub


    Private Sub LEDControl()

        Dim LEDDis As Integer
        ' The margin is 10% of the height. A height of 30 gives 3, which puts the LED at (3,3)
        ' with a size of 24x24. CInt rounds halves to even, so a height of 25 gives 2.
        LEDDis = CInt(Me.Height * 0.1) * 1I

        Me.LEDIndicator.Location = New Point(LEDDis, LEDDis)
        Me.LEDIndicator.Size = New Size(Me.Height - (LEDDis * 2), Me.Height - (LEDDis * 2))
        ' The border is clamped between 1 and 6 pixels: a height of 100 gives 10, which becomes 6,
        ' and a height of 5 gives CInt(0.5) = 0, which becomes 1.
        Me.LEDIndicator.BorderWidth = Math.Max(Math.Min(CInt(Me.Height * 0.1), 6I), 1I)
        ' There is no Case Else, so a colour outside the four members leaves the previous colours
        ' in place.
        Select Case mLEDColor
            Case LedColor.Orange
                Select Case CBool(mValue)
                    Case True
                        Me.LEDIndicator.BorderColor = Color.Goldenrod
                        Me.LEDIndicator.FillColor = Color.Orange
                        Me.LEDIndicator.FillGradientColor = Color.Wheat
                    Case False
                        Me.LEDIndicator.BorderColor = Color.DarkGoldenrod
                        Me.LEDIndicator.FillColor = Color.Peru
                        Me.LEDIndicator.FillGradientColor = Color.Goldenrod
                End Select
            Case LedColor.Green
                Select Case CBool(mValue)
                    Case True
                        Me.LEDIndicator.BorderColor = Color.LimeGreen
                        Me.LEDIndicator.FillColor = Color.Lime
                        Me.LEDIndicator.FillGradientColor = Color.Honeydew
                    Case False
                        Me.LEDIndicator.BorderColor = Color.DarkGreen
                        Me.LEDIndicator.FillColor = Color.ForestGreen
                        Me.LEDIndicator.FillGradientColor = Color.DarkOliveGreen
                End Select
            Case LedColor.Red
                Select Case CBool(mValue)
                    Case True
                        Me.LEDIndicator.BorderColor = Color.Crimson
                        Me.LEDIndicator.FillColor = Color.Red
                        Me.LEDIndicator.FillGradientColor = Color.MistyRose
                    Case False
                        Me.LEDIndicator.BorderColor = Color.Maroon
                        Me.LEDIndicator.FillColor = Color.IndianRed
                        Me.LEDIndicator.FillGradientColor = Color.Brown
                End Select
            Case LedColor.White
                Select Case CBool(mValue)
                    Case True
                        Me.LEDIndicator.BorderColor = Color.Silver
                        Me.LEDIndicator.FillColor = Color.White
                        Me.LEDIndicator.FillGradientColor = Color.Snow
                    Case False
                        Me.LEDIndicator.BorderColor = Color.LightGray
                        Me.LEDIndicator.FillColor = Color.WhiteSmoke
                        Me.LEDIndicator.FillGradientColor = Color.Gainsboro
                End Select
        End Select
        ' The label starts one pixel past a square as wide as the control is high. A control 150
        ' by 30 puts the label at x 31 with a width of 119. The 0 * 2I terms are zero, so the
        ' label spans the full height from the top.
        Me.tledLabel.Width = Me.Width - (Me.Height + 1I)
        Me.tledLabel.Location = New Point(Me.Height + 1I, 0 * 2I)
        Me.tledLabel.Height = (Me.Height - (0 * 2I))
        Me.tledLabel.Font = Me.Font
        Me.tledLabel.TextAlign = ContentAlignment.MiddleLeft
        Me.tledLabel.Text = mText

    End Sub


    Private Sub tledLabel_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tledLabel.TextChanged

    End Sub

    Public Enum TouchCheckState
        Unchecked = 0
        Checked
        Indeterminate
    End Enum
End Class
