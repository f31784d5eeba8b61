' Draws a storage usage gauge for drive E. UpdateInfo reads the system-info unit's total and
' available space, turns them into a used ratio and a label, then invalidates so OnPaint draws the
' label and a colored bar. The label format comes from text data loaded on Load, the colors and
' font from the optional ThemeComponent, and the layout from BarMargin. Nothing refreshes the data
' by itself, so a caller must call UpdateInfo.
Partial Public Class StorageCapacity
    Inherits System.Windows.Forms.UserControl

    Public Property Theme As ThemeComponent
        Get
            Return _theme
        End Get
        Set(value As ThemeComponent)
            ' Unlike BarMargin, no repaint is requested here, so new theme colors appear on the
            ' next paint.
            _theme = value
        End Set
    End Property

    Public Property BarMargin As Padding
        Get
            Return _margin
        End Get
        Set(value As Padding)
            _margin = value
            Me.Invalidate()
        End Set
    End Property

    Private _theme As ThemeComponent
    Private _unitNo As Integer
    Private _infoAvailable As Boolean
    Private _driveExists As Boolean
    ''' <summary>
    ''' Used fraction of drive E, from 0 to 1, kept from the last read with a drive present and
    ''' drawn only while both flags are True.
    ''' </summary>
    Private _capacityRatio As Double
    Private _labelText As String = ""
    Private _margin As New Padding(20, 20, 20, 20)
    Private TextFormat As String

    Public Sub New()
        Me.DoubleBuffered = True
    End Sub

    Public Sub UpdateInfo()
        'ユニット番号を取得
        Dim res As String = ""
        FZ_FormBase.FZ_FormBase.GetSceneData("UnitLabel:SYSTEMINFO", res)
        ' The scene value is taken as the unit number of the system-info item.
        _unitNo = Convert.ToInt32(res)

        'アイテムタイプを確認
        If FZ_FormBase.FZ_FormBase.GetUnitItemIdent(_unitNo) <> "SystemInfo" Then
            _infoAvailable = False
        Else
            _infoAvailable = True

            'サイズ情報取得
            FZ_FormBase.FZ_FormBase.GetUnitData(_unitNo, "disk.TotalE", res)
            Dim total = Convert.ToDouble(res)
            ' A total of zero or less is read as drive E being absent, which also keeps the
            ' division below from dividing by zero.
            If total <= 0 Then
                _driveExists = False
            Else
                _driveExists = True

                'E:が存在する場合のみ
                FZ_FormBase.FZ_FormBase.GetUnitData(_unitNo, "disk.AvailableE", res)
                Dim free = Convert.ToDouble(res)

                ' Example: a total of 100 and 25 available give (100 - 25) / 100 = 0.75, shown as
                ' 75 through TextFormat and drawn as a yellow bar.
                _capacityRatio = (total - free) / total
            End If
        End If

        'ラベルテキストを決定
        If Not _infoAvailable Then
            _labelText = "Error"
        ElseIf Not _driveExists Then
            _labelText = "No drive"
        Else
            ' TextFormat is filled by LoadText on Load, so this branch relies on Load having run
            ' first; the ratio is rounded to a whole percent.
            _labelText = String.Format(TextFormat, Math.Round(_capacityRatio * 100))
        End If

        Me.Invalidate()
    End Sub

    Protected Overrides Sub OnPaint(e As PaintEventArgs)
        Dim g = e.Graphics
        g.SmoothingMode = System.Drawing.Drawing2D.SmoothingMode.AntiAlias

        'テーマ色を取得
        Dim backColor = If(_theme Is Nothing, Color.Black, _theme.Theme.PanelColor)
        Dim foreColor = If(_theme Is Nothing, Color.White, _theme.Theme.LabelTextColor)

        'クリア
        e.Graphics.Clear(backColor)

        'サイズを取得
        Dim w As Integer = Me.Width
        Dim h As Integer = Me.Height

        'フォントを取得
        Dim font As New Font("Meiryo UI", 10) 'デフォルト値
        ' With a theme, the default font is released and the theme's BodyFont is used; after
        ' drawing, only the locally created default font is disposed.
        If Not _theme Is Nothing Then
            font.Dispose()
            font = _theme.Theme.BodyFont
        End If
        Dim b = New SolidBrush(foreColor)
        Dim strSize = g.MeasureString(_labelText, font)

        'ラベル描画
        g.DrawString(_labelText, font, b, _margin.Left, (h - strSize.Height) / 2)
        b.Dispose()
        If _theme Is Nothing Then font.Dispose()

        If _infoAvailable And _driveExists Then
            'グラフを描画
            Dim p = New Pen(foreColor, 2)
            ' Layout example: a width of 400, margins of 20 and a label 100 wide give left = 100 +
            ' 40 = 140 and maxWidth = 400 - 20 - 140 = 240, of which a ratio of 0.75 fills 180.
            Dim left As Integer = strSize.Width + _margin.Left * 2
            Dim maxWidth As Integer = w - _margin.Right - left
            g.DrawRectangle(p, left, _margin.Top, maxWidth, h - _margin.Top - _margin.Bottom)
            p.Dispose()

            '色を決定
            Dim barColor As Color
            ' Up to half used is green, up to 80 percent is yellow, and above that is red.
            If _capacityRatio <= 0.5 Then
                barColor = Color.Green
            ElseIf _capacityRatio <= 0.8 Then
                barColor = Color.Yellow
            Else
                barColor = Color.Red
            End If


            Dim b2 = New SolidBrush(barColor)
            Dim barWidth As Integer = CInt(maxWidth * _capacityRatio)
            g.FillRectangle(b2, left, _margin.Top, barWidth, h - _margin.Top - _margin.Bottom)
            b2.Dispose()
        End If


    End Sub

    Private Sub StorageCapacity_Load(sender As Object, e As EventArgs) Handles Me.Load
        If Me.Site Is Nothing OrElse Not Me.Site.DesignMode Then
            LoadText()
        End If
    End Sub
    Private Sub LoadText()
        Dim name As String
        name = System.Reflection.Assembly.GetExecutingAssembly().GetName().Name
        Dim hText = FZ_FormBase.FZ_FormBase.OpenTextData(System.Reflection.Assembly.GetExecutingAssembly().GetName().Name, 0)
        TextFormat = FZ_FormBase.FZ_FormBase.GetText(hText, "StorageCapacityInfo")
        FZ_FormBase.FZ_FormBase.CloseTextData(hText)
    End Sub

End Class
