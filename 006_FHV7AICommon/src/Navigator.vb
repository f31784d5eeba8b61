' Builds a top-down column of NButton controls from ButtonTexts, with a down-arrow picture between
' each pair, and marks one button as selected. Setting Selection, ButtonTexts, ButtonSize or
' PictureSize disposes the current controls and builds them all again. A click only updates the
' selection and button states in place, then raises Clicked with the button's index. Each button
' takes the theme held by the base class when it is created.
Imports System.Windows.Forms

Public Class Navigator
    Inherits UserControlCommon

    Public Delegate Sub ClickedEventHandler(buttonIndex As Integer)
    Public Event Clicked As ClickedEventHandler
    Private flowLayoutPanel As FlowLayoutPanel

    ''' <summary>
    ''' Index of the button shown with State True. A value outside the button range marks none.
    ''' </summary>
    Private _selection As Integer = 0
    Private _buttonTexts As String()
    ''' <summary>
    ''' Sizes applied to every button and arrow picture on the next rebuild.
    ''' </summary>
    Private _buttonSize As New Size(200, 48)
    Private _pictSize As New Size(200, 32)

    Public Overrides Property Theme As ThemeComponent
        Get
            Return MyBase.Theme
        End Get
        Set(ByVal value As ThemeComponent)
            MyBase.Theme = value
        End Set
    End Property


    Public Property Selection As Integer
        Get
            Return _selection
        End Get
        Set(value As Integer)
            _selection = value
            CreateButtons()
        End Set
    End Property

    Public Property ButtonTexts As String()
        Get
            Return _buttonTexts
        End Get
        Set(value As String())
            _buttonTexts = value
            CreateButtons()
        End Set
    End Property

    Public Property ButtonSize As Size
        Get
            Return _buttonSize
        End Get
        Set(value As Size)
            _buttonSize = value
            CreateButtons()
        End Set
    End Property

    Public Property PictureSize As Size
        Get
            Return _pictSize
        End Get
        Set(value As Size)
            _pictSize = value
            CreateButtons()
        End Set
    End Property


    Public Sub New()
        ' The panel fills the control and stacks its children downward without wrapping, with 16
        ' pixels of padding on each side.
        Me.flowLayoutPanel = New FlowLayoutPanel()

        Me.flowLayoutPanel.Dock = DockStyle.Fill
        Me.flowLayoutPanel.WrapContents = False
        Me.flowLayoutPanel.FlowDirection = System.Windows.Forms.FlowDirection.TopDown
        Me.flowLayoutPanel.Padding = New Padding(16)
        Me.Controls.Add(Me.flowLayoutPanel)
    End Sub

    Private Sub CreateButtons()
        Me.SuspendLayout()
        ' Controls are copied out before clearing because Clear only detaches them. Each one is
        ' then disposed, with picture images freed first.
        Dim oldControls(Me.flowLayoutPanel.Controls.Count - 1) As Control
        Me.flowLayoutPanel.Controls.CopyTo(oldControls, 0)
        Me.flowLayoutPanel.Controls.Clear()
        For Each oldCtrl As Control In oldControls
            If TypeOf oldCtrl Is PictureBox AndAlso CType(oldCtrl, PictureBox).Image IsNot Nothing Then
                CType(oldCtrl, PictureBox).Image.Dispose()
            End If
            oldCtrl.Dispose()
        Next
        If (_buttonTexts IsNot Nothing) Then
            ' Three texts, for example, give button, arrow, button, arrow, button: five controls,
            ' with no arrow after the last button.
            For index As Integer = 0 To _buttonTexts.Length - 1
                Dim button As NButton = New NButton()
                button.Theme = MyBase.Theme
                button.Text = _buttonTexts(index)
                ' Tag stores the index that Button_Click reads back.
                button.Tag = index
                button.FontSize = NButton.FontSizeEnum.Medium
                button.AutoSize = False
                button.Size = _buttonSize
                If index = _selection Then
                    button.State = True
                Else
                    button.State = False
                End If

                AddHandler button.Click, AddressOf Button_Click
                flowLayoutPanel.Controls.Add(button)

                If (index < _buttonTexts.Length - 1) Then
                    Dim pict As PictureBox = New PictureBox()
                    pict.Size = _pictSize
                    pict.Image = My.Resources.Arrow_Down1
                    pict.SizeMode = PictureBoxSizeMode.CenterImage
                    Me.flowLayoutPanel.Controls.Add(pict)
                End If
            Next
        End If
        Me.ResumeLayout()
    End Sub

    Private Sub ResetStateButtons()
        Me.SuspendLayout()
        ' Clears State on every button and skips the arrow pictures.
        For Each ctrl As Control In flowLayoutPanel.Controls
            If TypeOf ctrl Is NButton Then
                CType(ctrl, NButton).State = False
            End If
        Next
        Me.ResumeLayout()
    End Sub

    Private Sub Button_Click(sender As Object, e As EventArgs)
        Dim button As NButton = CType(sender, NButton)
        Dim index As Integer = CType(button.Tag, System.Int32)

        ' Updates the selection without a rebuild, so the existing buttons stay and only their
        ' states change.
        _selection = index
        ResetStateButtons()
        button.State = True

        RaiseEvent Clicked(index)
        ' --- ボタン押下イベントイベントコール 
    End Sub

    Private Sub InitializeComponent()
        Me.SuspendLayout()
        '
        'Navigator
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Name = "Navigator"
        Me.ResumeLayout(False)

    End Sub

End Class
