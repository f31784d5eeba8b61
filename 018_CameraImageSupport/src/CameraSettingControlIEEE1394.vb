''' <summary>
''' Panel of camera and strobe settings that edits the parent form's unit data. InitControl must run
''' first: it stores the parent form, fills captions from the parent's text lookup and sets numeric
''' ranges. DataLoad then binds controls to unit data keys and restores red and blue white balance
''' from a comma-separated string. It sets bInit last, and every change handler exits while bInit is
''' False.
''' </summary>
Public Class CameraSettingControlIEEE1394

#Region " Member Parameters "
    ''' <summary>
    ''' Stays False until DataLoad completes, so values assigned while loading are not written back
    ''' to unit data.
    ''' </summary>
    Private bInit As Boolean = False
    Private parentForm As ProcItemForm.ProcItemForm = Nothing
    ''' <summary>
    ''' Fixed culture used both to format and to parse the white balance string, so it round-trips
    ''' whatever the machine's culture is.
    ''' </summary>
    Private ci As System.Globalization.CultureInfo = New System.Globalization.CultureInfo("ja-JP")
#End Region

#Region " Value Changed Event "
    Private Sub numWhiteBalance_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles numBlue.ValueChanged, numRed.ValueChanged
        If bInit = False Then Exit Sub

        ' Produces "red,1,blue" with the middle field fixed at 1; for example red 512 and blue 300
        ' give "512,1,300".
        Dim s As String = numRed.Measurement.ToString(ci) & "," & 1 & "," _
                        & numBlue.Measurement.ToString(ci)
        parentForm.UnitDataS("whiteBalance") = s
    End Sub
    Private Sub numStepDelay_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles numStepDelay.ValueChanged
        If bInit = False Then Exit Sub
    End Sub
    Private Sub numPulseWidth_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles numPulseWidth.ValueChanged
        If bInit = False Then Exit Sub
    End Sub
#End Region

#Region " Initialize Window "
    ''' <summary>
    ''' Must be called before DataLoad or any value change, since both read the stored parentForm.
    ''' </summary>
    Public Sub InitControl(ByRef parentForm As ProcItemForm.ProcItemForm)
        Me.parentForm = parentForm

        'Initialize Control
        Me.BackColor = Color.FromArgb(230, 230, 225)

        grpCameraSetting.TitleText = parentForm.GetText("CameraCondSetting")
        lblShutterSpeedTitle.Text = parentForm.GetText("Shutterspeed")
        lblCameraGainTitle.Text = parentForm.GetText("CameraGain")

        grpWhiteBalance.TitleText = parentForm.GetText("WhitebalanceSet")

        grpStrobeSetting.TitleText = parentForm.GetText("ElectronicflashSet")
        lblStepDelay.Text = parentForm.GetText("STGOUTdelay")
        lblPulseWidth.Text = parentForm.GetText("STGOUTwidth")
        lblPulsePolarity.Text = parentForm.GetText("STGOUTpolarity")
        rdoPulsePlus.Text = parentForm.GetText("Positive")
        rdoPulseMinus.Text = parentForm.GetText("Negative")

        ' Whole numbers only: shutter speed 0 to 99999, gain and both white balance channels 0 to
        ' 9999.
        With numShutterSpeedDirect
            .DecimalDigits = 0
            .MaxValue = 99999
            .MinValue = 0
        End With
        With numCameraGain
            .DecimalDigits = 0
            .MaxValue = 9999
            .MinValue = 0
        End With
        With numRed
            .DecimalDigits = 0
            .MinValue = 0
            .MaxValue = 9999
        End With
        With numBlue
            .DecimalDigits = 0
            .MinValue = 0
            .MaxValue = 9999
        End With
    End Sub
#End Region

#Region " Data Load Save "
    Public Sub DataLoad(ByVal cameraNo As Integer)

        numShutterSpeedDirect.DataIdent = "shutterSpeed"
        numCameraGain.DataIdent = "gain"

        ' Only a three-field value updates red and blue. Any other field count leaves them
        ' unchanged, and the middle field is ignored.
        Dim whiteBalance As String() = Split(parentForm.UnitDataS("whiteBalance"), ",")
        If whiteBalance.Length = 3 Then
            numRed.Measurement = Double.Parse(whiteBalance(0), ci)
            numBlue.Measurement = Double.Parse(whiteBalance(2), ci)
        End If

        numStepDelay.DataIdent = "strobeDelay"
        Dim d As Double = parentForm.UnitDataN("strobeDelay")

        numPulseWidth.DataIdent = "pulseWidth"

        rdoPulsePlus.DataIdent = "pulsePolarity"
        rdoPulseMinus.DataIdent = "pulsePolarity"

        ' Set after the white balance assignments so that loading them does not immediately store
        ' them again.
        bInit = True
    End Sub
#End Region

End Class
