Imports System.Drawing
Imports FZ_CustomControl

''' <summary>
''' Each test puts its control on a shown form through Host before it checks the control, so the
''' control's Load has run and its change events are live.
''' </summary>
Public Class ControlTests
    <Fact>
    Public Sub ValueSetControlKeepsAValueWithinItsBoundsAndClampsOneOutside()
        Dim vs As New ValueSetControl()
        vs.MinValue = 0
        vs.MaxValue = 10
        Using Host(vs)
            ' With bounds 0 to 10, a value of 5 reads back unchanged, and a value of 20 reads back
            ' as 10, the upper bound.
            vs.Value = 5
            Assert.Equal(5.0, vs.Value)
            vs.Value = 20
            Assert.Equal(10.0, vs.Value)
        End Using
    End Sub

    <Fact>
    Public Sub NumericBoxTakesATypedValueWithinItsBoundsAndRefusesOneOutside()
        Dim nb As New NumericBox()
        nb.MinValue = 0
        nb.MaxValue = 10
        Dim changes As Integer = 0
        AddHandler nb.ValueChanged, Sub() changes += 1
        Using Host(nb)
            Dim box As TextBox = nb.Controls.OfType(Of TextBox)().First()
            ' Setting the text does not change the value on its own. The Enter key, sent through
            ' OnKeyDown, commits it, so the value becomes 7 and ValueChanged fires once.
            box.Text = "7"
            PressKey(box, Keys.Enter)
            Assert.Equal(7.0, nb.Value)
            Assert.Equal(1, changes)

            ' 70 is above MaxValue 10, so it is refused. The value stays 7, the box text goes back
            ' to 7, BackColor turns red, and no second change is counted.
            box.Text = "70"
            PressKey(box, Keys.Enter)
            Assert.Equal(7.0, nb.Value)
            Assert.Equal("7", box.Text)
            Assert.Equal(Color.Red, nb.BackColor)
            Assert.Equal(1, changes)
        End Using
    End Sub

    <Fact>
    Public Sub SoftKeyboardGivesTheTypedTextAndTellsOfTheChange()
        Dim sk As New SoftKeyboard()
        Dim changes As Integer = 0
        AddHandler sk.ValueChanged, Sub() changes += 1
        Using form As Form = Host(sk)
            ' CharacterBox is reached by its name. ValidateChildren on the hosting form commits
            ' its text into TextString and raises ValueChanged exactly once.
            Find(Of TextBox)(sk, "CharacterBox").Text = "abc"
            form.ValidateChildren()
            Assert.Equal("abc", sk.TextString)
            Assert.Equal(1, changes)
        End Using
    End Sub

    <Fact>
    Public Sub ImageButtonClickOpensItsDropDownMenu()
        ' An empty menu: the menu opens (Popup) and closes again at once.
        Dim menu As New ContextMenu()
        Dim opened As Boolean = False
        AddHandler menu.Popup, Sub() opened = True
        Dim btn As New ImageButton()
        btn.ButtonStyle = ButtonStyle.DropDown
        btn.DropDownMenu = menu
        Using form As Form = Host(btn)
            ' With ButtonStyle DropDown, a click opens DropDownMenu. The menu's SourceControl
            ' turns out to be the hosting form, not the button.
            Click(btn)
            Assert.True(opened)
            Assert.Same(form, menu.SourceControl)
        End Using
    End Sub

    <Fact>
    Public Sub ImageButtonPaintsAnImageAssignedToItAgain()
        Dim btn As New ImageButton()
        Dim img As New Bitmap(40, 40)
        btn.ImageEnabledOFF = img
        ' The same bitmap is assigned twice. The test passes as long as the later DrawToBitmap
        ' completes without throwing.
        btn.ImageEnabledOFF = img
        Using Host(btn)
            btn.DrawToBitmap(New Bitmap(40, 40), New Rectangle(0, 0, 40, 40))
        End Using
    End Sub

    <Fact>
    Public Sub FigureSetControlKeepsAnAddedFigureInItsFigureData()
        Dim fs As New FigureSetControl()
        fs.FigureKind = FIGUREKIND.BOX
        fs.FigureMax = 2
        Dim changes As Integer = 0
        AddHandler fs.FigureChanged, Sub() changes += 1
        Using Host(fs)
            ' Clicking the first button in the pnlKinds panel adds one box figure, and
            ' SwitchEditMode ends the edit. FigureChanged is counted once by the time the form is
            ' disposed.
            Click(Field(Of FlowLayoutPanel)(fs, "pnlKinds").Controls(0))
            fs.SwitchEditMode()
        End Using
        Assert.Equal(1, changes)
        Dim data() As Integer = Nothing
        ' GetFigureData fills the array. Loading that array into a fresh control and reading it
        ' back must give one figure and the same array.
        fs.GetFigureData(data)

        Dim other As New FigureSetControl()
        other.SetFigureData(data)
        Dim again() As Integer = Nothing
        other.GetFigureData(again)
        Assert.Equal(1, other.FigCount)
        Assert.Equal(data, again)
    End Sub
End Class
