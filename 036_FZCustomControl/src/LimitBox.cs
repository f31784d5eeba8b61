/*
 * Pairs two NumericBoxes as a lower and an upper limit with a dash between them. Shared settings
 * such as range, decimals, data type, unit, refresh window and StopChangeEvent are pushed down to
 * both boxes whenever they change. Each box keeps its own data item. Changes from a box are
 * re-raised from this control, first as the low or upper event and then as the general
 * ValueChanged. DrawUpdate is relayed with this control as its sender. OnResize lays out the three
 * children, and it runs again when the arrangement or the font changes.
 */
using System;
using System.Drawing;
using System.Windows.Forms;

namespace FZ_CustomControl
{
    /// <summary>
    /// A lower and an upper limit: two numeric boxes, side by side (Horizontal) or one above the
    /// other (Vertical), each bound to its own data item (DataIdentLow, DataIdentUpp).
    /// </summary>
    public class LimitBox : ControlBase
    {
        readonly NumericBox lowBox = new NumericBox();
        readonly NumericBox uppBox = new NumericBox();
        readonly Label dash = new Label();
        ARRAYSTYLE arrayMode = ARRAYSTYLE.Horizontal;

        public event EventHandler ValueChanged;
        public event EventHandler ValueChangedLow;
        public event EventHandler ValueChangedUpp;
        public event EventHandler DrawUpdate;

        public LimitBox()
        {
            dash.Text = "-";
            dash.TextAlign = ContentAlignment.MiddleCenter;
            // The children's ValueChanged events are routed through Raise, so the per-box event
            // fires before ValueChanged and StopChangeEvent can silence both.
            lowBox.ValueChanged += delegate (object s, EventArgs e) { Raise(ValueChangedLow); };
            uppBox.ValueChanged += delegate (object s, EventArgs e) { Raise(ValueChangedUpp); };
            lowBox.DrawUpdate += delegate (object s, EventArgs e) { if (DrawUpdate != null) DrawUpdate(this, e); };
            uppBox.DrawUpdate += delegate (object s, EventArgs e) { if (DrawUpdate != null) DrawUpdate(this, e); };
            // Both boxes paint their own opaque background, while this control paints only the
            // parent's image behind them.
            lowBox.TransparentBackground = false;
            uppBox.TransparentBackground = false;
            Controls.Add(lowBox);
            Controls.Add(dash);
            Controls.Add(uppBox);
            // Setting Size triggers OnResize, which gives the children their first layout.
            Size = new Size(200, 20);
        }

        void Raise(EventHandler handler)
        {
            // While events are stopped, neither the per-box event nor ValueChanged fires.
            if (StopChangeEvent)
                return;
            if (handler != null)
                handler(this, EventArgs.Empty);
            if (ValueChanged != null)
                ValueChanged(this, EventArgs.Empty);
        }

        public NumericBox LowBox { get { return lowBox; } }
        public NumericBox UppBox { get { return uppBox; } }

        public double LowValue
        {
            get { return lowBox.Value; }
            set { lowBox.Value = value; }
        }

        public double UppValue
        {
            get { return uppBox.Value; }
            set { uppBox.Value = value; }
        }

        public double MinValue
        {
            get { return lowBox.MinValue; }
            // The range setters write to both boxes, so the getters can read lowBox alone as long
            // as the range is set through this control.
            set { lowBox.MinValue = value; uppBox.MinValue = value; }
        }

        public double MaxValue
        {
            get { return lowBox.MaxValue; }
            set { lowBox.MaxValue = value; uppBox.MaxValue = value; }
        }

        public int DecimalDigits
        {
            get { return lowBox.DecimalDigits; }
            set { lowBox.DecimalDigits = value; uppBox.DecimalDigits = value; }
        }

        public ARRAYSTYLE ArrayMode
        {
            get { return arrayMode; }
            // Calls OnResize directly so the children are rearranged at once, without a size
            // change.
            set { arrayMode = value; OnResize(EventArgs.Empty); }
        }

        public string DataIdentLow
        {
            get { return lowBox.DataIdent; }
            set { lowBox.DataIdent = value; }
        }

        public string DataIdentUpp
        {
            get { return uppBox.DataIdent; }
            set { uppBox.DataIdent = value; }
        }

        protected override void OnResize(EventArgs e)
        {
            base.OnResize(e);
            if (arrayMode == ARRAYSTYLE.Vertical)
            {
                // Vertically, each box gets half the height minus the 10-pixel dash, at least 20
                // pixels. For example, a height of 50 puts the lower box at 0–20, the dash at
                // 20–30 and the upper box at 30–50. Below 50 the 20-pixel minimum pushes the upper
                // box past the bottom edge.
                int h = Math.Max(20, (Height - 10) / 2);
                lowBox.SetBounds(0, 0, Width, h);
                dash.SetBounds(0, h, Width, 10);
                uppBox.SetBounds(0, h + 10, Width, h);
            }
            else
            {
                // Horizontally, each box gets half the width minus the 16-pixel dash, at least 20
                // pixels; for example a width of 200 gives w = 92, with the dash at 92–108 and the
                // upper box at 108–200.
                int w = Math.Max(20, (Width - 16) / 2);
                lowBox.SetBounds(0, 0, w, Height);
                dash.SetBounds(w, 0, 16, Height);
                uppBox.SetBounds(w + 16, 0, w, Height);
            }
        }

        /// <summary>
        /// The data type, unit and refresh window are handed to the boxes, because each box reads
        /// and writes its own item.
        /// </summary>
        protected override void OnChangeDataType()
        {
            lowBox.DataType = DataType;
            uppBox.DataType = DataType;
        }

        protected override void OnChangeUnitNo()
        {
            lowBox.UnitNo = UnitNo;
            uppBox.UnitNo = UnitNo;
        }

        protected override void OnChangeRefreshWindow()
        {
            lowBox.RefreshWindow = RefreshWindow;
            uppBox.RefreshWindow = RefreshWindow;
        }

        protected override void OnStopChangeEventChange()
        {
            // Passing StopChangeEvent on also stops each box from writing its value back to its
            // item when the value is set.
            lowBox.StopChangeEvent = StopChangeEvent;
            uppBox.StopChangeEvent = StopChangeEvent;
        }

        protected override void OnFontChanged(EventArgs e)
        {
            base.OnFontChanged(e);
            // The layout is redone on a font change, because the child controls take the new font.
            OnResize(e);
        }

        protected override void OnPaint(PaintEventArgs e)
        {
            try
            {
                base.OnPaint(e);
                // Only the parent's background is drawn here; the boxes and the dash paint
                // themselves on top of it.
                GetBackgroundImageFromParent();
                SwapBuffers(e.Graphics);
            }
            catch (OutOfMemoryException ex)
            {
                SharedClass.ExceptionOutOfMemory(ex);
            }
        }
    }
}
