/*
 * Runs a modal dialog for picking a folder and file name, and for copying, pasting, deleting,
 * renaming and creating folders along the way. OnLoad localizes the texts, lays out the optional
 * preview area, builds the folder tree with MakeTreeViewWrap and then fills the file list through
 * RefreshListView. Tree nodes load their children lazily: each node holds a child tagged "dummy"
 * until _GetFolder replaces it with the real subfolders. A node's Tag drives everything later: a
 * "*" prefix marks a pseudo folder such as the quick-access root or an image store, a "<key>" tag
 * marks a quick-access entry, and any other tag is a path. The shared stopevent flag keeps the
 * tree and list handlers from re-entering while code rebuilds or reselects nodes. btnOK_Click
 * checks the entered name, fills in a default extension, records the selection in the Selected*
 * fields and writes the path back to an owning FileDialog.
 */
using System;
using System.Collections.Generic;
using System.Collections;
using System.ComponentModel;
using System.Drawing;
using System.Globalization;
using FZ_FormBase;
using FZ_CustomControl;
using FZ_PanDAForm;
using System.Windows.Forms;
using System.Security.Cryptography;
using Microsoft.Win32;
using System.IO;


using System.Drawing.Imaging;
using System.Runtime.CompilerServices;

namespace FZ_CustomControl
{
    #region FileExplorer
    /// <summary>
    /// フォルダ/ファイル選択ダイアログ
    /// </summary>
    public partial class FileExplorer : FZ_FormBase.FZ_FormBase
    {
        /// <summary>ファイルの種類:ファイル</summary>
        public const int SFK_IMAGE_FILE = 0;
        /// <summary>ファイルの種類:動画</summary>
        public const int SFK_IMAGE_LOGGING = 1;
        /// <summary>ファイルの種類:静止画</summary>
        public const int SFK_IMAGE_STANDARD = 2;
        /// <summary>ファイルの種類:カメラ</summary>
        public const int SFK_IMAGE_CAMERA = 3;
        /// <summary>ファイルの種類:登録画像</summary>
        public const int SFK_IMAGE_REGISTERED = 4;
        /// <summary>リストビューの先頭表示項目のインデックス</summary>
        const int LVM_GETTOPINDEX = 0x1027;      //リストビューの先頭表示項目のインデックスを取得するためのwindows APIの定数

        #region 内部変数
        /// <summary>選択可能フォルダ情報</summary>
        string[] supportfolders;
        /// <summary>ファイル情報</summary>
        string[] filter;
        /// <summary>コピーフォルダ名</summary>
        string[] copyItems;
        /// <summary>コピー時のアイテム区分</summary>
        int[] copyType;
        /// <summary>コントロールイベントの抑止</summary>
        bool stopevent = false;
        /// <summary>表示モード</summary>
        bool mode_open = false;
        /// <summary>機能の選択:true->USB有効</summary>
        bool isUSBMemory = true;
        /// <summary>機能の選択:true->LocalPC有効</summary>
        bool isLocalPC = true;
        /// <summary>機能の選択:true->MemoryCard有効</summary>
        bool isMemFolder = true;
        /// <summary>機能の選択:true->画像フォルダ有効</summary>
        bool isImage = true;
        /// <summary>起動時サムネール表示用変数のイメージ番号</summary>
        int currentImageNo = 0;
        /// <summary>起動時サムネール表示用変数のイメージ枚数</summary>
        int PreviewImageCount;
        /// <summary>サムネール表示の有効/無効</summary>
        bool preview_enabled = false;
        /// <summary>起動時サムネール表示用変数の画像ファイル名</summary>
        string PreviewFileName;
        /// <summary>ダイアログで選択されたディレクトリの名称</summary>
        string selectedFolderQuickAccess = "";
        /// <summary>ダイアログの初期表示ディレクトリの名称</summary>
        string selectedFolder = "";
        /// <summary>ダイアログで選択されたファイルの名称</summary>
        string selectedFile = "";
        /// <summary>ダイアログのルートディレクトリ</summary>
        string rootFolder = ".\\";
        /// <summary>ダイアログの操作対象ディレクトリ</summary>
        string copyPath = "";
        /// <summary>ダイアログ表示ファイルの昇順／降順を設定</summary>
        bool sort_order = true;
        /// <summary>QuickAccess項目の有効/無効</summary>
        bool showQuickAccess = true;
        /// <summary>機能の選択:true->動画有効</summary>
        bool showLoggingImage = false;
        /// <summary>機能の選択:true->静止画有効</summary>
        bool showStandardImage = false;
        /// <summary>機能の選択:true->登録画像有効</summary>
        bool showRegisteredImage = false;
        /// <summary>ダイアログで選択されたファイル種別番号</summary>
        int selectedFileKind = SFK_IMAGE_FILE;
        /// <summary>ダイアログで選択されたファイルのindex値</summary>
        int selectedFileIndex = -1;
        /// <summary>ダイアログで選択された画像番号</summary>
        int selectedImageNo = 0;
        /// <summary>Control __Nameソートの昇順／降順を設定用変数</summary>
        ColHeader colName = null;
        /// <summary>Control __Sizeソートの昇順／降順を設定用変数</summary>
        ColHeader colSize = null;
        /// <summary>Control __Dateソートの昇順／降順を設定用変数</summary>
        ColHeader colDate = null;
        /// <summary>Control __Typeソートの昇順／降順を設定用変数</summary>
        ColHeader colType = null;
        /// <summary>親コントロール用オブジェクト変数</summary>
        Control owner_control = null;
        /// <summary>親コントロールが呼び出すドライブのスタートドライブレター</summary>
        char minDriveLetter = '\0';
        #endregion

        /// <summary>
        /// コンストラクタ
        /// </summary>
        public FileExplorer()
        {
            // InitializeComponent has to run first, because listFile and every other control used
            // below are created there.
            InitializeComponent();
            // The headers are added in the order name, size, type, date, and that order is relied
            // on: compare parses column 1 as a number, and menuDetails_Click and RefreshListView
            // stretch column 3. The header texts shown here are replaced with localized text in
            // OnLoad, and ExecSort flips each header's ascending field.
            colName = new ColHeader("名前", 195, HorizontalAlignment.Left, true);
            colSize = new ColHeader("サイズ (KB)", 73, HorizontalAlignment.Left, true);
            colType = new ColHeader("種類", 95, HorizontalAlignment.Left, true);
            colDate = new ColHeader("更新日時", 134, HorizontalAlignment.Left, true);
            listFile.Columns.Add(colName);
            listFile.Columns.Add(colSize);
            listFile.Columns.Add(colType);
            listFile.Columns.Add(colDate);
            // There are 32 pattern slots. The Filter setter writes the n-th pattern of its input
            // into slot n, and callers index the array with the combo box's SelectedIndex.
            filter = new string[32];
            // Until a filter is given, the all-files entry the Filter setter falls back on.
            Filter = "";
            // The combo box holds the single all-files entry at this point, so index 0 selects it.
            // That raises cmbType_SelectedIndexChanged, and RefreshListView returns early because
            // the tree has no selected node yet.
            FilterIndex = 0;
            // Paste stays unavailable until btnCopy_Click has captured at least one item.
            btnPaste.Enabled = false;
        }

        #region 公開プロパティ
        /// <summary>
        /// コントロールを直接使用した時のオブジェクトを格納するプロパティ
        /// </summary>
        public Control OwnerControl
        {
            // When this holds a FileDialog, btnOK_Click writes the chosen folder plus file name
            // into its FileName and calls its OnValueChanged. Other controls are stored here but
            // not read in this class.
            get { return owner_control; }
            set { owner_control = value; }
        }

        /// <summary>
        /// 保存になるか保存でないかの判定
        /// </summary>
        public bool ModeOpen
        {
            get { return mode_open; }
            set
            {
                // In open mode the file name can only come from clicking a list item. For the same
                // mode, RefreshListView clears the field on every relisting, and btnOK_Click skips
                // the default extension but checks that the file or folder exists.
                mode_open = value;
                skFile.ReadOnly = mode_open;
            }
        }

        /// <summary>
        /// 選択可能フォルダ情報
        /// </summary>
        public string[] ExSupportFolder
        {
            // Each entry is either "code" or "code|label". MakeTreeView adds a node for every root
            // subfolder whose name contains code, ignoring case. If none matches, it adds a node
            // for code itself when that is an existing directory. label, when given, becomes the
            // node text.
            get { return supportfolders; }
            set { supportfolders = value; }
        }

        /// <summary>
        /// IsMem のプロパティ
        /// </summary>
        public bool IsMem
        {
            // Read only by MakeTreeView. When set, a root subfolder whose name contains "_mem"
            // gets a tree node, so a change made after the dialog has loaded applies at the next
            // tree rebuild.
            get { return isMemFolder; }
            set { isMemFolder = value; }
        }

        /// <summary>
        /// IsImage のプロパティ
        /// </summary>
        public bool IsImage
        {
            // When set, MakeTreeView adds a tree node for each root subfolder whose name contains
            // "image", ignoring case.
            get { return isImage; }
            set { isImage = value; }
        }

        /// <summary>
        /// IsUSBMemory のプロパティ
        /// </summary>
        public bool IsUSBMemory
        {
            // When set, root subfolders containing "USBDisk" are added. One named exactly
            // "USBDisk" gets the tag "<USBDisk>", so RefreshListView lists it through its
            // quick-access branch.
            get { return isUSBMemory; }
            set { isUSBMemory = value; }
        }

        /// <summary>
        /// IsLocalPC のプロパティ
        /// </summary>
        public bool IsLocalPC
        {
            // When set, root subfolders whose names contain "localpc" are added to the tree.
            get { return isLocalPC; }
            set { isLocalPC = value; }
        }

        /// <summary>
        /// 動画保存の有効/無効
        /// </summary>
        public bool ShowLoggingImage
        {
            // This and the next two image-store flags matter only when both ModeOpen and
            // PreviewEnabled are true. Each one then adds a top-level pseudo node whose tag
            // GetCurrentFileKind maps to an SFK_IMAGE_* kind.
            get { return showLoggingImage; }
            set { showLoggingImage = value; }
        }

        /// <summary>
        /// 静止画保存の有効/無効
        /// </summary>
        public bool ShowStandardImage
        {
            get { return showStandardImage; }
            set { showStandardImage = value; }
        }

        /// <summary>
        /// 登録画像の有効/無効
        /// </summary>
        public bool ShowRegisteredImage
        {
            get { return showRegisteredImage; }
            set { showRegisteredImage = value; }
        }

        /// <summary>
        /// QuickAccess項目の有効/無効
        /// </summary>
        public bool ShowQuickAccess
        {
            // When set, MakeTreeView puts a "*QuickAccess" root first and fills it with one child
            // per entry in the QuickAccess settings section.
            get { return showQuickAccess; }
            set { showQuickAccess = value; }
        }

        /// <summary>
        /// ファイルの種類を設定するプロパティ
        /// </summary>
        public string Filter
        {
            // The value alternates label and pattern, split on '|'. For
            // "Image|*.bmp;*.jpg|All|*.*", the combo box shows "Image" and "All", filter[0] is
            // "*.bmp;*.jpg" and filter[1] is "*.*". The property has no getter.
            set
            {
                string[] filterParts;
                int j = 0;
                filterParts = value.Split('|');
                // An odd number of parts, which includes an empty string (it splits into one
                // part), replaces the whole list with a localized all-files label paired with
                // "*.*".
                if (filterParts.Length % 2 != 0)
                {
                    filterParts = new string[2];
                    filterParts[0] = ControlBase.GetControlText("FILEEX_ALLFILE");
                    filterParts[1] = "*.*";
                }
                cmbType.Items.Clear();
                for (int i = 0; i < filterParts.Length; i += 2)
                    cmbType.Items.Add(filterParts[i]);
                // Only slots 0 to n-1 are written, where n is the number of combo entries, and
                // only those indexes are ever read through SelectedIndex.
                this.filter.Initialize();
                for (int i = 1; i < filterParts.Length; i += 2)
                {
                    this.filter[j] = filterParts[i];
                    j++;
                }
            }
        }

        /// <summary>
        /// ファイルの種類のインデックス
        /// </summary>
        public int FilterIndex
        {
            // Returns -1 when nothing is selected. btnOK_Click, btnDelete_Click and
            // RefreshListView all use this value as an index into filter.
            get { return cmbType.SelectedIndex; }
            set
            {
                // An index outside the entries throws in the combo box. The exception is
                // swallowed, so the previous selection stays.
                try
                {
                    cmbType.SelectedIndex = value;
                }
                catch
                {
                }
            }
        }

        /// <summary>
        /// 表示ファイルのパス
        /// </summary>
        public string RootFolder
        {
            // The default is ".\\". MakeTreeView puts this prefix in front of each root subfolder
            // name and strips it from selectedFolder when it looks for the initial node.
            get { return rootFolder; }
            set { rootFolder = value; }
        }

        /// <summary>
        /// ダイアログに表示するディレクトリ名
        /// </summary>
        public string SelectedFolder
        {
            get { return selectedFolder; }
            set
            {
                // Trailing backslashes are stripped one by one. "D:\\data\\\\" becomes "D:\\data"
                // and "E:\\" becomes "E:". SelectNode turns a two-character drive segment such as
                // "E:" back into a drive node name through AddYenMark.
                string old = value;
                while (old.Length > 0 && old.Substring(old.Length - 1, 1) == "\\")
                    old = old.Substring(0, old.Length - 1);
                selectedFolder = old;
            }
        }

        /// <summary>
        /// ダイアログに表示するクイックアクセス名
        /// </summary>
        public string SelectedFolderQuickAccess
        {
            // There is no setter. The value is recomputed by GetQuickAccessPath whenever the
            // selected tree node changes, and btnOK_Click hands it to a FileDialog owner that
            // shows quick-access paths.
            get { return selectedFolderQuickAccess; }
        }

        /// <summary>
        /// ダイアログで選択されたファイル名
        /// </summary>
        public string SelectedFile
        {
            // A value set before showing goes into the file-name field in OnLoad, and the list
            // item with the same text is selected. After OK it holds only the entered name,
            // without the folder.
            get { return selectedFile; }
            set { selectedFile = value; }
        }

        /// <summary>
        /// ダイアログで選択されたファイルの種類
        /// </summary>
        public int SelectedFileKind
        {
            // Set on OK by GetCurrentFileKind from the selected tree node's tag: one of the
            // SFK_IMAGE_* constants.
            get { return selectedFileKind; }
            set { selectedFileKind = value; }
        }

        /// <summary>
        /// ダイアログで選択されたファイルのインデックス
        /// </summary>
        public int SelectedFileIndex
        {
            // -1 when the selected item carries no LOG_, STD_ or REG_ number. For the logging and
            // standard kinds, btnOK_Click refuses to close with -1.
            get { return selectedFileIndex; }
            set { selectedFileIndex = value; }
        }

        /// <summary>
        /// ダイアログで選択された画像を表示する場合の番号
        /// </summary>
        public int SelectedImageNo
        {
            // Copied from currentImageNo on OK, so it holds the preview frame being shown when OK
            // was pressed, counted from 0.
            get { return selectedImageNo; }
            set { selectedImageNo = value; }
        }

        /// <summary>
        /// サムネール表示の有効/無効
        /// </summary>
        public bool PreviewEnabled
        {
            // Decides in OnLoad whether the thumbnail, counter and previous/next controls are
            // shown. It is also passed to every GetFileList call, and together with ModeOpen it
            // enables the image-store nodes.
            get { return preview_enabled; }
            set { preview_enabled = value; }
        }

        /// <summary>
        /// Treeview表示ドライブ開示ドライブレター
        /// </summary>
        [System.ComponentModel.DefaultValue('\0')]
        public char MinimumDriveLetter
        {
            // '\0' means the default: drives from 'E' up, or from 'D' when ControlBase.isPC() is
            // true. Drive letters below the minimum are left out of the tree.
            get { return minDriveLetter; }
            set { this.minDriveLetter = value; }
        }

        #endregion

        #region FileExplorerフォームのイベント処理
        /// <summary>
        /// ファイル選択画面の表示
        /// </summary>
        /// <param name="e">e</param>
        protected override void OnLoad(EventArgs e)
        {
            // The text-data handle is closed either right after the texts are read or in the
            // OutOfMemoryException handler, so it is released on both paths.
            IntPtr lpData = IntPtr.Zero;
            base.OnLoad(e);
            try
            {
                lpData = OpenTextData("FZ_CustomControl", 0);
                colName.Text = GetText(lpData, "FILEEX_NAME");
                colSize.Text = GetText(lpData, "FILEEX_SIZE");
                colType.Text = GetText(lpData, "FILEEX_TYPE");
                colDate.Text = GetText(lpData, "FILEEX_DATE");
                lblFile.Text = GetText(lpData, "FILEEX_FILENAME") + " : ";
                lblType.Text = GetText(lpData, "FILEEX_TYPE") + " : ";
                skFile.Caption = GetText(lpData, "FILEEX_FILENAME") + " : ";
                btnCancel.Text = GetText(lpData, "CANCEL");
                btnOK.Text = GetText(lpData, "OK");
                btnLast.Text = GetText(lpData, "FILEEX_LAST");
                btnNext.Text = GetText(lpData, "FILEEX_NEXT");
                CloseTextData(lpData);

                // These start disabled. RefreshNodeInfo enables OK once a usable node is selected,
                // and SetThumbNailImage enables previous/next when a preview has more than one
                // image.
                this.btnOK.Enabled = false;
                this.btnLast.Enabled = false;
                this.btnNext.Enabled = false;

                // With preview on, the tree is cut to 200 pixels high to leave room for the
                // 240x180 picture below it. Without preview, the tree takes 417 pixels and the
                // preview controls are hidden.
                if (PreviewEnabled == true)
                {
                    this.lblImageCount.Visible = true;
                    this.lblLocateInfo.Visible = true;
                    this.picImage.Visible = true;
                    this.btnLast.Visible = true;
                    this.btnNext.Visible = true;
                    this.treeFolder.Size = new Size(240, 200);
                }
                else
                {
                    this.lblImageCount.Visible = false;
                    this.lblLocateInfo.Visible = false;
                    this.picImage.Visible = false;
                    this.btnLast.Visible = false;
                    this.btnNext.Visible = false;
                    this.treeFolder.Size = new Size(240, 417);
                }
                this.FormBorderStyle = FormBorderStyle.FixedSingle;
                this.cmbType.DropDownStyle = ComboBoxStyle.DropDownList;
                treeFolder.Focus();

                Type treeType;
                //TreeViewNodeSorterを持たない環境もあるためリフレクションで設定する
                try
                {
                    treeType = typeof(TreeView);
                    // NodeSorter orders nodes by text, except root nodes and quick-access
                    // children, which it treats as equal. If the property can't be set, the
                    // exception is ignored and the tree keeps insertion order.
                    treeType.InvokeMember("TreeViewNodeSorter", System.Reflection.BindingFlags.SetProperty, null, treeFolder, new object[] { new NodeSorter() });
                    treeType.InvokeMember("Sorted", System.Reflection.BindingFlags.SetProperty, null, treeFolder, new object[] { true });
                }
                catch
                {
                }
                // This builds the tree and selects the initial node. It has to come before
                // RefreshListView, which returns without listing anything when no node is
                // selected.
                MakeTreeViewWrap();

                RefreshListView();
                RefreshNodeInfo();

                // RefreshListView has just cleared the field in open mode, so a preset file name
                // is restored here, after the listing.
                if (selectedFile != "")
                    skFile.TextString = selectedFile;

                //フォーカスがない時も選択状態を表示する
                int style = NativeMethods.GetWindowLong(listFile.Handle, -16);
                style |= 8;
                NativeMethods.SetWindowLong(this.listFile.Handle, -16, style);
                // The first list item whose text equals the file name is focused, selected and
                // scrolled into view. This raises SelectedIndexChanged, which enables the item
                // buttons and refreshes the preview.
                foreach (ListViewItem li in listFile.Items)
                {
                    if (li.Text == skFile.TextString)
                    {
                        listFile.Focus();
                        li.Focused = true;
                        li.Selected = true;
                        listFile.EnsureVisible(li.Index);
                        break;
                    }

                }

            }
            catch (OutOfMemoryException ex)
            {
                // Only OutOfMemoryException is handled. The text handle is released if it is still
                // open, the shared out-of-memory report runs and the dialog closes. Any failure
                // during that cleanup is ignored.
                try
                {
                    if (lpData != IntPtr.Zero)
                    {
                        CloseTextData(lpData);
                        lpData = IntPtr.Zero;
                    }
                    SharedClass.ExceptionOutOfMemory(ex, true);
                    Close();
                }
                catch (Exception)
                {
                }
            }
        }
        #endregion

        #region ボタン処理

        /// <summary>
        /// OKボタンの押下処理
        /// </summary>
        /// <param name="sender">sender</param>
        /// <param name="e">e</param>
        void btnOK_Click(object sender, EventArgs e)
        {
            // The click is handled only when the SharedClass check on the event args passes.
            if (!SharedClass.verifyMouseButtons(e, MouseButtons.Left)) return;
            // An empty name, a name containing any of \ " / ? * < > | :, or one whose base name is
            // only spaces all show the same file-name error and leave the dialog open.
            if (skFile.TextString.Length == 0)
            {
                MessageDialog.Show(ControlBase.GetControlText("FILEEX_FILENAMEERR"), ControlBase.GetControlText("MBOX_ERROR"));
                return;
            }

            foreach (char c in "\\\"/?*<>|:".ToCharArray())
            {
                //ファイル名に禁止文字がないかチェック
                if (skFile.TextString.IndexOf(c) > -1)
                {
                    MessageDialog.Show(ControlBase.GetControlText("FILEEX_FILENAMEERR"), ControlBase.GetControlText("MBOX_ERROR"));
                    return;
                }
            }
            #region 拡張子を指定可のファイルダイアログの場合は拡張子を補完する

            string[] exts;
            //ローカルファイルシステムの場合は、デフォルトの拡張子を補完する
            bool isAdd = true;
            int pattern_exist = 0;
            // The current filter pattern is lower-cased and split on '.', ';' and space. "*.bmp"
            // gives ["*","bmp"]: one real extension, so in save mode "abc" becomes "abc.bmp".
            // "*.*" gives ["*","*"], which has no real extension, so nothing is added.
            // "*.bmp;*.jpg" gives five parts, more than two, so nothing is added either.
            exts = filter[this.FilterIndex].ToLower().Split(".; ".ToCharArray());
            foreach (string ext in exts)
            {
                if (ext == "*")
                    continue;

                pattern_exist++;

                // The name already has one of the filter's extensions only if its file type
                // matches and at least one character comes before the dot. The length test is
                // 6-3-1 > 0 for "ab.bmp".
                if (FileControl.GetFileType(skFile.TextString).ToLower() == ext && skFile.TextString.Length - ext.Length - 1 > 0)
                    isAdd = false;
            }
            if (exts.Length <= 2)
            {
                if (isAdd && pattern_exist > 0 && !this.mode_open)
                {
                    //デフォルトの拡張子を補完する
                    skFile.TextString = skFile.TextString + "." + exts[exts.Length - 1];
                }
            }
            #endregion

            // The space-only test looks at the part before the last dot, so "   .bmp" is rejected.
            // A name whose only dot is at position 0 is tested as a whole.
            int index = skFile.TextString.LastIndexOf('.');
            if (index > 0)
            {
                //拡張子付きの場合
                if (FileControl.isSpaceOnly(skFile.TextString.Substring(0, index)))
                {
                    //スペースのみのファイル名はエラーにする
                    MessageDialog.Show(ControlBase.GetControlText("FILEEX_FILENAMEERR"), ControlBase.GetControlText("MBOX_ERROR"));
                    return;
                }
            }
            else
            {
                //拡張子なし
                if (FileControl.isSpaceOnly(skFile.TextString))
                {
                    //スペースのみのファイル名はエラーにする
                    MessageDialog.Show(ControlBase.GetControlText("FILEEX_FILENAMEERR"), ControlBase.GetControlText("MBOX_ERROR"));
                    return;
                }
            }

            //選択されたファイル情報を保管
            selectedFile = skFile.TextString;
            selectedFileKind = GetCurrentFileKind();
            selectedFileIndex = GetCurrentFileIndex();
            selectedImageNo = currentImageNo;

            //ファイル保存または読込は同一パスのファイルを使用しているので、専用インデックスを使用する
            if (selectedFileKind == SFK_IMAGE_LOGGING || selectedFileKind == SFK_IMAGE_STANDARD)
            {
                // When the list selection carries no number, for example because the name was
                // typed, the list is searched for an item whose text equals the name, and that
                // item's number is used. No such item means an error.
                if (selectedFileIndex < 0)
                {
                    selectedFileIndex = GetCurrentFileIndex(skFile.TextString);
                    if (selectedFileIndex < 0)
                    {
                        MessageDialog.Show(ControlBase.GetControlText("FILEEX_FILENAMEERR"), ControlBase.GetControlText("MBOX_ERROR"));
                        return;
                    }
                }
            }

            //フォルダ or ファイルが存在するかチェック
            if (selectedFileKind == SFK_IMAGE_REGISTERED && mode_open)
            {
                //選択肢モードの場合はディレクトリ指定なのでディレクトリをチェック
                if (Path.GetExtension(skFile.TextString).ToUpper() == ".BFZ" || Path.GetExtension(skFile.TextString).ToUpper() == ".JFZ")
                {
                    // The existence helpers return 0 when nothing is found. Names ending in .BFZ
                    // or .JFZ, in any case, are checked as directories, and all others as files,
                    // under the registered-image path.
                    if (FormBaseApi.IsExistDirectory(Path.Combine(SharedClass.GetRegisteredImagePath(), skFile.TextString)) == 0)
                    {
                        MessageDialog.Show(ControlBase.GetControlText("FILEEX_FILENAMEERR"), ControlBase.GetControlText("MBOX_ERROR"));
                        return;
                    }
                }
                else
                {
                    if (FormBaseApi.IsExistFile(Path.Combine(SharedClass.GetRegisteredImagePath(), skFile.TextString)) == 0)
                    {
                        MessageDialog.Show(ControlBase.GetControlText("FILEEX_FILENAMEERR"), ControlBase.GetControlText("MBOX_ERROR"));
                        return;
                    }
                }
            }

            // Plain files in open mode are checked under the selected node's tag, converted to a
            // local absolute path, with the same directory-or-file rule for .BFZ and .JFZ names.
            if (selectedFileKind == SFK_IMAGE_FILE && mode_open)
            {
                //選択肢モードの場合はディレクトリ指定なのでディレクトリをチェック
                string AbsolutePath = FileControl.GetAbsolutePathLocal(treeFolder.SelectedNode.Tag.ToString());
                if (Path.GetExtension(skFile.TextString).ToUpper() == ".BFZ" || Path.GetExtension(skFile.TextString).ToUpper() == ".JFZ")
                {
                    if (FormBaseApi.IsExistDirectory(Path.Combine(AbsolutePath, skFile.TextString)) == 0)
                    {
                        MessageDialog.Show(ControlBase.GetControlText("FILEEX_FILENAMEERR"), ControlBase.GetControlText("MBOX_ERROR"));
                        return;
                    }
                }
                else
                {
                    if (FormBaseApi.IsExistFile(Path.Combine(AbsolutePath, skFile.TextString)) == 0)
                    {
                        MessageDialog.Show(ControlBase.GetControlText("FILEEX_FILENAMEERR"), ControlBase.GetControlText("MBOX_ERROR"));
                        return;
                    }
                }
            }



            // A FileDialog owner receives the physical folder or the quick-access folder,
            // depending on its PathTypesToDisplay, joined to the file name through AddYenMark. Its
            // value-changed notification is raised before this dialog closes.
            if (this.owner_control is FileDialog)
            {
                FileDialog owner = (FileDialog)this.owner_control;
                String path = "";
                if (owner.PathTypesToDisplay == FDEX_Widget.ePathType.PhyPath)
                    //物理パス
                    path = SelectedFolder;
                else
                    //クイックアクセスパス
                    path = SelectedFolderQuickAccess;
                    
                owner.FileName = FileControl.AddYenMark(path) + selectedFile;
                owner.OnValueChanged(new EventArgs());
            }
            // DialogResult is set before Close, so a caller waiting on ShowDialog gets OK only
            // after every check above has passed.
            DialogResult = DialogResult.OK;
            Close();
        }

        /// <summary>
        /// バックボタンの押下処理
        /// </summary>
        /// <param name="sender">sender</param>
        /// <param name="e">e</param>
        void btnCancel_Click(object sender, EventArgs e)
        {
            if (!SharedClass.verifyMouseButtons(e, MouseButtons.Left)) return;
            // Nothing is written to the Selected* fields or to the owner control, so a cancel
            // leaves whatever values were set before.
            DialogResult = DialogResult.Cancel;
            Close();
        }

        /// <summary>
        /// コピーボタンの押下処理
        /// </summary>
        /// <param name="sender">sender</param>
        /// <param name="e">e</param>
        void btnCopy_Click(object sender, EventArgs e)
        {
            if (!SharedClass.verifyMouseButtons(e, MouseButtons.Left)) return;
            // The source folder is captured when the items are copied, with a trailing backslash.
            // Paste can therefore run after the user has moved to another folder, and it still
            // reads from here.
            copyPath = FileControl.GetFullPath(treeFolder.SelectedNode, rootFolder) + "\\";
            int cnt = listFile.SelectedIndices.Count;
            // With nothing selected the method returns before touching the earlier copy set, so a
            // copy made before can still be pasted.
            if (cnt < 1) return;
            if (copyItems != null)
                copyItems.Initialize();
            if (copyType != null)
                copyType.Initialize();
            // Fresh arrays sized to the selection replace the earlier copy set. Each entry pairs
            // an item's name with its list image index, which paste uses to tell folders from
            // files.
            copyItems = new String[cnt];
            copyType = new int[cnt];
            cnt = 0;
            foreach (int index in listFile.SelectedIndices)
            {
                copyItems[cnt] = listFile.Items[index].Text;
                copyType[cnt] = listFile.Items[index].ImageIndex;
                cnt++;
            }
            // Paste is enabled once at least one name has been captured.
            if (cnt > 0)
                btnPaste.Enabled = true;
            else
                btnPaste.Enabled = false;
        }

        /// <summary>
        /// ペーストボタンの押下処理
        /// </summary>
        /// <param name="sender">sender</param>
        /// <param name="e">e</param>
        void btnPaste_Click(object sender, EventArgs e)
        {
            if (!SharedClass.verifyMouseButtons(e, MouseButtons.Left)) return;
            int i;
            DialogResult dlgResult = DialogResult.None;
            int overwriteFlags = 0;

            // A single copied item starts the shared overwrite flags at NO_DISP and several items at
            // 0. overwriteFlags and dlgResult are passed by reference to every copy call, so their state
            // carries from one item to the next.
            if (copyItems.Length < 2)
            {
                overwriteFlags = OverWriteFlag.NO_DISP;
            }
            // Items are copied in selection order into the folder selected now. A false return
            // from a copy call stops the remaining items, and so does a Cancel left in dlgResult
            // after a copy call.
            for (i = 0; i < copyItems.Length; i++)
            {
                if (copyItems[i] != "")
                {
                    // Items whose list image index was 0, 12 or 15 are copied with CopyDirectory.
                    // Every other index is copied with CopyFile, and the item name is added to the
                    // target path.
                    if ((copyType[i] == 0 || copyType[i] == 12 || copyType[i] == 15))
                    {
                        if (!FileControl.CopyDirectory(copyPath + copyItems[i], FileControl.GetFullPath(treeFolder.SelectedNode, rootFolder) + "\\", true, ref overwriteFlags, ref dlgResult))
                            break;
                    }
                    else
                    {
                        if (!FileControl.CopyFile(copyPath + copyItems[i], FileControl.GetFullPath(treeFolder.SelectedNode, rootFolder) + "\\" + copyItems[i], true, ref overwriteFlags, ref dlgResult))
                            break;
                    }
                }
                if (dlgResult == DialogResult.Cancel)
                    break;
            }
            // The selected node is reloaded so pasted folders show up in the tree, then the list
            // and the preview are refreshed.
            RefreshNode();
            RefreshListView();
            RefreshFileInfo();
        }

        /// <summary>
        /// 現在のフォルダをルートフォルダにする
        /// </summary>
        private void SelectCurrentFolder()
        {
            // Selects the first top-level node and recomputes both path forms from it. With an
            // empty tree it leaves the selection and both paths unchanged.
            if (treeFolder.Nodes.Count > 0)
            {
                treeFolder.SelectedNode = treeFolder.Nodes[0];
                selectedFolder = FileControl.GetFullPath(treeFolder.SelectedNode, rootFolder);
                selectedFolderQuickAccess = FileControl.GetQuickAccessPath(treeFolder.SelectedNode, rootFolder); ;
            }
        }

        /// <summary>
        /// 削除ボタンの押下処理
        /// </summary>
        /// <param name="sender">sender</param>
        /// <param name="e">e</param>
        void btnDelete_Click(object sender, EventArgs e)
        {
            // Every selected item is deleted from the selected folder after one confirmation. One
            // item is named in the prompt, and several are counted in it. Anything other than OK
            // leaves the files alone.
            if (!SharedClass.verifyMouseButtons(e, MouseButtons.Left)) return;
            string path;
            bool isDeleteDir = false;

            path = FileControl.GetFullPath(treeFolder.SelectedNode, rootFolder) + "\\";
            switch (listFile.SelectedIndices.Count)
            {
                case 0:
                    return;
                case 1:
                    if (MessageDialog.Show(String.Format(ControlBase.GetControlText("FILEEX_DELFILE"), listFile.Items[listFile.SelectedIndices[0]].Text), ControlBase.GetControlText("FILE_EDIT"), MessageBoxButtons.OKCancel) != DialogResult.OK)
                        return;
                    break;
                default:
                    if (MessageDialog.Show(String.Format(ControlBase.GetControlText("FILEEX_DELFILES"), listFile.SelectedIndices.Count), ControlBase.GetControlText("FILE_EDIT"), MessageBoxButtons.OKCancel) != DialogResult.OK)
                        return;
                    break;
            }
            foreach (int index in listFile.SelectedIndices)
            {
                // Items that are directories are removed with DeleteDirectory, which also marks
                // the tree for a reload.
                if (FileControl.IsDirectory(listFile.Items[index], true))
                {
                    FileControl.DeleteDirectory(path + listFile.Items[index].Text);
                    isDeleteDir = true;
                }
                else
                    FileControl.DeleteFile(path + listFile.Items[index].Text);
            }
            // The list is reloaded with the current filter before the tree reload, then
            // RefreshListView lists and sorts it again.
            if (treeFolder.SelectedNode != null)
                FileControl.GetFileList(listFile, FileControl.GetFullPath(treeFolder.SelectedNode, rootFolder), filter[cmbType.SelectedIndex], preview_enabled);
            // The tree node is reloaded only when a folder was removed, because deleted files
            // never appear in the tree.
            if (isDeleteDir)
                RefreshNode();
            RefreshListView();
        }

        /// <summary>
        /// 名称変更ボタンの押下処理
        /// </summary>
        /// <param name="sender">sender</param>
        /// <param name="e">e</param>
        void btnChangeName_Click(object sender, EventArgs e)
        {
            // Renaming works on exactly one selected item. A Keyboard dialog edits the name,
            // limited to 1 to 128 file-name characters.
            if (!SharedClass.verifyMouseButtons(e, MouseButtons.Left)) return;
            bool isDir = false;
            string old_name;
            string new_name;
            string current_folder;
            string ext = "";
            if (listFile.SelectedIndices.Count != 1)
                return;
            using (Keyboard keyboard = new Keyboard())
            {
                if (FileControl.IsDirectory(listFile.Items[listFile.SelectedIndices[0]]))
                {
                    isDir = true;
                }
                old_name = listFile.Items[listFile.SelectedIndices[0]].Text;
                keyboard.MaxLength = 128;
                keyboard.MultiLine = false;
                keyboard.ForFileName = true;
                keyboard.MinLength = 1;
                keyboard.Text = ControlBase.GetControlText("FILEEX_RENAME") + " - " + old_name;
                // For a file, only the part before the last dot is edited, and the extension is
                // added back afterwards. "report.old.txt" opens as "report.old" with ext ".txt".
                // Typing "summary" gives "summary.txt". Folders are edited whole.
                if (!isDir)
                {
                    //キーボードの入力対象をファイル名部分のみにする(拡張子を除く)
                    int index = old_name.LastIndexOf('.');
                    if (index < 0)
                    {
                        keyboard.TextString = old_name;
                        ext = "";
                    }
                    else
                    {
                        keyboard.TextString = old_name.Substring(0, index);
                        ext = old_name.Substring(index, old_name.Length - index);
                    }
                }
                else
                {
                    keyboard.TextString = old_name;
                    ext = "";
                }

                // The owner's TopMost value is read before the keyboard's owner is assigned and
                // written back right after. The same value is also passed to _ShowDialog.
                bool ownerTopmost = (Owner != null) ? Owner.TopMost : false;
                keyboard.Owner = this;
                if (Owner != null) Owner.TopMost = ownerTopmost;
                if (ControlBase._ShowDialog(keyboard, this, ownerTopmost) == DialogResult.OK)
                {
                    current_folder = FileControl.GetFullPath(treeFolder.SelectedNode, rootFolder) + "\\";
                    if (isDir)
                    {
                        new_name = keyboard.TextString;
                        // If something already exists under the new name, the rename fails with
                        // the rename error and the disk is left unchanged.
                        if (FormBaseApi.IsExistDirectory(FileControl.AddYenMark(current_folder) + new_name) != 0)
                        {
                            MessageDialog.Show(ControlBase.GetControlText("FLDEX_RENAMEERR"), ControlBase.GetControlText("FILEEX_RENAME"));
                            return;
                        }
                        if (!FileControl.ChangeDirectoryName(current_folder + old_name, new_name))
                        {
                            MessageDialog.Show(ControlBase.GetControlText("FLDEX_RENAMEERR"), ControlBase.GetControlText("FILEEX_RENAME"));
                            return;
                        }
                    }
                    else
                    {
                        new_name = keyboard.TextString + ext;
                        if (FormBaseApi.IsExistFile(FileControl.AddYenMark(current_folder) + new_name) != 0)
                        {
                            MessageDialog.Show(ControlBase.GetControlText("FILEEX_RENAMEERR"), ControlBase.GetControlText("FILEEX_RENAME"));
                            return;
                        }
                        if (!FileControl.ChangeFileName(current_folder, old_name, new_name))
                        {
                            MessageDialog.Show(ControlBase.GetControlText("FILEEX_RENAMEERR"), ControlBase.GetControlText("FILEEX_RENAME"));
                            return;
                        }
                    }
                    // The list item is updated in place only after the new path is confirmed to
                    // exist, so the selection stays. A folder rename reloads the tree node. Any
                    // successful rename disables paste, so items have to be copied again.
                    if (isDir)
                    {
                        if (FormBaseApi.IsExistDirectory(FileControl.AddYenMark(current_folder) + new_name) != 0)
                        {
                            listFile.Items[listFile.SelectedIndices[0]].Text = new_name;
                            listFile.Items[listFile.SelectedIndices[0]].Tag = FileControl.AddYenMark(current_folder) + new_name;
                            RefreshNode();
                            btnPaste.Enabled = false;
                        }
                    }
                    else
                    {
                        if (FormBaseApi.IsExistFile(FileControl.AddYenMark(current_folder) + new_name) != 0)
                        {
                            listFile.Items[listFile.SelectedIndices[0]].Text = new_name;
                            listFile.Items[listFile.SelectedIndices[0]].Tag = FileControl.AddYenMark(current_folder) + new_name;
                            skFile.TextString = new_name;
                            btnPaste.Enabled = false;
                        }
                        else if (FormBaseApi.IsExistDirectory(FileControl.AddYenMark(current_folder) + new_name) != 0)
                        {
                            listFile.Items[listFile.SelectedIndices[0]].Text = new_name;
                            listFile.Items[listFile.SelectedIndices[0]].Tag = FileControl.AddYenMark(current_folder) + new_name;
                            skFile.TextString = new_name;
                            RefreshNode();
                            btnPaste.Enabled = false;
                        }
                    }
                }
            }
        }

        /// <summary>
        /// 新規フォルダの押下処理
        /// </summary>
        /// <param name="sender">sender</param>
        /// <param name="e">e</param>
        void btnNewFolder_Click(object sender, EventArgs e)
        {
            // CreateNewDirectory returns the created folder's name through dirName. Any exception
            // ends the handler without refreshing anything.
            if (!SharedClass.verifyMouseButtons(e, MouseButtons.Left)) return;
            string dir;
            string dirName = "";
            try
            {
                dir = FileControl.GetFullPath(treeFolder.SelectedNode, rootFolder);
                FileControl.CreateNewDirectory(dir, ref dirName);
            }
            catch
            {
                return;
            }
            RefreshNode();
            RefreshListView();
            // The new folder is selected by name, every other item is deselected, and the list
            // scrolls to it. If no name matches, index stays 0 and the list scrolls to the top.
            if (listFile.Items.Count > 0)
            {
                int index = 0;
                foreach (ListViewItem li in listFile.Items)
                {
                    if (li.Text == dirName)
                    {
                        li.Selected = true;
                        index = li.Index;
                    }
                    else
                        li.Selected = false;

                }
                listFile.EnsureVisible(index);
            }
        }

        /// <summary>
        /// Largeメニューの押下処理
        /// </summary>
        /// <param name="sender">sender</param>
        /// <param name="e">e</param>
        void menuLarge_Click(object sender, EventArgs e)
        {
            if (!SharedClass.verifyMouseButtons(e, MouseButtons.Left)) return;
            // Large-icon view takes its images from the 32-pixel image list, while the other views
            // use the 16-pixel list.
            listFile.View = View.LargeIcon;
        }

        /// <summary>
        /// Smallメニューの押下処理
        /// </summary>
        /// <param name="sender">sender</param>
        /// <param name="e">e</param>
        void menuSmall_Click(object sender, EventArgs e)
        {
            if (!SharedClass.verifyMouseButtons(e, MouseButtons.Left)) return;
            // Both view changes happen inside one BeginUpdate/EndUpdate pair, so only the final
            // small-icon layout is drawn.
            listFile.BeginUpdate();
            listFile.View = View.List;
            listFile.View = View.SmallIcon;
            listFile.EndUpdate();
        }

        /// <summary>
        /// Listメニューの押下処理
        /// </summary>
        /// <param name="sender">sender</param>
        /// <param name="e">e</param>
        void menuList_Click(object sender, EventArgs e)
        {
            if (!SharedClass.verifyMouseButtons(e, MouseButtons.Left)) return;
            // Switches the file list to the plain List view.
            listFile.View = View.List;
        }

        /// <summary>
        /// Detailsメニューの押下処理
        /// </summary>
        /// <param name="sender">sender</param>
        /// <param name="e">e</param>
        void menuDetails_Click(object sender, EventArgs e)
        {
            if (!SharedClass.verifyMouseButtons(e, MouseButtons.Left)) return;
            listFile.View = View.Details;
            // A width of -2 makes the last column fill the rest of the list's width.
            listFile.Columns[3].Width = -2;
        }

        #endregion

        #region treeFolderコントロールの処理

        /// <summary>
        /// TreeViewのフォルダの構成
        /// </summary>
        void MakeTreeViewWrap()
        {
            // Redrawing is suspended while the tree is rebuilt. Exceptions from MakeTreeView are
            // dropped, and EndUpdate still runs in finally. Whatever node ends up selected is
            // scrolled into view.
            treeFolder.BeginUpdate();
            try
            {
                MakeTreeView();
            }
            catch
            {
            }
            finally
            {
                treeFolder.EndUpdate();
            }
            if (treeFolder.SelectedNode != null)
                treeFolder.SelectedNode.EnsureVisible();
        }

        /// <summary>
        /// TreeViewのフォルダの構成
        /// </summary>
        void MakeTreeView()
        {
            // Set only when the drive list is empty. Then the root folder named exactly "Network"
            // is added, and only if it has subfolders.
            bool net_make = false;      //ネットワーク作成フラグ
            // stopevent stays set while nodes are added and selected, so AfterSelect and
            // BeforeExpand don't load folders or refresh the list part way through the build.
            stopevent = true;

            treeFolder.Nodes.Clear();

            this.Cursor = Cursors.WaitCursor;
            this.Refresh();

            string[] drv = null;
            FZ_FormBase.FZ_FormBase.GetDriveList(ref drv);

            this.Cursor = Cursors.Default;
            // An empty drive list leaves net_make set, and the drive loop at the end is skipped.
            if (drv.Length == 0)
                net_make = true;

            string[] root = null;
            try
            {
                // The root folder's entries are listed and sorted with quicksort, descending
                // because mode is true. If listing fails, stopevent is cleared and the tree is
                // left empty.
                FZ_FormBase.FZ_FormBase.GetFileList(FileControl.AddYenMark(rootFolder) + "*", 0x0002, ref root);
                quicksort(ref root, true, 0, root.Length - 1);
            }
            catch
            {
                stopevent = false;
                return;
            }

            #region QuickAccessフォルダの追加
            if (ShowQuickAccess == true)
            {
                //まずはQuickAccessのみ生成して、あとは子ノードの再構築動作でディレクトリを生成する
                string code = ControlBase.GetControlText("QUICKACCESS_TITLE");
                // The quick-access root is tagged "*QuickAccess". Its tag is what later disables
                // the OK button, the file buttons and the type box while that root is selected.
                TreeNode quick = MakeExFolderNode(code, "*QuickAccess");
                if (quick != null)
                {
                    if (!FileControl.isExistNode(treeFolder.Nodes, quick.Text))
                    {
                        quick.ImageIndex = FolderIconImage.LNKFLD_CLOSE;
                        quick.SelectedImageIndex = FolderIconImage.LNKFLD_OPEN;
                        treeFolder.Nodes.Add(quick);
                    }
                }

                //QuickAccess設定の各フォルダを子ノードとして追加する
                List<KeyValuePair<string, string>> dlist = FileControl.GetSectionData("QuickAccess");
                // Each settings entry maps a key to comma-separated text. The first field has to
                // be non-empty, and the rest are joined back with commas and localized to form the
                // label. Key "Logs" with value "x,Log files" gives the text "Log files(Logs)" and
                // the tag "<Logs>".
                foreach (KeyValuePair<string, string> kv in dlist)
                {
                    string[] names = kv.Value.Split(new char[] { ',' });
                    if (string.IsNullOrEmpty(names[0])) continue;

                    string path = string.Join(",", names, 1, names.Length - 1);
                    path = FZ_FormBase.FZ_FormBase.GetLanguageString(path);
                    code = string.Format("{0}({1})", path, kv.Key);

                    TreeNode child_quick = MakeExFolderNode(code, string.Format("<{0}>", kv.Key));
                    if (child_quick != null)
                    {
                        if (!FileControl.isExistNode(quick.Nodes, child_quick.Text))
                        {
                            _GetFolder(ref child_quick, true);
                            child_quick.ImageIndex = FolderIconImage.LNKFLD_CLOSE;
                            child_quick.SelectedImageIndex = FolderIconImage.LNKFLD_OPEN;
                            quick.Nodes.Add(child_quick);
                        }
                    }
                }
            }
            #endregion

            // Image-store pseudo nodes appear only when a file is being opened with preview. Their
            // "*" tags make RefreshListView fill the list through GetFileListEx, not from a
            // folder.
            if (mode_open && PreviewEnabled)
            {
                if (ShowLoggingImage)
                {
                    TreeNode logging = MakeExFolderNode(ControlBase.GetControlText("STDIMG_SaveLogging"), "*LoggingImage");
                    if (logging != null)
                    {
                        if (!FileControl.isExistNode(treeFolder.Nodes, logging.Text))
                        {
                            logging.ImageIndex = FolderIconImage.IMGFLD_CLOSE;
                            logging.SelectedImageIndex = FolderIconImage.IMGFLD_OPEN;
                            treeFolder.Nodes.Add(logging);
                        }
                    }
                }
                if (ShowStandardImage)
                {
                    TreeNode standard = MakeExFolderNode(ControlBase.GetControlText("STDIMG_SaveStandard"), "*StandardImage");
                    if (standard != null)
                    {
                        if (!FileControl.isExistNode(treeFolder.Nodes, standard.Text))
                        {
                            standard.ImageIndex = FolderIconImage.IMGFLD_CLOSE;
                            standard.SelectedImageIndex = FolderIconImage.IMGFLD_OPEN;
                            treeFolder.Nodes.Add(standard);
                        }
                    }
                }
                if (ShowRegisteredImage)
                {
                    TreeNode registered = MakeExFolderNode(ControlBase.GetControlText("STDIMG_SaveRegistered"), "*RegisteredImage");
                    if (registered != null)
                    {
                        if (!FileControl.isExistNode(treeFolder.Nodes, registered.Text))
                        {
                            registered.ImageIndex = FolderIconImage.IMGFLD_CLOSE;
                            registered.SelectedImageIndex = FolderIconImage.IMGFLD_OPEN;
                            treeFolder.Nodes.Add(registered);
                        }
                    }
                }
            }

            //ルートフォルダ内の各フォルダから表示対象のフォルダを追加する
            foreach (string file in root)
            {
                string name = "";
                int size = 0;
                string date = "";
                // Every root entry is tested against each rule below in turn. One folder can match
                // several rules. isExistNode skips any node whose text is already at the top
                // level, so the first rule to match decides the node.
                FileControl.SplitFileInfo(file, ref name, ref size, ref date);
                string FolderName = rootFolder + name;
                if (supportfolders != null)
                {
                    //ExSupportFolderで指定されたフォルダを表示する
                    for (int i = 0; i < supportfolders.Length; i++)
                    {
                        string code_str;
                        string path_str;
                        // The split happens only when '|' appears after the first character. An
                        // entry such as "usb|USB Memory" uses "usb" to match names and "USB
                        // Memory" as the node text.
                        if (supportfolders[i].IndexOf('|') > 0)
                        {
                            string[] items = supportfolders[i].Split(new char[] { '|' });
                            code_str = items[0];
                            path_str = items[1];
                        }
                        else
                        {
                            code_str = supportfolders[i];
                            path_str = "";
                        }
                        // Matching is a case-insensitive substring test. An empty code matches
                        // every root folder.
                        if (isContain(name, code_str))
                        {
                            TreeNode support;
                            if (string.IsNullOrEmpty(path_str))
                                support = MakeFolderNode(FolderName);
                            else
                                support = MakeExFolderNode(path_str, FolderName);

                            //重複チェック
                            if (support != null)
                            {
                                if (!FileControl.isExistNode(treeFolder.Nodes, support.Text))
                                {
                                    // RAMDisk and USBDisk nodes are retagged to the "<name>" form
                                    // that quick-access entries use, so listings and SelectNode go
                                    // through the same key lookup for them. Their already loaded
                                    // children keep their path tags.
                                    if (name == "RAMDisk" || name == "USBDisk")
                                        support.Tag = string.Format("<{0}>", name);
                                    treeFolder.Nodes.Add(support);
                                }
                            }
                        }
                        else if (FormBaseApi.IsExistDirectory(code_str) != 0)
                        {
                            TreeNode support;
                            if (string.IsNullOrEmpty(path_str))
                                support = MakeFolderNode(code_str);
                            else
                                support = MakeExFolderNode(path_str, code_str);

                            if (support != null)
                            {
                                if (!FileControl.isExistNode(treeFolder.Nodes, support.Text))
                                {
                                    treeFolder.Nodes.Add(support);
                                }
                            }
                        }
                    }
                }

                if (IsImage)
                {
                    if (isContain(name, "image"))
                    {
                        TreeNode memory = MakeFolderNode(FolderName);
                        if (memory != null)
                        {
                            if (!FileControl.isExistNode(treeFolder.Nodes, memory.Text))
                            {
                                treeFolder.Nodes.Add(memory);
                            }
                        }
                    }
                }
                if (IsMem)
                {
                    if (isContain(name, "_mem"))
                    {
                        TreeNode memory = MakeFolderNode(FolderName);
                        if (memory != null)
                        {
                            if (!FileControl.isExistNode(treeFolder.Nodes, memory.Text))
                            {
                                treeFolder.Nodes.Add(memory);
                            }
                        }
                    }
                }
                if (isUSBMemory)
                {
                    if (isContain(name, "USBDisk"))
                    {
                        TreeNode usbmemory = MakeFolderNode(FolderName);
                        if (usbmemory != null)
                        {
                            if (!FileControl.isExistNode(treeFolder.Nodes, usbmemory.Text))
                            {
                                if (name == "USBDisk")
                                    usbmemory.Tag = string.Format("<{0}>", name);
                                treeFolder.Nodes.Add(usbmemory);
                            }
                        }
                    }
                }
                if (isLocalPC)
                {
                    if (isContain(name, "localpc"))
                    {
                        TreeNode local = MakeFolderNode(FolderName);
                        if (local != null)
                        {
                            if (!FileControl.isExistNode(treeFolder.Nodes, local.Text))
                            {
                                treeFolder.Nodes.Add(local);
                            }
                        }
                    }
                }
                if (net_make && name == "Network")
                {
                    TreeNode network = MakeFolderNode(FolderName);
                    if (network != null)
                    {
                        if (network.Nodes.Count > 0)
                        {
                            if (!FileControl.isExistNode(treeFolder.Nodes, network.Text))
                            {
                                treeFolder.Nodes.Add(network);
                            }
                        }
                    }
                    net_make = false;
                }
                // Root folders whose names contain "SDDisk" are added no matter how the feature
                // flags are set.
                if (isContain(name, "SDDisk"))
                {
                    TreeNode sd = MakeFolderNode(FolderName);
                    if (sd != null)
                    {
                        if (!FileControl.isExistNode(treeFolder.Nodes, sd.Text))
                        {
                            treeFolder.Nodes.Add(sd);
                        }
                    }
                }
            }

            if (drv.Length != 0)
            {
                char min_drive = '\0';
                // With the default '\0' and a non-PC controller, drives C, D, E and F produce
                // nodes only for E:\ and F:\. ControlBase.isPC() lowers the minimum to D.
                if (this.MinimumDriveLetter == '\0')
                { 
                    min_drive = 'E';
                    if (ControlBase.isPC())
                        min_drive = 'D';
                }
                else
                    min_drive = this.MinimumDriveLetter;

                foreach (string letter in drv)
                {
                    string dr = letter + ":\\";
                    if (dr[0] >= min_drive)
                    {
                        // Drive nodes are not scanned here. Each one gets a placeholder child
                        // tagged "dummy", which keeps the expand glyph until _GetFolder lists the
                        // real subfolders.
                        TreeNode Drive = new TreeNode(dr);
                        Drive.Tag = dr;

                        //ドライブにダミーノードを追加
                        TreeNode dummy = new TreeNode("test");
                        dummy.Tag = "dummy";
                        Drive.Nodes.Add(dummy);

                        if (Drive != null)
                        {
                            treeFolder.Nodes.Add(Drive);
                        }
                    }
                }
            }
            {
                // The initial folder is resolved against the finished tree. The path is converted
                // from quick-access form, the root prefix is removed, and it is split on
                // backslashes for SelectNode, which falls back to the first top-level node.
                if (treeFolder.Nodes.Count > 0)
                {
                    //略称の場合は、正式なパス名を保持して選択ノードを決定
                    string SelectPath = FileControl.ConvertQuickAccessPath(selectedFolder).Replace(RootFolder, "");

                    string[] folder = SelectPath.Split(new char[] { '\\' });
                    TreeNode Node = SelectNode(folder, treeFolder.Nodes);
                    treeFolder.SelectedNode = Node;

                    //選択されたノードからディレクトリを取得
                    selectedFolder = FileControl.GetFullPath(treeFolder.SelectedNode, rootFolder);
                    selectedFolderQuickAccess = FileControl.GetQuickAccessPath(treeFolder.SelectedNode, rootFolder); ;

                }
            }
            stopevent = false;
        }

        /// <summary>
        /// TreeViewのフォルダの再リフレッシュ
        /// </summary>
        void RefreshNode()
        {
            // The selected node's children are cleared and listed again, so folders added, renamed
            // or deleted on disk show up. With no node selected, the whole tree is rebuilt.
            stopevent = true;
            TreeNode node = treeFolder.SelectedNode;
            treeFolder.BeginUpdate();
            _GetFolder(ref node, true);
            treeFolder.EndUpdate();
            if (node == null)
                MakeTreeViewWrap();
            stopevent = false;
        }

        /// <summary>
        /// ボタン状態の再リフレッシュ
        /// </summary>
        void RefreshNodeInfo()
        {
            // Pseudo nodes with "*" tags disable the file-operation group and the type box. OK is
            // disabled only on the quick-access root itself, so its "<key>" children and the image
            // stores can still be confirmed.
            if (treeFolder.SelectedNode != null)
            {
                if (treeFolder.SelectedNode.Tag.ToString().StartsWith("*"))
                {
                    grpExButton.Enabled = false;
                    cmbType.Enabled = false;
                }
                else
                {
                    grpExButton.Enabled = true;
                    cmbType.Enabled = true;
                }

                if (treeFolder.SelectedNode.Tag.ToString() == "*QuickAccess")
                {
                    this.btnOK.Enabled = false;
                }
                else
                {
                    this.btnOK.Enabled = true;
                }
            }
        }

        /// <summary>
        /// ノードの部分文字列の判定
        /// </summary>
        /// <param name="str_main">比較対象の文字列</param>
        /// <param name="str_sub">比較文字列</param>
        /// <returns>false:部分文字列がない/true:部分文字列がある</returns>
        public static bool isContain(string str_main, string str_sub)
        {
            // Both strings are lower-cased and searched by substring, so isContain("MyImages",
            // "image") is true. isContain(x, "") is true for any x.
            if (str_main.ToLower().IndexOf(str_sub.ToLower()) >= 0)
                return true;
            return false;
        }
        /// <summary>
        /// ノードの指定
        /// </summary>
        /// <param name="folder">フォルダ</param>
        /// <param name="nodeclection">ノードのコレクション</param>
        /// <returns>Node</returns>
        public static TreeNode SelectNode(string[] folder, TreeNodeCollection nodeclection)
        {
            // Walks the path segments one tree level at a time, skipping empty segments. Each
            // matched node has its children loaded and is expanded before the next segment is
            // searched among them. The last matched node is returned.
            TreeNodeCollection col = nodeclection;
            TreeNode ret = null;
            bool found = false;
            if (nodeclection.Count > 0)
                ret = nodeclection[0];       //無効な場合はルートの先頭を使用
            foreach (string top in folder)
            {
                string folder_str = top;
                if (folder_str == "")
                    continue;
                if (folder_str.Length == 2 && folder_str[1] == ':')
                    folder_str = FileControl.AddYenMark(folder_str);

                foreach (TreeNode node in col)
                {
                    // A segment starting with '<' is a quick-access key. It can match a child of
                    // the "*QuickAccess" root or a top-level node tagged the same way, such as
                    // "<USBDisk>". Both comparisons ignore case.
                    if (folder_str[0] == '<')
                    {
                        //クイックアクセスの場合はキーを検索してフォルダ名の解決を行う
                        if (node.Tag.ToString() == "*QuickAccess")
                        {
                            //QuickAccess内の親を検索
                            foreach (TreeNode parent in node.Nodes)
                            {
                                if (parent.Tag.ToString().ToUpper() == folder_str.ToUpper())
                                {
                                    col = parent.Nodes;
                                    ret = parent;
                                    _GetFolder(ref ret, false);
                                    if (ret != null) ret.Expand();  //常設ディレクトリを有効化
                                    found = true;
                                    break;
                                }
                            }
                        }
                        if (node.Tag.ToString().ToUpper() == folder_str.ToUpper())
                        {
                            col = node.Nodes;
                            ret = node;
                            _GetFolder(ref ret, false);
                            if (ret != null) ret.Expand();  //常設ディレクトリを有効化
                            found = true;
                            break;
                        }
                    }
                    else
                    {
                        //第一階層目
                        if (node.Text.ToUpper() == folder_str.ToUpper())
                        {
                            col = node.Nodes;
                            ret = node;
                            _GetFolder(ref ret, false);
                            if (ret != null) ret.Expand();  //常設ディレクトリを有効化
                            found = true;
                            break;
                        }
                    }
                }
                // A segment that matches nothing at its level throws away the partial descent and
                // returns the first node of the starting collection.
                if (!found)
                {
                    //再帰の結果、無効になった場合は起点に戻る
                    ret = nodeclection[0];
                    break;
                }
                found = false;
            }

            return ret;
        }

        #endregion

        #region プレビューの処理

        /// <summary>
        /// プレビュー用文字列を更新する
        /// </summary>
        void RefreshListView()
        {
            // Every relisting clears the preview first. SetThumbNailImage(-1, "") with a count of
            // 0 shows "0 / 0" and disables both arrows, because -1 > 0 and -1 < -1 are both false.
            if (mode_open)
                skFile.TextString = "";

            PreviewFileName = "";
            PreviewImageCount = 0;
            SetThumbNailImage(-1, "");
            if (treeFolder.SelectedNode == null) return;

            // The caller's stopevent value is saved and restored, so callers that have already set
            // it keep it set. While it is set, the SelectedIndexChanged call below only disables
            // copy, delete and rename.
            bool before = stopevent;
            stopevent = true;
            listFile.BeginUpdate();
            try
            {
                View currentView = listFile.View;

                // リストビューにフォルダ内のファイルやフォルダを表示
                if (treeFolder.SelectedNode.Tag.ToString().StartsWith("*"))
                {
                    string path = treeFolder.SelectedNode.Tag.ToString();
                    FileControl.GetFileListEx(listFile, path);
                }
                else if (treeFolder.SelectedNode.Tag.ToString().StartsWith("<"))
                {
                    //クイックアクセスはTagフィールドに"<"を含む値を設定しているが、ファイルの詳細リストにはアクセスできないので
                    //ローカル名に戻すファンクションでローカルパスに変換する
                    string tag_path = treeFolder.SelectedNode.Tag.ToString();
                    FileControl.GetFileList(listFile, FileControl.GetAbsolutePathLocal(tag_path), filter[cmbType.SelectedIndex], preview_enabled);
                }
                else
                {
                    // A drive's folder ("E:\") is listed where the controller keeps it.
                    FileControl.GetFileList(listFile, FZ_FormBase.FZ_FormBase.GetAbsolutePath(FileControl.GetFullPath(treeFolder.SelectedNode, rootFolder)), filter[cmbType.SelectedIndex], preview_enabled);
                }

                //QuickAccess内のファイルは並び替えなしで直接表示する
                if (!treeFolder.SelectedNode.Tag.ToString().StartsWith("*QuickAccess"))
                {
                    // ExecSort flips ascending before sorting. Clearing it here means every
                    // relisting sorts by name with ascending true, whatever the user clicked
                    // before. The quick-access root is listed unsorted.
                    colName.ascending = false;
                    ExecSort(0);
                }
                // Outside Details view, the handler runs with the list switched to List view, and
                // the view saved in currentView is put back afterwards.
                if (listFile.View != View.Details)
                    listFile.View = View.List;
                listFile_SelectedIndexChanged(listFile, new EventArgs());
                if (listFile.View != currentView)
                    listFile.View = currentView;

                if (listFile.View == View.Details)
                {
                    listFile.Columns[3].Width = -2;
                }
            }
            catch
            {
            }
            finally
            {
                // Any exception while listing is dropped. EndUpdate and restoring stopevent run on
                // every path, so the list is never left frozen.
                listFile.EndUpdate();
                stopevent = before;
            }

        }

        /// <summary>
        /// フォルダの選択
        /// </summary>
        /// <param name="sender">sender</param>
        /// <param name="e">e</param>
        void treeFolder_AfterSelect(object sender, TreeViewEventArgs e)
        {
            // The tree's window style is updated on every selection, before the stopevent check,
            // so programmatic selections get it too.
            int style = NativeMethods.GetWindowLong(this.treeFolder.Handle, -16);
            style |= 32;
            NativeMethods.SetWindowLong(this.treeFolder.Handle, -16, style);

            // Selections made by MakeTreeView, SelectNode callers or listFile_ItemActivate happen
            // with stopevent set. Those callers refresh the paths and the list themselves.
            if (stopevent) return;
            if (treeFolder.SelectedNode != null)
            {
                stopevent = true;
                TreeNode node = treeFolder.SelectedNode;
                treeFolder.BeginUpdate();
                // renew is false here, so children load only if the node still holds its "dummy"
                // placeholder. Folders already loaded are not listed again.
                _GetFolder(ref node, false);
                treeFolder.EndUpdate();
                if (node == null)
                    MakeTreeViewWrap();

                //選択されたノードからディレクトリを取得
                selectedFolder = FileControl.GetFullPath(treeFolder.SelectedNode, rootFolder);
                selectedFolderQuickAccess = FileControl.GetQuickAccessPath(treeFolder.SelectedNode, rootFolder);

                RefreshListView();
                RefreshFileInfo();
                RefreshNodeInfo();
                stopevent = false;
            }
        }

        /// <summary>
        /// ファイルの選択
        /// </summary>
        /// <param name="sender">sender</param>
        /// <param name="e">e</param>
        void listFile_SelectedIndexChanged(object sender, EventArgs e)
        {
            // Copy, delete and rename are enabled only for a non-empty selection made while
            // stopevent is clear. Each refresh of the list therefore leaves them disabled until
            // the user selects again.
            if (stopevent)
            {
                btnCopy.Enabled = false;
                btnDelete.Enabled = false;
                btnChangeName.Enabled = false;
                return;
            }
            if (listFile.SelectedIndices.Count == 0)
            {
                btnCopy.Enabled = false;
                btnDelete.Enabled = false;
                btnChangeName.Enabled = false;
            }
            else
            {
                btnCopy.Enabled = true;
                btnDelete.Enabled = true;
                btnChangeName.Enabled = true;
            }
            RefreshFileInfo();
        }

        /// <summary>
        /// ファイル情報の再リフレッシュ
        /// </summary>
        void RefreshFileInfo()
        {
            // Acts only when exactly one item is selected and it is not a folder. The item's text
            // goes into the file-name field, and in preview mode the first image of that item is
            // loaded.
            if (listFile.SelectedIndices.Count != 1) return;
            ListViewItem li = listFile.Items[listFile.SelectedIndices[0]];
            if (!FileControl.IsDirectory(li))
            {
                skFile.TextString = li.Text;
                if (preview_enabled)
                {
                    try
                    {
                        // A "LOG_n" tag is a numbered log. Tag "LOG_3" saves log 3 to "tmp.ifz" in
                        // the working directory, and that file is previewed. The same file is
                        // overwritten each time a log is selected.
                        if (li.Tag != null && li.Tag.ToString().StartsWith("LOG_"))
                        {
                            //ログ動画の場合は一時ファイルに保存し、その1枚目を表示する
                            int logNo = int.Parse(li.Tag.ToString().Replace("LOG_", ""));
                            FZ_PanDAForm.FZ_PanDAForm.SaveImage(logNo, "tmp.ifz");
                            currentImageNo = 0;
                            PreviewFileName = "tmp.ifz";
                            PreviewImageCount = FileControl.GetImageCount(PreviewFileName);
                            //この選択画像には最初の画像を指定
                            SetThumbNailImage(currentImageNo, PreviewFileName);
                        }
                        else if (li.Tag != null && li.Tag.ToString().StartsWith("STD_"))
                        {
                            // "STD_" and "REG_" tags carry the full image file path after the
                            // prefix. For standard images, the file's directory also becomes
                            // SelectedFolder, trimmed of trailing backslashes by the setter.
                            string filePath = li.Tag.ToString().Replace("STD_", "");
                            currentImageNo = 0;
                            PreviewFileName = filePath;
                            PreviewImageCount = FileControl.GetImageCount(PreviewFileName);
                            //この選択画像には最初の画像を指定
                            SetThumbNailImage(currentImageNo, PreviewFileName);

                            //ファイルパスにフォルダパスも流しておく(静止画保存のフォルダ変更処理で必要)
                            this.SelectedFolder = Path.GetDirectoryName(filePath);
                        }
                        else if (li.Tag != null && li.Tag.ToString().StartsWith("REG_"))
                        {
                            string filePath = li.Tag.ToString().Replace("REG_", "");
                            currentImageNo = 0;
                            PreviewFileName = filePath;
                            PreviewImageCount = FileControl.GetImageCount(PreviewFileName);
                            //この選択画像には最初の画像を指定
                            SetThumbNailImage(currentImageNo, PreviewFileName);
                        }
                        else
                        {
                            // Ordinary files are previewed from the selected node's folder,
                            // converted to a local absolute path, combined with the name just
                            // placed in the file-name field.
                            currentImageNo = 0;
                            PreviewFileName = Path.Combine(FileControl.GetAbsolutePathLocal(treeFolder.SelectedNode.Tag.ToString()), skFile.TextString);
                            PreviewImageCount = FileControl.GetImageCount(PreviewFileName);
                            //この選択画像には最初の画像を指定
                            SetThumbNailImage(currentImageNo, PreviewFileName);
                        }
                    }
                    catch
                    {
                    }
                }
            }
        }
        #endregion

        #region listFileコントロールの処理

        /// <summary>
        /// フォルダ名のダブルクリック時の処理
        /// </summary>
        /// <param name="sender">sender</param>
        /// <param name="e">e</param>
        void listFile_ItemActivate(object sender, EventArgs e)
        {
            // Activating one folder item opens it. stopevent is held so the expand and the
            // selection don't trigger the tree handlers, and the paths and views are refreshed
            // explicitly afterwards. Activating a file does nothing.
            if (listFile.SelectedIndices.Count != 1)
                return;
            stopevent = true;
            ListViewItem li = listFile.Items[listFile.SelectedIndices[0]];
            if (FileControl.IsDirectory(li))
            {
                string item = li.Text;
                string[] folder = item.Split(new char[] { '\\' });
                if (treeFolder.SelectedNode != null)
                    treeFolder.SelectedNode.Expand();
                // The item text is looked up among the current node's children. If it isn't found,
                // SelectNode falls back to the first child.
                treeFolder.SelectedNode = SelectNode(folder, treeFolder.SelectedNode.Nodes);
                if (treeFolder.SelectedNode == null)
                    MakeTreeViewWrap();
                // stopevent is cleared before the refreshes. RefreshListView therefore restores it
                // as clear, and the closing SelectedIndexChanged call re-evaluates the item
                // buttons normally.
                stopevent = false;
                if (treeFolder.SelectedNode != null)
                {
                    this.selectedFolder = FileControl.GetFullPath(treeFolder.SelectedNode, rootFolder);
                    this.selectedFolderQuickAccess = FileControl.GetQuickAccessPath(treeFolder.SelectedNode, rootFolder); ;
                }
                RefreshListView();
                RefreshFileInfo();
                RefreshNodeInfo();
            }
            stopevent = false;
        }

        /// <summary>
        /// ファイルの種類を指定して表示
        /// </summary>
        /// <param name="sender">sender</param>
        /// <param name="e">e</param>
        void cmbType_SelectedIndexChanged(object sender, EventArgs e)
        {
            // A new type entry makes RefreshListView use a different filter slot. The list is
            // reloaded and re-sorted by name, and in open mode the file-name field is cleared.
            RefreshListView();
            RefreshFileInfo();
        }

        #endregion

        #region 共通処理

        /// <summary>
        /// ノードを取得し格納
        /// </summary>
        /// <param name="root">root</param>
        /// <returns>作成したノード</returns>
        internal static TreeNode MakeFolderNode(string root)
        {
            // The node text is the name FileControl.Path2Name produces, and the tag is the full
            // path. Subfolders are listed right away through a renew load, not on first expand.
            TreeNode node = new TreeNode(FileControl.Path2Name(root));
            node.Tag = root;
            _GetFolder(ref node, true);
            return node;
        }

        /// <summary>
        /// ノードを取得し格納
        /// </summary>
        /// <param name="node">node</param>
        /// <param name="renew">renew</param>
        internal static void _GetFolder(ref TreeNode node, bool renew)
        {
            // renew clears any existing children and puts in a fresh "dummy" placeholder, which
            // forces the loader below to list the folder again. Without renew, the loader runs
            // only if a placeholder is already first.
            if (node == null) return;
            if (renew)
            {
                if (node.Nodes != null)
                    node.Nodes.Clear();
                node.Nodes.Add("test");
                node.Nodes[0].Tag = "dummy";
            }
            _GetFolder(ref node);
        }

        /// <summary>
        /// ノード配下のフォルダを取得し子ノードとして格納
        /// </summary>
        /// <param name="node">node</param>
        internal static void _GetFolder(ref TreeNode node)
        {
            // A node with no children is left as it is. If the first child has a tag other than
            // "dummy", the folder counts as already loaded and nothing is read.
            if (node.Nodes.Count < 1) return;
            if (node.Nodes[0].Tag != null && node.Nodes[0].Tag.ToString() != "dummy")
                return;

            string curr;
            // Every tag form, whether plain path, "<key>" or "*" pseudo tag, goes through
            // GetAbsolutePathLocal before listing. A node without a tag is left unloaded.
            if (node.Tag != null)
                curr = FileControl.AddYenMark(FileControl.GetAbsolutePathLocal(node.Tag.ToString()));
            else
                return;

            // The placeholder is removed before listing. If the listing throws, the node keeps
            // only the children added so far, and a folder with no subfolders ends up with no
            // children and no expand glyph.
            node.Nodes.Clear();
            try
            {
                string[] filelist = null;
                FZ_FormBase.FZ_FormBase.GetFileList(curr + "*", 0x0002, ref filelist);
                // Subfolders are sorted descending by quicksort. The order on screen follows
                // NodeSorter when the tree's sorter could be set.
                quicksort(ref filelist, true, 0, filelist.Length - 1);
                bool continueFlag = true;
                long pretime = DateTime.Now.Ticks;
                foreach (string file in filelist)
                {
                    string name = "";
                    int size = 0;
                    string date = "";
                    FileControl.SplitFileInfo(file, ref name, ref size, ref date);                    // ファイル情報の分割

                    // The loop stops early once CheckContinue clears continueFlag. It is passed
                    // the tick count taken before the loop.
                    FileControl.CheckContinue(ref continueFlag, ref pretime);
                    if (!continueFlag)
                        break;

                    TreeNode child = new TreeNode(curr + name);
                    child.Tag = curr + name;
                    child.Text = name;

                    //再起的に検索して意味がないのでダミーを設定し処理を削減する
                    child.Nodes.Add("dummy");
                    child.Nodes[0].Tag = "dummy";
                    node.Nodes.Add(child);
                }

            }
            catch
            {
            }
        }

        /// <summary>
        /// ノードを取得し格納
        /// </summary>
        /// <param name="root">root</param>
        /// <param name="code">code</param>
        /// <returns>作成したノード</returns>
        internal static TreeNode MakeExFolderNode(string root, string code)
        {
            // Unlike MakeFolderNode, the display text is given directly and the tag is the code.
            // The tag can be a "*" pseudo tag, a "<key>" or a path, and subfolders are loaded from
            // it right away.
            TreeNode node = new TreeNode(root);
            node.Tag = code;
            _GetFolder(ref node, true);
            return node;
        }

        /// <summary>
        /// ツリーを折りたたむ前の処理
        /// </summary>
        /// <param name="sender">sender</param>
        /// <param name="e">e</param>
        void treeFolder_BeforeCollapse(object sender, TreeViewCancelEventArgs e)
        {
            // Drawing is suspended for the collapse and resumed in AfterCollapse. The two events
            // always fire as a pair for the same collapse.
            treeFolder.BeginUpdate();
        }

        /// <summary>
        /// ツリーを折りたたんだ後の処理
        /// </summary>
        /// <param name="sender">sender</param>
        /// <param name="e">e</param>
        void treeFolder_AfterCollapse(object sender, TreeViewEventArgs e)
        {
            treeFolder.EndUpdate();
        }

        /// <summary>
        /// ツリーとノードの表示
        /// </summary>
        /// <param name="sender">sender</param>
        /// <param name="e">e</param>
        void treeFolder_BeforeExpand(object sender, TreeViewCancelEventArgs e)
        {
            // Children are loaded lazily the first time a node is expanded by the user. Expansions
            // done while stopevent is set, such as in SelectNode, are skipped here because those
            // callers already loaded the node.
            if (stopevent) return;
            TreeNode node = e.Node;
            treeFolder.BeginUpdate();
            _GetFolder(ref node);
            treeFolder.EndUpdate();
            if (node == null)
                MakeTreeViewWrap();
        }

        /// <summary>
        /// ColumnHeaderをクリック時の処理
        /// </summary>
        /// <param name="sender">sender</param>
        /// <param name="e">e</param>
        void listFile_ColumnClick(object sender, ColumnClickEventArgs e)
        {
            // Each click on the same column reverses its direction, because ExecSort flips that
            // header's ascending field before sorting.
            ExecSort(e.Column);
        }

        /// <summary>
        /// リストビューの先頭に表示されている項目のインデックスを取得
        /// </summary>
        /// <param name="lv">lv</param>
        /// <returns>先頭に表示されている項目のインデックス</returns>
        private int GetTopIndex(ListView lv)
        {
            // Returns the index of the first visible item, as reported by the native list view.
            return NativeMethods.SendMessage(lv.Handle, LVM_GETTOPINDEX, 0, 0);
        }

        /// <summary>
        /// ExecSortでカラムをクリックし実行
        /// </summary>
        /// <param name="column">column</param>
        private void ExecSort(int column)
        {
            // The direction flips first, so a header whose ascending was false sorts with true.
            // All items are wrapped, sorted with SortWrapper's comparer, cleared and added back in
            // the new order.
            ColHeader colHeader = (ColHeader)listFile.Columns[column];
            colHeader.ascending = !colHeader.ascending;
            // Despite its name, topIndex holds the item count. The index of the first visible item
            // is read into index before the list is cleared.
            int topIndex = listFile.Items.Count;
            int index = GetTopIndex(listFile);
            listFile.BeginUpdate();
            ArrayList arraylist = new ArrayList();
            for (int i = 0; i < topIndex; i++)
            {
                arraylist.Add(new SortWrapper(listFile.Items[i], column));
            }

            arraylist.Sort(0, arraylist.Count, new SortWrapper.SortComparer(colHeader.ascending));
            listFile.Items.Clear();
            for (int i = 0; i < topIndex; i++)
            {
                listFile.Items.Add(((SortWrapper)arraylist[i]).sortItem);
            }
            if (topIndex > 0)
            {
                // Scrolling to the last item and then back up to the saved index leaves that index
                // at the top of the view, so the scroll position survives the refill.
                listFile.EnsureVisible(topIndex - 1);
                listFile.EnsureVisible(index);
            }
            listFile.EndUpdate();
        }
        /// <summary>
        /// ファイル名のソートのための挿入ソート
        /// </summary>
        /// <param name="str">ファイル名</param>
        /// <param name="mode">true->昇順/false->降順</param>
        public static void InsertSort(string[] str, bool mode)
        {
            // An exchange sort that compares each position with every later one. With mode true it
            // swaps when str[i] > str[j], so ["b","a","c"] becomes ["a","b","c"]. With mode false
            // the result is descending.
            int high = str.Length;
            string tmp;
            for (int i = 0; i < high - 1; i++)
            {
                for (int j = i + 1; j < high; j++)
                {
                    if ((str[i].CompareTo(str[j]) > 0) == mode)
                    {
                        tmp = str[i];
                        str[i] = str[j];
                        str[j] = tmp;
                    }
                }
            }
        }

        /// <summary>
        /// ファイル名のソートのためのクイックソート
        /// </summary>
        /// <param name="str">ファイル名</param>
        /// <param name="mode">true->降順/false->昇順</param>
        /// <param name="left">leftから順にソート</param>
        /// <param name="right">rightから順にソート</param>
        private static void quicksort(ref string[] str, bool mode, int left, int right)
        {
            // On Windows CE, a range wider than 450 elements is returned unsorted. That check
            // applies to the top call, so a 1000-entry list stays in its original order.
            if (right - left > 450 && Environment.OSVersion.Platform == PlatformID.WinCE)
                return;
            if (left < right)
            {
                // The middle element is the pivot and is moved to the left end. With mode true,
                // elements greater than the pivot are gathered to its left, so ["a","c","b"] sorts
                // to ["c","b","a"].
                int pivot = (left + right) / 2;
                string tmp = str[pivot];
                str[pivot] = str[left];
                int j = left;
                string t;
                for (int i = left + 1; i <= right; i++)
                {
                    if ((str[i].CompareTo(tmp) > 0) == mode)
                    {
                        j++;
                        t = str[j];
                        str[j] = str[i];
                        str[i] = t;
                    }
                }
                str[left] = str[j];
                str[j] = tmp;
                quicksort(ref str, mode, left, j - 1);
                quicksort(ref str, mode, j + 1, right);
            }
        }
        /// <summary>
        /// ファイル名のソートのためのクイックソート
        /// </summary>
        /// <param name="lv">lv</param>
        /// <param name="column">ファイル名の列</param>
        /// <param name="mode">true->降順/false->昇順</param>
        /// <param name="left">leftから順にソート</param>
        /// <param name="right">rightから順にソート</param>
        private static void quicksort(ref ListView lv, int column, bool mode, int left, int right)
        {
            if (right - left > 450 && Environment.OSVersion.Platform == PlatformID.WinCE)
                return;
            if (left < right)
            {
                int pivot = (left + right) / 2;
                // The same scheme as the string version, applied to list items. The pivot and the
                // overwritten left slot are written as clones, and compare decides which items
                // move left of the pivot.
                ListViewItem tmp = (ListViewItem)lv.Items[pivot].Clone();
                lv.Items[pivot] = (ListViewItem)lv.Items[left].Clone();
                int j = left;
                for (int i = left + 1; i <= right; i++)
                {
                    if (compare(lv.Items[i], tmp, column, mode))
                    {
                        j++;
                        swapListViewItem(lv, j, i);
                    }
                }
                swapListViewItem(lv, left, j);
                lv.Items[j] = tmp;
                quicksort(ref lv, column, mode, left, j - 1);
                quicksort(ref lv, column, mode, j + 1, right);
            }
        }

        /// <summary>
        /// ファイル名のソートのための挿入ソート
        /// </summary>
        /// <param name="lv">lv</param>
        /// <param name="column">ファイル名の列</param>
        /// <param name="mode">true->昇順/false->降順</param>
        private void InsertSort(ListView lv, int column, bool mode)
        {
            // A selection sort. For each position, the item that compare never ranks above the
            // others is found and swapped in. With mode true that gives ascending order with
            // folders first. mode false reverses both.
            int high = lv.Items.Count;
            for (int i = 0; i < high - 1; i++)
            {
                int swapIndex = i;
                for (int j = i + 1; j < high; j++)
                {
                    if (compare(lv.Items[swapIndex], lv.Items[j], column, mode))
                    {
                        swapIndex = j;
                    }
                }
                swapListViewItem(lv, i, swapIndex);
            }
        }

        /// <summary>
        /// ファイルリストの入れ替え動作
        /// </summary>
        /// <param name="lv">リストビュー</param>
        /// <param name="a">更新前のインデックス</param>
        /// <param name="b">更新後のインデックス</param>
        private static void swapListViewItem(ListView lv, int a, int b)
        {
            // Swaps by inserting clones and removing the originals. Items [A,B,C,D,E] with a=1,
            // b=3: B is cloned after D and D is cloned after B, giving [A,B,D',C,D,B',E]. Removing
            // indexes 1 and 3 leaves [A,D',C,B',E].
            if (a == b) return;
            if (a > b)
            {
                int tmp = a;
                a = b;
                b = tmp;
            }
            lv.Items.Insert(b + 1, (ListViewItem)lv.Items[a].Clone());
            lv.Items.Insert(a + 1, (ListViewItem)lv.Items[b].Clone());
            lv.Items.RemoveAt(a);
            lv.Items.RemoveAt(b);
        }

        /// <summary>
        /// ファイルリスト情報の比較
        /// </summary>
        /// <param name="li1">比較対象１：ファイルの詳細情報</param>
        /// <param name="li2">比較対象２：ファイルの詳細情報</param>
        /// <param name="column">ファイル名の列</param>
        /// <param name="mode">オーダー：true->降順/false->昇順</param>
        /// <returns>true:出力データ大/ false：出力データが小</returns>
        private static bool compare(ListViewItem li1, ListViewItem li2, int column, bool mode)
        {
            int ret = 0;

            //フォルダかどうかの判定
            int folder1 = 0;
            int folder2 = 0;
            // Items tagged "FOLDER" rank before all others. The column comparison runs only
            // between two folders or two non-folders.
            if (li1.Tag != null && li1.Tag.ToString() == "FOLDER") { folder1 = 1; }
            if (li2.Tag != null && li2.Tag.ToString() == "FOLDER") { folder2 = 1; }

            //フォルダを先に並べる
            if (folder1 > folder2) ret = -1;
            if (folder1 < folder2) ret = 1;

            if (column == 0)
            {
                if (ret == 0)
                {
                    int tag01;
                    int tag02;
                    // In the name column, "LOG_" tags compare by their decimal number. "STD_" tags
                    // compare by the first eight hex digits of the file name, so "0000001A…" (26)
                    // ranks above "00000009…" (9). Other items compare by text.
                    if (li1.Tag != null && li1.Tag.ToString().StartsWith("LOG_"))
                    {
                        tag01 = int.Parse(li1.Tag.ToString().Replace("LOG_", ""));
                        tag02 = int.Parse(li2.Tag.ToString().Replace("LOG_", ""));
                        // Numeric ties give -1, never 0, so two equal numbers are treated as out
                        // of order only one way round.
                        ret = (tag01 > tag02) ? 1 : -1;
                    }
                    else if (li1.Tag != null && li1.Tag.ToString().StartsWith("STD_"))
                    {
                        string filePath1 = li1.Tag.ToString().Replace("STD_", "");
                        string fileName1 = Path.GetFileName(filePath1);
                        string filePath2 = li2.Tag.ToString().Replace("STD_", "");
                        string fileName2 = Path.GetFileName(filePath2);
                        tag01 = int.Parse(fileName1.Substring(0, 8), NumberStyles.HexNumber);
                        tag02 = int.Parse(fileName2.Substring(0, 8), NumberStyles.HexNumber);
                        ret = (tag01 > tag02) ? 1 : -1;
                    }
                    else
                    {
                        ret = string.Compare(li1.SubItems[column].Text, li2.SubItems[column].Text);
                    }
                }
            }
            else if (column == 1)
            {
                if (ret == 0)
                {
                    int size1 = 0;
                    int size2 = 0;
                    // Sizes are parsed as integers, and a blank size counts as 0. Folders and
                    // files with an empty size column compare as 0 against real sizes.
                    if (li1.SubItems[column].Text.Trim() != "") { size1 = int.Parse(li1.SubItems[column].Text); }
                    if (li2.SubItems[column].Text.Trim() != "") { size2 = int.Parse(li2.SubItems[column].Text); }
                    ret = (size1 > size2) ? 1 : -1;
                }
            }
            else
            {
                if (ret == 0)
                    ret = string.Compare(li1.SubItems[column].Text, li2.SubItems[column].Text);
            }
            // mode false negates the result. The method returns true only when li1 ranks after li2
            // in the requested direction.
            if (mode == false)
                ret = -ret;
            return (ret > 0) ? true : false;
        }

        /// <summary>
        /// 前の画像ボタンの押下処理
        /// </summary>
        /// <param name="sender">sender</param>
        /// <param name="e">e</param>
        void btnLast_Click(object sender, EventArgs e)
        {
            if (!SharedClass.verifyMouseButtons(e, MouseButtons.Left)) return;
            // The arrow is disabled at index 0 by SetThumbNailImage, so clicking through the UI
            // can't go below the first image.
            currentImageNo -= 1;
            SetThumbNailImage(currentImageNo, PreviewFileName);
        }

        /// <summary>
        /// 次の画像ボタンの押下処理
        /// </summary>
        /// <param name="sender">sender</param>
        /// <param name="e">e</param>
        void btnNext_Click(object sender, EventArgs e)
        {
            if (!SharedClass.verifyMouseButtons(e, MouseButtons.Left)) return;
            // The arrow is disabled at the last index, so clicking through the UI stays below
            // PreviewImageCount.
            currentImageNo += 1;
            SetThumbNailImage(currentImageNo, PreviewFileName);
        }

        /// <summary>
        /// サムネール画像と画像番号の表示を更新
        /// </summary>
        /// <param name="intImageNo">intImageNo</param>
        /// <param name="strFileDir">strFileDir</param>
        void SetThumbNailImage(int intImageNo, string strFileDir)
        {
            // The thumbnail is requested at 240x180, the size of the picture box. The position
            // text caps the shown number at the count. With 5 images and index 4 it shows "5 / 5",
            // "Next" is disabled and "Last" is enabled.
            this.picImage.Image = FileControl.ThumbNailImage(strFileDir, intImageNo, 240, 180);
            this.lblImageCount.Text = ControlBase.GetControlText("FILEEX_IMGCOUNT")+ PreviewImageCount.ToString();
            this.lblLocateInfo.Text = string.Format("{0:D} / {1:D}", Math.Min(PreviewImageCount, intImageNo + 1), PreviewImageCount);
            this.btnLast.Enabled = (intImageNo > 0);    //先頭の時は無効化
            this.btnNext.Enabled = (intImageNo < PreviewImageCount - 1);    //最終の時は無効化
        }

        /// <summary>
        /// 保存の種類の判定
        /// </summary>
        /// <returns>SFK_IMAGE_XXX</returns>
        private int GetCurrentFileKind()
        {
            // Only the three image-store pseudo tags map to special kinds. Paths, "<key>" tags and
            // the quick-access root all count as SFK_IMAGE_FILE. A selected node is required.
            if (this.treeFolder.SelectedNode.Tag.ToString() == "*LoggingImage")
                return SFK_IMAGE_LOGGING;
            else if (this.treeFolder.SelectedNode.Tag.ToString() == "*StandardImage")
                return SFK_IMAGE_STANDARD;
            else if (this.treeFolder.SelectedNode.Tag.ToString() == "*RegisteredImage")
                return SFK_IMAGE_REGISTERED;
            return SFK_IMAGE_FILE;
        }

        /// <summary>
        /// 保存する場合の番号を取得
        /// </summary>
        /// <returns>保存する場合の番号</returns>
        private int GetCurrentFileIndex()
        {
            // Needs exactly one selected item. Example: "LOG_12" gives 12. "STD_…\\0000000A_x"
            // gives 10 from the eight hex digits. "REG_…\\012abc" gives 12 from the first three
            // decimal digits. Any other tag, or a parse failure, gives -1.
            if (this.listFile.SelectedIndices.Count != 1)
                return -1;
            try
            {
                ListViewItem li = listFile.Items[listFile.SelectedIndices[0]];
                if (li.Tag != null && li.Tag.ToString().StartsWith("LOG_"))
                {
                    //ログ保存画像の場合は登録されている番号を取得する
                    return int.Parse(li.Tag.ToString().Replace("LOG_", ""));
                }
                else if (li.Tag != null && li.Tag.ToString().StartsWith("STD_"))
                {
                    //静止画保存の場合は登録されている番号(16進数ファイル名)を取得する
                    string filePath = li.Tag.ToString().Replace("STD_", "");
                    string fileName = Path.GetFileName(filePath);
                    return int.Parse(fileName.Substring(0, 8), NumberStyles.HexNumber);
                }
                else if (li.Tag != null && li.Tag.ToString().StartsWith("REG_"))
                {
                    //登録画像保存の場合は登録されている番号(先頭から３文字)を取得する
                    string filePath = li.Tag.ToString().Replace("REG_", "");
                    string fileName = Path.GetFileName(filePath);
                    return int.Parse(fileName.Substring(0, 3));
                }

                //番号が取得できない場合は無効
                return -1;
            }
            catch
            {
                return -1;
            }
        }

        /// <summary>
        /// 保存する場合の番号を取得
        /// </summary>
        /// <param name="text">text</param>
        /// <returns>保存する場合の番号</returns>
        private int GetCurrentFileIndex(string text)
        {
            // The same number extraction, applied to the first item whose text equals the given
            // name. If no item has that text, the result is -1.
            foreach (ListViewItem li in listFile.Items)
            {
                if (li.Text == text)
                {
                    try
                    {
                        if (li.Tag != null && li.Tag.ToString().StartsWith("LOG_"))
                        {
                            //ログ保存画像の場合は登録されている番号を取得する
                            return int.Parse(li.Tag.ToString().Replace("LOG_", ""));
                        }
                        else if (li.Tag != null && li.Tag.ToString().StartsWith("STD_"))
                        {
                            //静止画保存の場合は登録されている番号(16進数ファイル名)を取得する
                            string filePath = li.Tag.ToString().Replace("STD_", "");
                            string fileName = Path.GetFileName(filePath);
                            return int.Parse(fileName.Substring(0, 8), NumberStyles.HexNumber);
                        }
                        else if (li.Tag != null && li.Tag.ToString().StartsWith("REG_"))
                        {
                            //登録画像保存の場合は登録されている番号(先頭から３文字)を取得する
                            string filePath = li.Tag.ToString().Replace("REG_", "");
                            string fileName = Path.GetFileName(filePath);
                            return int.Parse(fileName.Substring(0, 3));
                        }

                        //番号が取得できない場合は無効
                        return -1;
                    }
                    catch
                    {
                        return -1;
                    }
                }
            }
            return -1;
        }

        #endregion


        /// <summary>
        /// dispose関数
        /// </summary>
        /// <param name="disposing">true:リソースを解放する / false:リソースを解放しない </param>
        protected override void Dispose(bool disposing)
        {
            // Only the designer's components container is released here. Everything else goes
            // through the base form's Dispose.
            if (disposing && (components != null))
            {
                components.Dispose();
            }
            base.Dispose(disposing);
        }
    }
    #endregion
}


#region NodeSorter
namespace FZ_CustomControl
{
    public partial class FileExplorer
    {
        /// <summary>
        /// Used as the tree's node sorter when reflection can set it. Top-level nodes and children
        /// of the quick-access root compare as equal, and all other siblings compare by their
        /// display text.
        /// </summary>
        private class NodeSorter : System.Collections.IComparer
        {
            public int Compare(object x, object y)
            {
                TreeNode tx = x as TreeNode;
                TreeNode ty = y as TreeNode;
                // Root nodes return 0 before any tag is read. Quick-access children are checked by
                // their parent's tag.
                if (tx.Parent == null) return 0;
                if (tx.Parent.Tag.ToString() == "*QuickAccess") return 0;

                // Folder names are compared with String.Compare's default culture-sensitive rules.
                return String.Compare(tx.Text, ty.Text);
            }
        }
    }
}
#endregion
