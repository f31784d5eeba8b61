/*
 * Builds a fixed-size dialog with an expression text box and a grid of key buttons, eight per row,
 * laid out from the keys table. Each key's Tag holds the text it inserts at the caret, so a
 * function key shows "SQRT" but inserts "SQRT(". Key clicks rewrite the text around the caret and
 * selection and respect MaxLength. OK copies the text into the owner when it is a CalculationBox
 * and closes with DialogResult.OK, Cancel closes with DialogResult.Cancel, and either way
 * CalculateStr still holds the text.
 */
using System;
using System.Drawing;
using System.Windows.Forms;

namespace FZ_CustomControl
{
    /// <summary>
    /// The expression entry dialog: the expression box with a key panel of digits, operators and
    /// functions. OK hands the expression back (CalculateStr; to a CalculationBox owner directly).
    /// </summary>
    public class CalcDialog : FZ_FormBase.FZ_FormBase
    {
        /// <summary>
        /// Side of each square key in pixels, which also sizes the client area: 45*8+20 = 380 wide,
        /// 45*5+110 = 335 high.
        /// </summary>
        const int KeySize = 45;
        /// <summary>
        /// Forty entries read row by row, eight per row, so five rows; "BS" and "CLR" are commands
        /// handled in key_Click and every other entry is inserted literally, including the single
        /// space.
        /// </summary>
        static readonly string[] keys =
        {
            "7", "8", "9", "/", "(", ")", "ABS(", "SQRT(",
            "4", "5", "6", "*", "<", ">", "MAX(", "MIN(",
            "1", "2", "3", "-", "=", "!", "SIN(", "COS(",
            "0", ".", ",", "+", "&", "|", "ATAN(", "MOD(",
            "U", "T", "E", "[", "]", "BS", "CLR", " "
        };

        readonly TextBox txtCalc = new TextBox();
        readonly ImageButton btnOK = new ImageButton();
        readonly ImageButton btnCancel = new ImageButton();
        Control ownerControl;

        public CalcDialog()
        {
            Text = "CalcDialog";
            FormBorderStyle = FormBorderStyle.FixedSingle;
            ClientSize = new Size(KeySize * 8 + 20, KeySize * 5 + 110);
            txtCalc.SetBounds(10, 10, KeySize * 8, 24);
            txtCalc.MaxLength = 256;
            Controls.Add(txtCalc);
            for (int i = 0; i < keys.Length; i++)
            {
                ImageButton key = new ImageButton();
                // Index i goes to column i % 8 and row i / 8; for example i = 12 ("<") lands at
                // column 4, row 1, that is x = 10 + 180 = 190 and y = 45 + 45 = 90.
                key.SetBounds(10 + (i % 8) * KeySize, 45 + (i / 8) * KeySize, KeySize, KeySize);
                // Only multi-character entries lose a trailing "(", so "ABS(" shows "ABS" while
                // the single "(" key keeps its caption instead of becoming empty.
                key.Text = keys[i].Length > 1 ? keys[i].TrimEnd('(') : keys[i];
                key.Tag = keys[i];
                // The keys take no tab stop, so Tab moves only between the text box and the OK and
                // Cancel buttons.
                key.TabStop = false;
                key.Click += key_Click;
                Controls.Add(key);
            }
            btnOK.SetBounds(ClientSize.Width - 200, ClientSize.Height - 50, 90, 40);
            btnCancel.SetBounds(ClientSize.Width - 100, ClientSize.Height - 50, 90, 40);
            btnOK.Click += btnOK_Click;
            btnCancel.Click += btnCancel_Click;
            Controls.Add(btnOK);
            Controls.Add(btnCancel);
            btnOK.Text = ControlBase.GetControlText("OK");
            btnCancel.Text = ControlBase.GetControlText("CANCEL");
        }

        public int MaxLength
        {
            get { return txtCalc.MaxLength; }
            set { txtCalc.MaxLength = value; }
        }

        public string CalculateStr
        {
            get { return txtCalc.Text; }
            // Moves the caret to the end so that key presses after a programmatic set append to
            // the expression.
            set { txtCalc.Text = value; txtCalc.SelectionStart = txtCalc.TextLength; }
        }

        /// <summary>A CalculationBox that gets the expression on OK.</summary>
        public Control OwnerControl
        {
            get { return ownerControl; }
            set { ownerControl = value; }
        }

        void key_Click(object sender, EventArgs e)
        {
            // Acts only when SharedClass.verifyMouseButtons accepts the event for the left button.
            if (!SharedClass.verifyMouseButtons(e, MouseButtons.Left))
                return;
            string key = (string)((Control)sender).Tag;
            int pos = txtCalc.SelectionStart;
            string text = txtCalc.Text;
            if (key == "CLR")
            {
                text = "";
                pos = 0;
            }
            else if (key == "BS")
            {
                // A selection is deleted as a whole; otherwise the character before the caret is
                // removed and the caret steps back one; at position 0 nothing changes.
                if (txtCalc.SelectionLength > 0)
                    text = text.Remove(pos, txtCalc.SelectionLength);
                else if (pos > 0)
                    text = text.Remove(--pos, 1);
            }
            else
            {
                // The selection is replaced, and the length check counts the text after that
                // removal; e.g. with MaxLength 256 and 255 characters left, "SQRT(" would make
                // 260, so the click is dropped and the box keeps its old text and selection.
                text = text.Remove(pos, txtCalc.SelectionLength);
                if (text.Length + key.Length > txtCalc.MaxLength)
                    return;
                text = text.Insert(pos, key);
                pos += key.Length;
            }
            // Assigning Text resets the caret, so SelectionStart has to be set afterwards; Focus
            // returns the keyboard to the text box after the button click.
            txtCalc.Text = text;
            txtCalc.SelectionStart = pos;
            txtCalc.Focus();
        }

        void btnOK_Click(object sender, EventArgs e)
        {
            if (!SharedClass.verifyMouseButtons(e, MouseButtons.Left))
                return;
            // An owner of any other type is ignored, and the caller reads CalculateStr instead.
            CalculationBox box = ownerControl as CalculationBox;
            if (box != null)
                box.CalculateStr = CalculateStr;
            DialogResult = DialogResult.OK;
            Close();
        }

        void btnCancel_Click(object sender, EventArgs e)
        {
            if (!SharedClass.verifyMouseButtons(e, MouseButtons.Left))
                return;
            DialogResult = DialogResult.Cancel;
            Close();
        }
    }
}
