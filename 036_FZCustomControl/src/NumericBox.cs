using System;
using System.Drawing;
using System.Globalization;
using System.Windows.Forms;

namespace FZ_CustomControl
{
    /// <summary>
    /// A numeric entry box bound to a data item. A typed value is taken on Enter or when the box
    /// is left; a value that is not a number or lies outside MinValue..MaxValue, or that the host
    /// refuses, is not taken: the box shows the old value on red. A value set (e.g. by the arrows
    /// of a ValueSetControl) is written too, unless StopChangeEvent is set.
    /// </summary>
    public class NumericBox : ControlBase
    {
        readonly TextBox box;
        double value;
        double minValue = double.MinValue;
        double maxValue = double.MaxValue;
        int decimalDigits;
        Color defaultColor = Color.White;

        /// <summary>Raised when the value changes (entered or set), unless StopChangeEvent is set.</summary>
        public event EventHandler ValueChanged;

        /// <summary>Raised whenever the shown value is redrawn.</summary>
        public event EventHandler DrawUpdate;

        public NumericBox()
        {
            box = new TextBox();
            box.Dock = DockStyle.Fill;
            box.TextAlign = HorizontalAlignment.Right;
            box.KeyDown += box_KeyDown;
            box.Leave += box_Leave;
            Controls.Add(box);
            Size = new Size(100, 20);
            ShowValue();
        }

        public double Value
        {
            get { return value; }
            set { bool changed = this.value != value; this.value = value; ShowValue(); if (changed && !StopChangeEvent) TrySetData(value); if (changed) OnValueChanged(EventArgs.Empty); }
        }

        public double MinValue
        {
            get { return minValue; }
            set { minValue = value; }
        }

        public double MaxValue
        {
            get { return maxValue; }
            set { maxValue = value; }
        }

        public int DecimalDigits
        {
            get { return decimalDigits; }
            set { decimalDigits = Math.Max(0, value); ShowValue(); }
        }

        /// <summary>The box's number: the same as Value.</summary>
        public double Measurement
        {
            get { return Value; }
            set { Value = value; }
        }

        public override string Text
        {
            get { return box == null ? base.Text : box.Text; }
            set { base.Text = value; }
        }

        public void OnValueChanged(EventArgs e)
        {
            if (StopChangeEvent)
                return;
            if (ValueChanged != null)
                ValueChanged(this, e);
        }

        void ShowValue()
        {
            box.Text = value.ToString("F" + decimalDigits, CultureInfo.InvariantCulture);
            if (DrawUpdate != null)
                DrawUpdate(this, EventArgs.Empty);
        }

        void box_KeyDown(object sender, KeyEventArgs e)
        {
            if (e.KeyCode == Keys.Enter)
            {
                TakeInput();
                e.Handled = true;
            }
            else if (e.KeyCode == Keys.Escape)
                ShowValue();
        }

        void box_Leave(object sender, EventArgs e)
        {
            TakeInput();
        }

        /// <summary>Takes the typed text as the new value; false when it is refused.</summary>
        internal bool TakeInput()
        {
            double v;
            if (box.Text == value.ToString("F" + decimalDigits, CultureInfo.InvariantCulture))
                return true;
            bool ok = double.TryParse(box.Text, NumberStyles.Float, CultureInfo.InvariantCulture, out v)
                && v >= minValue && v <= maxValue;
            if (ok)
            {
                v = Math.Round(v, decimalDigits);
                if (!StopChangeEvent && TrySetData(v) != 0)
                    ok = false;
            }
            if (!ok)
            {
                ShowValue();
                box.BackColor = Color.Red;
                return false;
            }
            value = v;
            box.BackColor = defaultColor;
            ShowValue();
            OnValueChanged(EventArgs.Empty);
            return true;
        }

        protected override void GetDataProc()
        {
            Value = GetData(value);
            RefreshStateBackColor();
        }

        /// <summary>Gold: the item can't be edited here; cyan: a variable is assigned to it.</summary>
        void RefreshStateBackColor()
        {
            defaultColor = Color.White;
            if (SharedClass.verifyFusionForm())
            {
                if (!IsEditableParameter())
                    defaultColor = Color.Gold;
                else if (IsVariableAssigned())
                    defaultColor = Color.Cyan;
            }
            box.BackColor = defaultColor;
            Enabled = defaultColor != Color.Gold;
        }

        /// <summary>The colour of the entry box: red after a refused value, else the state colour.</summary>
        public override Color BackColor
        {
            get { return box == null ? base.BackColor : box.BackColor; }
            set { if (box != null && value != Color.Empty) box.BackColor = value; }
        }

        protected override void OnEnabledChanged(EventArgs e)
        {
            base.OnEnabledChanged(e);
            box.ForeColor = Enabled ? Color.Black : Color.Gray;
            if (DrawUpdate != null)
                DrawUpdate(this, EventArgs.Empty);
        }
    }
}
