' Static helpers that classify a camera by its reported type, read a camera's Y size and binning
' state from a processing-item form's unit data, and set or test single bits in an integer. The
' size and binning readers choose a per-camera data key when the form's item identifier is one of
' the two camera-image identifiers, and a shared key otherwise. They then parse slash- and
' comma-separated fields, returning 0 or False when the data is empty.
Option Explicit On
Option Strict On

Imports System.Runtime.InteropServices

Public Class Common
    Private Const PROCITEM_IDENT_CAMERAIMAGE As String = "CameraImage"

    Private Const PROCITEM_IDENT_CAMERAIMAGE_FH As String = "CameraImageFH"

    Public Shared Function isSqCamera(ByVal nCameraNo As Integer) As Boolean
        Dim retIsSq As Boolean = False
        ' The result is True only for the four listed CameraKind values; any other type value
        ' gives False.
        Dim type As Integer = FZ_FormBase.FZ_FormBase.GetCameraInfo(nCameraNo, FZ_FormBase.FZ_FormBase.CameraInfoKind.CI_Type, -1)
        If (type = CameraKind.FZ_SQ010F) _
           OrElse (type = CameraKind.FZ_SQ050F) _
           OrElse (type = CameraKind.FZ_SQ100F) _
           OrElse (type = CameraKind.FZ_SQ100N) Then
            retIsSq = True
        End If
        Return retIsSq
    End Function

    ' カメラ最大サイズ取得
    ' 引数：ParentForm -
    ' nCameraNo - カメラ番号
    ' 戻値：カメラ最大サイズ[pixel]
    Shared Function GetCameraYSize(ByVal parentForm As ProcItemForm.ProcItemForm, Optional ByVal nCameraNo As Integer = 0) As Integer
        Dim nYSize As Integer
        nYSize = 0
        Dim strData As String = ""
        ' For the two camera-image items the key carries the camera number, so the default camera
        ' 0 reads "_partial0"; other items ignore nCameraNo.
        If parentForm.itemIdent = PROCITEM_IDENT_CAMERAIMAGE _
           OrElse parentForm.itemIdent = PROCITEM_IDENT_CAMERAIMAGE_FH Then
            strData = parentForm.UnitDataS("_partial" & nCameraNo)
        Else
            strData = parentForm.UnitDataS("_partial")
        End If
        If strData <> "" Then
            'yの最大値
            Dim tmpstr() As String
            ' Takes the fifth slash field and its third comma value, so "a/b/c/d/0,0,480" gives
            ' 480; too few fields or a non-numeric value throws.
            tmpstr = strData.Split("/"c)(4).Split(","c)
            nYSize = CInt(tmpstr(2))
        End If
        Return nYSize
    End Function

    ' バインニングEnableチェック
    ' 引数：ParentForm - 
    ' nCameraNo - カメラNo
    ' 戻値：True/False
    Public Shared Function GetCameraBinningEnabled(ByVal parentForm As ProcItemForm.ProcItemForm, ByVal nCameraNo As Integer) As Boolean
        Dim ret As Boolean
        ret = False
        Dim strData As String = ""
        If parentForm.itemIdent = PROCITEM_IDENT_CAMERAIMAGE _
           OrElse parentForm.itemIdent = PROCITEM_IDENT_CAMERAIMAGE_FH Then
            strData = parentForm.UnitDataS("_binning" & nCameraNo)
        Else
            strData = parentForm.UnitDataS("_binning")
        End If
        If strData <> "" Then
            'binning
            Dim tmpstr() As String = strData.Split("/"c)(1).Split(","c)
            ' Binning counts as enabled when the fourth comma value of the second slash field is
            ' anything but "0", so "x/1,1,1,2" gives True.
            If tmpstr(3) <> "0" Then
                ret = True
            End If
        End If
        Return ret
    End Function

    'ビットセット関数
    '数値の指定されたビット位置に、値をセットする
    Public Shared Function SetBit(ByVal data As Integer, ByVal bitno As Integer, ByVal val As Boolean) As Integer
        Dim bit As Integer
        ' Visual Basic masks an Integer shift count to its low five bits, so bitno 32 acts like
        ' bitno 0.
        bit = 1 << bitno
        Dim ans As Integer = data
        If val = True Then
            ans = data Or bit
        Else
            ' Clears only the chosen bit, so data 7 with bitno 1 gives 5.
            ans = data And (Not bit)
        End If
        Return ans
    End Function

    'ビット取得関数
    '数値の指定されたビット位置の値を返す
    Public Shared Function GetBit(ByVal data As Integer, ByVal bitno As Integer) As Boolean
        Dim bit As Integer
        bit = 1 << bitno
        Return ((data And bit) <> 0)
    End Function

End Class
