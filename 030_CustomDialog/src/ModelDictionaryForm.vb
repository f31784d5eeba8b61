' Declares a Windows Forms dialog class that derives from ProcItemForm and implements ICustomForm.
' It holds designer-managed controls: menu items, a group panel, a figure-setting control and an
' image window. It also keeps private fields for a serializer, a file name, a dialog ID and a
' PartAccessAPI reference. Dispose releases the designer's component container before the base
' form cleans up.
Imports System.Runtime.Serialization.Formatters.Binary
Imports System.Xml.Serialization

''' 
''' 車種辞書画面
''' 
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class ModelDictionaryForm
    Inherits ProcItemForm.ProcItemForm
    Implements ICustomForm

#Region " Windows フォーム デザイナ で生成されたコード "

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Managed components are released only on an explicit Dispose; during finalization
        ' disposing is False and the container is left alone.
        If disposing Then
            ' components stays Nothing when the designer added no non-visual components, so this
            ' check avoids a null dereference.
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        ' The base call runs on both paths so the inherited form always releases its own
        ' resources.
        MyBase.Dispose(disposing)
    End Sub

    'Windows フォーム デザイナで必要です。
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Declared WithEvents so Handles clauses can bind these menu items' events.
    ''' </summary>
    Friend WithEvents MenuItem25 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem26 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem27 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem28 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem29 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem30 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem31 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem32 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem33 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem34 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem35 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem36 As System.Windows.Forms.MenuItem
    Friend WithEvents grppnlRegister As FZ_CustomControl.GroupPanel
    Friend WithEvents figsetSetting As FZ_CustomControl.FigureSetControl
    Friend WithEvents imgMain As FZ_CustomControl.SetupImageWindow


#End Region

    Private Serializer As Serializer

    Private m_fileName As String 'ファイル名
    ' ---------- ダイアログで使用する値 ----------

    ' ---------- ダイアログ制御で使用する値 ----------
    Private m_dialogID As String 'ダイアログID

    Private m_partsCtrl As PartAccessAPI


End Class
