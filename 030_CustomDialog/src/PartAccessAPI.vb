' Exposes the parts of a custom dialog to access by name. GetPartsListString flattens the form's
' tab control into one control list and asks each FormParts_Base in it for its property
' identifiers, while GetFormPartsListString lists form-level identifiers by dialog kind. GetValue
' and SetValue take an identifier shaped "part.property", find the first matching FormParts_Base
' by a depth-first search under the given control, and pass the property name to that part's own
' GetProperty or SetProperty, chosen by its concrete type. Both do nothing until a serializer has
' been supplied to the constructor.
Imports System.Windows.Forms

Public Class PartAccessAPI
    Private _filePath As String = ""
    ''' <summary>
    ''' Only tested for Nothing: GetValue and SetValue refuse to work when no serializer was
    ''' supplied.
    ''' </summary>
    Private _serializer As Serializer = Nothing
    Private _dialogID As String = ""

    Public Sub New(ByVal filePath As String, ByVal dialogID As String, ByRef serializer As Serializer)
        Me._filePath = filePath
        Me._dialogID = dialogID
        Me._serializer = serializer
    End Sub
    ''' <summary>
    ''' 使用可能な部品の一覧を文字列の配列で返す
    ''' </summary>
    ''' <param name="frm">CustomFormクラス</param>
    ''' <returns>文字列配列</returns>
    ''' <remarks></remarks>
    Public Function GetPartsListString(ByRef frm As CustomForm) As String()
        ' A missing form yields Nothing rather than an empty array, and so does a tab control with
        ' no pages, so callers must check for Nothing.
        If frm Is Nothing Then
            Return Nothing
        End If

        Dim retStrings As String() = Nothing
        If frm.TabControl.TabPages.Count > 0 Then
            ' The flattened list holds every nested control but not the tab control itself; only
            ' FormParts_Base entries contribute identifiers.
            Dim controls() As Control = GetAllControls(frm.TabControl)
            retStrings = GetAllControlList(controls)
        End If
        Return retStrings
    End Function

    ''' <summary>
    ''' 定義されているForm全般に関するPart一覧を返す
    ''' </summary>
    ''' <param name="formIdent">参照したいFormID</param>
    ''' <returns>文字列配列</returns>
    ''' <remarks></remarks>
    Public Function GetFormPartsListString(ByVal formIdent As String) As String()
        Dim ret As New List(Of String)

        ' Every dialog kind shares these four form-level entries, and an unrecognised formIdent
        ' returns just them. For example DialogID.NUMERIC yields eight entries: these four plus
        ' TargetSceneNo, TargetUnitNo, TargetUnitIdent and TargetUnitLabel.
        ret.Add("Title")
        ret.Add("X")
        ret.Add("Y")
        ret.Add("DialogResult")

        Select Case formIdent
            Case DialogID.MENU
                ret.Add("TargetSceneNo")
                ret.Add("Width")
                ret.Add("Height")
            Case DialogID.FIGURE
                ret.Add("TargetSceneNo")
                ret.Add("TargetUnitNo")
                ret.Add("TargetUnitIdent")
                ret.Add("TargetUnitLabel")
                ret.Add("TargetFigureNo")
            Case DialogID.POSITION
                ret.Add("TargetSceneNo")
                ret.Add("TargetUnitNo")
                ret.Add("TargetUnitIdent")
                ret.Add("TargetUnitLabel")
                ret.Add("TargetPositionX")
                ret.Add("TargetPositionY")
            ' COLOR has the longest list, fourteen entries: the four common ones, the four target
            ' fields and six per-channel data numbers.
            Case DialogID.COLOR
                ret.Add("TargetSceneNo")
                ret.Add("TargetUnitNo")
                ret.Add("TargetUnitIdent")
                ret.Add("TargetUnitLabel")
                ret.Add("TargetColorRDataNo")
                ret.Add("TargetColorGDataNo")
                ret.Add("TargetColorBDataNo")
                ret.Add("TargetScattingColorRDataNo")
                ret.Add("TargetScattingColorGDataNo")
                ret.Add("TargetScattingColorBDataNo")
            Case DialogID.BINARY
                ret.Add("TargetSceneNo")
                ret.Add("TargetUnitNo")
                ret.Add("TargetUnitIdent")
                ret.Add("TargetUnitLabel")
                ret.Add("TargetBinaryUpperDataNo")
                ret.Add("TargetBinaryLowerDataNo")
                ret.Add("TargetBinaryReverseDataNo")
            Case DialogID.NUMERIC
                ret.Add("TargetSceneNo")
                ret.Add("TargetUnitNo")
                ret.Add("TargetUnitIdent")
                ret.Add("TargetUnitLabel")
            Case DialogID.TEXT
                ret.Add("TargetSceneNo")
                ret.Add("TargetUnitNo")
                ret.Add("TargetUnitIdent")
                ret.Add("TargetUnitLabel")
            Case Else
                ' DO NOTHING
        End Select

        Return ret.ToArray()

    End Function

    ''' <summary>
    ''' Reads one part property into value. Returns 0 when the part is found and is one of the
    ''' handled types, -1 for a malformed identifier, an unknown part name or an unhandled type, and
    ''' -2 when no serializer was given or ctrl is Nothing.
    ''' </summary>
    Public Function GetValue(ByVal ident As String, ByRef value As Object, ByRef ctrl As Control) As Integer
        Dim ret As Integer = 0
        If Me._serializer Is Nothing OrElse ctrl Is Nothing Then
            Return -2
        End If

        Dim ctrlId As String
        Dim propId As String

        Try
            ' The identifier needs at least one dot. "Part1" has no second element, so the index
            ' throws and the catch returns -1, and a Nothing ident throws the same way. Segments
            ' after the second are ignored, so "Part1.Text.X" reads Text of Part1.
            Dim splitIdent As String() = ident.Split("."c)
            ctrlId = splitIdent(0)
            propId = splitIdent(1)
        Catch ex As Exception
            Return -1
        End Try

        ' The search looks beneath ctrl, not at ctrl itself, so ctrl is normally the form or a
        ' container holding the parts.
        Dim c As Control = GetSpecControl(ctrlId, ctrl)

        If c IsNot Nothing Then
            ret = GetControlProperty(propId, value, c)
        Else
            ret = -1
        End If
        Return ret
    End Function

    ''' <summary>
    ''' Uses the same identifier parsing and lookup as GetValue but reports through RetCode. It
    ''' gives ERR_NOINIT for a missing serializer or ctrl, ERR for a bad identifier, an unknown part
    ''' or an unhandled type, and NORMAL otherwise.
    ''' </summary>
    Public Function SetValue(ByVal ident As String, ByVal value As Object, ByRef ctrl As Control) As RetCode
        Dim ret As RetCode = RetCode.NORMAL
        If Me._serializer Is Nothing OrElse ctrl Is Nothing Then
            Return RetCode.ERR_NOINIT
        End If

        Dim ctrlId As String
        Dim propId As String

        Try
            Dim splitIdent As String() = ident.Split("."c)
            ctrlId = splitIdent(0)
            propId = splitIdent(1)
        Catch ex As Exception
            Return RetCode.ERR
        End Try

        Dim c As Control = GetSpecControl(ctrlId, ctrl)

        If c IsNot Nothing Then
            ret = SetControlProperty(propId, value, c)
        Else
            ret = RetCode.ERR
        End If

        Return ret
    End Function

    ''' <summary>
    ''' 全コントロールの取得を行う
    ''' </summary>
    ''' <param name="top"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Private Function GetAllControls(ByVal top As Control) As Control()
        ' Walks depth-first in pre-order: each child is added before its own descendants, so a
        ' panel appears ahead of the controls inside it.
        Dim controlList As New ArrayList
        For Each child As Control In top.Controls
            controlList.Add(child)
            controlList.AddRange(GetAllControls(child))
        Next
        ' ToArray with the element type produces a typed Control() rather than Object().
        Return CType(controlList.ToArray(GetType(Control)), Control())
    End Function

    ''' <summary>
    ''' 指定のIDのコントロールを取得する
    ''' </summary>
    ''' <param name="top"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Private Function GetSpecControl(ByVal ident As String, ByVal top As Control) As Control
        Dim ret As Control = Nothing
        For Each child As Control In top.Controls
            ' A name match alone is not enough. A control with the right name that is not a
            ' FormParts_Base is searched into instead, and if names repeat, the first match in
            ' depth-first order wins.
            If child.Name = ident AndAlso TypeOf child Is FormParts_Base Then
                ret = child
                Exit For
            Else
                ret = GetSpecControl(ident, child)
                If ret IsNot Nothing Then
                    Exit For
                End If
            End If
        Next

        ' Nothing when no part below top matches.
        Return ret
    End Function

    ''' <summary>
    ''' 全Controlの識別子の一覧を返す
    ''' </summary>
    ''' <param name="ctrls">コントロールの配列</param>
    ''' <returns>文字列配列</returns>
    ''' <remarks></remarks>
    Private Function GetAllControlList(ByVal ctrls As Control()) As String()
        Dim stList As New List(Of String)

        For Each c As Control In ctrls

            ' Plain controls such as tab pages and containers are skipped and add no identifiers.
            If TypeOf c Is FormParts_Base Then
                stList.AddRange(GetControlPropertyList(c))
            End If
        Next
        Return stList.ToArray()
    End Function
    ''' <summary>
    ''' コントロールのプロパティの一覧を取得する
    ''' </summary>
    ''' <param name="ctrl"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Private Function GetControlPropertyList(ByVal ctrl As Control) As String()
        Dim strParent() As String = Nothing
        Dim stList As String() = Nothing

        ' Base identifiers come first, then the type-specific ones, both keyed by the control's
        ' Name.
        strParent = FormParts_Base.GetPropertyList(ctrl.Name)

        ' The first matching TypeOf branch decides the list, so the order matters if one of these
        ' types derives from another. A part of none of these types gets only the base
        ' identifiers.
        If TypeOf ctrl Is Label Then
            stList = Label.GetPropertyList(ctrl.Name)
        ElseIf TypeOf ctrl Is ImageButton Then
            stList = ImageButton.GetPropertyList(ctrl.Name)
        ElseIf TypeOf ctrl Is NumericBox Then
            stList = NumericBox.GetPropertyList(ctrl.Name)
        ElseIf TypeOf ctrl Is LimitBox Then
            stList = LimitBox.GetPropertyList(ctrl.Name)
        ElseIf TypeOf ctrl Is SoftKeybord Then
            stList = SoftKeybord.GetPropertyList(ctrl.Name)
        ElseIf TypeOf ctrl Is RadioButton Then
            stList = RadioButton.GetPropertyList(ctrl.Name)
        ElseIf TypeOf ctrl Is CheckBox Then
            stList = CheckBox.GetPropertyList(ctrl.Name)
        ElseIf TypeOf ctrl Is ComboBox Then
            stList = ComboBox.GetPropertyList(ctrl.Name)
        ElseIf TypeOf ctrl Is PictureBox Then
            stList = PictureBox.GetPropertyList(ctrl.Name)
        Else
            Return strParent
        End If

        Return strParent.Concat(stList).ToArray()

    End Function

    Private Function GetControlProperty(ByVal ident As String, ByRef value As Object, ByRef ctrl As Control) As Integer
        Dim ret As Integer = 0
        If ctrl Is Nothing Then
            Return -1
        End If

        ' Dispatches on the concrete part type. The return value reflects only whether a handled
        ' type was found, not the outcome of looking up ident.
        If TypeOf ctrl Is Label Then
            Dim c As Label = DirectCast(ctrl, Label)
            c.GetProperty(ident, value)
        ElseIf TypeOf ctrl Is ImageButton Then
            Dim c As ImageButton = DirectCast(ctrl, ImageButton)
            c.GetProperty(ident, value)
        ElseIf TypeOf ctrl Is NumericBox Then
            Dim c As NumericBox = DirectCast(ctrl, NumericBox)
            c.GetProperty(ident, value)
        ElseIf TypeOf ctrl Is LimitBox Then
            Dim c As LimitBox = DirectCast(ctrl, LimitBox)
            c.GetProperty(ident, value)
        ElseIf TypeOf ctrl Is SoftKeybord Then
            Dim c As SoftKeybord = DirectCast(ctrl, SoftKeybord)
            c.GetProperty(ident, value)
        ElseIf TypeOf ctrl Is RadioButton Then
            Dim c As RadioButton = DirectCast(ctrl, RadioButton)
            c.GetProperty(ident, value)
        ElseIf TypeOf ctrl Is ComboBox Then
            Dim c As ComboBox = DirectCast(ctrl, ComboBox)
            c.GetProperty(ident, value)
        ElseIf TypeOf ctrl Is CheckBox Then
            Dim c As CheckBox = DirectCast(ctrl, CheckBox)
            c.GetProperty(ident, value)
        ElseIf TypeOf ctrl Is PictureBox Then
            Dim c As PictureBox = DirectCast(ctrl, PictureBox)
            c.GetProperty(ident, value)
        Else
            Return -1
        End If

        Return ret
    End Function

    Private Function SetControlProperty(ByVal ident As String, ByVal value As Object, ByRef ctrl As Control) As RetCode
        Dim ret As RetCode = RetCode.NORMAL
        If ctrl Is Nothing Then
            Return RetCode.ERR
        End If

        ' Mirrors the dispatch in GetControlProperty; a control outside these types reports ERR
        ' without being touched.
        If TypeOf ctrl Is Label Then
            Dim c As Label = DirectCast(ctrl, Label)
            c.SetProperty(ident, value)
        ElseIf TypeOf ctrl Is ImageButton Then
            Dim c As ImageButton = DirectCast(ctrl, ImageButton)
            c.SetProperty(ident, value)
        ElseIf TypeOf ctrl Is NumericBox Then
            Dim c As NumericBox = DirectCast(ctrl, NumericBox)
            c.SetProperty(ident, value)
        ElseIf TypeOf ctrl Is LimitBox Then
            Dim c As LimitBox = DirectCast(ctrl, LimitBox)
            c.SetProperty(ident, value)
        ElseIf TypeOf ctrl Is SoftKeybord Then
            Dim c As SoftKeybord = DirectCast(ctrl, SoftKeybord)
            c.SetProperty(ident, value)
        ElseIf TypeOf ctrl Is RadioButton Then
            Dim c As RadioButton = DirectCast(ctrl, RadioButton)
            c.SetProperty(ident, value)
        ElseIf TypeOf ctrl Is ComboBox Then
            Dim c As ComboBox = DirectCast(ctrl, ComboBox)
            c.SetProperty(ident, value)
        ElseIf TypeOf ctrl Is CheckBox Then
            Dim c As CheckBox = DirectCast(ctrl, CheckBox)
            c.SetProperty(ident, value)
        ElseIf TypeOf ctrl Is PictureBox Then
            Dim c As PictureBox = DirectCast(ctrl, PictureBox)
            c.SetProperty(ident, value)
        Else
            Return RetCode.ERR
        End If

        Return ret
    End Function

End Class
