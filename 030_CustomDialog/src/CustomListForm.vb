' Declares the designer half of a partial form class: the controls the form holds, the working
' state its other half uses, and the release of designer components on disposal. Each control
' field is declared WithEvents, so any Handles clause in the class binds to whatever control the
' field currently holds. Only tempFolder is given a value here; it is built from the path
' GetFzPath returns when the form is constructed. Disposal first releases the components container
' and then passes control to the base form's Dispose.
Imports System.Xml.XPath
Imports System.Xml.Serialization
Imports System.Windows.Forms


Imports System.Drawing
Imports System.Drawing.Imaging
Imports FZ_FormBaseXP.FormBase
Imports AppFrameLibXP

<Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class CustomListForm
    Inherits FZ_PanDAForm.FZ_PanDAForm

    'Windows フォーム デザイナーで必要です。
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Because these fields are WithEvents, assigning a different control to one of them detaches
    ''' its Handles-bound handlers from the old control and attaches them to the new one.
    ''' </summary>
    Friend WithEvents btnColorGTargetDataNo As FZ_CustomControl.ImageButton
    Friend WithEvents btnColorRTargetDataNo As FZ_CustomControl.ImageButton
    Friend WithEvents btnTargetPositionYDataNo As FZ_CustomControl.ImageButton
    Friend WithEvents btnTargetPositionXDataNo As FZ_CustomControl.ImageButton
    Friend WithEvents lblSelectedDialog As FZ_CustomControl.LabelEx
    Friend WithEvents cmbSelectedDialog As FZ_CustomControl.ComboBoxEx
    Friend WithEvents btnLoad As FZ_CustomControl.ImageButton
    Friend WithEvents btnSave As FZ_CustomControl.ImageButton
    Friend WithEvents BtnFomat As FZ_CustomControl.ImageButton
    Friend WithEvents lblTargetUnitLabel As FZ_CustomControl.LabelEx
    Friend WithEvents skbTargetUnitLabel As FZ_CustomControl.SoftKeyboard
    Friend WithEvents pnlRegionSet As System.Windows.Forms.Panel
    Friend WithEvents pnlPositionSet As System.Windows.Forms.Panel
    Friend WithEvents pnlColorExtract As System.Windows.Forms.Panel
    Friend WithEvents pnlBinarySet As System.Windows.Forms.Panel
    Friend WithEvents pnlCustom As System.Windows.Forms.Panel
    Friend WithEvents numDialogY As FZ_CustomControl.NumericBox
    Friend WithEvents numDialogX As FZ_CustomControl.NumericBox
    Friend WithEvents lblDialogX As FZ_CustomControl.LabelEx
    Friend WithEvents lblDialogY As FZ_CustomControl.LabelEx
    Friend WithEvents btnLocation As FZ_CustomControl.ImageButton
    Friend WithEvents cmbMacroList As FZ_CustomControl.ComboBoxEx
    Friend WithEvents lblDialogMode As FZ_CustomControl.LabelEx
    Friend WithEvents btnLoadSingle As FZ_CustomControl.ImageButton
    Friend WithEvents btnSaveSingle As FZ_CustomControl.ImageButton
    Friend WithEvents clmDialogFileName As System.Windows.Forms.ColumnHeader
    Friend WithEvents chkUseMacro As FZ_CustomControl.CheckBoxEx
    Friend WithEvents btnMacroProgramManager As FZ_CustomControl.ImageButton
    Friend WithEvents lblFormClosingEvent As FZ_CustomControl.LabelEx
    Friend WithEvents lblFormLoadEvent As FZ_CustomControl.LabelEx
    Friend WithEvents skbFormClosingEvent As FZ_CustomControl.SoftKeyboard
    Friend WithEvents skbFormLoadEvent As FZ_CustomControl.SoftKeyboard

    'ビット輝度値表示時の、タイトルバー表示位置
    ''' <summary>
    ''' Public, so code outside the form can read and overwrite this index; like every Integer
    ''' field, it starts at 0 when the form is created.
    ''' </summary>
    Public dialogKindIndex As Integer
    Dim copyItem As ListViewItem
    Dim copyDialogKindIndex As Integer

    ''' <summary>
    ''' As Strings with no initializer, these start as Nothing, not as an empty string, until
    ''' something assigns them.
    ''' </summary>
    Private selectedDialog As String
    Private none As String

    ''' <summary>
    ''' No instance is created here, so Serializer stays Nothing until it is assigned, and any
    ''' member call before that throws.
    ''' </summary>
    Dim Serializer As Serializer
    Dim slctFlg As Boolean
    Dim flagDataChanged As Boolean

    'InspectListXMLファイル内に、設定を一時保存するフォルダ名
    Private tempFolder As String = FZ_FormBase.FZ_FormBase.GetFzPath(FZ_FormBase.FZ_FormBase.FzPathKind.User_RAMDisk) & "RAMDisk\temp\"

    'コピーされたダイアログのビットMAPを格納(ボタンのイメージング用)
    Private tempBMP As System.Drawing.Bitmap

    Private resources As System.ComponentModel.ComponentResourceManager

    '重なりエラーのため追加
    Public err_Flag As Boolean

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The disposing test keeps managed components untouched when the call comes from
        ' finalization, and the Nothing check covers a form whose container was never created.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' The base call runs whether or not disposing is True, so the base form still releases its
        ' own resources on either path.
        MyBase.Dispose(disposing)
    End Sub
End Class
