''' <summary>
''' Layout window with the current scene group and scene (number and title) and the login state:
''' pnlAccountInfo shows the login or logout picture (the main window renews it on option event 1)
''' and opens the account information, whose Logout logs the user out.
''' </summary>
Public Class InformationWindow
    Inherits FZ_PanDA_MDIBase

    ''' <summary>
    ''' Friend so code elsewhere in the assembly can reach the panel; ShowInformation replaces its
    ''' BackgroundImage on each call, and Zoom fits the picture into the 48-pixel strip while
    ''' keeping its proportions.
    ''' </summary>
    Friend ReadOnly pnlAccountInfo As New Panel()
    Private ReadOnly lblSceneGroup As New Label()
    Private ReadOnly lblScene As New Label()

    Public Sub New()
        MyBase.New()
        ' The main window tells this window by My.Forms' default instance.
        If My.Forms.m_InformationWindow Is Nothing OrElse My.Forms.m_InformationWindow.IsDisposed Then My.Forms.m_InformationWindow = Me
        Me.BackColor = Color.Black
        pnlAccountInfo.Name = "pnlAccountInfo"
        pnlAccountInfo.Dock = DockStyle.Right
        pnlAccountInfo.Width = 48
        pnlAccountInfo.BackgroundImageLayout = ImageLayout.Zoom
        pnlAccountInfo.Cursor = Cursors.Hand
        lblSceneGroup.Name = "lblSceneGroup"
        lblScene.Name = "lblScene"
        ' The order matters for docking: WinForms docks the last-added control first, so
        ' pnlAccountInfo takes the right edge over the full height, then lblSceneGroup takes the
        ' top row and lblScene the row below it.
        For Each lbl As Label In New Label() {lblScene, lblSceneGroup}
            lbl.Dock = DockStyle.Top
            lbl.Height = 36
            lbl.TextAlign = ContentAlignment.MiddleLeft
            lbl.Font = New Font(FontFamily.GenericSansSerif, 12.0!, FontStyle.Bold)
            lbl.ForeColor = Color.White
            Me.Controls.Add(lbl)
        Next
        Me.Controls.Add(pnlAccountInfo)
        AddHandler pnlAccountInfo.Click, AddressOf pnlAccountInfo_Click
    End Sub

    Public Shared Shadows ReadOnly Property DefaultSetting() As String
        Get
            Return FZ_PanDA_MDIBase.DefaultSetting
        End Get
    End Property

    Public Overrides Sub LayoutChangeProc()
        ShowInformation()
    End Sub

    ''' <summary>
    ''' emptyScene is not used; every scene change refreshes the labels and the login picture.
    ''' </summary>
    Public Overrides Sub SceneChangeProc(ByVal emptyScene As Boolean)
        ShowInformation()
    End Sub

    Public Overrides Sub MeasureInitProc()
        ShowInformation()
    End Sub

    Private Sub ShowInformation()
        ' The numbers are read again on each call, and each title is looked up by its number, so a
        ' group 0 with title "A" shows "SG 0.A".
        Dim sceneGroupNo As Integer = FZ_PanDAForm.FZ_PanDAForm.GetSceneGroupNo()
        Dim sceneNo As Integer = FZ_PanDAForm.FZ_PanDAForm.GetSceneNo()
        lblSceneGroup.Text = String.Format("SG {0}.{1}", sceneGroupNo, FZ_PanDAForm.FZ_PanDAForm.GetSceneGroupTitle(sceneGroupNo))
        lblScene.Text = String.Format("Scene {0}.{1}", sceneNo, FZ_PanDAForm.FZ_PanDAForm.GetSceneTitle(sceneNo))
        Dim userName As String = ""
        ' Any return other than -1 counts as logged in; userName only serves the call and is not
        ' read afterwards.
        pnlAccountInfo.BackgroundImage = If(GetUserLoginInfo(userName) <> -1, My.Resources.Login, My.Resources.Logout)
    End Sub

    Private Sub pnlAccountInfo_Click(ByVal sender As Object, ByVal e As EventArgs)
        ' Result is read inside the Using block, before the dialog is disposed.
        Using form As New AccountInformationForm()
            form.ShowDialog(Me)
            If form.Result = AccountInformationForm.AccountInformationResult.Logout Then
                ' Only a Logout result logs the user out; closing the dialog any other way leaves
                ' the login state as it is. The option event is raised after UserLogout, so the
                ' picture refresh it leads to sees the logged-out state.
                UserLogout()
                FZ_PanDAForm.FZ_PanDAForm.RaiseOptionEvent(1, 0)
            End If
        End Using
    End Sub

End Class
