' Shows one access-control entry as a target checkbox plus eight group checkboxes whose states map
' to the bits of one integer. RefreshValue loads that integer from a hashtable without triggering
' any save. It then calls chkAccessControl_CheckedChanged, which rebuilds the mask and shows or
' hides the group boxes. When the change comes from a user event, the same routine checks the
' login and stores the mask through SetAccessControl. The bUserChange flag separates these two
' paths, so it must be True only while a user event is being handled.
Imports System.Windows.Forms
Imports System.Drawing
Imports System.Drawing.Drawing2D
Imports FZ_CustomControl
Imports FZ_PanDAForm
Imports FZ_FormBase

Public Class AccessControlBox

    ''' <summary>
    ''' Index i holds the group checkbox for bit i of the access mask, value 2^i; the constructor
    ''' fills all eight slots.
    ''' </summary>
    Private chkAccessControls(7) As CheckBoxEx
    Private _accessControlId As String
    Private _userGroup As Integer
    ''' <summary>
    ''' ユーザー操作によるチェック状態の変更かどうかを表す
    ''' </summary>
    ''' <remarks></remarks>
    Private bUserChange As Boolean = False

    ''' <summary>表示テキスト</summary>
    Public Overrides Property Text() As String
        Get
            Return MyBase.Text
        End Get
        Set(ByVal value As String)
            chkTarget.Text = value
            MyBase.Text = value
        End Set
    End Property
    ''' <summary>
    ''' コンストラクタ
    ''' </summary>
    ''' <param name="pAccessControlId">対象となるAccessControlId</param>
    ''' <param name="pUserGroup">対象となるユーザーグループ</param>
    ''' <remarks></remarks>
    Public Sub New(ByVal pAccessControlId As String, ByVal pUserGroup As Integer)
        ' この呼び出しは、Windows フォーム デザイナで必要です。
        InitializeComponent()
        ' InitializeComponent() 呼び出しの後で初期化を追加します。
        _accessControlId = pAccessControlId
        _userGroup = pUserGroup

        chkAccessControls(0) = chkUg0
        chkAccessControls(1) = chkUg1
        chkAccessControls(2) = chkUg2
        chkAccessControls(3) = chkUg3
        chkAccessControls(4) = chkUg4
        chkAccessControls(5) = chkUg5
        chkAccessControls(6) = chkUg6
        chkAccessControls(7) = chkUg7
    End Sub

    ''' <summary>
    ''' DBの値をチェックボックスに反映する
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub RefreshValue(ByRef ht As Hashtable)
        Dim sAccessControlId As String = _accessControlId
        For i As Integer = 0 To 7
            ' Detaching the handler first keeps this programmatic change from running the save
            ' path.
            RemoveHandler chkAccessControls(i).CheckStateChanged, AddressOf chkAccessControl_CheckStateChanged
            ' A stored 0 checks every group box; otherwise box i follows bit i, so a value of 5
            ' checks groups 0 and 2 and clears the rest.
            chkAccessControls(i).Checked = CInt(ht.Item(sAccessControlId)) = 0 Or (CInt(ht.Item(sAccessControlId)) And (2 ^ i)) <> 0
            ' Group 0 is always disabled here, so the user cannot toggle it.
            chkAccessControls(i).Enabled = Not (i = 0)
            AddHandler chkAccessControls(i).CheckStateChanged, AddressOf chkAccessControl_CheckStateChanged
        Next
        RemoveHandler chkTarget.CheckStateChanged, AddressOf chkAccessControl_CheckStateChanged
        ' The target box is checked exactly when the stored value is nonzero.
        chkTarget.Checked = Not CInt(ht.Item(sAccessControlId)) = 0
        AddHandler chkTarget.CheckStateChanged, AddressOf chkAccessControl_CheckStateChanged
        ' Called directly while bUserChange is False, so it only updates visibility and never
        ' writes.
        chkAccessControl_CheckedChanged(chkTarget)
    End Sub

    ''' <summary>
    ''' Rebuilds the mask from the checkboxes, adjusts visibility and, on a user change, saves it;
    ''' returns False only when the save reports a nonzero code.
    ''' </summary>
    Private Function chkAccessControl_CheckedChanged(ByVal chkAccessControl As CheckBoxEx) As Boolean
        Dim iAccess As Integer

        Dim iRet As Integer

        If chkTarget.Checked Then
            For i As Integer = 0 To 7
                If chkAccessControls(i).Checked Then
                    iAccess = iAccess Or 2 ^ i
                End If
            Next
            ' A checked target with no group selected falls back to the 0 state: the target is
            ' cleared, and the groups are hidden and silently re-checked, matching what
            ' RefreshValue shows for 0.
            If iAccess = 0 Then
                RemoveHandler chkTarget.CheckStateChanged, AddressOf chkAccessControl_CheckStateChanged
                chkTarget.Checked = False
                AddHandler chkTarget.CheckStateChanged, AddressOf chkAccessControl_CheckStateChanged
                For Each c As CheckBoxEx In chkAccessControls
                    c.Visible = False
                    RemoveHandler c.CheckStateChanged, AddressOf chkAccessControl_CheckStateChanged
                    c.Checked = True
                    AddHandler c.CheckStateChanged, AddressOf chkAccessControl_CheckStateChanged
                Next
            Else
                For Each c As CheckBoxEx In chkAccessControls
                    c.Visible = True
                Next
            End If
        Else
            For Each c As CheckBoxEx In chkAccessControls
                c.Visible = False
            Next
            ' An unchecked target always saves 0.
            iAccess = 0
        End If

        ' Writes happen only inside a user event, and the login check runs before every save.
        If bUserChange Then
            'ログインチェック
            SecuritySettingForm2.LoginCheck()

            iRet = FZ_FormBase.FZ_FormBase.SetAccessControl(Config.loginUserName, Config.loginPassword, _accessControlId, iAccess)
            If iRet <> 0 Then Return False
        End If
        Return True
    End Function

    Private Sub chkAccessControl_CheckStateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkUg0.CheckStateChanged, chkUg1.CheckStateChanged, chkUg2.CheckStateChanged, chkUg3.CheckStateChanged, chkUg4.CheckStateChanged, chkUg5.CheckStateChanged, chkUg6.CheckStateChanged, chkUg7.CheckStateChanged, chkTarget.CheckStateChanged
        ' The flag is raised only for the duration of this call, so the shared routine knows to
        ' save.
        bUserChange = True
        If Not chkAccessControl_CheckedChanged(CType(sender, CheckBoxEx)) Then
            ' A failed save shows an error but leaves the checkboxes as the user set them.
            MessageDialog.Show(CType(Me.TopLevelControl, FZ_FormBase.FZ_FormBase).GetText("ResistrationError"), Me.Text)
        End If
        bUserChange = False
    End Sub

    ''' <summary>
    ''' ペイントイベント
    ''' </summary>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Protected Overrides Sub OnPaint(ByVal e As System.Windows.Forms.PaintEventArgs)
        Try
            MyBase.OnPaint(e)
            ' Without a parent there is no color to copy, so only the base painting is done.
            If Me.Parent Is Nothing Then
                Exit Sub
            End If
            ' Takes the parent's background on each paint, then draws a gray line along the bottom
            ' edge as a separator.
            BackColor = Parent.BackColor
            '下線を引く
            Using linePen As New Pen(Color.DarkGray, 0.75)
                e.Graphics.DrawLine(linePen, _
                        0, Height - 1, Width, Height - 1)
            End Using
        Catch ex As System.OutOfMemoryException
            ' Out-of-memory during painting is handed to the shared handler instead of
            ' propagating.
            SharedClass.ExceptionOutOfMemory(ex)
        End Try
    End Sub

End Class
