''' <summary>
''' A touch-sized check box built from a picture box and a label, where clicking either child
''' toggles the state and raises TCheckedChanged. Every property setter, and the Load and Layout
''' handlers, run the same sequence: CreateNewImageList, then PlaceCheckControl to size and place
''' the two children from the control's current Height and Width. Reassigning Checked to itself
''' after layout reapplies the check image index and the label text. The image index follows the
''' state, with image 0 for unchecked and image 1 for checked.
''' </summary>
Public Class TouchCheck

    Enum TouchCheckState
        Unchecked = 0
        Checked = 1
        Indeterminate = 2
    End Enum

    Private mCheckWidth As Double = 0.2
    Private mText As String = "Label"
    ''' <summary>
    ''' Holds a TouchCheckState value, but the Checked setter only ever stores 0 or 1.
    ''' </summary>
    Private mChecked As UShort = TouchCheckState.Checked
    Private mCheckJustifyLeft As Boolean = True
    Private mCheckSquareSize As Integer
    Private mScaledCheckImages As ImageList

    Public Event TCheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

    <System.ComponentModel.Category("Data")> _
    <System.ComponentModel.DefaultValue(GetType(UShort), "1")> _
    Public Property [Checked]() As UShort
        Get
            Return mChecked
        End Get
        Set(ByVal value As UShort)
            ' Any nonzero value is folded to Checked, so setting Indeterminate (2) stores 1 and
            ' shows image 1.
            mChecked = value
            If mChecked = TouchCheckState.Unchecked Then
                mChecked = TouchCheckState.Unchecked
                pictCheck.ImageIndex = 0
            Else
                mChecked = TouchCheckState.Checked
                pictCheck.ImageIndex = 1
            End If
            tchkLabel.Text = mText
            CreateNewImageList()
            PlaceCheckControl()
        End Set
    End Property

    <System.ComponentModel.Category("Appearance")> _
    <System.ComponentModel.DefaultValue(0.2)> _
    Public Property BoxToLabelRatio() As Double
        Get
            Return mCheckWidth
        End Get
        Set(ByVal value As Double)
            ' The lower bound is Height/Width rounded up to hundredths: with Height 30 and Width
            ' 200, 0.15 results, so 0.1 is raised to 0.15.
            If value < Math.Ceiling((CSng(Me.Height) / CSng(Me.Width) * 100)) / 100 Then value = Math.Ceiling((CSng(Me.Height) / CSng(Me.Width) * 100)) / 100
            ' The ratio is capped at 0.5.
            If value > 0.5 Then value = 0.5
            mCheckWidth = value
            CreateNewImageList()
            PlaceCheckControl()
        End Set
    End Property

    <System.ComponentModel.Category("Appearance")> _
    <System.ComponentModel.DefaultValue(True)> _
    Public Property JustifyLeft() As Boolean
        Get
            Return mCheckJustifyLeft
        End Get
        Set(ByVal value As Boolean)
            mCheckJustifyLeft = value
            CreateNewImageList()
            PlaceCheckControl()
        End Set
    End Property

    <System.ComponentModel.Category("Data")> _
    <System.ComponentModel.DefaultValue("Label")> _
    Public Property LabelText() As String
        Get
            Return mText
        End Get
        Set(ByVal value As String)
            mText = value
            tchkLabel.Text = mText
            CreateNewImageList()
            PlaceCheckControl()
        End Set
    End Property

    Private Sub TouchCheck_Layout(ByVal sender As Object, ByVal e As System.Windows.Forms.LayoutEventArgs) Handles Me.Layout
        CreateNewImageList()
        PlaceCheckControl()
        ' Self-assignment runs the Checked setter, which reapplies the image index and label text.
        Me.Checked = Me.Checked
    End Sub

    Private Sub TouchCheck_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        CreateNewImageList()
        PlaceCheckControl()
        Me.Checked = Me.Checked
    End Sub

    Private Sub PlaceCheckControl()
        If (False) Then
            tchkLabel.Location = New Point(0, 0)
            tchkLabel.Width = (Me.Width * (1.0 - mCheckWidth)) - 6
            tchkLabel.Height = (Me.Height - 0)
            tchkLabel.Font = Me.Font
            tchkLabel.Text = mText
            tchkLabel.TextAlign = ContentAlignment.MiddleLeft
            pictCheck.Location = New Point((Me.Width * (1.0 - mCheckWidth)) - 3, 0)
            pictCheck.Size = New Size(Me.Height, Me.Height)
        ElseIf (False) Then
            tchkLabel.Location = New Point((Me.Width * (mCheckWidth)) + 3, 0)
            tchkLabel.Width = (Me.Width * (1.0 - mCheckWidth)) - 6
            tchkLabel.Height = (Me.Height - 0)
            tchkLabel.Font = Me.Font
            tchkLabel.Text = mText
            tchkLabel.TextAlign = ContentAlignment.MiddleLeft
            pictCheck.Location = New Point((Me.Width * (mCheckWidth)) - (Me.Height), 0)
            pictCheck.Size = New Size(Me.Height, Me.Height)
        Else
            ' The box is a square of side Height-2 with a 1-pixel margin. For Height 30 and Width
            ' 200 on the left, the box is 28x28 at (1,1), and the label starts at X 31 with width
            ' 200-31-6=163.
            If (mCheckJustifyLeft = True) Then
                pictCheck.Size = New Size((Me.Height - 2), (Me.Height - 2))
                pictCheck.Location = New Point(1, 1)
                tchkLabel.Location = New Point(pictCheck.Width + 3, 0)
                tchkLabel.Width = Me.Width - tchkLabel.Location.X - 6
                tchkLabel.Height = Me.Height - 0
                tchkLabel.Font = Me.Font
                tchkLabel.Text = mText
                tchkLabel.TextAlign = ContentAlignment.MiddleLeft
            Else
                ' On the right, the box sits at (200-28-1, 30-28-1) = (171, 1). The label fills
                ' from X 0 with width 200-28-4=168, and its text is right-aligned so it sits next
                ' to the box.
                pictCheck.Size = New Size((Me.Height - 2), (Me.Height - 2))
                pictCheck.Location = New Point((Me.Width - pictCheck.Width) - 1, Me.Height - pictCheck.Height - 1)
                tchkLabel.Location = New Point(0, 0)
                tchkLabel.Width = (Me.Width - pictCheck.Width) - 4 - tchkLabel.Location.X
                tchkLabel.Height = Me.Height - 0
                tchkLabel.Font = Me.Font
                tchkLabel.Text = mText
                tchkLabel.TextAlign = ContentAlignment.MiddleRight
            End If
        End If
    End Sub

    Private Sub CreateNewImageList()
        ' Points mScaledCheckImages at the designer image list; no resized copy is made.
        mScaledCheckImages = tchkImageList
        If mCheckSquareSize = pictCheck.Height() Then Exit Sub
    End Sub

    Private Sub pictCheck_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pictCheck.Click
        ' Checked is a UShort, so any nonzero value reads as True, and assigning False stores 0.
        If Me.Checked Then
            Me.Checked = False
        Else
            Me.Checked = 1
        End If
        ' The sender passed on is the clicked picture box, not this control.
        RaiseEvent TCheckedChanged(sender, e)
    End Sub

    Private Sub tchkLabel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tchkLabel.Click
        ' Same toggle as the picture box click, so a click on the label also flips the state.
        If Me.Checked Then
            Me.Checked = False
        Else
            Me.Checked = 1
        End If
        ' Here the sender is the label.
        RaiseEvent TCheckedChanged(sender, e)
    End Sub

    Public Function TFocused() As Boolean
        Dim ans As Boolean

        ans = False

        ' No state is consulted, so the result is False on every call.
        Return ans

    End Function

End Class
