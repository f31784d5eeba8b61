' Edits the settings for a shape model built from a cross, circle, rectangle or diamond, each with
' optional hollow sizes, plus an offset, smoothing count, two brightness limits, a center and an
' angle that all shapes share. LoadSetting reads every value from unit data into private fields
' and then calls OnUpdate. OnUpdate copies those fields into the controls while m_isSuspend is
' raised, so the controls' change events do nothing. Each change handler, when not suspended,
' copies the control value into its field, writes it to unit data with SetUnitData under the
' matching key, and calls OnUpdate for the affected group. That refresh also resets the hollow
' limits and redraws the image. The fields are what the handlers compare new control values
' against, and m_table exists only after LoadSetting has run.
Imports VariableManager
Imports FZ_FormBase

''' <summary>
''' Shape Model(ShapeModel)UnitData登録設定画面クラス
''' </summary>
''' <remarks></remarks>
Public Class ShapeModelWindow

#Region "定数"

    ''' <summary>
    ''' 更新範囲タイプ
    ''' </summary>
    ''' <remarks></remarks>
    Public Enum UPDATE_TYPE
        ''' <summary>
        ''' Bit flags that are combined with Or and tested with And in OnUpdate, so one call can
        ''' refresh several groups; for example Cross Or Circle = 3 refreshes both shapes.
        ''' </summary>
        Cross = 1
        Circle = 2
        Rectangle = 4
        Diamond = 8
        ''' <summary>
        ''' Common is bit 8 (value 256), apart from the shape bits 1, 2, 4 and 8, so (Cross And
        ''' Common) is 0 and a cross refresh leaves the shared controls alone.
        ''' </summary>
        Common = (1 << 8)
        ''' <summary>
        ''' In two's complement -1 has every bit set, so each And test in OnUpdate is nonzero and
        ''' all five refresh steps run.
        ''' </summary>
        ALL = -1                ' すべて
    End Enum

    ''' <summary>
    ''' Ident:図形タイプ
    ''' </summary>
    ''' <remarks></remarks>
    Private Const IDENT_SHAPETYPE As String = "modelCreateImage.graphicType"

    ''' <summary>
    ''' Ident:外形側オフセット
    ''' </summary>
    ''' <remarks></remarks>
    Private Const IDENT_OFFSET As String = "modelCreateImage.offset"

    ''' <summary>
    ''' Ident:スムース回数
    ''' </summary>
    ''' <remarks></remarks>
    Private Const IDENT_SMOOTHCOUNT As String = "modelCreateImage.smoothCount"

    ''' <summary>
    ''' Ident:正面色輝度限界値
    ''' </summary>
    ''' <remarks></remarks>
    Private Const IDENT_FORECOLOR As String = "modelCreateImage.color.frontViewValue"

    ''' <summary>
    ''' Ident:背面色輝度限界値
    ''' </summary>
    ''' <remarks></remarks>
    Private Const IDENT_BACKCOLOR As String = "modelCreateImage.color.backViewValue"

    ''' <summary>
    ''' Ident:中心X
    ''' </summary>
    ''' <remarks></remarks>
    Private Const IDENT_CX As String = "modelCreateImage.centerPosition.X"

    ''' <summary>
    ''' Ident:中心Y
    ''' </summary>
    ''' <remarks></remarks>
    Private Const IDENT_CY As String = "modelCreateImage.centerPosition.Y"

    ''' <summary>
    ''' Ident:回転角
    ''' </summary>
    ''' <remarks></remarks>
    Private Const IDENT_ANGLE As String = "modelCreateImage.centerPosition.angle"

    ''' <summary>
    ''' Ident:再登録
    ''' </summary>
    ''' <remarks></remarks>
    Private Const IDENT_REGIST As String = "modelCreateImage.reregist"

    ''' <summary>
    ''' Ident:入力画像表示
    ''' </summary>
    ''' <remarks></remarks>
    Private Const IDENT_SHOW_INPUTIMAGE As String = "showInputImage"

    ''' <summary>
    ''' Ident:中抜き有効
    ''' </summary>
    ''' <remarks></remarks>
    Private Const IDENT_HOLLOW_ENABLE As String = "modelCreateImage.hollowEnabled"

#Region "CROSS"

    ''' <summary>
    ''' Ident:十字 外形幅X
    ''' </summary>
    ''' <remarks></remarks>
    Private Const IDENT_CROSS_OUTER_WIDTH_X As String = "modelCreateImage.cross.outer.width.X"

    ''' <summary>
    ''' Ident:十字 外形幅Y
    ''' </summary>
    ''' <remarks></remarks>
    Private Const IDENT_CROSS_OUTER_WIDTH_Y As String = "modelCreateImage.cross.outer.width.Y"

    ''' <summary>
    ''' Ident:十字 外形長X
    ''' </summary>
    ''' <remarks></remarks>
    Private Const IDENT_CROSS_OUTER_LEN_X As String = "modelCreateImage.cross.outer.length.X"

    ''' <summary>
    ''' Ident:十字 外形長Y
    ''' </summary>
    ''' <remarks></remarks>
    Private Const IDENT_CROSS_OUTER_LEN_Y As String = "modelCreateImage.cross.outer.length.Y"

    ''' <summary>
    ''' Ident:十字 中抜き幅X
    ''' </summary>
    ''' <remarks></remarks>
    Private Const IDENT_CROSS_HOLLOW_WIDTH_X As String = "modelCreateImage.cross.hollow.width.X"

    ''' <summary>
    ''' Ident:十字 中抜き幅Y
    ''' </summary>
    ''' <remarks></remarks>
    Private Const IDENT_CROSS_HOLLOW_WIDTH_Y As String = "modelCreateImage.cross.hollow.width.Y"

    ''' <summary>
    ''' Ident:十字 中抜き長X
    ''' </summary>
    ''' <remarks></remarks>
    Private Const IDENT_CROSS_HOLLOW_LEN_X As String = "modelCreateImage.cross.hollow.length.X"

    ''' <summary>
    ''' Ident:十字 中抜き長Y
    ''' </summary>
    ''' <remarks></remarks>
    Private Const IDENT_CROSS_HOLLOW_LEN_Y As String = "modelCreateImage.cross.hollow.length.Y"
#End Region

#Region "CIRCLE"
    ''' <summary>
    ''' Ident:円 外径
    ''' </summary>
    ''' <remarks></remarks>
    Private Const IDENT_CIRCLE_OUTER_RADIUS As String = "modelCreateImage.circle.outer.radius"

    ''' <summary>
    ''' Ident:円 中抜き半径
    ''' </summary>
    ''' <remarks></remarks>
    Private Const IDENT_CIRCLE_HOLLOW_RADIUS As String = "modelCreateImage.circle.hollow.radius"
#End Region

#Region "RECTANGLE"
    ''' <summary>
    ''' Ident:長方形 外形X
    ''' </summary>
    ''' <remarks></remarks>
    Private Const IDENT_RECT_OUTER_WIDTH As String = "modelCreateImage.rectangle.outer.length.X"

    ''' <summary>
    ''' Ident:長方形 外形Y
    ''' </summary>
    ''' <remarks></remarks>
    Private Const IDENT_RECT_OUTER_HEIGHT As String = "modelCreateImage.rectangle.outer.length.Y"

    ''' <summary>
    ''' Ident:長方形 中抜きX
    ''' </summary>
    ''' <remarks></remarks>
    Private Const IDENT_RECT_HOLLOW_WIDTH As String = "modelCreateImage.rectangle.hollow.length.X"

    ''' <summary>
    ''' Ident:長方形 中抜きY
    ''' </summary>
    ''' <remarks></remarks>
    Private Const IDENT_RECT_HOLLOW_HEIGHT As String = "modelCreateImage.rectangle.hollow.length.Y"
#End Region

#Region "DIAMOND"
    ''' <summary>
    ''' Ident:ひし形 外形X
    ''' </summary>
    ''' <remarks></remarks>
    Private Const IDENT_DIAMOND_OUTER_WIDTH As String = "modelCreateImage.diamond.outer.length.X"

    ''' <summary>
    ''' Ident:ひし形 外形Y
    ''' </summary>
    ''' <remarks></remarks>
    Private Const IDENT_DIAMOND_OUTER_HEIGHT As String = "modelCreateImage.diamond.outer.length.Y"

    ''' <summary>
    ''' Ident:ひし形 中抜きX
    ''' </summary>
    ''' <remarks></remarks>
    Private Const IDENT_DIAMOND_HOLLOW_WIDTH As String = "modelCreateImage.diamond.hollow.length.X"

    ''' <summary>
    ''' Ident:ひし形 中抜きY
    ''' </summary>
    ''' <remarks></remarks>
    Private Const IDENT_DIAMOND_HOLLOW_HEIGHT As String = "modelCreateImage.diamond.hollow.length.Y"
#End Region

#End Region

#Region "構造体"

    ''' <summary>
    ''' MODEL CIRCLE
    ''' </summary>
    ''' <remarks></remarks>
    Public Structure CIRCLE
        ''' <summary>
        ''' Outer radius; OnUpdate_Circle also makes it the upper limit of the hollow radius
        ''' control.
        ''' </summary>
        Dim Radius As Integer
        ''' <summary>
        ''' Hollow radius, loaded and saved whether or not the shared hollow flag is on; the flag
        ''' only enables or disables the group that holds this control.
        ''' </summary>
        Dim MaskRadius As Integer
    End Structure

    ''' <summary>
    ''' MODEL CROSS
    ''' </summary>
    ''' <remarks></remarks>
    Public Structure CROSS
        ''' <summary>
        ''' Outer size of the horizontal and vertical arms; after each cross refresh every outer
        ''' value is the maximum of the hollow control on the same axis.
        ''' </summary>
        Dim XWidth As Integer
        Dim XLength As Integer
        Dim YWidth As Integer
        Dim YLength As Integer

        ''' <summary>
        ''' Each Mask field is capped by the outer field of the same name through MaxValue in
        ''' OnUpdate_Cross, for example MaskXLength by XLength.
        ''' </summary>
        Dim MaskXWidth As Integer
        Dim MaskXLength As Integer
        Dim MaskYWidth As Integer
        Dim MaskYLength As Integer
    End Structure

    ''' <summary>
    ''' MODEL DIAMOND
    ''' </summary>
    ''' <remarks></remarks>
    Public Structure DIAMOND
        ''' <summary>
        ''' Width and Height become the maxima of valDMaskX and valDMaskY on each diamond refresh.
        ''' </summary>
        Dim Width As Integer
        Dim Height As Integer
        Dim MaskWidth As Integer
        Dim MaskHeight As Integer
    End Structure

    ''' <summary>
    ''' MODEL RECTANGLE
    ''' </summary>
    ''' <remarks></remarks>
    Public Structure RECTANGLE
        ''' <summary>
        ''' Same layout as DIAMOND, but edited through valX, valY, valMaskX and valMaskY and stored
        ''' under the rectangle keys.
        ''' </summary>
        Dim Width As Integer
        Dim Height As Integer
        Dim MaskWidth As Integer
        Dim MaskHeight As Integer
    End Structure
#End Region

#Region "フィールド"

    ''' <summary>
    ''' Shapeタイプ
    ''' </summary>
    ''' <remarks></remarks>
    Private m_shape As ShapeType = ShapeType.Cross

    ''' <summary>
    ''' Update中?
    ''' </summary>
    ''' <remarks></remarks>
    Private m_isSuspend As Boolean = False

    ''' <summary>
    ''' 十字定義パラメータ
    ''' </summary>
    ''' <remarks></remarks>
    Private m_cross As CROSS

    ''' <summary>
    ''' 円定義パラメータ
    ''' </summary>
    ''' <remarks></remarks>
    Private m_circle As CIRCLE

    ''' <summary>
    ''' 長方形定義パラメータ
    ''' </summary>
    ''' <remarks></remarks>
    Private m_rect As RECTANGLE

    ''' <summary>
    ''' ひし形定義パラメータ
    ''' </summary>
    ''' <remarks></remarks>
    Private m_dia As DIAMOND

    ''' <summary>
    ''' 中抜き有効
    ''' </summary>
    ''' <remarks></remarks>
    Private m_maskEnable As Boolean

    ''' <summary>
    ''' 外形側オフセット
    ''' </summary>
    ''' <remarks></remarks>
    Private m_offset As Integer

    ''' <summary>
    ''' スムース回数
    ''' </summary>
    ''' <remarks></remarks>
    Private m_smoothCount As Integer

    ''' <summary>
    ''' 正面色輝度限界値
    ''' </summary>
    ''' <remarks></remarks>
    Private m_foreColor As Integer

    ''' <summary>
    ''' 背面色輝度限界値
    ''' </summary>
    ''' <remarks></remarks>
    Private m_backColor As Integer

    ''' <summary>
    ''' 中心X
    ''' </summary>
    ''' <remarks></remarks>
    Private m_cx As Integer

    ''' <summary>
    ''' 中心Y
    ''' </summary>
    ''' <remarks></remarks>
    Private m_cy As Integer

    ''' <summary>
    ''' 回転角
    ''' </summary>
    ''' <remarks></remarks>
    Private m_angle As Double

    ''' <summary>
    ''' Parameter Manager(詳細表示用)
    ''' </summary>
    ''' <remarks></remarks>
    Private m_table As ParamDataTable = Nothing
#End Region

    ''' <summary>
    ''' Input-image display flag read from the showInputImage key in LoadSetting, with False passed
    ''' as the default.
    ''' </summary>
    Private m_dispInput As Boolean

#Region "メソッド"

    ''' <summary>
    ''' メッセージ表示の設定
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub SetMessageText()
        ' Captions are looked up per unit by text key through Common.GetUnitText; LoadSetting
        ' calls this after the fields are loaded and before the controls are filled.
        Me.Title = Common.GetUnitText(UnitNo, "windowShapeModel")
        pageCross.Text = Common.GetUnitText(UnitNo, "Cross")
        pageCircle.Text = Common.GetUnitText(UnitNo, "Circle")
        pageRect.Text = Common.GetUnitText(UnitNo, "Rectangle")
        pageDiamond.Text = Common.GetUnitText(UnitNo, "Diamond")
        lblOffset.Text = Common.GetUnitText(UnitNo, "Offset")                   '外形側料
        lblSmooth.Text = Common.GetUnitText(UnitNo, "SmoothCount")        'スムース回数
        lblForeColor.Text = Common.GetUnitText(UnitNo, "FrontView")          '正面色輝度限界値
        lblBackColor.Text = Common.GetUnitText(UnitNo, "BackView")           '背面色輝度限界値
        grpLocation.Text = Common.GetUnitText(UnitNo, "MidPositionSet")
        lblAngle.Text = Common.GetUnitText(UnitNo, "rotaAngle")
        ' All four hollow checkboxes share one caption key and, through chkMask_CheckedChanged,
        ' one m_maskEnable flag.
        chkCrossMask.Text = Common.GetUnitText(UnitNo, "MidEmpty")
        chkCircleMask.Text = Common.GetUnitText(UnitNo, "MidEmpty")
        chkRectMask.Text = Common.GetUnitText(UnitNo, "MidEmpty")
        chkDiamondMask.Text = Common.GetUnitText(UnitNo, "MidEmpty")
        btnRegist.Text = Common.GetUnitText(UnitNo, "Regist")
        menuDetail.Text = Common.GetUnitText(UnitNo, "DetailSetting")
        ' The detail menu uses the same key for its text and its tooltip.
        menuDetail.ToolTipText = Common.GetUnitText(UnitNo, "DetailSetting")
    End Sub

    ''' <summary>
    ''' ユニットデータを読み込んで画面に反映します
    ''' </summary>
    ''' <remarks></remarks>
    Public Overrides Sub LoadSetting(ByVal unitNo As Integer, ByVal info As XmlNodeInfo, ByVal paramDefine As ParamDefinitionCollection)
        ' The base load comes first. The code below only fills the private fields, and the
        ' controls get no values until OnUpdate(ALL) at the end.
        MyBase.LoadSetting(unitNo, info, paramDefine)

        ' Builds the parameter table from the info's detail child. The detail dialog opened by
        ' btnDetail_Click uses this table, and SetUserRank keeps its rank current.
        m_table = ParamDataTable.CreateParamDataTable(unitNo, info.Child("detail"), paramDefine, "inputAssignment")
        ' Copies the rank that is current at load time; later changes arrive through SetUserRank.
        m_table.UserRank = UserRank

        ' The stored integer is cast straight to ShapeType, and OnUpdate_Common uses the same
        ' integer as the tab index, so the stored value, the enum value and the tab position must
        ' agree.
        m_shape = CType(GetUnitDataInt(IDENT_SHAPETYPE, 0), ShapeType)

        m_dispInput = GetUnitDataBool(IDENT_SHOW_INPUTIMAGE, False)

        ' XWidth is read from the outer-width Y key, and valXLineWidth_ValueChanged writes it
        ' back to that same key. YWidth pairs with the outer-width X key in the same way, and the
        ' hollow widths likewise.
        ' Change a load key and its save key together, or the value will move between fields
        ' after a reload.
        Me.m_cross.XWidth = GetUnitDataInt(IDENT_CROSS_OUTER_WIDTH_Y, 0)
        ' Lengths, unlike widths, read the key of their own axis.
        Me.m_cross.XLength = GetUnitDataInt(IDENT_CROSS_OUTER_LEN_X, 0)
        Me.m_cross.YWidth = GetUnitDataInt(IDENT_CROSS_OUTER_WIDTH_X, 0)
        Me.m_cross.YLength = GetUnitDataInt(IDENT_CROSS_OUTER_LEN_Y, 0)

        Me.m_cross.MaskXWidth = GetUnitDataInt(IDENT_CROSS_HOLLOW_WIDTH_Y, 0)
        Me.m_cross.MaskXLength = GetUnitDataInt(IDENT_CROSS_HOLLOW_LEN_X, 0)
        Me.m_cross.MaskYWidth = GetUnitDataInt(IDENT_CROSS_HOLLOW_WIDTH_X, 0)
        Me.m_cross.MaskYLength = GetUnitDataInt(IDENT_CROSS_HOLLOW_LEN_Y, 0)

        ' Every integer read passes 0 as the default argument.
        Me.m_circle.Radius = GetUnitDataInt(IDENT_CIRCLE_OUTER_RADIUS, 0)
        Me.m_circle.MaskRadius = GetUnitDataInt(IDENT_CIRCLE_HOLLOW_RADIUS, 0)

        Me.m_rect.Width = GetUnitDataInt(IDENT_RECT_OUTER_WIDTH, 0)
        Me.m_rect.Height = GetUnitDataInt(IDENT_RECT_OUTER_HEIGHT, 0)

        Me.m_rect.MaskWidth = GetUnitDataInt(IDENT_RECT_HOLLOW_WIDTH, 0)
        Me.m_rect.MaskHeight = GetUnitDataInt(IDENT_RECT_HOLLOW_HEIGHT, 0)

        Me.m_dia.Width = GetUnitDataInt(IDENT_DIAMOND_OUTER_WIDTH, 0)
        Me.m_dia.Height = GetUnitDataInt(IDENT_DIAMOND_OUTER_HEIGHT, 0)

        Me.m_dia.MaskWidth = GetUnitDataInt(IDENT_DIAMOND_HOLLOW_WIDTH, 0)
        Me.m_dia.MaskHeight = GetUnitDataInt(IDENT_DIAMOND_HOLLOW_HEIGHT, 0)

        ' These values are shared by all four shapes and shown by OnUpdate_Common.
        m_offset = GetUnitDataInt(IDENT_OFFSET, 0)
        m_smoothCount = GetUnitDataInt(IDENT_SMOOTHCOUNT, 0)
        ' Both brightness limits reach Color.FromArgb in OnUpdate_Common, which accepts only 0 to
        ' 255 for each component, so a stored value outside that range throws there.
        m_foreColor = GetUnitDataInt(IDENT_FORECOLOR, 0)
        m_backColor = GetUnitDataInt(IDENT_BACKCOLOR, 0)
        m_cx = GetUnitDataInt(IDENT_CX, 0)
        m_cy = GetUnitDataInt(IDENT_CY, 0)
        ' The angle is the only Double here; it is read and later written back without rounding.
        m_angle = GetUnitDataDouble(IDENT_ANGLE, 0)
        ' One hollow flag serves every shape; OnUpdate_Common copies it to all four checkboxes.
        m_maskEnable = GetUnitDataBool(IDENT_HOLLOW_ENABLE, False)

        SetMessageText()

        ' ALL (-1) refreshes the shared group and all four shapes in one suspended pass, so
        ' filling the controls here does not trigger the handlers' SetUnitData writes back to the
        ' unit.
        OnUpdate(UPDATE_TYPE.ALL)
    End Sub

    ''' <summary>
    ''' フォーカスを得た時の処理
    ''' </summary>
    ''' <remarks></remarks>
    Public Overrides Sub GotFocusProc()
        MyBase.GotFocusProc()
        ' Attaches the image window to the position control only while this form has focus.
        Me.stdMain.ImageWindow = ImageWindow
    End Sub

    ''' <summary>
    ''' フォーカスを失った時の処理
    ''' </summary>
    ''' <remarks></remarks>
    Public Overrides Sub LostFocusProc()
        MyBase.LostFocusProc()
        ' Pairs with GotFocusProc, so the position control holds the image window only between
        ' focus gain and focus loss.
        Me.stdMain.ImageWindow = Nothing
    End Sub

    ''' <summary>
    ''' ユーザーレベルを設定します
    ''' </summary>
    ''' <remarks></remarks>
    Public Overrides Sub SetUserRank(ByVal level As Integer)
        MyBase.SetUserRank(level)
        ' m_table is created in LoadSetting, so a rank change that arrives before loading reaches
        ' only the base class.
        If Not m_table Is Nothing Then
            m_table.UserRank = level
        End If
    End Sub

    ''' <summary>
    ''' 関連情報の更新
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub OnUpdate(ByVal type As UPDATE_TYPE)
        ' With m_isSuspend raised, every value and checked handler, the tab handler and the detail
        ' menu return at once. The assignments below therefore cannot write back to unit data or
        ' start a nested OnUpdate.
        m_isSuspend = True
        ' Layout is held for the whole batch of control changes and resumed once below.
        Me.SuspendLayout()

        ' The shared group runs before the shape groups, so the tab selection and hollow flag are
        ' in place before any shape's controls change.
        If (type And UPDATE_TYPE.Common) <> 0 Then OnUpdate_Common()

        If (type And UPDATE_TYPE.Cross) <> 0 Then OnUpdate_Cross()

        If (type And UPDATE_TYPE.Circle) <> 0 Then OnUpdate_Circle()

        If (type And UPDATE_TYPE.Rectangle) <> 0 Then OnUpdate_Rectangle()

        If (type And UPDATE_TYPE.Diamond) <> 0 Then OnUpdate_Diamond()

        ' ImageUpdate runs after layout resumes but while m_isSuspend is still True, so any
        ' control event it raises is also ignored.
        Me.ResumeLayout()
        ImageUpdate()
        ' Cleared last; until this point, edits made in the controls are ignored too.
        m_isSuspend = False
    End Sub

    ''' <summary>
    ''' 関連情報の更新(COMMON)
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub OnUpdate_Common()
        Dim index As Integer
        ' The shape enum becomes its integer tab index; any SelectedIndexChanged this raises
        ' returns early because the form is suspended.
        index = CType(m_shape, Integer)

        Me.tabShape.SelectedIndex = index

        valOffset.Value = m_offset                   'モデル画像作成側オフセット
        valSmooth.Value = m_smoothCount             'モデル画像作成スムース回数
        valForeColor.Value = m_foreColor             'モデル画像作成正面色輝度限界値
        ' The limit is previewed as a gray swatch with equal red, green and blue; for example, 128
        ' gives RGB(128, 128, 128).
        pnlForeColor.BackColor = Color.FromArgb(m_foreColor, m_foreColor, m_foreColor)
        valBackColor.Value = m_backColor            'モデル画像作成背面色輝度限界値
        pnlBackColor.BackColor = Color.FromArgb(m_backColor, m_backColor, m_backColor)
        ' The center is pushed into the position control as separate X and Y values, and
        ' stdMain_ValueChanged reads both back.
        stdMain.PositionX = m_cx
        stdMain.PositionY = m_cy
        ' Assigned as a Double with no rounding, matching how valAngle_ValueChanged stores the
        ' angle.
        valAngle.Value = m_angle
        ' Each checkbox shows the shared flag and enables or disables its own hollow group; the
        ' hollow sizes are kept even while a group is disabled.
        chkCrossMask.Checked = m_maskEnable
        grpCrossMask.Enabled = m_maskEnable
        chkCircleMask.Checked = m_maskEnable
        grpCircleMask.Enabled = m_maskEnable
        chkRectMask.Checked = m_maskEnable
        grpRectMask.Enabled = m_maskEnable
        chkDiamondMask.Checked = m_maskEnable
        grpDiamondMask.Enabled = m_maskEnable
    End Sub

    ''' <summary>
    ''' 関連情報の更新(CROSS)
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub OnUpdate_Cross()

        '十字 外形幅Y
        If Me.m_cross.XWidth <> Me.valXLineWidth.Value Then
            ' A value is assigned only when it differs from the control, so an unchanged field
            ' leaves the control alone.
            Me.valXLineWidth.Value = Me.m_cross.XWidth
        End If

        '十字 外形長X
        If Me.m_cross.XLength <> Me.valXLineLength.Value Then
            Me.valXLineLength.Value = Me.m_cross.XLength
        End If

        '十字 外形幅X
        If Me.m_cross.YWidth <> Me.valYLineWidth.Value Then
            Me.valYLineWidth.Value = Me.m_cross.YWidth
        End If

        '十字 外形長Y
        If Me.m_cross.YLength <> Me.valYLineLength.Value Then
            Me.valYLineLength.Value = Me.m_cross.YLength
        End If

        '十字 中抜き幅Y
        If Me.m_cross.MaskXWidth <> Me.valMaskXLineWidth.Value Then
            Me.valMaskXLineWidth.Value = Me.m_cross.MaskXWidth
        End If

        '十字 中抜き長X
        If Me.m_cross.MaskXLength <> Me.valMaskXLineLength.Value Then
            Me.valMaskXLineLength.Value = Me.m_cross.MaskXLength
        End If

        '十字 中抜き幅X
        If Me.m_cross.MaskYWidth <> Me.valMaskYLineWidth.Value Then
            Me.valMaskYLineWidth.Value = Me.m_cross.MaskYWidth
        End If

        '十字 中抜き長Y
        If Me.m_cross.MaskYLength <> Me.valMaskYLineLength.Value Then
            Me.valMaskYLineLength.Value = Me.m_cross.MaskYLength
        End If

        ' Limits are set after the values, and each hollow maximum equals the outer size on the
        ' same axis; for example, XWidth 40 caps valMaskXLineWidth at 40. What happens to a larger
        ' current hollow value depends on the control.
        Me.valMaskXLineWidth.MaxValue = Me.m_cross.XWidth
        Me.valMaskXLineLength.MaxValue = Me.m_cross.XLength
        Me.valMaskYLineWidth.MaxValue = Me.m_cross.YWidth
        Me.valMaskYLineLength.MaxValue = Me.m_cross.YLength
    End Sub

    ''' <summary>
    ''' 関連情報の更新(CIRCLE)
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub OnUpdate_Circle()
        '外径
        If Me.m_circle.Radius <> Me.valRadius.Value Then
            ' Compared before assigning, as in the cross group, to avoid touching an unchanged
            ' control.
            Me.valRadius.Value = Me.m_circle.Radius
        End If

        '中抜き半径
        If Me.m_circle.MaskRadius <> Me.valMaskRadius.Value Then
            Me.valMaskRadius.Value = Me.m_circle.MaskRadius
        End If

        ' The hollow radius may go up to the outer radius; for example, Radius 50 allows a
        ' MaskRadius of at most 50.
        Me.valMaskRadius.MaxValue = Me.m_circle.Radius
    End Sub

    ''' <summary>
    ''' 関連情報の更新(RECTANGLE)
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub OnUpdate_Rectangle()
        '外形X
        If Me.m_rect.Width <> Me.valX.Value Then
            ' The rectangle's outer X and Y go to valX and valY, and its hollow sizes go to
            ' valMaskX and valMaskY.
            Me.valX.Value = Me.m_rect.Width
        End If

        '外形Y
        If Me.m_rect.Height <> Me.valY.Value Then
            Me.valY.Value = Me.m_rect.Height
        End If

        '中抜きX
        If Me.m_rect.MaskWidth <> Me.valMaskX.Value Then
            Me.valMaskX.Value = Me.m_rect.MaskWidth
        End If

        '中抜きY
        If Me.m_rect.MaskHeight <> Me.valMaskY.Value Then
            Me.valMaskY.Value = Me.m_rect.MaskHeight
        End If

        ' Each hollow maximum is the matching outer size; for example, Width 120 and Height 80 cap
        ' valMaskX at 120 and valMaskY at 80.
        Me.valMaskX.MaxValue = Me.m_rect.Width
        Me.valMaskY.MaxValue = Me.m_rect.Height
    End Sub

    ''' <summary>
    ''' 関連情報の更新(DIAMOND)
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub OnUpdate_Diamond()
        '外形X
        If Me.m_dia.Width <> Me.valDX.Value Then
            ' The diamond uses its own control set (valDX, valDY, valDMaskX, valDMaskY) with the
            ' same compare-then-assign pattern.
            Me.valDX.Value = Me.m_dia.Width
        End If

        '外形Y
        If Me.m_dia.Height <> Me.valDY.Value Then
            Me.valDY.Value = Me.m_dia.Height
        End If

        '中抜きX
        If Me.m_dia.MaskWidth <> Me.valDMaskX.Value Then
            Me.valDMaskX.Value = Me.m_dia.MaskWidth
        End If

        '中抜きY
        If Me.m_dia.MaskHeight <> Me.valDMaskY.Value Then
            Me.valDMaskY.Value = Me.m_dia.MaskHeight
        End If

        ' Same rule as the rectangle: the outer size caps the hollow size on each axis.
        Me.valDMaskX.MaxValue = Me.m_dia.Width
        Me.valDMaskY.MaxValue = Me.m_dia.Height
    End Sub

    ''' <summary>
    ''' コントロールイベント
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub valXLineLength_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles valXLineLength.ValueChanged
        ' Ignores events raised by OnUpdate's own assignments. Without this guard, every
        ' programmatic refresh would save the value again and call OnUpdate recursively.
        If m_isSuspend Then Return

        '外形長X
        If Me.m_cross.XLength <> CInt(Me.valXLineLength.Value) Then
            Me.m_cross.XLength = CInt(Me.valXLineLength.Value)
            ' Saves immediately under the length-X key; edits are written as they happen, with no
            ' separate apply step.
            FZ_FormBase.FZ_FormBase.SetUnitData(UnitNo, IDENT_CROSS_OUTER_LEN_X, Me.m_cross.XLength)
            ' Refreshes only the cross group, which also recomputes the hollow maxima from the new
            ' outer size.
            OnUpdate(UPDATE_TYPE.Cross)
        End If
    End Sub

    Private Sub valXLineWidth_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles valXLineWidth.ValueChanged
        If m_isSuspend Then Return

        '外形幅Y
        If Me.m_cross.XWidth <> CInt(Me.valXLineWidth.Value) Then
            Me.m_cross.XWidth = CInt(Me.valXLineWidth.Value)
            ' Written to the outer width Y key, the same key that LoadSetting reads into XWidth.
            FZ_FormBase.FZ_FormBase.SetUnitData(UnitNo, IDENT_CROSS_OUTER_WIDTH_Y, Me.m_cross.XWidth)
            OnUpdate(UPDATE_TYPE.Cross)
        End If
    End Sub

    Private Sub valYLineLength_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles valYLineLength.ValueChanged
        If m_isSuspend Then Return

        '外形長Y
        If Me.m_cross.YLength <> CInt(Me.valYLineLength.Value) Then
            Me.m_cross.YLength = CInt(Me.valYLineLength.Value)
            ' The Y length keeps its own-axis key, like the X length.
            FZ_FormBase.FZ_FormBase.SetUnitData(UnitNo, IDENT_CROSS_OUTER_LEN_Y, Me.m_cross.YLength)
            OnUpdate(UPDATE_TYPE.Cross)
        End If
    End Sub

    Private Sub valYLineWidth_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles valYLineWidth.ValueChanged
        If m_isSuspend Then Return

        ' 外形幅X
        If Me.m_cross.YWidth <> CInt(Me.valYLineWidth.Value) Then
            Me.m_cross.YWidth = CInt(Me.valYLineWidth.Value)
            ' YWidth goes to the outer width X key, matching the load in LoadSetting.
            FZ_FormBase.FZ_FormBase.SetUnitData(UnitNo, IDENT_CROSS_OUTER_WIDTH_X, Me.m_cross.YWidth)
            OnUpdate(UPDATE_TYPE.Cross)
        End If
    End Sub

#Region "十字マスクイベント"

    ''' <summary>
    ''' マスク長X
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub valMaskXLineLength_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles valMaskXLineLength.ValueChanged
        If m_isSuspend Then Return

        ' Unlike the outer-size handlers, the hollow handlers have no equality check, so every
        ' event that gets past the guard saves the value and refreshes, even when the integer has
        ' not changed.
        Me.m_cross.MaskXLength = CInt(Me.valMaskXLineLength.Value)
        FZ_FormBase.FZ_FormBase.SetUnitData(UnitNo, IDENT_CROSS_HOLLOW_LEN_X, Me.m_cross.MaskXLength)
        OnUpdate(UPDATE_TYPE.Cross)
    End Sub

    ''' <summary>
    ''' マスク幅Y
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub valMaskXLineWidth_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles valMaskXLineWidth.ValueChanged
        If m_isSuspend Then Return

        Me.m_cross.MaskXWidth = CInt(Me.valMaskXLineWidth.Value)
        ' The X arm's hollow width is saved under the hollow width Y key, matching its load.
        FZ_FormBase.FZ_FormBase.SetUnitData(UnitNo, IDENT_CROSS_HOLLOW_WIDTH_Y, Me.m_cross.MaskXWidth)
        OnUpdate(UPDATE_TYPE.Cross)
    End Sub

    ''' <summary>
    ''' マスク長Y
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub valMaskYLineLength_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles valMaskYLineLength.ValueChanged
        If m_isSuspend Then Return

        Me.m_cross.MaskYLength = CInt(Me.valMaskYLineLength.Value)
        ' The hollow Y length uses its own-axis key.
        FZ_FormBase.FZ_FormBase.SetUnitData(UnitNo, IDENT_CROSS_HOLLOW_LEN_Y, Me.m_cross.MaskYLength)
        OnUpdate(UPDATE_TYPE.Cross)
    End Sub

    ''' <summary>
    ''' マスク幅X
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub valMaskYLineWidth_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles valMaskYLineWidth.ValueChanged
        If m_isSuspend Then Return

        Me.m_cross.MaskYWidth = CInt(Me.valMaskYLineWidth.Value)
        ' The Y arm's hollow width goes to the hollow width X key.
        FZ_FormBase.FZ_FormBase.SetUnitData(UnitNo, IDENT_CROSS_HOLLOW_WIDTH_X, Me.m_cross.MaskYWidth)
        OnUpdate(UPDATE_TYPE.Cross)
    End Sub
#End Region

#Region "円イベント"

    ''' <summary>
    ''' 外径
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub valRadius_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles valRadius.ValueChanged
        If m_isSuspend Then Return

        ' A new outer radius refreshes the circle group, which resets the hollow radius maximum to
        ' the new radius.
        If Me.m_circle.Radius <> CInt(Me.valRadius.Value) Then
            Me.m_circle.Radius = CInt(Me.valRadius.Value)
            FZ_FormBase.FZ_FormBase.SetUnitData(UnitNo, IDENT_CIRCLE_OUTER_RADIUS, Me.m_circle.Radius)
            OnUpdate(UPDATE_TYPE.Circle)
        End If
    End Sub

    ''' <summary>
    ''' 中抜き半径
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub valMaskRadius_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles valMaskRadius.ValueChanged
        If m_isSuspend Then Return

        ' Saved only when the rounded hollow radius actually changes.
        If Me.m_circle.MaskRadius <> CInt(Me.valMaskRadius.Value) Then
            Me.m_circle.MaskRadius = CInt(Me.valMaskRadius.Value)
            FZ_FormBase.FZ_FormBase.SetUnitData(UnitNo, IDENT_CIRCLE_HOLLOW_RADIUS, Me.m_circle.MaskRadius)
            OnUpdate(UPDATE_TYPE.Circle)
        End If
    End Sub
#End Region

#Region "長方形イベント"

    ''' <summary>
    ''' 幅X
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub valX_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles valX.ValueChanged
        If m_isSuspend Then Return

        ' Same pattern as the circle: compare the rounded value, save it, then refresh the
        ' rectangle group, which updates the maximum of valMaskX.
        If Me.m_rect.Width <> CInt(Me.valX.Value) Then
            Me.m_rect.Width = CInt(Me.valX.Value)
            FZ_FormBase.FZ_FormBase.SetUnitData(UnitNo, IDENT_RECT_OUTER_WIDTH, Me.m_rect.Width)
            OnUpdate(UPDATE_TYPE.Rectangle)
        End If
    End Sub

    ''' <summary>
    ''' 幅Y
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub valY_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles valY.ValueChanged
        If m_isSuspend Then Return

        ' Height changes also move the maximum of valMaskY through the rectangle refresh.
        If Me.m_rect.Height <> CInt(Me.valY.Value) Then
            Me.m_rect.Height = CInt(Me.valY.Value)
            FZ_FormBase.FZ_FormBase.SetUnitData(UnitNo, IDENT_RECT_OUTER_HEIGHT, Me.m_rect.Height)
            OnUpdate(UPDATE_TYPE.Rectangle)
        End If
    End Sub

    ''' <summary>
    ''' 中抜きX
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub valMaskX_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles valMaskX.ValueChanged
        If m_isSuspend Then Return

        ' Hollow sizes are only saved here; their upper limit comes from the outer size in
        ' OnUpdate_Rectangle.
        If Me.m_rect.MaskWidth <> CInt(Me.valMaskX.Value) Then
            Me.m_rect.MaskWidth = CInt(Me.valMaskX.Value)
            FZ_FormBase.FZ_FormBase.SetUnitData(UnitNo, IDENT_RECT_HOLLOW_WIDTH, Me.m_rect.MaskWidth)
            OnUpdate(UPDATE_TYPE.Rectangle)
        End If

    End Sub

    ''' <summary>
    ''' 中抜きY
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub valMaskY_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles valMaskY.ValueChanged
        If m_isSuspend Then Return

        If Me.m_rect.MaskHeight <> CInt(Me.valMaskY.Value) Then
            Me.m_rect.MaskHeight = CInt(Me.valMaskY.Value)
            FZ_FormBase.FZ_FormBase.SetUnitData(UnitNo, IDENT_RECT_HOLLOW_HEIGHT, Me.m_rect.MaskHeight)
            OnUpdate(UPDATE_TYPE.Rectangle)
        End If
    End Sub
#End Region

#Region "ダイヤイベント"

    ''' <summary>
    ''' 幅X
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub valDX_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles valDX.ValueChanged
        If Me.m_isSuspend Then Return

        ' The diamond handlers follow the rectangle pattern, using the diamond keys and
        ' UPDATE_TYPE.Diamond.
        If Me.m_dia.Width <> CInt(Me.valDX.Value) Then
            Me.m_dia.Width = CInt(Me.valDX.Value)
            FZ_FormBase.FZ_FormBase.SetUnitData(UnitNo, IDENT_DIAMOND_OUTER_WIDTH, Me.m_dia.Width)
            OnUpdate(UPDATE_TYPE.Diamond)
        End If
    End Sub

    ''' <summary>
    ''' 幅Y
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub valDY_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles valDY.ValueChanged
        If Me.m_isSuspend Then Return

        ' A new height becomes the new maximum of valDMaskY on refresh.
        If Me.m_dia.Height <> CInt(Me.valDY.Value) Then
            Me.m_dia.Height = CInt(Me.valDY.Value)
            FZ_FormBase.FZ_FormBase.SetUnitData(UnitNo, IDENT_DIAMOND_OUTER_HEIGHT, Me.m_dia.Height)
            OnUpdate(UPDATE_TYPE.Diamond)
        End If
    End Sub

    ''' <summary>
    ''' 中抜きX
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub valDMaskX_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles valDMaskX.ValueChanged
        If Me.m_isSuspend Then Return

        ' Saved only when the rounded hollow width differs.
        If Me.m_dia.MaskWidth <> CInt(Me.valDMaskX.Value) Then
            Me.m_dia.MaskWidth = CInt(Me.valDMaskX.Value)
            FZ_FormBase.FZ_FormBase.SetUnitData(UnitNo, IDENT_DIAMOND_HOLLOW_WIDTH, Me.m_dia.MaskWidth)
            OnUpdate(UPDATE_TYPE.Diamond)
        End If
    End Sub

    ''' <summary>
    ''' 中抜きY
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub valDMaskY_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles valDMaskY.ValueChanged
        If Me.m_isSuspend Then Return

        If Me.m_dia.MaskHeight <> CInt(Me.valDMaskY.Value) Then
            Me.m_dia.MaskHeight = CInt(Me.valDMaskY.Value)
            FZ_FormBase.FZ_FormBase.SetUnitData(UnitNo, IDENT_DIAMOND_HOLLOW_HEIGHT, Me.m_dia.MaskHeight)
            OnUpdate(UPDATE_TYPE.Diamond)
        End If
    End Sub
#End Region

    ''' <summary>
    ''' マスクチェックボックス
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub chkMask_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkCrossMask.CheckedChanged, chkCircleMask.CheckedChanged, chkRectMask.CheckedChanged, chkDiamondMask.CheckedChanged
        If m_isSuspend Then Return
        ' One handler serves all four checkboxes, and the sender's state becomes the shared flag.
        Dim chkMask As CheckBox = CType(sender, CheckBox)

        If chkMask.Checked Then
            m_maskEnable = True
            ' The flag is stored as the Double 1.0 or 0.0, while LoadSetting reads it back with
            ' GetUnitDataBool.
            FZ_FormBase.FZ_FormBase.SetUnitData(UnitNo, IDENT_HOLLOW_ENABLE, 1.0R)
        Else
            m_maskEnable = False
            FZ_FormBase.FZ_FormBase.SetUnitData(UnitNo, IDENT_HOLLOW_ENABLE, 0.0R)
        End If

        ' A shared-group refresh copies the new flag to the other three checkboxes and their
        ' groups; their CheckedChanged events are ignored during the suspension.
        OnUpdate(UPDATE_TYPE.Common)
    End Sub

    ''' <summary>
    ''' 図形変更
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub tabShape_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tabShape.SelectedIndexChanged
        If m_isSuspend Then Return

        ' The tab position is cast straight to ShapeType and saved as an integer, the reverse of
        ' the index mapping in OnUpdate_Common.
        m_shape = CType(tabShape.SelectedIndex, ShapeType)
        FZ_FormBase.FZ_FormBase.SetUnitData(UnitNo, IDENT_SHAPETYPE, CInt(m_shape))
        ' The shared-group refresh reselects the same tab and redraws the image for the new shape.
        OnUpdate(UPDATE_TYPE.Common)
    End Sub

    ''' <summary>
    ''' 外形側オフセット
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub valOffset_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles valOffset.ValueChanged
        If Me.m_isSuspend Then Return

        ' The offset and the smoothing count follow the compare, round and save pattern and
        ' refresh only the shared group.
        If m_offset <> CInt(Me.valOffset.Value) Then
            m_offset = CInt(Me.valOffset.Value)
            FZ_FormBase.FZ_FormBase.SetUnitData(UnitNo, IDENT_OFFSET, m_offset)
            OnUpdate(UPDATE_TYPE.Common)
        End If
    End Sub

    ''' <summary>
    ''' スムース回数
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub valSmooth_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles valSmooth.ValueChanged
        If Me.m_isSuspend Then Return

        ' With no change after rounding, nothing is saved and no refresh runs.
        If m_smoothCount <> CInt(Me.valSmooth.Value) Then
            m_smoothCount = CInt(Me.valSmooth.Value)
            FZ_FormBase.FZ_FormBase.SetUnitData(UnitNo, IDENT_SMOOTHCOUNT, m_smoothCount)
            OnUpdate(UPDATE_TYPE.Common)
        End If
    End Sub

    ''' <summary>
    ''' 中心X・Y
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub stdMain_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles stdMain.ValueChanged
        If Me.m_isSuspend Then Return

        ' X and Y are compared separately, so a move on one axis writes only that key, and
        ' isChange gives a single refresh even when both change.
        Dim isChange As Boolean = False
        If m_cx <> CInt(Me.stdMain.PositionX) Then
            m_cx = CInt(Me.stdMain.PositionX)
            FZ_FormBase.FZ_FormBase.SetUnitData(UnitNo, IDENT_CX, m_cx)
            isChange = True
        End If
        If m_cy <> CInt(Me.stdMain.PositionY) Then
            m_cy = CInt(Me.stdMain.PositionY)
            FZ_FormBase.FZ_FormBase.SetUnitData(UnitNo, IDENT_CY, m_cy)
            isChange = True
        End If

        ' With no change on either axis, the image is not redrawn.
        If isChange Then
            OnUpdate(UPDATE_TYPE.Common)
        End If
    End Sub

    ''' <summary>
    ''' 回転角
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub valAngle_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles valAngle.ValueChanged
        If Me.m_isSuspend Then Return

        ' The angle is compared and stored as a Double with no CInt, so fractional angles are kept
        ' and any exact difference triggers a save.
        If m_angle <> Me.valAngle.Value Then
            m_angle = Me.valAngle.Value
            FZ_FormBase.FZ_FormBase.SetUnitData(UnitNo, IDENT_ANGLE, m_angle)
            OnUpdate(UPDATE_TYPE.Common)
        End If
    End Sub

    ''' <summary>
    ''' 正面色輝度限界値
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub valForeColor_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles valForeColor.ValueChanged
        If Me.m_isSuspend Then Return

        ' Changing a limit also recolors its gray swatch through the shared-group refresh.
        If m_foreColor <> CInt(Me.valForeColor.Value) Then
            m_foreColor = CInt(Me.valForeColor.Value)
            FZ_FormBase.FZ_FormBase.SetUnitData(UnitNo, IDENT_FORECOLOR, m_foreColor)
            OnUpdate(UPDATE_TYPE.Common)
        End If
    End Sub

    ''' <summary>
    ''' 背面色輝度限界値
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub valBackColor_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles valBackColor.ValueChanged
        If Me.m_isSuspend Then Return

        ' The same flow as the front limit, using the back key and the back swatch.
        If m_backColor <> CInt(Me.valBackColor.Value) Then
            m_backColor = CInt(Me.valBackColor.Value)
            FZ_FormBase.FZ_FormBase.SetUnitData(UnitNo, IDENT_BACKCOLOR, m_backColor)
            OnUpdate(UPDATE_TYPE.Common)
        End If
    End Sub

    ''' <summary>
    ''' 再登録ボタン
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub btnRegist_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRegist.Click
        ' Writes 1 to the reregister key on every click. This handler has no m_isSuspend check and
        ' calls no OnUpdate, so the form's fields and controls stay as they are.
        FZ_FormBase.FZ_FormBase.SetUnitData(UnitNo, IDENT_REGIST, 1)
    End Sub

    ''' <summary>
    ''' 詳細設定ボタン
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub btnDetail_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuDetail.Click
        ' Ignored during a refresh, like the value handlers.
        If Me.m_isSuspend Then Return

        ' The dialog edits m_table built in LoadSetting, and Using disposes the dialog once
        ' ShowDialog returns.
        Using dialog As New ParamListDialog(Me.m_table)
            dialog.Text = Common.GetUnitText(UnitNo, "DetailSetting")
            ' Shown modally with this form as its owner.
            dialog.ShowDialog(Me)
        End Using
    End Sub

#End Region

End Class
