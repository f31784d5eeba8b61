/*
 * Draws a label's text itself, using ControlBase's off-screen buffer. At form load the text is
 * looked up through GetText, and a data refresh replaces it only when a data item is bound.
 * Painting fills in the parent's background, draws the text (masked if a password character is
 * set) in the chosen alignment, and copies the buffer to the screen.
 */
using System;
using System.Drawing;
using System.Windows.Forms;

namespace FZ_CustomControl
{
    /// <summary>
    /// A label whose text comes from the text data (TextIdent) or from the bound data (DataIdent).
    /// </summary>
    public class LabelEx : ControlBase
    {
        char passwordChar = '\0';
        ContentAlignment textAlign = ContentAlignment.TopLeft;

        public LabelEx()
        {
            Font = new Font("ＭＳ ゴシック", 10F, FontStyle.Regular);
            TabStop = false;
        }

        /// <summary>Shown instead of each character of the text, unless '\0'.</summary>
        public char PasswordChar
        {
            get { return passwordChar; }
            set { passwordChar = value; Invalidate(); }
        }

        public ContentAlignment TextAlign
        {
            get { return textAlign; }
            set { textAlign = value; Invalidate(); }
        }

        protected override void OnTextChanged(EventArgs e)
        {
            base.OnTextChanged(e);
            Invalidate();
        }

        protected override void ParentForm_Load(object sender, EventArgs e)
        {
            // The text set at design time is treated as a key to look up before the base load
            // runs.
            Text = GetText(Text);
            base.ParentForm_Load(sender, e);
        }

        protected override void GetDataProc()
        {
            // With no bound item the looked-up text stays unchanged; otherwise the current text is
            // passed to GetData and replaced by its result.
            if (DataIdent != "")
                Text = GetData(Text);
        }

        protected override void OnPaint(PaintEventArgs e)
        {
            try
            {
                base.OnPaint(e);
                GetBackgroundImageFromParent();
                // Masking keeps the length, for example "abc" with '*' draws "***".
                string s = passwordChar == '\0' ? Text : new string(passwordChar, Text.Length);
                using (StringFormat sf = AlignFormat(textAlign))
                using (Brush br = new SolidBrush(Enabled ? ForeColor : SystemColors.GrayText))
                {
                    // Draws into the off-screen GxOff; SwapBuffers then copies the finished image
                    // to the screen in one step.
                    GxOff.DrawString(s, Font, br, new RectangleF(0, 0, Width, Height), sf);
                }
                SwapBuffers(e.Graphics);
            }
            catch (OutOfMemoryException ex)
            {
                SharedClass.ExceptionOutOfMemory(ex);
            }
        }

        internal static StringFormat AlignFormat(ContentAlignment align)
        {
            StringFormat sf = new StringFormat();
            int a = (int)align;
            // In ContentAlignment the bits 0x111 are the left column and 0x222 the centre column,
            // and the rows are below 0x10, below 0x100, or higher. For example MiddleRight (0x40)
            // matches neither column mask, so it is Far, and it lies between 0x10 and 0x100, so it
            // is vertically centred. The caller must dispose the returned StringFormat.
            sf.Alignment = (a & 0x111) != 0 ? StringAlignment.Near : (a & 0x222) != 0 ? StringAlignment.Center : StringAlignment.Far;
            sf.LineAlignment = a < 0x10 ? StringAlignment.Near : a < 0x100 ? StringAlignment.Center : StringAlignment.Far;
            return sf;
        }
    }
}
