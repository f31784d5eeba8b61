' Lets the user turn an image mask on and choose how it is built: dynamically from another unit's
' image, statically from figures drawn on the image window, or statically from a reference unit.
' Each setting lives in a private field and is mirrored into unit data through SetUnitData.
' Figures are stored per unit through GetUnitFigure and SetUnitFigure. Every property setter
' stores its value and then calls OnUpdate, which raises m_isSuspend while it pushes state back
' into the controls, so the change handlers, which all return early while suspended, cannot loop
' back into the setters. Image-window mouse handlers are attached only for the static Main and
' FreeHand edit modes, and focus changes set or clear m_dispWindow.
Imports VariableManager
Imports ProcItemFormXP.SettingFormXP
Imports FZ_CustomControl

Public Class MaskEditorWindow
    Inherits ToolWindow

    ''' <summary>
    ''' Figure numbers passed to GetUnitFigure and SetUnitFigure; IsReadOnly also formats them into
    ''' the parameter names "figure1" and "figure2".
    ''' </summary>
    Private Const FIGURE_MASK_REGION As Integer = 1
    Private Const FIGURE_MASK_SEED As Integer = 2

    Private Const SUBNO_COMMON As Integer = 10000
    Private Const SUBNO_MASKIMG As Integer = 30000
    Private Const SUBNO_MASKIMG_BINARY As Integer = &H100
    Private Const SUBNO_EXTRACTIMG As Integer = 50000
    Private Const SUBNO_EXTRACTIMG_MEA As Integer = &H100
    Private Const SUBNO_EXTRACTIMG_MASK As Integer = &H200
    Private Const SUBNO_MASKFIGURE As Integer = 2
    Private Const SUBNO_REF As Integer = &H10
    Private Const SUBNO_MEASURERESULT As Integer = &H20

    ''' <summary>
    ''' True only while OnUpdate runs. Every control handler checks it, so control values set by
    ''' OnUpdate_SettingUI are not written back as user edits.
    ''' </summary>
    Private m_isSuspend As Boolean = False

    Private m_maskEnabled As Boolean = False    'マスク機能を使用するかどうか
    '   マスク生成
    Private m_maskType As MaskType = MaskType.Static_Manual
    ''' <summary>
    ''' Static_Manual accepts all four edit modes, Static_Unit only Main and FreeHand, and Dynamic
    ''' is forced to Main by the EditMode setter.
    ''' </summary>
    Private m_editMode As EditType = EditType.Main

    ''' <summary>
    ''' Draw mode given to each new rectangle seed in AddMaskSeedFigure. It is held only in this
    ''' field and is set from the OR/NOT radio buttons.
    ''' </summary>
    Private m_addMode As DRAW_MODE = DRAW_MODE.DM_OR
    Private m_invertMask As Boolean = False
    Private m_dilateErodeLevel As Integer = 0
    Private m_penSize As Integer = 1
    ''' <summary>
    ''' Add writes paintVal 0 and Remove writes paintVal 255 in AddFreeHandMask.
    ''' </summary>
    Private m_penMode As FreeHandMask = FreeHandMask.Add

    Private m_staticUnitNo As Integer
    Private m_staticUnitImageNo As Integer

    Private m_dynamicUnitNo As Integer
    Private m_dynamicImageNo As Integer

    ''' <summary>
    ''' Image window captured on focus and cleared on focus loss. OnUpdate_SettingUI hands it to
    ''' figRegion or figMaskSeed only in the Region or MaskSeed edit mode.
    ''' </summary>
    Private m_dispWindow As FZ_CustomControl.SetupImageWindow = Nothing
    ''' <summary>
    ''' Index into cmbBackColor, whose five items are set in SetMessageText as black, white, red,
    ''' green and blue.
    ''' </summary>
    Private m_maskColor As Integer = 0
    Private m_imageKind As Integer = 2
    ''' <summary>
    ''' Backed by the "binaryImage" key when ColorType is 1 and by "extractImage" otherwise, both on
    ''' load and when saved.
    ''' </summary>
    Private m_extractImage As Boolean = True
    ''' <summary>
    ''' Cursor built from an icon resource. OnUpdate_Cursor shows it only while a click-drag can add
    ''' a seed rectangle.
    ''' </summary>
    Private s_magicWand As New Cursor(My.Resources.Resources.MagicWand.GetHicon)
    ''' <summary>
    ''' Drag ends are stored in image coordinates from GetLawPoint, not in window client
    ''' coordinates.
    ''' </summary>
    Private m_dragStart, m_dragEnd As Point
    Private m_draging As Boolean = False
    ''' <summary>
    ''' Guards against attaching the image-window handlers twice, which would make each mouse event
    ''' run the edit twice.
    ''' </summary>
    Private m_eventAdded As Boolean = False
    ''' <summary>
    ''' Kept in client coordinates (e.Location) and converted to image and then display coordinates
    ''' when the pen circle is drawn.
    ''' </summary>
    Private m_freeHandPos As Point
    ''' <summary>
    ''' True while the pointer is over the image window in FreeHand mode; it tells
    ''' ImageWindowDisplayUpdate to draw the pen circle.
    ''' </summary>
    Private m_drawFreeHandPos As Boolean = False

    Public Enum FreeHandMask
        Add
        Remove
    End Enum

    Public Enum MaskType
        Dynamic
        Static_Manual
        Static_Unit
    End Enum
    Public Enum EditType
        FreeHand
        Region
        MaskSeed
        Main
    End Enum
    ''' <summary>
    ''' ALL is -1, so every bit is set and each flag test in OnUpdate passes.
    ''' </summary>
    <Flags()> Public Enum UPDATE_TYPE
        ALL = -1
        Setting = 1 << 0
        Image = 1 << 1
        Cursor = 1 << 2
    End Enum

    ''' <summary>
    ''' The window and the tab control are both given a fixed width of 270 after the localized texts
    ''' are applied.
    ''' </summary>
    Public Sub New()
        ' この呼び出しは、Windows フォーム デザイナで必要です。
        InitializeComponent()

        ' InitializeComponent() 呼び出しの後で初期化を追加します。
        SetMessageText()
        Me.Width = 270
        Me.tabMaskMode.Width = 270
    End Sub

    ''' <summary>
    ''' Fills every caption from Common.GetText by key. The combo items are replaced by index, so
    ''' cmbBackColor must already hold five items, in the same order as the MaskColor values.
    ''' </summary>
    Private Sub SetMessageText()
        chkMaskEnabled.Text = Common.GetText("MaskSet")
        pageStatic.Text = Common.GetText("StaticMask")
        pageDynamic.Text = Common.GetText("DynMask")
        btnReagionSet.Text = Common.GetText("MakeRegion")
        btnReagionSet.ToolTipText = Common.GetText("MakeRegion")
        btnFreeHandEdit.Text = Common.GetText("FreeHandInput")
        btnFreeHandEdit.ToolTipText = Common.GetText("FreeHandInput")
        btnMaskSeedFig2.Text = Common.GetText("MaskEdit")
        btnMaskSeedFig2.ToolTipText = Common.GetText("MaskEdit")
        btnClear.Text = Common.GetText("MaskClear")
        btnClear.ToolTipText = Common.GetText("MaskClear")
        rdoCreateManual.Text = Common.GetText("RegionExtract")
        rdoCreateUnitRefernce.Text = Common.GetText("RegionOfImgRef")
        grpStatiMaskUnit.Text = Common.GetText("StaticMaskSet")
        lblStaticUnit.Text = Common.GetText("MakeMaskUnit")
        lblStaticImageNo.Text = Common.GetText("ImageNo")
        lblStaticUnitMaskError.Text = Common.GetText("CannotDoMaskErrorMessage")

        grpSelectArea.Text = Common.GetText("StaticMaskSet")

        grpFreeHand.Text = Common.GetText("FreeHandInput")
        rdoAddMask.Text = Common.GetText("MaskAdd")
        rdoRemoveMask.Text = Common.GetText("MaskMove")
        lblDotSize.Text = Common.GetText("DotSize")
        lblFreehandWarn1.Text = Common.GetText("FreeHandEditText1")
        lblFreehandWarn2.Text = Common.GetText("FreeHandEditText2")

        grpAdjustMask.Text = Common.GetText("StaticMaskSetting")
        chkInvertMask.Text = Common.GetText("RegionReverse")
        sldLevel.Title = Common.GetText("DilateErodelevel")

        grpRegion.Text = Common.GetText("MakeRegion")

        grpAddMaskSeed.Text = Common.GetText("StaticMaskSet")

        grpImageDisp.Text = Common.GetText("ShowSetting")
        lblBackColor.Text = Common.GetText("RegionColor")

        grpDynamicMask.Text = Common.GetText("UnitRef")
        lblDynaUnitNo.Text = Common.GetText("MakeMaskUnit")
        lblDynaImageNo.Text = Common.GetText("ImageNo")
        lblDynamicMaskError.Text = Common.GetText("CannotDoMaskErrorMessage")

        lblBackColor.Text = Common.GetText("lblBackGround")
        cmbBackColor.Items(0) = Common.GetText("LabelBlack")
        cmbBackColor.Items(1) = Common.GetText("LabelWhite")
        cmbBackColor.Items(2) = Common.GetText("LabelRed")
        cmbBackColor.Items(3) = Common.GetText("LabelGreen")
        cmbBackColor.Items(4) = Common.GetText("LabelBlue")
    End Sub

    ''' <summary>
    ''' The base class loads first because the GetUnitDataInt and GetUnitDataBool reads depend on
    ''' what it sets up. Mask type mapping: maskType 1 gives Dynamic whatever staticMaskType holds;
    ''' maskType 0 with staticMaskType 1 gives Static_Unit; any other pair, for example 0 and 0 or 2
    ''' and 1, gives Static_Manual.
    ''' </summary>
    Public Overrides Sub LoadSetting(unitNo As Integer, info As XmlNodeInfo, _
                                     paramDefine As ParamDefinitionCollection)
        MyBase.LoadSetting(unitNo, info, paramDefine)

        m_maskEnabled = Me.GetUnitDataBool("isMask", False)
        Dim maskTypeNo As Integer = Me.GetUnitDataInt("maskType", 0)
        Dim staticMaskType As Integer = Me.GetUnitDataInt("staticMaskType", 0)   '0：手動、1:参照
        If maskTypeNo = 1 Then
            m_maskType = MaskType.Dynamic
        Else
            If maskTypeNo = 0 AndAlso staticMaskType = 1 Then
                m_maskType = MaskType.Static_Unit
            Else
                m_maskType = MaskType.Static_Manual
            End If
        End If

        m_invertMask = Me.GetUnitDataBool("InvertMask", False)
        m_dilateErodeLevel = Me.GetUnitDataInt("dilateErodeLevel", 0)
        ' With no stored size, 1 is used, the lowest value valMaskPenSize allows (1 to 20).
        m_penSize = Me.GetUnitDataInt("paintSize", 1)

        m_staticUnitNo = Me.GetUnitDataInt("StaticUnitNo", 0)
        m_staticUnitImageNo = Me.GetUnitDataInt("StaticImageNo", 0)

        m_dynamicUnitNo = Me.GetUnitDataInt("DynUnitNo", 0)
        m_dynamicImageNo = Me.GetUnitDataInt("DynImageNo", 0)

        ' Defaults to 0 here, while the field starts at 2 before any load.
        m_imageKind = Me.GetUnitDataInt("ChkChoose", 0)
        m_maskColor = Me.GetUnitDataInt("maskRegionColor", 0)
        ' The image format of the unit decides which stored key backs m_extractImage; the
        ' ExtractImage setter uses the same choice.
        If ColorType = 1 Then
            m_extractImage = Me.GetUnitDataBool("binaryImage", False)
        Else
            m_extractImage = Me.GetUnitDataBool("extractImage", False)
        End If

        ' When GetUnitFigure reports an error, LoadFigureData leaves the control's current figure
        ' unchanged.
        LoadFigureData(figRegion, unitNo, FIGURE_MASK_REGION)
        LoadFigureData(figMaskSeed, unitNo, FIGURE_MASK_SEED)

        ' A full refresh after loading rebuilds the controls, the edit mode layout and the cursor
        ' from the new fields.
        Me.OnUpdate(UPDATE_TYPE.ALL)
    End Sub

    ''' <summary>
    ''' The window is captured before the refresh so that OnUpdate_SettingUI can pass it to the
    ''' figure controls, and AddMouseEvent can find a window to attach to.
    ''' </summary>
    Public Overrides Sub GotFocusProc()
        MyBase.GotFocusProc()
        m_dispWindow = Me.ImageWindow
        Me.OnUpdate(UPDATE_TYPE.ALL)
    End Sub

    ''' <summary>
    ''' Handlers are detached before m_dispWindow is needed again. Only the cursor is refreshed, so
    ''' the settings controls keep their current state.
    ''' </summary>
    Public Overrides Sub LostFocusProc()
        MyBase.LostFocusProc()
        m_dispWindow = Nothing
        RemoveMouseEvent()
        Me.OnUpdate(UPDATE_TYPE.Cursor)
    End Sub

    Public Overrides Sub ValueUpdatedProc()
        MyBase.ValueUpdatedProc()
        Me.OnUpdate(UPDATE_TYPE.ALL)
    End Sub

    ''' <summary>
    ''' The title always comes from the localized "MaskSetting" text, and assignments are ignored.
    ''' </summary>
    Public Overrides Property Title() As String
        Get
            Return Common.GetText("MaskSetting")
        End Get
        Set(value As String)
        End Set
    End Property

    ''' <summary>
    ''' figData starts as a one-element array and is filled by GetUnitFigure along with figKind. Any
    ''' nonzero result returns without touching the control.
    ''' </summary>
    Private Sub LoadFigureData(control As FigureSetControl, _
                               unitNo As Integer, _
                               figureNo As Integer)
        Dim res As Integer = 0
        Dim figKind As Integer

        Dim figData(0) As Integer

        res = FZ_FormBase.FZ_FormBase.GetUnitFigure(unitNo, figureNo, figKind, figData)
        If res <> 0 Then
            Exit Sub
        End If

        control.FigureKind = figKind
        control.SetFigureData(figData)
    End Sub
    ''' <summary>
    ''' Writes an empty figure list as the seed figure and resets the reference unit and its image
    ''' number to 0, in both the fields and the unit data, then refreshes everything.
    ''' </summary>
    Private Sub clearMask()
        Dim direction As Integer = Me.GetUnitDataInt("ClearMask", 0)
        Dim figList As New FigureList
        Dim figData() As Integer = FigureManager.ConvertFigureToIntArray(figList)
        FZ_FormBase.FZ_FormBase.SetUnitFigure(Me.UnitNo, FIGURE_MASK_SEED, figData)

        m_staticUnitNo = 0
        m_staticUnitImageNo = 0
        Me.SetUnitData("StaticUnitNo", 0)
        Me.SetUnitData("StaticImageNo", 0)

        Me.OnUpdate(UPDATE_TYPE.ALL)
    End Sub

    ''' <summary>
    ''' Each flag in type selects one refresh step. ImageUpdate runs every time, even for a
    ''' Cursor-only call. m_isSuspend stays raised for the whole pass so that control events raised
    ''' here are ignored.
    ''' </summary>
    Private Sub OnUpdate(type As UPDATE_TYPE)
        m_isSuspend = True
        If (type And UPDATE_TYPE.Setting) <> 0 Then
            OnUpdate_SettingUI()
        End If
        If (type And UPDATE_TYPE.Image) <> 0 Then
            OnUpdate_ImageWindow()
        End If
        If (type And UPDATE_TYPE.Cursor) <> 0 Then
            OnUpdate_Cursor()
        End If

        Me.ImageUpdate()
        m_isSuspend = False
    End Sub

    ''' <summary>
    ''' Window height follows the mask switch. For example, with Panel2 at 40 and the tab at 300,
    ''' the window is 348 high when enabled and 48 when disabled.
    ''' </summary>
    Private Sub OnUpdate_SettingUI()
        Dim isEnabled As Boolean = Me.MaskEnabled
        Me.chkMaskEnabled.Checked = isEnabled
        tabMaskMode.Visible = isEnabled

        If isEnabled Then
            Me.Height = Me.Panel2.Height + tabMaskMode.Height + 8
        Else
            Me.Height = Me.Panel2.Height + 8
        End If

        'マスク作成方式
        Select Case m_maskType
            ' In Dynamic mode the error label shows whenever the source unit's image format check
            ' does not return 0.
            Case MaskType.Dynamic
                tabMaskMode.SelectTab(pageDynamic)
                Me.lblDynamicMaskError.Visible = Not IsExitMask
            Case MaskType.Static_Manual
                tabMaskMode.SelectTab(pageStatic)
                rdoCreateManual.Checked = True
                rdoCreateUnitRefernce.Checked = False
                ' Computed once here because IsExitMask reads the stored seed figures each time it
                ' is evaluated.
                Dim exitMask As Boolean = Me.IsExitMask

                Me.grpStatiMaskUnit.Visible = False
                '   実施方式
                Select Case m_editMode
                    ' In Main mode, free-hand editing and the adjust group are enabled only once
                    ' at least one seed figure exists. Handlers are attached so that a click-drag
                    ' can add seeds.
                    Case EditType.Main
                        Me.btnFreeHandEdit.Enabled = exitMask
                        Me.btnFreeHandEdit.Checked = False
                        Me.btnReagionSet.Checked = False
                        Me.btnReagionSet.Enabled = True
                        Me.btnMaskSeedFig2.Enabled = True
                        Me.btnMaskSeedFig2.Checked = False
                        Me.btnClear.Enabled = True
                        Me.grpStaticType.Visible = True
                        Me.grpAdjustMask.Visible = True
                        Me.grpAdjustMask.Enabled = exitMask
                        Me.grpRegion.Visible = False
                        Me.grpFreeHand.Visible = False
                        Me.grpSelectArea.Visible = False
                        Me.grpAddMaskSeed.Visible = True
                        Me.figRegion.ImageWindow = Nothing
                        Me.figMaskSeed.ImageWindow = Nothing
                        AddMouseEvent()
                    ' Region mode gives the image window to figRegion for drawing and detaches
                    ' this window's mouse handlers, so the same drag does not also add a seed
                    ' rectangle.
                    Case EditType.Region
                        Me.btnFreeHandEdit.Enabled = False
                        Me.btnFreeHandEdit.Checked = False
                        Me.btnReagionSet.Enabled = True
                        Me.btnReagionSet.Checked = True
                        Me.btnMaskSeedFig2.Enabled = False
                        Me.btnMaskSeedFig2.Checked = False
                        Me.btnClear.Enabled = False
                        Me.grpStaticType.Visible = False
                        Me.grpAdjustMask.Visible = False
                        Me.grpRegion.Visible = True
                        Me.grpFreeHand.Visible = False
                        Me.grpSelectArea.Visible = False
                        Me.grpAddMaskSeed.Visible = False
                        Me.figRegion.ImageWindow = Me.m_dispWindow
                        Me.figMaskSeed.ImageWindow = Nothing
                        RemoveMouseEvent()
                    ' MaskSeed mode gives the image window to figMaskSeed instead, and detaches
                    ' the mouse handlers for the same reason as Region.
                    Case EditType.MaskSeed
                        Me.btnFreeHandEdit.Enabled = False
                        Me.btnFreeHandEdit.Checked = False
                        Me.btnReagionSet.Enabled = False
                        Me.btnReagionSet.Checked = False
                        Me.btnMaskSeedFig2.Enabled = True
                        Me.btnMaskSeedFig2.Checked = True
                        Me.btnClear.Enabled = False
                        Me.grpStaticType.Visible = False
                        Me.grpAdjustMask.Visible = False
                        Me.grpRegion.Visible = False
                        Me.grpFreeHand.Visible = False
                        Me.grpSelectArea.Visible = True
                        Me.grpAddMaskSeed.Visible = False
                        Me.figRegion.ImageWindow = Nothing
                        Me.figMaskSeed.ImageWindow = Me.m_dispWindow
                        RemoveMouseEvent()
                    ' FreeHand mode keeps the image window away from both figure controls, and
                    ' attaches the mouse handlers that paint points.
                    Case EditType.FreeHand
                        Me.btnFreeHandEdit.Enabled = True
                        Me.btnFreeHandEdit.Checked = True
                        Me.btnReagionSet.Enabled = False
                        Me.btnReagionSet.Checked = False
                        Me.btnMaskSeedFig2.Enabled = False
                        Me.btnMaskSeedFig2.Checked = False
                        Me.btnClear.Enabled = False
                        Me.grpStaticType.Visible = False
                        Me.grpAdjustMask.Visible = False
                        Me.grpRegion.Visible = False
                        Me.grpFreeHand.Visible = True
                        Me.grpSelectArea.Visible = False
                        Me.grpAddMaskSeed.Visible = False
                        Me.figRegion.ImageWindow = Nothing
                        Me.figMaskSeed.ImageWindow = Nothing
                        AddMouseEvent()
                End Select

            ' Static_Unit builds the mask from a reference unit, so the region and seed buttons
            ' stay disabled. Whether a mask exists comes from the unit's model data check.
            Case MaskType.Static_Unit
                tabMaskMode.SelectTab(pageStatic)
                rdoCreateManual.Checked = False
                rdoCreateUnitRefernce.Checked = True
                Dim exitMask As Boolean = Me.IsExitMask

                Me.btnFreeHandEdit.Enabled = exitMask
                Me.grpAdjustMask.Enabled = exitMask
                Me.grpStatiMaskUnit.Visible = True
                Me.lblStaticUnitMaskError.Visible = Not exitMask
                Me.btnReagionSet.Enabled = False
                Me.btnMaskSeedFig2.Enabled = False

                ' The EditMode setter only lets Main or FreeHand through for this mask type, so
                ' Case Else in practice covers Main.
                Select Case m_editMode
                    Case EditType.FreeHand
                        Me.btnFreeHandEdit.Checked = True
                        Me.grpAdjustMask.Visible = False
                        Me.grpRegion.Visible = False
                        Me.grpFreeHand.Visible = True
                        Me.grpSelectArea.Visible = False
                        Me.grpAddMaskSeed.Visible = False
                        Me.figRegion.ImageWindow = Nothing
                        Me.figMaskSeed.ImageWindow = Nothing
                        AddMouseEvent()
                    Case Else
                        Me.btnFreeHandEdit.Checked = False
                        Me.grpAdjustMask.Visible = True
                        Me.grpRegion.Visible = False
                        Me.grpFreeHand.Visible = False
                        Me.grpSelectArea.Visible = False
                        Me.grpAddMaskSeed.Visible = False
                        Me.figRegion.ImageWindow = Nothing
                        Me.figMaskSeed.ImageWindow = Nothing
                        RemoveMouseEvent()
                End Select
        End Select

        '   共通設定部分    AND/OR
        rdoAddOrMask.Checked = Me.AddMode = DRAW_MODE.DM_OR
        rdoAddNotMask.Checked = Me.AddMode = DRAW_MODE.DM_NOT
        chkInvertMask.Checked = Me.InvertMask
        sldLevel.Measurement = Me.DilateErodeLevel
        valMaskPenSize.Value = Me.PenSize
        rdoAddMask.Checked = m_penMode = FreeHandMask.Add
        rdoRemoveMask.Checked = m_penMode = FreeHandMask.Remove
        '   固定ユニット用
        ucbStaticUnit.ItemNo = Me.StaticMaskUnitNo
        ' The maximum comes from the selected unit's image count before the value is applied. For
        ' example, a unit reporting 3 images allows 0 to 2.
        valStaticImageNo.MaxValue = Me.StaticMaskImageNoMax
        valStaticImageNo.Value = Me.StaticMaskUnitImageNo

        '   動的ユニット用
        ucbDynamicUnit.ItemNo = Me.DynamicMaskUnitNo
        valDynamicImageNo.MaxValue = Me.DynamicMaskImageNoMax
        valDynamicImageNo.Value = Me.DynamicMaskUnitImageNo

        '   表示設定
        cmbBackColor.SelectedIndex = Me.MaskColor

        ' The window reports an error only when the mask is switched on but IsExitMask finds
        ' nothing to mask with.
        If m_maskEnabled AndAlso Not Me.IsExitMask Then
            Me.State = SettingState.Error
        Else
            Me.State = SettingState.Normal
        End If
    End Sub

    ''' <summary>
    ''' All four conditions must hold for the magic wand cursor. Leaving FreeHand also stops the pen
    ''' circle from being drawn.
    ''' </summary>
    Private Sub OnUpdate_Cursor()
        If ImageWindow IsNot Nothing Then
            If Me.MaskEnabled AndAlso _
                 Me.IsSelected AndAlso _
                 Me.MaskMode = MaskType.Static_Manual AndAlso _
                 Me.EditMode = EditType.Main Then
                ImageWindow.Cursor = s_magicWand
            Else
                ImageWindow.Cursor = Cursors.Default
            End If
        End If

        If EditMode <> EditType.FreeHand Then
            m_drawFreeHandPos = False
        End If
    End Sub
    Private Sub OnUpdate_ImageWindow()
    End Sub
    ''' <summary>
    ''' ORs the read-only state of every parameter this window edits, so one read-only key makes the
    ''' whole window read-only.
    ''' </summary>
    Public Overrides ReadOnly Property IsReadOnly As Boolean
        Get
            Dim [readOnly] As Boolean = Me.ParentPage.EditableParameters.IsReadOnly("isMask")
            [readOnly] = [readOnly] Or Me.ParentPage.EditableParameters.IsReadOnly("maskType")
            [readOnly] = [readOnly] Or Me.ParentPage.EditableParameters.IsReadOnly("staticMaskType")
            [readOnly] = [readOnly] Or Me.ParentPage.EditableParameters.IsReadOnly("InvertMask")
            [readOnly] = [readOnly] Or Me.ParentPage.EditableParameters.IsReadOnly("dilateErodeLevel")

            [readOnly] = [readOnly] Or Me.ParentPage.EditableParameters.IsReadOnly("paintSize")
            '   マスク作成のモード
            [readOnly] = [readOnly] Or Me.ParentPage.EditableParameters.IsReadOnly("StaticUnitNo")
            [readOnly] = [readOnly] Or Me.ParentPage.EditableParameters.IsReadOnly("StaticImageNo")
            [readOnly] = [readOnly] Or Me.ParentPage.EditableParameters.IsReadOnly("DynUnitNo")
            [readOnly] = [readOnly] Or Me.ParentPage.EditableParameters.IsReadOnly("DynImageNo")
            '   表示設定
            [readOnly] = [readOnly] Or Me.ParentPage.EditableParameters.IsReadOnly("ChkChoose")
            [readOnly] = [readOnly] Or Me.ParentPage.EditableParameters.IsReadOnly("maskRegionColor")
            [readOnly] = [readOnly] Or Me.ParentPage.EditableParameters.IsReadOnly("binaryImage")
            [readOnly] = [readOnly] Or Me.ParentPage.EditableParameters.IsReadOnly("extractImage")
            '   領域
            [readOnly] = [readOnly] Or Me.ParentPage.EditableParameters.IsReadOnly(String.Format("figure{0}", FIGURE_MASK_REGION))
            [readOnly] = [readOnly] Or Me.ParentPage.EditableParameters.IsReadOnly(String.Format("figure{0}", FIGURE_MASK_SEED))
            Return [readOnly]
        End Get
    End Property

    ''' <summary>
    ''' Each setter below writes only on a real change. This avoids redundant unit data writes and
    ''' refreshes when OnUpdate echoes values back.
    ''' </summary>
    Private Property MaskEnabled As Boolean
        Get
            Return m_maskEnabled
        End Get
        Set(value As Boolean)
            If m_maskEnabled <> value Then
                m_maskEnabled = value
                Me.SetUnitData("isMask", value)
                OnUpdate(UPDATE_TYPE.ALL)
            End If
        End Set
    End Property
    ''' <summary>
    ''' Dynamic writes only maskType = 1, and leaves staticMaskType as it was. Any type change
    ''' resets the edit mode to Main so that no drawing mode outlives its mask type.
    ''' </summary>
    Private Property MaskMode As MaskType
        Get
            Return m_maskType
        End Get
        Set(value As MaskType)
            If m_maskType <> value Then
                m_maskType = value
                Select Case value
                    Case MaskType.Dynamic
                        Me.SetUnitData("maskType", 1)
                    Case MaskType.Static_Manual
                        Me.SetUnitData("maskType", 0)
                        Me.SetUnitData("staticMaskType", 0)
                    Case MaskType.Static_Unit
                        Me.SetUnitData("maskType", 0)
                        Me.SetUnitData("staticMaskType", 1)
                End Select

                m_editMode = EditType.Main
                OnUpdate(UPDATE_TYPE.ALL)
            End If
        End Set
    End Property
    ''' <summary>
    ''' m_editMode is changed directly, not through the setter. Example: in Static_Unit a request
    ''' for Region leaves the mode unchanged, yet OnUpdate still runs; in Dynamic any request
    ''' becomes Main.
    ''' </summary>
    Private Property EditMode As EditType
        Get
            Return m_editMode
        End Get
        Set(value As EditType)
            If m_editMode <> value Then
                Select Case m_maskType
                    Case MaskType.Dynamic
                        m_editMode = EditType.Main
                    Case MaskType.Static_Manual
                        m_editMode = value
                    Case MaskType.Static_Unit
                        If value = EditType.Main Or value = EditType.FreeHand Then
                            m_editMode = value
                        End If
                End Select
                OnUpdate(UPDATE_TYPE.ALL)
            End If
        End Set
    End Property
    ''' <summary>
    ''' Unlike the other setters, this one has no change guard, writes no unit data and triggers no
    ''' refresh.
    ''' </summary>
    Private Property AddMode As DRAW_MODE
        Get
            Return m_addMode
        End Get
        Set(value As DRAW_MODE)
            m_addMode = value
        End Set
    End Property

    Private Property InvertMask As Boolean
        Get
            Return m_invertMask
        End Get
        Set(value As Boolean)
            If m_invertMask <> value Then
                m_invertMask = value
                Me.SetUnitData("InvertMask", value)
                OnUpdate(UPDATE_TYPE.Setting)
            End If
        End Set
    End Property

    Private Property DilateErodeLevel As Integer
        Get
            Return m_dilateErodeLevel
        End Get
        Set(value As Integer)
            If m_dilateErodeLevel <> value Then
                m_dilateErodeLevel = value
                Me.SetUnitData("dilateErodeLevel", value)
                OnUpdate(UPDATE_TYPE.Setting)
            End If
        End Set
    End Property

    Private Property PenSize As Integer
        Get
            Return m_penSize
        End Get
        Set(value As Integer)
            If m_penSize <> value Then
                m_penSize = value
                Me.SetUnitData("paintSize", value)
                OnUpdate(UPDATE_TYPE.Setting)
            End If
        End Set
    End Property

    ''' <summary>
    ''' Dynamic and Static_Unit treat a stored status of 0 as ready, and the default of -1 counts as
    ''' not ready. Static_Manual needs at least one seed figure, and a read error counts as no mask.
    ''' </summary>
    Private ReadOnly Property IsExitMask() As Boolean
        Get
            Select Case m_maskType
                Case MaskType.Dynamic
                    Return (0 = Me.GetUnitDataInt("GetImageFormate", -1))
                Case MaskType.Static_Manual
                    Dim res As Integer = 0

                    Dim figKind As Integer
                    Dim figData() As Integer = {}

                    res = FZ_FormBase.FZ_FormBase.GetUnitFigure(UnitNo, FIGURE_MASK_SEED, figKind, figData)

                    If res <> 0 Then
                        Return False
                    End If
                    Dim figList As FigureList = FigureManager.CreateFigureList(figData)

                    Return figList.Count > 0
                Case MaskType.Static_Unit
                    Return (0 = Me.GetUnitDataInt("CheckModelData", -1))
            End Select
        End Get
    End Property
    ''' <summary>
    ''' Changing the unit resets the image number to 0, because the old index may be past the new
    ''' unit's image count.
    ''' </summary>
    Private Property StaticMaskUnitNo As Integer
        Get
            Return m_staticUnitNo
        End Get
        Set(value As Integer)
            If m_staticUnitNo <> value Then
                m_staticUnitNo = value
                Me.SetUnitData("StaticUnitNo", value)
                m_staticUnitImageNo = 0
                Me.SetUnitData("StaticImageNo", 0)
                OnUpdate(UPDATE_TYPE.Setting)
            End If
        End Set
    End Property
    Private Property StaticMaskUnitImageNo As Integer
        Get
            Return m_staticUnitImageNo
        End Get
        Set(value As Integer)
            If m_staticUnitImageNo <> value Then
                m_staticUnitImageNo = value
                Me.SetUnitData("StaticImageNo", value)
                OnUpdate(UPDATE_TYPE.Setting)
            End If
        End Set
    End Property

    ''' <summary>
    ''' The image count minus one gives the top index. For example, 4 images gives 3, and a unit
    ''' with no images gives -1.
    ''' </summary>
    Private ReadOnly Property StaticMaskImageNoMax() As Integer
        Get
            Dim imageCount As Integer = FZ_FormBase.FZ_FormBase.GetUnitInfo _
                                        (m_staticUnitNo, FZ_FormBase.FZ_FormBase.UnitInfoKind.FZ_REF_INFO_KIND1)
            Return imageCount - 1
        End Get
    End Property

    Private Property DynamicMaskUnitNo As Integer
        Get
            Return m_dynamicUnitNo
        End Get
        Set(value As Integer)
            If m_dynamicUnitNo <> value Then
                m_dynamicUnitNo = value
                Me.SetUnitData("DynUnitNo", value)
                m_dynamicImageNo = 0
                Me.SetUnitData("DynImageNo", 0)
                OnUpdate(UPDATE_TYPE.Setting)
            End If
        End Set
    End Property
    ''' <summary>
    ''' Unlike the unit number setter, this leaves the unit selection as it is and only stores the
    ''' new index.
    ''' </summary>
    Private Property DynamicMaskUnitImageNo As Integer
        Get
            Return m_dynamicImageNo
        End Get
        Set(value As Integer)
            If m_dynamicImageNo <> value Then
                m_dynamicImageNo = value
                Me.SetUnitData("DynImageNo", value)
                OnUpdate(UPDATE_TYPE.Setting)
            End If
        End Set
    End Property

    ''' <summary>
    ''' Same count-minus-one rule as StaticMaskImageNoMax, applied to the dynamic source unit.
    ''' </summary>
    Private ReadOnly Property DynamicMaskImageNoMax() As Integer
        Get
            Dim imageCount As Integer = FZ_FormBase.FZ_FormBase.GetUnitInfo _
                                        (m_dynamicUnitNo, FZ_FormBase.FZ_FormBase.UnitInfoKind.FZ_REF_INFO_KIND1)
            Return imageCount - 1
        End Get
    End Property

    Private Property MaskColor As Integer
        Get
            Return m_maskColor
        End Get
        Set(value As Integer)
            If m_maskColor <> value Then
                m_maskColor = value
                Me.SetUnitData("maskRegionColor", value)
                OnUpdate(UPDATE_TYPE.Setting)
            End If
        End Set
    End Property
    ''' <summary>
    ''' Also requests the image refresh step, because the displayed image depends on it.
    ''' </summary>
    Private Property ImageKind As Integer
        Get
            Return m_imageKind
        End Get
        Set(value As Integer)
            If m_imageKind <> value Then
                m_imageKind = value
                Me.SetUnitData("ChkChoose", value)
                OnUpdate(UPDATE_TYPE.Setting Or UPDATE_TYPE.Image)
            End If
        End Set
    End Property
    ''' <summary>
    ''' The key written depends on ColorType at the moment of the change, matching the key
    ''' LoadSetting reads.
    ''' </summary>
    Private Property ExtractImage As Boolean
        Get
            Return m_extractImage
        End Get
        Set(value As Boolean)
            If m_extractImage <> value Then
                m_extractImage = value
                If ColorType = 1 Then
                    SetUnitData("binaryImage", value)
                Else
                    SetUnitData("extractImage", value)
                End If
                OnUpdate(UPDATE_TYPE.Setting Or UPDATE_TYPE.Image)
            End If
        End Set
    End Property

    ''' <summary>
    ''' Image format of index 0 for this unit. The value 1 selects the binary key for ExtractImage.
    ''' </summary>
    Private ReadOnly Property ColorType As Integer
        Get
            Return FZ_FormBase.FZ_FormBase.GetImageFormat(Me.UnitNo, 0)
        End Get
    End Property
    ''' <summary>
    ''' Marks the change as handled and stores it directly. If storing fails, an error is shown,
    ''' e.Result is set to False and Region mode stays active; on success the window returns to
    ''' Main.
    ''' </summary>
    Private Sub figRegion_FigureChanged(sender As Object, e As FigureChangingEventArgs) Handles figRegion.FigureChanging
        e.Handled = True

        Dim res As Integer = FZ_FormBase.FZ_FormBase.SetUnitFigure(Me.UnitNo, FIGURE_MASK_REGION, e.FigureData)
        If res <> 0 Then
            VariableManager.MessageDialog.ShowMessageDialog(Me, Common.GetText("ShowMessageDialog"), Common.GetText("ErrorTitle"), MessageBoxButtons.OK, MessageBoxIcon.Hand)
            e.Result = False
            Exit Sub
        End If

        Me.EditMode = EditType.Main
    End Sub

    ''' <summary>
    ''' Attaches the handlers only when none are attached, a window exists and this window is
    ''' selected. The flag is set first, so a later call cannot add a second set.
    ''' </summary>
    Private Sub AddMouseEvent()
        If m_eventAdded OrElse Me.ImageWindow Is Nothing Then
            Exit Sub
        End If

        If Not IsSelected Then
            Exit Sub
        End If

        m_eventAdded = True
        AddHandler ImageWindow.MouseDown, AddressOf ImageWindowMouseDown
        AddHandler ImageWindow.MouseMove, AddressOf ImageWindowMouseMove
        AddHandler ImageWindow.MouseUp, AddressOf ImageWindowMouseUp
        AddHandler ImageWindow.MouseEnter, AddressOf ImageWindowMouseEnter
        AddHandler ImageWindow.MouseLeave, AddressOf ImageWindowMouseLeave
        AddHandler ImageWindow.DisplayUpdate, AddressOf ImageWindowDisplayUpdate
    End Sub
    ''' <summary>
    ''' Mirrors AddMouseEvent and does nothing unless the handlers were recorded as attached.
    ''' </summary>
    Private Sub RemoveMouseEvent()
        If Not m_eventAdded Then
            Exit Sub
        End If

        If Me.ImageWindow Is Nothing Then
            Exit Sub
        End If

        m_eventAdded = False
        RemoveHandler ImageWindow.MouseDown, AddressOf ImageWindowMouseDown
        RemoveHandler ImageWindow.MouseMove, AddressOf ImageWindowMouseMove
        RemoveHandler ImageWindow.MouseUp, AddressOf ImageWindowMouseUp
        RemoveHandler ImageWindow.MouseEnter, AddressOf ImageWindowMouseEnter
        RemoveHandler ImageWindow.MouseLeave, AddressOf ImageWindowMouseLeave
        RemoveHandler ImageWindow.DisplayUpdate, AddressOf ImageWindowDisplayUpdate
    End Sub

    ''' <summary>
    ''' Only a left press while the window is visible counts. In Static_Manual Main both drag ends
    ''' start at the pressed point. In FreeHand the first point is painted at once, so a click
    ''' without movement still marks a dot.
    ''' </summary>
    Private Sub ImageWindowMouseDown(sender As Object, e As MouseEventArgs)
        If Me.ImageWindow Is Nothing Then
            Exit Sub
        End If
        If e.Button <> Windows.Forms.MouseButtons.Left Then
            Exit Sub
        End If
        If Me.Visible Then
            If MaskMode = MaskType.Static_Manual AndAlso EditMode = EditType.Main Then
                m_dragStart = ImageWindow.GetLawPoint(e.X, e.Y)
                m_dragEnd = ImageWindow.GetLawPoint(e.X, e.Y)

                m_draging = True
            ElseIf m_editMode = EditType.FreeHand Then
                AddFreeHandMask(e.X, e.Y)
                m_freeHandPos = e.Location
            End If
        End If
    End Sub
    ''' <summary>
    ''' While dragging, the end point is updated and the window invalidated so that
    ''' ImageWindowDisplayUpdate redraws the rectangle. In FreeHand the current button state, not
    ''' e.Button, decides between painting and only moving the pen circle.
    ''' </summary>
    Private Sub ImageWindowMouseMove(sender As Object, e As MouseEventArgs)
        If m_draging Then
            m_dragEnd = ImageWindow.GetLawPoint(e.X, e.Y)
            ImageWindow.Invalidate()
        ElseIf m_editMode = EditType.FreeHand Then
            m_freeHandPos = e.Location
            If System.Windows.Forms.Control.MouseButtons = Windows.Forms.MouseButtons.Left Then
                AddFreeHandMask(e.X, e.Y)
            Else
                ImageWindow.Invalidate()
            End If
        End If
    End Sub
    ''' <summary>
    ''' Finishes the drag and stores the rectangle. A click without movement passes a zero-size
    ''' rectangle, with both corners equal, to AddMaskSeedFigure.
    ''' </summary>
    Private Sub ImageWindowMouseUp(sender As Object, e As MouseEventArgs)
        If m_draging Then
            m_draging = False
            m_dragEnd = ImageWindow.GetLawPoint(e.X, e.Y)
            AddMaskSeedFigure(m_dragStart, m_dragEnd)
        End If
    End Sub

    Private Sub ImageWindowMouseEnter(sender As Object, e As EventArgs)
        If EditMode = EditType.FreeHand Then
            m_drawFreeHandPos = True
        End If
    End Sub
    ''' <summary>
    ''' Leaving the window hides the pen circle and repaints at once, so no circle is left behind.
    ''' </summary>
    Private Sub ImageWindowMouseLeave(sender As Object, e As EventArgs)
        m_drawFreeHandPos = False
        ImageUpdate()
    End Sub
    ''' <summary>
    ''' The drag rectangle is drawn in image coordinates. The pen circle radius is magnification
    ''' times pen size over two; for example, magnification 2 and pen size 5 give a 5-pixel radius
    ''' and a 10-pixel circle.
    ''' </summary>
    Private Sub ImageWindowDisplayUpdate(sender As Object, e As EventArgs)
        If m_draging Then
            ImageWindow.DrawRectangle(m_dragStart.X, m_dragStart.Y, _
                                      m_dragEnd.X, m_dragEnd.Y)
        End If
        If EditMode = EditType.FreeHand AndAlso m_drawFreeHandPos Then
            Dim size As Single = CSng((ImageWindow.GetMagnification * m_penSize) / 2.0)
            Dim pos As Point = ImageWindow.GetLawPoint(m_freeHandPos.X, m_freeHandPos.Y)
            ImageWindow.Graphic.DrawEllipse(Pens.Green, _
                                            fixpos_x(pos.X) - size, _
                                            fixpos_y(pos.Y) - size, _
                                            size * 2, _
                                            size * 2)
        End If
    End Sub
    ''' <summary>
    ''' Maps an image x to display x at the centre of its magnified pixel. Example: magnification 4,
    ''' origin 10, x 3 gives 12 + 10 + 2 - 0.5 = 23.5, which Math.Round takes to 24 (halves round to
    ''' even).
    ''' </summary>
    Private Function fixpos_x(x As Double) As Integer
        Return Math.Round(x * ImageWindow.GetMagnification + _
            CType(ImageWindow, FZ_FormBase.ImageWindowS).origin.X + _
            ImageWindow.GetMagnification / 2.0R - 0.5R)
    End Function
    ''' <summary>
    ''' Same mapping as fixpos_x, using origin.Y.
    ''' </summary>
    Private Function fixpos_y(y As Double) As Integer
        Return Math.Round(y * ImageWindow.GetMagnification + _
            CType(ImageWindow, FZ_FormBase.ImageWindowS).origin.Y + _
            ImageWindow.GetMagnification / 2.0R - 0.5R)
    End Function
    ''' <summary>
    ''' Reads the stored seeds, appends one rectangle, writes the list back, then reads it again so
    ''' figMaskSeed shows what was stored. It returns True only when the write succeeded.
    ''' </summary>
    Private Function AddMaskSeedFigure( topLeft As Point, _
                                        rightBottom As Point) As Boolean
        Dim newFigData() As Integer
        Dim figKind As Integer
        Dim figData() As Integer = {}

        Dim res As Integer = 0
        Dim figList As FigureList

        res = FZ_FormBase.FZ_FormBase.GetUnitFigure(UnitNo, FIGURE_MASK_SEED, figKind, figData)
        If res <> 0 Then
            OnUpdate(UPDATE_TYPE.Image)
            Return False
        End If
        figList = FigureManager.CreateFigureList(figData)

        ' At most 8 seed figures are kept. With 8 already stored the drag is dropped and only the
        ' image is refreshed.
        If figList.Count >= 8 Then
            OnUpdate(UPDATE_TYPE.Image)
            Return False
        End If

        ' The rectangle uses the current add mode, so the OR/NOT choice applies per seed at the
        ' time it is drawn.
        Dim figure As New Figure(FIG_TYPE.FT_RECTANGLE, m_addMode, Color.GreenYellow)
        figure.Box.x1 = topLeft.X
        figure.Box.y1 = topLeft.Y
        figure.Box.x2 = rightBottom.X
        figure.Box.y2 = rightBottom.Y

        figList.Add(figure)

        newFigData = FigureManager.ConvertFigureToIntArray(figList)

        res = FZ_FormBase.FZ_FormBase.SetUnitFigure(UnitNo, FIGURE_MASK_SEED, newFigData)

        '登録されたデータを再度取り出し
        FZ_FormBase.FZ_FormBase.GetUnitFigure(UnitNo, FIGURE_MASK_SEED, figKind, figData)

        '   取り出した結果を図面操作スレッドに設定
        figMaskSeed.SetFigureData(figData)
        OnUpdate(UPDATE_TYPE.Setting Or UPDATE_TYPE.Image)

        Return (res = 0)
    End Function
    ''' <summary>
    ''' Undo step: drops the last stored seed figure. It returns False with nothing changed when the
    ''' read fails or no seeds exist.
    ''' </summary>
    Private Function RemoveMaskSeedFigure() As Boolean
        Dim figKind As Integer
        Dim figData() As Integer = {}

        Dim res As Integer = FZ_FormBase.FZ_FormBase.GetUnitFigure(UnitNo, FIGURE_MASK_SEED, figKind, figData)
        If res <> 0 Then
            Return False
        End If

        Dim figList As FigureList = FigureManager.CreateFigureList(figData)
        If figList.Count <= 0 Then
            Return False
        End If

        figList.Remove(figList.Count - 1)
        figData = FigureManager.ConvertFigureToIntArray(figList)
        res = FZ_FormBase.FZ_FormBase.SetUnitFigure(UnitNo, FIGURE_MASK_SEED, figData)
        If res <> 0 Then
            Return False
        End If

        figMaskSeed.SetFigureData(figData)
        OnUpdate(UPDATE_TYPE.Setting Or UPDATE_TYPE.Image)

        Return True
    End Function

    ''' <summary>
    ''' Points outside the window's client area are ignored. paintVal is written before the
    ''' coordinates so that the stored value matches the current pen mode. Only the image is
    ''' refreshed afterwards.
    ''' </summary>
    Private Sub AddFreeHandMask(X As Integer, Y As Integer)
        If X < 0 OrElse Y < 0 OrElse X >= ImageWindow.Width OrElse Y >= ImageWindow.Height Then
            Exit Sub
        End If

        Dim pos As Point = ImageWindow.GetLawPoint(X, Y)

        If m_penMode = FreeHandMask.Add Then
            Me.SetUnitData("paintVal", 0)
        Else
            Me.SetUnitData("paintVal", 255)
        End If
        Me.SetUnitData("paintX", pos.X)
        Me.SetUnitData("paintY", pos.Y)

        'マスク領域を編集するか
        Dim isEditStaticMask As Integer = GetUnitDataInt("EditStaticMask", 0)

        OnUpdate(UPDATE_TYPE.Image)
    End Sub

    Private Sub chkMaskEnabled_CheckedChanged(sender As Object, e As EventArgs) Handles chkMaskEnabled.CheckedChanged
        If m_isSuspend Then
            Exit Sub
        End If

        Me.MaskEnabled = chkMaskEnabled.Checked
    End Sub

    ''' <summary>
    ''' The static tab chooses between manual and reference-unit mode from the radio button that is
    ''' currently checked.
    ''' </summary>
    Private Sub tabMaskMode_SelectedIndexChanged(sender As Object, e As EventArgs) Handles tabMaskMode.SelectedIndexChanged
        If m_isSuspend Then
            Exit Sub
        End If

        If tabMaskMode.SelectedTab Is pageDynamic Then
            Me.MaskMode = MaskType.Dynamic
        Else
            If rdoCreateManual.Checked Then
                Me.MaskMode = MaskType.Static_Manual
            Else
                Me.MaskMode = MaskType.Static_Unit
            End If
        End If
    End Sub

    Private Sub rdoCreateManual_CheckedChanged(sender As Object, e As EventArgs) Handles rdoCreateManual.CheckedChanged
        If m_isSuspend Then
            Exit Sub
        End If

        If rdoCreateManual.Checked Then
            Me.MaskMode = MaskType.Static_Manual
        End If
    End Sub

    ''' <summary>
    ''' Each radio handler acts only for the button that became checked, so the unchecked partner's
    ''' event changes nothing.
    ''' </summary>
    Private Sub rdoCreateUnitRefernce_CheckedChanged(sender As Object, e As EventArgs) Handles rdoCreateUnitRefernce.CheckedChanged
        If m_isSuspend Then
            Exit Sub
        End If

        If rdoCreateUnitRefernce.Checked Then
            Me.MaskMode = MaskType.Static_Unit
        End If
    End Sub

    ''' <summary>
    ''' The region, free-hand and seed buttons each toggle their mode; pressing one again returns to
    ''' Main.
    ''' </summary>
    Private Sub btnReagionSet_Click(sender As Object, e As EventArgs) Handles btnReagionSet.Click
        If m_isSuspend Then
            Exit Sub
        End If

        If Me.EditMode = EditType.Region Then
            Me.EditMode = EditType.Main
        Else
            Me.EditMode = EditType.Region
        End If
    End Sub
    Private Sub btnFreeHandEdit_Click(sender As Object, e As EventArgs) Handles btnFreeHandEdit.Click
        If m_isSuspend Then
            Exit Sub
        End If

        If Me.EditMode = EditType.FreeHand Then
            Me.EditMode = EditType.Main
        Else
            Me.EditMode = EditType.FreeHand
        End If
    End Sub

    Private Sub btnMaskSeedFig2_Click(sender As Object, e As EventArgs) Handles btnMaskSeedFig2.Click
        If m_isSuspend Then
            Exit Sub
        End If

        If Me.EditMode = EditType.MaskSeed Then
            Me.EditMode = EditType.Main
        Else
            Me.EditMode = EditType.MaskSeed
        End If
    End Sub

    Private Sub btnClear_Click(sender As Object, e As EventArgs) Handles btnClear.Click
        If m_isSuspend Then
            Exit Sub
        End If

        clearMask()
    End Sub

    Private Sub btnUndo_Click(sender As Object, e As EventArgs) Handles btnUndo.Click
        If m_isSuspend Then
            Exit Sub
        End If

        RemoveMaskSeedFigure()
    End Sub

    ''' <summary>
    ''' Both radio buttons share this handler, which runs for the button that becomes unchecked as
    ''' well. The result is decided only by rdoAddOrMask.
    ''' </summary>
    Private Sub rdoAddOrNotMask_CheckedChanged(sender As Object, e As EventArgs) Handles rdoAddOrMask.CheckedChanged, rdoAddNotMask.CheckedChanged
        If m_isSuspend Then
            Exit Sub
        End If

        If rdoAddOrMask.Checked Then
            Me.AddMode = FZ_CustomControl.DRAW_MODE.DM_OR
        Else
            Me.AddMode = FZ_CustomControl.DRAW_MODE.DM_NOT
        End If
    End Sub

    ''' <summary>
    ''' Unlike btnMaskSeedFig2, this button only enters MaskSeed mode and never toggles back to
    ''' Main.
    ''' </summary>
    Private Sub btnMaskSeedFig_Click(sender As Object, e As EventArgs) Handles btnMaskSeedFig.Click
        If m_isSuspend Then
            Exit Sub
        End If

        Me.EditMode = EditType.MaskSeed
    End Sub
    ''' <summary>
    ''' Same flow as figRegion_FigureChanged, but stores the edited seed figures under
    ''' FIGURE_MASK_SEED.
    ''' </summary>
    Private Sub figMaskSeed_FigureChanged(sender As Object, e As FigureChangingEventArgs) Handles figMaskSeed.FigureChanging
        e.Handled = True

        Dim res As Integer = FZ_FormBase.FZ_FormBase.SetUnitFigure(Me.UnitNo, FIGURE_MASK_SEED, e.FigureData)
        If res <> 0 Then
            VariableManager.MessageDialog.ShowMessageDialog(Me, Common.GetText("ShowMessageDialog"), Common.GetText("ErrorTitle"), MessageBoxButtons.OK, MessageBoxIcon.Hand)
            e.Result = False
            Exit Sub
        End If

        Me.EditMode = EditType.Main
    End Sub

    Private Sub chkInvertMask_CheckedChanged(sender As Object, e As EventArgs) Handles chkInvertMask.CheckedChanged
        If m_isSuspend Then
            Exit Sub
        End If

        Me.InvertMask = chkInvertMask.Checked
    End Sub

    Private Sub sldLevel_ValueChanged(sender As Object, e As EventArgs) Handles sldLevel.ValueChanged
        If m_isSuspend Then
            Exit Sub
        End If

        ' The slider's measurement is rounded to an integer by CInt before the setter's change
        ' check.
        Me.DilateErodeLevel = CInt(sldLevel.Measurement)
    End Sub

    ''' <summary>
    ''' The pen mode is kept only in the field; it takes effect through paintVal on the next painted
    ''' point.
    ''' </summary>
    Private Sub rdoFreehandMaskMode_CheckedChanged(sender As Object, e As EventArgs) Handles rdoAddMask.CheckedChanged, rdoRemoveMask.CheckedChanged
        If m_isSuspend Then
            Exit Sub
        End If

        If rdoAddMask.Checked Then
            m_penMode = FreeHandMask.Add
        Else
            m_penMode = FreeHandMask.Remove
        End If

    End Sub

    Private Sub valMaskPenSize_ValueChanged(sender As Object, e As EventArgs) Handles valMaskPenSize.ValueChanged
        If m_isSuspend Then
            Exit Sub
        End If

        Me.PenSize = CInt(valMaskPenSize.Value)
    End Sub

    ''' <summary>
    ''' Selecting a unit resets its image number to 0 through the StaticMaskUnitNo setter, and the
    ''' refresh updates the image number's maximum.
    ''' </summary>
    Private Sub ucbStaticUnit_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ucbStaticUnit.SelectedIndexChanged
        If m_isSuspend Then
            Exit Sub
        End If

        Me.StaticMaskUnitNo = ucbStaticUnit.ItemNo
    End Sub
    Private Sub valStaticImageNo_ValueChanged(sender As Object, e As EventArgs) Handles valStaticImageNo.ValueChanged
        If m_isSuspend Then
            Exit Sub
        End If

        Me.StaticMaskUnitImageNo = CInt(valStaticImageNo.Value)
    End Sub
    Private Sub ucbDynamicUnit_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ucbDynamicUnit.SelectedIndexChanged
        If m_isSuspend Then
            Exit Sub
        End If

        Me.DynamicMaskUnitNo = ucbDynamicUnit.ItemNo
    End Sub
    Private Sub valDynamicImageNo_ValueChanged(sender As Object, e As EventArgs) Handles valDynamicImageNo.ValueChanged
        If m_isSuspend Then
            Exit Sub
        End If

        Me.DynamicMaskUnitImageNo = CInt(valDynamicImageNo.Value)
    End Sub

    Private Sub cmbBackColor_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbBackColor.SelectedIndexChanged
        If m_isSuspend Then
            Exit Sub
        End If

        Me.MaskColor = cmbBackColor.SelectedIndex
    End Sub

End Class
