Imports System.Reflection

''' <summary>
''' Jobs of the programs' own controls that rest on the stand-ins in stubs/.
''' </summary>
Public Class StubsTests

    ''' <summary>
    ''' Presses and releases the left mouse button at a point of the control, as a tap does.
    ''' </summary>
    Friend Shared Sub Tap(ByVal target As Control, ByVal at As Point)
        Dim args As New MouseEventArgs(MouseButtons.Left, 1, at.X, at.Y, 0)
        For Each handler As String In {"OnMouseDown", "OnMouseUp"}
            GetType(Control).GetMethod(handler, BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(target, New Object() {args})
        Next
    End Sub

    <Fact>
    Public Sub BackspaceKeyTapRemovesTheLastCharacter()
        ' The keyboard's backspace key is handled on ClickButtonArea, which a tap inside the
        ' button's shape raises.
        Using keys As New PortablePCApp.TKeyBoardKeys()
            keys.WorkingString = "AB"
            Tap(keys.cbtn_Backspace, New Point(keys.cbtn_Backspace.Width \ 2, keys.cbtn_Backspace.Height \ 2))
            Assert.Equal("A", keys.WorkingString)
        End Using
    End Sub

End Class
