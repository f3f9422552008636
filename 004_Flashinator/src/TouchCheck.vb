''' <summary>
''' A user control that pairs a square picture box with a label to act as a three-state check box.
''' The Checked setter picks the picture box's image index (0 unchecked, 1 checked, 2
''' indeterminate). It then reassigns the image list and re-runs PlaceCheckControl, as the other
''' property setters and the Load and Layout handlers also do, so size and position are recomputed
''' from the control's current Height and Width. A click on the box or the label toggles the state
''' and raises TCheckedChanged, unless IndicatorOnly is set, in which case the control only displays
''' its state.
''' </summary>
Public Class TouchCheck

    Public Event TCheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs)

#Region "Local variables to store property values"
    Private mCheckWidth As Double = 0.2         'width of checkbox relative to label as percentage  5%-50%, (default = 20%)
    Private mScaledCheckImages As ImageList     'image list used by the check control
    Private mText As String = "Label"
    ''' <summary>
    ''' Starts as 1 (Checked). The setter stores any UShort, but values above 2 leave the image
    ''' index unchanged.
    ''' </summary>
    Private mChecked As UShort = 1
    Private mCheckSquareSize As Integer
    Private mIndicatorOnly As Boolean
#End Region

    <System.ComponentModel.DefaultValue(False)> <System.ComponentModel.Category("Data")> _
    Public Property IndicatorOnly() As Boolean
        Get
            Return mIndicatorOnly
        End Get
        Set(ByVal value As Boolean)
            mIndicatorOnly = value

        End Set
    End Property


    Public Enum TouchCheckState
        Unchecked = 0
        Checked = 1
        Indeterminate = 2
    End Enum

#Region "Properties"

    <System.ComponentModel.DefaultValue(GetType(UShort), "1"), System.ComponentModel.Category("Data")> _
    Public Shadows Property Checked() As UInt16
        Get
            Return mChecked
        End Get
        Set(ByVal value As UInt16)
            mChecked = value
            If mChecked = 0 Then        'Unchecked
                mChecked = TouchCheckState.Unchecked
                pictCheck.ImageIndex = 0
            ElseIf mChecked = 1 Then    'Checked
                mChecked = TouchCheckState.Checked
                pictCheck.ImageIndex = 1
            ElseIf mChecked = 2 Then    'Indeterminate
                mChecked = TouchCheckState.Indeterminate
                pictCheck.ImageIndex = 2
            End If
            tchkLabel.Text = mText
            Me.CreateNewImageList()
            Me.PlaceCheckControl()
        End Set
    End Property

    <System.ComponentModel.Category("Appearance"), System.ComponentModel.DefaultValue(0.2)> _
    Public Property BoxToLabelRatio() As Double
        Get
            Return mCheckWidth
        End Get
        Set(ByVal value As Double)

            ' The lower bound is Height/Width rounded up to two decimals. For example, Height 30
            ' and Width 200 give 15/100 = 0.15, so a value of 0.1 becomes 0.15, while 0.7 is
            ' capped at 0.5 below.
            If value < Math.Ceiling(Me.Height / Me.Width * 100) / 100 Then
                value = Math.Ceiling(Me.Height / Me.Width * 100) / 100
            End If

            If value > 0.5 Then
                value = 0.5
            End If

            ' Set mCheckWidth, in decimal percent, constrained to range: (Height/Width) - 50%
            mCheckWidth = value
            Me.CreateNewImageList()
            Me.PlaceCheckControl()
        End Set

    End Property

    <System.ComponentModel.Category("Data"), System.ComponentModel.DefaultValue("Label")> _
    Public Property LabelText() As String
        Get
            Return mText
        End Get
        Set(ByVal value As String)
            mText = value
            tchkLabel.Text = mText
            Me.CreateNewImageList()
            Me.PlaceCheckControl()
        End Set
    End Property

#End Region

#Region "Procedures"

    Private Sub TouchCheck_Layout(ByVal sender As Object, ByVal e As System.Windows.Forms.LayoutEventArgs) Handles Me.Layout
        Me.CreateNewImageList()
        Me.PlaceCheckControl()
        ' Assigning Checked to itself re-applies the image index for the current state after
        ' layout, since the setter is the only place ImageIndex is set.
        Me.Checked = Me.Checked
    End Sub
    Private Sub TouchCheck_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Me.CreateNewImageList()
        Me.PlaceCheckControl()
        Me.Checked = Me.Checked
    End Sub

    Private Sub PlaceCheckControl()
        'Checkbox to left, label to right
        pictCheck.Size = New Size(Me.Height - 2, Me.Height - 2)
        pictCheck.Location = New Point(1, 1)
        tchkLabel.Location = New Point(pictCheck.Width + 3, 0)
        tchkLabel.Width = Me.Width - tchkLabel.Location.X - 6
        tchkLabel.Height = Me.Height - 0
        tchkLabel.Font = Me.Font
        tchkLabel.Text = mText
        tchkLabel.TextAlign = ContentAlignment.MiddleLeft

    End Sub

    ' Use the control's image list for the check box
    Private Sub CreateNewImageList()

        ' mScaledCheckImages always refers to the designer image list; neither branch below
        ' rescales it or updates mCheckSquareSize.
        mScaledCheckImages = tchkImageList

        If mCheckSquareSize = pictCheck.Height Then
            ' already the correct size, nothing to do here...
        Else

        End If

    End Sub

    Private Sub pictCheck_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles pictCheck.Click

        ' Returning here skips both the toggle and the TCheckedChanged event.
        If mIndicatorOnly Then
            Exit Sub
        End If

        If Me.Enabled Then
            ' Any nonzero state, including Indeterminate, becomes Unchecked, and only Unchecked
            ' becomes Checked, so a click can never produce Indeterminate.
            If Not (Checked = 0) Then 'uncheck
                Checked = 0
            Else                      'check
                Checked = 1
            End If
        End If

        ' Call the event to handle screen & database updates(if any)

        RaiseEvent TCheckedChanged(sender, e)
    End Sub

    Private Sub tchkLabel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tchkLabel.Click

        If mIndicatorOnly Then
            Exit Sub
        End If

        ' Same toggle rule as a click on the box, so clicking the text behaves like clicking the
        ' box.
        If Not (Checked = 0) Then 'uncheck
            Checked = 0
        Else                      'check
            Checked = 1
        End If

        ' Call the event to handle screen & database updates(if any)

        RaiseEvent TCheckedChanged(sender, e)
    End Sub

    Public Function TFocused() As Boolean
        ' Returns False without examining focus.
        TFocused = False

    End Function

#End Region

End Class
