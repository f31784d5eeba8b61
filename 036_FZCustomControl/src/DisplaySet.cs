/*
 * Lays out labelled editor rows in a base control, with the caption at x = 0 and the editor at x =
 * 115, one row every 26 pixels, and routes every editor's change event to one handler that raises
 * ValueChanged. DisplaySet and TextStyleSet add their own rows in their constructors and then call
 * AddColorRows, so the colour and judgement rows always come after theirs. Property setters go
 * through Set, which raises the loading flag so that values loaded by the host do not raise
 * ValueChanged; only edits by the user do. Combo-box properties expose the selected index, and an
 * index out of range clears the selection.
 */
using System;
using System.Drawing;
using System.Windows.Forms;

namespace FZ_CustomControl
{
    /// <summary>
    /// The colour part of the display settings of the result display: the colour kind (by
    /// judgement or fixed RGB), the RGB values and the judgement (a string or a value between a
    /// lower and an upper limit). Any change by the user raises ValueChanged; the host stores the
    /// values (the DataIdent_ properties name its data items).
    /// </summary>
    public abstract class StyleSetBase : ControlBase
    {
        /// <summary>
        /// Index 0 is "Judge" and 1 is "Fixed"; LineColor and TextColor expose this index, with -1
        /// for no selection.
        /// </summary>
        protected readonly ComboBox cmbColor = new ComboBox();
        protected readonly NumericBox numR = new NumericBox(), numG = new NumericBox(), numB = new NumericBox();
        protected readonly TextBox txtJudge = new TextBox();
        protected readonly NumericBox numLow = new NumericBox(), numUpp = new NumericBox();
        protected readonly Label lblJudgeValue = new Label();
        /// <summary>
        /// Only shown in lblJudgeValue; setting it never raises ValueChanged.
        /// </summary>
        double judgementValue;
        /// <summary>
        /// Number of the next row; AddRow places rows in call order and advances it, so the order
        /// of AddRow calls is the layout order.
        /// </summary>
        int row;
        /// <summary>
        /// True only while Set runs; Changed checks it to tell a programmatic change from a user
        /// edit.
        /// </summary>
        protected bool loading;

        public event EventHandler ValueChanged;

        public string DataIdent_Color { get; set; }
        public string DataIdent_R { get; set; }
        public string DataIdent_G { get; set; }
        public string DataIdent_B { get; set; }
        public string DataIdent_Judge { get; set; }
        public string DataIdent_LowerLimit { get; set; }
        public string DataIdent_UpperLimit { get; set; }

        protected StyleSetBase()
        {
            Size = new Size(340, 300);
        }

        /// <summary>Adds the colour and judgement rows under the rows of the derived control.</summary>
        protected void AddColorRows()
        {
            // DropDownList allows only the listed items, so the selected index is always -1 or a
            // valid entry.
            cmbColor.DropDownStyle = ComboBoxStyle.DropDownList;
            cmbColor.Items.AddRange(new object[] { "Judge", "Fixed" });
            AddRow("Color", cmbColor);
            foreach (NumericBox n in new NumericBox[] { numR, numG, numB })
            {
                // Colour components are held to the byte range 0 to 255.
                n.MinValue = 0;
                n.MaxValue = 255;
                n.TransparentBackground = false;
                n.StopChangeEvent = false;
            }
            AddRow("R", numR);
            AddRow("G", numG);
            AddRow("B", numB);
            AddRow("Judge", txtJudge);
            foreach (NumericBox n in new NumericBox[] { numLow, numUpp })
            {
                // The judgement limits allow ±9999999.999 with three decimal places.
                n.MinValue = -9999999.999;
                n.MaxValue = 9999999.999;
                n.DecimalDigits = 3;
                n.TransparentBackground = false;
                n.StopChangeEvent = false;
            }
            AddRow("Lower", numLow);
            AddRow("Upper", numUpp);
            AddRow("Value", lblJudgeValue);
            // The handlers are attached only after the items and limits are set up, so that setup
            // raises no ValueChanged.
            cmbColor.SelectedIndexChanged += Changed;
            txtJudge.TextChanged += Changed;
            foreach (NumericBox n in new NumericBox[] { numR, numG, numB, numLow, numUpp })
                n.ValueChanged += Changed;
        }

        protected void AddRow(string caption, Control editor)
        {
            Label l = new Label();
            l.Text = caption;
            // For example the third row (row = 2) sits at y = 52, with a 110-pixel caption and a
            // 150-pixel editor.
            l.SetBounds(0, row * 26, 110, 22);
            editor.SetBounds(115, row * 26, 150, 22);
            Controls.Add(l);
            Controls.Add(editor);
            row++;
        }

        protected void Changed(object sender, EventArgs e)
        {
            // Changes made through Set are not reported.
            if (loading)
                return;
            if (ValueChanged != null)
                ValueChanged(this, EventArgs.Empty);
        }

        protected void Set(Action set)
        {
            // The finally block clears the flag even when a setter throws; a flag left set would
            // silently suppress every later user edit.
            loading = true;
            try { set(); }
            finally { loading = false; }
        }

        protected static void SelectIndex(ComboBox c, int value)
        {
            // For example, with two items a value of 5 or -3 becomes -1, which leaves nothing
            // selected instead of throwing.
            c.SelectedIndex = value >= 0 && value < c.Items.Count ? value : -1;
        }

        /// <summary>
        /// The int properties cast the box's value, so any fractional part is truncated toward
        /// zero.
        /// </summary>
        public int ColorR { get { return (int)numR.Value; } set { Set(() => numR.Value = value); } }
        public int ColorG { get { return (int)numG.Value; } set { Set(() => numG.Value = value); } }
        public int ColorB { get { return (int)numB.Value; } set { Set(() => numB.Value = value); } }
        public string JudgementString { get { return txtJudge.Text; } set { Set(() => txtJudge.Text = value); } }
        public double LowJudgement { get { return numLow.Value; } set { Set(() => numLow.Value = value); } }
        public double UppJudgement { get { return numUpp.Value; } set { Set(() => numUpp.Value = value); } }

        /// <summary>The judged value shown for reference.</summary>
        public double JudgementValue
        {
            get { return judgementValue; }
            // The label shows the value through ToString, so the formatting follows the current
            // culture.
            set { judgementValue = value; lblJudgeValue.Text = value.ToString(); }
        }

        protected override void OnPaint(PaintEventArgs e)
        {
            try
            {
                base.OnPaint(e);
                // Paint failures from running out of memory are passed to
                // SharedClass.ExceptionOutOfMemory instead of escaping the paint handler.
                GetBackgroundImageFromParent();
                SwapBuffers(e.Graphics);
            }
            catch (OutOfMemoryException ex)
            {
                SharedClass.ExceptionOutOfMemory(ex);
            }
        }
    }

    /// <summary>The line settings of a figure of the result display: style, width and colour.</summary>
    public class DisplaySet : StyleSetBase
    {
        readonly ComboBox cmbStyle = new ComboBox();
        readonly NumericBox numWidth = new NumericBox();

        public string DataIdent_LineStyle { get; set; }
        public string DataIdent_LineWidth { get; set; }

        public DisplaySet()
        {
            cmbStyle.DropDownStyle = ComboBoxStyle.DropDownList;
            // The index of these five entries is what LineStyle reads and writes.
            cmbStyle.Items.AddRange(new object[] { "Solid", "Dash", "Dot", "DashDot", "DashDotDot" });
            AddRow("Line style", cmbStyle);
            // Line width runs from 1 to 99 and starts at 1; LineWidthMax can change the upper
            // bound later.
            numWidth.MinValue = 1;
            numWidth.MaxValue = 99;
            numWidth.Value = 1;
            numWidth.TransparentBackground = false;
            numWidth.StopChangeEvent = false;
            AddRow("Line width", numWidth);
            AddColorRows();
            // Attached after the initial value of 1 is set, so construction raises no
            // ValueChanged.
            cmbStyle.SelectedIndexChanged += Changed;
            numWidth.ValueChanged += Changed;
        }

        /// <summary>
        /// Reads -1 when no style is selected; a value out of range clears the selection.
        /// </summary>
        public int LineStyle { get { return cmbStyle.SelectedIndex; } set { Set(() => SelectIndex(cmbStyle, value)); } }
        public bool LineStyleEnabled { get { return cmbStyle.Enabled; } set { cmbStyle.Enabled = value; } }
        public int LineWidth { get { return (int)numWidth.Value; } set { Set(() => numWidth.Value = value); } }
        public int LineWidthMax { get { return (int)numWidth.MaxValue; } set { numWidth.MaxValue = value; } }
        public int LineColor { get { return cmbColor.SelectedIndex; } set { Set(() => SelectIndex(cmbColor, value)); } }
    }

    /// <summary>The text settings of the result display: size, angle, style, alignment and colour.</summary>
    public class TextStyleSet : StyleSetBase
    {
        readonly NumericBox numSize = new NumericBox(), numAngle = new NumericBox();
        readonly CheckBox chkBold = new CheckBox(), chkItalic = new CheckBox(), chkUnderLine = new CheckBox(), chkStrikeOut = new CheckBox();
        readonly ComboBox cmbAlign = new ComboBox();

        public string DataIdent_Size { get; set; }
        public string DataIdent_Angle { get; set; }
        public string DataIdent_Bold { get; set; }
        public string DataIdent_Italic { get; set; }
        public string DataIdent_UnderLine { get; set; }
        public string DataIdent_StrikeThrough { get; set; }
        public string DataIdent_Align { get; set; }

        public TextStyleSet()
        {
            numSize.MinValue = 1;
            numSize.MaxValue = 999;
            // The text angle is limited to one turn either way, -360 to 360.
            numAngle.MinValue = -360;
            numAngle.MaxValue = 360;
            foreach (NumericBox n in new NumericBox[] { numSize, numAngle })
            {
                n.TransparentBackground = false;
                n.StopChangeEvent = false;
                n.ValueChanged += Changed;
            }
            AddRow("Size", numSize);
            AddRow("Angle", numAngle);
            chkBold.Text = "Bold";
            chkItalic.Text = "Italic";
            chkUnderLine.Text = "Underline";
            chkStrikeOut.Text = "Strikeout";
            // Each check box takes a row of its own with an empty caption.
            foreach (CheckBox c in new CheckBox[] { chkBold, chkItalic, chkUnderLine, chkStrikeOut })
            {
                AddRow("", c);
                c.CheckedChanged += Changed;
            }
            cmbAlign.DropDownStyle = ComboBoxStyle.DropDownList;
            cmbAlign.Items.AddRange(new object[] { "TopLeft", "TopCenter", "TopRight", "BottomLeft", "BottomCenter", "BottomRight" });
            AddRow("Align", cmbAlign);
            cmbAlign.SelectedIndexChanged += Changed;
            AddColorRows();
        }

        public int TextSize { get { return (int)numSize.Value; } set { Set(() => numSize.Value = value); } }
        public int TextAngle { get { return (int)numAngle.Value; } set { Set(() => numAngle.Value = value); } }
        public bool TextBold { get { return chkBold.Checked; } set { Set(() => chkBold.Checked = value); } }
        public bool TextItalic { get { return chkItalic.Checked; } set { Set(() => chkItalic.Checked = value); } }
        public bool TextUnderLine { get { return chkUnderLine.Checked; } set { Set(() => chkUnderLine.Checked = value); } }
        public bool TextStrikeOut { get { return chkStrikeOut.Checked; } set { Set(() => chkStrikeOut.Checked = value); } }
        /// <summary>
        /// The getter reads a missing selection (-1) as the enum value 0; the setter selects the
        /// list entry whose index equals the enum's integer value, or none when it is out of range.
        /// </summary>
        public TextAlign TextAlign { get { return (TextAlign)Math.Max(0, cmbAlign.SelectedIndex); } set { Set(() => SelectIndex(cmbAlign, (int)value)); } }
        public int TextColor { get { return cmbColor.SelectedIndex; } set { Set(() => SelectIndex(cmbColor, value)); } }

        /// <summary>Whether the colour can be chosen.</summary>
        public bool EnableColor
        {
            get { return cmbColor.Enabled; }
            // Only the colour kind and the R, G and B boxes are switched; the judgement rows stay
            // as they are.
            set { cmbColor.Enabled = numR.Enabled = numG.Enabled = numB.Enabled = value; }
        }
    }
}
