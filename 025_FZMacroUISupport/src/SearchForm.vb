' Provides a dialog that drives find and replace on a RichTextEditor. The constructor picks a
' search-only or a replacement layout, loads captions from a text resource, and seeds the search
' box with the first line of the given string. Button handlers pass the box contents and the
' option checkbox to the editor's search and replace methods. When a call returns False, they show
' a not-found message built by SearchString. Closing hides or stops the on-screen keyboard and
' then raises SearchFormClose with False.
Imports System.ComponentModel

Public Class SearchForm

    Public Enum FORM_KIND
        SEARCH_FORM
        RRPLACEMENT_FORM
    End Enum

    ''' <summary>
    ''' Subscribers receive the flag ByRef; the form raises the event only from its Closed handler,
    ''' and always passes False.
    ''' </summary>
    Public Delegate Sub SearchFormCloseEventHandler(ByRef showFlag As Boolean)
    Public Event SearchFormClose As SearchFormCloseEventHandler
    ''' <summary>
    ''' Byte limit, measured by LenByte, up to which SearchString quotes the whole search text in
    ''' the not-found message; longer text is cut.
    ''' </summary>
    Const MAX_NOMATCH_LEN As Integer = 20

    Private _editer As RichTextEditor
    ''' <summary>
    ''' Holds the constructor's FORM_KIND as an Integer, which Kind reads and writes.
    ''' </summary>
    Private _kind As Integer

    <DefaultValue(True)> _
    Public Property Kind() As Integer
        Get
            Return Me._kind
        End Get
        Set(ByVal value As Integer)
            Me._kind = value
        End Set
    End Property

    Public Sub New(ByVal editer As RichTextEditor, ByVal kind As FORM_KIND, ByVal searchString As String)

        ' この呼び出しは、Windows フォーム デザイナで必要です。
        InitializeComponent()

        ' InitializeComponent() 呼び出しの後で初期化処理を追加します。
        Me._editer = editer
        Me._kind = kind
        ' One text resource handle serves every caption and the window title, and it is closed
        ' only after the layout branch below.
        Dim textID As IntPtr = OpenTextData("LORLANIA-MacroUISupport", 0)
        btnCancel.Text = GetText(textID, "btnCancel")
        btnReplacement.Text = GetText(textID, "btnReplacement")
        btnReplacementAll.Text = GetText(textID, "btnReplacementAll")
        btnSearch.Text = GetText(textID, "btnSearch")
        btnSearchDown.Text = GetText(textID, "btnSearchDown")
        btnSearchUp.Text = GetText(textID, "btnSearchUp")
        chkOptionSetting.Text = GetText(textID, "chkOptionSetting")
        chkUpDown.Text = GetText(textID, "chkUpDown")
        lblReplacement.Text = GetText(textID, "lblReplacement")
        lblSearch.Text = GetText(textID, "lblSearch")

        ' The replacement layout enlarges the window and swaps the up/down buttons for the single
        ' search button plus both replace buttons. It shows the replacement field, its keyboard
        ' button and the direction checkbox, and moves Cancel and the checkbox to fit the taller
        ' form.
        If kind = FORM_KIND.RRPLACEMENT_FORM Then
            Me.Size = New Size(550, 185)

            btnSearchUp.Visible = False
            btnSearchDown.Visible = False
            btnSearch.Visible = True
            btnReplacement.Visible = True
            btnReplacementAll.Visible = True
            btnCancel.Location = New Point(415, 120)
            chkUpDown.Location = New Point(13, 125)
            lblReplacement.Visible = True
            txtReplacement.Visible = True
            btnShowKeyBord2.Visible = True
            chkUpDown.Visible = True

            Me.Text = GetText(textID, "ReplaceChar") ' "文字列の置換"
        Else
            Me.Text = GetText(textID, "SearchChar") ' "文字列の検索"
        End If

        CloseTextData(textID)
        ' Only the first line of the passed string is kept, so "ab" & vbCrLf & "cd" seeds the box
        ' with "ab".
        Me.txtSearchString.Text = Split(searchString, vbCrLf)(0)

        ' Enables only the buttons visible in the chosen layout; with an empty seed the buttons
        ' keep their designer state until the text changes.
        If Me.txtSearchString.Text <> "" Then
            If kind = FORM_KIND.RRPLACEMENT_FORM Then
                btnSearch.Enabled = True
                btnReplacement.Enabled = True
                btnReplacementAll.Enabled = True
            Else
                btnSearchUp.Enabled = True
                btnSearchDown.Enabled = True
            End If
        End If

    End Sub

    Private Sub btnSearchUp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSearchUp.Click

        ' A False result means nothing was found, and the message quotes the text as shortened by
        ' SearchString.
        Dim ret As Boolean = _editer.ExeSearchPrev(txtSearchString.Text, chkOptionSetting.Checked)

        If Not ret = True Then
            Dim textID As IntPtr = OpenTextData("LORLANIA-MacroUISupport", 0)
            lblErrMsg.Text = "'" & SearchString() & GetText(textID, "notFind") ' "'が見つかりません。"

            lblErrMsg.Visible = True
            CloseTextData(textID)
        Else
            lblErrMsg.Visible = False
        End If
    End Sub

    Private Sub btnSearchDown_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSearchDown.Click
        Dim ret As Boolean = _editer.ExeSearchNext(txtSearchString.Text, chkOptionSetting.Checked)
        If Not ret = True Then
            Dim textID As IntPtr = OpenTextData("LORLANIA-MacroUISupport", 0)
            lblErrMsg.Text = "'" & SearchString() & GetText(textID, "notFind") ' "'が見つかりません。"

            lblErrMsg.Visible = True
            CloseTextData(textID)
        Else
            lblErrMsg.Visible = False
        End If

    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Runs after the form has closed, however it was closed. On Windows CE the SIP is hidden only
    ''' if _keyBord says this form showed it, and the flag is reset. On other platforms a
    ''' still-running _oskProcess is killed.
    ''' </summary>
    Private Sub close_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Closed
        Dim os As System.OperatingSystem = System.Environment.OSVersion
        If os.Platform = PlatformID.WinCE Then
            If _keyBord = True Then
                SipShowIM(0)
                _keyBord = Not _keyBord
            End If
        Else
            If (Not _oskProcess Is Nothing) AndAlso (Not _oskProcess.HasExited) Then
                _oskProcess.Kill()
            End If
        End If
        RaiseEvent SearchFormClose(False)
    End Sub

    ''' <summary>
    ''' All five action buttons toggle together whatever the layout, because hidden ones cannot be
    ''' clicked anyway; any not-found message is hidden since it refers to the previous text.
    ''' </summary>
    Private Sub txtSearchString_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtSearchString.TextChanged
        If txtSearchString.Text = "" Then
            btnSearchUp.Enabled = False
            btnSearchDown.Enabled = False
            btnSearch.Enabled = False
            btnReplacement.Enabled = False
            btnReplacementAll.Enabled = False
        Else
            btnSearchUp.Enabled = True
            btnSearchDown.Enabled = True
            btnSearch.Enabled = True
            btnReplacement.Enabled = True
            btnReplacementAll.Enabled = True
        End If

        lblErrMsg.Visible = False

    End Sub

    Private Sub btnSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSearch.Click
        Dim textID As IntPtr = OpenTextData("LORLANIA-MacroUISupport", 0)
        ' In the replacement layout chkUpDown sets the direction: checked searches backward with
        ' ExeSearchPrev, unchecked searches forward with ExeSearchNext.
        If chkUpDown.Checked Then
            Dim ret As Boolean = _editer.ExeSearchPrev(txtSearchString.Text, chkOptionSetting.Checked)
            If Not ret = True Then
                lblErrMsg.Text = "'" & SearchString() & GetText(textID, "notFind")  ' "'が見つかりません。"
                lblErrMsg.Visible = True
            Else
                lblErrMsg.Visible = False
            End If
        Else
            Dim ret As Boolean = _editer.ExeSearchNext(txtSearchString.Text, chkOptionSetting.Checked)
            If Not ret = True Then
                lblErrMsg.Text = "'" & SearchString() & GetText(textID, "notFind") ' "'が見つかりません。"
                lblErrMsg.Visible = True
            Else
                lblErrMsg.Visible = False
            End If
        End If
        CloseTextData(textID)
    End Sub

    Private Sub btnReplacement_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnReplacement.Click
        Dim textID As IntPtr = OpenTextData("LORLANIA-MacroUISupport", 0)
        ' Receives the search text, the replacement text and the option flag; False means no match
        ' and shows the not-found message.
        Dim ret As Boolean = _editer.ExeReplacementNext(txtSearchString.Text, txtReplacement.Text, chkOptionSetting.Checked)
        If Not ret = True Then
            lblErrMsg.Text = "'" & SearchString() & GetText(textID, "notFind") ' "'が見つかりません。"
            lblErrMsg.Visible = True
        Else
            lblErrMsg.Visible = False
        End If
        CloseTextData(textID)
    End Sub

    Private Sub btnReplacementAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnReplacementAll.Click
        ' The result of ExeReplacementAll is not checked, so this button never shows the not-found
        ' message.
        _editer.ExeReplacementAll(txtSearchString.Text, txtReplacement.Text, chkOptionSetting.Checked)
    End Sub

    Private Function LenByte(ByVal str As String) As Integer
        ' Counts bytes in code page 932 rather than characters, so a character that encodes to two
        ' bytes counts twice toward the limits in SearchString.
        Return System.Text.Encoding.GetEncoding(932).GetByteCount(str)
    End Function

    ''' <summary>
    ''' Returns the search text unchanged when it is at most MAX_NOMATCH_LEN bytes.
    ''' </summary>
    Private Function SearchString() As String
        Dim byteStr As String = ""
        If LenByte(txtSearchString.Text) <= MAX_NOMATCH_LEN Then
            byteStr = txtSearchString.Text
            Return byteStr
        End If

        ' Longer text is rebuilt one character at a time until it passes 16 bytes, and then "..."
        ' is appended. Because the total exceeds 20 bytes, the cut always happens. For 25 one-byte
        ' characters the result is the first 17 plus "...". For 15 two-byte characters it is the
        ' first 9 (18 bytes) plus "...".
        For Each c As Char In txtSearchString.Text.ToCharArray
            byteStr = byteStr & c
            If LenByte(byteStr) > 16 Then
                byteStr = byteStr & "..."
                Exit For
            End If
        Next
        Return byteStr
    End Function

    ''' <summary>
    ''' Both keyboard buttons share this handler. On Windows CE it passes 1 to SipShowIM when
    ''' _keyBord is False and 0 otherwise, then flips _keyBord. On other platforms it calls
    ''' FZ_CustomControl.ScreenKeyboard.Show.
    ''' </summary>
    Private Sub btnShowKeyBord_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnShowKeyBord2.Click, btnShowKeyBord.Click
        Dim os As System.OperatingSystem = System.Environment.OSVersion
        If os.Platform = PlatformID.WinCE Then
            Dim flag As Integer = 0
            If _keyBord = False Then
                flag = 1
            End If
            SipShowIM(flag)
            _keyBord = Not _keyBord
        Else
            FZ_CustomControl.ScreenKeyboard.Show()
        End If
    End Sub

#Region "On Screen Keyboard"
    ' On Screen Keyboard
    Private _keyBord As Boolean = False
    ''' <summary>
    ''' The Closed handler kills this process if it is set and still running, while _keyBord tracks
    ''' whether this form showed the Windows CE SIP.
    ''' </summary>
    Private _oskProcess As Process = Nothing

    ' ********************************************************************************
    ' SIPの表示／非表示切り替え
    ' ********************************************************************************
    Declare Function SipShowIM Lib "coredll" (ByVal flags As Integer) As Integer
#End Region
End Class
