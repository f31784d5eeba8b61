' Base user control for parts placed on a custom dialog. It holds two data links (main and sub)
' that say where a part reads and writes its value. It also switches the look of its border panels
' through EditMode, and lets the user move or resize the part on a snapping grid. Each drag
' handler acts only while MoveFlag holds its own MoveState, and measures the drag from StartPoint.
' On mouse move it draws a preview with Common.ResizeFrame; on mouse up it removes the preview,
' applies the snapped bounds through SetBound and resets MoveFlag to None. Subclasses override the
' virtual hooks and use the shared GetStringValue/SetStringValue helpers to resolve a DataLinkInfo
' against unit data, system data or variables.
Imports System.ComponentModel

<Serializable()> _
Public Class FormParts_Base

#Region "Members"
    ''' <summary>
    ''' Backing store for Serializer; SaveToSerializer and SaveAllSettings dereference it, so it has
    ''' to be assigned before either is called.
    ''' </summary>
    Private _serializer As Serializer
    ''' <summary>
    ''' Mouse position inside the grabbed panel when a drag began; every move/resize handler
    ''' subtracts it from e.X/e.Y to get the drag offset.
    ''' </summary>
    Private _startPoint As Point
    ''' <summary>
    ''' Which drag is in progress; each MouseMove/MouseUp handler below does nothing unless this
    ''' equals its own MoveState, and the MouseUp handlers set it back to None.
    ''' </summary>
    Private _moveFlag As MoveState = MoveState.None
    Private _moveFlagKey As MoveState = MoveState.None
    ''' <summary>
    ''' Written only through EditMode, whose setter also restyles the border panels; the constructor
    ''' assigns EditMode = View so the panels start hidden rather than as designed.
    ''' </summary>
    Private _modeEdit As MODE = MODE.View
    Private _iconImage As System.Drawing.Image = Nothing
    ''' <summary>
    ''' True only for the duration of the DataChanged event raised by OnDataChaged, and exposed
    ''' read-only as StopChangeEvent.
    ''' </summary>
    Private _stopChangeEvent As Boolean = False
    ''' <summary>
    ''' Snap step used by FixedPosition; the default 1 leaves positions unchanged, and it must stay
    ''' non-zero because FixedPosition divides by it.
    ''' </summary>
    Private _gridSize As Integer = 1
    ''' <summary>
    ''' Fields with suffix 1 make up the DataIndex.Main link that CreateLinkInfo copies; the suffix
    ''' 2 fields make up the Sub link.
    ''' </summary>
    Private _unitNo1 As String = ""
    Private _unitLabel1 As String = ""
    Private _unitIdent1 As String = ""
    Private _dataNo1 As Integer = 0
    Private _dataIdent1 As String = ""
    ''' <summary>
    ''' Holds a DataType value as an Integer; it decides which of the other link fields
    ''' GetStringValue, SetStringValue and IsSame look at.
    ''' </summary>
    Private _dataType1 As Integer = DataType.UnitDataNo
    Private _sysIdentA1 As String = ""
    Private _sysIdentB1 As String = ""
    Private _sceneVar1 As String = ""
    Private _sysVar1 As String = ""

    ''' <summary>
    ''' Second link set, read by CreateLinkInfo for any index other than DataIndex.Main.
    ''' </summary>
    Private _unitNo2 As String = ""
    Private _unitIdent2 As String = ""
    Private _unitLabel2 As String = ""
    Private _dataNo2 As Integer = 0
    Private _dataIdent2 As String = ""
    Private _dataType2 As Integer = DataType.UnitDataNo
    Private _sysIdentA2 As String = ""
    Private _sysIdentB2 As String = ""
    Private _sceneVar2 As String = ""
    Private _sysVar2 As String = ""

    ''' <summary>
    ''' Starts at 100; InitializeSetting changes it to 200, while SaveAllSettings writes the literal
    ''' 200 rather than this field.
    ''' </summary>
    Private m_Version As Integer = 100
    ''' <summary>
    ''' Defaults to -1 and is only stored and returned through DialogMode in this class.
    ''' </summary>
    Private m_dialogMode As Integer = -1
#End Region

    ''' <summary>
    ''' Value snapshot of one data link, filled by CreateLinkInfo; linkType carries a DataType value
    ''' that selects which of the remaining fields matter.
    ''' </summary>
    Public Structure DataLinkInfo
        Public linkType As Integer
        Public unitNo As String
        Public unitLabel As String
        Public unitIdent As String
        Public dataNo As Integer
        Public dataIdent As String
        Public sysIdentA As String
        Public sysIdentB As String
        Public sceneVar As String
        Public sysVar As String


        ''' <summary>
        ''' Compares only the fields relevant to linkType, so two SceneVar links with the same
        ''' sceneVar match even if their unit fields differ. Two None links always match, and a
        ''' linkType outside the enum returns False even when every field is equal. VB string
        ''' &lt;&gt; treats Nothing and "" as equal.
        ''' </summary>
        Public Function IsSame(ByVal info As DataLinkInfo) As Boolean
            If Me.linkType <> info.linkType Then
                Return False
            End If

            ' For unit-data-by-number links, all three unit fields plus dataNo must agree;
            ' dataIdent is ignored.
            Select Case Me.linkType
                Case DataType.UnitDataNo
                    If Me.unitNo <> info.unitNo Then
                        Return False
                    End If
                    If Me.unitLabel <> info.unitLabel Then
                        Return False
                    End If
                    If Me.unitIdent <> info.unitIdent Then
                        Return False
                    End If
                    If Me.dataNo <> info.dataNo Then
                        Return False
                    End If

                ' Same unit checks as the number case, but the data item is compared by dataIdent
                ' instead of dataNo.
                Case DataType.UnitDataIdent
                    If Me.unitNo <> info.unitNo Then
                        Return False
                    End If
                    If Me.unitLabel <> info.unitLabel Then
                        Return False
                    End If
                    If Me.unitIdent <> info.unitIdent Then
                        Return False
                    End If
                    If Me.dataIdent <> info.dataIdent Then
                        Return False
                    End If

                ' System data is addressed by the pair sysIdentA/sysIdentB, so both must agree.
                Case DataType.SystemData
                    If Me.sysIdentA <> info.sysIdentA Then
                        Return False
                    End If
                    If Me.sysIdentB <> info.sysIdentB Then
                        Return False
                    End If
                Case DataType.SceneVar
                    If Me.sceneVar <> info.sceneVar Then
                        Return False
                    End If
                Case DataType.SystemVar
                    If Me.sysVar <> info.sysVar Then
                        Return False
                    End If
                ' A None link carries no address, so nothing beyond the already equal linkType is
                ' compared.
                Case DataType.None
                    'nop
                Case Else
                    ' Unrecognised link types are treated as different.
                    Return False


            End Select


            Return True
        End Function

    End Structure

#Region "Enum"
    ''' <summary>
    ''' Chooses which of the two link field sets CreateLinkInfo reads.
    ''' </summary>
    Public Enum DataIndex
        Main = 0
        [Sub] = 1
    End Enum

    ''' <summary>
    ''' Values stored in DataType1/DataType2 and DataLinkInfo.linkType. Unit data is addressed by
    ''' number or identifier within a unit, SystemData by two identifiers, and SceneVar/SystemVar by
    ''' variable name through VariableManager.
    ''' </summary>
    Public Enum DataType
        UnitDataNo = 0
        UnitDataIdent = 1
        SystemData = 2
        SceneVar = 3
        SystemVar = 4
        None = 5
    End Enum

#End Region

#Region "Events"
    ''' <summary>
    ''' Shadows hides any same-named member inherited from the base control; OnDataChaged is the
    ''' only place in this class that raises it.
    ''' </summary>
    Public Shadows Event DataChanged(ByVal sender As Object, ByVal e As System.EventArgs)

    ''' <summary>
    ''' Raised at the end of each ChangeTo*Mode method, so every assignment to EditMode with a known
    ''' mode raises it, even when the mode is unchanged.
    ''' </summary>
    Public Shadows Event EditModeChanged(ByVal sender As Object, ByVal e As System.EventArgs)

    ''' <summary>
    ''' Raised after a move with the applied location offset. After a left, top or
    ''' corner-with-left/top resize it is raised with Nothing as the event args, so handlers must
    ''' accept a null e; right, bottom and right-bottom resizes raise no event.
    ''' </summary>
    Public Event Moved(ByVal sender As Object, ByVal e As MovedEventArgs)
    Public Event DragStart(ByVal sender As Object, ByVal e As System.EventArgs)
    ''' <summary>
    ''' Raised on each mouse move during a move drag, with the offset between the snapped preview
    ''' position and the current location.
    ''' </summary>
    Public Event Draging(ByVal sender As Object, ByVal e As MovedEventArgs)
#End Region

    Public Sub New()
        MyBase.New()

        ' Creates the designer-made border and resize panels that the rest of the constructor and
        ' the mode methods refer to.
        Me.InitializeComponent()

        'Õw’èÏÝƒf[ƒ^ˆá‚¢–hŽ~
        Dim ctrl As Control
        ' Tags each child present right after InitializeComponent; controls a subclass adds in its
        ' own constructor run later and do not get the tag.
        For Each ctrl In Me.Controls
            ctrl.Tag = "BASE_PARTS"
        Next
        Me.TabStop = True

        ' Going through the property rather than the field runs ChangeToViewMode, which hides the
        ' four base panels and sends them behind the part's content.
        Me.EditMode = MODE.View

        ' The four base edge panels share pnlLock_MouseDown; each corner and edge resize panel
        ' gets its own MouseDown handler. The matching MouseMove/MouseUp handlers are bound with
        ' Handles clauses further down.
        AddHandler pnlResizeRightBottom.MouseDown, AddressOf pnlResizeRightBottom_MouseDown
        AddHandler pnlResizeTopBase.MouseDown, AddressOf pnlLock_MouseDown
        AddHandler pnlResizeLeftBottom.MouseDown, AddressOf pnlResizeLeftBottom_MouseDown
        AddHandler pnlResizeLeftBase.MouseDown, AddressOf pnlLock_MouseDown
        AddHandler pnlResizeRightBase.MouseDown, AddressOf pnlLock_MouseDown
        AddHandler pnlResizeBottomBase.MouseDown, AddressOf pnlLock_MouseDown
        AddHandler pnlResizeLeftTop.MouseDown, AddressOf pnlResizeLeftTop_MouseDown
        AddHandler pnlResizeRightTop.MouseDown, AddressOf pnlResizeRightTop_MouseDown
        AddHandler pnlResizeLeft.MouseDown, AddressOf pnlResizeLeft_MouseDown
        AddHandler pnlResizeBottom.MouseDown, AddressOf pnlResizeBottom_MouseDown
        AddHandler pnlResizeRight.MouseDown, AddressOf pnlResizeRight_MouseDown
        AddHandler pnlResizeTop.MouseDown, AddressOf pnlResizeTop_MouseDown
    End Sub

#Region "Property"

    ''' <summary>
    ''' Only stored and returned here; the default comes from m_dialogMode (-1).
    ''' </summary>
    Public Property DialogMode() As Integer
        Get
            Return Me.m_dialogMode
        End Get
        Set(ByVal value As Integer)
            Me.m_dialogMode = value
        End Set
    End Property


    ''' <summary>
    ''' ”CˆÓ‚ÌƒRƒ“ƒgƒ[ƒ‹‚ÌƒvƒƒpƒeƒB‚ð—pˆÓ‚³‚ê‚½’l‚É‚·‚é
    ''' </summary>
    ''' <param name="paramName">ƒvƒƒpƒeƒBƒpƒX</param>
    ''' <param name="valueString">’l</param>
    Public Function SetValueToControl(ByVal controlPath As String, _
                                      ByVal paramName As String, _
                                      ByVal valueString As String) As Boolean
        ' The control path is resolved from the top-level control, so the target can be any
        ' control on the dialog, not only a child of this part. A missing control, a missing
        ' property or any conversion or set failure all return False instead of throwing.
        Dim targetControl As Control = _
             CustomDialog.Serializer.GetControlFromPath(Me.TopLevelControl, controlPath)

        If targetControl Is Nothing Then
            Return False
        End If

        ' Searching the control's own declared properties first means a property redeclared on the
        ' control's type is found without the ambiguity GetProperty can hit when a base class has
        ' one of the same name.
        Dim prop As System.Reflection.PropertyInfo = _
                  targetControl.GetType().GetProperty(paramName, _
                  System.Reflection.BindingFlags.DeclaredOnly Or _
                  System.Reflection.BindingFlags.Public Or _
                  System.Reflection.BindingFlags.Instance)

        If prop Is Nothing Then
            ' Falls back to public instance properties including inherited ones, such as Text or
            ' Visible declared on Control.
            prop = targetControl.GetType().GetProperty(paramName, _
                 System.Reflection.BindingFlags.Public Or _
                 System.Reflection.BindingFlags.Instance)
            If prop Is Nothing Then
                Return False
            End If
        End If

        Try
            ' The string is converted to the property's declared type by the Serializer helper;
            ' e.g. a Boolean property receives the converted value of a string like "True".
            Dim val As Object = _
                CustomDialog.Serializer.GetConvertedObject(prop.PropertyType, valueString)
            prop.SetValue(targetControl, val, Nothing)
        Catch ex As Exception
            Return False
        End Try

        Return True

    End Function

    ''' <summary>ƒRƒ“ƒgƒ[ƒ‹‚ÌƒvƒƒpƒeƒB’l‚ð•¶Žš—ñ‚Å”½‰f</summary>
    ''' <param name="paramName">ƒvƒƒpƒeƒBƒpƒX</param>
    ''' <param name="valueString">ƒRƒ“ƒgƒ[ƒ‹ƒvƒƒpƒeƒB‚Ì’l•¶Žš—ñ</param>
    Public Function GetValueFromControl(ByVal controlPath As String, _
                                      ByVal paramName As String, _
                                      ByRef valueString As String) As Boolean
        ' Mirror of SetValueToControl: it looks up the control and property the same way, and on
        ' any failure returns False, leaving valueString as it was.
        Dim targetControl As Control = _
                CustomDialog.Serializer.GetControlFromPath(Me.TopLevelControl, controlPath)

        If targetControl Is Nothing Then
            Return False
        End If

        Dim prop As System.Reflection.PropertyInfo = _
            targetControl.GetType().GetProperty(paramName, _
            System.Reflection.BindingFlags.DeclaredOnly Or _
            System.Reflection.BindingFlags.Public Or _
            System.Reflection.BindingFlags.Instance)
        If prop Is Nothing Then
            prop = targetControl.GetType().GetProperty(paramName, _
                System.Reflection.BindingFlags.Public Or _
                System.Reflection.BindingFlags.Instance)

            If prop Is Nothing Then
                Return False
            End If
        End If

        Try
            Dim val As Object = Nothing
            val = prop.GetValue(targetControl, Nothing)
            ' The property value is turned back into a string using the property's declared type,
            ' matching the conversion SetValueToControl applies in the other direction.
            valueString = CustomDialog.Serializer.GetConvertedString(prop.PropertyType, val)

        Catch ex As Exception
            Return False
        End Try

        Return True


    End Function

#End Region

#Region "Form state change"
    'ƒ‚[ƒhØ‚è‘Ö‚¦
    Private Sub ChangeToEditMode()
        ' Edit mode shows the four base panels in the scroll-bar colour and raises them above the
        ' part's content so they receive the mouse. The corner and edge panels keep whatever
        ' colours the previous mode gave them.
        Me.SuspendLayout()
        pnlResizeTopBase.Visible = True
        pnlResizeBottomBase.Visible = True
        pnlResizeRightBase.Visible = True
        pnlResizeLeftBase.Visible = True


        pnlResizeTopBase.BackColor = System.Drawing.SystemColors.ScrollBar
        pnlResizeBottomBase.BackColor = System.Drawing.SystemColors.ScrollBar
        pnlResizeRightBase.BackColor = System.Drawing.SystemColors.ScrollBar
        pnlResizeLeftBase.BackColor = System.Drawing.SystemColors.ScrollBar


        ' Bringing the panels to the front puts them above child controls in the z-order; without
        ' it, content could cover the grab areas.
        pnlResizeRightBase.BringToFront()
        pnlResizeLeftBase.BringToFront()
        pnlResizeBottomBase.BringToFront()
        pnlResizeTopBase.BringToFront()


        ' Layout was suspended so the visibility and z-order changes are applied in one pass
        ' before EditModeChanged handlers see the new state.
        Me.ResumeLayout()

        RaiseEvent EditModeChanged(Me, New System.EventArgs)

    End Sub

    ''' <summary>
    ''' Hides the base panels and moves them behind the content; the panel changes are the same as
    ''' ChangeToViewMode, so only the stored mode tells Lock and View apart.
    ''' </summary>
    Private Sub ChangeToLockMode()
        Me.SuspendLayout()
        pnlResizeTopBase.Visible = False
        pnlResizeBottomBase.Visible = False
        pnlResizeRightBase.Visible = False
        pnlResizeLeftBase.Visible = False

        pnlResizeRightBase.SendToBack()
        pnlResizeLeftBase.SendToBack()
        pnlResizeBottomBase.SendToBack()
        pnlResizeTopBase.SendToBack()

        Me.ResumeLayout()

        RaiseEvent EditModeChanged(Me, New System.EventArgs)

    End Sub

    ''' <summary>
    ''' Custom mode colours both the base panels and all eight resize panels gray, and gives the
    ''' resize panels a white focused inside colour.
    ''' </summary>
    Private Sub ChangeToCustomMode()
        Me.SuspendLayout()
        pnlResizeTopBase.Visible = True
        pnlResizeBottomBase.Visible = True
        pnlResizeRightBase.Visible = True
        pnlResizeLeftBase.Visible = True

        pnlResizeTopBase.BackColor = Color.Gray
        pnlResizeBottomBase.BackColor = Color.Gray
        pnlResizeRightBase.BackColor = Color.Gray
        pnlResizeLeftBase.BackColor = Color.Gray

        pnlResizeLeftTop.BackColor = Color.Gray
        pnlResizeTop.BackColor = Color.Gray
        pnlResizeRightTop.BackColor = Color.Gray
        pnlResizeRight.BackColor = Color.Gray
        pnlResizeRightBottom.BackColor = Color.Gray
        pnlResizeBottom.BackColor = Color.Gray
        pnlResizeLeftBottom.BackColor = Color.Gray
        pnlResizeLeft.BackColor = Color.Gray

        pnlResizeLeftTop.InsideColorFocused = Color.White
        pnlResizeTop.InsideColorFocused = Color.White
        pnlResizeRightTop.InsideColorFocused = Color.White
        pnlResizeRight.InsideColorFocused = Color.White
        pnlResizeRightBottom.InsideColorFocused = Color.White
        pnlResizeBottom.InsideColorFocused = Color.White
        pnlResizeLeftBottom.InsideColorFocused = Color.White
        pnlResizeLeft.InsideColorFocused = Color.White


        pnlResizeRightBase.BringToFront()
        pnlResizeLeftBase.BringToFront()
        pnlResizeBottomBase.BringToFront()
        pnlResizeTopBase.BringToFront()


        Me.ResumeLayout()

        RaiseEvent EditModeChanged(Me, New System.EventArgs)
    End Sub

    ''' <summary>
    ''' Same steps as ChangeToCustomMode but in sky blue, so a selected part is told apart from a
    ''' custom-mode one only by colour.
    ''' </summary>
    Private Sub ChangeToSelectedMode()
        Me.SuspendLayout()
        pnlResizeTopBase.Visible = True
        pnlResizeBottomBase.Visible = True
        pnlResizeRightBase.Visible = True
        pnlResizeLeftBase.Visible = True

        pnlResizeTopBase.BackColor = Color.SkyBlue
        pnlResizeBottomBase.BackColor = Color.SkyBlue
        pnlResizeRightBase.BackColor = Color.SkyBlue
        pnlResizeLeftBase.BackColor = Color.SkyBlue

        pnlResizeLeftTop.BackColor = Color.SkyBlue
        pnlResizeTop.BackColor = Color.SkyBlue
        pnlResizeRightTop.BackColor = Color.SkyBlue
        pnlResizeRight.BackColor = Color.SkyBlue
        pnlResizeRightBottom.BackColor = Color.SkyBlue
        pnlResizeBottom.BackColor = Color.SkyBlue
        pnlResizeLeftBottom.BackColor = Color.SkyBlue
        pnlResizeLeft.BackColor = Color.SkyBlue

        pnlResizeLeftTop.InsideColorFocused = Color.White
        pnlResizeTop.InsideColorFocused = Color.White
        pnlResizeRightTop.InsideColorFocused = Color.White
        pnlResizeRight.InsideColorFocused = Color.White
        pnlResizeRightBottom.InsideColorFocused = Color.White
        pnlResizeBottom.InsideColorFocused = Color.White
        pnlResizeLeftBottom.InsideColorFocused = Color.White
        pnlResizeLeft.InsideColorFocused = Color.White

        pnlResizeRightBase.BringToFront()
        pnlResizeLeftBase.BringToFront()
        pnlResizeBottomBase.BringToFront()
        pnlResizeTopBase.BringToFront()

        Me.ResumeLayout()

        RaiseEvent EditModeChanged(Me, New System.EventArgs)
    End Sub


    ''' <summary>
    ''' Same layout as Selected, but using the system highlight colour for the base and resize
    ''' panels.
    ''' </summary>
    Private Sub ChangeToFocusedMode()
        Me.SuspendLayout()
        pnlResizeTopBase.Visible = True
        pnlResizeBottomBase.Visible = True
        pnlResizeRightBase.Visible = True
        pnlResizeLeftBase.Visible = True

        pnlResizeTopBase.BackColor = System.Drawing.SystemColors.Highlight
        pnlResizeBottomBase.BackColor = System.Drawing.SystemColors.Highlight
        pnlResizeRightBase.BackColor = System.Drawing.SystemColors.Highlight
        pnlResizeLeftBase.BackColor = System.Drawing.SystemColors.Highlight

        pnlResizeLeftTop.BackColor = System.Drawing.SystemColors.Highlight
        pnlResizeTop.BackColor = System.Drawing.SystemColors.Highlight
        pnlResizeRightTop.BackColor = System.Drawing.SystemColors.Highlight
        pnlResizeRight.BackColor = System.Drawing.SystemColors.Highlight
        pnlResizeRightBottom.BackColor = System.Drawing.SystemColors.Highlight
        pnlResizeBottom.BackColor = System.Drawing.SystemColors.Highlight
        pnlResizeLeftBottom.BackColor = System.Drawing.SystemColors.Highlight
        pnlResizeLeft.BackColor = System.Drawing.SystemColors.Highlight

        pnlResizeLeftTop.InsideColorFocused = Color.White
        pnlResizeTop.InsideColorFocused = Color.White
        pnlResizeRightTop.InsideColorFocused = Color.White
        pnlResizeRight.InsideColorFocused = Color.White
        pnlResizeRightBottom.InsideColorFocused = Color.White
        pnlResizeBottom.InsideColorFocused = Color.White
        pnlResizeLeftBottom.InsideColorFocused = Color.White
        pnlResizeLeft.InsideColorFocused = Color.White


        pnlResizeRightBase.BringToFront()
        pnlResizeLeftBase.BringToFront()
        pnlResizeBottomBase.BringToFront()
        pnlResizeTopBase.BringToFront()
        Me.ResumeLayout()

        RaiseEvent EditModeChanged(Me, New System.EventArgs)
    End Sub

    ''' <summary>
    ''' View mode hides the border panels and sends them behind the content, so the part shows only
    ''' its own controls and takes no drag input from them.
    ''' </summary>
    Private Sub ChangeToViewMode()
        Me.SuspendLayout()
        pnlResizeTopBase.Visible = False
        pnlResizeBottomBase.Visible = False
        pnlResizeRightBase.Visible = False
        pnlResizeLeftBase.Visible = False

        pnlResizeRightBase.SendToBack()
        pnlResizeLeftBase.SendToBack()
        pnlResizeBottomBase.SendToBack()
        pnlResizeTopBase.SendToBack()


        Me.ResumeLayout()

        RaiseEvent EditModeChanged(Me, New System.EventArgs)

    End Sub

    ''' <summary>
    ''' Any index other than Main yields the Sub link. String properties are read through their
    ''' getters, which turn Nothing into "", except DataIdent1/DataIdent2, which return the field as
    ''' stored.
    ''' </summary>
    Public Function CreateLinkInfo(ByVal index As DataIndex) As DataLinkInfo
        Dim info As DataLinkInfo

        If index = DataIndex.Main Then
            info.linkType = Me.DataType1
            info.unitNo = Me.UnitNo1
            info.unitLabel = Me.UnitLabel1
            info.unitIdent = Me.UnitIdent1
            info.dataNo = Me.DataNo1
            info.dataIdent = Me.DataIdent1
            info.sysIdentA = Me.SystemDataIdentA1
            info.sysIdentB = Me.SystemDataIdentB1
            info.sceneVar = Me.SceneVar1
            info.sysVar = Me.SystemVar1
        Else
            info.linkType = Me.DataType2
            info.unitNo = Me.UnitNo2
            info.unitLabel = Me.UnitLabel2
            info.unitIdent = Me.UnitIdent2
            info.dataNo = Me.DataNo2
            info.dataIdent = Me.DataIdent2
            info.sysIdentA = Me.SystemDataIdentA2
            info.sysIdentB = Me.SystemDataIdentB2
            info.sceneVar = Me.SceneVar2
            info.sysVar = Me.SystemVar2
        End If

        Return info
    End Function

    ''' <summary>
    ''' Numeric view of a link: the string value is parsed when IsNumeric accepts it and 0 is
    ''' returned otherwise, e.g. "12.5" gives 12.5 while "" from a None link gives 0.
    ''' </summary>
    Protected Shared Function GetDoubleValue(ByVal info As DataLinkInfo) As Double
        Dim ret As Double = 0

        Dim value As String = GetStringValue(info)
        If IsNumeric(value) Then
            ret = Double.Parse(value)
        End If

        Return ret

    End Function

    ''' <summary>
    ''' A non-empty unitLabel takes priority: the unit number comes from the first unit with that
    ''' label. Otherwise it comes from Common.NumberCheck over unitNo and unitIdent. The result is
    ''' whatever the read leaves in str, so None and unknown link types yield "".
    ''' </summary>
    Protected Shared Function GetStringValue(ByVal info As DataLinkInfo) As String
        Dim str As String = ""

        Select Case info.linkType
            Case DataType.UnitDataNo
                If info.unitLabel Is Nothing OrElse info.unitLabel = "" Then
                    Dim unitNo As Integer = Common.NumberCheck(info.unitNo, info.unitIdent)
                    FZ_FormBase.FZ_FormBase.GetUnitData(unitNo, info.dataNo, str)
                Else
                    Dim unitNo As Integer = Common.GetFirstUnitNoFromLabel(info.unitLabel)
                    FZ_FormBase.FZ_FormBase.GetUnitData(unitNo, info.dataNo, str)
                End If
            Case DataType.UnitDataIdent
                If info.unitLabel Is Nothing OrElse info.unitLabel = "" Then
                    Dim unitNo As Integer = Common.NumberCheck(info.unitNo, info.unitIdent)
                    FZ_FormBase.FZ_FormBase.GetUnitData(unitNo, info.dataIdent, str)
                Else
                    Dim unitNo As Integer = Common.GetFirstUnitNoFromLabel(info.unitLabel)
                    FZ_FormBase.FZ_FormBase.GetUnitData(unitNo, info.dataIdent, str)
                End If

            Case DataType.SystemData
                FZ_FormBase.FZ_FormBase.GetSystemData(info.sysIdentA, info.sysIdentB, str)
            Case DataType.SystemVar
                ' Variable names are qualified by scope before lookup, e.g. sysVar "Count" is read
                ' as "SY.Count" and sceneVar "Count" as "SC.Count".
                VariableManager.Variable.GetValue("SY." + info.sysVar, str)
            Case DataType.SceneVar
                VariableManager.Variable.GetValue("SC." + info.sceneVar, str)
            Case DataType.None
                'nop
        End Select

        Return str

    End Function

    ''' <summary>
    ''' Returns True on success. Unit data writes report a Boolean directly, system data and
    ''' variable writes count a return code of 0 as success, a None link succeeds with nothing
    ''' written, and an unknown link type returns False.
    ''' </summary>
    Protected Shared Function SetStringValue(ByVal info As DataLinkInfo, ByVal value As String) As Boolean
        Dim retValue As Boolean = False

        ' Nothing is replaced with "" so the lower write functions always receive a string.
        If value Is Nothing Then
            value = ""
        End If

        Select Case info.linkType
            Case DataType.UnitDataNo
                ' As in GetStringValue, a non-empty unit label selects the unit by label;
                ' otherwise the unit number string is used.
                If info.unitLabel Is Nothing OrElse info.unitLabel = "" Then
                    retValue = Common.SetItemUnitDataByNo(info.unitNo, info.dataNo, value, False)
                Else
                    retValue = Common.SetItemUnitDataByLabel(info.unitLabel, info.dataNo, value, False)
                End If

            Case DataType.UnitDataIdent
                If info.unitLabel Is Nothing OrElse info.unitLabel = "" Then
                    retValue = Common.SetItemUnitDataByNo(info.unitNo, info.dataIdent, value, False)
                Else
                    retValue = Common.SetItemUnitDataByLabel(info.unitLabel, info.dataIdent, value, False)
                End If
            Case DataType.SystemData
                Dim ret As Integer
                ret = FZ_FormBase.FZ_FormBase.SetSystemData(info.sysIdentA, info.sysIdentB, value)
                If ret = 0 Then
                    retValue = True
                End If

            Case DataType.SystemVar
                Dim ret As Integer
                ' Uses the same "SY." and "SC." prefixes as GetStringValue, so a value written
                ' here is read back under the same name.
                ret = VariableManager.Variable.SetValue("SY." + info.sysVar, value)
                If ret = 0 Then
                    retValue = True
                End If
            Case DataType.SceneVar
                Dim ret As Integer
                ret = VariableManager.Variable.SetValue("SC." + info.sceneVar, value)
                If ret = 0 Then
                    retValue = True
                End If
            Case DataType.None
                retValue = True
            Case Else
        End Select

        Return retValue
    End Function

    Protected Shared Function SetDoubleValue(ByVal info As DataLinkInfo, ByVal value As Double) As Boolean
        ' The "R" round-trip format writes enough digits for the string to parse back to the same
        ' Double, e.g. 0.1 is written as "0.1" and 1/3 keeps all its significant digits.
        Return SetStringValue(info, value.ToString("R"))
    End Function

#End Region

#Region "Virtual Method"
    ''' <summary>
    ''' Default hooks for subclasses: SetData and GetData report success, GetText returns Nothing,
    ''' and the Sub hooks below do nothing.
    ''' </summary>
    Public Overridable Function SetData() As Boolean
        Return True
    End Function

    ''' <summary>ƒeƒLƒXƒgƒf[ƒ^‚ðValueControl‚ÉÝ’è‚·‚é</summary>
    ''' <returns>‚Í‚¦‚Åƒf[ƒ^‚ð“ü—Í/false‚¢‚¢‚¦</returns>
    Public Overridable Function GetData() As Boolean
        Return True
    End Function

    Public Overridable Function GetText() As String
        Return Nothing
    End Function

    Public Overridable Sub SetText(ByVal textString As String)
    End Sub

    ''' <summary>
    ''' ƒJƒXƒ^ƒ€•`‰æ—p
    ''' </summary>
    ''' <param name="graphic">CustomForm‚ÌOnPrint‚Å“n‚³‚ê‚éGraphics</param>
    ''' <param name="location">‚±‚ÌƒnƒCƒeƒ€‚Ì”z’u‚³‚ê‚éˆÊ’u</param>
    Public Overridable Sub DrawGraphic(ByVal graphic As System.Drawing.Graphics, _
                                       ByVal location As System.Drawing.Point)

    End Sub

    ''' <summary>Form‚ÌƒC‚©‚ÂÝ’èƒ_ƒCƒAƒƒO‚ªo‚é‚½‚Ñ–ˆ‚Éƒfƒtƒ‹ƒgƒCƒxƒ“ƒgÝ’è‚·‚é‚½‚ß</summary>
    Public Overridable Sub AddEventHandler()
    End Sub

    ''' <summary>Form‚ÌƒC‚©‚ÂÝ’èƒ_ƒCƒAƒƒO‚Â”‚¶‚é‚½‚Ñ–ˆ‚Éƒfƒtƒ‹ƒgƒCƒxƒ“ƒgÝ’è‰ðœ‚·‚é‚½‚ß</summary>
    Public Overridable Sub RemoveEventHandler()
    End Sub

    ''' <summary>
    ''' Records value under this control's serializer path, using the runtime type's public property
    ''' named propertyName only for its name and declared type. propertyName must name such a
    ''' property and Serializer must be assigned, or the lookup result or Serializer is dereferenced
    ''' as Nothing.
    ''' </summary>
    Protected Sub SaveToSerializer(ByVal control As Object, ByVal propertyName As String, ByVal value As Object)
        Dim controlPath As String = CustomDialog.Serializer.GetControlPath(control)
        Dim prop As System.Reflection.PropertyInfo = control.GetType().GetProperty(propertyName)
        Me.Serializer.SetValue(controlPath, prop.Name, prop.PropertyType, value)
    End Sub

    ''' <summary>
    ''' Writes the part's type name, Location, Size and a version of 200 under the part's own path,
    ''' so the part can be recreated and placed; subclasses override this to store more keys.
    ''' </summary>
    Public Overridable Sub SaveAllSettings()
        'Control.Locatin/SizeˆÈŠO‚ÌƒvƒƒpƒeƒB’l‚ðÝ’è‚·‚é
        Dim controlPath As String = CustomDialog.Serializer.GetControlPath(Me)
        Me.Serializer.SetValue(controlPath, "TypeName", GetType(String), Me.GetType().FullName)
        Me.Serializer.SetValue(controlPath, "Location", GetType(Point), Me.Location)
        Me.Serializer.SetValue(controlPath, "Size", GetType(Size), Me.Size)

        Me.Serializer.SetValue(controlPath, "Version", GetType(Integer), 200)

    End Sub

    ''' <summary>
    ''' Copies only the size; location and link settings are left to the destination or to
    ''' overrides.
    ''' </summary>
    Public Overridable Sub CopyTo(ByVal dest As FormParts_Base)
        dest.Size = Me.Size
    End Sub

    ''' <summary>
    ''' Lists the property idents GetProperty and SetProperty understand, qualified by control name;
    ''' e.g. "Part1" gives Part1.X, Part1.Y, Part1.Width, Part1.Height, Part1.Visible and
    ''' Part1.Enabled.
    ''' </summary>
    Public Shared Function GetPropertyList(ByVal ctrlName As String) As String()
        Dim ret As New List(Of String)

        ret.Add(ctrlName + ".X")
        ret.Add(ctrlName + ".Y")
        ret.Add(ctrlName + ".Width")
        ret.Add(ctrlName + ".Height")
        ret.Add(ctrlName + ".Visible")
        ret.Add(ctrlName + ".Enabled")

        Return ret.ToArray()
    End Function

    ''' <summary>
    ''' Unknown idents return RetCode.ERR and leave value untouched. While the parent form is
    ''' hidden, Visible and Enabled are reported as True instead of read, because Control.Visible
    ''' reads False whenever an ancestor is hidden.
    ''' </summary>
    Public Overridable Function GetProperty(ByVal ident As String, ByRef value As Object) As RetCode
        Dim ret As RetCode = RetCode.NORMAL
        Select Case ident
            Case "X"
                value = Me.Left
            Case "Y"
                value = Me.Top
            Case "Width"
                value = Me.Width
            Case "Visible"
                'Form•s‰Â‹K’è
                If Me.ParentForm.Visible = False Then
                    value = True
                Else
                    value = Me.Visible
                End If

            Case "Enabled"
                'Form‚ª•s‰Â‚É‚È‚Á‚Ä‚¢‚é‚Æ‚«‚ÍV‹K’è‚Æ‚·‚é
                If Me.ParentForm.Visible = False Then
                    value = True
                Else
                    value = Me.Enabled
                End If

            Case "Height"
                value = Me.Height

            Case Else
                ret = RetCode.ERR

        End Select

        Return ret

    End Function

    ''' <summary>
    ''' Values are converted with CInt/CBool, so "120" sets 120, 2.5 rounds to 2 (banker's
    ''' rounding), and a value that cannot convert makes the catch return ERR instead of throwing.
    ''' </summary>
    Public Overridable Function SetProperty(ByVal ident As String, ByVal value As Object) As RetCode
        Dim ret As RetCode = RetCode.NORMAL

        Try
            Select Case ident
                Case "X"
                    Me.Left = CInt(value)
                Case "Y"
                    Me.Top = CInt(value)
                Case "Width"
                    Me.Width = CInt(value)
                Case "Height"
                    Me.Height = CInt(value)
                Case "Visible"
                    Me.Visible = CBool(value)
                Case "Enabled"
                    Me.Enabled = CBool(value)
                Case Else
                    ret = RetCode.ERR

            End Select

        Catch ex As Exception
            ret = RetCode.ERR
        End Try

        Return ret
    End Function

    ''' <summary>
    ''' Pushes one property value to the dialog data store under the key "&lt;part
    ''' name&gt;.&lt;ident&gt;", e.g. part "Part1" and ident "Width" give "Part1.Width". The
    ''' top-level control must be a CustomForm for the cast to succeed, and nothing is sent when
    ''' GetProperty fails or yields Nothing.
    ''' </summary>
    Public Sub SetDialogDataFromProperty(ByVal dataIdent As String)
        Dim value As Object = Nothing
        Dim ret As RetCode = Me.GetProperty(dataIdent, value)
        If ret = RetCode.NORMAL AndAlso value IsNot Nothing Then
            Dim dialogID As String = CType(Me.TopLevelControl, CustomForm).DialogId
            Dim formID As String = String.Format("{0}.{1}", Me.Name, dataIdent)
            ret = CType(FZ_FormBase.FZ_FormBase.SetDialogData(dialogID, formID, value), RetCode)
        End If

    End Sub

    Public Overridable Sub SetSetupImage(ByVal imageWindow As SetupImageManager)
    End Sub

    Public Overridable Sub GetSetupImage(ByVal imageWindow As SetupImageManager)
    End Sub

    Public Overridable Sub SetMessageText()
    End Sub

    ''' <summary>
    ''' Marks the part as version 200 before running the DataChangeEvent hook, so overrides of that
    ''' hook already see the new version.
    ''' </summary>
    Public Overridable Sub InitializeSetting()
        'Initialize‚ÌƒÎp©H
        Me.Version = 200
        Me.DataChangeEvent()
    End Sub

    Public Overridable Sub DataChangeEvent()
    End Sub

    Public Overridable Sub Finalizing()
    End Sub

#End Region

#Region "Public Property"
    ''' <summary>
    ''' Must be assigned before SaveToSerializer or SaveAllSettings runs, since both call SetValue
    ''' on it.
    ''' </summary>
    Public Property Serializer() As Serializer
        Get
            Return Me._serializer
        End Get
        Set(ByVal value As Serializer)
            Me._serializer = value
        End Set
    End Property

    Public Property IconImage() As System.Drawing.Image
        Get
            Return Me._iconImage
        End Get
        Set(ByVal value As System.Drawing.Image)
            Me._iconImage = value
        End Set
    End Property

    ''' <summary>
    ''' Each known MODE value maps to one ChangeTo*Mode method. An unknown value is stored without
    ''' touching the panels or raising EditModeChanged.
    ''' </summary>
    Public Property EditMode() As MODE
        Get
            Return Me._modeEdit
        End Get
        Set(ByVal value As MODE)
            Me._modeEdit = value

            If Me._modeEdit = MODE.Edit Then
                Me.ChangeToEditMode()
            ElseIf Me._modeEdit = MODE.Lock Then
                Me.ChangeToLockMode()

            ElseIf Me._modeEdit = MODE.View Then
                Me.ChangeToViewMode()

            ElseIf Me._modeEdit = MODE.Custom Then
                Me.ChangeToCustomMode()

            ElseIf Me._modeEdit = MODE.Selected Then
                Me.ChangeToSelectedMode()

            ElseIf Me._modeEdit = MODE.Focused Then
                Me.ChangeToFocusedMode()
            End If
        End Set
    End Property
    ''' <summary>
    ''' Read-only view of the flag OnDataChaged holds True while DataChanged handlers run; overrides
    ''' can check it to avoid reacting to their own change notifications.
    ''' </summary>
    Public ReadOnly Property StopChangeEvent() As Boolean
        Get
            Return Me._stopChangeEvent
        End Get

    End Property

    ''' <summary>
    ''' No validation on set; FixedPosition needs a non-zero value.
    ''' </summary>
    Public Property GridSize() As Integer
        Get
            Return Me._gridSize
        End Get
        Set(ByVal value As Integer)
            Me._gridSize = value
        End Set
    End Property

    ''' <summary>
    ''' The string link getters return "" for a Nothing field, so callers and CreateLinkInfo can
    ''' compare and concatenate without null checks.
    ''' </summary>
    Public Property UnitNo1() As String
        Get
            If Me._unitNo1 Is Nothing Then
                Return ""
            Else
                Return Me._unitNo1
            End If
        End Get
        Set(ByVal value As String)
            Me._unitNo1 = value
        End Set
    End Property


    Public Property UnitNo2() As String
        Get
            If Me._unitNo2 Is Nothing Then
                Return ""
            Else
                Return Me._unitNo2
            End If
        End Get
        Set(ByVal value As String)
            Me._unitNo2 = value
        End Set
    End Property

    Public Property UnitIdent1() As String
        Get
            If Me._unitIdent1 Is Nothing Then
                Return ""
            Else
                Return Me._unitIdent1
            End If
        End Get
        Set(ByVal value As String)
            Me._unitIdent1 = value
        End Set
    End Property


    Public Property UnitIdent2() As String
        Get
            If Me._unitIdent2 Is Nothing Then
                Return ""
            Else
                Return Me._unitIdent2
            End If
        End Get
        Set(ByVal value As String)
            Me._unitIdent2 = value
        End Set
    End Property

    'Item‚ÍŽg‚í‚ê‚Ä‚¢‚È‚¢BŒ_­“IŒpÓ
    Public Property UnitLabel1() As String
        Get
            If Me._unitLabel1 Is Nothing Then
                Return ""
            Else
                Return Me._unitLabel1
            End If
        End Get
        Set(ByVal value As String)
            Me._unitLabel1 = value
        End Set
    End Property

    Public Property UnitLabel2() As String
        Get
            If Me._unitLabel2 Is Nothing Then
                Return ""
            Else
                Return Me._unitLabel2
            End If
        End Get
        Set(ByVal value As String)
            Me._unitLabel2 = value
        End Set
    End Property

    Public Property DataNo1() As Integer
        Get
            Return Me._dataNo1
        End Get
        Set(ByVal value As Integer)
            Me._dataNo1 = value
        End Set
    End Property

    ''' <summary>
    ''' Unlike the other string link properties, DataIdent1 and DataIdent2 return the field as
    ''' stored, which may be Nothing.
    ''' </summary>
    Public Property DataIdent1() As String
        Get
            Return Me._dataIdent1
        End Get
        Set(ByVal value As String)
            Me._dataIdent1 = value
        End Set
    End Property

    Public Property DataNo2() As Integer
        Get
            Return Me._dataNo2
        End Get
        Set(ByVal value As Integer)
            Me._dataNo2 = value
        End Set
    End Property

    Public Property DataIdent2() As String
        Get
            Return Me._dataIdent2
        End Get
        Set(ByVal value As String)
            Me._dataIdent2 = value
        End Set
    End Property


    ''' <summary>
    ''' Holds a DataType value as an Integer; any number is accepted, and values outside the enum
    ''' make GetStringValue return "" and SetStringValue return False.
    ''' </summary>
    Public Property DataType1() As Integer
        Get
            Return Me._dataType1
        End Get
        Set(ByVal value As Integer)
            Me._dataType1 = value
        End Set
    End Property

    Public Property DataType2() As Integer
        Get
            Return Me._dataType2
        End Get
        Set(ByVal value As Integer)
            Me._dataType2 = value
        End Set
    End Property


    Public Property SystemDataIdentA1() As String
        Get
            If Me._sysIdentA1 Is Nothing Then
                Return ""
            Else
                Return Me._sysIdentA1
            End If
        End Get
        Set(ByVal value As String)
            Me._sysIdentA1 = value
        End Set
    End Property

    Public Property SystemDataIdentA2() As String
        Get
            If Me._sysIdentA2 Is Nothing Then
                Return ""
            Else
                Return Me._sysIdentA2
            End If
        End Get
        Set(ByVal value As String)
            Me._sysIdentA2 = value
        End Set
    End Property


    Public Property SystemDataIdentB1() As String
        Get
            If Me._sysIdentB1 Is Nothing Then
                Return ""
            Else
                Return Me._sysIdentB1
            End If
        End Get
        Set(ByVal value As String)
            Me._sysIdentB1 = value
        End Set
    End Property

    Public Property SystemDataIdentB2() As String
        Get
            If Me._sysIdentB2 Is Nothing Then
                Return ""
            Else
                Return Me._sysIdentB2
            End If
        End Get
        Set(ByVal value As String)
            Me._sysIdentB2 = value
        End Set
    End Property


    Public Property SceneVar1() As String
        Get
            If Me._sceneVar1 Is Nothing Then
                Return ""
            Else
                Return Me._sceneVar1
            End If
        End Get
        Set(ByVal value As String)
            Me._sceneVar1 = value
        End Set
    End Property


    Public Property SceneVar2() As String
        Get
            If Me._sceneVar2 Is Nothing Then
                Return ""
            Else
                Return Me._sceneVar2
            End If
        End Get
        Set(ByVal value As String)
            Me._sceneVar2 = value
        End Set
    End Property


    Public Property SystemVar1() As String
        Get
            If Me._sysVar1 Is Nothing Then
                Return ""
            Else
                Return Me._sysVar1
            End If
        End Get
        Set(ByVal value As String)
            Me._sysVar1 = value
        End Set
    End Property

    Public Property SystemVar2() As String
        Get
            If Me._sysVar2 Is Nothing Then
                Return ""
            Else
                Return Me._sysVar2
            End If
        End Get
        Set(ByVal value As String)
            Me._sysVar2 = value
        End Set
    End Property

    Public Property Version() As Integer
        Get
            Return Me.m_Version
        End Get
        Set(ByVal value As Integer)
            Me.m_Version = value
        End Set
    End Property


#End Region

#Region "Protected Property"
    ''' <summary>
    ''' Drag state shared by all mouse handlers; it has to be set to the matching MoveState, with
    ''' StartPoint, before a MouseMove or MouseUp handler will act.
    ''' </summary>
    Public Property MoveFlag() As MoveState
        Get
            Return Me._moveFlag
        End Get
        Set(ByVal value As MoveState)
            Me._moveFlag = value
        End Set
    End Property

    ''' <summary>
    ''' Reference point for drag offsets, in the coordinates of the panel that receives the mouse
    ''' events.
    ''' </summary>
    Public Property StartPoint() As Point
        Get
            Return Me._startPoint
        End Get
        Set(ByVal value As Point)
            Me._startPoint = value
        End Set
    End Property


    ''' <summary>
    ''' True for modal and unrecognised dialog types, False for modeless ones; the top-level control
    ''' has to implement ICustomForm for either answer.
    ''' </summary>
    Public ReadOnly Property IsMeasureStop() As Boolean
        Get
            Dim ctrl As Control = Me.TopLevelControl
            If Not ctrl Is Nothing AndAlso TypeOf (ctrl) Is ICustomForm Then
                Dim frm As ICustomForm = ctrl

                Select Case frm.DialogType
                    Case DialogType.Modal
                        Return True
                    Case DialogType.Modeless
                        Return False
                    Case Else
                        Return True
                End Select


            End If


        End Get

    End Property

#End Region

#Region "Protected Method"

    ''' <summary>
    ''' StopChangeEvent reads True for exactly the span of the DataChanged handlers, and is back to
    ''' False once they return.
    ''' </summary>
    Public Sub OnDataChaged(ByVal e As System.EventArgs)
        Me._stopChangeEvent = True
        RaiseEvent DataChanged(Me, e)
        Me._stopChangeEvent = False
    End Sub

    Protected Overrides Sub OnResize(ByVal e As EventArgs)


        MyBase.OnResize(e)
    End Sub

#End Region

#Region "Private method"
    ''' <summary>
    ''' Rounds to the nearest grid multiple using Math.Round's banker's rounding. With GridSize 10:
    ''' 23 becomes 20, 25 becomes 20 (2.5 rounds to 2), 35 becomes 40. A GridSize of 0 yields NaN,
    ''' which CInt rejects with an OverflowException.
    ''' </summary>
    Private Function FixedPosition(ByVal pos As Integer) As Integer
        Return CInt(Math.Round(pos / GridSize) * GridSize)
    End Function

    ''' <summary>
    ''' Takes the smaller coordinates as the location, so dragging one edge past the opposite edge
    ''' still gives a positive size, and enforces a 30 by 30 minimum. E.g. corners (100,50) and
    ''' (80,60) give Location (80,50) and Size (30,30) instead of (20,10).
    ''' </summary>
    Private Sub SetBound(ByVal leftTop As Point, ByVal rightBottom As Point)

        Me.Location = New Point(Math.Min(leftTop.X, rightBottom.X), _
                                Math.Min(leftTop.Y, rightBottom.Y))

        Me.Size = New Size(Math.Max(30, Math.Abs(rightBottom.X - leftTop.X)), _
                           Math.Max(30, Math.Abs(rightBottom.Y - leftTop.Y)))

    End Sub

#End Region

#Region "Mouse event handlers"
    ''' <summary>
    ''' The panel receiving the events does not move during the drag, so e minus StartPoint is the
    ''' total offset so far. The part's Location stays put; only the preview frame follows the
    ''' snapped position. E.g. Location (100,100), grid 10 and a drag of (14,6) preview at
    ''' (110,110).
    ''' </summary>
    Private Sub pnlLock_MouseMove(ByVal sender As Object, ByVal e As MouseEventArgs) Handles pnlResizeBottomBase.MouseMove, pnlResizeLeftBase.MouseMove, pnlResizeTopBase.MouseMove, pnlResizeRightBase.MouseMove

        If e.Button = Windows.Forms.MouseButtons.Left AndAlso _
            Me._moveFlag = MoveState.Move Then

            Dim diffX As Integer = e.X - Me._startPoint.X
            Dim diffY As Integer = e.Y - Me._startPoint.Y
            Dim leftTop As Point
            Dim rightBottom As Point

            leftTop = New Point(FixedPosition(Me.Location.X + diffX), FixedPosition(Me.Location.Y + diffY))
            rightBottom = New Point(leftTop.X + Me.Width, leftTop.Y + Me.Height)

            Common.ResizeFrame(leftTop, rightBottom, Me.Parent)

            ' The reported offset is snapped preview minus current location, e.g. (10,10) in the
            ' example above, not the raw mouse movement.
            RaiseEvent Draging(Me, New MovedEventArgs(New Size(leftTop.X - Me.Location.X, leftTop.Y - Me.Location.Y), _
                                                      New Size(0, 0)))
        End If
    End Sub


    ''' <summary>
    ''' Acts whenever a move drag is active, without checking which button was released. The preview
    ''' frame is removed before the real bounds are applied.
    ''' </summary>
    Private Sub panel_mouseUp(ByVal sender As Object, ByVal e As MouseEventArgs) Handles pnlResizeBottomBase.MouseUp, pnlResizeLeftBase.MouseUp, pnlResizeTopBase.MouseUp, pnlResizeRightBase.MouseUp

        If Me.MoveFlag = MoveState.Move Then
            Common.RemoveFrame()

            Dim diffX As Integer = e.X - Me._startPoint.X
            Dim diffY As Integer = e.Y - Me._startPoint.Y
            Dim leftTop As Point
            Dim rightBottom As Point
            Dim orgLocation As Point
            Dim newLocation As Point

            leftTop = New Point(FixedPosition(Me.Location.X + diffX), FixedPosition(Me.Location.Y + diffY))
            rightBottom = New Point(leftTop.X + Me.Width, leftTop.Y + Me.Height)
            orgLocation = Me.Location


            ' SetBound applies the same snapped position the last preview showed; the 30 by 30
            ' minimum cannot change the size here, since width and height are kept.
            SetBound(leftTop, rightBottom)
            newLocation = Me.Location
            Me.MoveFlag = MoveState.None

            ' The offset is measured from the location actually applied, so listeners get the real
            ' displacement, e.g. (10,10) for a move from (100,100) to (110,110).
            RaiseEvent Moved(Me, New MovedEventArgs(New Size(newLocation.X - orgLocation.X, _
                                                         newLocation.Y - orgLocation.Y), _
                                                         New Size(0, 0)))

        End If
    End Sub
#End Region


#Region "Resize event"
    'ƒŠƒTƒCƒYƒ{ƒ^ƒ“‚Ì‚‚³‚Í11
    Private Sub pnlResizeRight_MouseMove(ByVal sender As Object, ByVal e As MouseEventArgs) Handles pnlResizeRight.MouseMove

        ' Only the right edge follows the mouse: left, top and bottom stay fixed. E.g. Right 200,
        ' a drag of 13 and grid 10 preview a right edge at 210.
        If e.Button = Windows.Forms.MouseButtons.Left AndAlso _
            Me._moveFlag = MoveState.Resize_Right Then

            Dim diffX As Integer = e.X - Me._startPoint.X
            Dim leftTop As Point = Me.Location
            Dim rightBottom As Point = New Point(FixedPosition(Me.Right + diffX), Me.Bottom)

            Common.ResizeFrame(leftTop, rightBottom, Me.Parent)
        End If
    End Sub

    Private Sub pnlResizeRight_MouseUp(ByVal sender As Object, ByVal e As MouseEventArgs) Handles pnlResizeRight.MouseUp

        ' Commits the same snapped right edge shown in the preview; SetBound keeps the width at
        ' least 30 and flips the corners if the edge was dragged past the left side. No event is
        ' raised for this resize.
        If Me._moveFlag = MoveState.Resize_Right Then

            Common.RemoveFrame()

            Dim diffX As Integer = e.X - Me._startPoint.X
            Dim leftTop As Point = Me.Location
            Dim rightBottom As Point = New Point(FixedPosition(Me.Right + diffX), Me.Bottom)

            SetBound(leftTop, rightBottom)
            Me._moveFlag = MoveState.None
        End If

    End Sub
    'ƒŠƒTƒCƒYƒ{ƒ^ƒ“‚Ì‚‚³‚Í11
    Private Sub pnlResizeBottom_MouseMove(ByVal sender As Object, ByVal e As MouseEventArgs) Handles pnlResizeBottom.MouseMove

        ' Bottom-edge counterpart of the right resize: only Bottom is snapped and moved.
        If e.Button = Windows.Forms.MouseButtons.Left AndAlso _
            Me._moveFlag = MoveState.Resize_Bottom Then

            Dim diffY As Integer = e.Y - Me._startPoint.Y
            Dim leftTop As Point = Me.Location
            Dim rightBottom As Point = New Point(Me.Right, FixedPosition(Me.Bottom + diffY))

            Common.ResizeFrame(leftTop, rightBottom, Me.Parent)
        End If
    End Sub

    Private Sub pnlResizeBottom_MouseUp(ByVal sender As Object, ByVal e As MouseEventArgs) Handles pnlResizeBottom.MouseUp

        ' Commits the snapped bottom edge without raising Moved.
        If Me._moveFlag = MoveState.Resize_Bottom Then

            Common.RemoveFrame()

            Dim diffY As Integer = e.Y - Me._startPoint.Y
            Dim leftTop As Point = Me.Location
            Dim rightBottom As Point = New Point(Me.Right, FixedPosition(Me.Bottom + diffY))

            SetBound(leftTop, rightBottom)
            Me._moveFlag = MoveState.None
        End If
    End Sub

    Private Sub pnlResizeRightBottom_MouseMove(ByVal sender As Object, ByVal e As MouseEventArgs) Handles pnlResizeRightBottom.MouseMove

        ' Both the right and bottom edges follow the mouse, each snapped on its own axis, while
        ' the top-left corner stays at Location.
        If e.Button = Windows.Forms.MouseButtons.Left AndAlso _
            Me._moveFlag = MoveState.Resize_RightBottom Then

            Dim diffX As Integer = e.X - Me._startPoint.X
            Dim diffY As Integer = e.Y - Me._startPoint.Y

            Dim leftTop As Point = Me.Location
            Dim rightBottom As Point = New Point(FixedPosition(Me.Right + diffX), _
                                                 FixedPosition(Me.Bottom + diffY))

            Common.ResizeFrame(leftTop, rightBottom, Me.Parent)
        End If

    End Sub

    Private Sub pnlResizeRightBottom_MouseUp(ByVal sender As Object, ByVal e As MouseEventArgs) Handles pnlResizeRightBottom.MouseUp

        ' Commits the snapped right and bottom edges; like the other right and bottom resizes, it
        ' raises no event.
        If Me._moveFlag = MoveState.Resize_RightBottom Then

            Common.RemoveFrame()

            Dim diffX As Integer = e.X - Me._startPoint.X
            Dim diffY As Integer = e.Y - Me._startPoint.Y

            Dim leftTop As Point = Me.Location
            Dim rightBottom As Point = New Point(FixedPosition(Me.Right + diffX), _
                                                 FixedPosition(Me.Bottom + diffY))

            SetBound(leftTop, rightBottom)
            Me._moveFlag = MoveState.None
        End If

    End Sub

    'ƒŠƒTƒCƒYƒ{ƒ^ƒ“‚Ì‚‚³‚Í11
    Private Sub pnlResizeLeft_MouseMove(ByVal sender As Object, ByVal e As MouseEventArgs) Handles pnlResizeLeft.MouseMove

        ' Only the left edge moves; the right edge is held at its current value, so the width
        ' changes by the opposite of the snapped shift.
        If e.Button = Windows.Forms.MouseButtons.Left AndAlso _
            Me._moveFlag = MoveState.Resize_Left Then

            Dim diffX As Integer = e.X - Me._startPoint.X
            Dim leftTop As Point = New Point(FixedPosition(Me.Location.X + diffX), Me.Location.Y)
            Dim rightBottom As Point = New Point(Me.Right, Me.Bottom)

            Common.ResizeFrame(leftTop, rightBottom, Me.Parent)
        End If

    End Sub

    ''' <summary>
    ''' Layout is suspended so the new Location and Size are applied together. Moved is raised with
    ''' Nothing, because the location can change during a left resize.
    ''' </summary>
    Private Sub pnlResizeLeft_MouseUp(ByVal sender As Object, ByVal e As MouseEventArgs) Handles pnlResizeLeft.MouseUp

        If Me._moveFlag = MoveState.Resize_Left Then

            Common.RemoveFrame()

            Me.SuspendLayout()
            Dim diffX As Integer = e.X - Me._startPoint.X
            Dim leftTop As Point = New Point(FixedPosition(Me.Location.X + diffX), Me.Location.Y)
            Dim rightBottom As Point = New Point(Me.Right, Me.Bottom)

            SetBound(leftTop, rightBottom)
            Me._moveFlag = MoveState.None
            Me.ResumeLayout()

            RaiseEvent Moved(Me, Nothing)

        End If

    End Sub
    'ƒŠƒTƒCƒYƒ{ƒ^ƒ“‚Ì‚‚³‚Í11
    Private Sub pnlResizeLeftBottom_MouseMove(ByVal sender As Object, ByVal e As MouseEventArgs) Handles pnlResizeLeftBottom.MouseMove

        ' The left edge is snapped horizontally and the bottom edge vertically; the top and right
        ' edges stay where they are.
        If e.Button = Windows.Forms.MouseButtons.Left AndAlso _
            Me._moveFlag = MoveState.Resize_LeftBottom Then

            Dim diffX As Integer = e.X - Me._startPoint.X
            Dim diffY As Integer = e.Y - Me._startPoint.Y

            Dim leftTop As Point = New Point(FixedPosition(Me.Left + diffX), Me.Top)
            Dim rightBottom As Point = New Point(Me.Right, FixedPosition(Me.Bottom + diffY))

            Common.ResizeFrame(leftTop, rightBottom, Me.Parent)
        End If

    End Sub

    ''' <summary>
    ''' Commits the left and bottom changes in one suspended layout pass, then raises Moved with
    ''' Nothing args because Location may have changed.
    ''' </summary>
    Private Sub pnlResizeLeftBottom_MouseUp(ByVal sender As Object, ByVal e As MouseEventArgs) Handles pnlResizeLeftBottom.MouseUp

        If Me._moveFlag = MoveState.Resize_LeftBottom Then

            Common.RemoveFrame()

            Me.SuspendLayout()
            Dim diffX As Integer = e.X - Me._startPoint.X
            Dim diffY As Integer = e.Y - Me._startPoint.Y

            Dim leftTop As Point = New Point(FixedPosition(Me.Left + diffX), Me.Top)
            Dim rightBottom As Point = New Point(Me.Right, FixedPosition(Me.Bottom + diffY))

            SetBound(leftTop, rightBottom)
            Me._moveFlag = MoveState.None
            Me.ResumeLayout()

            RaiseEvent Moved(Me, Nothing)

        End If
    End Sub

    ''' <summary>
    ''' Only the top edge moves; the bottom edge stays fixed, so the height shrinks as the top goes
    ''' down.
    ''' </summary>
    Private Sub pnlResizeTop_MouseMove(ByVal sender As Object, ByVal e As MouseEventArgs) Handles pnlResizeTop.MouseMove

        If e.Button = Windows.Forms.MouseButtons.Left AndAlso _
            Me._moveFlag = MoveState.Resize_Top Then

            Dim diffY As Integer = e.Y - Me._startPoint.Y
            Dim leftTop As Point = New Point(Me.Location.X, FixedPosition(Me.Location.Y + diffY))
            Dim rightBottom As Point = New Point(Me.Right, Me.Bottom)

            Common.ResizeFrame(leftTop, rightBottom, Me.Parent)
        End If

    End Sub

    ''' <summary>
    ''' Commits the snapped top edge and raises Moved with Nothing args, since the part's Top
    ''' changes.
    ''' </summary>
    Private Sub pnlResizeTop_MouseUp(ByVal sender As Object, ByVal e As MouseEventArgs) Handles pnlResizeTop.MouseUp

        If Me._moveFlag = MoveState.Resize_Top Then

            Common.RemoveFrame()

            Me.SuspendLayout()
            Dim diffY As Integer = e.Y - Me._startPoint.Y
            Dim leftTop As Point = New Point(Me.Location.X, FixedPosition(Me.Location.Y + diffY))
            Dim rightBottom As Point = New Point(Me.Right, Me.Bottom)

            SetBound(leftTop, rightBottom)
            Me._moveFlag = MoveState.None
            Me.ResumeLayout()

            RaiseEvent Moved(Me, Nothing)
        End If
    End Sub


    ''' <summary>
    ''' The top edge and the right edge are snapped independently, while the left and bottom edges
    ''' stay fixed.
    ''' </summary>
    Private Sub pnlResizeRightTop_MouseMove(ByVal sender As Object, ByVal e As MouseEventArgs) Handles pnlResizeRightTop.MouseMove

        If e.Button = Windows.Forms.MouseButtons.Left AndAlso _
            Me._moveFlag = MoveState.Resize_RightTop Then

            Dim diffX As Integer = e.X - Me._startPoint.X
            Dim diffY As Integer = e.Y - Me._startPoint.Y

            Dim leftTop As Point = New Point(Me.Location.X, FixedPosition(Me.Location.Y + diffY))
            Dim rightBottom As Point = New Point(FixedPosition(Me.Right + diffX), Me.Bottom)

            Common.ResizeFrame(leftTop, rightBottom, Me.Parent)
        End If

    End Sub

    ''' <summary>
    ''' Commits the top and right changes together and raises Moved with Nothing args because Top
    ''' may have changed.
    ''' </summary>
    Private Sub pnlResizeRightTop_MouseUp(ByVal sender As Object, ByVal e As MouseEventArgs) Handles pnlResizeRightTop.MouseUp

        If Me._moveFlag = MoveState.Resize_RightTop Then

            Common.RemoveFrame()
            Me.SuspendLayout()
            Dim diffX As Integer = e.X - Me._startPoint.X
            Dim diffY As Integer = e.Y - Me._startPoint.Y


            Dim leftTop As Point = New Point(Me.Location.X, FixedPosition(Me.Location.Y + diffY))
            Dim rightBottom As Point = New Point(FixedPosition(Me.Right + diffX), Me.Bottom)

            SetBound(leftTop, rightBottom)
            Me._moveFlag = MoveState.None
            Me.ResumeLayout()

            RaiseEvent Moved(Me, Nothing)
        End If
    End Sub

    ''' <summary>
    ''' Both coordinates of the top-left corner follow the mouse; Right and Bottom are kept, so the
    ''' part grows or shrinks toward the top-left.
    ''' </summary>
    Private Sub pnlResizeLeftTop_MouseMove(ByVal sender As Object, ByVal e As MouseEventArgs) Handles pnlResizeLeftTop.MouseMove

        If e.Button = Windows.Forms.MouseButtons.Left AndAlso _
            Me._moveFlag = MoveState.Resize_LeftTop Then

            Dim diffX As Integer = e.X - Me._startPoint.X
            Dim diffY As Integer = e.Y - Me._startPoint.Y

            Dim leftTop As Point = New Point(FixedPosition(Me.Location.X + diffX), FixedPosition(Me.Location.Y + diffY))
            Dim rightBottom As Point = New Point(Me.Right, Me.Bottom)

            Common.ResizeFrame(leftTop, rightBottom, Me.Parent)
        End If

    End Sub

    ''' <summary>
    ''' Commits the new top-left corner with SetBound inside one layout pass, then raises Moved with
    ''' Nothing args.
    ''' </summary>
    Private Sub pnlResizeLeftTop_MouseUp(ByVal sender As Object, ByVal e As MouseEventArgs) Handles pnlResizeLeftTop.MouseUp

        If Me._moveFlag = MoveState.Resize_LeftTop Then

            Common.RemoveFrame()
            Me.SuspendLayout()
            Dim diffX As Integer = e.X - Me._startPoint.X
            Dim diffY As Integer = e.Y - Me._startPoint.Y


            Dim leftTop As Point = New Point(FixedPosition(Me.Location.X + diffX), FixedPosition(Me.Location.Y + diffY))
            Dim rightBottom As Point = New Point(Me.Right, Me.Bottom)

            SetBound(leftTop, rightBottom)
            Me._moveFlag = MoveState.None
            Me.ResumeLayout()

            RaiseEvent Moved(Me, Nothing)

        End If
    End Sub
#End Region

#Region "Global static method"
    ''' <summary>
    ''' Renders a control and, recursively, its children into one bitmap that the caller owns and
    ''' must dispose. Children are drawn from the highest index down, so index 0, which WinForms
    ''' keeps at the front of the z-order, is painted last and ends up on top.
    ''' </summary>
    Public Shared Function DrawToBitmap(ByVal control As Control) As Bitmap
        Dim bmp As Bitmap = DrawCustomControl(control)

        Dim g As Graphics = Graphics.FromImage(bmp)
        Dim i As Integer
        For i = control.Controls.Count - 1 To 0 Step -1
            If TypeOf control.Controls(i) Is Control Then
                Dim cbmp As Bitmap = DrawToBitmap(control.Controls(i))
                ' Child Left/Top are relative to the parent's client area, which is also where
                ' DrawCustomControl's bitmap starts, so children land in their on-screen places.
                g.DrawImage(cbmp, control.Controls(i).Left, control.Controls(i).Top)
                cbmp.Dispose()
            End If
        Next i


        g.Dispose()

        Return bmp
    End Function

    ''' <summary>
    ''' Paints one control without its children by calling its protected OnPaint on a Graphics over
    ''' a new bitmap. A non-public field named DoubleBufferEnabled is set first when the runtime
    ''' type exposes one. The bitmap covers only the client area, so borders are not included.
    ''' </summary>
    Private Shared Function DrawCustomControl(ByVal control As Control) As Bitmap
        Dim t As Type = control.GetType
        Dim fi As System.Reflection.FieldInfo = _
            t.GetField("DoubleBufferEnabled", _
                System.Reflection.BindingFlags.Instance Or _
                System.Reflection.BindingFlags.NonPublic Or _
                System.Reflection.BindingFlags.FlattenHierarchy)
        '_DoubleBufferEnabled = True ‚Å‚Í‚Ü‚µ‚È‰æ–Ì‚ÍŽè“®‚Å•`‚­ÏÝÀÝ
        If fi IsNot Nothing Then
            fi.SetValue(control, True)
        End If
        'OnPaint ‚ðŽÀs‚³‚¹‚é
        '_DoubleBufferEnabled = True ‚Í‚Ü‚µ‚È‰æ–Ì‚µ‚©•`‚¢‚Ä‚­‚ê‚È‚¢‚æ‚¤‚ÏÝÀÝ
        If control.ClientRectangle.Width <= 0 OrElse control.ClientRectangle.Height <= 0 Then
            ' A bitmap cannot be created with a zero or negative size, so an empty control yields
            ' a 1 by 1 bitmap instead of a failure.
            Return New Bitmap(1, 1)
        End If

        Dim bmp As New Bitmap(control.ClientSize.Width, control.ClientSize.Height)
        Dim g As Graphics = Graphics.FromImage(bmp)
        Dim pea As New PaintEventArgs(g, control.ClientRectangle)

        Dim mi As System.Reflection.MethodInfo = _
            t.GetMethod("OnPaint", _
                System.Reflection.BindingFlags.Instance Or _
                System.Reflection.BindingFlags.NonPublic Or _
                System.Reflection.BindingFlags.InvokeMethod)
        If mi IsNot Nothing Then
            ' OnPaint is invoked directly rather than through the normal paint cycle, so only what
            ' OnPaint itself draws ends up in the bitmap; OnPaintBackground is not called.
            mi.Invoke(control, New Object() {pea})
        End If

        g.Dispose()


        Return bmp
    End Function
#End Region

End Class
