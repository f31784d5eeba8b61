' Moves every figure of the checked figure groups by one common offset, entered in PointSetControl
' or dragged on imgMain, then writes the result back to the units or restores it. LoadUnitData
' parses each unit's figure data into FigureGroup objects kept in mAl, parallel to the rows of
' lstViewFigureGroupList. Move snapshots the groups and enters the moving state; each position
' change moves groups with UpdateFlg from mMovePoint to the new position. OK serializes and writes
' the updated groups, while Cancel or a failed write restores the snapshots and writes those.
' SetEnabled switches the controls between idle, moving and empty states.
Imports FZ_CustomControl

Public Class ChangeAllFigureLocateForm

    ''' <summary>
    ''' Holds one FigureGroup per row of lstViewFigureGroupList. Both are filled and cleared
    ''' together in LoadUnitData, so index i here and row i in the list view refer to the same
    ''' group; the Move, draw and check handlers rely on that pairing.
    ''' </summary>
    Private mAl As ArrayList

    Public Sub New()
        ' この呼び出しは、Windows フォーム デザイナで必要です。
        InitializeComponent()

        ' InitializeComponent() 呼び出しの後で初期化を追加します。
        mAl = New ArrayList
    End Sub

    '''<summary> Formのロード時処理 </summary>
    Private Sub ChangeAllFigureLocateForm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' An OutOfMemoryException during setup or the first load is passed to the shared handler
        ' and the form is closed; other exceptions are not caught here.
        Try
            '外観設定:
            Me.FormBorderStyle = Windows.Forms.FormBorderStyle.FixedSingle
            ' Captions are applied first. The figure groups for the current combo selection are
            ' then loaded, which also sets the initial enabled state.
            Init()

            LoadUnitData()

        Catch ex As System.OutOfMemoryException
            ' The inner Try swallows any failure of the handler or of Close, so the Load event
            ' does not rethrow from this path.
            Try
                Call FZ_CustomControl.SharedClass.ExceptionOutOfMemory(ex, True)
                Me.Close()
            Catch
            End Try
        End Try
    End Sub

    ''' <summary> 選択した画像が変換時 </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub cboPicture_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboSelectPicture.SelectedIndexChanged
        ' Changing the picture rebuilds mAl and the list from scratch, discarding the check states
        ' and snapshots of the previous selection.
        LoadUnitData()
    End Sub

    ''' <summary> 原点値が変更された時 </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub PointSetControl_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles PointSetControl.ValueChanged
        ' Only groups marked by UpdateFlg move. Each receives the previously applied position held
        ' in mMovePoint and the control's new position.
        For Each FigGroup As FigureGroup In mAl
            If FigGroup.UpdateFlg = True Then
                FigGroup.MoveFigure(mMovePoint, PointSetControl.Position)
            End If
        Next

        ' Storing the position just applied means the next ValueChanged passes this value as
        ' FromPoint. SetEnabled and RollBackData reset this field and the control to zero
        ' together, keeping them in step.
        mMovePoint = PointSetControl.Position

        imgMain.Refresh()
    End Sub

    ''' <summary> 移動ボタンが押された時 </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub btnMove_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMove.Click
        ' Relies on mAl and the list rows being parallel: the check state of row i decides whether
        ' group i takes part in the move.
        For i As Integer = 0 To mAl.Count - 1
            Dim ListItem As System.Windows.Forms.ListViewItem = lstViewFigureGroupList.Items(i)
            Dim FigGroup As FigureGroup = mAl(i)

            ' ItemCheck already set this when the box was toggled; it is copied again so the flags
            ' match the final check states before the snapshot.
            FigGroup.UpdateFlg = ListItem.Checked

            ' The snapshot is taken for every group, checked or not, and is what RollBackData
            ' later restores. SetEnabled(1) then zeroes mMovePoint and the position control, so
            ' the offset is measured from the state just saved.
            FigGroup.BackUpFigures()
        Next

        '画面のEnabled設定
        SetEnabled(1)
    End Sub

    ''' <summary> OKボタンが押された時 </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        ' One-element placeholder; GetFigureData takes it ByRef and ReDims it to the exact size of
        ' each group's packed data.
        Dim FigData(0) As Integer
        For Each FigGroup As FigureGroup In mAl
            If FigGroup.UpdateFlg = False Then
                Continue For
            End If
            ' Serializes the group's current, already moved figures into the packed form that
            ' SetUnitFigure receives.
            FigGroup.GetFigureData(FigData)

            ' Any return value other than 0 is treated as a failed write.
            Dim Ret As Integer = FZ_FormBase.FZ_FormBase.SetUnitFigure(FigGroup.UnitNo, FigGroup.FigureGroupNo, FigData)
            If Ret.Equals(0) = False Then
                Dim Title As String = Me.GetText("ErrorTitle")
                Dim Msg As String = Me.GetText("ErrorFailedExec6")
                FZ_SharedClass.ShowMsg(Title, Msg, ConfirmForm.BUTTON_TYPE.OK, False)

                ' RollBackData restores and rewrites every group with UpdateFlg set, so groups
                ' written successfully earlier in this loop are reverted too.
                RollBackData()
                ' Leaving here skips SetEnabled(0), so the form stays in the moving state with OK
                ' and Cancel still enabled.
                Exit Sub
            End If
        Next

        '画面のEnabled設定
        SetEnabled(0)
        ' After every updated group has been written, the form returns to the idle state and the
        ' offset is cleared.
        lstViewFigureGroupList.Focus()
    End Sub

    ''' <summary> キャンセルボタンが押された時 </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        ' Restores the snapshot taken by Move and rewrites it to each updated unit before the form
        ' returns to idle.
        RollBackData()

        '画面のEnabled設定
        SetEnabled(0)
        lstViewFigureGroupList.Focus()
    End Sub

    ''' <summary> Cloaseボタンが押された時 </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    ''' <summary> ヘルプボタンが押された時 </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub btnHelp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnHelp.Click
        Call Me.OpenTextData("FZ-PanDASupport")
        Dim HelpText As String = Me.GetText("HelpFigureAllMove")
        Call FZ_FormBase.FZ_FormBase.ShowHelp(HelpText)
    End Sub

    ''' <summary>
    ''' Position last applied to the figures. It is set to PointSetControl's position after each
    ''' ValueChanged and reset to (0,0) together with the control.
    ''' </summary>
    Private mMovePoint As Point

    ''' <summary> マウスDOWN時処理 </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub imgMain_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles imgMain.MouseDown
        ' Ignores presses while hidden or disabled; imgMain itself is enabled only in the moving
        ' state set by SetEnabled(1).
        If Me.Visible = False Then Exit Sub
        If Me.Enabled = False Then Exit Sub

        '移動開始
        PanelClickPoint = imgMain.GetLawPoint(e.X, e.Y)
        ' Setting the flag lets MouseMove turn further motion into position changes until the
        ' button is released.
        Panel_Mouse_Down = True

        '移動している立面図を再描画する
        imgMain.Refresh()
    End Sub

    ''' <summary> マウスMOVE時処理：移動中の立面図の残像を消すために再描画する </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub imgMain_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles imgMain.MouseMove
        ' Only motion between a press and a release counts; hovering changes nothing.
        If Panel_Mouse_Down = True Then
            'マウスの移動量を算出（表示倍率を考慮）
            Dim NewPanelClickPoint As Point = imgMain.GetLawPoint(e.X, e.Y)

            ' The drag changes the position control, not the figures; the figures are moved only
            ' by PointSetControl_ValueChanged. Example: a press at (100,50) and a move to (104,47)
            ' add 4 to X and -3 to Y. The new point then becomes the base, so the next event adds
            ' only its own step.
            Me.PointSetControl.PositionX += (NewPanelClickPoint.X - PanelClickPoint.X)
            Me.PointSetControl.PositionY += (NewPanelClickPoint.Y - PanelClickPoint.Y)

            'クリック開始位置の更新
            PanelClickPoint = NewPanelClickPoint
        End If
    End Sub

    '''<summary> マウスUP時処理：移動が完了したため、描画を移動後の図に更新する </summary>
    Private Sub imgMain_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles imgMain.MouseUp
        '移動終了
        Panel_Mouse_Down = False

        '最終的なマウスの移動量を算出（表示倍率を考慮）
        Dim NewPanelClickPoint As Point = imgMain.GetLawPoint(e.X, e.Y)

        ' Applies the step left between the last MouseMove point and the release point, so the
        ' final offset matches where the button came up.
        Me.PointSetControl.PositionX += (NewPanelClickPoint.X - PanelClickPoint.X)
        Me.PointSetControl.PositionY += (NewPanelClickPoint.Y - PanelClickPoint.Y)

        'クリック開始位置の更新
        PanelClickPoint = NewPanelClickPoint
    End Sub

    ''' <summary> 画像表示時処理：図形描画  </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub imgMain_DisplayUpdate(ByVal sender As Object, ByVal e As System.EventArgs) Handles imgMain.DisplayUpdate
        ' Nothing is drawn while the form is hidden.
        If Me.Visible = False Then Exit Sub

        Dim Figure As Figure
        ' Walks the list rows and takes the group at the same index from mAl. Groups without
        ' UpdateFlg are not drawn. Because ItemCheck sets the flag, checking an item shows its
        ' figures before Move is pressed.
        For i As Integer = 0 To lstViewFigureGroupList.Items.Count - 1
            Dim Group As FigureGroup = CType(mAl(i), FigureGroup)
            If Group.UpdateFlg Then
                For j As Integer = 0 To Group.FigureCount - 1
                    ' The figures of the selected row are drawn with width 2 and all others with
                    ' width 1; the width is set on each figure before it is drawn.
                    Select Case lstViewFigureGroupList.Items(i).Selected
                        Case True
                            Figure = CType(Group(j), Figure)
                            Figure.Width = 2
                            imgMain.DrawFigure(Figure)
                        Case False
                            Figure = CType(Group(j), Figure)
                            Figure.Width = 1
                            imgMain.DrawFigure(Figure)
                    End Select
                Next
            End If
        Next
    End Sub

    ''' <summary> チェック状態が変更された時 </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    Private Sub lstViewFigureGroupList_ItemCheck(ByVal sender As Object, ByVal e As System.Windows.Forms.ItemCheckEventArgs) Handles lstViewFigureGroupList.ItemCheck
        ' ChangeIndex -1 marks a call without event data, such as the one from SetEnabled(0). In
        ' that case only the list's current check states are consulted.
        Dim ChangeIndex As Integer = -1
        Dim ChangeCheckState As CheckState = CheckState.Unchecked
        If Not e Is Nothing Then
            ' CheckState converts to 0 for Unchecked, 1 for Checked and 2 for Indeterminate, so
            ' CBool below gives False only for Unchecked.
            Dim newCheckValue As Integer = CType(e.NewValue, Integer)

            ' e.Index addresses the parallel group in mAl.
            Dim FigGroup As FigureGroup = CType(mAl(e.Index), FigureGroup)
            FigGroup.UpdateFlg = CBool(newCheckValue)

            ' ItemCheck is raised before the list view changes the item's Checked value, so the
            ' pending state for this row must come from the event.
            ChangeIndex = e.Index
            ChangeCheckState = e.NewValue
        End If


        ' Decides whether any row will be checked once this change lands: the changed row counts
        ' by its new state and all others by Checked. Example: rows 0 and 2 checked and row 2
        ' being unchecked, row 0 is found and Move stays enabled. With only row 2 checked, the
        ' scan finds nothing and Move is disabled.
        Dim ExistCheck As Boolean = False
        For i As Integer = 0 To lstViewFigureGroupList.Items.Count - 1
            If ChangeIndex = i Then
                If ChangeCheckState = CheckState.Checked Then
                    ExistCheck = True
                    Exit For
                Else
                    Continue For
                End If
            End If

            If lstViewFigureGroupList.Items(i).Checked = True Then
                ExistCheck = True
                Exit For
            End If
        Next

        ' Move is enabled only while at least one row is checked, or is about to be.
        Me.btnMove.Enabled = ExistCheck
        ' Redraws so a newly checked or unchecked group appears or disappears at once.
        imgMain.Refresh()
    End Sub

    ''' <summary> 選択項目が変更された時 </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    Private Sub lstViewFigureGroupList_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lstViewFigureGroupList.SelectedIndexChanged
        ' Redraws so the width-2 highlight follows the new selection.
        imgMain.Refresh()
    End Sub

#Region " 初期処理 "
    ''' <summary> 初期処理 </summary>
    Private Sub Init()
        ' Opens the text data that the GetText calls below read their captions from, so it must
        ' come first.
        Call Me.OpenTextData("FZ-PanDASupport")
        Me.Text = GetText("ChangeDomainTitle")

        Me.lblSelectPicture.Text = GetText("ChangeDomainLabelCombo")
        Me.lblFigureGroupList.Text = GetText("ChangeDomainLabelListView")
        Me.btnMove.Text = GetText("ChangeDomainButtonMove")
        Me.btnOK.Text = GetText("MenuOK")
        Me.btnCancel.Text = GetText("MenuCancel")
        Me.btnClose.Text = GetText("MenuClose")

        ' Columns 1 and 2 hold the unit and group texts that LoadUnitData adds; each row puts an
        ' empty string in column 0.
        Me.lstViewFigureGroupList.Columns(1).Text = GetText("ChangeDomainListViewUnit")
        Me.lstViewFigureGroupList.Columns(2).Text = GetText("ChangeDomainListViewFigureGroup")
    End Sub

#End Region

    ''' <summary>
    ''' 指定パラメータにより、画面をEnabled設定する  
    ''' </summary>
    ''' <param name="iFlg">制御フラグ（0:コンボ、リスト以外Enable False, 1:すべてEnable True  2:すべてDisabled </param>
    ''' <remarks></remarks>
    Private Sub SetEnabled(ByVal iFlg As Integer)
        ' Three states: 0 is idle with groups loaded, 1 is moving, 2 means no groups to show. Any
        ' other value changes no control but still resets the offset below.
        Select Case iFlg
            Case 0   ' 何もいない状態
                Me.cboSelectPicture.Enabled = True
                Me.lstViewFigureGroupList.Enabled = True
                Me.imgMain.Enabled = False
                ' Rather than enabling Move directly, idle mode reruns the check scan without
                ' event data, so Move is enabled only if some row is checked.
                lstViewFigureGroupList_ItemCheck(Nothing, Nothing)
                Me.btnOK.Enabled = False
                Me.btnCancel.Enabled = False
                Me.btnClose.Enabled = True
                PointSetControl.Enabled = False

            ' While moving, the picture combo and the list are locked, so mAl cannot be rebuilt
            ' and flags cannot change; only drags, typed positions, OK and Cancel remain.
            Case 1   ' 移動中
                Me.cboSelectPicture.Enabled = False
                Me.lstViewFigureGroupList.Enabled = False
                Me.imgMain.Enabled = True
                Me.btnMove.Enabled = False
                Me.btnOK.Enabled = True
                Me.btnCancel.Enabled = True
                Me.btnClose.Enabled = False
                PointSetControl.Enabled = True

            ' Used when the selected picture yields no groups; the combo stays usable so another
            ' picture can be chosen.
            Case 2    ' すべてEnabled False
                Me.cboSelectPicture.Enabled = True
                Me.lstViewFigureGroupList.Enabled = False
                Me.imgMain.Enabled = False
                Me.btnMove.Enabled = False
                Me.btnOK.Enabled = False
                Me.btnCancel.Enabled = False
                Me.btnClose.Enabled = True
                PointSetControl.Enabled = False
        End Select

        ' Every state change starts from a zero offset, keeping mMovePoint equal to the control so
        ' the first ValueChanged after Move measures from (0,0).
        mMovePoint.X = 0    '移動位置をクリア
        mMovePoint.Y = 0
        PointSetControl.PositionX = 0.0
        PointSetControl.PositionY = 0.0
    End Sub

    ''' <summary> 選択された画像の図形データを読み込む </summary>
    ''' <remarks></remarks>
    Private Sub LoadUnitData()
        ' Same placeholder pattern as btnOK_Click; GetUnitFigure fills it for each figure group.
        Dim FigData(0) As Integer
        Dim ItemIdent As String = String.Empty
        Dim FigInfo As Integer

        'リストビュークリア
        mAl.Clear()
        ' Both collections are cleared together so the index pairing used elsewhere holds.
        lstViewFigureGroupList.Items.Clear()

        imgMain.subNo = 0
        ' The image shows unit ItemNo + 1, the same unit that the scan below starts from.
        imgMain.unitNo = cboSelectPicture.ItemNo + 1

        'リストビュー作成
        For UnitNo As Integer = cboSelectPicture.ItemNo + 1 To FZ_FormBase.FZ_FormBase.GetUnitCount() - 1
            ' Units are scanned upward from the selected picture's unit until one whose unit type
            ' is 1 or 2 ends the loop. Groups from every unit visited are listed.
            Dim UnitTitle As String = FZ_FormBase.FZ_FormBase.GetUnitTitle(UnitNo)

            ItemIdent = FZ_FormBase.FZ_FormBase.GetUnitItemIdent(UnitNo)
            ' The handle is closed right after "FigureInfo" is read; only the returned string is
            ' used afterwards.
            Dim hTextData As IntPtr = FZ_FormBase.FZ_FormBase.OpenTextData(ItemIdent, 0)

            '１ユニットあたりの図形エリアの全てのデータを取得する
            Dim ret As String = FZ_FormBase.FZ_FormBase.GetText(hTextData, "FigureInfo")
            FZ_FormBase.FZ_FormBase.CloseTextData(hTextData) ' メモリの開放

            'データの定形張を行う
            Dim aryData As String() = ret.Split(";")
            Dim Figure As String
            Dim FigureInstance As String

            '図形が存在するかのLoop
            For i As Integer = 0 To aryData.Length - 1
                ' Entries without a space, such as the empty piece after a trailing ";", are
                ' skipped. Example: for "box 2", LastIndexOf(" ") is 3, so the figure number is
                ' "2" and the kind is "box"; in "box area 2" the kind keeps its inner space.
                If aryData(i).Split(" ").Length >= 2 Then
                    '図形No
                    Figure = aryData(i).Substring(aryData(i).LastIndexOf(" ") + 1)

                    '図形の種類（ex:line,box ....）          
                    FigureInstance = aryData(i).Substring(0, aryData(i).LastIndexOf(" "))

                    '図形の動作のLogic
                    FZ_FormBase.FZ_FormBase.GetUnitFigure(UnitNo, CInt(Figure), FigInfo, FigData)
                    ' The constructor parses FigData at once; data that fails to parse leaves the
                    ' group with no figures.
                    Dim FigureGroup As New FigureGroup(UnitNo, UnitTitle, CInt(Figure), FigureInstance, FigData)

                    '一つでもAddされると、画面に図形を表示
                    If FigureGroup.FigureCount > 0 Then
                        ' Groups that parsed to zero figures are neither stored nor listed, so
                        ' every row has at least one figure to draw.
                        mAl.Add(FigureGroup)
                        ' The first subitem is empty, and the unit and group texts land in columns
                        ' 1 and 2 in "number:name" form.
                        lstViewFigureGroupList.Items.Add(New ListViewItem(New String() {String.Empty, FigureGroup.UnitInfo, FigureGroup.FigureGroupInfo}))
                    End If
                End If
            Next

            ' ユニットが画像の場合ループを抜ける
            Dim UnitInfo As Integer = FZ_FormBase.FZ_FormBase.GetUnitInfo(UnitNo, FZ_FormBase.FZ_FormBase.UnitInfoKind.UnitType)
            ' The unit type is read once for each comparison. A type of 1 or 2 ends the scan after
            ' this unit's groups have been added.
            If UnitInfo.Equals(1) OrElse _
                FZ_FormBase.FZ_FormBase.GetUnitInfo(UnitNo, FZ_FormBase.FZ_FormBase.UnitInfoKind.UnitType).Equals(2) Then
                imgMain.Refresh()
                Exit For
            End If
        Next
        ' With no groups, mode 2 disables the list and Move. Otherwise idle mode enables Move only
        ' if a row is checked, and rows added by this reload start unchecked.
        If lstViewFigureGroupList.Items.Count > 0 Then
            SetEnabled(0)
        Else
            SetEnabled(2)
        End If

        imgMain.Refresh()
    End Sub

    ''' <summary>
    ''' 変更した場合、系イを全部戻す  
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub RollBackData()
        ' The offset is zeroed first so the position control and mMovePoint agree with the
        ' restored figures.
        Dim FigData(0) As Integer
        Dim WriteFailed As Boolean = False
        mMovePoint.X = 0    '移動位置をクリア
        mMovePoint.Y = 0
        PointSetControl.PositionX = 0.0
        PointSetControl.PositionY = 0.0
        ' Groups without UpdateFlg were not moved and are not rewritten.
        For Each FigGroup As FigureGroup In mAl
            If FigGroup.UpdateFlg = False Then
                Continue For
            End If

            ' Rebuilds the live figures from the snapshot taken when Move was pressed.
            FigGroup.RollBackFigures()

            'データセット(DB用)
            FigGroup.GetFigureData(FigData)
            ' The restored figures are written back to the unit. A failed write is reported
            ' once after the loop.
            If FZ_FormBase.FZ_FormBase.SetUnitFigure(FigGroup.UnitNo, FigGroup.FigureGroupNo, FigData).Equals(0) = False Then
                WriteFailed = True
            End If
        Next

        ' Redraws the restored figures before any error message is shown.
        imgMain.Refresh()

        If WriteFailed Then
            FZ_SharedClass.ShowMsg(Me.GetText("ErrorTitle"), Me.GetText("ErrorFailedExec6"), ConfirmForm.BUTTON_TYPE.OK, False)
        End If
    End Sub

#Region " 内部クラス:図形(エリア)を構成する図形要素を保持するクラス "
    ''' <summary> 1つの図形(エリア)に含まれる図形要素を保持するクラス </summary>
    ''' <remarks></remarks>
    Private Class FigureGroup
        ''' <summary> ユニット番号 </summary>
        Private mUnitNo As Integer

        ''' <summary> ユニット名称 </summary>
        Private mUnitName As String

        ''' <summary> 図形グループ番号 </summary>
        Private mFigureGroupNo As Integer

        ''' <summary> 図形グループ名称 </summary>
        Private mFigureGroupName As String

        ''' <summary> 更新Flg </summary>
        Private mUpdateFlg As Boolean

        ''' <summary> 図形群 </summary>
        Private mFigures As New FigureList

        ''' <summary> 図形群保存用 </summary>
        Private mFiguresBK As New FigureList 'クラス内部状態保存用.

        ''' <summary> 線幅入力モード </summary>
        Private line_arrow_mode As Boolean = False  '(暫定) ユーザーの操作で決定する

        ''' <summary> コンストラクタ </summary>
        ''' <param name="UnitNo">ユニットNo</param>
        ''' <param name="UnitName">ユニット名称</param>
        ''' <param name="FigureGroupNo">図形グループNo</param>
        ''' <param name="FigureGroupName">図形グループ名称</param>
        ''' <param name="Figures">図形情報配列</param>
        ''' <remarks></remarks>
        Public Sub New(ByVal UnitNo As Integer, ByVal UnitName As String, ByVal FigureGroupNo As Integer, ByVal FigureGroupName As String, _
                        ByVal Figures As Integer())
            ' FigureGroup holds one unit's figure group: numbers and names for the list text, the
            ' live figures in mFigures, a snapshot in mFiguresBK for rollback, and UpdateFlg to
            ' mark whether it takes part in the move. Parsing happens in the constructor, so
            ' FigureCount is known before LoadUnitData decides whether to keep the group.
            mUnitNo = UnitNo
            mUnitName = UnitName
            mFigureGroupNo = FigureGroupNo
            mFigureGroupName = FigureGroupName
            SetFigureData(Figures)
        End Sub

        ''' <summary> 図形情報から図形を構成する図形要素を生成する </summary>
        ''' <param name="figdata">図形情報配列</param>
        ''' <remarks></remarks>
        Public Sub SetFigureData(ByVal figdata As Integer())
            ' Packed format: word 0 holds the byte size in its low 16 bits and the figure count in
            ' its high 16 bits. Each figure starts with a word holding the type in its low 16 bits
            ' and the mode in its high 16 bits, followed by that type's value words, e.g. 2 for a
            ' cross, 4 for a box, 1 + 2 × points for a polygon.
            Dim idx As Integer = 0
            Dim wfigdata As Integer
            Dim nfigs As Integer
            Dim figtype As Integer
            Dim figdatasize As Integer
            Dim i As Integer
            Dim fig As Figure

            ' Clearing first means a parse failure never leaves figures from an earlier call.
            mFigures.Clear()

            Try
                ' Example: a header of 131108 = 2 × 65536 + 36 announces two figures and 36 bytes.
                wfigdata = figdata(idx) : idx = idx + 1
                figdatasize = wfigdata And &HFFFF
                nfigs = (wfigdata / 65536) And &HFFFF
                For i = 0 To nfigs - 1
                    fig = New Figure
                    wfigdata = figdata(idx) : idx = idx + 1
                    figtype = wfigdata And &HFFFF
                    fig.type = figtype
                    fig.mode = (wfigdata / 65536) And &HFFFF

                    Select Case fig.type
                        Case FIG_TYPE.FT_CROSS
                            fig.Cross.x = figdata(idx) : idx = idx + 1
                            fig.Cross.y = figdata(idx) : idx = idx + 1

                        Case FIG_TYPE.FT_BOX
                            fig.Box.x1 = figdata(idx) : idx = idx + 1
                            fig.Box.y1 = figdata(idx) : idx = idx + 1
                            fig.Box.x2 = figdata(idx) : idx = idx + 1
                            fig.Box.y2 = figdata(idx) : idx = idx + 1

                        Case FIG_TYPE.FT_LINE
                            fig.Line.x1 = figdata(idx) : idx = idx + 1
                            fig.Line.y1 = figdata(idx) : idx = idx + 1
                            fig.Line.x2 = figdata(idx) : idx = idx + 1
                            fig.Line.y2 = figdata(idx) : idx = idx + 1
                            ' line_arrow_mode is never changed in the shown code, so every parsed
                            ' line and wide line gets arrow set to False.
                            fig.Line.arrow = line_arrow_mode

                        Case FIG_TYPE.FT_LINEW
                            fig.LineW.x1 = figdata(idx) : idx = idx + 1
                            fig.LineW.y1 = figdata(idx) : idx = idx + 1
                            fig.LineW.x2 = figdata(idx) : idx = idx + 1
                            fig.LineW.y2 = figdata(idx) : idx = idx + 1
                            fig.LineW.w = figdata(idx) : idx = idx + 1
                            fig.LineW.arrow = line_arrow_mode

                        Case FIG_TYPE.FT_ELLIPSE
                            fig.Ellipse.cx = figdata(idx) : idx = idx + 1
                            fig.Ellipse.cy = figdata(idx) : idx = idx + 1
                            fig.Ellipse.rx = figdata(idx) : idx = idx + 1
                            fig.Ellipse.ry = figdata(idx) : idx = idx + 1

                        Case FIG_TYPE.FT_CIRCLE
                            fig.Circle.cx = figdata(idx) : idx = idx + 1
                            fig.Circle.cy = figdata(idx) : idx = idx + 1
                            fig.Circle.r = figdata(idx) : idx = idx + 1

                        Case FIG_TYPE.FT_CIRCLEW
                            fig.CircleW.cx = figdata(idx) : idx = idx + 1
                            fig.CircleW.cy = figdata(idx) : idx = idx + 1
                            fig.CircleW.r = figdata(idx) : idx = idx + 1
                            fig.CircleW.w = figdata(idx) : idx = idx + 1

                        Case FIG_TYPE.FT_ARC
                            fig.Arc.cx = figdata(idx) : idx = idx + 1
                            fig.Arc.cy = figdata(idx) : idx = idx + 1
                            fig.Arc.r = figdata(idx) : idx = idx + 1
                            fig.Arc.start_th = figdata(idx) : idx = idx + 1
                            fig.Arc.end_th = figdata(idx) : idx = idx + 1

                        Case FIG_TYPE.FT_ARCW
                            fig.ArcW.cx = figdata(idx) : idx = idx + 1
                            fig.ArcW.cy = figdata(idx) : idx = idx + 1
                            fig.ArcW.r = figdata(idx) : idx = idx + 1
                            fig.ArcW.start_th = figdata(idx) : idx = idx + 1
                            fig.ArcW.end_th = figdata(idx) : idx = idx + 1
                            fig.ArcW.w = figdata(idx) : idx = idx + 1

                            fig.RefreshArcMidHandle()

                        Case FIG_TYPE.FT_POLYGON
                            ' The point count comes first and is followed by that many x,y pairs.
                            fig.Polygon.PCount = figdata(idx) : idx = idx + 1
                            For j As Integer = 0 To fig.Polygon.PCount - 1
                                fig.Polygon.x(j) = figdata(idx) : idx = idx + 1
                                fig.Polygon.y(j) = figdata(idx) : idx = idx + 1
                            Next
                    End Select
                    ' Figures of type FT_NOTHING consume their header word but are not kept.
                    If Not fig.type = FIG_TYPE.FT_NOTHING Then
                        mFigures.Add(fig)
                    End If
                Next
                ' Each word is 4 bytes, so the header's size must equal the words read × 4.
                ' Example: the header plus a cross (3 words) and a box (5 words) give idx 9, which
                ' matches 36 bytes; any other total throws.
                If Not figdatasize = idx * 4 Then
                    ' データサイズが異なっている
                    Throw New Exception("DataSizeError")
                End If

            Catch ex As Exception
                ' Any failure empties the group, including a read past the end of a short array or
                ' a size mismatch, and LoadUnitData then drops it.
                mFigures.Clear()
            End Try
        End Sub

        ''' <summary>
        ''' Inverse of SetFigureData. A first pass counts the words each type needs so the array can
        ''' be sized exactly; a second pass fills it in the same layout that SetFigureData reads.
        ''' </summary>
        Public Sub GetFigureData(ByRef figdata As Integer())
            Dim idx As Integer = 0
            Dim codec As Integer
            Dim i As Integer
            Dim j As Integer
            Dim nfig As Figure

            'データサイズを算出
            codec = 1   ' データサイズヘッダ
            ' Each figure adds one word for its type and mode plus its value words below; a type
            ' not listed adds only that one word.
            For i = 0 To mFigures.Count() - 1
                codec += 1  ' 図形種別、描画モード
                nfig = mFigures.Item(i)
                Select Case nfig.type
                    Case FIG_TYPE.FT_CROSS
                        codec += 2
                    Case FIG_TYPE.FT_BOX
                        codec += 4
                    Case FIG_TYPE.FT_LINE
                        codec += 4
                    Case FIG_TYPE.FT_LINEW
                        codec += 5
                    Case FIG_TYPE.FT_ELLIPSE
                        codec += 4
                    Case FIG_TYPE.FT_CIRCLE
                        codec += 3
                    Case FIG_TYPE.FT_CIRCLEW
                        codec += 4
                    Case FIG_TYPE.FT_ARC
                        codec += 5
                    Case FIG_TYPE.FT_ARCW
                        codec += 6
                    Case FIG_TYPE.FT_POLYGON
                        ' A polygon needs its count word plus one x and one y per point, e.g. 4
                        ' points give 9 words.
                        codec += mFigures.Item(i).Polygon.PCount * 2 + 1
                End Select
            Next

            ' For an empty group codec stays 1, giving a single header word of 4 (zero figures, 4
            ' bytes).
            ReDim figdata(codec - 1)

            'データセット
            idx = 0
            ' Example: a cross and a box give codec 1 + 3 + 5 = 9, so the header is 2 × 65536 + 9
            ' × 4 = 131108.
            figdata(idx) = mFigures.Count() * 65536 + codec * 4
            idx += 1
            For i = 0 To mFigures.Count() - 1
                ' Mode goes into the high 16 bits and type into the low 16 bits, the split that
                ' SetFigureData reverses.
                figdata(idx) = CInt(mFigures.Item(i).mode) * 65536 + CInt(mFigures.Item(i).type)
                idx += 1
                Select Case mFigures.Item(i).type
                    Case FIG_TYPE.FT_CROSS
                        figdata(idx) = mFigures.Item(i).Cross.x
                        idx += 1
                        figdata(idx) = mFigures.Item(i).Cross.y
                        idx += 1

                    Case FIG_TYPE.FT_BOX
                        figdata(idx) = mFigures.Item(i).Box.x1
                        idx += 1
                        figdata(idx) = mFigures.Item(i).Box.y1
                        idx += 1
                        figdata(idx) = mFigures.Item(i).Box.x2
                        idx += 1
                        figdata(idx) = mFigures.Item(i).Box.y2
                        idx += 1

                    Case FIG_TYPE.FT_LINE
                        figdata(idx) = mFigures.Item(i).Line.x1
                        idx += 1
                        figdata(idx) = mFigures.Item(i).Line.y1
                        idx += 1
                        figdata(idx) = mFigures.Item(i).Line.x2
                        idx += 1
                        figdata(idx) = mFigures.Item(i).Line.y2
                        idx += 1

                    Case FIG_TYPE.FT_LINEW
                        figdata(idx) = mFigures.Item(i).LineW.x1
                        idx += 1
                        figdata(idx) = mFigures.Item(i).LineW.y1
                        idx += 1
                        figdata(idx) = mFigures.Item(i).LineW.x2
                        idx += 1
                        figdata(idx) = mFigures.Item(i).LineW.y2
                        idx += 1
                        figdata(idx) = mFigures.Item(i).LineW.w
                        idx += 1

                    Case FIG_TYPE.FT_ELLIPSE
                        figdata(idx) = mFigures.Item(i).Ellipse.cx
                        idx += 1
                        figdata(idx) = mFigures.Item(i).Ellipse.cy
                        idx += 1
                        figdata(idx) = mFigures.Item(i).Ellipse.rx
                        idx += 1
                        figdata(idx) = mFigures.Item(i).Ellipse.ry
                        idx += 1

                    Case FIG_TYPE.FT_CIRCLE
                        figdata(idx) = mFigures.Item(i).Circle.cx
                        idx += 1
                        figdata(idx) = mFigures.Item(i).Circle.cy
                        idx += 1
                        figdata(idx) = mFigures.Item(i).Circle.r
                        idx += 1

                    Case FIG_TYPE.FT_CIRCLEW
                        figdata(idx) = mFigures.Item(i).CircleW.cx
                        idx += 1
                        figdata(idx) = mFigures.Item(i).CircleW.cy
                        idx += 1
                        figdata(idx) = mFigures.Item(i).CircleW.r
                        idx += 1
                        figdata(idx) = mFigures.Item(i).CircleW.w
                        idx += 1

                    Case FIG_TYPE.FT_ARC
                        figdata(idx) = mFigures.Item(i).Arc.cx
                        idx += 1
                        figdata(idx) = mFigures.Item(i).Arc.cy
                        idx += 1
                        figdata(idx) = mFigures.Item(i).Arc.r
                        idx += 1
                        figdata(idx) = mFigures.Item(i).Arc.start_th
                        idx += 1
                        figdata(idx) = mFigures.Item(i).Arc.end_th
                        idx += 1

                    Case FIG_TYPE.FT_ARCW
                        figdata(idx) = mFigures.Item(i).ArcW.cx
                        idx += 1
                        figdata(idx) = mFigures.Item(i).ArcW.cy
                        idx += 1
                        figdata(idx) = mFigures.Item(i).ArcW.r
                        idx += 1
                        figdata(idx) = mFigures.Item(i).ArcW.start_th
                        idx += 1
                        figdata(idx) = mFigures.Item(i).ArcW.end_th
                        idx += 1
                        figdata(idx) = mFigures.Item(i).ArcW.w
                        idx += 1

                    Case FIG_TYPE.FT_POLYGON
                        figdata(idx) = mFigures.Item(i).Polygon.PCount
                        idx += 1
                        For j = 0 To mFigures.Item(i).Polygon.PCount - 1
                            figdata(idx) = mFigures.Item(i).Polygon.x(j)
                            idx += 1
                            figdata(idx) = mFigures.Item(i).Polygon.y(j)
                            idx += 1
                        Next
                End Select
            Next

        End Sub

        '''<summary>
        '''Optimise Ver.
        '''図形改変操作:座標移動
        '''</summary>
        '''<param name="FromPoint">移動前の座標(変更前の元となっている座標値)</param>
        '''<param name="DestPoint">移動後の座標(画面上で移動している座標値)</param>
        '''<remarks></remarks>
        Public Sub MoveFigure(ByVal FromPoint As Point, ByVal DestPoint As Point)
            ' Passes the same pair of points to every figure; how each figure applies them is
            ' decided by Figure.MoveFigure2.
            For i As Integer = 0 To mFigures.Count() - 1
                mFigures.Item(i).MoveFigure2(FromPoint, DestPoint)
            Next
        End Sub

        ''' <summary> 図形改変操作:状態記録 </summary>
        Public Sub BackUpFigures()
            ' Replaces the previous snapshot, storing clones rather than the live figure objects.
            mFiguresBK.Clear()
            For i As Integer = 0 To mFigures.Count - 1
                mFiguresBK.Add(mFigures.Item(i).Clone())
            Next
        End Sub

        ''' <summary> 図形改変操作:状態を戻す </summary>
        Public Sub RollBackFigures()
            ' Fills the live list with fresh clones, so the snapshot entries themselves are never
            ' handed to mFigures and the same snapshot can be restored again.
            mFigures.Clear()
            For i As Integer = 0 To mFiguresBK.Count - 1
                mFigures.Add(mFiguresBK.Item(i).Clone())
            Next
        End Sub

        Public ReadOnly Property UnitNo() As Integer
            Get
                Return mUnitNo
            End Get
        End Property

        ''' <summary>
        ''' Row text in "number:name" form; e.g. unit 3 named Input gives "3:Input".
        ''' </summary>
        Public ReadOnly Property UnitInfo() As String
            Get
                Return String.Format("{0}:{1}", mUnitNo, mUnitName)
            End Get
        End Property

        Public ReadOnly Property FigureGroupNo() As Integer
            Get
                Return mFigureGroupNo
            End Get
        End Property

        ''' <summary>
        ''' Same "number:name" form for the figure group, e.g. group 2 named box gives "2:box".
        ''' </summary>
        Public ReadOnly Property FigureGroupInfo() As String
            Get
                Return String.Format("{0}:{1}", mFigureGroupNo, mFigureGroupName)
            End Get
        End Property

        ''' <summary>
        ''' Zero after a failed parse, which LoadUnitData uses to drop the group.
        ''' </summary>
        Public ReadOnly Property FigureCount() As Integer
            Get
                Return mFigures.Count()
            End Get
        End Property

        ''' <summary>
        ''' Default indexer returning Object; callers cast it to Figure, as imgMain_DisplayUpdate
        ''' does.
        ''' </summary>
        Default Public ReadOnly Property Figure(ByVal i As Integer) As Object
            Get
                Return mFigures.Item(i)
            End Get
        End Property

        ''' <summary>
        ''' Set by ItemCheck and btnMove_Click. The move, draw, write and rollback steps act only on
        ''' groups where it is True.
        ''' </summary>
        Public Property UpdateFlg() As Boolean
            Get
                Return mUpdateFlg
            End Get
            Set(ByVal value As Boolean)
                mUpdateFlg = value
            End Set
        End Property
    End Class
#End Region

#Region " マウス "
    ''' <summary> パンを開始する座標 </summary>
    Private PanelClickPoint As Point

    ''' <summary> パン中か否かの判定（Trueパン中） </summary>
    Private Panel_Mouse_Down As Boolean
#End Region
End Class
