' Declares the controls, constants and working fields of a camera image settings form built on
' ProcItemForm.ProcItemForm, and overrides Dispose to release the designer's component container
' before the base form. The fields are only declared here; none of them is assigned in this part
' of the class.
Imports ProcItemFormXP
Imports ConfigData
Imports FZ_CustomControl
Imports CameraImageSupport
Imports CommonForm
Imports System.Drawing.Drawing2D
Imports Microsoft.Win32

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class NormalForm
    Inherits ProcItemForm.ProcItemForm

    'Windows フォーム デザイナーで必要です。
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Declared WithEvents so that handler methods in the partial class can attach to these
    ''' controls with Handles clauses.
    ''' </summary>
    Friend WithEvents grppnlFigureSetI As FZ_CustomControl.GroupPanel
    Friend WithEvents grppnlImageSetI As FZ_CustomControl.GroupPanel
    Friend WithEvents grppnlFigureSetC As FZ_CustomControl.GroupPanel
    Friend WithEvents grppnlImageSetC As FZ_CustomControl.GroupPanel
    Friend WithEvents btnAreaSet As FZ_CustomControl.ImageButton
    Friend WithEvents lblAreaComment2 As FZ_CustomControl.LabelEx
    Friend WithEvents lblAreaComment1 As FZ_CustomControl.LabelEx
    Friend WithEvents lblIrisDensity As FZ_CustomControl.LabelEx
    Friend WithEvents lblAdjustArea As FZ_CustomControl.LabelEx
    Friend WithEvents btnSampling As FZ_CustomControl.ImageButton
    Friend WithEvents btnModel As FZ_CustomControl.ImageButton
    Friend WithEvents btnRegion As FZ_CustomControl.ImageButton
    ''' <summary>
    ''' A Windows Forms Timer raises Tick on the UI thread, so its handler can touch the form's
    ''' controls without marshalling.
    ''' </summary>
    Friend WithEvents TimerCamParaCheck As System.Windows.Forms.Timer
    Friend WithEvents ctrlLightSetting As CameraImageSupport.LightSettingControl
    Friend WithEvents lbcLineBright As CameraImageSupport.LineBrightControl
    Friend WithEvents lblDensityComment2 As FZ_CustomControl.LabelEx
    Friend WithEvents grpTransferImage As FZ_CustomControl.GroupPanel
    ''' <summary>
    ''' The four transfer-image check boxes are numbered 0 to 3, the same count as MAX_CAMERA.
    ''' </summary>
    Friend WithEvents chkTransferImg0 As FZ_CustomControl.CheckBoxEx
    Friend WithEvents chkTransferImg3 As FZ_CustomControl.CheckBoxEx
    Friend WithEvents chkTransferImg2 As FZ_CustomControl.CheckBoxEx
    Friend WithEvents chkTransferImg1 As FZ_CustomControl.CheckBoxEx
    Friend WithEvents lblGainWarnMsg As FZ_CustomControl.LabelEx
    Friend WithEvents ckGainSetting As FZ_CustomControl.CheckBoxEx
    Friend WithEvents grpCameraModelSet As FZ_CustomControl.GroupPanel
    Friend WithEvents lblCameraModelSelectWarnMsg As FZ_CustomControl.LabelEx
    ''' <summary>
    ''' The four model-select boxes are also numbered 0 to 3; modelSelectList is typed to hold boxes
    ''' of this kind.
    ''' </summary>
    Friend WithEvents ctlCameraModelSelect3 As CameraImageSupport.CameraModelSelectBox
    Friend WithEvents ctlCameraModelSelect2 As CameraImageSupport.CameraModelSelectBox
    Friend WithEvents ctlCameraModelSelect1 As CameraImageSupport.CameraModelSelectBox
    Friend WithEvents ctlCameraModelSelect0 As CameraImageSupport.CameraModelSelectBox

#Region " メンバー定数定義 "

    ' ヘルプファイル名
    Private Const HELPFILE As String = "img_image.html"

    ' カメライメージセット画面　調整タブの設定項目のインデックス
    Private Const CAMERA_SET_INDEX As Integer = 0       ' カメラ設定
    Private Const ADJUST_SET_INDEX As Integer = 1       ' 撮像部調整
    Private Const WHITEBALANCE_INDEX As Integer = 2     ' ホワイトバランス調整
    Private Const CALIBRATION_INDEX As Integer = 3      ' キャリブレーションセット

    ''' <summary>
    ''' Index 4 comes right after the four adjustment-tab indexes 0 to 3.
    ''' </summary>
    Private Const CAMERA_SELECT_INDEX As Integer = 4    ' カメラの選択(IEEE1394カメラの場合)


    Private Const MAX_POINT As Integer = 3  ' 較正点数

    Private Const LENZ_INTEL As Integer = 1 ' レンズの種類

    Private Const MAX_CAMERA As Integer = 4

#End Region

#Region " メンバー変数定義 "

    Private selectDlg As PointSetting

    ''' <summary>
    ''' Three camera setting controls are declared, one each for the digital, analog and IEEE1394
    ''' variants.
    ''' </summary>
    Private ctrlCameraSettingDigital As CameraSettingControlDigital
    Private ctrlCameraSettingAnalog As CameraSettingControlAnalog
    Private ctrlCameraSettingIEEE1394 As CameraSettingControlIEEE1394
    Private prevCameraNo As Integer

    Private modelSelectList() As CameraModelSelectBox

#End Region

#Region " レンズ制御用メンバー変数 "

    Dim zoom_tmp As Double

    Dim focus_tmp As Double

    Dim ailis_tmp As Double

#End Region

    ''' <summary>
    ''' This attribute makes the debugger step over Dispose.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' A false disposing means the call came from finalization, where managed objects must not
        ' be touched. A Nothing container would throw on Dispose.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' The base Dispose runs in both cases, so the inherited form always gets to release its
        ' own resources.
        MyBase.Dispose(disposing)
    End Sub

End Class
