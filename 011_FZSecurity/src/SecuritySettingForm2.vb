' Declares the controls of a security settings form built on FZ_PanDAForm, including group panels,
' buttons, labels, a compliance mode tab page and a timer. It releases the designer's component
' container on disposal, and keeps shared title and message text.
Imports FZ_PanDAForm
Imports FZ_CustomControl

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class SecuritySettingForm2
    Inherits FZ_PanDAForm.FZ_PanDAForm

    'Form は Dispose をオーバーライドしてコンポーネントの一覧をクリーンアップします。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' components can be Nothing when no container-owned parts were created, and disposing is
        ' False on finalizer calls, where managed objects must not be touched.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' The base call runs whatever the value of disposing, so FZ_PanDAForm still releases its
        ' own resources.
        MyBase.Dispose(disposing)
    End Sub

    'Windows フォーム デザイナーで必要です。
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets Handles clauses bind to this control's events.
    ''' </summary>
    Friend WithEvents grpLayoutLimitation As FZ_CustomControl.GroupPanel
    Friend WithEvents grpOperationLimitation As FZ_CustomControl.GroupPanel
    Friend WithEvents grpSecurityConvert As FZ_CustomControl.GroupPanel
    Friend WithEvents lblConvertWarningMessage As FZ_CustomControl.LabelEx
    Friend WithEvents btnConvert As FZ_CustomControl.ImageButton

    Friend WithEvents TabComplianceMode As System.Windows.Forms.TabPage
    Friend WithEvents lblAuditTrailModeNotice As FZ_CustomControl.LabelEx
    Friend WithEvents btnPasswordPolicy As FZ_CustomControl.ImageButton
    Friend WithEvents LabelCurrentComplianceMode As System.Windows.Forms.Label
    Friend WithEvents ImageButton1 As FZ_CustomControl.ImageButton
    Friend WithEvents LabelCurrentComplianceModeTitle As System.Windows.Forms.Label
    ''' <summary>
    ''' A Windows Forms Timer raises Tick on the UI thread, so its handlers can touch controls
    ''' directly.
    ''' </summary>
    Friend WithEvents tmComfirmDlg As System.Windows.Forms.Timer

#Region " Constant "

    ''' <summary>
    ''' These fields are Shared, so every instance of the form sees one value.
    ''' </summary>
    Private Shared TitleText As String
    Private Shared MsgLoginInvalid As String


#End Region 'Constant

#Region " Member Variable "

    ''' <summary>グループ選択ボタンリスト</summary>
    Private listAccessControls() As AccessControlBox

    ''' <summary>ソート済み項目列</summary>
    Private beforeColumn As Integer
    ''' <summary>ソート状態（昇順)</summary>
    Private beforeAscending As Boolean

#End Region 'Member Variable

End Class
