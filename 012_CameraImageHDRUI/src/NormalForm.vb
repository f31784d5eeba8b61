' Declares the constants and fields of a partial form class built on ProcItemForm.ProcItemForm,
' and this part holds no methods; it groups eight consecutive index values, image-type and figure
' codes, camera limits, light-source codes, the setting controls and scratch lens values.
Option Strict Off
Option Explicit On

Imports System.Globalization

Partial Public Class NormalForm
    Inherits ProcItemForm.ProcItemForm

    Private Const HELPFILE As String = "img_hdr_image+.html"

    ''' <summary>
    ''' The eight indices run from 0 to 7 without gaps, so each one is distinct.
    ''' </summary>
    Private Const CAMERA_SET_INDEX As Integer = 0
    Private Const HDR_INDEX As Integer = 1
    Private Const BRIGHTADJUST_INDEX As Integer = 2
    Private Const ADJUST_SET_INDEX As Integer = 3
    Private Const WHITEBALANCE_INDEX As Integer = 4
    Private Const CALIBRATION_INDEX As Integer = 5
    Private Const FOCUSADJ_INDEX As Integer = 6
    Private Const CAMERASELECT_INDEX As Integer = 7

    Private Const MAX_POINT As Integer = 3 ' 最大登録Point数

    Private Const LENZ_INTEL As Integer = 1
    Private Const MAX_CAMERA As Integer = 8

    Private Const IMAGE_MONOCHRO As Integer = 0
    Private Const IMAGE_RGBCOLOR As Integer = 1

    ''' <summary>
    ''' Five figure codes, 0 through 4, each distinct.
    ''' </summary>
    Private Const FIGURE_MODEL As Integer = 0
    Private Const FIGURE_REGION As Integer = 1
    Private Const FIGURE_ADJUST As Integer = 2
    Private Const FIGURE_FOCUSWHITE As Integer = 3
    Private Const FIGURE_BRIGHT As Integer = 4

    '***** ADD 2010/2/17 *****
    '***** END OF ADD *****

    Private selectDlg As PointSetting
    ''' <summary>
    ''' These Integer fields start at 0 until they are assigned.
    ''' </summary>
    Private prevCameraNo As Integer
    Private maxCameraCount As Integer
    Private overCameraNo As Integer
    ''' <summary>
    ''' This limit of 1 is a separate constant from MAX_CAMERA, which is 8.
    ''' </summary>
    Private Const MAX_CAMERA_FHV As Integer = 1
    Private Const INTERNAL_LIGHT As Integer = 1
    Private Const OUTSIDE_LIGHT As Integer = 0
    Private Const ITEM_NAME As String = "CameraImageHDR"


    ''' <summary>
    ''' Declaring these WithEvents lets Handles clauses follow whichever control is assigned.
    ''' </summary>
    Friend WithEvents ctrlLightSettingLTMSingle As CameraImageSupport.LightSettingControlFH
    Friend WithEvents ctrLensSetting As FHV_LensSettingControl.FHV_LensSettingControl

    ''' <summary>
    ''' These are not WithEvents, so Handles clauses cannot bind to their events.
    ''' </summary>
    Private ctrlCameraSettingDigital As CameraImageSupport.CameraSettingControlDigitalFH
    Private ctrlCameraSettingAnalog As CameraImageSupport.CameraSettingControlAnalog
    Private ctrlCameraSettingIEEE1394 As CameraImageSupport.CameraSettingControlIEEE1394


    ''' <summary>
    ''' These Double fields start at 0.0.
    ''' </summary>
    Private zoom_tmp As Double
    Private focus_tmp As Double
    Private ailis_tmp As Double

End Class
