/*
 * Combines a title label, a NumericBox (MeasmentBox), a TrackBar and two step buttons into one
 * control for editing a single number. MeasmentBox holds the real value and its limits. The
 * TrackBar works only in integers, so values, limits and steps are multiplied or divided by
 * slider_scale, which is 10 to the power DecimalDigits, as they pass between the two. Edits from
 * either child go through the Measurement setter, which clamps the value and updates both
 * children; it clears eventenabled meanwhile so their ValueChanged handlers do not loop back.
 * Holding a button starts PushTimer for repeated steps, and OnResize arranges the parts in two
 * rows or one according to SliderStyle.
 */
using System;
using System.Drawing;
using System.ComponentModel;
using System.Windows.Forms;

namespace FZ_CustomControl
{
	/// <summary>
	/// SliderSet の概要の説明です。
	/// </summary>
	public class SliderSet : FZ_CustomControl.ControlBase
	{
        #region Windows フォーム デザイナで生成されたコード 
		/// <summary> 
		/// 必要なデザイナ変数です。
		/// </summary>
		private System.ComponentModel.IContainer components;

        /// <summary>
        /// Factor between the real value and TrackBar positions, equal to 10^DecimalDigits and
        /// recomputed in SetSliderScale; with DecimalDigits 2 it is 100, so a Measurement of 1.23
        /// puts the TrackBar at 123.
        /// </summary>
        private int slider_scale = 1;
        /// <summary>
        /// Cleared while this class writes into MeasmentBox or Slider itself, so their ValueChanged
        /// handlers skip the Measurement setter instead of re-entering it.
        /// </summary>
        private bool eventenabled = true;
        private LabelEx LabelText;
        private NumericBox MeasmentBox;
        private System.Windows.Forms.TrackBar Slider;
        private ImageButton BtnDown;
        private ImageButton BtnUp;
        private System.Windows.Forms.Timer PushTimer;
        /// <summary>
        /// Side of each step button in pixels, and also the unit OnResize uses for minimum widths
        /// and row centring.
        /// </summary>
        private static int BUTTON_SIZE = 25;
        /// <summary>
        /// Gap in pixels between the rows in the two-row layout, and between the value box and
        /// BtnDown in the one-row layout.
        /// </summary>
        private static int BUTTON_MARGIN = 5;


        #endregion

        #region protected override void Dispose( bool disposing )
		/// <summary>
		/// 使用されているリソースに後処理を実行します。
		/// </summary>
		protected override void Dispose( bool disposing )
		{
            // The designer container is disposed only on an explicit Dispose, not from a
            // finalizer.
            if (disposing && (components != null))
                components.Dispose();

            base.Dispose( disposing );
		}
        #endregion

        #region InitializeComponent の宣言

        /// <summary>
        /// Chooses the OnResize layout: Vertical puts the label and value on one row with the
        /// slider row below; any other value puts everything on one row.
        /// </summary>
        private ARRAYSTYLE sliderStyle;
        /// <summary>
        /// Signed step in real units that PushTimer adds on each tick; it is 0 whenever no button
        /// is held or a limit has been reached.
        /// </summary>
        private double tickval;
        /// <summary>
        /// Delay in milliseconds from pressing a button to the first auto-repeat step.
        /// </summary>
        private int pushMargin;
        /// <summary>
        /// Period in milliseconds between auto-repeat steps after the first one.
        /// </summary>
        private int interval;
        /// <summary>
        /// When true, the label and value box are hidden and the slider row moves to the top.
        /// </summary>
        private bool trackbar_only;

        /// <summary> 
        /// デザイナ サポートに必要なメソッドです。このメソッドの内容を
        /// コード エディタで変更しないでください。
        /// </summary>
        private void InitializeComponent() {
            this.Slider = new System.Windows.Forms.TrackBar();
            this.BtnUp = new FZ_CustomControl.ImageButton();
            this.BtnDown = new FZ_CustomControl.ImageButton();
            this.MeasmentBox = new FZ_CustomControl.NumericBox();
            this.LabelText = new FZ_CustomControl.LabelEx();
            this.PushTimer = new System.Windows.Forms.Timer();


            this.SuspendLayout();
            // 
            // Slider
            // 
            this.Slider.Location = new System.Drawing.Point(30, 25);
            this.Slider.Name = "Slider";
            this.Slider.Size = new System.Drawing.Size(180, 30);
            this.Slider.TabIndex = 0;
            this.Slider.TabStop = false;
            this.Slider.ValueChanged += new System.EventHandler(this.Slider_ValueChanged);
            // 
            // BtnUp
            // 
            this.BtnUp.BorderColor = System.Drawing.Color.Empty;
            this.BtnUp.ButtonStyle = FZ_CustomControl.ButtonStyle.Push;
            this.BtnUp.DataIdent = "";
            this.BtnUp.DataType = FZ_CustomControl.DATATYPE.None;
            this.BtnUp.DropDownMenu = null;
            this.BtnUp.Font = new System.Drawing.Font("ＭＳ ゴシック", 10F, System.Drawing.FontStyle.Bold);
            this.BtnUp.Icon = null;
            this.BtnUp.IconDisabled = null;
            this.BtnUp.ImageDisabled = null;
            this.BtnUp.ImageEnabledOFF = null;
            this.BtnUp.ImageEnabledON = null;
            this.BtnUp.Location = new System.Drawing.Point(210, 25);
            this.BtnUp.Name = "BtnUp";
            this.BtnUp.RefreshWindow = null;
            this.BtnUp.Size = new System.Drawing.Size(30, 30);
            this.BtnUp.StopChangeEvent = true;
            this.BtnUp.TabIndex = 4;
            this.BtnUp.TabStop = false;
            this.BtnUp.Text = ">";
            this.BtnUp.TextAlign = System.Drawing.ContentAlignment.TopCenter;
            this.BtnUp.TextIdent = "";
            this.BtnUp.TransparentBackground = false;
            this.BtnUp.UnitNo = -1;
            this.BtnUp.Click += new System.EventHandler(this.BtnUp_Click);
            this.BtnUp.MouseDown += new System.Windows.Forms.MouseEventHandler(this.BtnUp_MouseDown);
            this.BtnUp.MouseUp += new System.Windows.Forms.MouseEventHandler(this.Btn_MouseUp);
            // 
            // BtnDown
            // 
            this.BtnDown.BorderColor = System.Drawing.Color.Empty;
            this.BtnDown.ButtonStyle = FZ_CustomControl.ButtonStyle.Push;
            this.BtnDown.DataIdent = "";
            this.BtnDown.DataType = FZ_CustomControl.DATATYPE.None;
            this.BtnDown.DropDownMenu = null;
            this.BtnDown.Enabled = false;
            this.BtnDown.Font = new System.Drawing.Font("ＭＳ ゴシック", 10F, System.Drawing.FontStyle.Bold);
            this.BtnDown.Icon = null;
            this.BtnDown.IconDisabled = null;
            this.BtnDown.ImageDisabled = null;
            this.BtnDown.ImageEnabledOFF = null;
            this.BtnDown.ImageEnabledON = null;
            this.BtnDown.Location = new System.Drawing.Point(0, 25);
            this.BtnDown.Name = "BtnDown";
            this.BtnDown.RefreshWindow = null;
            this.BtnDown.Size = new System.Drawing.Size(30, 30);
            this.BtnDown.StopChangeEvent = true;
            this.BtnDown.TabIndex = 3;
            this.BtnDown.TabStop = false;
            this.BtnDown.Text = "<";
            this.BtnDown.TextAlign = System.Drawing.ContentAlignment.TopCenter;
            this.BtnDown.TextIdent = "";
            this.BtnDown.TransparentBackground = false;
            this.BtnDown.UnitNo = -1;
            this.BtnDown.Click += new System.EventHandler(this.BtnDown_Click);
            this.BtnDown.MouseDown += new System.Windows.Forms.MouseEventHandler(this.BtnDown_MouseDown);
            this.BtnDown.MouseUp += new System.Windows.Forms.MouseEventHandler(this.Btn_MouseUp);
            // 
            // MeasmentBox
            // 
            this.MeasmentBox.DataIdent = "";
            this.MeasmentBox.DataType = FZ_CustomControl.DATATYPE.None;
            this.MeasmentBox.DecimalDigits = 3;
            this.MeasmentBox.Font = new System.Drawing.Font("ＭＳ ゴシック", 10F);
            this.MeasmentBox.Location = new System.Drawing.Point(120, 0);
            this.MeasmentBox.MaxValue = 9999999.999D;
            this.MeasmentBox.Measurement = 0D;
            this.MeasmentBox.MinValue = -9999999.999D;
            this.MeasmentBox.Name = "MeasmentBox";
            this.MeasmentBox.RefreshWindow = null;
            this.MeasmentBox.Size = new System.Drawing.Size(120, 20);
            this.MeasmentBox.StopChangeEvent = true;
            this.MeasmentBox.TabIndex = 1;
            this.MeasmentBox.TabStop = false;
            this.MeasmentBox.TextIdent = "";
            this.MeasmentBox.TransparentBackground = false;
            this.MeasmentBox.UnitNo = -1;
            this.MeasmentBox.Value = 0D;
            this.MeasmentBox.ValueChanged += new System.EventHandler(this.MeasmentBox_ValueChanged);
            this.MeasmentBox.DrawUpdate += new System.EventHandler(this.OnDrawUpdate);
            this.MeasmentBox.EnabledChanged += new System.EventHandler(this.MeasmentBox_EnabledChanged);
            // 
            // LabelText
            // 
            this.LabelText.DataIdent = "";
            this.LabelText.DataType = FZ_CustomControl.DATATYPE.None;
            this.LabelText.Font = new System.Drawing.Font("ＭＳ ゴシック", 10F);
            this.LabelText.Location = new System.Drawing.Point(0, 0);
            this.LabelText.Name = "LabelText";
            this.LabelText.RefreshWindow = null;
            this.LabelText.Size = new System.Drawing.Size(120, 20);
            this.LabelText.StopChangeEvent = true;
            this.LabelText.TabIndex = 0;
            this.LabelText.TabStop = false;
            this.LabelText.Text = "label";
            this.LabelText.TextAlign = System.Drawing.ContentAlignment.TopLeft;
            this.LabelText.TextIdent = "";
            this.LabelText.TransparentBackground = true;
            this.LabelText.UnitNo = -1;
            // 
            // PushTimer
            // 
            this.PushTimer.Tick += new System.EventHandler(this.PushTimer_Tick);
            // 
            // SliderSet
            // 
            this.Controls.Add(this.BtnUp);
            this.Controls.Add(this.BtnDown);
            this.Controls.Add(this.Slider);
            this.Controls.Add(this.MeasmentBox);
            this.Controls.Add(this.LabelText);
            this.Size = new System.Drawing.Size(240, 55);
            this.TabStop = false;
            this.TransparentBackground = true;
            this.ResumeLayout(false);
        }
        #endregion


        /// <summary>
        /// コンストラクタ
        /// </summary>
        public SliderSet() {

            //初期化
            InitializeComponent();

            // ０ｍ８↑Ｆｕｓｉｏｎで表示時のみスライダーを特殊サイズへ調整する
            if(SharedClass.verifyFusionForm()) {
                // With AutoSize off, OnResize can give the TrackBar the fixed heights 45, 23 or
                // 26; otherwise the TrackBar would size its own height.
                Slider.AutoSize = false;
            }

            // コントロールサイズ調整(ボタン、スライダ一括指定)
            BtnDown.Size = new Size(BUTTON_SIZE, BUTTON_SIZE);
            // Both buttons are square; the slider's width set here is replaced by the final
            // OnResize call.
            BtnUp.Size = new Size(BUTTON_SIZE, BUTTON_SIZE);
            Slider.Size = new Size(BUTTON_SIZE, BUTTON_SIZE + 10);

            // デフォルトプロパティセットアップ
            MinValue = 0;
            // The limits are set before Measurement so the value 0 is clamped against them.
            // DecimalDigits is set before the step sizes because SetSliderScale re-applies the
            // limits and steps through the new scale.
            MaxValue = 100;
            Measurement = 0;
            DecimalDigits = 0;
            LargeChange = 10;
            SmallChange = 1;
            // Replaces the tick spacing of 1 that the MaxValue setter derived, since (100 - 0) /
            // 100 is 1.
            TickFrequency = 10;
            TickStyle = TickStyle.BottomRight;
            // With these defaults, holding a button waits 500 ms and then steps every 100 ms.
            PushMargin = 500;
            Interval = 100;
            // Assigned to the field, not the property, so no layout runs here; the OnResize call
            // at the end of the constructor does the layout.
            sliderStyle = ARRAYSTYLE.Vertical;
            // A Top of 25 places the buttons and slider below the 20-pixel label row; TrackBarOnly
            // switches these between 0 and 25.
            BtnDown.Top = 25;
            BtnUp.Top = 25;
            Slider.Top = 25;

            // コンテキストメニュー(全体のコンテキストメニューに対応する
            Slider.ContextMenu = null;
            BtnUp.ContextMenu = null;
            BtnDown.ContextMenu = null;
            MeasmentBox.ContextMenu = null;
            LabelText.ContextMenu = null;
            // MeasmentBox_EnabledChanged later removes this same menu and restores it as the value
            // box is disabled or enabled.
            ContextMenu = menu;

            // 最終サイズ調整
            OnResize(new EventArgs());

        }

        #region 内部プロパティ

        // プロパティ変更イベント
        #region event EventHandler ValueChanged

        private EventHandler bf;
        /// <summary>
        /// Valueプロパティ値変更通知イベント
        /// </summary>
        public event EventHandler ValueChanged
        {
            // Subscriptions are stored in bf under a lock on this control, so adding and removing
            // handlers are serialized.
            add
            {
                lock (this)
                {
                    bf += value;
                }
            }
            remove
            {
                lock (this)
                {
                    bf -= value;
                }
            }
        }

        /// <summary>
        /// Valueプロパティ値変更通知イベントの送信
        /// </summary>
        public void OnValueChanged(object sender, EventArgs e)
        {
            // StopChangeEvent, inherited from the base class, silences the notification.
            if (this.StopChangeEvent)
            {
                return;
            }

            if (bf != null)
            {
                // Listeners always receive this control as sender, even though the call arrives
                // from MeasmentBox's ValueChanged (wired in ParentForm_Load).
                bf(this, e);
            }
        }

        #endregion


        /// <summary>
        /// 最小値プロパティ
        /// </summary>
        public double MinValue
        {
            get
            {
                return MeasmentBox.MinValue;
            }
            set
            {
                // MeasmentBox keeps the real minimum, so the getter reads it back unscaled.
                MeasmentBox.MinValue = value;

                // １１／２２改良：スライダのツマミをマウスでスライドさせた際に
                // １単位以上の差が出るようで、TickFrequency（スライダのマス目単位）
                // をスライダ上限／１００にする(基本的にスライダにより
                // 操作され、テキスト直接入力は滅多にないため）
                Slider.TickFrequency = (int)Math.Max(Slider.TickFrequency, (Slider.Maximum - value) / 100);
                // The TrackBar gets the scaled and rounded minimum; with DecimalDigits 2, a
                // minimum of 0.125 gives 12.5, which Math.Round's default round-half-to-even turns
                // into 12.
                Slider.Minimum  = (int)Math.Round(value * slider_scale, 0);
                // BtnDown can be used only when the value is above the new minimum and MeasmentBox
                // itself is enabled.
                if (MeasmentBox.Value <= MinValue)
                {
                    this.BtnDown.Enabled = false;
                }
                else
                {
                    this.BtnDown.Enabled = MeasmentBox.Enabled;
                }
            }
        }

        /// <summary>
        /// 最大値プロパティ
        /// </summary>
        public double MaxValue
        {
            get
            {
                return MeasmentBox.MaxValue;
            }
            set
            {
                MeasmentBox.MaxValue = value;
                // １１／２２改良：スライダのツマミをマウスでスライドさせた際に
                // １単位以上の差が出るようで、TickFrequency（スライダのマス目単位）
                // をスライダ上限／１００にする(基本的にスライダにより
                // 操作され、テキスト直接入力は滅多にないため）
                Slider.TickFrequency = (int)Math.Max(Slider.TickFrequency, (value - Slider.Minimum) / 100);

                // The scaled maximum is rounded the same way as the minimum; BtnUp is then enabled
                // only if the value is below it and MeasmentBox is enabled.
                Slider.Maximum  = (int)Math.Round(value * slider_scale, 0);
                if (MeasmentBox.Value >= MaxValue)
                {
                    this.BtnUp.Enabled = false;
                }
                else
                {
                    this.BtnUp.Enabled = MeasmentBox.Enabled;
                }
            }
        }

        /// <summary>
        /// 測定値プロパティ
        /// </summary>
        public double Measurement
        {
            get
            {
                return MeasmentBox.Value;
            }
            set
            {
                // All writes below run with eventenabled cleared, so the children's ValueChanged
                // handlers ignore them.
                this.eventenabled = false;

                // Reaching either limit clamps the value and also stops auto-repeat; for example,
                // holding BtnDown at 0.5 with minimum 0 and step 1 gives -0.5, which is clamped to
                // 0 and the timer stops.
                if (value <= MinValue)
                {
                    value = MinValue;
                    this.PushTimer.Enabled = false;
                    tickval = 0;
                }
                if (value >= MaxValue)
                {
                    value = MaxValue;
                    this.PushTimer.Enabled = false;
                    tickval = 0;
                }

                // If MeasmentBox raises ValueChanged here, MeasmentBox_ValueChanged ignores it
                // while eventenabled is false.
                MeasmentBox.Value = value;
                // The stored box value is read back and scaled with the same rounding used for
                // Slider.Minimum and Slider.Maximum.
                Slider.Value = (int)Math.Round(MeasmentBox.Value * slider_scale, 0);
                Invalidate();

                // Re-enabled only after both children hold the new value.
                this.eventenabled = true;

            }
        }

        /// <summary>
        /// 小数点以下桁数プロパティ
        /// </summary>
        public int DecimalDigits
        {
            get
            {
                return MeasmentBox.DecimalDigits;
            }
            set
            {
                // The scale must be recomputed right after the digits change, or the TrackBar's
                // integer range would keep the old resolution.
                MeasmentBox.DecimalDigits = value;
                SetSliderScale();
            }
        }


        /// <summary>
        /// 大移動の値プロパティ
        /// </summary>
        public double LargeChange
        {
            get
            {
                // Converts the TrackBar's integer step back to real units; a TrackBar step of 5 at
                // scale 100 reads as 0.05.
                return (double)Slider.LargeChange / (double)slider_scale;
            }
            set
            {
                // Stores the step as TrackBar ticks; 0.05 at scale 100 becomes 5.
                Slider.LargeChange = (int)Math.Round(value * slider_scale, 0);
            }
        }


        /// <summary>
        /// 小移動の値プロパティ
        /// </summary>
        public double SmallChange
        {
            get
            {
                return (double)Slider.SmallChange / (double)slider_scale;
            }
            set
            {
                Slider.SmallChange = (int)Math.Round(value * slider_scale, 0);
            }
        }


        /// <summary>
        /// 目盛りの間隔プロパティ
        /// </summary>
        public double TickFrequency
        {
            get
            {
                // TickFrequency is not re-applied by SetSliderScale, so its tick count stays the
                // same when DecimalDigits changes.
                return (double)Slider.TickFrequency / (double)slider_scale;
            }
            set
            {
                Slider.TickFrequency = (int)Math.Round(value * slider_scale, 0);
            }
        }


        /// <summary>
        /// 目盛り位置プロパティ
        /// </summary>
        public TickStyle TickStyle
        {
            get
            {
                return Slider.TickStyle;
            }
            set
            {
                Slider.TickStyle = value;
                // A new tick style changes the fixed slider height OnResize picks in the
                // Fusion-form case, but only the next resize applies it.
                Invalidate();
            }
        }


        /// <summary>
        /// プッシュ時スライダ値移動間隔プロパティ
        /// </summary>
        public int PushMargin
        {
            get
            {
                // Read by the MouseDown handlers as the first timer interval.
                return pushMargin;
            }
            set
            {
                pushMargin = value;
            }
        }


        /// <summary>
        /// プッシュ時スライダ値移動間隔プロパティ
        /// </summary>
        public int Interval
        {
            get
            {
                // PushTimer_Tick switches the timer to this interval after the first delay.
                return interval;
            }
            set
            {
                interval = value;
            }
        }

        /// <summary>
        /// １１／２２改良：スライダーの向きを変えられるようにしてみた
        /// </summary>
        public ARRAYSTYLE SliderStyle
        {
            get
            {
                return sliderStyle;
            }
            set
            {
                // A new style changes the whole arrangement, so layout runs again at once.
                sliderStyle = value;
                OnResize(new EventArgs());
                Invalidate();
            }
        }

        /// <summary>
        /// スライダタイトルプロパティ
        /// </summary>
        public string Title
        {
            get
            {
                return LabelText.Text;
            }
            set
            {
                LabelText.Text = value;
            }
        }


		/// <summary>
		/// Routed to MeasmentBox; the slider area is repainted immediately, and the context menu's
		/// menuDataIdent is kept in step.
		/// </summary>
		public string DataIdent
		{
			get
			{
				return MeasmentBox.DataIdent;
			}
			set
			{
				MeasmentBox.DataIdent=value;
                Invalidate(Slider.Bounds);
                Update();
				menuDataIdent.DataIdent=value;
			}
		}


        /// <summary>
        /// Declared with new, so code that holds this control as ControlBase sets the base property
        /// only and MeasmentBox is not updated.
        /// </summary>
        public new DATATYPE DataType
		{
			get
			{
                return base.DataType;
            }
			set
			{
				base.DataType=value;
				MeasmentBox.DataType=value;
                Invalidate(Slider.Bounds);
                Update();
			}
        }

        /// <summary>
        /// Passes the unit number on to MeasmentBox, again hiding the base member rather than
        /// overriding it.
        /// </summary>
        public new int UnitNo
        {
            get
            {
                return base.UnitNo;
            }
            set
            {
                base.UnitNo = value;
                MeasmentBox.UnitNo = value;
            }
        }

        /// <summary>
        /// Tells the designer that false is the default; the value is also pushed down to
        /// MeasmentBox.
        /// </summary>
        [DefaultValue(false)]
        public new bool ZeroPaddingIgnored
        {
            get
            {
                return base.ZeroPaddingIgnored;
            }
            set
            {
                base.ZeroPaddingIgnored = value;
                MeasmentBox.ZeroPaddingIgnored = value;
            }
        }

        /// <summary>
        /// つまみのみ表示させるかどうかの設定
        /// </summary>
        public bool TrackBarOnly
        {
            get
            {
                return this.trackbar_only;
            }
            set
            {
                this.trackbar_only = value;

                // Hiding the top row moves the slider and buttons to Top 0; OnResize then
                // recomputes the height without the label row.
                if (value)
                {
                    this.LabelText.Visible = false;
                    this.MeasmentBox.Visible = false;

                    this.Slider.Top = 0;

                    this.BtnDown.Top = 0;
                    this.BtnUp.Top = 0;
                }
                else
                {
                    this.LabelText.Visible = true;
                    this.MeasmentBox.Visible = true;

                    this.Slider.Top = 25;

                    this.BtnDown.Top = 25;
                    this.BtnUp.Top = 25;
                }

                // サイズ変更の通知をする
                this.OnResize(EventArgs.Empty);
            }
        }

        #endregion


        #region protected override void OnResize( EventArgs e )
        /// <summary>
        /// コントロールサイズ変更時の処理
        /// コントロールが横に長すぎるのはよくないので、専用のサイズ変更イベントを追加する
        /// </summary>
        protected override void OnResize( EventArgs e )
        {
            // Two-row layout: the label and value share the top row and the buttons and slider
            // share the row below.
            if (sliderStyle == ARRAYSTYLE.Vertical)
            {
                // Enforces room for both buttons plus a minimum slider; a width of 60 becomes 75,
                // and setting Width here re-enters OnResize.
                if (Width < BUTTON_SIZE * 3)
                    Width = BUTTON_SIZE * 3;

				// In the Fusion form only the slider height is fixed, chosen by tick style, and
				// the control's own height is left alone.
				if(SharedClass.verifyFusionForm()) {
					if(Slider.TickStyle == TickStyle.Both) {
						Slider.Height = 45;
					}
					else if(Slider.TickStyle == TickStyle.None) {
						Slider.Height = 23;
					}
					else {
						Slider.Height = 26;
					}
				}
					// オプションボタンの場所が変わらないように工夫

				else if(!trackbar_only) {
					// Otherwise the height fits both rows: label height plus slider height plus
					// the 5-pixel margin.
					Height		= LabelText.Height + Slider.Height + BUTTON_MARGIN;
				}
				else {
					Height = Slider.Height;
				}

                // ラベル配置
                LabelText.Location = new Point(0, 0);
                // The label takes the left half and the value box the right half; at a width of
                // 240 each is 120 pixels wide.
                LabelText.Size = new Size(Width / 2,LabelText.Height);
                MeasmentBox.Location = new Point(LabelText.Width, 0);
                MeasmentBox.Size = new Size(Width - LabelText.Width, MeasmentBox.Height);

                // スライダー
                BtnDown.Location = new Point(0, BtnDown.Top);
                // The buttons sit at the two edges of their row and the slider fills the space
                // between; at a width of 240 the slider starts at x 25 and is 190 wide.
                BtnUp.Location = new Point(Width - BtnUp.Width, BtnUp.Top);
                Slider.Location = new Point(BtnDown.Width, Slider.Top);
                Slider.Size = new Size(Width - BtnUp.Width - BtnDown.Width,Slider.Height);

            }
            else
            {
                // One-row layout. Widths under 150 are raised to 155, so a width of 100 becomes
                // 155.
                if (Width < BUTTON_SIZE * 6)
                    Width = BUTTON_SIZE * 6 + BUTTON_MARGIN;

				if(SharedClass.verifyFusionForm()) {
					if(Slider.TickStyle == TickStyle.Both) {
						Slider.Height = 45;
					}
					else if(Slider.TickStyle == TickStyle.None) {
						Slider.Height = 23;
					}
					else {
						Slider.Height = 26;
					}
				}
				else {
					// Outside the Fusion form the control is exactly one slider tall.
					Height = Slider.Height;
				}

                // ラベル配置
                LabelText.Size = new Size((int)(Width * 0.3), LabelText.Height);
                // Label and value box each take 30% of the width and are centred vertically in a
                // 25-pixel row; a 20-pixel box gets y = (25 - 20) / 2 = 2.
                LabelText.Location = new Point(
                    0, (BUTTON_SIZE - LabelText.Height)/2);
                MeasmentBox.Size = new Size((int)(Width * 0.3), MeasmentBox.Height);
                MeasmentBox.Location = new Point(
                    LabelText.Width, (BUTTON_SIZE - MeasmentBox.Height)/2);

                // スライダー
                BtnDown.Location
                    = new Point(MeasmentBox.Location.X + MeasmentBox.Width
							+ BUTTON_MARGIN,0);
                // BtnDown follows the value box after the 5-pixel margin, and BtnUp is pinned to
                // the right edge.
                BtnUp.Location
                    = new Point(Width - BUTTON_SIZE, 0);
                // The slider starts 1 pixel to the right of BtnDown.
                Slider.Location
                    = new Point(BtnDown.Location.X + BUTTON_SIZE + 1, 0);
                // The slider width is whatever is left after the label, box, both buttons and the
                // margin; at a width of 300 it is 300 - 90 - 90 - 25 - 25 - 5 = 65.
                Slider.Size
                    = new Size(Width
                    - LabelText.Width - MeasmentBox.Width - BtnDown.Width
                    - BtnUp.Width - BUTTON_MARGIN,Slider.Height);
            }
            // The base method runs after the layout, so Resize subscribers see the final child
            // bounds.
            base.OnResize( e );
        }
        #endregion

        #region protected override void OnPaint( PaintEventArgs e )
        /// <summary>
        /// 描画処理
        /// </summary>
        protected override void OnPaint( PaintEventArgs e )
        {
			try {
				// The base drawing, the parent background fetch and the buffer swap all run before
				// the slider colour is set.
				base.OnPaint( e );

				GetBackgroundImageFromParent();
				SwapBuffers(e.Graphics);
                // The slider takes MeasmentBox's background when that is red, gold or cyan, and
                // the control's own background otherwise.
                if (MeasmentBox.BackColor == Color.Red)
                    Slider.BackColor = Color.Red;
                else if(MeasmentBox.BackColor == Color.Gold)
                    Slider.BackColor = Color.Gold;
                else if (MeasmentBox.BackColor == Color.Cyan)
                    Slider.BackColor = Color.Cyan;
                else
                    Slider.BackColor = this.BackColor;

			}
            catch (OutOfMemoryException ex) {
				// Only out-of-memory failures are handled here; any other exception still
				// propagates.
				SharedClass.ExceptionOutOfMemory(ex);
			}
        }
        #endregion

        #region protected override void ParentForm_Load( object sender, EventArgs e )
        /// <summary>
        /// 親フォーム起動時イベント
        /// </summary>
        protected override void ParentForm_Load( object sender, EventArgs e )
        {


            // MeasmentBox gets the same RefreshWindow as this control once the form is loading.
            MeasmentBox.RefreshWindow = RefreshWindow;

            // Replaces the title with the result of GetText on its current text.
            LabelText.Text = GetText(LabelText.Text);

            // Runs the value through the setter again, so it is clamped to the limits and the
            // slider matches the box before listeners are wired.
            Measurement = MeasmentBox.Value;

            // External ValueChanged listeners are reached only from this point on; earlier changes
            // reach nobody.
            MeasmentBox.ValueChanged += new EventHandler(OnValueChanged);

            // Transparency is applied after the base load, so it overrides any colours the base
            // class set.
            base.ParentForm_Load( sender, e );

            if(this.TransparentBackground)
                this.BackColor = Color.Empty;

            this.Slider.BackColor = Color.Empty;
            this.LabelText.BackColor = Color.Empty;

        }
        #endregion

        #region private void SetSliderScale()
        /// <summary>
        /// スライダースケールの計算
        /// </summary>
        private void SetSliderScale()
        {
            // 内部！伝送倍率
            slider_scale = 1;
            // The loop gives 10^DecimalDigits, for example 1000 for 3 digits; zero or negative
            // digits leave the scale at 1.
            for (int i = 0;i < MeasmentBox.DecimalDigits;i++)
            {
                slider_scale = slider_scale * 10;
            }

            // Min/Max再セット
            MaxValue = MaxValue;
            // Re-assigning the limits through their setters recomputes Slider.Minimum and
            // Slider.Maximum with the new scale; MaxValue is applied first.
            MinValue = MinValue;

            // These keep the integer TrackBar step, because the getter already divides by the new
            // scale. Raising DecimalDigits from 0 to 2 turns a step of 1 into 0.01, so set the
            // steps after DecimalDigits.
            SmallChange = SmallChange;
            LargeChange = LargeChange;
        }
        #endregion

        #region private void MeasmentBox_ValueChanged( object sender, EventArgs e )
        /// <summary>
        /// Typed input passes through the Measurement setter, which clamps it and moves the slider.
        /// </summary>
        private void MeasmentBox_ValueChanged( object sender, EventArgs e )
        {
            if (eventenabled)
                Measurement = MeasmentBox.Value;
        }
        #endregion

        #region private void Slider_ValueChanged( object sender, EventArgs e )
        private void Slider_ValueChanged( object sender, EventArgs e )
        {
            // A slider position is converted back to real units; position 123 at scale 100 gives
            // 1.23.
            if (eventenabled)
                Measurement = (double)Slider.Value / (double)slider_scale;
        }
        #endregion

        #region private void BtnDown_Click( object sender, EventArgs e )
        private void BtnDown_Click( object sender, EventArgs e )
        {
            // Only a left-button click counts.
            if (!SharedClass.verifyMouseButtons(e, MouseButtons.Left)) {
                return;
            }

            // One SmallChange in real units; the setter clamps the result at the minimum.
            Measurement -= ((double)(Slider.SmallChange) / (double)slider_scale);

        }
        #endregion

        #region private void BtnUp_Click( object sender, EventArgs e )
        private void BtnUp_Click( object sender, EventArgs e )
        {
            if (!SharedClass.verifyMouseButtons(e, MouseButtons.Left)) {
                return;
            }

            Measurement += ((double)(Slider.SmallChange) / (double)slider_scale);

        }
        #endregion

        #region private void BtnDown_MouseDown( object sender, MouseEventArgs e )
        private void BtnDown_MouseDown( object sender, MouseEventArgs e )
        {
            if (!SharedClass.verifyMouseButtons(e, MouseButtons.Left)) {
                return;
            }

            // Stores a negative step for PushTimer; the first tick waits pushMargin so a short
            // click does not also auto-repeat.
            tickval = -((double)(Slider.SmallChange) / (double)slider_scale);
            PushTimer.Interval = pushMargin;
            PushTimer.Enabled = true;
        }
        #endregion

        #region private void BtnUp_MouseDown( object sender, MouseEventArgs e )
        /// <summary>
        /// Mirrors BtnDown_MouseDown with a positive step.
        /// </summary>
        private void BtnUp_MouseDown( object sender, MouseEventArgs e )
        {
            if (!SharedClass.verifyMouseButtons(e, MouseButtons.Left)) {
                return;
            }

            tickval = (double)(Slider.SmallChange) / (double)slider_scale;
            PushTimer.Interval = pushMargin;
            PushTimer.Enabled = true;

        }
        #endregion

        #region private void Btn_MouseUp( object sender, MouseEventArgs e )
        /// <summary>
        /// Shared by both buttons: releasing the left button stops auto-repeat and clears the step.
        /// </summary>
        private void Btn_MouseUp( object sender, MouseEventArgs e )
        {
            if (!SharedClass.verifyMouseButtons(e, MouseButtons.Left)) {
                return;
            }

            this.PushTimer.Enabled = false;
            this.tickval = 0;
        }
        #endregion

        #region private void PushTimer_Tick( object sender, EventArgs e )
        private void PushTimer_Tick( object sender, EventArgs e )
        {
            // After the first delay, every later tick comes at Interval, 100 ms by default.
            PushTimer.Interval = interval;

            // Adds the held step; the Measurement setter stops the timer once a limit is hit.
            Measurement += tickval;
        }
        #endregion

        #region private void OnDrawUpdate( object sender, EventArgs e )
        /// <summary>
        /// Handles MeasmentBox's DrawUpdate event and is also called directly. It realigns the
        /// slider and button states without going through Measurement.
        /// </summary>
        private void OnDrawUpdate( object sender, EventArgs e )
        {
            // The previous flag is saved and restored rather than forced to true, so a call made
            // while Measurement is running does not re-enable events too early.
            bool before = this.eventenabled;

            this.eventenabled = false;

            // スライダを合わせる
            Slider.Value = (int)Math.Round(MeasmentBox.Value * slider_scale, 0);

            // [> \ < ボタン有効化
            if (this.MeasmentBox.Value <= this.MinValue)
            {
                this.BtnDown.Enabled = false;
            }
            else
            {
                this.BtnDown.Enabled = MeasmentBox.Enabled;
            }

            if (MeasmentBox.Value >= MaxValue)
            {
                this.BtnUp.Enabled = false;
            }
            else
            {
                this.BtnUp.Enabled = MeasmentBox.Enabled;
            }

            this.eventenabled = before;
        }
        #endregion

        #region private void MeasmentBox_EnabledChanged( object sender, EventArgs e )
        /// <summary>
        /// MeasmentBox's enabled state decides whether the slider, buttons and context menu can be
        /// used.
        /// </summary>
        private void MeasmentBox_EnabledChanged( object sender, EventArgs e )
        {
            // ボタン、Slider 有効化
            if (MeasmentBox.Enabled)
            {
                Slider.Enabled = true;
                // On enabling, OnDrawUpdate re-derives the button states from the current value
                // instead of turning both buttons on.
                this.OnDrawUpdate(null, null);
                ContextMenu = menu;
            }
            // 無効
            else
            {
                // On disabling, everything is turned off and the context menu is removed.
                BtnUp.Enabled = false;
                Slider.Enabled = false;
                BtnDown.Enabled = false;
                ContextMenu = null;
            }
            // Repaints the slider area at once so its new enabled look shows immediately.
            Invalidate(Slider.Bounds);
            Update();
		}
        #endregion

        #region protected override void OnEnabledChanged( EventArgs e )
        /// <summary>
        /// When turned on, the control stays enabled only if MeasmentBox is enabled; otherwise it
        /// turns itself off again, which runs this method once more with Enabled false.
        /// </summary>
        protected override void OnEnabledChanged( EventArgs e )
        {
            if (Enabled) {
                Enabled = MeasmentBox.Enabled;
            }
            base.OnEnabledChanged( e );
        }
        #endregion

    }
}
