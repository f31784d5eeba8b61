' Designer-side partial of a form built on ProcItemForm.ProcItemForm and ICustomForm: it releases
' the designer component container on disposal and holds constants plus private serializer, dialog
' ID and part-access fields for other partial parts.
#Region "Imports"
Imports System.Xml.Serialization
Imports VariableManager
Imports FastenerInspectionApp

#End Region 'Imports

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class ClassificationModelForm
    Inherits ProcItemForm.ProcItemForm
    Implements ICustomForm

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Managed components are released only on an explicit Dispose, and only if the designer
        ' created the container.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' Runs on every path so the base form always releases its own resources.
        MyBase.Dispose(disposing)
    End Sub

    'Windows フォーム デザイナーで必要です。
    Private components As System.ComponentModel.IContainer

#Region "フィールド"

#Region "定数"

    ''' <summary>サブ番号（イベント分岐用）</summary>
    Private Const SUBNO_EVENTDIVISION As Integer = 10000

    ''' <summary>型番選択の分割数</summary>
    Private Const SELECTMODEL_DIVISION As Integer = 100

#End Region '定数

#Region "機能"

    ''' <summary>シリアライザ</summary>
    Private Serializer As Serializer

    'PanDAエラーフラグ

    Private m_dialogID As String

    ''' <summary>部品アクセスAPI</summary>
    Private m_partsCtrl As PartAccessAPI

#End Region '機能

#End Region '"フィールド"

End Class
