/*
 * A composite editing control that pairs a LabelEx showing a folder path with a small "..."
 * ImageButton that opens a FolderExplorer dialog. On each left click the display options kept in
 * the fields are copied onto a fresh dialog. The data-binding properties (DataType, UnitNo,
 * DataIdent, ZeroPaddingIgnored) are written to both the base and the inner label, and read back
 * from the label. OnValueChanged checks the label text with TrySetData. GetDataProc and
 * OnChangeDataIdent work out a state colour in defaultColor, which RefreshDefaultBackColor applies
 * to the label and OnPaint uses to fill the whole control.
 */
using System;
using System.ComponentModel;
using System.Windows.Forms;
using System.Drawing;

namespace FZ_CustomControl
{
	/// <summary>
	/// FolderBrowser與LabelEx工控顯示控件之綜合的編輯控件
	/// </summary>
	public partial class FolderBrowser : ControlBase
	{
		#region FolderBrowserによる相対パス登録のサポートパス用フィールド
		/// <summary>
		/// Handed to FolderExplorer.ExSupportFolder as it stands on every browse; it stays null
		/// until assigned.
		/// </summary>
		private string[] supportfolders;
		#endregion

		#region 内部変数
		/// <summary>
		/// Defaults to false and is forwarded to the dialog's ConnectionSelectEnable.
		/// </summary>
		bool connect_select;
		PathTypes pathTypesToDisplay;
		#endregion

		#region 変化した 事件
		/// <summary>
		/// ValueChanged事件
		/// </summary>
		public event EventHandler ValueChanged;

		/// <summary>
		/// 触發ValueChanged事件
		/// </summary>
		public void OnValueChanged(EventArgs e)
		{
			// With StopChangeEvent set, no check, text rewrite, repaint or ValueChanged event
			// happens at all.
			if (StopChangeEvent == true) return;
			// Any nonzero result from TrySetData counts as a rejected value.
			int iRet = TrySetData(FolderTextBox.Text);
			if (iRet != 0)
			{
				// A rejected value is replaced by what GetData returns for an empty default, and
				// the label turns red.
				FolderTextBox.Text = GetData("");
				RefreshDefaultBackColor(true);
			}
			else
			{
				// An accepted value is read back through GetData, with the typed text as the
				// default, so the label shows the stored form.
				FolderTextBox.Text = GetData(FolderTextBox.Text);
				RefreshDefaultBackColor(false);
			}
			Invalidate();
			// ValueChanged is raised after the text and colour update, for rejected input as well
			// as accepted input.
			if (ValueChanged != null) ValueChanged(this, e);
		}
		#endregion

		#region フィールドデータ
		bool visibleNewFolder = true; ///< 新規フォルダの表示・非表示
		bool isMemFolder = true; ///< .memフォルダの表示する？
		bool isImageFolder = true; ///< .imgフォルダの表示する？
		bool isUSBMemory = true; ///< USBメモリフォルダの表示する？
		bool isLocalPC = true; ///< ローカルPCフォルダの表示する？
		string rootFolder = ".\\"; ///< フォルダブラウザーのルートフォルダ
		bool showQuickAccess = true; ///< よく使うフォルダの表示する？
		#endregion

		#region コンストラクタ
		/// <summary>
		/// コンストラクタ
		/// </summary>
		public FolderBrowser()
			: base()
		{
			InitializeComponent();
			// Both child controls have their context menus cleared, so only the control itself
			// carries `menu`.
			btnInput.ContextMenu = null;
			FolderTextBox.ContextMenu = null;
			ContextMenu = menu;
		}
		#endregion

		#region プロパティー
		/// <summary>
		/// プロパティー：FolderBrowserによる相対パス登録のサポートパス
		/// </summary>
		public string[] ExSupportFolder
		{
			get { return supportfolders; }
			set { supportfolders = value; }
		}
		/// <summary>
		/// プロパティー：新規フォルダの表示・非表示
		/// </summary>
		public bool VisibleNewFolder
		{
			get { return visibleNewFolder; }
			set { visibleNewFolder = value; }
		}
		/// <summary>
		/// プロパティー：.memフォルダの表示する？
		/// </summary>
		public bool IsMemFolder
		{
			get { return isMemFolder; }
			set { isMemFolder = value; }
		}
		/// <summary>
		/// プロパティー：.imgフォルダの表示する？
		/// </summary>
		public bool IsImageFolder
		{
			get { return isImageFolder; }
			set { isImageFolder = value; }
		}
		/// <summary>
		/// プロパティー：USBメモリフォルダの表示する？
		/// </summary>
		public bool IsUSBMemory
		{
			get { return isUSBMemory; }
			set { isUSBMemory = value; }
		}
		/// <summary>
		/// プロパティー：ローカルPCフォルダの表示する？
		/// </summary>
		public bool IsLocalPC
		{
			get { return isLocalPC; }
			set { isLocalPC = value; }
		}
		/// <summary>
		/// プロパティー：フォルダ名
		/// </summary>
		public string FolderName
		{
			// The path has no field of its own; it is the label text itself.
			get { return FolderTextBox.Text; }
			set { FolderTextBox.Text = value; }
		}
		/// <summary>
		/// プロパティー：フォルダブラウザーのルートフォルダ
		/// </summary>
		public string RootFolder
		{
			get { return rootFolder; }
			set { rootFolder = value; }
		}
		/// <summary>
		/// プロパティー：データタイプ
		/// </summary>
		new public DATATYPE DataType
		{
			get { return FolderTextBox.DataType; }
			// The chained assignment sets the label first and then the base, both to value.
			set { base.DataType = FolderTextBox.DataType = value; }
		}
		/// <summary>
		/// プロパティー：ユニット番号
		/// </summary>
		new public int UnitNo
		{
			get { return FolderTextBox.UnitNo; }
			set { base.UnitNo = FolderTextBox.UnitNo = value; }
		}
		/// <summary>
		/// プロパティー：データ識別子
		/// </summary>
		new public string DataIdent
		{
			get { return FolderTextBox.DataIdent; }
			set { base.DataIdent = FolderTextBox.DataIdent = value; }
		}
		/// <summary>
		/// プロパティー：ゼロパディングの設定
		/// </summary>
		[DefaultValue(false)]
		new public bool ZeroPaddingIgnored
		{
			get { return FolderTextBox.ZeroPaddingIgnored; }
			set { base.ZeroPaddingIgnored = FolderTextBox.ZeroPaddingIgnored = value; }
		}

		/// <summary>
		///  プロパティー：接続選択画面の表示設定　true：表示　false：非表示
		/// </summary>
		public bool ConnectionSelectEnable
		{
			get { return connect_select; }
			set { connect_select = value; }
		}
		
		/// <summary>
		/// プロパティー：表示するパスのタイプ
		/// </summary>
		public PathTypes PathTypesToDisplay
		{
			get { return pathTypesToDisplay; }
			set { pathTypesToDisplay = value; }
		}

		/// <summary>
		/// プロパティー：よく使うフォルダの表示設定　true：表示　false：非表示
		/// </summary>
		public bool ShowQuickAccess
		{
			get { return showQuickAccess; }
			set { showQuickAccess = value; }
		}
		#endregion

		#region アプリケーションデータ
		/// <summary>
		/// アプリケーションデータによってユーザーインターフェイスを初期化
		/// </summary>
		protected override void GetDataProc()
		{
			// Only UnitData reloads the text from application data; other data types keep whatever
			// the label already shows.
			if (DataType == DATATYPE.UnitData)
			{
				FolderTextBox.Text = GetData(FolderTextBox.Text);
			}
			// The state colour must be computed before RefreshDefaultBackColor applies it.
			RefreshStateBackColor();
			RefreshDefaultBackColor(false);
			Invalidate();
			base.GetDataProc();
		}
		#endregion

		#region ロジック
		Color defaultColor; ///< BGデフォルト色
		/// <summary>
		/// 状態表示の背景色の更新
		/// </summary>
		private void RefreshStateBackColor()
		{
			// Outside the form that verifyFusionForm checks for, the state colour is always white.
			if (SharedClass.verifyFusionForm() == true)
			{
				if (IsEditableParameter() == true)
				{
					// Gold marks a control that was locked as non-editable; once the parameter
					// becomes editable again it is cleared and the control is re-enabled.
					if (defaultColor == Color.Gold)
					{
						defaultColor = Color.Empty;
						Enabled = true;
					}
					if (IsVariableAssigned() == true)
					{
						// Cyan shows that a variable is assigned to the parameter.
						defaultColor = Color.Cyan;
					}
					else
					{
						defaultColor = Color.White;
					}
				}
				else
				{
					// A non-editable parameter is shown in gold and disabled; OnEnabledChanged
					// keeps it disabled.
					defaultColor = Color.Gold;
					Enabled = false;
				}
			}
			else
			{
				defaultColor = Color.White;
			}
		}

		/// <summary>
		/// デフォルトの背景色の更新
		/// </summary>
		/// <param name="bError">true：エラー，false：エラーではない</param>
		private void RefreshDefaultBackColor(bool bError)
		{
			// Priority is error red, then defaultColor while enabled. While disabled, only gold or
			// cyan is kept; for example, a disabled control with white falls back to Color.Empty.
			if (bError == true)
			{
				FolderTextBox.BackColor = Color.Red; return;
			}
			if (Enabled == true)
			{
				FolderTextBox.BackColor = defaultColor; return;
			}
			if ((defaultColor == Color.Gold) || (defaultColor == Color.Cyan))
			{
				FolderTextBox.BackColor = defaultColor; return;
			}
			FolderTextBox.BackColor = Color.Empty;
		}
		#endregion

		#region イベント
		/// <summary>
		/// コントロールのサイズが変更された時の対応する処理
		/// </summary>
		protected override void OnResize(EventArgs e)
		{
			// Height is fixed at 20 and width is at least 40.
			Height = 20;
			if (Width < 40)
				Width = 40;
			base.OnResize(e);
			// The label fills the width left of the button plus a 3-pixel gap: at width 180 with a
			// 20-pixel button the label is 157 wide and the button sits at x = 160, matching the
			// designer layout.
			FolderTextBox.Size = new Size(Width - btnInput.Width - 3, FolderTextBox.Height);
			btnInput.Location = new Point(FolderTextBox.Width + 3, 0);
		}
		/// <summary>
		/// 描画
		/// </summary>
		protected override void OnPaint(PaintEventArgs e)
		{
			try
			{
				base.OnPaint(e);
				Color bgc;

				// 無効の場合はグレーで表示
				if (Enabled == false)
				{
					FolderTextBox.ForeColor = Color.Gray;
				}
				else
				{
					FolderTextBox.ForeColor = Color.Black;
				}

				// BGを描く
				bgc = FolderTextBox.BackColor;
				// The whole client area is filled with the label's back colour, so the margin
				// around the label matches it.
				e.Graphics.FillRectangle(new SolidBrush(bgc), 0, 0, Width, Height);

				// コントロールのフレームを描く
				e.Graphics.DrawLine(new Pen(Color.FromArgb(128, 128, 128)), 0, 0, (Width), 0);
				e.Graphics.DrawLine(new Pen(Color.FromArgb(128, 128, 128)), 0, 0, 0, Height);
				e.Graphics.DrawLine(new Pen(Color.FromArgb(64, 64, 64)), 1, 1, Width, 1);
				e.Graphics.DrawLine(new Pen(Color.FromArgb(64, 64, 64)), 1, 1, 1, Height);
				e.Graphics.DrawLine(new Pen(Color.FromArgb(212, 208, 200)), 1, Height - 1, Width, Height - 1);
			}
			catch (System.OutOfMemoryException ex)
			{
				// Only OutOfMemoryException is caught and passed to the shared handler; other
				// exceptions propagate.
				SharedClass.ExceptionOutOfMemory(ex);
			}
		}
		/// <summary>
		/// Enabledプロパティーが変更された時の対応する処理
		/// </summary>
		protected override void OnEnabledChanged(EventArgs e)
		{
			base.OnEnabledChanged(e);
			// Enabling a gold (non-editable) control is undone at once. Setting Enabled to false
			// raises this handler again, which then takes the disabled path.
			if ((Enabled == true) && (defaultColor == Color.Gold))
			{
				Enabled = false;
			}
			RefreshDefaultBackColor(false);
			Invalidate();
		}
		/// <summary>
		/// DataIdentプロパティーが変更された時の対応する処理
		/// </summary>
		protected override void OnChangeDataIdent()
		{
			RefreshStateBackColor();
			RefreshDefaultBackColor(false);
			if (FolderTextBox.Parent != null)
			{
				FolderTextBox.Parent.Invalidate();
			}
			Invalidate();
			// The data-ident menu item is kept in step with the control's DataIdent.
			menuDataIdent.DataIdent = DataIdent;

			base.OnChangeDataIdent();
		}
		/// <summary>
		/// DataTypeプロパティーが変更された時の対応する処理
		/// </summary>
		protected override void OnChangeDataType()
		{
			base.OnChangeDataType();
		}
		/// <summary>
		/// 親フォームのロード時の対応する処理
		/// </summary>
		protected override void ParentForm_Load(Object sender, EventArgs e)
		{
			// When the localized "CANCEL" text is the Japanese string, the label uses MS Gothic at
			// 10 pt; otherwise it uses Courier New at 9 pt.
			if (ControlBase.GetControlText("CANCEL") == "キャンセル")
			{
				FolderTextBox.Font = new System.Drawing.Font("ＭＳ ゴシック", 10.0F, System.Drawing.FontStyle.Regular);
			}
			else
			{
				FolderTextBox.Font = new System.Drawing.Font("Courier New", 9.0F, System.Drawing.FontStyle.Regular);
			}
			base.ParentForm_Load(sender, e);
		}
		/// <summary>
		/// ブラウズボタンのクリック
		/// </summary>
		private void btnInput_Click(object sender, EventArgs e)
		{
			// Only a left-button click opens the browser.
			if (SharedClass.verifyMouseButtons(e, MouseButtons.Left) == false)
				return;
			// The wait cursor covers the dialog's construction and display, and is restored after
			// disposal.
			this.Cursor = Cursors.WaitCursor;
			FolderExplorer FolderExplorerWnd = new FolderExplorer();
			FolderExplorerWnd.VisibleNewFolder = visibleNewFolder; //有効に新規フォルダを設定
			FolderExplorerWnd.IsMemFolder = isMemFolder; //.memフォルダの表示・非表示
			FolderExplorerWnd.IsImageFolder = isImageFolder; //.imgフォルダの表示・非表示
			FolderExplorerWnd.IsUSBMemory = isUSBMemory; // USBメモリフォルダの表示・非表示で
			FolderExplorerWnd.IsLocalPC = isLocalPC; // ローカルPCフォルダの表示、非表示
			FolderExplorerWnd.ExSupportFolder = supportfolders; //相対パス登録のサポートパス
			// The current label text is passed in as the preselected folder.
			FolderExplorerWnd.SelectedFolder = FolderTextBox.Text; //選択FolderTextBox.Text
			FolderExplorerWnd.RootFolder = rootFolder; //FolderBrowserのルートパスを設定
			FolderExplorerWnd.ConnectionSelectEnable = connect_select; //接続選択画面の表示設定　true：表示　false：非表示
			FolderExplorerWnd.ShowQuickAccess = showQuickAccess; //フォルダブラウザーのよく使うフォルダの表示・非表示を設定
			// The parent's TopMost flag is captured before the Owner is set, written back
			// afterwards, and also given to _ShowDialog.
			bool bTopMost = ParentForm != null && ParentForm.TopMost;
			FolderExplorerWnd.Owner = ParentForm;
			if (ParentForm != null) ParentForm.TopMost = bTopMost;
			// The dialog receives this control as OwnerControl; this method reads nothing from the
			// dialog after it closes.
			FolderExplorerWnd.OwnerControl = this;
			_ShowDialog(FolderExplorerWnd, ParentForm, bTopMost);
			// The dialog is disposed as soon as _ShowDialog returns.
			FolderExplorerWnd.Dispose();
			this.Cursor = Cursors.Default;
		}
		#endregion

		#region コンポーネントデザイナにより生成されるコード
		/// <summary>
		/// Disposeメソッドのオーバーライド
		/// </summary>
		protected override void Dispose(bool disposing)
		{
			// The container is disposed only on an explicit Dispose, not during finalization.
			if (disposing)
			{
				if (components != null)
				{
					components.Dispose();
				}
			}
			base.Dispose(disposing);
		}
		System.ComponentModel.IContainer components;
		ImageButton btnInput;
		/// <summary>
		/// A display label that holds the path text and the data-binding settings that the wrapper
		/// properties forward to.
		/// </summary>
		LabelEx FolderTextBox;

		/// <summary>
		/// デザイナのサポートに必要なメソッドです。
		/// このメソッドの内容をコード エディタで編集しないでください。
		/// </summary>
		private void InitializeComponent()
		{
			this.btnInput = new FZ_CustomControl.ImageButton();
			this.FolderTextBox = new FZ_CustomControl.LabelEx();
			this.SuspendLayout();
			// 
			// btnInput
			// 
			this.btnInput.BorderColor = System.Drawing.Color.Empty;
			this.btnInput.ButtonStyle = FZ_CustomControl.ButtonStyle.Push;
			this.btnInput.DataIdent = "";
			this.btnInput.DataType = FZ_CustomControl.DATATYPE.None;
			this.btnInput.DropDownMenu = null;
			this.btnInput.Font = new System.Drawing.Font("ＭＳ ゴシック", 7F, System.Drawing.FontStyle.Bold);
			this.btnInput.Icon = null;
			this.btnInput.IconDisabled = null;
			this.btnInput.ImageDisabled = null;
			this.btnInput.ImageEnabledOFF = null;
			this.btnInput.ImageEnabledON = null;
			this.btnInput.Location = new System.Drawing.Point(160, 0);
			this.btnInput.Name = "btnInput";
			this.btnInput.RefreshWindow = null;
			this.btnInput.Size = new System.Drawing.Size(20, 20);
			this.btnInput.StopChangeEvent = true;
			this.btnInput.TabIndex = 1;
			this.btnInput.Text = "...";
			this.btnInput.TextAlign = System.Drawing.ContentAlignment.TopCenter;
			this.btnInput.TextIdent = "";
			this.btnInput.TransparentBackground = false;
			this.btnInput.UnitNo = -1;
			this.btnInput.Click += new System.EventHandler(this.btnInput_Click);
			// 
			// FolderTextBox
			// 
			this.FolderTextBox.Anchor = ((System.Windows.Forms.AnchorStyles)((((System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Bottom)
            | System.Windows.Forms.AnchorStyles.Left)
            | System.Windows.Forms.AnchorStyles.Right)));
			this.FolderTextBox.BackColor = System.Drawing.Color.White;
			this.FolderTextBox.DataIdent = "";
			this.FolderTextBox.DataType = FZ_CustomControl.DATATYPE.None;
			this.FolderTextBox.Location = new System.Drawing.Point(2, 3);
			this.FolderTextBox.Name = "FolderTextBox";
			this.FolderTextBox.PasswordChar = '\0';
			this.FolderTextBox.RefreshWindow = null;
			this.FolderTextBox.Size = new System.Drawing.Size(157, 14);
			this.FolderTextBox.StopChangeEvent = true;
			this.FolderTextBox.TabIndex = 2;
			this.FolderTextBox.Text = "FolderBrowser";
			this.FolderTextBox.TextAlign = System.Drawing.ContentAlignment.TopLeft;
			this.FolderTextBox.TextIdent = "";
			this.FolderTextBox.TransparentBackground = false;
			this.FolderTextBox.UnitNo = -1;
			// 
			// FolderBrowser
			// 
			this.Controls.Add(this.btnInput);
			this.Controls.Add(this.FolderTextBox);
			this.Size = new System.Drawing.Size(180, 20);
			this.ResumeLayout(false);

		}
		#endregion
	}
}
