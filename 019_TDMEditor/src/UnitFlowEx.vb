''' <summary>
''' Adds a measure button to the base unit flow: each time an item is selected, the button is placed
''' near the right edge of that item's row, and its click is reported as UnitMeasureClick carrying
''' the unit number resolved from the button's position.
''' </summary>
Public Class UnitFlowEx
    Inherits FZ_CustomControl.UnitFlow

    Private WithEvents m_unitMeasureButton As System.Windows.Forms.Button

    Private Const BUTTON_MARGIN As Integer = 2


    Public Event UnitMeasureClick As System.EventHandler(Of UnitMeasureEventArgs)

    Public Sub New()
        MyBase.New()
        ' 計測ボタンのオブジェクトを作成
        Me.m_unitMeasureButton = New System.Windows.Forms.Button()

        ' 計測ボタンに画像とアイコンを設定
        Me.m_unitMeasureButton.Image = My.Resources.PlayHS
        Me.m_unitMeasureButton.BackColor = Color.Transparent

    End Sub

    ' ユニット画像が選択された時の処理
    Private Sub UnitFlowEx_SelectedItemChange(ByVal item As FZ_CustomControl.UnitFlowItem) Handles MyBase.SelectedItemChange


        If item Is Nothing Then
            Return
        End If

        ' 計測ボタンをコントロールに追加し
        ' 位置、大きさを設定
        Me.SuspendLayout()
        Me.m_unitMeasureButton.Visible = False
        Me.Controls.Add(Me.m_unitMeasureButton)
        ' The button is as wide as the row is high and inset by BUTTON_MARGIN above and below;
        ' e.g. an item 30 high at Top 60 in a 300-wide control gives a 30×26 button at (250, 62).
        Me.m_unitMeasureButton.Size = New System.Drawing.Size(item.Height, item.Height - BUTTON_MARGIN * 2)
        Me.m_unitMeasureButton.Location = New System.Drawing.Point(Me.Width - item.Height - 20, item.Top + BUTTON_MARGIN)
        Me.m_unitMeasureButton.Visible = True

        Me.ResumeLayout()
        Me.Invalidate()
    End Sub

    Private Sub m_unitMeasureButton_Click(ByVal sender As Object, ByVal e As EventArgs) Handles m_unitMeasureButton.Click
        ' The button's own location, which lies on the row where it was last placed, is what gets
        ' passed to MousePositionToUnitNo.
        Dim unitNo As Integer = Me.MousePositionToUnitNo(Me.m_unitMeasureButton.Location)
        RaiseEvent UnitMeasureClick(Me, New UnitMeasureEventArgs(unitNo))


    End Sub
End Class


Public Class UnitMeasureEventArgs
    Inherits EventArgs

    Private m_unitNo As Integer = -1

    Public Sub New(ByVal unitNo As Integer)
        Me.m_unitNo = unitNo
    End Sub

    Public ReadOnly Property UnitNo() As Integer
        Get
            Return Me.m_unitNo
        End Get
    End Property
End Class
