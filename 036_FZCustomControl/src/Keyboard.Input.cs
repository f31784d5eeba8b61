/*
 * Handles all input for the on-screen keyboard dialog. The constructor wires every plain character
 * key to one shared click handler, and that handler types through InsertText, which applies the
 * file-name, single-line and length rules. Edit keys move the caret or delete relative to
 * txtString's selection. The Japanese keys either compose the kana before the caret or send
 * conversion keys to the input method. Every button handler returns early unless
 * SharedClass.verifyMouseButtons accepts the event for the left button. OK is the only path that
 * closes with DialogResult.OK, and only after the length and file-name checks pass.
 */
using System;
using System.Collections;
using System.Text;
using System.Windows.Forms;

namespace FZ_CustomControl
{
    /// <summary>
    /// The keyboard's input: every character key types its caption at the caret of txtString; the
    /// edit keys move the caret, delete and clear; OK checks the text against the length and file
    /// name rules and closes with the text in TextString.
    /// </summary>
    public partial class Keyboard
    {
        /// <summary>
        /// Virtual-key codes and the key-up flag used by SendImeKey when it synthesizes presses for
        /// the input method.
        /// </summary>
        const byte VK_RETURN = 0x0D;
        const byte VK_CONVERT = 0x1C;
        const int KEYEVENTF_KEYUP = 0x02;
        /// <summary>
        /// Characters refused in a file name, checked both when typing (InsertText, KeyPress) and
        /// again on OK.
        /// </summary>
        const string FileNameInvalidChars = "\\/:*?\"<>|";

        bool multiLine = true;
        bool japaneseEnabled = true;
        /// <summary>
        /// A single set of edit keys is shared by every tab page; tabControl_SelectedIndexChanged
        /// moves them onto whichever page is shown.
        /// </summary>
        ImageButton[] editKeys;

        public Keyboard()
        {
            InitializeComponent();
            editKeys = new ImageButton[] { btnUp, btnRight, btnDown, btnLeft, btnSpace, btnReturn, btnCLR, btnDEL, btnBS };
            // Small kana and their full size forms, both ways (the JChange key swaps them).
            kanaPairs = new Hashtable();
            string big = "あいうえおつやゆよわかけアイウエオツヤユヨワカケ";
            string small = "ぁぃぅぇぉっゃゅょゎゕゖァィゥェォッャュョヮヵヶ";
            for (int i = 0; i < big.Length; i++)
            {
                kanaPairs[big[i]] = small[i];
                kanaPairs[small[i]] = big[i];
            }
            // Wires every key on every page to btnKey_Click, except the edit keys and the four
            // Japanese function keys, which have their own handlers; TabStop is turned off so
            // clicks don't pull focus through tabbing.
            foreach (TabPage page in tabControl.TabPages)
            {
                foreach (Control c in page.Controls)
                {
                    ImageButton key = c as ImageButton;
                    if (key == null || Array.IndexOf(editKeys, key) >= 0 || key == btnATrans || key == btnJChange || key == btnJEnter || key == btnJTrans)
                        continue;
                    key.TabStop = false;
                    key.Click += new EventHandler(btnKey_Click);
                }
            }
        }

        #region Properties
        public string TextString
        {
            get { return txtString.Text; }
            set { txtString.Text = value; txtString.SelectionStart = txtString.TextLength; }
        }

        public int MaxLength
        {
            get { return txtString.MaxLength; }
            set { txtString.MaxLength = value; }
        }

        public int MinLength
        {
            get { return min_length; }
            set { min_length = value; }
        }

        /// <summary>False: the text is one line, and the return key ends the input.</summary>
        public bool MultiLine
        {
            get { return multiLine; }
            set { multiLine = value; }
        }

        /// <summary>Only characters allowed in a file name can be typed.</summary>
        public bool ForFileName
        {
            get { return forfilename; }
            set { forfilename = value; }
        }

        public bool JapaneseEnabled
        {
            get { return japaneseEnabled; }
            set { japaneseEnabled = value; }
        }

        public char PasswordChar
        {
            get { return ch_pswd; }
            set
            {
                ch_pswd = value;
                // A password character makes the box single-line, and '\0' (no masking) makes it
                // multiline again.
                txtString.Multiline = value == '\0';
                txtString.PasswordChar = value;
            }
        }

        /// <summary>The control the text is for.</summary>
        public Control OwnerControl
        {
            get { return owner_control; }
            set { owner_control = value; }
        }
        #endregion

        #region Typing
        /// <summary>Types text at the caret, over the selection; refused beyond MaxLength or where the rules forbid it.</summary>
        void InsertText(string s)
        {
            // The whole insertion is refused if it holds any forbidden character, so a key caption
            // containing one types nothing at all.
            if (forfilename && s.IndexOfAny(FileNameInvalidChars.ToCharArray()) >= 0)
                return;
            if (!multiLine && s.IndexOf('\n') >= 0)
                return;
            int pos = txtString.SelectionStart;
            // The selected text is removed before the length check, so typing over a selection
            // counts only the net length; for example, 9 characters with 3 selected and MaxLength
            // 10 leaves room for a 4-character insert.
            string text = txtString.Text.Remove(pos, txtString.SelectionLength);
            // When the text would become too long, nothing is typed and the too-long label is
            // shown.
            if (text.Length + s.Length > txtString.MaxLength)
            {
                lblTooLong.Visible = true;
                return;
            }
            txtString.Text = text.Insert(pos, s);
            txtString.SelectionStart = pos + s.Length;
            txtString.Focus();
        }

        /// <summary>Replaces the character before the caret.</summary>
        void ReplaceLastChar(char c)
        {
            int pos = txtString.SelectionStart;
            // Requires a character before the caret (pos ≥ 1); both callers only reach here after
            // CharBeforeCaret returned a real character.
            txtString.Text = txtString.Text.Remove(pos - 1, 1).Insert(pos - 1, c.ToString());
            txtString.SelectionStart = pos;
            txtString.Focus();
        }

        char CharBeforeCaret()
        {
            int pos = txtString.SelectionStart;
            // Returns '\0' at the start of the text or while a selection exists, and the voicing
            // and small-kana keys then do nothing.
            return pos > 0 && txtString.SelectionLength == 0 ? txtString.Text[pos - 1] : '\0';
        }

        void btnKey_Click(object sender, EventArgs e)
        {
            if (!SharedClass.verifyMouseButtons(e, MouseButtons.Left))
                return;
            ImageButton key = (ImageButton)sender;
            if (key == btnJTen || key == btnJMaru)
            {
                // The voiced marks join the kana before the caret (か to が, は to ぱ).
                char prev = CharBeforeCaret();
                // Appends the combining voiced or semi-voiced mark and composes with Unicode
                // normalization form C. If no precomposed character exists, for example あ with a
                // voiced mark, the result stays two characters long and the key does nothing.
                string joined = (prev.ToString() + (key == btnJTen ? '\u3099' : '\u309A')).Normalize(NormalizationForm.FormC);
                if (prev != '\0' && joined.Length == 1)
                    ReplaceLastChar(joined[0]);
                return;
            }
            InsertText(key.Text);
        }

        void btnATrans_Click(object sender, EventArgs e)
        {
            if (!SharedClass.verifyMouseButtons(e, MouseButtons.Left))
                return;
            // Swaps the alphabet keys between small and capital letters.
            foreach (Control c in tabAlpabet.Controls)
            {
                ImageButton key = c as ImageButton;
                // Only keys named "btnA" plus one more character that show a single letter are
                // toggled, so other keys on the alphabet page keep their captions.
                if (key != null && key.Name.Length == 5 && key.Name.StartsWith("btnA") && key.Text.Length == 1 && char.IsLetter(key.Text[0]))
                    key.Text = char.IsLower(key.Text[0]) ? key.Text.ToUpper() : key.Text.ToLower();
            }
        }

        void btnJChange_Click(object sender, EventArgs e)
        {
            if (!SharedClass.verifyMouseButtons(e, MouseButtons.Left))
                return;
            char prev = CharBeforeCaret();
            // smallJapanese records whether the character before the caret had a small or
            // full-size partner, whichever way it was swapped.
            smallJapanese = kanaPairs.ContainsKey(prev);
            if (smallJapanese)
                ReplaceLastChar((char)kanaPairs[prev]);
        }

        /// <summary>Conversion and its confirmation go to the input method, as its keys.</summary>
        void SendImeKey(byte vk)
        {
            // Focus is moved to the text box first, so the synthesized key presses go to it and
            // its input method.
            txtString.Focus();
            try
            {
                keybd_event(vk, 0, 0, 0);
                keybd_event(vk, 0, KEYEVENTF_KEYUP, 0);
                // vkey_flag marks that a synthesized key was sent; txtString_KeyUp clears it
                // again.
                vkey_flag = true;
            }
            catch (DllNotFoundException)
            {
            }
            catch (EntryPointNotFoundException)
            {
            }
        }

        void btnJTrans_Click(object sender, EventArgs e)
        {
            if (!SharedClass.verifyMouseButtons(e, MouseButtons.Left))
                return;
            SendImeKey(VK_CONVERT);
        }

        void btnJEnter_Click(object sender, EventArgs e)
        {
            if (!SharedClass.verifyMouseButtons(e, MouseButtons.Left))
                return;
            SendImeKey(VK_RETURN);
        }
        #endregion

        #region Edit keys
        void MoveCaret(int pos)
        {
            txtString.SelectionLength = 0;
            txtString.SelectionStart = Math.Max(0, Math.Min(txtString.TextLength, pos));
            txtString.Focus();
        }

        void MoveLine(int delta)
        {
            int pos = txtString.SelectionStart;
            int line = txtString.GetLineFromCharIndex(pos) + delta;
            if (line < 0 || line >= txtString.Lines.Length)
                return;
            // The column is measured on the caret's current line (line - delta). For example, in
            // "abcdef\r\nxy" with the caret at 10 (after "xy"), moving up gives column 2 and caret
            // 0 + min(2, 6) = 2. On a shorter target line the caret is clamped to that line's end.
            int column = pos - txtString.GetFirstCharIndexFromLine(line - delta);
            MoveCaret(txtString.GetFirstCharIndexFromLine(line) + Math.Min(column, txtString.Lines[line].Length));
        }

        void btnUp_Click(object sender, EventArgs e)
        {
            if (SharedClass.verifyMouseButtons(e, MouseButtons.Left))
                MoveLine(-1);
        }

        void btnDown_Click(object sender, EventArgs e)
        {
            if (SharedClass.verifyMouseButtons(e, MouseButtons.Left))
                MoveLine(1);
        }

        void btnLeft_Click(object sender, EventArgs e)
        {
            if (SharedClass.verifyMouseButtons(e, MouseButtons.Left))
                MoveCaret(txtString.SelectionStart - 1);
        }

        void btnRight_Click(object sender, EventArgs e)
        {
            if (SharedClass.verifyMouseButtons(e, MouseButtons.Left))
                MoveCaret(txtString.SelectionStart + txtString.SelectionLength + 1);
        }

        void btnSpace_Click(object sender, EventArgs e)
        {
            if (SharedClass.verifyMouseButtons(e, MouseButtons.Left))
                InsertText(" ");
        }

        void btnReturn_Click(object sender, EventArgs e)
        {
            if (!SharedClass.verifyMouseButtons(e, MouseButtons.Left))
                return;
            // In single-line mode the return key acts as OK, passing along the same event
            // arguments so the mouse-button check still applies.
            if (multiLine)
                InsertText("\r\n");
            else
                btnOK_Click(sender, e);
        }

        void btnCLR_Click(object sender, EventArgs e)
        {
            if (!SharedClass.verifyMouseButtons(e, MouseButtons.Left))
                return;
            txtString.Text = "";
            txtString.Focus();
        }

        void btnDEL_Click(object sender, EventArgs e)
        {
            if (!SharedClass.verifyMouseButtons(e, MouseButtons.Left))
                return;
            int pos = txtString.SelectionStart;
            // Deletes the selection if there is one; otherwise it deletes one character at the
            // caret, or nothing when the caret is at the end.
            int len = Math.Max(txtString.SelectionLength, pos < txtString.TextLength ? 1 : 0);
            txtString.Text = txtString.Text.Remove(pos, len);
            MoveCaret(pos);
        }

        void btnBS_Click(object sender, EventArgs e)
        {
            if (!SharedClass.verifyMouseButtons(e, MouseButtons.Left))
                return;
            int pos = txtString.SelectionStart;
            if (txtString.SelectionLength > 0)
                txtString.Text = txtString.Text.Remove(pos, txtString.SelectionLength);
            else if (pos > 0)
                txtString.Text = txtString.Text.Remove(--pos, 1);
            MoveCaret(pos);
        }
        #endregion

        #region The text box
        void txtString_TextChanged(object sender, EventArgs e)
        {
            // The label also shows when the text exactly fills MaxLength, as a warning that
            // nothing more fits.
            lblTooLong.Visible = txtString.TextLength >= txtString.MaxLength;
        }

        void txtString_KeyDown(object sender, KeyEventArgs e)
        {
            // In single-line mode a physical Enter key is swallowed so it adds no newline, and it
            // runs the OK check instead.
            if (e.KeyCode == Keys.Enter && !multiLine)
            {
                e.SuppressKeyPress = true;
                btnOK_Click(sender, EventArgs.Empty);
            }
        }

        void txtString_KeyUp(object sender, KeyEventArgs e)
        {
            vkey_flag = false;
        }

        void txtString_KeyPress(object sender, KeyPressEventArgs e)
        {
            // Blocks forbidden characters typed on a physical keyboard, matching the rule
            // InsertText applies to the on-screen keys.
            if (forfilename && FileNameInvalidChars.IndexOf(e.KeyChar) >= 0)
                e.Handled = true;
        }

        /// <summary>The edit keys go along to the page shown.</summary>
        void tabControl_SelectedIndexChanged(object sender, EventArgs e)
        {
            TabPage page = tabControl.SelectedTab;
            if (page != null)
            {
                foreach (ImageButton key in editKeys)
                    key.Parent = page;
            }
            txtString.Focus();
        }
        #endregion

        #region The form
        void btnOK_Click(object sender, EventArgs e)
        {
            if (!SharedClass.verifyMouseButtons(e, MouseButtons.Left))
                return;
            string text = txtString.Text;
            // Length is checked against both bounds; the message gets the minimum and MaxLength as
            // format arguments.
            if (text.Length < min_length || text.Length > txtString.MaxLength)
            {
                MessageDialog.Show(string.Format(ControlBase.GetControlText("FILEEX_FILELENERR"), min_length, txtString.MaxLength), ControlBase.GetControlText("MBOX_ERROR"));
                return;
            }
            // Besides forbidden characters, a file name made only of spaces is refused, as judged
            // by FileControl.isSpaceOnly.
            if (forfilename && (text.IndexOfAny(FileNameInvalidChars.ToCharArray()) >= 0 || FileControl.isSpaceOnly(text)))
            {
                MessageDialog.Show(ControlBase.GetControlText("FILEEX_FILENAMEERR"), ControlBase.GetControlText("MBOX_ERROR"));
                return;
            }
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

        void Keyboard_Load(object sender, EventArgs e)
        {
            btnOK.Text = ControlBase.GetControlText("OK");
            btnCancel.Text = ControlBase.GetControlText("CANCEL");
            // The Japanese page is removed when Japanese input is off or the text is a file name.
            if (!japaneseEnabled || forfilename)
                tabControl.TabPages.Remove(tabJapanese);
            Location = ControlBase.SetCenterScreen(this);
            lblTooLong.Visible = false;
            // Places the caret after any preset text, so typing appends to it.
            txtString.SelectionStart = txtString.TextLength;
        }

        void Keyboard_Activated(object sender, EventArgs e)
        {
            txtString.Focus();
        }

        void Keyboard_Closed(object sender, EventArgs e)
        {
            lblTooLong.Visible = false;
        }
        #endregion
    }
}
