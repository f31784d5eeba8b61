/*
 * Shows a modal folder picker whose tree holds folders under RootFolder, optional Quick Access
 * links and local drives. Load turns on sorting, localizes the captions, builds the tree through
 * MakeTreeViewWrap and MakeTreeView, then runs the selection handler once to set the button
 * states. Each selection recomputes selectedFolder and selectedFolderQuickAccess, and OK copies
 * one of them into an owning FolderBrowser. Rebuilds and lazy expansion raise stopevent so that
 * AfterSelect ignores the selection changes they cause. The Is* flags, ExSupportFolder,
 * ShowQuickAccess, SelectedFolder and RootFolder are read while the tree is built, so set them
 * before the form loads.
 */
using System.Windows.Forms;
using System.Drawing;
using FZ_FormBase;
using System;
using System.Collections;
using System.Collections.Generic;
using System.Reflection;

namespace FZ_CustomControl
{
    public class FolderExplorer : FZ_FormBase.FZ_FormBase
    {
        /// <summary>
        /// Name patterns. Each folder under rootFolder whose name matches one of them through
        /// FileExplorer.isContain becomes a top-level node. When this is null, that step is
        /// skipped.
        /// </summary>
        private string[] supportfolders;
        private bool connect_select;
        private int connection;
        /// <summary>
        /// While this is true, treeFolder_AfterSelect returns at once, so selection changes made
        /// during a rebuild or expansion do not touch the buttons or the selected paths. Every path
        /// that sets it also clears it again, and MakeTreeViewWrap clears it in its finally block.
        /// </summary>
        private bool stopevent;

        private System.ComponentModel.IContainer components;
        private ImageButton btnOK;
        private ImageButton btnCancel;
        private ImageButton btnNewFolder;
        private ImageList imageList16;
        private TreeView treeFolder;
        private ImageButton btnName;
        private ComboBox cmbConnectTo;
        private Label lblConnectTo;

        /// <summary>
        /// These four flags each decide whether one category of folder name is added at the top
        /// level in MakeTreeView. All of them default to true.
        /// </summary>
        private bool isMemFolder = true;
        private bool isImageFolder = true;
        private bool isUSBMemory = true;
        private bool isLocalPC = true;

        /// <summary>
        /// Quick Access form of the selected path, from FileControl.GetQuickAccessPath. It is
        /// refreshed together with selectedFolder.
        /// </summary>
        private string selectedFolderQuickAccess = "";
        private string selectedFolder = "";
        /// <summary>
        /// Base directory that is listed for top-level folders and passed to every full-path
        /// conversion.
        /// </summary>
        private string rootFolder = @".\";
        private bool showQuickAccess = true;

        /// <summary>
        /// Only a FolderBrowser owner receives the result when OK is clicked. Any other control, or
        /// null, is ignored.
        /// </summary>
        private Control owner_control;

        /// <summary>
        /// Comparer installed as the tree's node sorter through reflection in Load. Only the first
        /// node's parent is checked.
        /// </summary>
        class NodeSorter : System.Collections.IComparer
        {
            public int Compare(object x, object y)
            {
                TreeNode tx = x as TreeNode;
                TreeNode ty = y as TreeNode;

                // ルートの直下のフォルダは並び順を指定
                if (tx.Parent == null)
                {
                    return 0;
                }

                // Children of the Quick Access root are also reported equal, so they are not
                // reordered by text.
                if (tx.Parent.Tag.ToString() == "*QuickAccess")
                {
                    return 0;
                }

                // All other nodes order by their text with string.Compare, which is
                // culture-sensitive and case-sensitive: for example "abc" sorts before "abd".
                return string.Compare(tx.Text, ty.Text);
            }
        }

        /// <summary>
        /// The New Folder button starts disabled. Load disables it again and only a selection
        /// enables it.
        /// </summary>
        public FolderExplorer()
        {
            InitializeComponent();

            // おまけ
            btnNewFolder.Enabled = false;
        }

        public Control OwnerControl
        {
            get => owner_control;
            set => owner_control = value;
        }

        public string[] ExSupportFolder
        {
            get
            {
                return supportfolders;
            }
            set
            {
                supportfolders = value;
            }
        }

        /// <summary>
        /// Shows or hides the New Folder button. This is separate from its Enabled state, which the
        /// selection handler manages.
        /// </summary>
        public bool VisibleNewFolder
        {
            get
            {
                return btnNewFolder.Visible;
            }
            set
            {
                btnNewFolder.Visible = value;
            }
        }

        public bool IsMemFolder
        {
            get => isMemFolder;
            set => isMemFolder = value;
        }

        public bool IsImageFolder
        {
            get => isImageFolder;
            set => isImageFolder = value;
        }

        public bool IsUSBMemory
        {
            get => isUSBMemory;
            set => isUSBMemory = value;
        }

        public bool IsLocalPC
        {
            get => isLocalPC;
            set => isLocalPC = value;
        }

        /// <summary>
        /// A value set before the form loads picks the initially selected node in MakeTreeView.
        /// After that it is overwritten with the path of the node actually found.
        /// </summary>
        public string SelectedFolder
        {
            get => selectedFolder;
            set => selectedFolder = value;
        }

        /// <summary>
        /// Read-only. It is set only by selection, rename and tree rebuild.
        /// </summary>
        public string SelectedFolderQuickAccess
        {
            get => selectedFolderQuickAccess;
        }

        public string RootFolder
        {
            get => rootFolder;
            set => rootFolder = value;
        }

        /// <summary>
        /// Also shows or hides the connection label and combo box. Assigning it after construction
        /// is enough, because both start hidden.
        /// </summary>
        internal bool ConnectionSelectEnable
        {
            get
            {
                return connect_select;
            }
            set
            {
                connect_select = value;
                lblConnectTo.Visible = value;
                cmbConnectTo.Visible = value;
            }
        }

        public bool ShowQuickAccess
        {
            get
            {
                return showQuickAccess;
            }
            set
            {
                showQuickAccess = value;
            }
        }

        /// <summary>
        /// Order matters here: sorting must be on before nodes are added, the tree must be built
        /// before captions are localized and the buttons reset, and the final direct call to
        /// treeFolder_AfterSelect then derives the button states from whatever node MakeTreeView
        /// selected.
        /// </summary>
        private void FolderExplorer_Load(object sender, System.EventArgs e)
        {

            System.IntPtr textData = System.IntPtr.Zero;
            try
            {
                treeFolder.Focus();

                // フォルダが自動ソートされるようにする（追加した時点でソートされるのが実験してわかった）
                try
                {
                    // フォルダを自動ソートする
                    Type test = typeof(TreeView);
                    // TreeViewNodeSorter and Sorted are set by name through reflection. If either
                    // property cannot be set, the empty catch leaves the tree unsorted and loading
                    // goes on.
                    test.InvokeMember(
                            "TreeViewNodeSorter",
                            BindingFlags.SetProperty,
                             null,
                             this.treeFolder,
                             new object[] { new NodeSorter() }
                        );
                    test.InvokeMember(
                            "Sorted",
                            BindingFlags.SetProperty,
                             null,
                             this.treeFolder,
                             new object[] { true }
                       );
                }
                catch
                {
                }

                // 左右スクロールのあるツリー
                MakeTreeViewWrap();

                // The combo box design-time items are replaced by a single localized local entry,
                // and the title and button captions come from the same text table. The handle is
                // closed before layout continues.
                textData = FZ_FormBase.FZ_FormBase.OpenTextData("FZ_CustomControl", 0);
                cmbConnectTo.Items.Clear();
                cmbConnectTo.Items.Add(FZ_FormBase.FZ_FormBase.GetText(textData, "FLDEX_LOCAL"));
                lblConnectTo.Text = FZ_FormBase.FZ_FormBase.GetText(textData, "FLDEX_CONNECTTO");
                this.Text = FZ_FormBase.FZ_FormBase.GetText(textData, "FLDEX_TITLE");
                btnCancel.Text = FZ_FormBase.FZ_FormBase.GetText(textData, "CANCEL");
                btnOK.Text = FZ_FormBase.FZ_FormBase.GetText(textData, "OK");
                FZ_FormBase.FZ_FormBase.CloseTextData(textData);

                this.FormBorderStyle = FormBorderStyle.FixedSingle;
                // All three buttons start disabled. treeFolder_AfterSelect below enables them only
                // if a node ended up selected.
                btnName.Enabled = false;
                btnNewFolder.Enabled = false;
                btnOK.Enabled = false;
                treeFolder_AfterSelect(null, null);
            }
            catch (System.OutOfMemoryException ex)
            {
                // メモリ不正終了
                try
                {
                    // Only OutOfMemoryException is handled here, and any other exception escapes
                    // Load. The text handle is closed if it was obtained, the error is reported
                    // and the form closes. The inner catch swallows any failure during that
                    // cleanup.
                    if (textData != System.IntPtr.Zero)
                    {
                        FZ_FormBase.FZ_FormBase.CloseTextData(textData);
                        textData = System.IntPtr.Zero;
                    }
                    SharedClass.ExceptionOutOfMemory(ex, true);
                    this.Close();
                } catch (Exception)
                {
                }
            }
        }

        /// <summary>
        /// Ignores clicks that SharedClass.verifyMouseButtons does not accept as left-button
        /// clicks, and the Cancel, New Folder and Rename buttons do the same.
        /// </summary>
        private void btnOK_Click(object sender, System.EventArgs e)
        {
            if (!SharedClass.verifyMouseButtons(e, MouseButtons.Left))
                return;

            if (owner_control is FolderBrowser)
            {
                FolderBrowser pathSelector = (FolderBrowser)owner_control;

                // Documentsフォルダを見る
                if (pathSelector.PathTypesToDisplay== FolderBrowser.PathTypes.Documents)
                {
                    pathSelector.FolderName = SelectedFolder;
                }
                else
                {
                    pathSelector.FolderName = SelectedFolderQuickAccess;
                }
                pathSelector.OnValueChanged(new EventArgs());
            }


            DialogResult = DialogResult.OK;
            Close();
        }

        private void btnCancel_Click(object sender, System.EventArgs e)
        {
            if (!SharedClass.verifyMouseButtons(e, MouseButtons.Left))
                return;

            DialogResult = DialogResult.Cancel;
            Close();
        }

        /// <summary>
        /// Creates a directory under the selected node's full path, then reloads that node and
        /// expands it. This relies on a node being selected, which the enabled state of this button
        /// implies.
        /// </summary>
        private void btnNewFolder_Click(object sender, System.EventArgs e)
        {
            string folderPath;
            if (!SharedClass.verifyMouseButtons(e, MouseButtons.Left))
                return;
            folderPath = FileControl.GetFullPath(treeFolder.SelectedNode, rootFolder);
            FileControl.CreateNewDirectory(folderPath);
            RefreshNode();
            treeFolder.SelectedNode.Expand();
        }

        /// <summary>
        /// Sets button availability for the selected node and records its two path forms. It is
        /// also called directly from Load with null arguments, which it never reads. Exceptions are
        /// swallowed, so a failed path lookup leaves the previous paths in place.
        /// </summary>
        private void treeFolder_AfterSelect(object sender, System.Windows.Forms.TreeViewEventArgs e)
        {
            if (stopevent)
            {
                return;
            }

            try
            {
                if (treeFolder.SelectedNode != null)
                {
                    bool isSelect = true;

                    // フォルダをクリック！
                    TreeNode FolderNode = treeFolder.SelectedNode;

                    // ドライブなら名前の変更は禁止する
                    if (FolderNode.ImageIndex == FolderIconImage.LNKFLD_CLOSE)
                    {
                        btnName.Enabled = false;

                        // Link-icon nodes are never renamed. The Quick Access root itself allows
                        // neither a new folder nor OK, while its link children allow both.
                        if (FolderNode.Tag.ToString() == "*QuickAccess")
                        {
                            btnNewFolder.Enabled = false;
                            btnOK.Enabled = false;
                        }
                        else
                        {
                            btnNewFolder.Enabled = true;
                            btnOK.Enabled = true;
                        }
                    }
                    else
                    {
                        // NetworkにフォルダアクセスするとParentがnullになるのでここに入らない

                        while (FolderNode.Parent != null)
                        {
                            FolderNode = FolderNode.Parent;
                            isSelect = false;
                        }

                        // isSelect stays true only when the node has no parent. For example, a
                        // top-level folder such as "image" can take a new folder and OK but cannot
                        // be renamed, while "image\sub" also enables Rename.
                        btnNewFolder.Enabled = true;
                        btnOK.Enabled = true;
                        if (isSelect)
                        {
                            btnName.Enabled = false;
                        }
                        else
                        {
                            btnName.Enabled = true;
                        }
                    }
                    selectedFolder = FileControl.GetFullPath(treeFolder.SelectedNode, rootFolder);
                    selectedFolderQuickAccess = FileControl.GetQuickAccessPath(treeFolder.SelectedNode, rootFolder);
                }
            } catch
            {
            }
        }

        /// <summary>
        /// Asks for a new name through the on-screen keyboard and renames the selected folder on
        /// disk. On success it updates the node's Tag and Text and the stored paths to match.
        /// </summary>
        private void btnName_Click(object sender, System.EventArgs e)
        {
            if (!SharedClass.verifyMouseButtons(e, MouseButtons.Left))
                return;

            string folderPath;

            Keyboard keyboard;
            keyboard = new Keyboard();
            // Names must be 1 to 128 characters on a single line. ForFileName is set on the
            // keyboard as well.
            keyboard.MaxLength = 128;
            keyboard.MinLength = 1;
            keyboard.ForFileName = true;
            keyboard.MultiLine = false;

            System.IntPtr textData;
            textData = FZ_FormBase.FZ_FormBase.OpenTextData("FZ_CustomControl", 0);
            keyboard.Text = FZ_FormBase.FZ_FormBase.GetText(textData, "FLDEX_RENAME");
            FZ_FormBase.FZ_FormBase.CloseTextData(textData);

            keyboard.TextString = treeFolder.SelectedNode.Text;

            DialogResult result;

            // The owner's TopMost state is passed to _ShowDialog so the keyboard is shown with it.
            bool IsOwnerTopMost = Owner != null && Owner.TopMost;
            keyboard.Owner = this;
            if (Owner != null) Owner.TopMost = IsOwnerTopMost;
            result = ControlBase._ShowDialog(keyboard, this, IsOwnerTopMost);
            if (result == DialogResult.OK)
            {
                folderPath = FileControl.GetFullPath(treeFolder.SelectedNode, rootFolder);
                // If the rename fails, a localized error is shown and the node and stored paths
                // stay unchanged.
                if (FileControl.ChangeDirectoryName(folderPath, keyboard.TextString) == false)
                {
                    // フォルダー名の変更に失敗しました
                    MessageDialog.Show(ControlBase.GetControlText("FLDEX_RENAMEERR"), ControlBase.GetControlText("MBOX_ERROR"));
                }
                else
                {
                    // The new Tag is Path2Path of the path from before the rename, then a
                    // backslash and the new name. Because selectedFolder still holds the old path
                    // here, the two path fields must be recomputed only after Tag and Text change.
                    treeFolder.SelectedNode.Tag = FileControl.Path2Path(selectedFolder) + @"\" + keyboard.TextString;
                    treeFolder.SelectedNode.Text = keyboard.TextString;
                    selectedFolder = FileControl.GetFullPath(treeFolder.SelectedNode, rootFolder);
                    selectedFolderQuickAccess = FileControl.GetQuickAccessPath(treeFolder.SelectedNode, rootFolder);
                }
            }
            // The keyboard form is disposed whatever the dialog result was.
            keyboard.Dispose();
        }

        /// <summary>
        /// Reloads the selected node's children with _GetFolder in its refresh mode. If _GetFolder
        /// sets the node to null, the whole tree is rebuilt instead.
        /// </summary>
        private void RefreshNode()
        {
            stopevent = true;

            TreeNode Node = treeFolder.SelectedNode;
            treeFolder.BeginUpdate();
            FileExplorer._GetFolder(ref Node, true);
            treeFolder.EndUpdate();
            if (Node == null)
            {
                MakeTreeViewWrap();
            }

            stopevent = false;
        }

        /// <summary>
        /// Wraps MakeTreeView in BeginUpdate and EndUpdate. Any exception it throws is swallowed,
        /// leaving whatever part of the tree was built.
        /// </summary>
        private void MakeTreeViewWrap()
        {
            // ちらつき防止
            treeFolder.BeginUpdate();
            try
            {
                MakeTreeView();
            } catch
            {
            } finally
            {
                // This resets stopevent here because MakeTreeView sets it at the start and an
                // exception would otherwise leave selection handling switched off.
                stopevent = false;
                treeFolder.EndUpdate();
            }
            if (treeFolder.SelectedNode != null)
            {
                // 選択したノードを表示
                treeFolder.SelectedNode.EnsureVisible();
            }
        }

        /// <summary>
        /// Clears and repopulates the whole tree. It adds the Quick Access root and its items, then
        /// top-level folders of rootFolder that match the enabled categories or patterns, then
        /// drives, and finally reselects selectedFolder. isExistNode checks keep top-level names
        /// unique even when several categories match one folder.
        /// </summary>
        private void MakeTreeView()
        {
            bool networkDone = false;
            stopevent = true;
            treeFolder.Nodes.Clear();

            string[] drivelist = null;
            FZ_FormBase.FZ_FormBase.GetDriveList( ref drivelist);
            // The Network folder is considered only when the drive list is empty.
            if (drivelist.Length == 0)
            {
                networkDone = true;
            }

            string[] filelist = null;
            try
            {
                // If the folder listing or its sort fails, the tree stays empty and the method
                // returns early.
                FZ_FormBase.FZ_FormBase.GetFileList(FileControl.AddYenMark(rootFolder) + "*", 2, ref filelist);
                FileExplorer.InsertSort(filelist, true);
            } catch
            {
                stopevent = false;
                return;
            }

            // Quick Access
            if (ShowQuickAccess)
            {
                string titleN;
                TreeNode rootN;
                titleN = ControlBase.GetControlText("QUICKACCESS_TITLE");
                // The root's "*QuickAccess" tag is what NodeSorter and the selection handler look
                // for.
                rootN = FileExplorer.MakeExFolderNode(titleN, "*QuickAccess");
                if ((rootN != null) && (FileControl.isExistNode(treeFolder.Nodes, rootN.Text) == false))
                {
                    rootN.ImageIndex = FolderIconImage.LNKFLD_CLOSE;
                    rootN.SelectedImageIndex = FolderIconImage.LNKFLD_OPEN;
                    treeFolder.Nodes.Add(rootN);
                }

                // インストールで指定されている
                List<KeyValuePair<string, string>> quickAccessItems;
                quickAccessItems = FileControl.GetSectionData("QuickAccess");
                foreach (KeyValuePair<string, string> item in quickAccessItems)
                {
                    string[] fields;
                    string languageString;
                    // Entries with an empty first field are skipped, and the remaining fields are
                    // rejoined as the language string. For example the value "1,abc,def" gives
                    // "abc,def", and the title becomes the localized text followed by the key in
                    // parentheses.
                    fields = item.Value.Split(',');
                    if (!string.IsNullOrEmpty(fields[0]))
                    {
                        languageString = string.Join(",", fields, 1, fields.Length - 1);

                        titleN = string.Format("{0}({1})", FZ_FormBase.FZ_FormBase.GetLanguageString(languageString), item.Key);
                        // Item tags take the "<key>" form, the same form used for the RAMDisk and
                        // USBDisk folders below.
                        TreeNode itemN = FileExplorer.MakeExFolderNode(titleN, string.Format("<{0}>", item.Key));
                        if((itemN != null) && (FileControl.isExistNode(rootN.Nodes, itemN.Text) == false))
                        {
                            // Each item's subfolders are loaded at once, unlike drives, which wait
                            // until they are expanded.
                            FileExplorer._GetFolder(ref itemN, true);
                            itemN.ImageIndex = FolderIconImage.LNKFLD_CLOSE;
                            itemN.SelectedImageIndex = FolderIconImage.LNKFLD_OPEN;
                            rootN.Nodes.Add(itemN);
                        }
                    }
                }
            }

            foreach (string fileInfo in filelist)
            {
                string name = "";
                int size = 0;
                string date = "";
                FileControl.SplitFileInfo(fileInfo, ref name, ref size, ref date);

                string folderPath = FileControl.AddYenMark(rootFolder) + name;

                // Every pattern that matches adds the folder, but isExistNode keeps only the first
                // node with a given text.
                if (supportfolders != null)
                {
                    for (int i = 0; i < supportfolders.Length; i++)
                    {
                        if (FileExplorer.isContain(name, supportfolders[i]))
                        {
                            TreeNode folderNode = FileExplorer.MakeFolderNode(folderPath);
                            if ((folderNode != null) && (FileControl.isExistNode(treeFolder.Nodes, folderNode.Text) == false))
                            {
                                // The exact names RAMDisk and USBDisk get the angle-bracket tag
                                // instead of the node's default tag.
                                if (name == "RAMDisk" || name == "USBDisk")
                                {
                                    folderNode.Tag = string.Format("<{0}>", name);
                                }
                                treeFolder.Nodes.Add(folderNode);
                            }
                        }
                    }
                }
                if ((IsImageFolder) && (FileExplorer.isContain(name, "image")))
                {
                    TreeNode folderNode = FileExplorer.MakeFolderNode(folderPath);
                    if ((folderNode != null) && (FileControl.isExistNode(treeFolder.Nodes, folderNode.Text) == false))
                    {
                        treeFolder.Nodes.Add(folderNode);
                    }
                }
                if ((IsMemFolder) && (FileExplorer.isContain(name, "_mem")))
                {
                    TreeNode folderNode = FileExplorer.MakeFolderNode(folderPath);
                    if ((folderNode != null) && (FileControl.isExistNode(treeFolder.Nodes, folderNode.Text) == false))
                    {
                        treeFolder.Nodes.Add(folderNode);
                    }
                }
                if ((isUSBMemory) && (FileExplorer.isContain(name, "USBDisk")))
                {
                    TreeNode folderNode = FileExplorer.MakeFolderNode(folderPath);
                    if ((folderNode != null) && (FileControl.isExistNode(treeFolder.Nodes, folderNode.Text) == false))
                    {
                        if (name == "USBDisk")
                        {
                            folderNode.Tag = string.Format("<{0}>", name);
                        }
                        treeFolder.Nodes.Add(folderNode);
                    }
                }
                if ((isLocalPC) && (FileExplorer.isContain(name, "localpc")))
                {
                    TreeNode folderNode = FileExplorer.MakeFolderNode(folderPath);
                    if ((folderNode != null) && (FileControl.isExistNode(treeFolder.Nodes, folderNode.Text) == false))
                    {
                        treeFolder.Nodes.Add(folderNode);
                    }
                }

                // Network is added at most once, and only when MakeFolderNode returned it with at
                // least one child.
                if (networkDone && name == "Network")
                {
                    TreeNode folderNode = FileExplorer.MakeFolderNode(folderPath);
                    if ((folderNode != null) && (folderNode.Nodes.Count > 0) && (FileControl.isExistNode(treeFolder.Nodes, folderNode.Text) == false))
                    {
                        treeFolder.Nodes.Add(folderNode);
                    }
                    networkDone = false;
                }

                // Folders whose names contain SDDisk are added with no flag to switch them off.
                if (FileExplorer.isContain(name, "SDDisk"))
                {
                    TreeNode folderNode = FileExplorer.MakeFolderNode(folderPath);
                    if ((folderNode != null) && (FileControl.isExistNode(treeFolder.Nodes, folderNode.Text) == false))
                    {
                        treeFolder.Nodes.Add(folderNode);
                    }
                }
            }


            if (drivelist.Length != 0)
            {
                // ローカルドライブ
                char onChar = 'E';

                // 例外があるので対策
                if (ControlBase.isPC())
                {
                    // Drive letters below onChar are left out. For example, drive "C" becomes
                    // "C:\" and 'C' is less than 'D', so it is skipped. Drive "D" appears only
                    // when ControlBase.isPC is true.
                    onChar = 'D';
                }

                foreach (string drive in drivelist)
                {
                    string drivePath;
                    // ローカルドライブ
                    drivePath = drive + ":\\";
                    if (drivePath[0] >= onChar)
                    {
                        TreeNode driveNode;
                        TreeNode dummyNode;
                        driveNode = new TreeNode(drivePath);
                        driveNode.Tag = drivePath;

                        // The placeholder child gives the drive node an expand marker before its
                        // contents are read. Expanding it then calls _GetFolder through
                        // treeFolder_BeforeExpand.
                        dummyNode = new TreeNode("test");
                        dummyNode.Tag = "dummy";
                        driveNode.Nodes.Add(dummyNode);

                        if (driveNode != null)
                        {
                            treeFolder.Nodes.Add(driveNode);
                        }
                    }
                }
            }

            // フォルダの選択　
            if(treeFolder.Nodes.Count > 0)
            {
                string b;
                string[] c;
                // Converts selectedFolder, removes RootFolder and splits the rest into path
                // segments for SelectNode. For example ".\image\sub" with root ".\" becomes
                // {"image","sub"}.
                b = FileControl.ConvertQuickAccessPath(selectedFolder).Replace(RootFolder, "");
                c = b.Split('\\');
                treeFolder.SelectedNode = FileExplorer.SelectNode(c, treeFolder.Nodes);
                // The stored paths are taken back from whatever node SelectNode chose, so they
                // always describe the actual selection.
                selectedFolder = FileControl.GetFullPath(treeFolder.SelectedNode, rootFolder);
                selectedFolderQuickAccess = FileControl.GetQuickAccessPath(treeFolder.SelectedNode, rootFolder);
            }
            stopevent = false;
        }

        private void cmbConnectTo_SelectedIndexChanged(object sender, System.EventArgs e)
        {
            // Choosing a connection entry rebuilds the whole tree.
            connection = cmbConnectTo.SelectedIndex;
            MakeTreeViewWrap();
        }

        /// <summary>
        /// Loads the node's children on demand. If _GetFolder sets the node to null, the whole tree
        /// is rebuilt.
        /// </summary>
        private void treeFolder_BeforeExpand(object sender, System.Windows.Forms.TreeViewCancelEventArgs e)
        {
            stopevent = true;

            TreeNode Node = e.Node;
            treeFolder.BeginUpdate();
            FileExplorer._GetFolder(ref Node, false);
            treeFolder.EndUpdate();
            if(Node == null)
            {
                MakeTreeViewWrap();
            }

            stopevent = false;
        }

        /// <summary>
        /// BeforeCollapse and AfterCollapse must stay paired, because each BeginUpdate here is
        /// matched only by the EndUpdate in treeFolder_AfterCollapse.
        /// </summary>
        private void treeFolder_BeforeCollapse(object sender, System.Windows.Forms.TreeViewCancelEventArgs e)
        {
            // ちらつきを防止する
            treeFolder.BeginUpdate();
        }

        private void treeFolder_AfterCollapse(object sender, System.Windows.Forms.TreeViewEventArgs e)
        {
            // ちらつきを防止する解除
            treeFolder.EndUpdate();
        }

        /// <summary>
        /// The tree takes focus every time the form is activated, as it also does in Load.
        /// </summary>
        private void FolderExplorer_Activated(object sender, System.EventArgs e)
        {
            treeFolder.Focus();
        }

        protected override void Dispose(bool disposing)
        {
            if (disposing && (components != null))
            {
                components.Dispose();
            }
            base.Dispose(disposing);
        }

        /// <summary>
        /// The six icons are added in a fixed order, so tree image indices refer to positions in
        /// this list. The designer captions for the combo box, label, title and buttons are
        /// replaced in Load.
        /// </summary>
        private void InitializeComponent()
        {
            System.ComponentModel.ComponentResourceManager resources = new System.ComponentModel.ComponentResourceManager(typeof(FolderExplorer));
            this.imageList16 = new ImageList();
            this.treeFolder = new TreeView();
            this.cmbConnectTo = new ComboBox();
            this.lblConnectTo = new Label();
            this.btnName = new ImageButton();
            this.btnNewFolder = new ImageButton();
            this.btnCancel = new ImageButton();
            this.btnOK = new ImageButton();
            this.SuspendLayout();
            //
            // imageList16
            //
            this.imageList16.Images.Clear();
            this.imageList16.Images.Add((Icon)resources.GetObject("resource"));
            this.imageList16.Images.Add((Icon)resources.GetObject("resource1"));
            this.imageList16.Images.Add((Icon)resources.GetObject("resource2"));
            this.imageList16.Images.Add((Icon)resources.GetObject("resource3"));
            this.imageList16.Images.Add((Icon)resources.GetObject("resource4"));
            this.imageList16.Images.Add((Icon)resources.GetObject("resource5"));
            //
            // treeFolder
            //
            this.treeFolder.Font = new Font("ＭＳ ゴシック", 10F, FontStyle.Regular);
            this.treeFolder.ImageIndex = 0;
            this.treeFolder.ImageList = this.imageList16;
            this.treeFolder.Location = new Point(10, 34);
            this.treeFolder.Name = "treeFolder";
            this.treeFolder.SelectedImageIndex = 1;
            this.treeFolder.Size = new Size(360, 420);
            this.treeFolder.TabIndex = 4;
            this.treeFolder.AfterCollapse += new TreeViewEventHandler(this.treeFolder_AfterCollapse);
            this.treeFolder.BeforeExpand += new TreeViewCancelEventHandler(this.treeFolder_BeforeExpand);
            this.treeFolder.BeforeCollapse += new TreeViewCancelEventHandler(this.treeFolder_BeforeCollapse);
            this.treeFolder.AfterSelect += new TreeViewEventHandler(this.treeFolder_AfterSelect);
            //
            // cmbConnectTo
            //
            this.cmbConnectTo.Items.Add("ローカル");
            this.cmbConnectTo.Items.Add("FTP");
            this.cmbConnectTo.Location = new Point(80, 6);
            this.cmbConnectTo.Name = "cmbConnectTo";
            this.cmbConnectTo.Size = new Size(111, 23);
            this.cmbConnectTo.TabIndex = 6;
            this.cmbConnectTo.Visible = false;
            this.cmbConnectTo.SelectedIndexChanged += new EventHandler(this.cmbConnectTo_SelectedIndexChanged);
            //
            // lblConnectTo
            //
            this.lblConnectTo.Font = new Font("ＭＳ ゴシック", 10F, FontStyle.Regular);
            this.lblConnectTo.Location = new Point(12, 9);
            this.lblConnectTo.Name = "lblConnectTo";
            this.lblConnectTo.Size = new Size(100, 20);
            this.lblConnectTo.Text = "接続先：";
            this.lblConnectTo.Visible = false;
            //
            // btnName
            //
            this.btnName.BorderColor = Color.Empty;
            this.btnName.ButtonStyle = ButtonStyle.Push;
            this.btnName.DataIdent = "";
            this.btnName.DataType = DATATYPE.None;
            this.btnName.DropDownMenu = null;
            this.btnName.Enabled = false;
            this.btnName.Font = new Font("ＭＳ ゴシック", 10F, FontStyle.Regular);
            this.btnName.Icon = (Image)resources.GetObject("btnName.Icon");
            this.btnName.IconDisabled = (Image)resources.GetObject("btnName.IconDisabled");
            this.btnName.ImageDisabled = null;
            this.btnName.ImageEnabledOFF = null;
            this.btnName.ImageEnabledON = null;
            this.btnName.Location = new Point(80, 460);
            this.btnName.Name = "btnName";
            this.btnName.RefreshWindow = null;
            this.btnName.Size = new Size(40, 40);
            this.btnName.StopChangeEvent = true;
            this.btnName.TabIndex = 5;
            this.btnName.TextAlign = ContentAlignment.TopCenter;
            this.btnName.TextIdent = "";
            this.btnName.TransparentBackground = false;
            this.btnName.UnitNo = -1;
            this.btnName.Click += new EventHandler(this.btnName_Click);
            //
            // btnNewFolder
            //
            this.btnNewFolder.BorderColor = Color.Empty;
            this.btnNewFolder.ButtonStyle = ButtonStyle.Push;
            this.btnNewFolder.DataIdent = "";
            this.btnNewFolder.DataType = DATATYPE.None;
            this.btnNewFolder.DropDownMenu = null;
            this.btnNewFolder.Font = new Font("ＭＳ ゴシック", 10F, FontStyle.Regular);
            this.btnNewFolder.Icon = (Image)resources.GetObject("btnNewFolder.Icon");
            this.btnNewFolder.IconDisabled = (Image)resources.GetObject("btnNewFolder.IconDisabled");
            this.btnNewFolder.ImageDisabled = null;
            this.btnNewFolder.ImageEnabledOFF = null;
            this.btnNewFolder.ImageEnabledON = null;
            this.btnNewFolder.Location = new Point(10, 460);
            this.btnNewFolder.Name = "btnNewFolder";
            this.btnNewFolder.RefreshWindow = null;
            this.btnNewFolder.Size = new Size(40, 40);
            this.btnNewFolder.StopChangeEvent = true;
            this.btnNewFolder.TabIndex = 3;
            this.btnNewFolder.TextAlign = ContentAlignment.TopCenter;
            this.btnNewFolder.TextIdent = "";
            this.btnNewFolder.TransparentBackground = false;
            this.btnNewFolder.UnitNo = -1;
            this.btnNewFolder.Click += new EventHandler(this.btnNewFolder_Click);
            //
            // btnCancel
            //
            this.btnCancel.BorderColor = Color.Empty;
            this.btnCancel.ButtonStyle = ButtonStyle.Push;
            this.btnCancel.DataIdent = "";
            this.btnCancel.DataType = DATATYPE.None;
            this.btnCancel.DropDownMenu = null;
            this.btnCancel.Font = new Font("ＭＳ ゴシック", 10F, FontStyle.Regular);
            this.btnCancel.Icon = null;
            this.btnCancel.IconDisabled = null;
            this.btnCancel.ImageDisabled = null;
            this.btnCancel.ImageEnabledOFF = null;
            this.btnCancel.ImageEnabledON = null;
            this.btnCancel.Location = new Point(290, 460);
            this.btnCancel.Name = "btnCancel";
            this.btnCancel.RefreshWindow = null;
            this.btnCancel.Size = new Size(80, 40);
            this.btnCancel.StopChangeEvent = true;
            this.btnCancel.TabIndex = 2;
            this.btnCancel.Text = "Cancel";
            this.btnCancel.TextAlign = ContentAlignment.TopCenter;
            this.btnCancel.TextIdent = "";
            this.btnCancel.TransparentBackground = false;
            this.btnCancel.UnitNo = -1;
            this.btnCancel.Click += new EventHandler(this.btnCancel_Click);
            //
            // btnOK
            //
            this.btnOK.BorderColor = Color.Empty;
            this.btnOK.ButtonStyle = ButtonStyle.Push;
            this.btnOK.DataIdent = "";
            this.btnOK.DataType = DATATYPE.None;
            this.btnOK.DropDownMenu = null;
            this.btnOK.Font = new Font("ＭＳ ゴシック", 10F, FontStyle.Regular);
            this.btnOK.Icon = null;
            this.btnOK.IconDisabled = null;
            this.btnOK.ImageDisabled = null;
            this.btnOK.ImageEnabledOFF = null;
            this.btnOK.ImageEnabledON = null;
            this.btnOK.Location = new Point(189, 460);
            this.btnOK.Name = "btnOK";
            this.btnOK.RefreshWindow = null;
            this.btnOK.Size = new Size(80, 40);
            this.btnOK.StopChangeEvent = true;
            this.btnOK.TabIndex = 1;
            this.btnOK.Text = "OK";
            this.btnOK.TextAlign = ContentAlignment.TopCenter;
            this.btnOK.TextIdent = "";
            this.btnOK.TransparentBackground = false;
            this.btnOK.UnitNo = -1;
            this.btnOK.Click += new EventHandler(this.btnOK_Click);
            //
            // FolderExplorer
            //
            this.AutoScaleDimensions = new SizeF(96F, 96F);
            this.AutoScaleMode = AutoScaleMode.Dpi;
            this.ClientSize = new Size(380, 510);
            this.ControlBox = false;
            this.Controls.Add(this.cmbConnectTo);
            this.Controls.Add(this.lblConnectTo);
            this.Controls.Add(this.btnName);
            this.Controls.Add(this.treeFolder);
            this.Controls.Add(this.btnNewFolder);
            this.Controls.Add(this.btnCancel);
            this.Controls.Add(this.btnOK);
            this.Font = new Font("ＭＳ ゴシック", 10F, FontStyle.Regular);
            this.Name = "FolderExplorer";
            this.Text = "フォルダ選択";
            this.Load += new EventHandler(this.FolderExplorer_Load);
            this.Activated += new EventHandler(this.FolderExplorer_Activated);
            this.ResumeLayout(false);
        }
    }
}
