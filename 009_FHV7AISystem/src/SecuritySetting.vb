' Provides a settings page that turns a security flag on or off and sets a password for it. Load
' applies localized text and theme colors. Clicking apply reads the stored flag from system data,
' then builds a modal dialog with a toggle, two masked password boxes and an on-screen keyboard
' button, and presets them from the flag. The OK handler validates the entries. After OK the flag
' is written and, when it is enabled, the password goes to SetUserAccount. The toggle handler
' keeps the label and boxes in step, and TextBoxEx greys out disabled boxes.
Imports System.Text.RegularExpressions
Imports FHV7AI_Common
Imports FZ_FormBase

Public Class SecuritySetting
    ''' <summary>
    ''' These are fields, not locals, so the OK and toggle handlers can reach them while the dialog
    ''' is open, since those handlers only get event arguments.
    ''' </summary>
    Private labelEnableOn As New NLabel
    Private txtInputPassword As New TextBoxEx
    Private txtReInputPassword As New TextBoxEx
    Private tglEnable As New NToggleSwitch
    ''' <summary>
    ''' Key under "macro_sy" for the flag. It is read as enabled only when equal to "1", and written
    ''' as "1" or "0".
    ''' </summary>
    Private Const ENABLE_VARIABLE = "SECURITY_SETTING&&"


    Private Sub SecuritySetting_Load(sender As Object, e As EventArgs) Handles Me.Load
        ' Each lookup block pairs OpenTextData with CloseTextData on the handle opened for this
        ' assembly's name.
        Dim handle As IntPtr = FZ_FormBase.FZ_FormBase.OpenTextData(System.Reflection.Assembly.GetExecutingAssembly().GetName().Name, 0)
        lbTitle.Text = FZ_FormBase.FZ_FormBase.GetText(handle, "SecuritySetting_Title")
        btnApply.Text = FZ_FormBase.FZ_FormBase.GetText(handle, "Setting")
        FZ_FormBase.FZ_FormBase.CloseTextData(handle)

        Dim theme As ThemeBase = SystemTheme.Theme
        Me.BackColor = theme.BackColor
        btnApply.BackColor = theme.ButtonColor
        flowPanel.BackColor = theme.PanelColor
        flowPanel.BorderStyle = BorderStyle.None

    End Sub

    Private Sub btnApply_Click(sender As Object, e As EventArgs) Handles btnApply.Click
        ' Any value other than "1" opens the dialog in the disabled state, including this empty
        ' starting value.
        Dim strEnable As String = ""

        FZ_FormBase.FZ_FormBase.GetSystemData("macro_sy", ENABLE_VARIABLE, strEnable)

        Dim handle As IntPtr = FZ_FormBase.FZ_FormBase.OpenTextData(System.Reflection.Assembly.GetExecutingAssembly().GetName().Name, 0)
        Dim dlg As New NDialog() With {
                        .btnOKVisible = True,
                        .btnAbortVisible = False,
                        .btnApplyVisible = False,
                        .btnCancelVisible = True,
                        .btnCloseVisible = False,
                        .Theme = Me.SystemTheme}

        dlg.Text = FZ_FormBase.FZ_FormBase.GetText(handle, "SecuritySetting_Title")
        dlg.Size = New System.Drawing.Size(700, 350)

        Dim lblEnable As New NLabel
        dlg.pnlMain.Controls.Add(lblEnable)
        lblEnable.Theme = Me.SystemTheme
        lblEnable.FontSize = NLabel.FontSizeEnum.Medium
        lblEnable.Text = FZ_FormBase.FZ_FormBase.GetText(handle, "SecuritySetting_Enable")
        lblEnable.AutoSize = True
        lblEnable.Location = New System.Drawing.Point(50, 5)

        dlg.pnlMain.Controls.Add(labelEnableOn)
        labelEnableOn.Theme = Me.SystemTheme
        labelEnableOn.FontSize = NLabel.FontSizeEnum.Medium
        labelEnableOn.Text = FZ_FormBase.FZ_FormBase.GetText(handle, "lblToggle_OFF")
        labelEnableOn.AutoSize = True
        ' This later Small setting replaces the Medium size set above.
        labelEnableOn.FontSize = NLabel.FontSizeEnum.Small
        labelEnableOn.Location = New System.Drawing.Point(70, 40)

        dlg.pnlMain.Controls.Add(tglEnable)
        tglEnable.Theme = Me.SystemTheme
        tglEnable.AutoSize = True
        ' This is set before the handler is attached, so it raises no handler call. The
        ' assignments in the If below can raise the handler, which sets the same label and enabled
        ' state.
        tglEnable.Checked = False
        tglEnable.Location = New System.Drawing.Point(120, 35)
        AddHandler tglEnable.CheckedChanged, AddressOf TglEnable_CheckedChanged

        Dim lblInputPassword As New NLabel
        dlg.pnlMain.Controls.Add(lblInputPassword)
        lblInputPassword.Theme = Me.SystemTheme
        lblInputPassword.FontSize = NLabel.FontSizeEnum.Medium
        lblInputPassword.Text = FZ_FormBase.FZ_FormBase.GetText(handle, "SecuritySetting_InputPassword")
        lblInputPassword.AutoSize = True
        lblInputPassword.Location = New System.Drawing.Point(50, 70)

        dlg.pnlMain.Controls.Add(txtInputPassword)
        txtInputPassword.Size = New System.Drawing.Size(270, 30)
        txtInputPassword.Location = New System.Drawing.Point(70, 100)
        ' The boxes are fields kept from the last opening, so they are cleared here.
        txtInputPassword.Text = ""
        ' The 255 limit matches the length check in the OK handler.
        txtInputPassword.MaxLength = 255
        txtInputPassword.PasswordChar = "*"c

        Dim lblReInputPassword As New NLabel
        dlg.pnlMain.Controls.Add(lblReInputPassword)
        lblReInputPassword.Theme = Me.SystemTheme
        lblReInputPassword.FontSize = NLabel.FontSizeEnum.Medium
        lblReInputPassword.Text = FZ_FormBase.FZ_FormBase.GetText(handle, "SecuritySetting_ReInputPassword")
        lblReInputPassword.AutoSize = True
        lblReInputPassword.Location = New System.Drawing.Point(50, 140)

        dlg.pnlMain.Controls.Add(txtReInputPassword)
        txtReInputPassword.Size = New System.Drawing.Size(270, 30)
        txtReInputPassword.Location = New System.Drawing.Point(70, 170)
        txtReInputPassword.Text = ""
        txtReInputPassword.MaxLength = 255
        txtReInputPassword.PasswordChar = "*"c

        Dim btnSkb As New NButton
        dlg.pnlMain.Controls.Add(btnSkb)
        btnSkb.Font = New System.Drawing.Font("Meiryo UI", 12.0!)
        btnSkb.FontSize = NButton.FontSizeEnum.Medium
        btnSkb.ForeColor = System.Drawing.Color.Black
        btnSkb.Image = Global.FHV7AI_System.My.Resources.Resources.btnOSK_Image
        btnSkb.Location = New System.Drawing.Point(360, 165)
        btnSkb.Margin = New System.Windows.Forms.Padding(8, 0, 0, 0)
        btnSkb.Name = "btnSkb"
        btnSkb.NormalColor = System.Drawing.Color.Empty
        btnSkb.NormalTextColor = System.Drawing.Color.Empty
        btnSkb.Size = New System.Drawing.Size(54, 36)
        btnSkb.State = False
        btnSkb.TabIndex = 48
        btnSkb.Theme = Me.SystemTheme
        btnSkb.UseVisualStyleBackColor = False
        ' The button opens the Windows on-screen keyboard for touch input.
        AddHandler btnSkb.Click, AddressOf btnSkb_Click


        ' The label, toggle and both boxes are synced to the stored flag. For example, "1" gives
        ' ON with the boxes enabled, and "0" or "" gives OFF with them greyed.
        If strEnable = "1" Then
            labelEnableOn.Text = FZ_FormBase.FZ_FormBase.GetText(handle, "lblToggle_ON")
            tglEnable.Checked = True
            txtInputPassword.Enabled = True
            txtReInputPassword.Enabled = True
        Else
            labelEnableOn.Text = FZ_FormBase.FZ_FormBase.GetText(handle, "lblToggle_OFF")
            tglEnable.Checked = False
            txtInputPassword.Enabled = False
            txtReInputPassword.Enabled = False
        End If

        ' The handler validates the entries and sets Cancel on the event when they fail.
        AddHandler dlg.OKClicked, AddressOf SecuritySettingDialog_OKClicked

        ' All lookups for this dialog are done, so the handle is closed before the modal wait.
        FZ_FormBase.FZ_FormBase.CloseTextData(handle)

        ' Nothing is saved unless ShowDialog returns OK.
        If dlg.ShowDialog(Me.TopLevelControl) = Windows.Forms.DialogResult.OK Then
            If tglEnable.Checked = True Then
                FZ_FormBase.FZ_FormBase.SetSystemData("macro_sy", ENABLE_VARIABLE, "1")

                ' Only the first box is passed, because the OK handler already required both boxes
                ' to match. A nonzero return is reported as failure.
                Dim retCode As Integer = FZ_FormBase.FZ_FormBase.SetUserAccount("Administrator", "Administrator", "User", 0, txtInputPassword.Text)
                If retCode <> 0 Then
                    DispFailedMessage()
                End If
            Else
                ' Turning the flag off only writes "0" and leaves the account alone.
                FZ_FormBase.FZ_FormBase.SetSystemData("macro_sy", ENABLE_VARIABLE, "0")
            End If
        End If
        ' The label, toggle and text boxes are fields, reused by the next opening.
        dlg.pnlMain.Controls.Remove(labelEnableOn)
        ' Removing the reused controls before Dispose keeps them out of the dialog's disposal. The
        ' local labels and keyboard button stay in the panel and are disposed with it.
        dlg.pnlMain.Controls.Remove(tglEnable)
        dlg.pnlMain.Controls.Remove(txtInputPassword)
        dlg.pnlMain.Controls.Remove(txtReInputPassword)
        dlg.Dispose()
    End Sub

    ''' <summary>
    ''' Checks run only when the toggle is on, and the first failure stops the rest. For example,
    ''' "abc" against "abd" gives the mismatch message, and two empty boxes give the failed message.
    ''' "pass word" gives the character error because a space is not allowed.
    ''' </summary>
    Private Sub SecuritySettingDialog_OKClicked(sender As Object, e As System.ComponentModel.CancelEventArgs)
        If tglEnable.Checked = True Then
            If txtInputPassword.Text <> txtReInputPassword.Text Then
                DispInputErrorMessage()
                e.Cancel = True
                Exit Sub
            End If

            ' Past the mismatch check both texts are equal, so this only catches an empty
            ' password.
            If txtInputPassword.Text = "" And txtReInputPassword.Text = "" Then
                DispFailedMessage()
                e.Cancel = True
                Exit Sub
            End If

            If IsValidPassword(txtInputPassword.Text) = False Then
                MessageDialog.Show(False, False, False, True, False, "Error", "SecuritySetting_CharError", SystemTheme, Me.TopLevelControl, Nothing)
                e.Cancel = True
            ElseIf txtInputPassword.Text.Length > 255 Then
                MessageDialog.Show(False, False, False, True, False, "Error", "SecuritySetting_CharCountOver", SystemTheme, Me.TopLevelControl, Nothing)
                e.Cancel = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' The handler is attached only to tglEnable, so the cast always sees that toggle.
    ''' </summary>
    Private Sub TglEnable_CheckedChanged(sender As Object, e As EventArgs)
        Dim handle As IntPtr = FZ_FormBase.FZ_FormBase.OpenTextData(System.Reflection.Assembly.GetExecutingAssembly().GetName().Name, 0)
        If CType(sender, NToggleSwitch).Checked Then
            labelEnableOn.Text = FZ_FormBase.FZ_FormBase.GetText(handle, "lblToggle_ON")
            txtInputPassword.Enabled = True
            txtReInputPassword.Enabled = True
        Else
            labelEnableOn.Text = FZ_FormBase.FZ_FormBase.GetText(handle, "lblToggle_OFF")
            txtInputPassword.Enabled = False
            txtReInputPassword.Enabled = False
        End If
        FZ_FormBase.FZ_FormBase.CloseTextData(handle)
    End Sub

    ''' <summary>
    ''' Builds a close-only dialog whose filled label shows the mismatch text. The handle is closed
    ''' before the modal wait.
    ''' </summary>
    Private Sub DispInputErrorMessage()
        Dim handle As IntPtr = FZ_FormBase.FZ_FormBase.OpenTextData(System.Reflection.Assembly.GetExecutingAssembly().GetName().Name, 0)
        Dim dlg As New NDialog() With {
                        .btnOKVisible = False,
                        .btnAbortVisible = False,
                        .btnApplyVisible = False,
                        .btnCancelVisible = False,
                        .btnCloseVisible = True,
                        .Theme = Me.SystemTheme}

        dlg.Text = FZ_FormBase.FZ_FormBase.GetText(handle, "Error")
        dlg.Size = New System.Drawing.Size(500, 240)

        Dim lbltxt As New NLabel
        dlg.pnlMain.Controls.Add(lbltxt)
        lbltxt.Dock = DockStyle.Fill
        lbltxt.Theme = Me.SystemTheme
        lbltxt.FontSize = NLabel.FontSizeEnum.Medium
        lbltxt.Text = FZ_FormBase.FZ_FormBase.GetText(handle, "SecuritySetting_InputError")
        FZ_FormBase.FZ_FormBase.CloseTextData(handle)

        dlg.ShowDialog(Me.TopLevelControl)
        dlg.Dispose()
    End Sub

    ''' <summary>
    ''' The same message serves both an empty password and a nonzero SetUserAccount result.
    ''' </summary>
    Private Sub DispFailedMessage()
        MessageDialog.Show(False, False, False, True, False, "Error", "SecuritySetting_Failed", SystemTheme, Me.TopLevelControl, Nothing)
    End Sub

    ''' <summary>
    ''' The whole string must consist of ASCII letters, digits or the listed symbols, and the
    ''' escaped hyphen is literal. For example, "Abc_9!" passes. "pass word" fails on the space, and
    ''' "" fails because + needs at least one character.
    ''' </summary>
    Public Function IsValidPassword(targetString As String) As Boolean
        Dim r As New Regex("^[a-zA-Z0-9!#$%&~?@._/*\-+=]+$")
        If r.IsMatch(targetString) = True Then
            Return True
        Else
            Return False
        End If
    End Function

    Private Sub btnSkb_Click(sender As Object, e As EventArgs)
        System.Diagnostics.Process.Start("osk.exe")
    End Sub
End Class

''' <summary>
''' A TextBox that shows DarkGray while disabled and gets its own color back when enabled again.
''' </summary>
Public Class TextBoxEx
    Inherits Windows.Forms.TextBox

    ''' <summary>
    ''' The current color is saved before greying, so re-enabling can restore it. For example, a
    ''' white box turns DarkGray and saves white, then turns white again when enabled.
    ''' </summary>
    Protected Overrides Sub OnEnabledChanged(e As EventArgs)
        MyBase.OnEnabledChanged(e)
        If Me.Enabled Then
            Me.BackColor = savedBackColor
        Else
            savedBackColor = Me.BackColor
            Me.BackColor = Color.DarkGray
        End If
    End Sub
    ''' <summary>
    ''' Holds the back color from just before the most recent disable.
    ''' </summary>
    Private savedBackColor As Color
End Class
