using System;
using System.Drawing;
using System.Windows.Forms;
using FZ_FormBase;

namespace FZ_CustomControl
{
    partial class FileExplorer
    {
        /// <summary>コンポーネント</summary>
        private System.ComponentModel.IContainer components = null;

        /// <summary>
        /// 画面の構成
        /// </summary>
        private void InitializeComponent()
        {
            System.ComponentModel.ComponentResourceManager resources = new System.ComponentModel.ComponentResourceManager(typeof(FileExplorer));
            this.treeFolder = new System.Windows.Forms.TreeView();
            this.imageList16 = new System.Windows.Forms.ImageList();
            this.listFile = new System.Windows.Forms.ListView();
            this.iconlist32 = new System.Windows.Forms.ImageList();
            this.iconlist16 = new System.Windows.Forms.ImageList();
            this.lblFile = new System.Windows.Forms.Label();
            this.lblType = new System.Windows.Forms.Label();
            this.cmbType = new System.Windows.Forms.ComboBox();
            this.menuSort = new System.Windows.Forms.ContextMenu();
            this.menuLarge = new System.Windows.Forms.MenuItem();
            this.menuSmall = new System.Windows.Forms.MenuItem();
            this.menuDetails = new System.Windows.Forms.MenuItem();
            this.picImage = new System.Windows.Forms.PictureBox();
            this.grpExButton = new GroupPanel();
            this.btnNewFolder = new ImageButton();
            this.btnCopy = new ImageButton();
            this.btnPaste = new ImageButton();
            this.btnDelete = new ImageButton();
            this.btnChangeName = new ImageButton();
            this.lblImageCount = new LabelEx();
            this.lblLocateInfo = new LabelEx();
            this.btnNext = new ImageButton();
            this.btnLast = new ImageButton();
            this.skFile = new SoftKeyboard();
            this.btnCancel = new ImageButton();
            this.btnOK = new ImageButton();
            this.btnSort = new ImageButton();
            this.grpExButton.SuspendLayout();
            this.SuspendLayout();
            // 
            // treeFolder
            // 
            this.treeFolder.Font = new System.Drawing.Font("ＭＳ ゴシック", 10F, System.Drawing.FontStyle.Regular);
            this.treeFolder.ImageIndex = 0;
            this.treeFolder.ImageList = this.imageList16;
            this.treeFolder.Location = new System.Drawing.Point(10, 40);
            this.treeFolder.Name = "treeFolder";
            this.treeFolder.SelectedImageIndex = 1;
            this.treeFolder.Size = new System.Drawing.Size(240, 200);
            this.treeFolder.TabIndex = 0;
            this.treeFolder.AfterCollapse += new System.Windows.Forms.TreeViewEventHandler(this.treeFolder_AfterCollapse);
            this.treeFolder.BeforeExpand += new System.Windows.Forms.TreeViewCancelEventHandler(this.treeFolder_BeforeExpand);
            this.treeFolder.BeforeCollapse += new System.Windows.Forms.TreeViewCancelEventHandler(this.treeFolder_BeforeCollapse);
            this.treeFolder.AfterSelect += new System.Windows.Forms.TreeViewEventHandler(this.treeFolder_AfterSelect);
            // 
            // imageList16
            // 
            this.imageList16.Images.Clear();
            this.imageList16.Images.Add((System.Drawing.Icon)resources.GetObject("resource"));
            this.imageList16.Images.Add((System.Drawing.Icon)resources.GetObject("resource1"));
            this.imageList16.Images.Add((System.Drawing.Icon)resources.GetObject("resource2"));
            this.imageList16.Images.Add((System.Drawing.Icon)resources.GetObject("resource3"));
            this.imageList16.Images.Add((System.Drawing.Icon)resources.GetObject("resource4"));
            this.imageList16.Images.Add((System.Drawing.Icon)resources.GetObject("resource5"));
            // 
            // listFile
            // 
            this.listFile.LargeImageList = this.iconlist32;
            this.listFile.Location = new System.Drawing.Point(270, 90);
            this.listFile.Name = "listFile";
            this.listFile.Size = new System.Drawing.Size(500, 305);
            this.listFile.SmallImageList = this.iconlist16;
            this.listFile.TabIndex = 7;
            this.listFile.View = System.Windows.Forms.View.Details;
            this.listFile.ItemActivate += new System.EventHandler(this.listFile_ItemActivate);
            this.listFile.SelectedIndexChanged += new System.EventHandler(this.listFile_SelectedIndexChanged);
            this.listFile.ColumnClick += new System.Windows.Forms.ColumnClickEventHandler(this.listFile_ColumnClick);
            // 
            // iconlist32
            // 
            this.iconlist32.ImageSize = new System.Drawing.Size(32, 32);
            this.iconlist32.Images.Clear();
            this.iconlist32.Images.Add((System.Drawing.Icon)resources.GetObject("resource6"));
            this.iconlist32.Images.Add((System.Drawing.Icon)resources.GetObject("resource7"));
            this.iconlist32.Images.Add((System.Drawing.Icon)resources.GetObject("resource8"));
            this.iconlist32.Images.Add((System.Drawing.Icon)resources.GetObject("resource9"));
            this.iconlist32.Images.Add((System.Drawing.Icon)resources.GetObject("resource10"));
            this.iconlist32.Images.Add((System.Drawing.Icon)resources.GetObject("resource11"));
            this.iconlist32.Images.Add((System.Drawing.Icon)resources.GetObject("resource12"));
            this.iconlist32.Images.Add((System.Drawing.Icon)resources.GetObject("resource13"));
            this.iconlist32.Images.Add((System.Drawing.Icon)resources.GetObject("resource14"));
            this.iconlist32.Images.Add((System.Drawing.Icon)resources.GetObject("resource15"));
            this.iconlist32.Images.Add((System.Drawing.Image)resources.GetObject("resource16"));
            this.iconlist32.Images.Add((System.Drawing.Icon)resources.GetObject("resource17"));
            this.iconlist32.Images.Add((System.Drawing.Image)resources.GetObject("resource18"));
            this.iconlist32.Images.Add((System.Drawing.Icon)resources.GetObject("resource19"));
            this.iconlist32.Images.Add((System.Drawing.Image)resources.GetObject("resource20"));
            this.iconlist32.Images.Add((System.Drawing.Image)resources.GetObject("resource21"));
            this.iconlist32.Images.Add((System.Drawing.Icon)resources.GetObject("resource22"));
            // 
            // iconlist16
            // 
            this.iconlist16.Images.Clear();
            this.iconlist16.Images.Add((System.Drawing.Icon)resources.GetObject("resource23"));
            this.iconlist16.Images.Add((System.Drawing.Icon)resources.GetObject("resource24"));
            this.iconlist16.Images.Add((System.Drawing.Icon)resources.GetObject("resource25"));
            this.iconlist16.Images.Add((System.Drawing.Icon)resources.GetObject("resource26"));
            this.iconlist16.Images.Add((System.Drawing.Icon)resources.GetObject("resource27"));
            this.iconlist16.Images.Add((System.Drawing.Icon)resources.GetObject("resource28"));
            this.iconlist16.Images.Add((System.Drawing.Icon)resources.GetObject("resource29"));
            this.iconlist16.Images.Add((System.Drawing.Icon)resources.GetObject("resource30"));
            this.iconlist16.Images.Add((System.Drawing.Icon)resources.GetObject("resource31"));
            this.iconlist16.Images.Add((System.Drawing.Icon)resources.GetObject("resource32"));
            this.iconlist16.Images.Add((System.Drawing.Image)resources.GetObject("resource33"));
            this.iconlist16.Images.Add((System.Drawing.Icon)resources.GetObject("resource34"));
            this.iconlist16.Images.Add((System.Drawing.Image)resources.GetObject("resource35"));
            this.iconlist16.Images.Add((System.Drawing.Icon)resources.GetObject("resource36"));
            this.iconlist16.Images.Add((System.Drawing.Image)resources.GetObject("resource37"));
            this.iconlist16.Images.Add((System.Drawing.Image)resources.GetObject("resource38"));
            this.iconlist16.Images.Add((System.Drawing.Icon)resources.GetObject("resource39"));
            // 
            // lblFile
            // 
            this.lblFile.Font = new System.Drawing.Font("ＭＳ ゴシック", 10F, System.Drawing.FontStyle.Regular);
            this.lblFile.Location = new System.Drawing.Point(271, 408);
            this.lblFile.Name = "lblFile";
            this.lblFile.Size = new System.Drawing.Size(90, 20);
            this.lblFile.Text = "ファイル名：";
            // 
            // lblType
            // 
            this.lblType.Font = new System.Drawing.Font("ＭＳ ゴシック", 10F, System.Drawing.FontStyle.Regular);
            this.lblType.Location = new System.Drawing.Point(271, 437);
            this.lblType.Name = "lblType";
            this.lblType.Size = new System.Drawing.Size(50, 20);
            this.lblType.Text = "種類：";
            // 
            // cmbType
            // 
            this.cmbType.Font = new System.Drawing.Font("ＭＳ ゴシック", 10F, System.Drawing.FontStyle.Regular);
            this.cmbType.Location = new System.Drawing.Point(367, 432);
            this.cmbType.Name = "cmbType";
            this.cmbType.Size = new System.Drawing.Size(403, 20);
            this.cmbType.TabIndex = 13;
            this.cmbType.SelectedIndexChanged += new System.EventHandler(this.cmbType_SelectedIndexChanged);
            // 
            // menuSort
            // 
            this.menuSort.MenuItems.Add(this.menuLarge);
            this.menuSort.MenuItems.Add(this.menuSmall);
            this.menuSort.MenuItems.Add(this.menuDetails);
            // 
            // menuLarge
            // 
            this.menuLarge.Text = "Large";
            this.menuLarge.Click += new System.EventHandler(this.menuLarge_Click);
            // 
            // menuSmall
            // 
            this.menuSmall.Text = "Small";
            this.menuSmall.Click += new System.EventHandler(this.menuSmall_Click);
            // 
            // menuDetails
            // 
            this.menuDetails.Text = "Details";
            this.menuDetails.Click += new System.EventHandler(this.menuDetails_Click);
            // 
            // picImage
            // 
            this.picImage.BackColor = System.Drawing.Color.Black;
            this.picImage.Location = new System.Drawing.Point(10, 246);
            this.picImage.Name = "picImage";
            this.picImage.Size = new System.Drawing.Size(240, 180);
            this.picImage.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage;
            // 
            // grpExButton
            // 
            this.grpExButton.Controls.Add(this.btnNewFolder);
            this.grpExButton.Controls.Add(this.btnCopy);
            this.grpExButton.Controls.Add(this.btnPaste);
            this.grpExButton.Controls.Add(this.btnDelete);
            this.grpExButton.Controls.Add(this.btnChangeName);
            this.grpExButton.FrameColor = System.Drawing.Color.RoyalBlue;
            this.grpExButton.FrameWidth = 0;
            this.grpExButton.Location = new System.Drawing.Point(265, 36);
            this.grpExButton.Name = "grpExButton";
            this.grpExButton.Size = new System.Drawing.Size(283, 48);
            this.grpExButton.TextIdent = "";
            this.grpExButton.TitleColor = System.Drawing.Color.Black;
            this.grpExButton.TitleFont = new System.Drawing.Font("ＭＳ ゴシック", 10F, System.Drawing.FontStyle.Regular);
            this.grpExButton.TitleText = "";
            this.grpExButton.TransparentBackground = false;
            // 
            // btnNewFolder
            // 
            this.btnNewFolder.BorderColor = System.Drawing.Color.Empty;
            this.btnNewFolder.ButtonStyle = ButtonStyle.Push;
            this.btnNewFolder.DataIdent = "";
            this.btnNewFolder.DataType = DATATYPE.None;
            this.btnNewFolder.DropDownMenu = null;
            this.btnNewFolder.Icon = (System.Drawing.Image)resources.GetObject("btnNewFolder.Icon");
            this.btnNewFolder.IconDisabled = (System.Drawing.Image)resources.GetObject("btnNewFolder.IconDisabled");
            this.btnNewFolder.ImageDisabled = null;
            this.btnNewFolder.ImageEnabledOFF = null;
            this.btnNewFolder.ImageEnabledON = null;
            this.btnNewFolder.Location = new System.Drawing.Point(230, 4);
            this.btnNewFolder.Name = "btnNewFolder";
            this.btnNewFolder.RefreshWindow = null;
            this.btnNewFolder.Size = new System.Drawing.Size(50, 40);
            this.btnNewFolder.StopChangeEvent = true;
            this.btnNewFolder.TabIndex = 5;
            this.btnNewFolder.TextAlign = System.Drawing.ContentAlignment.TopCenter;
            this.btnNewFolder.TextIdent = "";
            this.btnNewFolder.TransparentBackground = false;
            this.btnNewFolder.UnitNo = -1;
            this.btnNewFolder.Click += new System.EventHandler(this.btnNewFolder_Click);
            // 
            // btnCopy
            // 
            this.btnCopy.BorderColor = System.Drawing.Color.Empty;
            this.btnCopy.ButtonStyle = ButtonStyle.Push;
            this.btnCopy.DataIdent = "";
            this.btnCopy.DataType = DATATYPE.None;
            this.btnCopy.DropDownMenu = null;
            this.btnCopy.Enabled = false;
            this.btnCopy.Icon = (System.Drawing.Image)resources.GetObject("btnCopy.Icon");
            this.btnCopy.IconDisabled = (System.Drawing.Image)resources.GetObject("btnCopy.IconDisabled");
            this.btnCopy.ImageDisabled = null;
            this.btnCopy.ImageEnabledOFF = null;
            this.btnCopy.ImageEnabledON = null;
            this.btnCopy.Location = new System.Drawing.Point(6, 4);
            this.btnCopy.Name = "btnCopy";
            this.btnCopy.RefreshWindow = null;
            this.btnCopy.Size = new System.Drawing.Size(50, 40);
            this.btnCopy.StopChangeEvent = true;
            this.btnCopy.TabIndex = 1;
            this.btnCopy.TextAlign = System.Drawing.ContentAlignment.TopCenter;
            this.btnCopy.TextIdent = "";
            this.btnCopy.TransparentBackground = false;
            this.btnCopy.UnitNo = -1;
            this.btnCopy.Click += new System.EventHandler(this.btnCopy_Click);
            // 
            // btnPaste
            // 
            this.btnPaste.BorderColor = System.Drawing.Color.Empty;
            this.btnPaste.ButtonStyle = ButtonStyle.Push;
            this.btnPaste.DataIdent = "";
            this.btnPaste.DataType = DATATYPE.None;
            this.btnPaste.DropDownMenu = null;
            this.btnPaste.Enabled = false;
            this.btnPaste.Icon = (System.Drawing.Image)resources.GetObject("btnPaste.Icon");
            this.btnPaste.IconDisabled = (System.Drawing.Image)resources.GetObject("btnPaste.IconDisabled");
            this.btnPaste.ImageDisabled = null;
            this.btnPaste.ImageEnabledOFF = null;
            this.btnPaste.ImageEnabledON = null;
            this.btnPaste.Location = new System.Drawing.Point(62, 4);
            this.btnPaste.Name = "btnPaste";
            this.btnPaste.RefreshWindow = null;
            this.btnPaste.Size = new System.Drawing.Size(50, 40);
            this.btnPaste.StopChangeEvent = true;
            this.btnPaste.TabIndex = 2;
            this.btnPaste.TextAlign = System.Drawing.ContentAlignment.TopCenter;
            this.btnPaste.TextIdent = "";
            this.btnPaste.TransparentBackground = false;
            this.btnPaste.UnitNo = -1;
            this.btnPaste.Click += new System.EventHandler(this.btnPaste_Click);
            // 
            // btnDelete
            // 
            this.btnDelete.BorderColor = System.Drawing.Color.Empty;
            this.btnDelete.ButtonStyle = ButtonStyle.Push;
            this.btnDelete.DataIdent = "";
            this.btnDelete.DataType = DATATYPE.None;
            this.btnDelete.DropDownMenu = null;
            this.btnDelete.Enabled = false;
            this.btnDelete.Icon = (System.Drawing.Image)resources.GetObject("btnDelete.Icon");
            this.btnDelete.IconDisabled = (System.Drawing.Image)resources.GetObject("btnDelete.IconDisabled");
            this.btnDelete.ImageDisabled = null;
            this.btnDelete.ImageEnabledOFF = null;
            this.btnDelete.ImageEnabledON = null;
            this.btnDelete.Location = new System.Drawing.Point(118, 4);
            this.btnDelete.Name = "btnDelete";
            this.btnDelete.RefreshWindow = null;
            this.btnDelete.Size = new System.Drawing.Size(50, 40);
            this.btnDelete.StopChangeEvent = true;
            this.btnDelete.TabIndex = 3;
            this.btnDelete.TextAlign = System.Drawing.ContentAlignment.TopCenter;
            this.btnDelete.TextIdent = "";
            this.btnDelete.TransparentBackground = false;
            this.btnDelete.UnitNo = -1;
            this.btnDelete.Click += new System.EventHandler(this.btnDelete_Click);
            // 
            // btnChangeName
            // 
            this.btnChangeName.BorderColor = System.Drawing.Color.Empty;
            this.btnChangeName.ButtonStyle = ButtonStyle.Push;
            this.btnChangeName.DataIdent = "";
            this.btnChangeName.DataType = DATATYPE.None;
            this.btnChangeName.DropDownMenu = null;
            this.btnChangeName.Enabled = false;
            this.btnChangeName.Icon = (System.Drawing.Image)resources.GetObject("btnChangeName.Icon");
            this.btnChangeName.IconDisabled = (System.Drawing.Image)resources.GetObject("btnChangeName.IconDisabled");
            this.btnChangeName.ImageDisabled = null;
            this.btnChangeName.ImageEnabledOFF = null;
            this.btnChangeName.ImageEnabledON = null;
            this.btnChangeName.Location = new System.Drawing.Point(174, 4);
            this.btnChangeName.Name = "btnChangeName";
            this.btnChangeName.RefreshWindow = null;
            this.btnChangeName.Size = new System.Drawing.Size(50, 40);
            this.btnChangeName.StopChangeEvent = true;
            this.btnChangeName.TabIndex = 4;
            this.btnChangeName.TextAlign = System.Drawing.ContentAlignment.TopCenter;
            this.btnChangeName.TextIdent = "";
            this.btnChangeName.TransparentBackground = false;
            this.btnChangeName.UnitNo = -1;
            this.btnChangeName.Click += new System.EventHandler(this.btnChangeName_Click);
            // 
            // lblImageCount
            // 
            this.lblImageCount.DataIdent = "";
            this.lblImageCount.DataType = DATATYPE.None;
            this.lblImageCount.Location = new System.Drawing.Point(10, 432);
            this.lblImageCount.Name = "lblImageCount";
            this.lblImageCount.PasswordChar = '\0';
            this.lblImageCount.RefreshWindow = null;
            this.lblImageCount.Size = new System.Drawing.Size(120, 16);
            this.lblImageCount.StopChangeEvent = true;
            this.lblImageCount.TabIndex = 23;
            this.lblImageCount.TextAlign = System.Drawing.ContentAlignment.TopLeft;
            this.lblImageCount.TextIdent = "";
            this.lblImageCount.TransparentBackground = true;
            this.lblImageCount.UnitNo = -1;
            // 
            // lblLocateInfo
            // 
            this.lblLocateInfo.DataIdent = "";
            this.lblLocateInfo.DataType = DATATYPE.None;
            this.lblLocateInfo.Font = new System.Drawing.Font("ＭＳ ゴシック", 10F, System.Drawing.FontStyle.Regular);
            this.lblLocateInfo.Location = new System.Drawing.Point(90, 458);
            this.lblLocateInfo.Name = "lblLocateInfo";
            this.lblLocateInfo.PasswordChar = '\0';
            this.lblLocateInfo.RefreshWindow = null;
            this.lblLocateInfo.Size = new System.Drawing.Size(84, 16);
            this.lblLocateInfo.StopChangeEvent = true;
            this.lblLocateInfo.TabIndex = 22;
            this.lblLocateInfo.TextAlign = System.Drawing.ContentAlignment.TopCenter;
            this.lblLocateInfo.TextIdent = "";
            this.lblLocateInfo.TransparentBackground = true;
            this.lblLocateInfo.UnitNo = -1;
            // 
            // btnNext
            // 
            this.btnNext.BorderColor = System.Drawing.Color.Empty;
            this.btnNext.ButtonStyle = ButtonStyle.Push;
            this.btnNext.DataIdent = "";
            this.btnNext.DataType = DATATYPE.None;
            this.btnNext.DropDownMenu = null;
            this.btnNext.Font = new System.Drawing.Font("ＭＳ ゴシック", 10F, System.Drawing.FontStyle.Regular);
            this.btnNext.Icon = null;
            this.btnNext.IconDisabled = null;
            this.btnNext.ImageDisabled = null;
            this.btnNext.ImageEnabledOFF = null;
            this.btnNext.ImageEnabledON = null;
            this.btnNext.Location = new System.Drawing.Point(180, 454);
            this.btnNext.Name = "btnNext";
            this.btnNext.RefreshWindow = null;
            this.btnNext.Size = new System.Drawing.Size(70, 25);
            this.btnNext.StopChangeEvent = true;
            this.btnNext.TabIndex = 18;
            this.btnNext.Text = ">>";
            this.btnNext.TextAlign = System.Drawing.ContentAlignment.TopCenter;
            this.btnNext.TextIdent = "";
            this.btnNext.TransparentBackground = false;
            this.btnNext.UnitNo = -1;
            this.btnNext.Click += new System.EventHandler(this.btnNext_Click);
            // 
            // btnLast
            // 
            this.btnLast.BorderColor = System.Drawing.Color.Empty;
            this.btnLast.ButtonStyle = ButtonStyle.Push;
            this.btnLast.DataIdent = "";
            this.btnLast.DataType = DATATYPE.None;
            this.btnLast.DropDownMenu = null;
            this.btnLast.Font = new System.Drawing.Font("ＭＳ ゴシック", 10F, System.Drawing.FontStyle.Regular);
            this.btnLast.Icon = null;
            this.btnLast.IconDisabled = null;
            this.btnLast.ImageDisabled = null;
            this.btnLast.ImageEnabledOFF = null;
            this.btnLast.ImageEnabledON = null;
            this.btnLast.Location = new System.Drawing.Point(10, 454);
            this.btnLast.Name = "btnLast";
            this.btnLast.RefreshWindow = null;
            this.btnLast.Size = new System.Drawing.Size(70, 25);
            this.btnLast.StopChangeEvent = true;
            this.btnLast.TabIndex = 17;
            this.btnLast.Text = "<<";
            this.btnLast.TextAlign = System.Drawing.ContentAlignment.TopCenter;
            this.btnLast.TextIdent = "";
            this.btnLast.TransparentBackground = false;
            this.btnLast.UnitNo = -1;
            this.btnLast.Click += new System.EventHandler(this.btnLast_Click);
            // 
            // skFile
            // 
            this.skFile.Caption = "ファイル名";
            this.skFile.DataIdent = "";
            this.skFile.DataType = DATATYPE.None;
            this.skFile.ForFileName = true;
            this.skFile.JapaneseEnabled = true;
            this.skFile.Location = new System.Drawing.Point(367, 406);
            this.skFile.MaxLength = 128;
            this.skFile.MinLength = 1;
            this.skFile.MultiLine = false;
            this.skFile.Name = "skFile";
            this.skFile.PasswordChar = '\0';
            this.skFile.ReadOnly = false;
            this.skFile.RefreshWindow = null;
            this.skFile.Size = new System.Drawing.Size(403, 20);
            this.skFile.StopChangeEvent = true;
            this.skFile.TabIndex = 11;
            this.skFile.TextIdent = "";
            this.skFile.TextIdentCaption = "";
            this.skFile.TextString = "";
            this.skFile.TransparentBackground = false;
            this.skFile.UnitNo = -1;
            // 
            // btnCancel
            // 
            this.btnCancel.BorderColor = System.Drawing.Color.Empty;
            this.btnCancel.ButtonStyle = ButtonStyle.Push;
            this.btnCancel.DataIdent = "";
            this.btnCancel.DataType = DATATYPE.None;
            this.btnCancel.DropDownMenu = null;
            this.btnCancel.Font = new System.Drawing.Font("ＭＳ ゴシック", 10F, System.Drawing.FontStyle.Regular);
            this.btnCancel.Icon = null;
            this.btnCancel.IconDisabled = null;
            this.btnCancel.ImageDisabled = null;
            this.btnCancel.ImageEnabledOFF = null;
            this.btnCancel.ImageEnabledON = null;
            this.btnCancel.Location = new System.Drawing.Point(690, 458);
            this.btnCancel.Name = "btnCancel";
            this.btnCancel.RefreshWindow = null;
            this.btnCancel.Size = new System.Drawing.Size(80, 40);
            this.btnCancel.StopChangeEvent = true;
            this.btnCancel.TabIndex = 9;
            this.btnCancel.Text = "Cansel";
            this.btnCancel.TextAlign = System.Drawing.ContentAlignment.TopCenter;
            this.btnCancel.TextIdent = "";
            this.btnCancel.TransparentBackground = false;
            this.btnCancel.UnitNo = -1;
            this.btnCancel.Click += new System.EventHandler(this.btnCancel_Click);
            // 
            // btnOK
            // 
            this.btnOK.BorderColor = System.Drawing.Color.Empty;
            this.btnOK.ButtonStyle = ButtonStyle.Push;
            this.btnOK.DataIdent = "";
            this.btnOK.DataType = DATATYPE.None;
            this.btnOK.DropDownMenu = null;
            this.btnOK.Font = new System.Drawing.Font("ＭＳ ゴシック", 10F, System.Drawing.FontStyle.Regular);
            this.btnOK.Icon = null;
            this.btnOK.IconDisabled = null;
            this.btnOK.ImageDisabled = null;
            this.btnOK.ImageEnabledOFF = null;
            this.btnOK.ImageEnabledON = null;
            this.btnOK.Location = new System.Drawing.Point(583, 458);
            this.btnOK.Name = "btnOK";
            this.btnOK.RefreshWindow = null;
            this.btnOK.Size = new System.Drawing.Size(80, 40);
            this.btnOK.StopChangeEvent = true;
            this.btnOK.TabIndex = 8;
            this.btnOK.Text = "OK";
            this.btnOK.TextAlign = System.Drawing.ContentAlignment.TopCenter;
            this.btnOK.TextIdent = "";
            this.btnOK.TransparentBackground = false;
            this.btnOK.UnitNo = -1;
            this.btnOK.Click += new System.EventHandler(this.btnOK_Click);
            // 
            // btnSort
            // 
            this.btnSort.BorderColor = System.Drawing.Color.Empty;
            this.btnSort.ButtonStyle = ButtonStyle.DropDown;
            this.btnSort.DataIdent = "";
            this.btnSort.DataType = DATATYPE.None;
            this.btnSort.DropDownMenu = this.menuSort;
            this.btnSort.Icon = (System.Drawing.Image)resources.GetObject("btnSort.Icon");
            this.btnSort.IconDisabled = (System.Drawing.Image)resources.GetObject("btnSort.IconDisabled");
            this.btnSort.ImageDisabled = null;
            this.btnSort.ImageEnabledOFF = null;
            this.btnSort.ImageEnabledON = null;
            this.btnSort.Location = new System.Drawing.Point(550, 40);
            this.btnSort.Name = "btnSort";
            this.btnSort.RefreshWindow = null;
            this.btnSort.Size = new System.Drawing.Size(50, 40);
            this.btnSort.StopChangeEvent = true;
            this.btnSort.TabIndex = 6;
            this.btnSort.TextAlign = System.Drawing.ContentAlignment.TopCenter;
            this.btnSort.TextIdent = "";
            this.btnSort.TransparentBackground = false;
            this.btnSort.UnitNo = -1;
            // 
            // FileExplorer
            // 
            this.AutoScaleDimensions = new System.Drawing.SizeF(96F, 96F);
            this.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi;
            this.ClientSize = new System.Drawing.Size(785, 505);
            this.ControlBox = false;
            this.Controls.Add(this.grpExButton);
            this.Controls.Add(this.lblImageCount);
            this.Controls.Add(this.lblLocateInfo);
            this.Controls.Add(this.btnNext);
            this.Controls.Add(this.btnLast);
            this.Controls.Add(this.picImage);
            this.Controls.Add(this.cmbType);
            this.Controls.Add(this.lblType);
            this.Controls.Add(this.skFile);
            this.Controls.Add(this.lblFile);
            this.Controls.Add(this.btnCancel);
            this.Controls.Add(this.btnOK);
            this.Controls.Add(this.listFile);
            this.Controls.Add(this.btnSort);
            this.Controls.Add(this.treeFolder);
            this.Name = "FileExplorer";
            this.Text = "FileExplorer";
            this.grpExButton.ResumeLayout(false);
            this.ResumeLayout(false);
        }

        private System.Windows.Forms.TreeView treeFolder;
        private ImageButton btnCopy;
        private ImageButton btnPaste;
        private ImageButton btnChangeName;
        private ImageButton btnDelete;
        private ImageButton btnSort;
        private ImageButton btnNewFolder;
        private System.Windows.Forms.ListView listFile;
        private ImageButton btnOK;
        private ImageButton btnCancel;
        private System.Windows.Forms.Label lblFile;
        private SoftKeyboard skFile;
        private System.Windows.Forms.Label lblType;
        private System.Windows.Forms.ComboBox cmbType;
        private System.Windows.Forms.ImageList imageList16;
        private System.Windows.Forms.ContextMenu menuSort;
        private System.Windows.Forms.MenuItem menuLarge;
        private System.Windows.Forms.MenuItem menuSmall;
        private System.Windows.Forms.MenuItem menuDetails;
        private System.Windows.Forms.ImageList iconlist16;
        private System.Windows.Forms.PictureBox picImage;
        private ImageButton btnLast;
        private ImageButton btnNext;
        private LabelEx lblLocateInfo;
        private LabelEx lblImageCount;
        public System.Windows.Forms.ImageList iconlist32;
        private GroupPanel grpExButton;
    }
}
