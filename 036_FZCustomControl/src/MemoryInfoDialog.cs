/*
 * Builds a read-only memory report dialog, and the constructor fills in all of its contents.
 * Captions come from a language text file that is opened and closed around the GetText calls.
 * Physical memory and per-process figures are then read through FZ_FormBase.GetMemoryInfo during
 * remote operation, or through the native GetMemoryInfo export otherwise. Each queried process
 * becomes one list row, and its unit and image usage are added to the total label. After
 * construction, the dialog only fixes its border on Load and closes on a left-button Close click.
 */
using System;
using System.Drawing;
using System.ComponentModel;
using System.Windows.Forms;
using System.Runtime.InteropServices;
using FZ_PanDAForm;
using FZ_FormBase;

namespace FZ_CustomControl
{
	/// <summary>
	/// メモリ情報ダイヤログ
	/// </summary>
	public class MemoryInfoDialog : FZ_FormBase.FZ_FormBase
	{
		/// <summary>
		/// メモリ情報を返します
		/// </summary>
		/// <param name="coreRANo">コアRA番号</param>
		/// <param name="kind">取得するメモリ情報の種別</param>
		/// <returns>kind により変わる。</returns>
		[DllImport("FZ-VBSupport2.dll", CharSet=CharSet.Unicode)]
		private static extern int GetMemoryInfo(int coreRANo, int kind);

		/// <summary>
		/// Disposed together with the form when it is non-null.
		/// </summary>
		private System.ComponentModel.IContainer components;
		/// <summary>
		/// Details-view list with one row per queried process; its four columns are process name,
		/// virtual memory, unit data and image data, in that order.
		/// </summary>
		private System.Windows.Forms.ListView lvwMemoryInfo;
		private System.Windows.Forms.ColumnHeader chdProcess;
		private System.Windows.Forms.ColumnHeader chdVirtualMemory;
		private System.Windows.Forms.ColumnHeader chdUnitDataUsed;
		private System.Windows.Forms.ColumnHeader chdImageDataUsed;

		private LabelEx lblAppProcessCountLabel;
		private LabelEx lblAppProcessCount;
		private LabelEx lblPhysicalMemoryTitle;
		private LabelEx lblPhysicalMemory;
		private ImageButton btnClose;
		private LabelEx lblUnitImageTotalLabel;
		private LabelEx lblUnitImageTotal;

		/// <summary>
		/// Row-name prefix, read from the same "PROCESS" text entry as the first column header;
		/// each row name is this text followed by the process index.
		/// </summary>
		private string processName = "";		// プロセス
		private string totalName = "";			// 合計

		/// <summary>
		/// 初期化
		/// </summary>
		public MemoryInfoDialog()
		{
			// デザイナ サポートに必要です。
			InitializeComponent();

			// タスクバーに表示しない
			this.ShowInTaskbar = false;

			// 言語データファイルのオープン
			IntPtr	hndl = FZ_FormBase.FZ_FormBase.OpenTextData("FZ_CustomControl", 0);

			// --------------------------
			// 文字列リソースの読み込み
			// --------------------------
			// Title
			this.Text                  = FZ_FormBase.FZ_FormBase.GetText(hndl, "MEMORY_INFO_TITLE");
			// アプリケーションプロセス数 :
			lblAppProcessCountLabel.Text = FZ_FormBase.FZ_FormBase.GetText(hndl, "APP_PROCESS_COUNT");
			// 物理メモリ(残容量 / 総容量) :
			lblPhysicalMemoryTitle.Text  = FZ_FormBase.FZ_FormBase.GetText(hndl, "PHYSICAL_MEMORY");
			// Unit + Image 総合計 :
			lblUnitImageTotalLabel.Text  = FZ_FormBase.FZ_FormBase.GetText(hndl, "UNIT_IMAGE_TOTAL");
			// These captions replace the designer defaults, so they must be assigned after
			// InitializeComponent, which creates the headers.
			chdProcess.Text            = FZ_FormBase.FZ_FormBase.GetText(hndl, "PROCESS");
			chdVirtualMemory.Text      = FZ_FormBase.FZ_FormBase.GetText(hndl, "VIRTUAL_MEMORY");
			chdUnitDataUsed.Text       = FZ_FormBase.FZ_FormBase.GetText(hndl, "UNITDATA_USED");
			chdImageDataUsed.Text      = FZ_FormBase.FZ_FormBase.GetText(hndl, "IMAGEDATA_USED");

			// Close
			this.btnClose.Text = FZ_FormBase.FZ_FormBase.GetText(hndl, "CLOSE");

			// プロセス前部文字列
			processName = FZ_FormBase.FZ_FormBase.GetText(hndl, "PROCESS");

			// 合計
			totalName   = FZ_FormBase.FZ_FormBase.GetText(hndl, "TOTAL");

			// 言語データフファイルのクローズ
			FZ_FormBase.FZ_FormBase.CloseTextData(hndl);

			// --------------------------
			// 値の設定
			// --------------------------

			// コアRA数の取得
			int coreRACount = FZ_PanDAForm.FZ_PanDAForm.GetCoreRACount();

			// メモリ取得
			int physicalMemoryTotal   = 0;	// 物理メモリ総容量
			int physicalMemoryFree    = 0;	// 物理メモリ残容量
			int unitDataUsedTotal     = 0;	// ユニットデータ使用量（総計）
			int imageDataUsedTotal    = 0;	// 画像データ使用量（総計）
			// Sum of unit plus image usage over the queried processes, shown in lblUnitImageTotal.
			int unitImageDataTotal    = 0;	// ユニットデータ使用量 + 画像データ使用量（総計）

			// リモート運転中か?
			if ( FZ_PanDAForm.FZ_PanDAForm.IsRemoteOperation() == 1 )
			{
				// リモート運転中の場合、RDCより最新の情報を取得する
				physicalMemoryTotal = FZ_FormBase.FZ_FormBase.GetMemoryInfo((FZ_FormBase.FZ_FormBase.MemoryInfoKind)10000);
				// Both sources receive the same kind codes, but the remote FZ_FormBase call takes
				// no core RA number.
				physicalMemoryFree  = FZ_FormBase.FZ_FormBase.GetMemoryInfo((FZ_FormBase.FZ_FormBase.MemoryInfoKind)10001);
			}
			else
			{
				// 物理メモリ情報の取得	単位:[MByte]
				physicalMemoryTotal = GetMemoryInfo(FZ_PanDAForm.FZ_PanDAForm.GetCoreRANo(), 10000);
				// Locally, the native call is asked about the core RA number reported by
				// FZ_PanDAForm, not about each process.
				physicalMemoryFree  = GetMemoryInfo(FZ_PanDAForm.FZ_PanDAForm.GetCoreRANo(), 10001);
			}

			// The count shows every core RA, even in remote mode, where only one row is listed.
			lblAppProcessCount.Text  = coreRACount.ToString();
			// Free is shown before total, so 512 free of 2048 gives "512 MB / 2048 MB".
			lblPhysicalMemory.Text   = string.Format("{0} MB / {1} MB", physicalMemoryFree, physicalMemoryTotal);

			// アプリケーションプロセス数分ループ
			for ( int i = 0; i < coreRACount; i++ )
			{
				// 値を初期化
				int virtualMemoryTotal        = 0;	// 仮想メモリ総容量
				int virtualMemoryFree         = 0;	// 仮想メモリ残容量
				int unitDataUsed              = 0;	// ユニットデータ使用量
				int imageDataUsed             = 0;	// 画像データ使用量
				int tmpUnitImageDataTotal     = 0;	// ユニットデータ使用量 + 画像データ使用量（合計）


				// リモート運転中か?
				if ( FZ_PanDAForm.FZ_PanDAForm.IsRemoteOperation() == 1 )
				{
					// リモート運転中には、M1で稼動しているプロセス以外の問い合わせを行わない
					// 《無限ロック(フリーズ)対策》
					if ( i != FZ_PanDAForm.FZ_PanDAForm.GetCoreRANo() )
					{
						// Skipping adds no row and leaves this index out of all totals; with three
						// core RAs and core RA number 1, only the row for index 1 appears.
						continue;
					}

					// リモート運転中の場合、RDCより最新の情報を取得する
					virtualMemoryTotal = FZ_FormBase.FZ_FormBase.GetMemoryInfo(FZ_FormBase.FZ_FormBase.MemoryInfoKind.GetVirtualMemorySize);
					virtualMemoryFree  = FZ_FormBase.FZ_FormBase.GetMemoryInfo(FZ_FormBase.FZ_FormBase.MemoryInfoKind.GetFreeVirtualMemory);
					unitDataUsed       = FZ_FormBase.FZ_FormBase.GetMemoryInfo(FZ_FormBase.FZ_FormBase.MemoryInfoKind.GetUsedUnitData);
					imageDataUsed      = FZ_FormBase.FZ_FormBase.GetMemoryInfo(FZ_FormBase.FZ_FormBase.MemoryInfoKind.GetUsedImageData);
				}
				else
				{
					// メモリ情報取得
					virtualMemoryTotal = GetMemoryInfo(i, (int)FZ_FormBase.FZ_FormBase.MemoryInfoKind.GetVirtualMemorySize);	// 仮想メモリ総容量
					// Locally, every index from 0 to coreRACount-1 is queried with its own number.
					virtualMemoryFree  = GetMemoryInfo(i, (int)FZ_FormBase.FZ_FormBase.MemoryInfoKind.GetFreeVirtualMemory);	// 仮想メモリ残容量
					unitDataUsed       = GetMemoryInfo(i, (int)FZ_FormBase.FZ_FormBase.MemoryInfoKind.GetUsedUnitData);			// ユニットデータ使用量
					imageDataUsed      = GetMemoryInfo(i, (int)FZ_FormBase.FZ_FormBase.MemoryInfoKind.GetUsedImageData);		// 画像データ使用量
				}

				// Per-row sum: unit 20 and image 30 give 50, which is then added to the grand
				// total.
				tmpUnitImageDataTotal = unitDataUsed + imageDataUsed;

				// Running per-category totals across every queried process.
				unitDataUsedTotal     += unitDataUsed;
				imageDataUsedTotal    += imageDataUsed;
				unitImageDataTotal    += tmpUnitImageDataTotal;
				
				
				// The row name is the localized prefix plus the index, so index 2 becomes the
				// PROCESS text followed by "2".
				string process         = processName + i.ToString();				// プロセス
				// Unlike the physical memory label, these cells carry no MB suffix.
				string virtualMemory   = string.Format("{0} / {1}", virtualMemoryFree, virtualMemoryTotal);	// 仮想メモリ(残容量 / 総容量)
				string unitUser        = string.Format("{0}", unitDataUsed);	// ユニットデータ使用量
				string imageUser       = string.Format("{0}", imageDataUsed);	// 画像データ使用量

				// The string order must match the column order set in InitializeComponent, because
				// ListViewItem fills subitems by position.
				lvwMemoryInfo.Items.Add(new ListViewItem( new string[] {
																		   process,
																		   virtualMemory,
																		   unitUser,
																		   imageUser})
														 );
			}

			// ユニットデータ使用量 + 画像データ使用量（総計）
			string unitImageTotal = string.Format("{0} MB", unitImageDataTotal);
			// Two rows with 50 and 15 give "65 MB".
			lblUnitImageTotal.Text = unitImageTotal;
		}
	
		/// <summary>
		/// リソースをクリーンアップします。
		/// </summary>
		/// <param name="disposing">マネージ リソースを破棄する場合は true</param>
		protected override void Dispose( bool disposing )
		{
			if( disposing )
			{
				// The null check avoids disposing a container that was never created.
				if (components != null) 
				{
					components.Dispose();
				}
			}
			// Base disposal runs for both values of disposing.
			base.Dispose( disposing );
		}

		#region Windows フォーム デザイナで生成されたコード 
		/// <summary>
		/// デザイナ サポートに必要なメソッドです。
		/// このメソッドの内容をコード エディタで変更しないでください。
		/// </summary>
		private void InitializeComponent()
		{
			this.lvwMemoryInfo = new System.Windows.Forms.ListView();
			this.chdProcess = new System.Windows.Forms.ColumnHeader();
			this.chdVirtualMemory = new System.Windows.Forms.ColumnHeader();
			this.chdUnitDataUsed = new System.Windows.Forms.ColumnHeader();
			this.chdImageDataUsed = new System.Windows.Forms.ColumnHeader();
			this.lblUnitImageTotalLabel = new FZ_CustomControl.LabelEx();
			this.lblUnitImageTotal = new FZ_CustomControl.LabelEx();
			this.btnClose = new FZ_CustomControl.ImageButton();
			this.lblPhysicalMemoryTitle = new FZ_CustomControl.LabelEx();
			this.lblPhysicalMemory = new FZ_CustomControl.LabelEx();
			this.lblAppProcessCount = new FZ_CustomControl.LabelEx();
			this.lblAppProcessCountLabel = new FZ_CustomControl.LabelEx();
			this.SuspendLayout();
			// 
			// lvwMemoryInfo
			// 
			this.lvwMemoryInfo.Columns.AddRange(new System.Windows.Forms.ColumnHeader[] {
																							this.chdProcess,
																							this.chdVirtualMemory,
																							this.chdUnitDataUsed,
																							this.chdImageDataUsed});
			this.lvwMemoryInfo.Font = new System.Drawing.Font("ＭＳ ゴシック", 10F, System.Drawing.FontStyle.Regular);
			this.lvwMemoryInfo.Location = new System.Drawing.Point(19, 129);
			this.lvwMemoryInfo.Name = "lvwMemoryInfo";
			this.lvwMemoryInfo.Size = new System.Drawing.Size(515, 180);
			this.lvwMemoryInfo.TabIndex = 4;
			this.lvwMemoryInfo.View = System.Windows.Forms.View.Details;
			// 
			// chdProcess
			// 
			this.chdProcess.Text = "プロセス";
			this.chdProcess.Width = 90;
			// 
			// chdVirtualMemory
			// 
			this.chdVirtualMemory.Text = "仮想メモリ(残容量 / 総容量)";
			this.chdVirtualMemory.TextAlign = System.Windows.Forms.HorizontalAlignment.Right;
			this.chdVirtualMemory.Width = 160;
			// 
			// chdUnitDataUsed
			// 
			this.chdUnitDataUsed.Text = "ユニットデータ使用量(A)";
			this.chdUnitDataUsed.TextAlign = System.Windows.Forms.HorizontalAlignment.Right;
			this.chdUnitDataUsed.Width = 130;
			// 
			// chdImageDataUsed
			// 
			this.chdImageDataUsed.Text = "画像データ使用量(B)";
			this.chdImageDataUsed.TextAlign = System.Windows.Forms.HorizontalAlignment.Right;
			this.chdImageDataUsed.Width = 130;
			// 
			// lblUnitImageTotalLabel
			// 
			this.lblUnitImageTotalLabel.DataIdent = "";
			this.lblUnitImageTotalLabel.DataType = FZ_CustomControl.DATATYPE.None;
			this.lblUnitImageTotalLabel.Font = new System.Drawing.Font("ＭＳ ゴシック", 10F, System.Drawing.FontStyle.Regular);
			this.lblUnitImageTotalLabel.Location = new System.Drawing.Point(19, 101);
			this.lblUnitImageTotalLabel.Name = "lblUnitImageTotalLabel";
			this.lblUnitImageTotalLabel.PasswordChar = '\0';
			this.lblUnitImageTotalLabel.RefreshWindow = null;
			this.lblUnitImageTotalLabel.Size = new System.Drawing.Size(250, 15);
			this.lblUnitImageTotalLabel.StopChangeEvent = true;
			this.lblUnitImageTotalLabel.TabIndex = 11;
			this.lblUnitImageTotalLabel.Text = "Unit + Image 総合計 :";
			this.lblUnitImageTotalLabel.TextAlign = System.Drawing.ContentAlignment.TopLeft;
			this.lblUnitImageTotalLabel.TextIdent = "";
			this.lblUnitImageTotalLabel.TransparentBackground = true;
			this.lblUnitImageTotalLabel.UnitNo = -1;
			// 
			// lblUnitImageTotal
			// 
			this.lblUnitImageTotal.DataIdent = "";
			this.lblUnitImageTotal.DataType = FZ_CustomControl.DATATYPE.None;
			this.lblUnitImageTotal.Font = new System.Drawing.Font("ＭＳ ゴシック", 10F, System.Drawing.FontStyle.Regular);
			this.lblUnitImageTotal.Location = new System.Drawing.Point(284, 101);
			this.lblUnitImageTotal.Name = "lblUnitImageTotal";
			this.lblUnitImageTotal.PasswordChar = '\0';
			this.lblUnitImageTotal.RefreshWindow = null;
			this.lblUnitImageTotal.Size = new System.Drawing.Size(250, 17);
			this.lblUnitImageTotal.StopChangeEvent = true;
			this.lblUnitImageTotal.TabIndex = 10;
			this.lblUnitImageTotal.Text = "labelEx4";
			this.lblUnitImageTotal.TextAlign = System.Drawing.ContentAlignment.TopLeft;
			this.lblUnitImageTotal.TextIdent = "";
			this.lblUnitImageTotal.TransparentBackground = true;
			this.lblUnitImageTotal.UnitNo = -1;
			// 
			// btnClose
			// 
			this.btnClose.BorderColor = System.Drawing.Color.Empty;
			this.btnClose.ButtonStyle = FZ_CustomControl.ButtonStyle.Push;
			this.btnClose.DataIdent = "";
			this.btnClose.DataType = FZ_CustomControl.DATATYPE.None;
			this.btnClose.DropDownMenu = null;
			this.btnClose.Font = new System.Drawing.Font("ＭＳ ゴシック", 10F, System.Drawing.FontStyle.Regular);
			this.btnClose.Icon = null;
			this.btnClose.IconDisabled = null;
			this.btnClose.ImageDisabled = null;
			this.btnClose.ImageEnabledOFF = null;
			this.btnClose.ImageEnabledON = null;
			this.btnClose.Location = new System.Drawing.Point(454, 320);
			this.btnClose.Name = "btnClose";
			this.btnClose.RefreshWindow = null;
			this.btnClose.Size = new System.Drawing.Size(80, 40);
			this.btnClose.StopChangeEvent = true;
			this.btnClose.TabIndex = 9;
			this.btnClose.Text = "Close";
			this.btnClose.TextAlign = System.Drawing.ContentAlignment.TopCenter;
			this.btnClose.TextIdent = "";
			this.btnClose.TransparentBackground = false;
			this.btnClose.UnitNo = -1;
			this.btnClose.Click += new System.EventHandler(this.btnClose_Click);
			// 
			// lblPhysicalMemoryTitle
			// 
			this.lblPhysicalMemoryTitle.DataIdent = "";
			this.lblPhysicalMemoryTitle.DataType = FZ_CustomControl.DATATYPE.None;
			this.lblPhysicalMemoryTitle.Font = new System.Drawing.Font("ＭＳ ゴシック", 10F, System.Drawing.FontStyle.Regular);
			this.lblPhysicalMemoryTitle.Location = new System.Drawing.Point(19, 49);
			this.lblPhysicalMemoryTitle.Name = "lblPhysicalMemoryTitle";
			this.lblPhysicalMemoryTitle.PasswordChar = '\0';
			this.lblPhysicalMemoryTitle.RefreshWindow = null;
			this.lblPhysicalMemoryTitle.Size = new System.Drawing.Size(510, 15);
			this.lblPhysicalMemoryTitle.StopChangeEvent = true;
			this.lblPhysicalMemoryTitle.TabIndex = 8;
			this.lblPhysicalMemoryTitle.Text = "物理メモリ(残容量 / 総容量) :";
			this.lblPhysicalMemoryTitle.TextAlign = System.Drawing.ContentAlignment.TopLeft;
			this.lblPhysicalMemoryTitle.TextIdent = "";
			this.lblPhysicalMemoryTitle.TransparentBackground = true;
			this.lblPhysicalMemoryTitle.UnitNo = -1;
			// 
			// lblPhysicalMemory
			// 
			this.lblPhysicalMemory.DataIdent = "";
			this.lblPhysicalMemory.DataType = FZ_CustomControl.DATATYPE.None;
			this.lblPhysicalMemory.Font = new System.Drawing.Font("ＭＳ ゴシック", 10F, System.Drawing.FontStyle.Regular);
			this.lblPhysicalMemory.Location = new System.Drawing.Point(284, 70);
			this.lblPhysicalMemory.Name = "lblPhysicalMemory";
			this.lblPhysicalMemory.PasswordChar = '\0';
			this.lblPhysicalMemory.RefreshWindow = null;
			this.lblPhysicalMemory.Size = new System.Drawing.Size(250, 17);
			this.lblPhysicalMemory.StopChangeEvent = true;
			this.lblPhysicalMemory.TabIndex = 7;
			this.lblPhysicalMemory.Text = "labelEx4";
			this.lblPhysicalMemory.TextAlign = System.Drawing.ContentAlignment.TopLeft;
			this.lblPhysicalMemory.TextIdent = "";
			this.lblPhysicalMemory.TransparentBackground = true;
			this.lblPhysicalMemory.UnitNo = -1;
			// 
			// lblAppProcessCount
			// 
			this.lblAppProcessCount.DataIdent = "";
			this.lblAppProcessCount.DataType = FZ_CustomControl.DATATYPE.None;
			this.lblAppProcessCount.Font = new System.Drawing.Font("ＭＳ ゴシック", 10F, System.Drawing.FontStyle.Regular);
			this.lblAppProcessCount.Location = new System.Drawing.Point(284, 18);
			this.lblAppProcessCount.Name = "lblAppProcessCount";
			this.lblAppProcessCount.PasswordChar = '\0';
			this.lblAppProcessCount.RefreshWindow = null;
			this.lblAppProcessCount.Size = new System.Drawing.Size(250, 17);
			this.lblAppProcessCount.StopChangeEvent = true;
			this.lblAppProcessCount.TabIndex = 6;
			this.lblAppProcessCount.Text = "999";
			this.lblAppProcessCount.TextAlign = System.Drawing.ContentAlignment.TopLeft;
			this.lblAppProcessCount.TextIdent = "";
			this.lblAppProcessCount.TransparentBackground = true;
			this.lblAppProcessCount.UnitNo = -1;
			// 
			// lblAppProcessCountLabel
			// 
			this.lblAppProcessCountLabel.DataIdent = "";
			this.lblAppProcessCountLabel.DataType = FZ_CustomControl.DATATYPE.None;
			this.lblAppProcessCountLabel.Font = new System.Drawing.Font("ＭＳ ゴシック", 10F, System.Drawing.FontStyle.Regular);
			this.lblAppProcessCountLabel.Location = new System.Drawing.Point(19, 18);
			this.lblAppProcessCountLabel.Name = "lblAppProcessCountLabel";
			this.lblAppProcessCountLabel.PasswordChar = '\0';
			this.lblAppProcessCountLabel.RefreshWindow = null;
			this.lblAppProcessCountLabel.Size = new System.Drawing.Size(250, 15);
			this.lblAppProcessCountLabel.StopChangeEvent = true;
			this.lblAppProcessCountLabel.TabIndex = 5;
			this.lblAppProcessCountLabel.Text = "アプリケーションプロセス数 :";
			this.lblAppProcessCountLabel.TextAlign = System.Drawing.ContentAlignment.TopLeft;
			this.lblAppProcessCountLabel.TextIdent = "";
			this.lblAppProcessCountLabel.TransparentBackground = true;
			this.lblAppProcessCountLabel.UnitNo = -1;
			// 
			// MemoryInfoDialog
			// 
			this.AutoScaleDimensions = new System.Drawing.SizeF(96F, 96F);
			this.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi;
			this.ClientSize = new System.Drawing.Size(554, 375);
			this.ControlBox = false;
			this.Controls.AddRange(new System.Windows.Forms.Control[] {
																		  this.lblUnitImageTotalLabel,
																		  this.lblUnitImageTotal,
																		  this.btnClose,
																		  this.lblPhysicalMemoryTitle,
																		  this.lblPhysicalMemory,
																		  this.lblAppProcessCount,
																		  this.lblAppProcessCountLabel,
																		  this.lvwMemoryInfo});
			this.MaximizeBox = false;
			this.MinimizeBox = false;
			this.Name = "MemoryInfoDialog";
			this.Text = "MemoryInfo";
			this.Load += new System.EventHandler(this.MemoryInfoDialog_Load);
			this.ResumeLayout(false);

		}
		#endregion

		/// <summary>
		/// Load
		/// </summary>
		/// <param name="sender">イベントが発生したコントロール</param>
		/// <param name="e">イベント引数</param>
		private void MemoryInfoDialog_Load(object sender, System.EventArgs e)
		{
			//ボーダーをシングル固定化
			this.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle;
		}

		/// <summary>
		/// 終了する
		/// </summary>
		private void btnClose_Click(object sender, System.EventArgs e)
		{
			// Leftボタン以外の場合は無動作
			if(!SharedClass.verifyMouseButtons(e , MouseButtons.Left))
			{
				// 無動作
				return;
			}
			//終了する
			this.Close();
		}
	}
}
