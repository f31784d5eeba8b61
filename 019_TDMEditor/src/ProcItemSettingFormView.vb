' Hosts a settings form chosen by the presenter's unit number and passes the presenter's update
' notifications and the form's Ok and Cancel results between them. OnUpdate tests bits of the
' update mask to initialize the view, refresh its values, or both. m_form stays Nothing until
' initialization creates a form, so value refreshes before then do nothing.
Imports AppFrameLib
Imports VariableManager
Imports ProcItemDialog

Public Class ProcItemSettingFormView
    Inherits ProcItemView

    Public Sub New()
        ' Starting as Nothing lets OnUpdate_value skip value updates that arrive before a form
        ' exists.
        m_form = Nothing

        ' この呼び出しは、Windows フォーム デザイナで必要です。
        InitializeComponent()

        ' InitializeComponent() 呼び出しの後で初期化を追加します。

    End Sub

    ''' <summary>
    ''' クライアントが表示管理すべき子ユニット．
    ''' </summary>
    Private WithEvents m_form As ProcItemSettingForm

    ''' <summary>
    ''' ユニット固有のPresener．
    ''' </summary>
    Private ReadOnly Property Presenter() As UnitPropertyPresenter2
        Get
            ' DirectCast throws InvalidCastException if the inherited presenter is of any other
            ' type.
            Return DirectCast(m_presenter, UnitPropertyPresenter2)
        End Get
    End Property

    Protected Overrides ReadOnly Property CreateParams() As System.Windows.Forms.CreateParams
        <System.Security.Permissions.SecurityPermission(System.Security.Permissions.SecurityAction.Demand, _
                                                        Flags:=System.Security.Permissions.SecurityPermissionFlag.UnmanagedCode)> _
        Get
            Dim cp As System.Windows.Forms.CreateParams = MyBase.CreateParams
            ' Keeps the base class style and ORs one extra class-style bit into it.
            cp.ClassStyle = cp.ClassStyle Or &H200
            Return cp
        End Get
    End Property ' CreateParams

    ''' <summary>
    ''' モデルの情報が更新された時のイベントハンドラ．
    ''' </summary>
    ''' <param name="type">更新の種類を示すマスクビット</param>
    Public Overloads Overrides Sub OnUpdate( _
      ByVal sender As Object, ByVal type As Integer)
        ' The two bits are tested separately, so one update can carry both; initialization then
        ' runs first and the new form gets the value refresh.
        If (type And 4096) <> 0 Then
            OnUpdate_Init()
        End If
        If (type And 2048) <> 0 Then
            OnUpdate_value()
        End If
    End Sub

    Private Sub OnUpdate_Init()
        Text = String.Format("{0}. {1}", Presenter.SetupUnitNo, Presenter.SetupUnitTitle)

        m_form = ProcItemUiFactory.CreateProcItemOwnForm(Presenter.SetupUnitNo)

        If m_form IsNot Nothing Then
            ' ClientSize is copied from the form's size before docking, so the view opens at that
            ' size; Fill then makes the form follow later resizes.
            ClientSize = m_form.Size
            m_form.Visible = True
            m_form.Dock = DockStyle.Fill

            Controls.Add(m_form)
        Else
            ' With no form for this unit number, an error dialog is shown and the edit is
            ' cancelled.
            MessageDialog.ShowMessageDialog(Me, _
                        MessageMgr.GetText("ErrorTitle"), _
                        MessageMgr.GetText("ErrorTitle"), _
                        MessageBoxButtons.OK, _
                        MessageBoxIcon.Error)
            Presenter.EndEditUnitCancel()
        End If
    End Sub

    Private Sub OnUpdate_value()
        If m_form IsNot Nothing Then
            m_form.ValueUpdatedProc()
        End If
    End Sub

    ''' <summary>
    ''' Because m_form is WithEvents, assigning a new form moves these Ok and Cancel handlers to it.
    ''' </summary>
    Private Sub m_form_Ok(ByVal sender As Object, ByVal e As EventArgs) Handles m_form.Ok
        Presenter.EndEditUnitOk()
    End Sub

    Private Sub m_form_Cancel(ByVal sender As Object, ByVal e As EventArgs) Handles m_form.Cancel
        Presenter.EndEditUnitCancel()
    End Sub
End Class
