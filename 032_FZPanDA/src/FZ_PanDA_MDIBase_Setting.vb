''' <summary>
''' Base of the settings dialog of a layout window: a window type T has its dialog in the class
''' T_setting of the same dll (FZ_PanDA_MDIBase.ShowSettingForm opens it). The dialog gets the
''' window's SettingData, shows it (LoadSettingData, on load) and on OK writes it back
''' (SaveSettingData, which may refuse by returning False). The derived designer places btnOK and
''' btnCancel.
''' </summary>
Public Class FZ_PanDA_MDIBase_Setting
    Inherits FZ_FormBase.FZ_FormBase

    Protected WithEvents btnOK As Button
    Protected WithEvents btnCancel As Button

    Private m_settingData As String = ""

    Public Sub New()
        MyBase.New()
        btnOK = New Button()
        btnOK.Name = "btnOK"
        btnOK.Text = "OK"
        btnOK.SetBounds(8, 8, 75, 23)
        btnCancel = New Button()
        btnCancel.Name = "btnCancel"
        btnCancel.Text = "Cancel"
        btnCancel.SetBounds(88, 8, 75, 23)
        Me.Controls.Add(btnOK)
        Me.Controls.Add(btnCancel)
        Me.CancelButton = btnCancel
        Me.ShowInTaskbar = False
        Me.MinimizeBox = False
        Me.MaximizeBox = False
        Me.StartPosition = FormStartPosition.CenterParent
    End Sub

    ''' <summary>The settings of the window, as its SettingData.</summary>
    Public Property SettingData() As String
        Get
            Return m_settingData
        End Get
        Set(ByVal value As String)
            m_settingData = value
        End Set
    End Property

    ''' <summary>Shows SettingData in the dialog's controls.</summary>
    Protected Overridable Sub LoadSettingData()
    End Sub

    ''' <summary>Writes the controls into SettingData; False keeps the dialog open.</summary>
    Protected Overridable Function SaveSettingData() As Boolean
        Return True
    End Function

    Protected Overridable Sub SetMessageText()
    End Sub

    Protected Overrides Sub OnLoad(ByVal e As System.EventArgs)
        MyBase.OnLoad(e)
        SetMessageText()
        LoadSettingData()
    End Sub

    Private Sub btnOK_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnOK.Click
        If SaveSettingData() Then
            Me.DialogResult = DialogResult.OK
        End If
    End Sub

    Private Sub btnCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.DialogResult = DialogResult.Cancel
    End Sub

End Class
