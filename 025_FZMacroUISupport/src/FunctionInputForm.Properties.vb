' Holds the form's settings state: reference file paths, the unit number, the user-visible macro
' source, the OK/cancel result and the flags that enable each area and button, all exposed through
' plain get/set properties. GetUISetting reads per-unit UI settings from the MacroUISetting file
' and copies the entry whose name matches the identifier passed to the constructor into those
' flags. The identifier must therefore be set before GetUISetting runs. If no entry matches, the
' flags keep the values they held, which start as True except the user flag, which starts at 0.
Imports FZ_PanDAForm
Imports System.Xml
Imports UnitDataControl


Partial Public Class FunctionInputForm
    Inherits FZ_PanDAForm.FZ_PanDAForm

    '■内部変数
    ''' <summary>
    ''' This starts as an empty string, not Nothing, so string operations on it do not need a null
    ''' check.
    ''' </summary>
    Private _macroTempFile As String = ""           '■マクロ一時保管ファイル
    ''' <summary>
    ''' Each reference path is built by appending a file name directly to the string returned by
    ''' GetCoreRAPath, with no separator inserted, so that string supplies any trailing separator
    ''' the path needs.
    ''' </summary>
    Private _functionRefFile As String = FZ_FormBase.FZ_FormBase.GetCoreRAPath() & "FZ-Macro.xml"        '■関数リファレンスファイル(FullPath)
    ''' <summary>
    ''' In this file only this initializer sets the path, and only GetUISetting reads it; no
    ''' property exposes it.
    ''' </summary>
    Private _unitItemRefFile As String = FZ_FormBase.FZ_FormBase.GetCoreRAPath() & "FZ-MacroUISetting.xml"           '■ユニットごとの個性参照ファイル(FullPath) 未
    Private _sysRefFile As String = FZ_FormBase.FZ_FormBase.GetCoreRAPath() & "SystemData.xml"             '■システム定数ファイル(FullPath) ※ただしこちらはユーザーは直接表示させない

    ''' <summary>
    ''' Starts at -1 rather than 0, and nothing in this file changes it except the UnitNo setter.
    ''' </summary>
    Private _unitNo As Integer = -1                 '■ユニットNo
    Private _source As String = ""                  '■ユーザーが見るもの
    Private _saveCheck As Boolean = False           '■キャンセルorOK

    Private _userFunctionInfo As List(Of FunctionInfo) = New List(Of FunctionInfo)      '■ユーザー開放関数のコンテナー
    Private _notUserFunctionInfo As List(Of FunctionInfo) = New List(Of FunctionInfo)   '■ユーザー非開放関数のコンテナー

    '■ユーザー開放、非開放(機密、及び全員)フラグ
    Private _userFlag As Integer = 0
    '■セーブロード機能を提供するか？
    Private _btnSaveLoadValid As Boolean = True

    '■クリア機能を有効にするか？
    Private _btnClearValid As Boolean = True

    Private _btnLabelEditValid As Boolean = True

    '■ユーザーがいじれるリファレンス値を有効にするか？
    Private _refValueAreaValid As Boolean = True

    Public Property FullUserSource() As String
        Get
            Return _source
        End Get
        Set(ByVal value As String)
            _source = value
        End Set
    End Property

    Public Property MacroTempFile() As String
        Get
            Return _macroTempFile
        End Get
        Set(ByVal value As String)
            _macroTempFile = value
        End Set
    End Property

    Public Property SysRefFile() As String
        Get
            Return _sysRefFile
        End Get
        Set(ByVal value As String)
            _sysRefFile = value
        End Set
    End Property

    Public Property UnitNo() As Integer
        Get
            Return _unitNo
        End Get
        Set(ByVal value As Integer)
            _unitNo = value
        End Set
    End Property

    Public Property SaveCheck() As Boolean
        'True：ＯＫ
        'False：キャンセル
        Get
            Return _saveCheck
        End Get
        Set(ByVal value As Boolean)
            _saveCheck = value
        End Set
    End Property

    Private _supportAreaExpand As Boolean = True
    Private _funcAreaValid As Boolean = True
    Private _labelAreaValid As Boolean = True

    ''' <summary>
    ''' The backing fields for this and several other properties are declared further down; member
    ''' order within a class does not matter in Visual Basic.
    ''' </summary>
    Public Property FirstLineNum() As Integer
        Get
            Return _firstLineNum
        End Get
        Set(ByVal value As Integer)
            _firstLineNum = value
        End Set
    End Property

    Public Property FunctionRefFile() As String
        Get
            Return _functionRefFile
        End Get
        Set(ByVal value As String)
            _functionRefFile = value
        End Set
    End Property

    ''' <summary>
    ''' Read-only from outside; within this file only GetUISetting assigns the backing field, from
    ''' the matching settings entry.
    ''' </summary>
    Public ReadOnly Property UserFlag() As Integer
        Get
            Return _userFlag
        End Get
    End Property

    Private _userKywordList As List(Of String) = New List(Of String)

    Private _notUserKeywordList As List(Of String) = New List(Of String)

    Private _valuePanel As New List(Of ValuePanel)

    Public Property MaxCharNum() As Integer
        Get
            Return _maxCharNum
        End Get
        Set(ByVal value As Integer)
            _maxCharNum = value
        End Set
    End Property

    '■初めに開いた際の入力禁止(FullUserSourceが既にあってはならない)
    Public Sub New(ByVal ident As String)
        InitializeComponent()
        ' GetUISetting compares each settings entry's Name with this identifier, so it is stored
        ' here, right after the designer controls are built.
        _macroIdent = ident
    End Sub

    Private _keyBord As Boolean = False

    Public Property Ident() As String
        Get
            Return _macroIdent
        End Get
        Set(ByVal value As String)
            _macroIdent = value
        End Set

    End Property

    '値を記録しておく配列
    '手入力されたもの
    Private _refValue() As FunctionInputForm.RefValue = {}

    Public Property MacroEnabled() As Boolean
        Get
            Return _macroEnabled
        End Get
        Set(ByVal value As Boolean)
            _macroEnabled = value
        End Set
    End Property

    Private _macroEnabled As Boolean = False

    '選択されたRefvalueListViewItem
    Private selectRefIndex As Integer = 0

    Private _firstLineNum As Integer = 0

    Private _maxCharNum As Integer = 0

    ''' <summary>
    ''' Returns True only when an entry named like the current identifier is found; a missing file
    ''' or any exception thrown while reading is caught and ends in False, leaving the flags
    ''' unchanged.
    ''' </summary>
    Private Function GetUISetting() As Boolean
        Dim ret As Boolean = False
        Try
            ' Passes the settings file path and the name MacroUISetting to Serializer, and
            ' UIInfo.CreateUI turns that into the array of per-unit entries stored in _unitItems.
            Dim ser As Serializer = New Serializer(Me._unitItemRefFile, "MacroUISetting")
            Me._unitItems = UIInfo.CreateUI(ser)
            ' Each array is sized with upper bound Length - 1, so an empty entry array gives empty
            ' arrays, both loops skip and the method returns False.
            Dim unitNames(Me._unitItems.Length - 1) As String
            Dim unitFlag(Me._unitItems.Length - 1) As Integer

            Dim supportAreaExpand(Me._unitItems.Length - 1) As Boolean
            Dim refValueAreaValid(Me._unitItems.Length - 1) As Boolean

            Dim funcAreaValid(Me._unitItems.Length - 1) As Boolean
            Dim labelValid(Me._unitItems.Length - 1) As Boolean
            Dim saveload(Me._unitItems.Length - 1) As Boolean
            Dim clear(Me._unitItems.Length - 1) As Boolean
            Dim edit(Me._unitItems.Length - 1) As Boolean

            ' Copies every entry's fields into parallel arrays indexed like _unitItems, so index i
            ' in each array describes the same entry.
            For i As Integer = 0 To Me._unitItems.Length - 1
                unitNames(i) = Me._unitItems(i).Name
                unitFlag(i) = Me._unitItems(i).UserFlag
                supportAreaExpand(i) = Me._unitItems(i).SupportAreaExpand
                refValueAreaValid(i) = Me._unitItems(i).RefvalueValid
                funcAreaValid(i) = Me._unitItems(i).FuncValid
                labelValid(i) = Me._unitItems(i).LabelValid
                saveload(i) = Me._unitItems(i).Saveload
                clear(i) = Me._unitItems(i).Clear
                edit(i) = Me._unitItems(i).LabelEdit
            Next

            ' Example: with entries named A and B and the identifier B, the loop skips i = 0,
            ' copies B's eight values at i = 1 and stops; with two entries both named B, Exit For
            ' means the first one wins.
            For i As Integer = 0 To Me._unitItems.Length - 1
                If unitNames(i) = _macroIdent Then
                    _userFlag = unitFlag(i)
                    Me._supportAreaExpand = supportAreaExpand(i)
                    Me._refValueAreaValid = refValueAreaValid(i)
                    Me._funcAreaValid = funcAreaValid(i)
                    Me._labelAreaValid = labelValid(i)
                    Me._btnSaveLoadValid = saveload(i)
                    Me._btnClearValid = clear(i)
                    Me._btnLabelEditValid = edit(i)
                    ret = True
                    Exit For
                End If

            Next
        Catch ex As Exception

        End Try
        Return ret
    End Function

    ''' <summary>
    ''' Declared with Dim and no access modifier, which makes a class field Private in Visual Basic.
    ''' </summary>
    Dim setEnablestate As Boolean = False

    Private istemplateSetting As Boolean = False


    ''' <summary>
    ''' 連携未満パネルの親
    ''' </summary>
    ''' <remarks></remarks>
    Public DataIdent_scn As String = ""
    ''' <summary>
    ''' 連携以上パネルの親
    ''' </summary>
    ''' <remarks></remarks>
    Public DataIdent_unt As String = ""

    ''' <summary>
    ''' 連携未満パネルのSetPointの値
    ''' </summary>
    ''' <remarks></remarks>
    Public setData_scn As String = ""
    ''' <summary>
    ''' 連携以上パネルのSetPointの値
    ''' </summary>
    ''' <remarks></remarks>
    Public setData_unt As String = ""

    ''' <summary>
    ''' SetPointの設定項目を編集中に保存ボタンを押されたらTrue
    ''' </summary>
    ''' <remarks></remarks>
    Public isSaveEdit As Boolean = False

    ''' <summary>
    ''' ラベル名の変更を有効にする
    ''' </summary>
    ''' <remarks></remarks>
    Private tmpEditableState As Boolean = False

    ''' <summary>
    ''' リファレンス値ソートindex比較
    ''' </summary>
    ''' <remarks></remarks>
    Private refValueSorter As New RefValueSort

End Class
