' Holds the constants that this partial form class shares with its other parts. They cover names
' for the setting data and the XML file, folder and INI file names with their keys, and bracketed
' category type strings. They also define negative setup error codes, user operation codes and the
' zero success value. Only constants are declared here, so there is no shared state and no
' required call order.
Imports FZ_PanDASupport
Imports FZ_CustomControl

Partial Public Class FZ_SettingManagerForm
    Inherits FZ_PanDAForm.FZ_PanDAForm

#Region "定数定義"
    ''' <summary>
    ''' These three strings name the setting data, its DATAINFO entries and the BASEDATA root that
    ''' the section comments below refer to.
    ''' </summary>
    Public Const TITLE As String = "SETTINGDATA"
    Public Const ROOT As String = "DATAINFO"
    Public Const BASEDATA As String = "BASEDATA"

    ' フォルダ
    Public Const FLD_DATA As String = "\Data"

    ''' <summary>
    ''' The unchecked state is zero, so an Integer left at its default value reads as off.
    ''' </summary>
    Public Const CHECK_ON As Integer = 1
    Public Const CHECK_OFF As Integer = 0

#End Region


#Region "変数定義"

    ' XMLファイル文字列
    Public Const DEST_DIR As String = "DestinationDirectory"
    ''' <summary>
    ''' These keys belong to the XML file strings group with DEST_DIR. Changing any value changes
    ''' the name used in the file itself.
    ''' </summary>
    Public Const CPY_MODE As String = "CopyMode"
    Public Const DEL_FILE As String = "DeleteFiles"
    Public Const HIDE_FLAG As String = "HideFlag"

    ' DATAINFO上限数
    Public Const DATAINFO_MAX As Integer = 128
    ' DATAINFO構造体

    ' DATAINFO数


    ' XMLファイル名

    ' BASEDATAルート指定
    ' ,DATAIDENTS構造体


    ' テンプレートDefinition
    ' テンプレートIniファイル
    ' テンプレートTmpファイル

    ' Selection ID Name
    Public Const ID_SCGSTORAGE As String = "SceneGroupStorage"
    ''' <summary>
    ''' The two selection IDs are plain names without brackets, unlike the category type strings
    ''' below.
    ''' </summary>
    Public Const ID_CONFIG As String = "FZConfiguration"

    ' Category Type
    Public Const TYPE_USBDISK As String = "<USBDisk>"
    ''' <summary>
    ''' Each category type is its name wrapped in angle brackets.
    ''' </summary>
    Public Const TYPE_RAMDISK As String = "<RAMDisk>"
    Public Const TYPE_CORERA As String = "<CoreRA>"
    Public Const TYPE_SECURITY As String = "<Security>"
    Public Const TYPE_ROOT As String = "<Root>"
    Public Const TYPE_SETTINGDATA As String = "<SettingData"
    Public Const TYPE_QUICKACCESS As String = "<QuickAccess>"

    '// \<USBDisk>\Config の FZ-Configuration.ini の項目定義
    ' ファイル名
    Public Const FZCONFIG_INI As String = "FZ-Configuration.ini"
    ' プロジェクト情報のファイル
    Public Const PROJECTINFO As String = "ProjectInfo.ini"
    ' パラメータ
    Public Const PRARAMETER As String = "parameter"
    ' プロジェクト名
    Public Const PROINFO_NAME As String = "ProjectName"
    ' コメント
    Public Const PROINFO_COMMENT As String = "Comment"
    ' プロジェクトバージョン
    Public Const PROINFO_VER As String = "Version"
    ' DataSetting
    Public Const DATASETTING As String = "DataSetting.ini"
    ' DataType
    Public Const DATASET_DATATYPE As String = "DataType"
    ' NameIdent
    Public Const DATASET_NAMEIDENT As String = "NameIdent"

    '//=======================================================================================
    '//  セットアップエラー定義
    '//=======================================================================================
    Public Const ERR_SAVEFOLDER As Integer = -1     ' 保存先指定の項目がなかった場合
    ''' <summary>
    ''' The setup errors run from -1 to -10, and each value is distinct and negative. Any result
    ''' below OK_NORMAL (0) is therefore a failure, and the exact value tells which one.
    ''' </summary>
    Public Const ERR_PRONAME As Integer = -2        ' プロジェクト名指定時に、まだプロジェクト名が指定されていない場合
    Public Const ERR_MAKEFOLDER As Integer = -3     ' プロジェクトフォルダを作成できない場合
    Public Const ERR_STORAGE As Integer = -4        ' ストレージの容量が充分でない場合
    Public Const ERR_MEMORY As Integer = -5         ' メモリが充分でない場合
    Public Const ERR_INI As Integer = -6            ' INIファイルを解析できない場合
    Public Const ERR_PATH As Integer = -7           ' 存在しない保存先が指定されている場合
    Public Const ERR_COPY As Integer = -8           ' ファイルのコピーに失敗した場合
    ''' <summary>
    ''' This differs from ERR_PRONAME (-2) and ERR_PROFOLDER (-10). Here the project folder exists
    ''' but its ProjectInfo.ini is absent.
    ''' </summary>
    Public Const ERR_PROJECTNAME As Integer = -9    ' プロジェクトフォルダの存在中にProjectinfo.iniがない場合
    Public Const ERR_PROFOLDER As Integer = -10     ' プロジェクトフォルダが存在しない場合

    '//=======================================================================================
    '//  ユーザー操作定義
    '//=======================================================================================
    Public Const OP_SKIP As Integer = 1             ' スキップ
    ''' <summary>
    ''' The operation codes 1 to 3 are positive, so they never overlap the negative error codes or
    ''' OK_NORMAL.
    ''' </summary>
    Public Const OP_CANCEL As Integer = 2           ' キャンセル
    Public Const OP_ABORT As Integer = 3            ' アボート（中止）

    '//=======================================================================================
    '//  正常返り値
    '//=======================================================================================
    Public Const OK_NORMAL As Integer = 0

    ' セットアップ時エラーIdent保持

    ' セットアップ時エラードライバ保持

#End Region


#Region "基本データタイプ"

    ' 選択パス表示定数
    Public Const ID_SCENEGROUP As String = "SceneGroup"

    '//-------------------------------------------------------------------------
    '// 登録画像付加情報
    '// ※DataType[RegImg], NameIdent[0]が登録画像
    '//-------------------------------------------------------------------------
    Public Const ID_REGIMG As String = "RegImg"
    ''' <summary>
    ''' This holds the same RegImg name with an "AllSetting." prefix, kept as a separate constant
    ''' beside ID_REGIMG.
    ''' </summary>
    Public Const ID_REGIMG_OLD As String = "AllSetting.RegImg"
    ' 保存設定項目数
    Public Const RegisteredImageSettingCount As Integer = 1

    '//-----------------------------------------------------------------------------
    '//  ユーザーデータ情報ファイル
    '//-----------------------------------------------------------------------------
    Public Const SYSTEMDATAINI As String = "SystemData.ini"

    '//  システムデータ情報の長さ
    Public Const SYSTEMDATALENGTH As Integer = 10

#End Region


#Region "クイックアクセス"

    ' 選択パス表示定数
    Public Const ID_QUICKACCESS As String = "QuickAccess"
    ''' <summary>
    ''' This has the same text as ID_QUICKACCESS but is a separate constant used as a folder name.
    ''' Either value can change without affecting the other.
    ''' </summary>
    Public Const FOLDER_QUICKACCESS As String = "QuickAccess"
    ' カスタムブロック
    Public Const ID_CUSTOMBLOCK As String = "CustomBlock"

#End Region

    ' CoreRAパス


    Private Const HardwareID As SystemInfoKind = SystemInfoKind.Hardware


End Class
