''' <summary>
''' Shows four toggleable lights, top, right, bottom and left, whose on/off state lives in a
''' four-bit BitArray at bit indexes 0 to 3. Clicking a button flips its bit. Both a click and an
''' assignment to LightSetting then redraw every button from the bits, so the buttons mirror the
''' array. Top and bottom use one image pair, and right and left use the "_2" pair.
''' </summary>
Public Class AdjustImage_Advanced
    Inherits FHV7AI_Common.UserControlCommon

    Private _lightBits As BitArray = New BitArray(4)

    Public Property LightSetting As BitArray
        Get
            Return _lightBits
        End Get
        Set(Value As BitArray)
            ' The caller's array is kept by reference, not copied, so later clicks change it too.
            ' It must hold at least four bits, or UpdateButtonState throws.
            _lightBits = Value
            UpdateButtonState()
            Invalidate()
        End Set
    End Property

    ''' <summary>
    ''' Redraws all four buttons instead of only the changed one, so the setter and the clicks share
    ''' one path.
    ''' </summary>
    Private Sub UpdateButtonState()
        btnTop.State = _lightBits(0)
        If btnTop.State = True Then
            btnTop.BackgroundImage = My.Resources.LightsOn_large
        Else
            btnTop.BackgroundImage = My.Resources.LightsOff_large
        End If

        btnRight.State = _lightBits(1)
        If btnRight.State = True Then
            btnRight.BackgroundImage = My.Resources.LightsOn_large_2
        Else
            btnRight.BackgroundImage = My.Resources.LightsOff_large_2
        End If

        btnBottom.State = _lightBits(2)
        If btnBottom.State = True Then
            btnBottom.BackgroundImage = My.Resources.LightsOn_large
        Else
            btnBottom.BackgroundImage = My.Resources.LightsOff_large
        End If


        btnLeft.State = _lightBits(3)
        If btnLeft.State = True Then
            btnLeft.BackgroundImage = My.Resources.LightsOn_large_2
        Else
            btnLeft.BackgroundImage = My.Resources.LightsOff_large_2
        End If


    End Sub

    Private Sub ToggleLight(index As Integer)
        ' Example: with bits 1,0,0,0, index 1 gives 1,1,0,0 and turns the right light on.
        _lightBits(index) = Not _lightBits(index)
        UpdateButtonState()
        Invalidate()
    End Sub

    Private Sub btnTop_Click(sender As Object, e As EventArgs) Handles btnTop.Click
        ToggleLight(0)
    End Sub

    Private Sub btnRight_Click(sender As Object, e As EventArgs) Handles btnRight.Click
        ToggleLight(1)
    End Sub

    Private Sub btnBottom_Click(sender As Object, e As EventArgs) Handles btnBottom.Click
        ToggleLight(2)
    End Sub

    Private Sub btnLeft_Click(sender As Object, e As EventArgs) Handles btnLeft.Click
        ToggleLight(3)
    End Sub

End Class
