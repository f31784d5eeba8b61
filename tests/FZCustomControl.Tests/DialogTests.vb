Imports FZ_CustomControl

Public Class DialogTests
    <Fact>
    Public Sub MessageDialogShowReturnsThePressedButton()
        ' The dialog action is queued before Show, because Show is modal and returns only after
        ' the action clicks a button. With YesNo, btn2 gives No.
        OnDialog(Of MessageDialog)(Sub(d) Click(Field(Of ImageButton)(d, "btn2")))
        Assert.Equal(DialogResult.No, MessageDialog.Show("Overwrite?", "Save", MessageBoxButtons.YesNo))

        ' This overload takes an owner first, Nothing here. With YesNoCancel, the third button
        ' gives Cancel.
        OnDialog(Of MessageDialog)(Sub(d) Click(Field(Of ImageButton)(d, "btn3")))
        Assert.Equal(DialogResult.Cancel, MessageDialog.Show(Nothing, "Save?", "Save", MessageBoxButtons.YesNoCancel, False))

        Dim all As Boolean = False
        ' Ticking chkOverWrite before clicking btn1 sets the variable all, passed into Show, to
        ' True. The caller reads it after Show returns.
        OnDialog(Of MessageDialog)(Sub(d)
                                       Field(Of CheckBox)(d, "chkOverWrite").Checked = True
                                       Click(Field(Of ImageButton)(d, "btn1"))
                                   End Sub)
        Assert.Equal(DialogResult.Yes, MessageDialog.Show("Overwrite?", "Copy", MessageBoxButtons.YesNo, all))
        Assert.True(all)
    End Sub

    <Fact>
    Public Sub KeyboardKeysTypeTheTextString()
        Using kb As New Keyboard()
            ' The four key buttons are clicked in order and then OK. The TextString read after
            ' ShowDialog returns must be a7.
            kb.MultiLine = False
            OnDialog(Of Keyboard)(Sub(d)
                                      Click(Find(Of ImageButton)(d, "btnAA"))
                                      Click(Find(Of ImageButton)(d, "btnAB"))
                                      Click(Find(Of ImageButton)(d, "btnBS"))
                                      Click(Find(Of ImageButton)(d, "btnN7"))
                                      Click(Find(Of ImageButton)(d, "btnOK"))
                                  End Sub)
            Assert.Equal(DialogResult.OK, kb.ShowDialog())
            Assert.Equal("a7", kb.TextString)
        End Using
    End Sub

    <Fact>
    Public Sub FileExplorerListsAFolderAndGivesThePickedFile()
        ' The unique temp root ends in a slash, so the paths below are built by plain
        ' concatenation.
        Dim root As String = Path.Combine(Path.GetTempPath(), "fe" & Guid.NewGuid().ToString("N")) & "/"
        ' data holds one subfolder and two files, which gives the three list entries checked
        ' below.
        Directory.CreateDirectory(root & "data/sub")
        File.WriteAllText(root & "data/a.txt", "a")
        File.WriteAllText(root & "data/b.csv", "b")
        Try
            Using fe As New FileExplorer()
                fe.RootFolder = root
                fe.ExSupportFolder = New String() {"data"}
                fe.SelectedFolder = root & "data"
                fe.Filter = "All files (*.*)|*.*"
                fe.FilterIndex = 0
                fe.ModeOpen = True
                Dim names As String() = Nothing
                Dim descending As String() = Nothing
                OnDialog(Of FileExplorer)(Sub(d)
                                              Dim list As ListView = Find(Of ListView)(d, "listFile")
                                              names = list.Items.Cast(Of ListViewItem)().Select(Function(i) i.Text).ToArray()
                                              ' OnColumnClick is protected, so it is invoked by
                                              ' reflection with column 0, as a click on the name
                                              ' header would do.
                                              GetType(ListView).GetMethod("OnColumnClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(list, New Object() {New ColumnClickEventArgs(0)})
                                              descending = list.Items.Cast(Of ListViewItem)().Select(Function(i) i.Text).ToArray()
                                              ' Selecting b.csv and then clicking OK makes it the
                                              ' SelectedFile once ShowDialog returns.
                                              list.Items.Cast(Of ListViewItem)().First(Function(i) i.Text = "b.csv").Selected = True
                                              Click(Find(Of ImageButton)(d, "btnOK"))
                                          End Sub)
                Assert.Equal(DialogResult.OK, fe.ShowDialog())
                ' In the first listing the folder comes before the files, and the files are in
                ' ascending name order.
                Assert.Equal(New String() {"sub", "a.txt", "b.csv"}, names)
                ' a click on the name header sorts it descending, the folder still first
                Assert.Equal(New String() {"sub", "b.csv", "a.txt"}, descending)
                Assert.Equal("b.csv", fe.SelectedFile)
                Assert.EndsWith("data", fe.SelectedFolder)
            End Using
        Finally
            ' Finally deletes the temp tree whether or not the asserts pass.
            Directory.Delete(root, True)
        End Try
    End Sub

    <Fact>
    Public Sub FolderExplorerGivesThePickedFolder()
        Dim root As String = Path.Combine(Path.GetTempPath(), "fo" & Guid.NewGuid().ToString("N")) & "/"
        Directory.CreateDirectory(root & "data/sub")
        Try
            Using fo As New FolderExplorer()
                fo.RootFolder = root
                fo.ExSupportFolder = New String() {"data"}
                fo.SelectedFolder = root & "data"
                OnDialog(Of FolderExplorer)(Sub(d)
                                                Dim tree As TreeView = Find(Of TreeView)(d, "treeFolder")
                                                ' The tree opens with the node of SelectedFolder
                                                ' selected, so the child sub is taken from that
                                                ' node's children.
                                                tree.SelectedNode = tree.SelectedNode.Nodes.Cast(Of TreeNode)().First(Function(n) n.Text = "sub")
                                                Click(Field(Of ImageButton)(d, "btnOK"))
                                            End Sub)
                Assert.Equal(DialogResult.OK, fo.ShowDialog())
                ' SelectedFolder must now end at the picked child, not at data.
                Assert.EndsWith("sub", fo.SelectedFolder)
            End Using
        Finally
            Directory.Delete(root, True)
        End Try
    End Sub
End Class
