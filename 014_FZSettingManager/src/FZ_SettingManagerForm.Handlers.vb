' Implements a settings manager form and its command-line entry point, which save or load settings
' projects using named templates that each hold a list of data identifiers. Main either runs the
' form after line, mode and access checks, or with two or more arguments loads a project (first
' argument "0") or saves one, using the same template ini and XML definition loading as the form.
' The form shares state across its handlers: DataIdents holds the templates, dataIndex picks the
' current one from the number before the "." in each combo item, and xmlInfo/nodeCount hold the
' XML entries shown in the tree. Checking or unchecking tree nodes adds or removes dotted
' identifier paths in the current template, and each change is followed by RefreshXmlDataInfo.
Imports System.IO

Imports FZ_PanDAForm
Imports FZ_FormBase
Imports FZ_CustomControl
Imports FZ_PanDASupport
Imports FZ_PanDASupport.FZ_SharedClass

Partial Public Class FZ_SettingManagerForm
    Inherits FZ_PanDAForm.FZ_PanDAForm

#Region " Windows フォーム デザイナーで必要です。 "

#End Region

#Region "定数"

#End Region

#Region "構造体"

    ''' <summary>
    ''' Stays True until the Load handler finishes, so cmbTemplate_SelectedIndexChanged ignores the
    ''' SelectedIndex = 0 set in InitControl; if loading fails it stays True and template changes
    ''' are ignored.
    ''' </summary>
    Public iniFlg As Boolean = True
    Private loadSceneData As New LoadSceneData
    ''' <summary>
    ''' Declared with upper bound 128, giving 129 entries; CreateDataTree reads only the first
    ''' nodeCount of them.
    ''' </summary>
    Public xmlInfo(128) As DATAINFO
    Public nodeCount As Integer = 0
    Public xmlFile As String = Path.Combine(LocalCoreRAPath, "FZ-SettingManager_DataDef.xml")
    Public DATAIDENTS_MAX As Integer = 16
    ''' <summary>
    ''' Upper bound DATAIDENTS_MAX gives 17 slots, but every loop here uses indices 0 to
    ''' DATAIDENTS_MAX - 1 (0 to 15); a slot whose Name is "" counts as free.
    ''' </summary>
    Public DataIdents(DATAIDENTS_MAX) As TMPINFO
    ''' <summary>
    ''' Index into DataIdents of the current template, parsed from the selected combo item, e.g.
    ''' "3.Custom" gives 3.
    ''' </summary>
    Public dataIndex As Integer = 0
    Public tplDfIniFile As String = Path.Combine(LocalCoreRAPath, "FZ-SettingManager_TemplateDef.ini")
    Public tplIniFile As String = Path.Combine(LocalCoreRAPath, "FZ-SettingManager_Template.ini")
    ''' <summary>
    ''' The name includes the GetCoreRANo value, so each line number gets its own file; the Load
    ''' handler removes any copy left from an earlier run.
    ''' </summary>
    Public tplTmpFile As String = Path.Combine(LocalCoreRAPath, "$$SETTINGMANAGER_TMP_Line" + GetCoreRANo.ToString + "$$.ini")


    ''' <summary>
    ''' 保存処理中のエラー表示用
    ''' </summary>
    ''' <remarks></remarks>
    Public nameIdentForErr As String = ""
    ''' <summary>
    ''' 保存処理中のエラー表示用
    ''' </summary>
    ''' <remarks></remarks>
    Public driverNameForErr As String = ""

#End Region

#Region "メソッド"

    Private m_LocalCoreRAPath As String = String.Empty

    ''' <summary>
    ''' Shared and set at the start of Main, then passed to every Serializer and to
    ''' GetProfileDataEx, so the remote flag is known before any form is created.
    ''' </summary>
    Private Shared m_isRemote As Boolean = False

    ''' <summary>
    ''' Returns the process result; with arguments {"0", folder} it loads that project, and with
    ''' {"1", folder, "Proj", "note"} it saves project "Proj" with comment "note" to folder.
    ''' </summary>
    Public Shared Function Main(ByVal CmdArgs() As String) As Integer
        m_isRemote = (IsRemoteOperation() = 1)
        Dim result As Integer
        If CmdArgs.Length < 2 Then
            Dim mode As String = CStr(GetOperatingMode())
            If Not (GetCoreRANo() = 0) And Not (CDbl(mode) = 1) Then
                ' Uses its own text data handle because no form exists yet, and closes it right
                ' after the message.
                Dim textData As IntPtr = OpenTextData("FZ-SettingManager", 0)
                FZ_SharedClass.ShowMsg(GetText(textData, "MsgboxErrorTitle"), GetText(textData, "ErrorLine"), ConfirmForm.BUTTON_TYPE.OK, False)
                CloseTextData(textData)
                Return 0
            End If
            If Not Security.CheckAccessFunction("\\FZ_SettingManager") Then
                Return 0
            End If
            Using form As New FZ_SettingManagerForm()
                Application.Run(form)
                result = 0
            End Using
        Else
            Dim loadForm As FZ_SettingManagerForm
            ' Only "0" selects loading; any other first argument falls through to the save path.
            If CmdArgs(0) = "0" Then
                loadForm = New FZ_SettingManagerForm()
                Return loadForm.LoadProjectFile(CmdArgs(1), True)
            End If
            Dim comment As String
            Dim saveForm As New FZ_SettingManagerForm()
            Dim projectName As String = ""
            comment = ""
            If CmdArgs.Length >= 3 Then
                projectName = CmdArgs(2)
            End If
            If CmdArgs.Length >= 4 Then
                comment = CmdArgs(3)
            End If
            ' The save path loads the same template ini and XML definitions as the form does, in
            ' the same order. If the template ini fails to load, nothing is saved and its failure
            ' (-1) is returned.
            result = saveForm.LoadTmpDataIni()
            If result = 0 Then
                Dim dataSerializer As New Serializer(saveForm.xmlFile, TITLE, m_isRemote)
                saveForm.LoadXmlDataInfo(dataSerializer, ROOT)
                Return saveForm.SaveProjectFile(projectName, CmdArgs(1), comment, True)
            End If
        End If
        Return result
    End Function

    Public Sub New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' The order matters: text data must be open before any GetText call, the template ini is read
    ''' before the XML entries, and InitControl sets dataIndex before CreateDataTree uses it.
    ''' </summary>
    Private Sub FZ_SettingManagerForm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            ' Windows CE gets a borderless form without a control box; other platforms get a fixed
            ' border with one.
            If Environment.OSVersion.Platform = PlatformID.WinCE Then
                Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
                Me.ControlBox = False
            Else
                Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
                Me.ControlBox = True
            End If
            OpenTextData("FZ-SettingManager")
            If LoadTmpDataIni() <> 0 Then
                MessageDialog.Show(GetText("LoadError"), GetText("MsgboxErrorTitle"), MessageBoxButtons.OK)
                Exit Sub
            End If
            Dim dataSerializer As New Serializer(xmlFile, TITLE, m_isRemote)
            LoadXmlDataInfo(dataSerializer, ROOT)
            ' A nonzero IsExistFile result means the file exists, as everywhere in this class.
            If IsExistFile(tplTmpFile) <> 0 Then
                RemoveFile(tplTmpFile)
            End If
            InitControl()
            CreateDataTree()
            ' The timer shows the startup confirmation once the form is up; iniFlg is cleared last
            ' so template changes are handled only after setup succeeds.
            tmComfirmDlg.Enabled = True
            TabSwitchButtons1.TabControl = tcNormal
            iniFlg = False
        Catch ex As Exception
            MessageDialog.Show(GetText("ReadXmlError"), GetText("MsgboxErrorTitle"), MessageBoxButtons.OK)
        End Try
    End Sub

    Private Sub cmbTemplate_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbTemplate.SelectedIndexChanged
        If iniFlg Then
            Exit Sub
        End If
        ' Only the number before the first "." is used, so the displayed name can differ from the
        ' stored one.
        dataIndex = Integer.Parse(cmbTemplate.SelectedItem.ToString().Split("."c)(0))
        skbTemplate.TextString = DataIdents(dataIndex).Name
        ' Reload order is the template ini, then RefreshXmlDataInfo, then the tree, so the tree
        ' shows the new template's selections.
        If LoadTmpDataIniForTemplate() <> 0 Then
            MessageDialog.Show(GetText("LoadError"), GetText("MsgboxErrorTitle"), MessageBoxButtons.OK)
            Exit Sub
        End If
        RefreshXmlDataInfo()
        CreateDataTree()
    End Sub

    Private Sub btnInit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnInit.Click
        If MessageDialog.Show(GetText("MessageInit"), GetText("MsgboxTitle"), MessageBoxButtons.OKCancel) = DialogResult.OK Then
            TemplateInit()
        End If
    End Sub

    Private Sub btnUpdate_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnUpdate.Click
        If skbTemplate.TextString = "" Then
            MessageDialog.Show(GetText("TemplateNameErr"), GetText("MsgboxErrorTitle"), MessageBoxButtons.OK)
            Exit Sub
        End If
        DataIdents(dataIndex).Name = skbTemplate.TextString
        Dim msg As String
        Dim selIndex As Integer
        Dim i As Integer
        ' Uses the text after the first ".", so "2.Foo" puts "Foo" in quotes in the question.
        msg = GetText("MsgTemplate") & """" & cmbTemplate.SelectedItem.ToString().Split("."c)(1) & """" & GetText("MessageUpdate")
        If MessageDialog.Show(msg, GetText("MsgboxTitle"), MessageBoxButtons.OKCancel) = DialogResult.OK Then
            UpdateTemplateFile(dataIndex)
            selIndex = cmbTemplate.SelectedIndex
            ' The list is rebuilt from every named slot with its index prefix kept, so later
            ' parsing still finds the right DataIdents entry; the old position is then reselected.
            cmbTemplate.Items.Clear()
            For i = 0 To DATAIDENTS_MAX - 1
                If DataIdents(i).Name <> "" Then
                    cmbTemplate.Items.Add(i.ToString() & "." & GetLanguageString(DataIdents(i).Name))
                End If
            Next
            cmbTemplate.SelectedIndex = selIndex
        End If
    End Sub

    ''' <summary>
    ''' Does nothing when the name box is empty or when all 16 slots already have names.
    ''' </summary>
    Private Sub btnCreate_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCreate.Click
        If MessageDialog.Show(GetText("MessageCreate"), GetText("MsgboxTitle"), MessageBoxButtons.OKCancel) = DialogResult.Cancel Then
            Exit Sub
        End If
        If skbTemplate.TextString <> "" Then
            Dim addIndex As Integer = 0
            Dim i As Integer
            For i = 0 To DATAIDENTS_MAX - 1
                If DataIdents(i).Name = "" Then
                    cmbTemplate.Items.Add(i.ToString() & "." & GetLanguageString(skbTemplate.TextString))
                    DataIdents(i).Name = skbTemplate.TextString
                    ' The new template takes the current template's DataIdent, so it starts with
                    ' the same selections.
                    DataIdents(i).NameIdent = "カスタム"
                    DataIdents(i).DataIdent = DataIdents(dataIndex).DataIdent
                    UpdateTemplateFile(i)
                    LoadTmpDataIni()
                    RefreshXmlDataInfo()
                    ' addIndex has been incremented once per earlier slot, so here it equals i;
                    ' setting SelectedIndex raises SelectedIndexChanged, which reloads the
                    ' template and the tree.
                    cmbTemplate.SelectedIndex = addIndex
                    Exit Sub
                End If
                addIndex += 1
            Next
        End If
    End Sub

    Private Sub btnDelete_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        Dim msg As String
        msg = GetText("MsgTemplate") & """" & cmbTemplate.SelectedItem.ToString().Split("."c)(1) & """" & GetText("MessageDelete")
        If MessageDialog.Show(msg, GetText("MsgboxTitle"), MessageBoxButtons.OKCancel) = DialogResult.OK Then
            TemplateDelete()
        End If
    End Sub

    ''' <summary>
    ''' Adding btnClose to the active tab moves it from the previous tab, so one button shows on
    ''' whichever tab is selected.
    ''' </summary>
    Private Sub tcNormal_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tcNormal.SelectedIndexChanged
        Dim index As Integer = tcNormal.SelectedIndex
        If index >= 0 Then
            tcNormal.TabPages(index).Controls.Add(btnClose)
        End If
    End Sub

    ''' <summary>
    ''' Checking a parent sets Checked on each child, which raises AfterCheck again for that child,
    ''' so the whole subtree is added or removed one node at a time.
    ''' </summary>
    Private Sub tvSaveSetting_AfterCheck(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles tvSaveSetting.AfterCheck
        Dim ident As String = ""
        Dim node As New TreeNode()
        Dim i, j, k, l, m As Integer
        If e.Node.Checked Then
            If e.Node.GetNodeCount(False) <> 0 Then
                For i = 0 To e.Node.GetNodeCount(False) - 1
                    e.Node.Nodes(i).Checked = True
                Next
            End If
            ' Builds the path from the Tags up to the top, e.g. Tag "C" under "B" under "A" gives
            ' "A.B.C".
            ident = CStr(e.Node.Tag)
            node = e.Node.Parent
            While node IsNot Nothing
                ident = CStr(node.Tag + "." + ident)
                node = node.Parent
            End While
            ' An identifier already in the template's 128 slots is not added again.
            For j = 0 To 127
                If DataIdents(dataIndex).DataIdent(j) = ident Then
                    Exit Sub
                End If
            Next
            ' Uses the first empty slot; if all 128 are taken, nothing is added and only the final
            ' refresh runs.
            For k = 0 To 127
                If DataIdents(dataIndex).DataIdent(k) = "" Then
                    DataIdents(dataIndex).DataIdent(k) = ident
                    RefreshXmlDataInfo()
                    Exit Sub
                End If
            Next
        Else
            If e.Node.GetNodeCount(False) <> 0 Then
                For l = 0 To e.Node.GetNodeCount(False) - 1
                    e.Node.Nodes(l).Checked = False
                Next
            End If
            ident = CStr(e.Node.Tag)
            node = e.Node.Parent
            While node IsNot Nothing
                ident = CStr(node.Tag + "." + ident)
                node = node.Parent
            End While
            ' Clears only the first matching slot; an identifier not present falls through to the
            ' final refresh.
            For m = 0 To 127
                If DataIdents(dataIndex).DataIdent(m) = ident Then
                    DataIdents(dataIndex).DataIdent(m) = ""
                    RefreshXmlDataInfo()
                    Exit Sub
                End If
            Next
        End If
        RefreshXmlDataInfo()
    End Sub

    ''' <summary>
    ''' SaveProjectFile returns 0 on success; the form passes False where Main passes True for the
    ''' same argument.
    ''' </summary>
    Private Sub btnSave_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSave.Click
        Dim ret As Integer = SaveProjectFile(skbPrcjectName.TextString, fldSaveFileName.FolderName, skbComment.TextString, False)
        If ret = 0 Then
            MessageDialog.Show(GetText("SaveSuccess"), GetText("MsgboxTitle"), MessageBoxButtons.OK)
        Else
            Dim msg As String = GetText("SaveError1") & vbCrLf
            Dim projectPath As String
            ' A return of 2 exits with no message and no cleanup. A missing folder or name and a
            ' name refused (-9) come before the save makes the project folder, so nothing is
            ' removed; every other nonzero code goes on to remove the project folder below.
            Select Case ret
                Case ERR_SAVEFOLDER
                    MessageDialog.Show(msg & vbCrLf & GetText("ERR_SAVEFOLDER"), GetText("MsgboxErrorTitle"), MessageBoxButtons.OK)
                Case ERR_PRONAME
                    MessageDialog.Show(msg & vbCrLf & GetText("ERR_PRONAME"), GetText("MsgboxErrorTitle"), MessageBoxButtons.OK)
                Case ERR_MAKEFOLDER
                    MessageDialog.Show(msg & vbCrLf & GetText("ERR_MAKEFOLDER"), GetText("MsgboxErrorTitle"), MessageBoxButtons.OK)
                Case ERR_STORAGE
                    MessageDialog.Show(msg & GetText("MsgSaveError") & nameIdentForErr & GetText("SaveError2") & vbCrLf & GetText("ERR_STORAGE1") & driverNameForErr & GetText("ERR_STORAGE2"), GetText("MsgboxErrorTitle"), MessageBoxButtons.OK)
                Case ERR_MEMORY
                    MessageDialog.Show(msg & GetText("MsgSaveError") & nameIdentForErr & GetText("SaveError2") & vbCrLf & GetText("ERR_MEMORY1"), GetText("MsgboxErrorTitle"), MessageBoxButtons.OK)
                Case ERR_INI
                    MessageDialog.Show(msg & GetText("MsgSaveError") & nameIdentForErr & GetText("SaveError2") & vbCrLf & GetText("ERR_INI"), GetText("MsgboxErrorTitle"), MessageBoxButtons.OK)
                Case -9
                    MessageDialog.Show(GetText("ProjectNameError"), GetText("MsgboxErrorTitle"), MessageBoxButtons.OK)
                Case OP_CANCEL
                    Exit Sub
            End Select
            ' Rebuilt from the same folder and name given to SaveProjectFile, so it names the
            ' folder the failed save may have made.
            projectPath = fldSaveFileName.FolderName & "\" & skbPrcjectName.TextString
            If ret <> ERR_SAVEFOLDER AndAlso ret <> ERR_PRONAME AndAlso ret <> -9 AndAlso IsExistDirectory(projectPath) <> 0 Then
                RemoveFile(projectPath)
            End If
        End If
    End Sub

    ''' <summary>
    ''' A new read folder refreshes both the version and comment display and the read-side tree.
    ''' </summary>
    Private Sub fldReadFileName_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles fldReadFileName.ValueChanged
        RefreshProjectInfo()
        UpdateReadDataTree()
    End Sub

    Private Sub btnRead_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnRead.Click
        ' AndAlso stops at the first failure, so SystemReset runs only after a successful load and
        ' OK on both dialogs.
        If LoadProjectFile(fldReadFileName.FolderName, False) = 0 AndAlso _
           MessageDialog.Show(GetText("MsgReadSucceed"), GetText("MsgboxTitle"), MessageBoxButtons.OKCancel) = DialogResult.OK AndAlso _
           MessageDialog.Show(GetText("MsgReadRestart1") & vbCrLf & GetText("MsgReadRestart2"), GetText("MsgboxTitle"), MessageBoxButtons.OK) = DialogResult.OK Then
            SystemReset()
        End If
    End Sub

    Private Sub btnClose_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    Private Sub tmComfirmDlg_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles tmComfirmDlg.Tick
        ' Disabled before the dialog so the confirmation is shown only once; Cancel closes the
        ' whole form.
        tmComfirmDlg.Enabled = False
        Using dlg As New StartUpComfirmForm()
            If dlg.ShowDialog() = DialogResult.Cancel Then
                Me.Close()
                Exit Sub
            End If
        End Using
    End Sub

    Private Sub InitControl()
        Me.Text = GetText("Title")
        TabSave.Text = GetText("TabSave")
        TabRead.Text = GetText("TabRead")
        cmbTemplate.DropDownStyle = ComboBoxStyle.DropDownList
        ' Requires cmbTemplate to already contain at least one item; the change handler is not run
        ' here because iniFlg is still True, so dataIndex is set directly.
        cmbTemplate.SelectedIndex = 0
        dataIndex = Integer.Parse(cmbTemplate.SelectedItem.ToString().Split("."c)(0))
        skbTemplate.TextString = DataIdents(dataIndex).Name
        fldSaveFileName.RootFolder = FZ_SharedClass.GetFolderPath(FZ_SharedClass.FOLDERNAME.ROOT)
        fldReadFileName.RootFolder = FZ_SharedClass.GetFolderPath(FZ_SharedClass.FOLDERNAME.ROOT)
    End Sub

    ''' <summary>
    ''' Reads every key and value of the section and returns the value of the first key equal to
    ''' key; returns "" when the file is missing or the key is absent.
    ''' </summary>
    Public Shared Function GetIniValue(ByVal file As String, ByVal section As String, ByVal key As String) As String
        Dim count As Integer
        Dim keys As New ArrayList()
        Dim value As String
        Dim values As New ArrayList()
        count = 0
        value = ""
        If IsExistFile(file) <> 0 Then
            ' Only the first count entries filled in by GetProfileDataEx are searched.
            Program.GetProfileDataEx(file, section, keys, values, count, m_isRemote)
            Dim i As Integer
            Dim name As String
            For i = 0 To count - 1
                name = CStr(keys(i))
                If name = key Then
                    value = CStr(values(i))
                    Exit For
                End If
            Next
        End If
        Return value
    End Function

    Public Function IsWINCE() As Boolean
        If Environment.OSVersion.Platform = PlatformID.WinCE Then
            Return True
        End If
        Return False
    End Function

    ''' <summary>
    ''' With no ProjectInfo.ini in the folder, the version label and comment box keep their earlier
    ''' text.
    ''' </summary>
    Private Sub RefreshProjectInfo()
        If fldReadFileName.FolderName = "" Then
            Exit Sub
        End If
        Dim iniPath As String = fldReadFileName.FolderName & "\ProjectInfo.ini"
        If IsExistFile(iniPath) <> 0 Then
            Dim comment As String
            Dim version As String = GetIniValue(iniPath, PRARAMETER, PROINFO_VER)
            lblProjectVersion.Text = version
            comment = GetLanguageString(GetIniValue(iniPath, PRARAMETER, PROINFO_COMMENT))
            ' "(null)" is shown as an empty comment; otherwise each "/n" becomes a line break, so
            ' "a/nb" shows as two lines.
            If comment = "(null)" Then
                txtProjectCommand0.Text = ""
            Else
                comment = Replace(comment, "/n", vbCrLf)
                txtProjectCommand0.Text = comment
            End If
        End If
    End Sub

    ''' <summary>
    ''' Splits NameIdent on the first character of Serializer.Delimiter, translates every part but
    ''' the last with GetText and joins them with "-&gt;"; a last part such as "&lt;X&gt;" is shown
    ''' as X without translation. The result is wrapped in double quotes, and a NameIdent with one
    ''' part gives just the two quotes.
    ''' </summary>
    Private Function GetErrIdent(ByVal xmlInfo As DATAINFO) As String
        Dim idents() As String
        Dim ident As String = """"
        Dim i As Integer
        idents = xmlInfo.NameIdent.Split(CChar(Serializer.Delimiter))
        If idents.Length > 1 Then
            For i = 0 To idents.Length - 2
                ident = ident & GetText(idents(i)) & "->"
            Next
            If idents(idents.Length - 1).StartsWith("<") Then
                ident = ident & idents(idents.Length - 1).TrimStart("<"c).TrimEnd(">"c)
            Else
                ident &= GetText(idents(idents.Length - 1))
            End If
        End If
        ident &= """"
        Return ident
    End Function

    ''' <summary>
    ''' Walks the first nodeCount XML entries, passing those whose NameIdent starts with ROOT to
    ''' RefreshNode under the root node and those starting with BASEDATA under the base node.
    ''' </summary>
    Public Sub CreateDataTree()
        Dim baseNode, rootNode As TreeNode
        Dim i As Integer
        Dim ex As Exception
        Try
            tvSaveSetting.Nodes.Clear()
            tvSaveSetting.BeginUpdate()
            rootNode = New TreeNode()
            rootNode.Tag = ROOT
            rootNode.Text = GetText(ROOT)
            baseNode = New TreeNode()
            baseNode.Tag = BASEDATA
            baseNode.Text = GetText(BASEDATA)
            For i = 0 To nodeCount - 1
                If xmlInfo(i).NameIdent IsNot Nothing Then
                    If xmlInfo(i).NameIdent.StartsWith(ROOT) Then
                        ' The root or base node is checked only when its own entry, whose
                        ' NameIdent equals it exactly, has isCheck 1.
                        If xmlInfo(i).NameIdent = ROOT AndAlso xmlInfo(i).isCheck = 1 Then
                            rootNode.Checked = True
                        End If
                        RefreshNode(rootNode, xmlInfo(i).NameIdent, xmlInfo(i))
                    ElseIf xmlInfo(i).NameIdent.StartsWith(BASEDATA) Then
                        If xmlInfo(i).NameIdent = BASEDATA AndAlso xmlInfo(i).isCheck = 1 Then
                            baseNode.Checked = True
                        End If
                        RefreshNode(baseNode, xmlInfo(i).NameIdent, xmlInfo(i))
                    End If
                End If
            Next
            ' Only rootNode is added to the view, and the tree is expanded with its top node
            ' scrolled into view.
            tvSaveSetting.Nodes.Add(rootNode)
            tvSaveSetting.ExpandAll()
            tvSaveSetting.Nodes(0).EnsureVisible()
            tvSaveSetting.EndUpdate()
        Catch ex
            MessageDialog.Show(GetText("TreeMakeError"), GetText("MsgboxErrorTitle"), MessageBoxButtons.OK)
        End Try
    End Sub
#End Region

End Class
