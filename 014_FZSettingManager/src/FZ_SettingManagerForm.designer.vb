<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FZ_SettingManagerForm
    Inherits FZ_PanDAForm.FZ_PanDAForm
    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Windows フォーム デザイナーで必要です。
    Private components As System.ComponentModel.IContainer

    Friend WithEvents TabPage5 As System.Windows.Forms.TabPage
    Friend WithEvents GroupPanel9 As FZ_CustomControl.GroupPanel
    Friend WithEvents LabelEx24 As FZ_CustomControl.LabelEx
    Friend WithEvents LabelEx25 As FZ_CustomControl.LabelEx
    Friend WithEvents ValueSetControl2 As FZ_CustomControl.ValueSetControl
    Friend WithEvents GroupPanel10 As FZ_CustomControl.GroupPanel
    Friend WithEvents ImageButton18 As FZ_CustomControl.ImageButton
    Friend WithEvents ImageButton19 As FZ_CustomControl.ImageButton
    Friend WithEvents ImageButton20 As FZ_CustomControl.ImageButton
    Friend WithEvents ImageButton21 As FZ_CustomControl.ImageButton
    Friend WithEvents ImageButton22 As FZ_CustomControl.ImageButton
    Friend WithEvents ImageButton23 As FZ_CustomControl.ImageButton
    Friend WithEvents ImageButton24 As FZ_CustomControl.ImageButton
    Friend WithEvents ImageButton25 As FZ_CustomControl.ImageButton
    Friend WithEvents ImageButton26 As FZ_CustomControl.ImageButton
    Friend WithEvents ImageButton27 As FZ_CustomControl.ImageButton
    Friend WithEvents LabelEx26 As FZ_CustomControl.LabelEx
    Friend WithEvents ImageButton28 As FZ_CustomControl.ImageButton
    Friend WithEvents ImageButton29 As FZ_CustomControl.ImageButton
    Friend WithEvents ImageButton30 As FZ_CustomControl.ImageButton
    Friend WithEvents ListView2 As System.Windows.Forms.ListView
    Friend WithEvents TabPage6 As System.Windows.Forms.TabPage
    Friend WithEvents GroupPanel11 As FZ_CustomControl.GroupPanel
    Friend WithEvents ImagePanel5 As FZ_CustomControl.ImagePanel
    Friend WithEvents LabelEx27 As FZ_CustomControl.LabelEx
    Friend WithEvents LabelEx28 As FZ_CustomControl.LabelEx
    Friend WithEvents LabelEx29 As FZ_CustomControl.LabelEx
    Friend WithEvents LabelEx30 As FZ_CustomControl.LabelEx
    Friend WithEvents LabelEx31 As FZ_CustomControl.LabelEx
    Friend WithEvents LabelEx32 As FZ_CustomControl.LabelEx
    Friend WithEvents LabelEx33 As FZ_CustomControl.LabelEx
    Friend WithEvents LabelEx34 As FZ_CustomControl.LabelEx
    Friend WithEvents ImagePanel6 As FZ_CustomControl.ImagePanel
    Friend WithEvents TabPage7 As System.Windows.Forms.TabPage
    Friend WithEvents GroupPanel12 As FZ_CustomControl.GroupPanel
    Friend WithEvents ImagePanel7 As FZ_CustomControl.ImagePanel
    Friend WithEvents LabelEx35 As FZ_CustomControl.LabelEx
    Friend WithEvents LabelEx36 As FZ_CustomControl.LabelEx
    Friend WithEvents LabelEx37 As FZ_CustomControl.LabelEx
    Friend WithEvents LabelEx38 As FZ_CustomControl.LabelEx
    Friend WithEvents LabelEx39 As FZ_CustomControl.LabelEx
    Friend WithEvents LabelEx40 As FZ_CustomControl.LabelEx
    Friend WithEvents LabelEx41 As FZ_CustomControl.LabelEx
    Friend WithEvents LabelEx42 As FZ_CustomControl.LabelEx
    Friend WithEvents ImagePanel8 As FZ_CustomControl.ImagePanel
    Friend WithEvents TabPage8 As System.Windows.Forms.TabPage
    Friend WithEvents GroupPanel13 As FZ_CustomControl.GroupPanel
    Friend WithEvents LabelEx43 As FZ_CustomControl.LabelEx
    Friend WithEvents ImageButton31 As FZ_CustomControl.ImageButton
    Friend WithEvents GroupPanel14 As FZ_CustomControl.GroupPanel
    Friend WithEvents LabelEx44 As FZ_CustomControl.LabelEx
    Friend WithEvents ImageButton32 As FZ_CustomControl.ImageButton
    Friend WithEvents GroupPanel15 As FZ_CustomControl.GroupPanel
    Friend WithEvents ImageButton33 As FZ_CustomControl.ImageButton
    Friend WithEvents FileDialog3 As FZ_CustomControl.FileDialog
    Friend WithEvents LabelEx45 As FZ_CustomControl.LabelEx
    Friend WithEvents GroupPanel16 As FZ_CustomControl.GroupPanel
    Friend WithEvents ImageButton34 As FZ_CustomControl.ImageButton
    Friend WithEvents FileDialog4 As FZ_CustomControl.FileDialog
    Friend WithEvents LabelEx46 As FZ_CustomControl.LabelEx
    Friend WithEvents tcNormal As System.Windows.Forms.TabControl
    Friend WithEvents TabSave As System.Windows.Forms.TabPage
    Friend WithEvents TabRead As System.Windows.Forms.TabPage
    Friend WithEvents cmbTemplate As System.Windows.Forms.ComboBox
    Friend WithEvents lblTemplate As FZ_CustomControl.LabelEx
    Friend WithEvents lblSave As FZ_CustomControl.LabelEx
    Friend WithEvents lblComment As FZ_CustomControl.LabelEx
    Friend WithEvents skbComment As FZ_CustomControl.SoftKeyboard2
    Friend WithEvents lblProjectName As FZ_CustomControl.LabelEx
    Friend WithEvents skbPrcjectName As FZ_CustomControl.SoftKeyboard2
    Friend WithEvents btnSave As FZ_CustomControl.ImageButton
    Friend WithEvents pnlSave As FZ_CustomControl.GroupPanel
    Friend WithEvents grpTemplate As FZ_CustomControl.GroupPanel
    Friend WithEvents lblTemplateName As FZ_CustomControl.LabelEx
    Friend WithEvents skbTemplate As FZ_CustomControl.SoftKeyboard2
    Friend WithEvents btnInit As FZ_CustomControl.ImageButton
    Friend WithEvents btnDelete As FZ_CustomControl.ImageButton
    Friend WithEvents btnUpdate As FZ_CustomControl.ImageButton
    Friend WithEvents btnCreate As FZ_CustomControl.ImageButton
    Friend WithEvents ImageButton1 As FZ_CustomControl.ImageButton
    Friend WithEvents ImageButton2 As FZ_CustomControl.ImageButton
    Friend WithEvents ImageButton3 As FZ_CustomControl.ImageButton
    Friend WithEvents ImageButton4 As FZ_CustomControl.ImageButton
    Friend WithEvents SoftKeyboard21 As FZ_CustomControl.SoftKeyboard2
    Friend WithEvents LabelEx2 As FZ_CustomControl.LabelEx
    Friend WithEvents lblProjectSelect As FZ_CustomControl.LabelEx
    Friend WithEvents btnRead As FZ_CustomControl.ImageButton
    Friend WithEvents tvReadSetting As System.Windows.Forms.TreeView
    Friend WithEvents grpProjectInfo As FZ_CustomControl.GroupPanel
    Friend WithEvents lblVersion As FZ_CustomControl.LabelEx
    Friend WithEvents btnClose As FZ_CustomControl.ImageButton
    Friend WithEvents tvSaveSetting As System.Windows.Forms.TreeView
    Friend WithEvents fldSaveFileName As FZ_CustomControl.FolderBrowser
    Friend WithEvents fldReadFileName As FZ_CustomControl.FolderBrowser
    Friend WithEvents lblProjectVersion As FZ_CustomControl.LabelEx
    Friend WithEvents lblCmt As FZ_CustomControl.LabelEx
    Friend WithEvents tmComfirmDlg As System.Windows.Forms.Timer
    Friend WithEvents TabSwitchButtons1 As FZ_CustomControl.TabSwitchButtons
    Friend WithEvents txtProjectCommand0 As System.Windows.Forms.TextBox
End Class
