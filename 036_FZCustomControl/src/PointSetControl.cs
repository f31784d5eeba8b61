/*
 * Edits an X/Y point through two numeric fields flanked by four arrow buttons, and keeps both
 * values inside each field's own minimum and maximum. A click steps one axis by PushChange, while
 * holding a button loads a per-axis step into tickval and starts PushTimer, which waits PushMargin
 * ms and then repeats the step every Interval ms. Every write to PositionX or PositionY clamps the
 * value, halts repeating at a limit and re-enables or disables the arrow buttons. ValueChanged is
 * raised only while StopChangeEvent is false, and the constructor starts with it true.
 */
using System;
using System.Drawing;
using System.Windows.Forms;
using System.ComponentModel;
using Point = System.Drawing.Point;
using Timer = System.Windows.Forms.Timer;
using MouseEventArgs = System.Windows.Forms.MouseEventArgs;

#pragma warning disable 1591

namespace FZ_CustomControl
{
    public partial class PointSetControl : ControlBase
    {
        /// <summary>
        /// Layout unit in pixels: each arrow button is a 30 px square, so the control is always
        /// three buttons (90 px) tall.
        /// </summary>
        static int BUTTON_SIZE = 30;
        static int BUTTON_MARGIN = 5;

        private double pushChange;
        /// <summary>
        /// Per-tick step added by PushTimer_Tick: index 0 for X, index 1 for Y. A zero entry means
        /// that axis is not repeating.
        /// </summary>
        private double[] tickval;
        private int pushMargin;
        /// <summary>
        /// Repeat period in ms, used from the second tick on; PushMargin is the delay before the
        /// first tick.
        /// </summary>
        private int interval;

        public PointSetControl() {
            StopChangeEvent = true;
            InitializeComponent();
            tickval = new double[2];
            tickval[0] = 0;
            tickval[1] = 0;
            // Defaults: 1 unit per step, a 500 ms hold before repeating starts, then one step
            // every 100 ms.
            PushChange = 1;
            Interval = 100;
            PushMargin = 500;

            //refreshWindowの付け替え
            PointX.RefreshWindow = RefreshWindow;
            PointY.RefreshWindow = RefreshWindow;
        }

        public Point Position
        {
            get
            {
                // Both coordinates are truncated toward zero by the int cast, e.g. 12.7 gives 12
                // and -0.5 gives 0.
                return new Point((int)PositionX, (int)PositionY);
            }
            set
            {
                // Events are held back while both axes are written, so the pair raises at most one
                // ValueChanged; if StopChangeEvent was already true, none is raised.
                bool before = StopChangeEvent;
                StopChangeEvent = true;
                PositionX = value.X;
                PositionY = value.Y;
                StopChangeEvent = before;
                OnValueChanged(new EventArgs());
            }
        }

        public double MinX
        {
            get { return PointX.MinValue; }
            set { PointX.MinValue = value; }
        }

        public double MaxX
        {
            get { return PointX.MaxValue; }
            set { PointX.MaxValue = value; }
        }

        public double PositionX
        {
            get { return PointX.Value; }
            set
            {
                // Reaching the limit exactly also counts, so with MinX 0, holding Left from 1
                // gives 0 and stops X repeating at once. The timer is stopped only when Y has no
                // step queued as well.
                if (value <= MinX)  //MinX以下にはならないように
                {
                    value = MinX;
                    tickval[0] = 0;     //ボタン押し続けていても動作を終了
                    if (tickval[1] == 0) PushTimer.Enabled = false;
                }
                if (value >= MaxX)  //MaxX以上には行かないように
                {
                    value = MaxX;
                    tickval[0] = 0;     //ボタン押し続けていても動作を終了
                    if (tickval[1] == 0) PushTimer.Enabled = false;
                }
                PointX.Value = value;
                // Refreshes BtnLeft/BtnRight so the button pointing past a limit is disabled.
                PointX_DrawUpdate(null, null);
            }
        }

        public double MinY
        {
            get { return PointY.MinValue; }
            set { PointY.MinValue = value; }
        }

        public double MaxY
        {
            get { return PointY.MaxValue; }
            set { PointY.MaxValue = value; }
        }

        public double PositionY
        {
            get { return PointY.Value; }
            set
            {
                // Mirrors PositionX for Y; the timer stops only when X has no step queued either.
                if (value <= MinY)  //MinY以下にはならないように
                {
                    value = MinY;
                    tickval[1] = 0;     //ボタン押し続けていても動作を終了
                    if (tickval[0] == 0) PushTimer.Enabled = false;
                }
                if (value >= MaxY)  //MaxY以上には行かないように
                {
                    value = MaxY;
                    tickval[1] = 0;     //ボタン押し続けていても動作を終了
                    if (tickval[0] == 0) PushTimer.Enabled = false;
                }
                PointY.Value = value;
                PointY_DrawUpdate(null, null);
            }
        }

        public int DecimalDigits
        {
            // Only PointX is read; the two fields stay equal as long as digits are set through
            // this property.
            get { return PointX.DecimalDigits; }
            set { PointX.DecimalDigits = value;PointY.DecimalDigits = value; }
        }

        public double PushChange
        {
            get { return pushChange; }
            set { pushChange = value; }
        }

        public int PushMargin
        {
            get { return pushMargin; }
            set { pushMargin = value; }
        }

        public int Interval
        {
            get { return interval; }
            set { interval = value; }
        }

        public string DataIdentPosX
        {
            get { return PointX.DataIdent; }
            set { PointX.DataIdent = value; }
        }
        public string DataIdentPosY
        {
            get { return PointY.DataIdent; }
            set { PointY.DataIdent = value; }
        }

        [DefaultValue(false)]
        public new bool ZeroPaddingIgnored
        {
            // Hides the base property so a change also reaches both numeric fields.
            get { return base.ZeroPaddingIgnored; }
            set
            {
                base.ZeroPaddingIgnored = value;
                PointX.ZeroPaddingIgnored = value;
                PointY.ZeroPaddingIgnored = value;
            }
        }


        #region OnResize
        protected override void OnResize(EventArgs e)
        {
            // Height is pinned to 90 and width held at 210 or more, and the children are placed
            // from left to right. With width 235 and a 15 px comma label, each field is
            // (235-90-5-15)/2 = 62 wide at y 35. The comma sits at x 62, PointY at x 77, BtnLeft
            // at (144,30), BtnUp at (174,0), BtnDown at (174,60) and BtnRight at (204,30).
            if (Height != BUTTON_SIZE * 3)
                Height = BUTTON_SIZE * 3;
            if (Width < BUTTON_SIZE * 7)
                Width = BUTTON_SIZE * 7;
            if (PointX.Left != 0 || PointX.Top != (BUTTON_SIZE*3 - PointX.Height) / 2)
                PointX.Location = new Point(0, (BUTTON_SIZE*3 - PointX.Height) / 2);
            if (PointX.Width != (Width - BUTTON_SIZE*3 - BUTTON_MARGIN - LabelCanma.Width) / 2)
                PointX.Size = new Size((Width - BUTTON_SIZE*3 - BUTTON_MARGIN - LabelCanma.Width) / 2, PointX.Height);
            if (LabelCanma.Left != PointX.Location.X + PointX.Width || 
                LabelCanma.Top != PointX.Location.Y + BUTTON_MARGIN)
                LabelCanma.Location = new Point(PointX.Location.X + PointX.Width,
                      PointX.Location.Y + BUTTON_MARGIN);
            if (PointX.Left != LabelCanma.Location.X + LabelCanma.Width ||
                PointY.Top != (BUTTON_SIZE*3 - PointX.Height) / 2)
                PointY.Location = new Point(LabelCanma.Location.X + LabelCanma.Width,
                      (BUTTON_SIZE*3 - PointX.Height) / 2);
            if (PointY.Width != PointX.Width)
                PointY.Size = new Size(PointX.Width, PointY.Height);
            if (BtnLeft.Left != PointY.Location.X + PointY.Width + BUTTON_MARGIN)
                BtnLeft.Location = new Point(PointY.Location.X + PointY.Width + BUTTON_MARGIN,
                                                        BUTTON_SIZE);
            if (BtnUp.Left != BtnLeft.Location.X + BUTTON_SIZE)
                BtnUp.Location = new Point(BtnLeft.Location.X + BUTTON_SIZE, 0);
            if (BtnDown.Left != BtnUp.Location.X) 
                BtnDown.Location = new Point(BtnUp.Location.X, BUTTON_SIZE*2);
            if (BtnRight.Left != BtnUp.Location.X + BUTTON_SIZE) 
                BtnRight.Location = new Point(BtnUp.Location.X + BUTTON_SIZE,
                                                         BUTTON_SIZE);
            base.OnResize(e);
        }
        #endregion
        #region OnPaint
        protected override void OnPaint(PaintEventArgs e)
        {
            try
            {
                // Paints the base, fetches the parent's image behind the control, then copies the
                // buffer to the screen; an out-of-memory failure is passed to SharedClass instead
                // of propagating.
                base.OnPaint(e);
                GetBackgroundImageFromParent();
                SwapBuffers(e.Graphics);
            }
            catch (System.OutOfMemoryException ex)
            {
                SharedClass.ExceptionOutOfMemory(ex);
            }
        }
        #endregion

        #region OnStopChangeEventChange
        protected override void OnStopChangeEventChange()
        {
            try
            {
                // Copies the suppression flag to both fields so that they stay silent whenever
                // this control is silent.
                PointX.StopChangeEvent = StopChangeEvent;
                PointY.StopChangeEvent = StopChangeEvent;
            }
            catch{}
        }
        #endregion

        #region OnChangeDataType
        protected override void OnChangeDataType()
        {
            PointY.DataType = DataType;
            PointX.DataType = DataType;
        }
        #endregion

        #region OnChangeUnitNo
        protected override void OnChangeUnitNo() 
        {
            PointY.UnitNo = UnitNo;
            PointX.UnitNo = UnitNo;
        }
        #endregion

        #region BtnUp_Click
        private void BtnUp_Click(object sender, EventArgs e)
        {
            if (!SharedClass.verifyMouseButtons(e, MouseButtons.Left)) return;
            // Up lowers Y because screen Y grows downward; the setter clamps at MinY.
            PositionY -= pushChange;
        }
        #endregion
        #region BtnDown_Click
        private void BtnDown_Click(object sender, EventArgs e)
        {
            if (!SharedClass.verifyMouseButtons(e, MouseButtons.Left)) return;
            PositionY += pushChange;
        }
        #endregion
        #region BtnLeft_Click
        private void BtnLeft_Click(object sender, EventArgs e)
        {
            if (!SharedClass.verifyMouseButtons(e, MouseButtons.Left)) return;
            PositionX -= pushChange;
        }
        #endregion
        #region BtnRight_Click
        private void BtnRight_Click(object sender, EventArgs e)
        {
            if (!SharedClass.verifyMouseButtons(e, MouseButtons.Left)) return;
            PositionX += pushChange;
        }
        #endregion

        #region BtnUp_MouseDown
        private void BtnUp_MouseDown(object sender, MouseEventArgs e)
        {
            // Queues a Y-only step of -PushChange and arms the first tick after PushMargin.
            // Clearing the X entry ensures only one axis repeats.
            if (!SharedClass.verifyMouseButtons(e, MouseButtons.Left)) return;
            tickval[0] = 0;
            tickval[1] =  -PushChange;
            PushTimer.Interval = pushMargin;
            PushTimer.Enabled = true;
        }
        #endregion
        #region BtnDown_MouseDown
        private void BtnDown_MouseDown(object sender, MouseEventArgs e)
        {
            if (!SharedClass.verifyMouseButtons(e, MouseButtons.Left)) return;
            tickval[0] = 0;
            tickval[1] = PushChange;
            PushTimer.Interval = pushMargin;
            PushTimer.Enabled = true;
        }
        #endregion
        #region BtnLeft_MouseDown
        private void BtnLeft_MouseDown(object sender, MouseEventArgs e)
        {
            if (!SharedClass.verifyMouseButtons(e, MouseButtons.Left)) return;
            tickval[0] = -PushChange;
            tickval[1] = 0;
            PushTimer.Interval = pushMargin;
            PushTimer.Enabled = true;
        }
        #endregion
        #region BtnRight_MouseDown
        private void BtnRight_MouseDown(object sender, MouseEventArgs e)
        {
            if (!SharedClass.verifyMouseButtons(e, MouseButtons.Left)) return;
            tickval[0] = PushChange;
            tickval[1] = 0;
            PushTimer.Interval = pushMargin;
            PushTimer.Enabled = true;
        }
        #endregion

        #region Btn_MouseUp
        /// <summary>
        /// Shared by all four buttons: stops the timer and clears both steps. The Click handler
        /// still adds its own single step.
        /// </summary>
        private void Btn_MouseUp(object sender, MouseEventArgs e)
        {
            if (!SharedClass.verifyMouseButtons(e, MouseButtons.Left)) return;
            PushTimer.Enabled = false;
            tickval[0] = 0;
            tickval[1] = 0;
        }
        #endregion

        #region PushTimer_Tick
        private void PushTimer_Tick(object sender, EventArgs e)
        {
            // Switches from the initial PushMargin delay to the steady Interval after the first
            // tick.
            PushTimer.Interval = interval;
            // Both axes go through the clamping setters, and a setter hitting a limit can stop the
            // timer mid-tick.
            PositionX += tickval[0];
            PositionY += tickval[1];
        }
        #endregion

        #region PointX_ValueChanged
        private void PointX_ValueChanged(object sender, EventArgs e)
        {
            // Writing the value back through the setter clamps a typed-in value and refreshes the
            // buttons before listeners are told.
            PositionX = PositionX;
            OnValueChanged(new EventArgs());
        }
        #endregion

        #region PointY_ValueChanged
        private void PointY_ValueChanged(object sender, EventArgs e)
        {
            PositionY = PositionY;
            OnValueChanged(new EventArgs());
        }
        #endregion

        #region PointX_DrawUpdate
        private void PointX_DrawUpdate(object sender, EventArgs e)
        {
            // A disabled field leaves its buttons as PointX_EnabledChanged set them, which is
            // disabled.
            if (!PointX.Enabled) return;
            // Right is usable only below MaxValue and Left only above MinValue, so at a limit only
            // the inward button remains enabled.
            BtnRight.Enabled = (PointX.Value < PointX.MaxValue);
            BtnLeft.Enabled = (PointX.Value > PointX.MinValue);
        }
        #endregion

        #region PointY_DrawUpdate
        private void PointY_DrawUpdate(object sender, EventArgs e)
        {
            if (!PointY.Enabled) return;
            // Down raises Y, so it is tied to MaxValue and Up to MinValue.
            BtnDown.Enabled = (PointY.Value < PointY.MaxValue);
            BtnUp.Enabled = (PointY.Value > PointY.MinValue);
        }
        #endregion

        #region PointX_EnabledChanged
        private void PointX_EnabledChanged(object sender, EventArgs e)
        {
            // Re-enabling recomputes the buttons from the current value rather than enabling both.
            if (PointX.Enabled) PointX_DrawUpdate(null, null);
            else
            {
                BtnLeft.Enabled = false;
                BtnRight.Enabled = false;
            }
        }
        #endregion

        #region PointY_EnabledChanged
        private void PointY_EnabledChanged(object sender, EventArgs e)
        {
            if (PointY.Enabled) PointY_DrawUpdate(null,null);
            else
            {
                BtnUp.Enabled = false;
                BtnDown.Enabled = false;
            }
        }
        #endregion

        #region OnEnabledChanged
        protected override void OnEnabledChanged(EventArgs e)
        {
            // Invalidating each child repaints it to show the control's new enabled state.
            PointX.Invalidate();
            PointY.Invalidate();
            BtnLeft.Invalidate();
            BtnRight.Invalidate();
            BtnUp.Invalidate();
            BtnDown.Invalidate();
            base.OnEnabledChanged(e);
        }
        #endregion

        #region イベント処理
        //イベントの内容は追加しないで下さい

        public event EventHandler ValueChanged;

        public void OnValueChanged(EventArgs e)
        {
            // A single gate for every ValueChanged this control raises, including those from
            // Position and from both fields.
            if (StopChangeEvent) return;
            if (ValueChanged != null)
                this.ValueChanged(this, e);
        }
        #endregion イベント処理
    }
}
