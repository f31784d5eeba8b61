' Sets up the form on load, covering the image control, the tab binding, four-point figure limits
' and list-only combo boxes, and closes it with an OK result when OK is clicked.
Partial Public Class NormalForm
    Inherits ProcItemForm.ProcItemForm

    Private Sub NormalForm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        imgMain.magnification = -1
        imgMain.unitNo = Me.unitNo

        InitControl()


        tsbNormal.TabControl = Me.tcNormal

        '図形の最大点数を4に設定
        referenceFigure.Polygon.PCount = 4
        measureFigure.Polygon.PCount = 4

        ''コンボボックスのドロップダウンリストスタイルを設定
        cmbMeasDispColor.DropDownStyle = ComboBoxStyle.DropDownList
        cmbRefDispColor.DropDownStyle = ComboBoxStyle.DropDownList
        cmbSettingMethod.DropDownStyle = ComboBoxStyle.DropDownList

    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        ' Setting DialogResult before Close makes a ShowDialog caller receive OK.
        Me.DialogResult = DialogResult.OK
        Me.Close()
    End Sub
End Class
