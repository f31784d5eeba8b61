/*
 * Combines a NumericBox with a decrement ImageButton and an increment ImageButton to form a spin
 * control whose value stays within the box's limits. A left click steps the value once by
 * PushChange. Pressing a button also arms PushTimer, which fires first after PushMargin
 * milliseconds and then every Interval milliseconds, adding the signed step held in tickval until
 * release or until a limit is reached. Every assignment goes through the Value setter, which
 * clamps the value, stops repetition at a limit and refreshes which buttons are enabled.
 * AdjustMode picks a side-by-side or stacked layout applied in OnResize, and base-class property
 * changes are copied to the inner box.
 */
using System;
using System.ComponentModel;
using System.Drawing;
using System.Windows;
using System.Windows.Forms;
using FZ_FormBase;

namespace FZ_CustomControl
{
    /// <summary>
    /// 値セットコントロール
    /// </summary>
    public class ValueSetControl : FZ_CustomControl.ControlBase
	{
		// ----------------------------------------------------------------------
		// 定数
		// ----------------------------------------------------------------------
		// ボタンサイズ
		private static int BUTTON_SIZE   = 25;
		// ボタン配置間隔
		private static int BUTTON_MARGIN = 5;

		// ----------------------------------------------------------------------
		// プライベートメンバ変数
		// ----------------------------------------------------------------------
		private System.ComponentModel.IContainer components;
		/// <summary>
		/// Holds the actual value, its limits and its digits; the wrapper properties read and write
		/// through it.
		/// </summary>
		private NumericBox ValueBox;
		private ImageButton BtnDown;
		private ImageButton BtnUp;
		/// <summary>
		/// Drives auto-repeat while a button is held; on its first tick its period switches from
		/// the margin to the repeat interval.
		/// </summary>
		private System.Windows.Forms.Timer PushTimer;

		// ----------------------------------------------------------------------
		// プロパティ変数
		// ----------------------------------------------------------------------
		// 値調整方向
		private ARRAYSTYLE adjustMode;
		// 押し変更値
		private double pushChange;

		// ----------------------------------------------------------------------
		// プライベート変数
		// ----------------------------------------------------------------------
		// 押し変更値
		private double tickval;
		// 押しマージン時間
		private int pushMargin;
		// 押し間隔時間
		private int interval;
		/** ValueSetControl クラスの新しいインスタンスを初期化します。
		 */
		public ValueSetControl()
		{
			//
			// Windows フォーム デザイナ サポートに必要です。
			//
			InitializeComponent();

			// リサイズに対し、サイズ可変としないが、一部はリサイズさせるために
			// ここで RESIZE メッセージ対応処理を行う
			BtnUp.Size   = new Size(BUTTON_SIZE,BUTTON_SIZE);
			// Sizes the buttons to BUTTON_SIZE so the offsets computed in OnResize match their
			// real size.
			BtnDown.Size = new Size(BUTTON_SIZE,BUTTON_SIZE);

			// 内部変数初期化
			tickval = 0;
			// 規定値初期化
			PushMargin  = 500;
			// Timer periods are in milliseconds: 500 before the first repeat, then 100 between
			// repeats.
			Interval    = 100;
			PushChange  = 1;
			// Assigned last because the setter calls OnResize, which lays out the buttons sized
			// above.
			AdjustMode  = ARRAYSTYLE.Horizontal;

			// アプリケーション内部で編集していない時に右クリックしても、
			// デフォルトのメニューが表示されないようにする
			// このコントロールの編集メニューの取得は contextMenu で行うので
			// ValueBox.contextMenu は null とする
			ValueBox.ContextMenu = null;
			BtnDown.ContextMenu = null;
			BtnUp.ContextMenu = null;
			// The whole control uses the inherited menu; ValueBox_EnabledChanged removes it while
			// the box is disabled and restores it afterwards.
			ContextMenu = menu;
		}

		/// <summary>
		/// リソースをクリーンアップします。
		/// </summary>
		protected override void Dispose( bool disposing )
		{
			if( disposing )
			{
				// Only a non-null container is disposed.
				if( components != null )
					components.Dispose();
			}
			base.Dispose( disposing );
		}

		// ----------------------------------------------------------------------
		/// <summary>
		/// デザイナ サポートに必要なメソッドです。このメソッドの内容を
		/// コード エディタで変更しないでください。
		/// </summary>
		private void InitializeComponent()
		{
			this.ValueBox = new FZ_CustomControl.NumericBox();
			this.BtnDown = new FZ_CustomControl.ImageButton();
			this.BtnUp = new FZ_CustomControl.ImageButton();
			this.PushTimer = new System.Windows.Forms.Timer();
			this.SuspendLayout();
			// 
			// ValueBox
			// 
			this.ValueBox.DataIdent = "";
			this.ValueBox.DataType = FZ_CustomControl.DATATYPE.None;
			this.ValueBox.DecimalDigits = 3;
			this.ValueBox.Font = new System.Drawing.Font("ＭＳ ゴシック", 10F, System.Drawing.FontStyle.Regular);
			this.ValueBox.Location = new System.Drawing.Point(0, 2);
			this.ValueBox.MaxValue = 9999999.999D;
			this.ValueBox.Measurement = 0D;
			this.ValueBox.MinValue = -9999999.999D;
			this.ValueBox.Name = "ValueBox";
			this.ValueBox.RefreshWindow = null;
			this.ValueBox.Size = new System.Drawing.Size(120, 20);
			this.ValueBox.StopChangeEvent = true;
			this.ValueBox.TabIndex = 0;
			this.ValueBox.TextIdent = "";
			this.ValueBox.TransparentBackground = false;
			this.ValueBox.UnitNo = -1;
			this.ValueBox.Value = 0D;
			this.ValueBox.ValueChanged += new System.EventHandler(this.ValueBox_ValueChanged);
			this.ValueBox.DrawUpdate += new System.EventHandler(this.ValueBox_DrawUpdate);
			this.ValueBox.EnabledChanged += new System.EventHandler(this.ValueBox_EnabledChanged);
			// 
			// BtnDown
			// 
			this.BtnDown.BorderColor = System.Drawing.Color.Empty;
			this.BtnDown.ButtonStyle = FZ_CustomControl.ButtonStyle.Push;
			this.BtnDown.DataIdent = "";
			this.BtnDown.DataType = FZ_CustomControl.DATATYPE.None;
			this.BtnDown.DropDownMenu = null;
			this.BtnDown.Icon = null;
			this.BtnDown.IconDisabled = null;
			this.BtnDown.ImageDisabled = null;
			this.BtnDown.ImageEnabledOFF = null;
			this.BtnDown.ImageEnabledON = null;
			this.BtnDown.Location = new System.Drawing.Point(125, 0);
			this.BtnDown.Name = "BtnDown";
			this.BtnDown.RefreshWindow = null;
			this.BtnDown.Size = new System.Drawing.Size(25, 25);
			this.BtnDown.StopChangeEvent = true;
			this.BtnDown.TabIndex = 1;
			this.BtnDown.Text = "<";
			this.BtnDown.TextAlign = System.Drawing.ContentAlignment.TopCenter;
			this.BtnDown.TextIdent = "";
			this.BtnDown.TransparentBackground = false;
			this.BtnDown.UnitNo = -1;
			this.BtnDown.Click += new System.EventHandler(this.BtnDown_Click);
			this.BtnDown.MouseDown += new System.Windows.Forms.MouseEventHandler(this.BtnDown_MouseDown);
			this.BtnDown.MouseUp += new System.Windows.Forms.MouseEventHandler(this.Btn_MouseUp);
			// 
			// BtnUp
			// 
			this.BtnUp.BorderColor = System.Drawing.Color.Empty;
			this.BtnUp.ButtonStyle = FZ_CustomControl.ButtonStyle.Push;
			this.BtnUp.DataIdent = "";
			this.BtnUp.DataType = FZ_CustomControl.DATATYPE.None;
			this.BtnUp.DropDownMenu = null;
			this.BtnUp.Icon = null;
			this.BtnUp.IconDisabled = null;
			this.BtnUp.ImageDisabled = null;
			this.BtnUp.ImageEnabledOFF = null;
			this.BtnUp.ImageEnabledON = null;
			this.BtnUp.Location = new System.Drawing.Point(150, 0);
			this.BtnUp.Name = "BtnUp";
			this.BtnUp.RefreshWindow = null;
			this.BtnUp.Size = new System.Drawing.Size(25, 25);
			this.BtnUp.StopChangeEvent = true;
			this.BtnUp.TabIndex = 2;
			this.BtnUp.Text = ">";
			this.BtnUp.TextAlign = System.Drawing.ContentAlignment.TopCenter;
			this.BtnUp.TextIdent = "";
			this.BtnUp.TransparentBackground = false;
			this.BtnUp.UnitNo = -1;
			this.BtnUp.Click += new System.EventHandler(this.BtnUP_Click);
			this.BtnUp.MouseDown += new System.Windows.Forms.MouseEventHandler(this.BtnUP_MouseDown);
			this.BtnUp.MouseUp += new System.Windows.Forms.MouseEventHandler(this.Btn_MouseUp);
			// 
			// PushTimer
			// 
			this.PushTimer.Tick += new System.EventHandler(this.PushTimer_Tick);
			// 
			// ValueSetControl
			// 
			this.Controls.Add(this.BtnUp);
			this.Controls.Add(this.BtnDown);
			this.Controls.Add(this.ValueBox);
			this.Size = new System.Drawing.Size(175, 25);
			this.ResumeLayout(false);

		}

		// ----------------------------------------------------------------------
		// イベント
		// ----------------------------------------------------------------------
		/// <summary>
		/// 値変更イベント
		/// </summary>
		public event System.EventHandler ValueChanged;

		// ----------------------------------------------------------------------
		/// <summary>
		/// 値変更イベントの発行
		/// </summary>
		/// <param name="e">イベント引数</param>
		public void OnValueChanged(System.EventArgs e)
		{
			// イベント停止中は発行しない
			if ( this.StopChangeEvent )
			{
				// With StopChangeEvent set, subscribers are not notified, even though the value
				// itself has already changed.
				return;
			}
			// Null when nobody has subscribed.
			if ( ValueChanged != null )
			{
				// The sender is this control, not the inner button or box.
				ValueChanged(this, e);
			}
		}

		// ----------------------------------------------------------------------
		// プロパティ
		// ----------------------------------------------------------------------
		// ----------------------------------------------------------------------
		/** 下限値を得る
		 * @return 値
		/** 下限値を設定する
		 * @param 値
		 */
		public double MinValue
		{
			// Limits are stored only in ValueBox, so reads and writes go straight through to it.
			get { return ValueBox.MinValue; }
			set {   ValueBox.MinValue = value;		// 最小値の代入
					// Refreshes button enablement for the new limit; the current value is not
					// re-clamped here.
					ValueBox_DrawUpdate(null, null);	// 画面更新
				}
		}
		// ----------------------------------------------------------------------
		/** 上限値を得る
		 * @return 値
		/** 上限値を設定する
		 * @param 値
		 */
		public double MaxValue
		{
			// Same pass-through and refresh as MinValue.
			get { return ValueBox.MaxValue; }
			set {   ValueBox.MaxValue = value;		// 最大値の代入
					ValueBox_DrawUpdate(null, null);	// 画面更新
				}
		}
		// ----------------------------------------------------------------------
		/** 値を得る
		 * @return 値
		/** 値を設定する
		 * @param 値
		 */
		public double Value
		{
			get { return ValueBox.Value; }
			// Uses <= so a value exactly at the limit also stops auto-repeat; MinValue 0, value
			// 0.5 and a down step of 1 give -0.5, which is stored as 0.
			set {   if ( value <= MinValue )
					{
						// 値の下限制限
						value = MinValue;
						// Stops auto-repeat so a held button cannot keep pushing past the limit.
						PushTimer.Enabled = false;
						// Clears the pending step so that a late tick adds nothing.
						tickval = 0;
					}
					// Checked after the lower clamp, so if MinValue exceeds MaxValue the result
					// ends at MaxValue.
					if ( value >= MaxValue )
					{
						// 値の上限制限
						value = MaxValue;
						PushTimer.Enabled = false;
						tickval = 0;
					}
					// The clamped value is written to the box before the button states are
					// recomputed from it.
					ValueBox.Value = value;		// 値の代入
					// At MinValue this disables BtnDown, and at MaxValue it disables BtnUp.
					ValueBox_DrawUpdate(null,null);	// 画面更新
				}
		}
		// ----------------------------------------------------------------------
		/** 小数値を得る
		 * @return 値
		/** 小数値を設定する
		 * @param 値
		 */
		public int DecimalDigits
		{
			get { return ValueBox.DecimalDigits; }
			// Passed straight to the box without a redraw.
			set { ValueBox.DecimalDigits = value; }
		}
		// ----------------------------------------------------------------------
		/** 押し時の変更値を得る
		 * @return 値
		/** 押し時の変更値を設定する
		 * @param 値
		 */
		public double PushChange
		{
			get { return this.pushChange; }
			// Size of each step; the button pressed supplies the sign, so a negative value would
			// reverse both buttons.
			set { this.pushChange = value; }
		}
		// ----------------------------------------------------------------------
		/** 押し時のマージン時間を得る
		 * @return 値
		/** 押し時のマージン時間を設定する
		 * @param 値
		 */
		public int PushMargin
		{
			get { return this.pushMargin; }
			// Read only on MouseDown, so a change made during a hold applies from the next press.
			set {   this.pushMargin = value;
				}
		}
		// ----------------------------------------------------------------------
		/** 押し時間隔時間を得る
		 * @return 値
		/** 押し時間隔時間を設定する
		 * @param 値
		 */
		public int Interval
		{
			get { return this.interval; }
			// Read at every tick, so a change takes effect on the next repeat.
			set { this.interval = value; }
		}
		// ----------------------------------------------------------------------
		/** 値調整方向を得る
		 * @return 値
		/** 値調整方向を設定する
		 * @param 値
		 */
		public ARRAYSTYLE AdjustMode
		{
			get { return this.adjustMode; }
			set {   this.adjustMode = value;
					// Any value other than Horizontal gets the stacked layout.
					if      ( value == ARRAYSTYLE.Horizontal )
					{
						// 水平時

						// ▲▼から<>に
						BtnDown.Text = "<"; 
						BtnUp.Text = ">"; 
					}
					else
					{
						// 垂直時

						// <>から▲▼に
						BtnDown.Text = "▼";
						BtnUp.Text = "▲";
					}
					// Lays the parts out again at once, because the two modes need different
					// heights.
					this.OnResize(new System.EventArgs());		// 再配置
				}
		}
		// ----------------------------------------------------------------------
		/** リサイズ時の再配置
		 * @param e イベント引数
		 */
		protected override void OnResize(System.EventArgs e)
		{
			// Horizontal mode places the box, then the down and up buttons, in one 25-pixel row.
			if( this.adjustMode == ARRAYSTYLE.Horizontal )
			{
				// 水平時?

				// サイズ
				this.Height = BUTTON_SIZE;
				// A minimum width of 100 leaves at least 45 pixels for the box.
				if ( this.Width < BUTTON_SIZE*4 )
				{
					this.Width = BUTTON_SIZE*4;
				}
				// 値入力ボックス
				ValueBox.Location = new System.Drawing.Point(0, 
					(BUTTON_SIZE-ValueBox.Height)/2);
				// The box width is Width minus two buttons and the margin; at width 175 that is
				// 120, which puts BtnDown at 125 and BtnUp at 150, the designer positions.
				ValueBox.Size     = new System.Drawing.Size(this.Width-BUTTON_SIZE*2-BUTTON_MARGIN, 
					ValueBox.Height);
				// ↓ボタン
				BtnDown.Location = new System.Drawing.Point(ValueBox.Location.X + ValueBox.Width + BUTTON_MARGIN, 0);

				// ↑ボタン
				BtnUp.Location = new System.Drawing.Point(BtnDown.Location.X + BUTTON_SIZE, 0);
			}
			else
			{
				// 垂直時

				// サイズ
				this.Height = BUTTON_SIZE*2;
				// Vertical mode is two buttons high with up above down; the minimum width of 75
				// leaves the box 45 pixels.
				if ( this.Width < BUTTON_SIZE*3 )
				{
					this.Width = BUTTON_SIZE*3;
				}
				// 値入力ボックス
				ValueBox.Location = new System.Drawing.Point(0, 
					(BUTTON_SIZE*2-ValueBox.Height)/2);
				// Only one button width is reserved; at width 175 the box gets 145 and both
				// buttons sit at x 150, with down at y 25.
				ValueBox.Size     = new System.Drawing.Size(this.Width-BUTTON_SIZE-BUTTON_MARGIN, 
					ValueBox.Height);

				// ↓ボタン
				BtnDown.Location = new System.Drawing.Point(ValueBox.Location.X + ValueBox.Width + BUTTON_MARGIN, 
					BUTTON_SIZE);

				// ↑ボタン
				BtnUp.Location = new System.Drawing.Point(BtnDown.Location.X, 0);
			}
			// The base handler runs after the layout is done.
			base.OnResize(e);
		}

		// ----------------------------------------------------------------------
		/// <summary>
		/// イベントハンドラ処理
		/// (ペイント)
		/// </summary>
		/// <param name="e">イベント引数</param>
		protected override void OnPaint (PaintEventArgs e)
		{
			// Only OutOfMemoryException is caught and passed to SharedClass; other exceptions
			// leave OnPaint.
			try
			{
				// 基底クラス処理
				base.OnPaint (e);

				// 背景画像を親より得る
				this.GetBackgroundImageFromParent();

				// 画面書きかえ
				this.SwapBuffers(e.Graphics);
			}
			catch (System.OutOfMemoryException oe)
			{
				// メモリ不足の例外処理
				SharedClass.ExceptionOutOfMemory(oe);
			}
		}

		// ----------------------------------------------------------------------
		/// <summary>
		/// 値の取得
		/// </summary>
		protected override void GetDataProc()
		{
			// 値の取得、設定
			this.Value = this.ValueBox.Value;

			// 基底クラスの GetDataProc
			base.GetDataProc();
		}

		// ----------------------------------------------------------------------
		/// <summary>
		/// リフレッシュウインドウ変更時のイベントハンドラ処理    
		/// </summary>
		protected override void OnChangeRefreshWindow()
		{
			// Keeps the inner box tied to the same refresh target as this control.
			this.ValueBox.RefreshWindow = this.RefreshWindow;

			// 基底クラスのイベントハンドラ処理
			base.OnChangeRefreshWindow();
		}
		// ----------------------------------------------------------------------
		/// <summary>
		/// データ識別名称の変更処理
		/// </summary>
		protected override void OnChangeDataIdent()
		{
			// 値設定用コントロールのデータ識別名称を設定する
			this.ValueBox.DataIdent = this.DataIdent;

			// 基底クラスのメソッドを呼ぶ
			base.OnChangeDataIdent();

			// 右クリックメニューの左クリック姿のコントロールの DataIdent を更新する
			this.menuDataIdent.DataIdent = this.DataIdent;
		}
		// ----------------------------------------------------------------------
		/// <summary>
		/// ユニット番号の変更
		/// </summary>
		protected override void OnChangeUnitNo()
		{
			// Forwarded so that the inner box tracks the same unit number.
			this.ValueBox.UnitNo = this.UnitNo;

			// 基底クラスの OnChangeUnitNo
			base.OnChangeUnitNo();
		}

		// ----------------------------------------------------------------------
		/// <summary>
		/// データタイプが変更された
		/// </summary>
		protected override void OnChangeDataType()
		{
			// Forwarded before the base handler runs.
			this.ValueBox.DataType = this.DataType;

			// 基底クラスの OnChangeDataType
			base.OnChangeDataType();
		}
		// ----------------------------------------------------------------------
		/// <summary>
		/// stopChangeEvent プロパティ変更時処理のオーバーライド
		/// </summary>
		protected override void OnStopChangeEventChange()
		{
			try
			{
				// Exceptions raised by the inner box here are caught and ignored.
				this.ValueBox.StopChangeEvent = this.StopChangeEvent;
			}
			catch
			{
				// 何もしない
			}
		}
		// ----------------------------------------------------------------------
		/// <summary>
		///  ▲下ボタクリック
		/// </summary>
		/// <param name="sender">イベントが発生したコントロール</param>
		/// <param name="e">イベント引数</param>
		private void BtnDown_Click(object sender, System.EventArgs e)
		{
			// ボタン引数チェック
			if(!SharedClass.verifyMouseButtons(e , MouseButtons.Left))
			{
				// 無動作
				return;
			}
			// 値を変更値を減じて設定する
			this.Value -= this.pushChange;

			// Raised after every accepted click, even when clamping left the value where it was.
			this.OnValueChanged(new System.EventArgs());
		}
		// ----------------------------------------------------------------------
		/// <summary>
		/// ▲上ボタクリック
		/// </summary>
		/// <param name="sender">イベントが発生したコントロール</param>
		/// <param name="e">イベント引数</param>
		private void BtnUP_Click(object sender, System.EventArgs e)
		{
			// ボタン引数チェック
			if(!SharedClass.verifyMouseButtons(e , MouseButtons.Left))
			{
				// 無動作
				return;
			}
			// 値を変更値を足して設定する
			this.Value += this.pushChange;

			// Mirrors the down path, with the step added instead of subtracted.
			this.OnValueChanged(new System.EventArgs());
		}
		// ----------------------------------------------------------------------
		/// <summary>
		///  ▲下ボタ押し
		/// </summary>
		/// <param name="sender">イベントが発生したコントロール</param>
		/// <param name="e">イベント引数</param>
		private void BtnDown_MouseDown(object sender, System.Windows.Forms.MouseEventArgs e)
		{
			// ボタン引数チェック
			if(!SharedClass.verifyMouseButtons(e , MouseButtons.Left))
			{
				// 無動作
				return;
			}
			// 値に変更値を減じた値を、繰り返し用(▲下ボタタイマ)に設定する
			this.tickval = 0 - this.pushChange;

			// マージン時間を、▲下ボタタイマに設定する
			this.PushTimer.Interval = this.pushMargin;

			// ▲下ボタタイマを有効する
			this.PushTimer.Enabled = true;
		}
		// ----------------------------------------------------------------------
		/// <summary>
		///  ▲上ボタ押し
		/// </summary>
		/// <param name="sender">イベントが発生したコントロール</param>
		/// <param name="e">イベント引数</param>
		private void BtnUP_MouseDown(object sender, System.Windows.Forms.MouseEventArgs e)
		{
			// ボタン引数チェック
			if(!SharedClass.verifyMouseButtons(e , MouseButtons.Left))
			{
				// 無動作
				return;
			}
			// 値に変更値を設定する
			this.tickval = this.pushChange;

			// マージン時間を、▲下ボタタイマに設定する
			this.PushTimer.Interval = this.pushMargin;

			// ▲下ボタタイマを有効する
			this.PushTimer.Enabled = true;
		}
		// ----------------------------------------------------------------------
		/// <summary>
		///  ▲下ボタ、▲上ボタ 上げ
		/// </summary>
		/// <param name="sender">イベントが発生したコントロール</param>
		/// <param name="e">イベント引数</param>
		private void Btn_MouseUp(object sender, System.Windows.Forms.MouseEventArgs e)
		{
			// ボタン引数チェック
			if(!SharedClass.verifyMouseButtons(e , MouseButtons.Left))
			{
				// 無動作
				return;
			}
			// 繰り返し用(▲下ボタタイマ)に 0 を設定する
			this.tickval = 0;

			// ▲下ボタタイマを無効する
			this.PushTimer.Enabled = false;
		}
		// ----------------------------------------------------------------------
		/// <summary>
		///  ▲下ボタ、▲上ボタ押し時間隔
		/// </summary>
		/// <param name="sender">イベントが発生したコントロール</param>
		/// <param name="e">イベント引数</param>
		private void PushTimer_Tick(object sender, System.EventArgs e)
		{
			// 間隔を、▲下ボタタイマに設定する
			this.PushTimer.Interval = this.interval;

			// 値を繰り返し値を足して設定する
			this.Value += this.tickval;


			// Raised on every tick; with the defaults, a one-second hold gives ticks near 500,
			// 600, 700, 800, 900 and 1000 ms, so about six steps and six notifications.
			this.OnValueChanged(new System.EventArgs());
		}

		// ----------------------------------------------------------------------
		/// <summary>
		///  値変更
		/// </summary>
		/// <param name="sender">イベントが発生したコントロール</param>
		/// <param name="e">イベント引数</param>
		///<remarks>
		///値入力ボックス値変更のイベントハンドラです。
		///表示された値を、値に設定します。(処理し直しという事です。)
		///</remarks>
		private void ValueBox_ValueChanged(object sender, System.EventArgs e)
		{
			// 表示された値を、値に設定する
			this.Value = this.ValueBox.Value;

			// Re-assigning through Value clamps the value typed into the box and refreshes the
			// buttons before subscribers are told.
			this.OnValueChanged(new System.EventArgs());
		}
		// ----------------------------------------------------------------------
		/// <summary>
		///  値入力ボックス表示更新
		/// </summary>
		/// <param name="sender">イベントが発生したコントロール</param>
		/// <param name="e">イベント引数</param>
		///<remarks>
		///値入力ボックスの表示更新が行われたときは、
		///値表示の 増減ボタ のイネイブ制御を行います。
		///
		///値≦下限値 のとき、 ▼ボタ をディスイネイブルにします
		///値≧上限値 のとき、 ▲ボタ をディスイネイブルにします
		///</remarks>
		private void ValueBox_DrawUpdate(object sender, System.EventArgs e)
		{
			// 無効状態時は表示更新をしない
			// (タイミングによって、無効なになるのが、遅くなる)
			if( ! this.ValueBox.Enabled )
			{
				// While the box is disabled, the buttons keep the disabled state set by
				// ValueBox_EnabledChanged.
				return;
			}

			// 値≦下限値 を調べる
			if  ( this.ValueBox.Value <= this.MinValue )
			{
				// 値≦下限値 のとき、 ▼ボタ をディスイネイブルにする
				this.BtnDown.Enabled = false;
			}
			else
			{
				// 値>下限値 のとき、 ▼ボタ をイネイブルにする
				this.BtnDown.Enabled = true;
			}

			// 値≧上限値 を調べる
			if  ( this.ValueBox.Value >= this.MaxValue )
			{
				// 値≧上限値 のとき、 ▲ボタ をディスイネイブルにする
				this.BtnUp.Enabled = false;
			}
			else
			{
				// 値<上限値 のとき、 ▲ボタ をイネイブルにする
				this.BtnUp.Enabled = true;
			}
		}
		// ----------------------------------------------------------------------
		/// <summary>
		///  値入力ボックスの有効状態 変更
		/// </summary>
		/// <param name="sender">イベントが発生したコントロール</param>
		/// <param name="e">イベント引数</param>
		///<remarks>
		///  値入力ボックスの有効状態 が変更されたとき
		///  +有効状態が有効のとき
		///  ++値入力ボックスの表示更新を行い、編集メニューをセットする。
		///  +有効状態が無効のとき
		///  ++▲下ボタ と、 ▲上ボタ をディスイネーブルにし、コンテキストメニューをクリアする。
		///</remarks>
		private void ValueBox_EnabledChanged(object sender, System.EventArgs e)
		{
			// 有効状態が有効のとき?
			if ( this.ValueBox.Enabled )
			{
				// Re-enabling recomputes both buttons from the current value and limits.
				this.ValueBox_DrawUpdate(null, null);
				// Restores the inherited menu that was removed while the box was disabled.
				this.ContextMenu = menu;
			}
			else
			{
				// Both buttons are disabled regardless of the value, and DrawUpdate leaves them
				// that way while the box stays disabled.
				this.BtnUp.Enabled = false;
				this.BtnDown.Enabled = false;
				// Removes the right-click menu while the box is disabled.
				this.ContextMenu = null;
			}
		}
	}
}
