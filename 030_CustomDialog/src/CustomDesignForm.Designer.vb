Imports System.Windows.Forms.ListView
Imports ComControlMember

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class CustomDesignForm
    Inherits FZ_PanDAForm.FZ_PanDAForm

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Windows フォーム デザイナで必要です。
    Private components As System.ComponentModel.IContainer

    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents TabControl As System.Windows.Forms.TabControl
    Friend WithEvents picBoxResize As System.Windows.Forms.PictureBox
    Friend WithEvents grpProperty As FZ_CustomControl.GroupPanel
    Friend WithEvents skbItemTitle As FZ_CustomControl.SoftKeyboard
    Friend WithEvents lblDigitNum As FZ_CustomControl.LabelEx
    Friend WithEvents lblMaxValue As FZ_CustomControl.LabelEx
    Friend WithEvents lblDisplayPositionXY As FZ_CustomControl.LabelEx
    Friend WithEvents lblItemID As FZ_CustomControl.LabelEx
    Friend WithEvents lblItemTitle As FZ_CustomControl.LabelEx
    Friend WithEvents cmbEvent As FZ_CustomControl.ComboBoxEx
    Friend WithEvents cmbTargetDialogID As FZ_CustomControl.ComboBoxEx
    Friend WithEvents lblTargetDialogID As FZ_CustomControl.LabelEx
    Friend WithEvents lblEvent As FZ_CustomControl.LabelEx
    Friend WithEvents grpItemList As FZ_CustomControl.GroupPanel
    Friend WithEvents btnDown As FZ_CustomControl.ImageButton
    Friend WithEvents btnUp As FZ_CustomControl.ImageButton
    Friend WithEvents btnDelete As FZ_CustomControl.ImageButton
    Friend WithEvents btnPaste As FZ_CustomControl.ImageButton
    Friend WithEvents btnCopy As FZ_CustomControl.ImageButton
    Friend WithEvents btnAdd As FZ_CustomControl.ImageButton
    Friend WithEvents listItem As System.Windows.Forms.ListView
    Friend WithEvents btnPreview As FZ_CustomControl.ImageButton
    Friend WithEvents btnCancel As FZ_CustomControl.ImageButton
    Friend WithEvents btnOK As FZ_CustomControl.ImageButton
    Friend WithEvents numDigitNum As FZ_CustomControl.NumericBox
    Friend WithEvents numPositionY As FZ_CustomControl.NumericBox
    Friend WithEvents numPositionX As FZ_CustomControl.NumericBox
    Friend WithEvents numMinValue As FZ_CustomControl.NumericBox
    Friend WithEvents lblMinValue As FZ_CustomControl.LabelEx
    Friend WithEvents numMaxValue As FZ_CustomControl.NumericBox
    Friend WithEvents btnLeft As FZ_CustomControl.ImageButton
    Friend WithEvents btnOffsetV As FZ_CustomControl.ImageButton
    Friend WithEvents btnBottom As FZ_CustomControl.ImageButton
    Friend WithEvents btnTop As FZ_CustomControl.ImageButton
    Friend WithEvents btnRight As FZ_CustomControl.ImageButton
    Friend WithEvents btnOffsetH As FZ_CustomControl.ImageButton
    Friend WithEvents numRdoValue As FZ_CustomControl.NumericBox
    Friend WithEvents lblRdoValue As FZ_CustomControl.LabelEx
    Friend WithEvents btnItemSetting As FZ_CustomControl.ImageButton
    Friend WithEvents clmItemID As System.Windows.Forms.ColumnHeader
    Friend WithEvents clmItemKind As System.Windows.Forms.ColumnHeader
    Friend WithEvents btnGrid As FZ_CustomControl.ImageButton
    Friend WithEvents pnlMaxMin As System.Windows.Forms.Panel
    Friend WithEvents pnlEvent As System.Windows.Forms.Panel
    Friend WithEvents pnlItemSet As System.Windows.Forms.Panel
    Friend WithEvents pnlRdoValue As System.Windows.Forms.Panel
    Friend WithEvents pnlParamBase As System.Windows.Forms.Panel
    Friend WithEvents skbBtnData As FZ_CustomControl.SoftKeyboard
    Friend WithEvents lblBtnData As FZ_CustomControl.LabelEx
    Friend WithEvents txtDialogIdVar As System.Windows.Forms.TextBox
    Friend WithEvents btnDialogIdVar As FZ_CustomControl.ImageButton
    Friend WithEvents lblDialogIdVar As FZ_CustomControl.LabelEx
    Friend WithEvents pnlDialogId As FZ_CustomControl.GroupPanel
    Friend WithEvents pnlMacroCommand As System.Windows.Forms.Panel
    Friend WithEvents skbBtnMacroCommand As FZ_CustomControl.SoftKeyboard
    Friend WithEvents lblMacroCommand As FZ_CustomControl.LabelEx
    Friend WithEvents btnPicBoxFilePath As FZ_CustomControl.ImageButton
    Friend WithEvents cmbPicBoxSizeMode As FZ_CustomControl.ComboBoxEx
    Friend WithEvents lblPicBoxSizeMode As FZ_CustomControl.LabelEx
    Friend WithEvents skbPicBoxFilePath As FZ_CustomControl.SoftKeyboard
    Friend WithEvents lblPicBoxFilePath As FZ_CustomControl.LabelEx
    Friend WithEvents pnlPicBox As System.Windows.Forms.Panel
    Friend WithEvents pnlItemEditButtons As System.Windows.Forms.Panel
    Friend WithEvents pnlPosButtons As System.Windows.Forms.Panel
    Friend WithEvents btnMacroEditor As FZ_CustomControl.ImageButton
    Friend WithEvents pnlDialogResult As System.Windows.Forms.Panel
    Friend WithEvents lblDialogResult As FZ_CustomControl.LabelEx
    Friend WithEvents pnlVariable As System.Windows.Forms.Panel
    Friend WithEvents pnlBtnData As System.Windows.Forms.Panel
    Friend WithEvents numDialogResultValue As FZ_CustomControl.NumericBox

    Private Const LISTCOUNT As Integer = 2
    Public Serializer As Serializer
    Private m_fileName As String
    Private left_dist As System.Drawing.Point
    Private start_point As System.Drawing.Point
    Private copyItem As FormParts_Base
    Private m_sceneNo As Integer
    Private firstSelectedIndex As Integer
    Private keyControlShift As Boolean
    Private m_dialogList As String()

End Class
