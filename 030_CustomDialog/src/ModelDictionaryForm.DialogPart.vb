' Implements the dialog-part and custom-form contracts for this form. Its title, location, type
' and result properties are kept in fields. A window-message handler turns custom notifications
' into three actions: copying dialog data into the entity, copying parameter values into dialog
' data, or closing the form. Clicking the model image picks a cell in a grid, syncs the index and
' model list selections, and toggles the entry, edit and delete buttons.
Imports AppFrameLibXP
Imports FZ_FormBase
Imports FZ_PanDAFormXP
Imports FZ_CustomControl
Imports ProcItemForm
Imports System.Windows.Forms
Imports System.Drawing
Imports FZ_ParameterManager

Partial Public Class ModelDictionaryForm
    Inherits ProcItemForm.ProcItemForm
    Implements CustomDialog.ICustomForm

    '基本データ

#Region "IDialogPartをimplement(この例ではIDialogPartLoaderには未実装)"

    Public ReadOnly Property [Error]() As Boolean Implements FZ_FormBase.IDialogPart.[Error]
        Get
            Return err_Flag
        End Get
    End Property

    Public Property DialogType() As DialogType Implements FZ_FormBase.IDialogPart.DialogType
        Get
            Return m_dialogType
        End Get
        Set(ByVal value As DialogType)
            m_dialogType = value
        End Set
    End Property

    'サンプルにはないが実装する必要あり
    Public Property DataSetMode() As DataSetMode Implements IDialogPart.DataSetMode
        Get
            ' The getter always reports NoMeasureStop and the setter discards its value, so this
            ' mode cannot be changed from outside.
            Return CustomDialog.DataSetMode.NoMeasureStop
        End Get
        Set(ByVal value As DataSetMode)

        End Set
    End Property


    'パラメータの値をFormのプロパティに転送する場合は以下のように
    Private Sub SetDialogDataFromProperty(ByVal dataIdent As String)
        Dim objValue As Object = Nothing
        ' GetProperty fills objValue by reference. The value is forwarded only on NORMAL with a
        ' non-null result, so a failed lookup leaves the dialog data untouched.
        Dim ret As RetCode = MyBase.GetProperty(dataIdent, objValue)
        If ret = RetCode.NORMAL AndAlso Not objValue Is Nothing Then
            ret = Me.SetDialogData(Me.m_dialogID, dataIdent, objValue)
        End If
    End Sub

    Public Property DialogTitle() As String Implements IDialogPart.DialogTitle
        Get
            Return MyBase.Text
        End Get
        Set(ByVal value As String)
            m_dialogTitle = value
            ' The raw title stays in m_dialogTitle while the caption shows the localized text.
            ' Because the getter reads the caption, reading the title back returns the localized
            ' string, not the value that was set.
            MyBase.Text = Common.GetLocalizedText(m_dialogTitle)
        End Set
    End Property

    Public Property LocationX() As Integer Implements IDialogPart.LocationX
        Get
            Return m_locationX
        End Get
        Set(ByVal value As Integer)
            m_locationX = value
        End Set
    End Property

    Public Property LocationY() As Integer Implements IDialogPart.LocationY
        Get
            Return m_locationY
        End Get
        Set(ByVal value As Integer)
            m_locationY = value
        End Set
    End Property

#End Region

#Region "ICustomFormをimplement"

    Public Property CustomDialogResult() As Integer Implements ICustomForm.CustomDialogResult
        Get
            Return m_dialogResult
        End Get
        Set(ByVal value As Integer)
            m_dialogResult = value
        End Set
    End Property

#End Region

#Region "Property → EntityData"

    Private Sub DialogData_To_EntityData()
        'Entity更新中の再入を抑止する必要がある場合は以下のフラグで制御
        'Entity更新中にフォームクローズ等でこのメソッドが呼ばれる可能性があれば
        m_SuspendEvent = True
        LoadPartValue()
        'Entity更新により図面が変わっていればリサイズする必要がある
        ResizeDialog()
        m_SuspendEvent = False
    End Sub
#End Region

#Region "EntityData → Property"

    Private Sub EntityData_To_DialogData()
        '以下は設計時の処理ではなく実機動作時の処理
        If m_partsCtrl Is Nothing Then Return

        'EntityからDlgデータを更新する対象のParameterIdent一覧
        Dim lstIdent() As String = m_partsCtrl.GetFormPartsListString(0)
        '更新対象がある場合は以下でプロパティを更新
        If Not lstIdent Is Nothing AndAlso lstIdent.Length > 0 Then
            Dim ident As String
            ' Each ident returned by the parts control is copied from its parameter into the
            ' dialog data, one at a time.
            For Each ident In lstIdent
                SetDialogDataFromProperty(ident)
            Next
        End If
    End Sub

#End Region


    ''' <summary>
    ''' ダイアログイベント通知メッセージを処理する（WndProcをオーバーライド)
    ''' </summary>
    Protected Overrides Sub WndProc(ByRef m As System.Windows.Forms.Message)
        ' The base handler runs first, so normal form processing completes before the custom
        ' notification is dispatched.
        MyBase.WndProc(m)
        'WM_FZ_DLG_EVENT_NOTICE
        If m.Msg = &H8100 Then
            ' WParam -1 pushes dialog data to the entity, -2 pulls entity data into the dialog,
            ' and 0 closes the form. Any other value is ignored.
            Select Case m.WParam
                Case New IntPtr(-1)
                    DialogData_To_EntityData()
                Case New IntPtr(-2)
                    EntityData_To_DialogData()
                Case New IntPtr(0)
                    Me.Close()
            End Select
        End If
    End Sub

    Private Sub imgModel_DisplayUpdate(ByVal sender As Object, ByVal e As System.EventArgs) Handles imgModel.DisplayUpdate

    End Sub

    Private Sub imgModel_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles imgModel.MouseUp

        Dim x1, y1 As Integer


        Dim i, j As Integer

        ' The grid has 36 index rows of 5 model cells each. i \ 12 selects a 210-pixel column
        ' block and i Mod 12 selects a 38-pixel row. For example, i=13 and j=2 give
        ' x1=1*210+30+70=310 and y1=1*38+15=53.
        For i = 0 To 35
            For j = 0 To 4

                x1 = Math.Floor(i / 12) * 210 + 30 + j * 35
                y1 = (i Mod 12) * 38 + 15


                ' Each cell is a 32x32 hit box. The first matching cell wins and the method exits,
                ' so a click between cells changes nothing.
                If e.X >= x1 And e.X <= x1 + 32 And e.Y >= y1 And e.Y <= y1 + 32 Then

                    ' The old index and model selections are cleared before indexNo and modelNo
                    ' are overwritten.
                    listIndex.Items(indexNo).Focused = False
                    listIndex.Items(indexNo).Selected = False
                    listModel.Items(modelNo).Focused = False
                    listModel.Items(modelNo).Selected = False

                    modelNo = j

                    indexNo = i

                    ' The model list is reloaded for the new index before modelNo is selected, so
                    ' the selection lands on the refreshed items.
                    RefreshModelList(indexNo)

                    listModel.Items(modelNo).Focused = True
                    listModel.Items(modelNo).Selected = True
                    listModel.Focus()


                    listIndex.Items(indexNo).Focused = True
                    listIndex.Items(indexNo).Selected = True

                    ' A non-empty second column marks an occupied slot, which allows only edit and
                    ' delete. An empty slot allows only entry.
                    If listModel.Items(modelNo).SubItems(1).Text <> "" Then
                        btnEntry.Enabled = False
                        btnEdit.Enabled = True
                        btnDelete.Enabled = True
                    Else
                        btnEntry.Enabled = True
                        btnEdit.Enabled = False
                        btnDelete.Enabled = False
                    End If

                    ' Repaints the image so it reflects the new selection.
                    imgModel.Refresh()


                    Exit Sub
                End If
            Next
        Next
    End Sub
End Class
