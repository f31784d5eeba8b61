' Shows a dialog that lets the user choose one of three image modes from a drop-down list,
' starting from the mode given to the constructor. On load, the form fills a table of modes and
' then sets the localized captions and list items. It preselects the list entry whose table slot
' equals the current mode. OK stores the mode in the selected slot, Cancel keeps the mode passed
' in, and the caller reads the result through the mode property.
Imports FZ_SharedClass

Public Class ChangeImageModeForm
    Inherits FZ_PanDAForm.FZ_PanDAForm

    Private m_mode As IMG_MODE
    ''' <summary>
    ''' Maps each list index to a mode, so slots 0 to 2 must be in the same order as the items that
    ''' SetComboItem adds.
    ''' </summary>
    Private modevalue(3) As IMG_MODE

    Private Class ImageMode
        Private m_iValue As Integer
        Private m_strDisplay As String

        Public Sub New(ByVal iValue As Integer, ByVal strDisplay As String)
            m_iValue = iValue
            m_strDisplay = strDisplay
        End Sub
        ReadOnly Property Value() As Integer
            Get
                Return m_iValue
            End Get
        End Property
        ReadOnly Property Display() As String
            Get
                Return m_strDisplay
            End Get
        End Property
    End Class

    Public Sub New(ByVal mode As IMG_MODE)
        InitializeComponent()
        m_mode = mode
    End Sub

    Private Sub ChangeImageModeForm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Try
            ' These slots are filled before Init runs, so SetComboItem's preselection loop
            ' compares against values that are already set.
            modevalue(0) = IMG_MODE.Through
            modevalue(1) = IMG_MODE.Freeze
            modevalue(2) = IMG_MODE.LastNG
            FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
            Init()
        Catch ex As System.OutOfMemoryException
            Try
                FZ_CustomControl.SharedClass.ExceptionOutOfMemory(ex, True)
                Me.Close()
            Catch exx As Exception
            End Try
        End Try
    End Sub
    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        ' SelectedIndex is -1 when no entry was preselected or picked, and then the mode from the
        ' constructor is kept. For example, picking the second entry gives index 1, which is
        ' IMG_MODE.Freeze.
        If cmbImageMode.SelectedIndex >= 0 Then
            m_mode = modevalue(cmbImageMode.SelectedIndex)
        End If

        DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub Init()
        OpenTextData("LORLANIA-PanDASupport")
        Me.Text = GetText("ImageModeTitle")
        lblImageMode.Text = GetText("ImageModeLabel")
        btnOK.Text = GetText("MenuOK")
        btnCancel.Text = GetText("MenuCancel")
        SetComboItem()
    End Sub

    Friend Sub SetComboItem()
        cmbImageMode.DropDownStyle = ComboBoxStyle.DropDownList
        cmbImageMode.Items.Clear()
        cmbImageMode.Items.Add(GetText("ImageModeThrough"))
        cmbImageMode.Items.Add(GetText("ImageModeFreeze"))
        cmbImageMode.Items.Add(GetText("ImageModeLastNG"))

        ' If m_mode equals none of the three slots, nothing is selected in the list.
        For i As Integer = 0 To 2 Step 1
            If m_mode = modevalue(i) Then
                cmbImageMode.SelectedIndex = i
                Exit For
            End If
        Next

    End Sub

    ''' <summary>
    ''' When read after the dialog closes, this holds the picked mode only if OK was pressed with an
    ''' entry selected; otherwise it holds the mode passed in.
    ''' </summary>
    Public ReadOnly Property mode() As IMG_MODE
        Get
            Return m_mode
        End Get
    End Property
End Class
