/*
 * A one-line text field bound to one stored string item, with a TextBox (CharacterBox) used on
 * non-CE platforms and a LabelEx (CharacterBox2) used on Windows CE. Typing writes each change
 * through TrySetData. Validation copies the text to the label, and the label's TextChanged runs
 * OnValueChanged, which writes again: on failure it restores the stored text and paints red, and
 * in every case it then raises ValueChanged. The side button opens the system screen keyboard, or
 * on CE a Keyboard dialog whose result is copied into both boxes. The background follows
 * defaultColor: Gold for a non-editable item (forced disabled), Cyan for an assigned variable,
 * White otherwise.
 */
using System;
using System.ComponentModel;
using System.Drawing;
using System.Drawing.Drawing2D;
using System.Windows.Forms;

// for specifying Windows messages

using FZ_FormBase;
using ProcItemForm;

namespace FZ_CustomControl
{
    /// <summary>
    /// 1行PC文字入力ボックス ソフトキーボード付き
    /// </summary>
    public partial class SoftKeyboard2 : ControlBase
    {
        #region フィールド

        /// <summary>
        /// Becomes the Keyboard dialog title. When empty, the fixed title "SoftKeyboard" is used
        /// instead.
        /// </summary>
        private string caption = "";

        private int min_length = 0;
        /// <summary>
        /// Passed to the Keyboard dialog when it opens, and the setter also copies it into
        /// CharacterBox.MaxLength.
        /// </summary>
        private int max_length = 255;
        private bool multi_line = false;
        private bool forfilename = false;
        private bool jpn_enabled = true;
        private bool read_only = false;
        /// <summary>
        /// '\0' means no masking character. The setter applies it to both boxes and the dialog.
        /// </summary>
        private char ch_pswd = '\0';
        /// <summary>
        /// Gold marks a non-editable item and keeps the control disabled in OnEnabledChanged.
        /// </summary>
        private Color defaultColor;
        private string textIdentCaption = "";

        #endregion フィールド

        #region プロパティ
        #region 入力制限
        public bool JapaneseEnabled
        {
            get
            {
                return jpn_enabled;
            }
            set
            {
                jpn_enabled = value;
            }
        }

        /// <summary>
        /// 文字数下限
        /// </summary>
        public int MinLength
        {
            get
            {
                return min_length;
            }
            set
            {
                min_length = value;
            }
        }

        /// <summary>
        /// 文字数上限
        /// </summary>
        public int MaxLength
        {
            get
            {
                return max_length;
            }
            set
            {
                max_length = value;
                CharacterBox.MaxLength = value;
            }
        }

        /// <summary>
        /// 複数行入力
        /// </summary>
        public bool MultiLine
        {
            get
            {
                return multi_line;
            }
            set
            {
                multi_line = value;
                CharacterBox.Multiline = value;
            }
        }
        #endregion

        /// <summary>
        /// キャプション
        /// </summary>
        public string Caption
        {
            get
            {
                return caption;
            }
            set
            {
                caption = value;
            }
        }

        /// <summary>
        /// テキスト
        /// </summary>
        public string TextString
        {
            get
            {
                return this.CharacterBox.Text;
            }
            set
            {
                // Writes both boxes. The TextBox write raises CharacterBox_TextChanged, which
                // calls TrySetData, and the label write can raise CharacterBox2_TextChanged and so
                // OnValueChanged.
                this.CharacterBox.Text = value;
                this.CharacterBox2.Text = value;
            }
        }

        public bool ForFileName
        {
            get
            {
                return forfilename;
            }
            set
            {
                forfilename = value;
            }
        }

        public bool ReadOnly
        {
            get
            {
                return read_only;
            }
            set
            {
                read_only = value;
                // read_only is applied to the input button only.
                this.btnInput.Enabled = (!read_only);
                this.Invalidate();
            }
        }

        /// <summary>
        /// 入力文字(Passwordなどに使用)
        /// </summary>
        public char PasswordChar
        {
            get
            {
                return ch_pswd;
            }
            set
            {
                ch_pswd = value;
                CharacterBox.PasswordChar = value;
                CharacterBox2.PasswordChar = value;
            }
        }

        /// <summary>
        /// new hides the inherited member and forwards to the TextBox.
        /// </summary>
        public new Boolean WordWrap
        {
            get
            {
                return this.CharacterBox.WordWrap;
            }
            set
            {
                this.CharacterBox.WordWrap = value;
            }
        }

        [DefaultValue(ScrollBars.None)]
        public new ScrollBars ScrollBars
        {
            get
            {
                return this.CharacterBox.ScrollBars;
            }
            set
            {
                this.CharacterBox.ScrollBars = value;
            }
        }

        /// <summary>
        /// キャプションテキスト識別子
        /// </summary>
        public string TextIdentCaption
        {
            get
            {
                return textIdentCaption;
            }
            set
            {
                textIdentCaption = value;
            }
        }
        #endregion

        #region 初期化
        public SoftKeyboard2()
            : base()
        {
            // Removing the child controls' menus means a right-click anywhere on this control uses
            // its own menu.
            InitializeComponent();
            btnInput.ContextMenu = null;
            CharacterBox2.ContextMenu = null;
            CharacterBox.ContextMenu = null;
            this.ContextMenu = menu;
        }
        #endregion

        #region イベント
        /// <summary>
        /// Sizes are clamped to at least 40 x 20, and a single-line control is forced to height 20.
        /// For width 180 with the 20-wide button: the TextBox is 160 x 20, the label 157 x 17, and
        /// the button sits at x = 160.
        /// </summary>
        protected override void OnResize(EventArgs e)
        {
            if (this.Height < 20)
            {
                this.Height = 20;
            }
            if (this.Width < 40)
            {
                this.Width = 40;
            }
            if (multi_line == false)
            {
                this.Height = 20;
            }
            base.OnResize(e);
            CharacterBox.Size = new Size(this.Width - this.btnInput.Width, this.Height);
            CharacterBox2.Size = new Size(this.Width - this.btnInput.Width - 3, this.Height - 3);
            btnInput.Location = new Point(this.CharacterBox.Width, 0);
        }

        /// <summary>
        /// Draws into an off-screen buffer. The text area is filled with CharacterBox's back color,
        /// then two dark lines along the top and left and a light line along the bottom and right
        /// of the text area give a sunken border, and the buffer is copied to the screen.
        /// </summary>
        protected override void OnPaint(PaintEventArgs e)
        {
            try
            {
                base.OnPaint(e);
                GetBackgroundImageFromParent();
                Color ch = Color.White;
                if (this.Enabled == false)
                {
                    this.CharacterBox.ForeColor = Color.Gray;
                    this.CharacterBox2.ForeColor = Color.Gray;
                }
                else
                {
                    this.CharacterBox.ForeColor = Color.Black;
                    this.CharacterBox2.ForeColor = Color.Black;
                }

                // キーボードボックスの背景色決定
                ch = CharacterBox.BackColor;
                GxOff.FillRectangle(new SolidBrush(ch), 0, 0, this.Width - this.btnInput.Width, this.Height);

                GxOff.DrawLine(new Pen(Color.FromArgb(128, 128, 128)), 0, 0, this.Width, 0);
                GxOff.DrawLine(new Pen(Color.FromArgb(128, 128, 128)), 0, 0, 0, this.Height);

                GxOff.DrawLine(new Pen(Color.FromArgb(64, 64, 64)), 1, 1, this.Width, 1);
                GxOff.DrawLine(new Pen(Color.FromArgb(64, 64, 64)), 1, 1, 1, this.Height);

                GxOff.DrawLine(new Pen(Color.FromArgb(212, 208, 200)), 1, this.Height - 1, this.Width - this.btnInput.Width - 1, this.Height - 1);
                GxOff.DrawLine(new Pen(Color.FromArgb(212, 208, 200)), this.Width - this.btnInput.Width - 1, 1, this.Width - this.btnInput.Width - 1, this.Height - 1);

                SwapBuffers(e.Graphics);
            }
            catch (OutOfMemoryException Ex)
            {
                SharedClass.ExceptionOutOfMemory(Ex);
            }
        }

        protected override void OnParentChanged(EventArgs e)
        {
            base.OnParentChanged(e);
        }

        /// <summary>
        /// Same Gold rule as in RadioButtonEx, but the base handler runs first here. Re-enabling a
        /// non-editable item disables it again.
        /// </summary>
        protected override void OnEnabledChanged(EventArgs e)
        {
            base.OnEnabledChanged(e);
            if (this.Enabled == true)
            {
                if (this.defaultColor == Color.Gold)
                {
                    this.Enabled = false;
                }
            }
            RefreshDefaultBackColor(false);
            this.Invalidate();
        }

        /// <summary>
        /// After the ident changes, the control recomputes its colors, repaints its parent and
        /// itself, and keeps the menu item's ident in step.
        /// </summary>
        protected override void OnChangeDataIdent()
        {
            RefreshStateBackColor();
            RefreshDefaultBackColor(false);
            if (this.CharacterBox.Parent != null)
            {
                this.CharacterBox.Parent.Invalidate();
            }
            this.Invalidate();
            this.menuDataIdent.DataIdent = DataIdent;
            base.OnChangeDataIdent();
        }

        protected override void OnChangeDataType()
        {
            base.OnChangeDataType();
        }
        #endregion

        #region メソッド
        /// <summary>
        /// ボタンをクリックしたときの動作
        /// </summary>
        /// <param name="sender"></param>
        /// <param name="e"></param>
        private void btnInput_Click(object sender, EventArgs e)
        {
            // Off Windows CE, the button shows the system screen keyboard and focuses the TextBox.
            // On CE, it reacts only to the left mouse button and opens a Keyboard dialog set up
            // from this control's limits and mask.
            if (Environment.OSVersion.Platform != PlatformID.WinCE)
            {
                ScreenKeyboard.Show();
                this.CharacterBox.Focus();
                return;
            }

            if (!SharedClass.verifyMouseButtons(e, MouseButtons.Left))
                return;

            DialogResult ret;
            using (Keyboard Keyboard = new Keyboard())
            {
                Keyboard.MultiLine = multi_line;
                Keyboard.MaxLength = max_length;
                Keyboard.MinLength = min_length;
                if (string.IsNullOrEmpty(caption))
                {
                    Keyboard.Text = "SoftKeyboard";
                }
                else
                {
                    Keyboard.Text = caption;
                }
                Keyboard.TextString = CharacterBox.Text;
                Keyboard.ForFileName = forfilename;
                Keyboard.JapaneseEnabled = jpn_enabled;
                Keyboard.PasswordChar = ch_pswd;

                // Records whether the owner form is TopMost and passes that flag to _ShowDialog.
                // The form's TopMost is reassigned the same value.
                bool flag_top_most = (this.ParentForm != null && this.ParentForm.TopMost == true);
                Keyboard.Owner = ParentForm;
                if (ParentForm != null)
                {
                    ParentForm.TopMost = flag_top_most;
                }
                ret = _ShowDialog(Keyboard, ParentForm, flag_top_most);

                if (ret == DialogResult.OK)
                {
                    // Copying the dialog's text into both boxes triggers the same write path as
                    // typing.
                    CharacterBox.Text = Keyboard.TextString;
                    CharacterBox2.Text = Keyboard.TextString;
                }
            }
        }

        /// <summary>
        /// ロード時
        /// </summary>
        /// <param name="sender"></param>
        /// <param name="e"></param>
        protected override void ParentForm_Load(object sender, EventArgs e)
        {
            // The caption is resolved through textIdentCaption before the base load runs. Then the
            // box suited to the platform is shown, and focus is moved forward from this control
            // twice, with wrapping.
            Caption = GetText(textIdentCaption, Caption);
            base.ParentForm_Load(sender, e);
            if (Environment.OSVersion.Platform != PlatformID.WinCE)
            {
                CharacterBox.Visible = true;
                CharacterBox2.Visible = false;
                this.SelectNextControl(this, true, true, true, true);
                this.SelectNextControl(this, true, true, true, true);
            }
            else
            {
                CharacterBox.Visible = false;
                CharacterBox2.Visible = true;
            }
        }

        /// <summary>
        /// データ取得
        /// </summary>
        protected override void GetDataProc()
        {
            // Reads the stored text, forwarding the current text along with it. Assigning it
            // through TextString writes it back through CharacterBox_TextChanged.
            TextString = GetData(TextString);
            RefreshStateBackColor();
            RefreshDefaultBackColor(false);
            this.Invalidate();
            base.GetDataProc();
        }

        /// <summary>
        /// Error値読み込み
        /// </summary>
        private void RestoreDataProc()
        {
            // Called by OnValueChanged after a rejected write. It reads the stored text,
            // forwarding an empty string along with it, and repaints in the non-error color.
            TextString = GetData("");
            RefreshStateBackColor();
            RefreshDefaultBackColor(false);
            this.Invalidate();
        }

        /// <summary>
        /// 背景色再取得
        /// </summary>
        private void RefreshStateBackColor()
        {
            // Same rules as in RadioButtonEx, except that an editable item without a variable, or
            // any item outside the fusion context, gets White instead of Empty.
            if (SharedClass.verifyFusionForm())
            {
                if (IsEditableParameter())
                {
                    if (defaultColor == Color.Gold)
                    {
                        defaultColor = Color.Empty;
                        this.Enabled = true;
                    }
                    if (IsVariableAssigned())
                    {
                        defaultColor = Color.Cyan;
                    }
                    else
                    {
                        defaultColor = Color.White;
                    }
                }
                else
                {
                    defaultColor = Color.Gold;
                    this.Enabled = false;
                }
            }
            else
            {
                defaultColor = Color.White;
            }
        }

        /// <summary>
        /// 背景色を再設定する
        /// </summary>
        private void RefreshDefaultBackColor(bool bError)
        {
            // A disabled control keeps a Gold or Cyan marker color. Any other disabled state falls
            // back to Color.Empty.
            if (bError)
            {
                this.CharacterBox.BackColor = Color.Red;
                this.CharacterBox2.BackColor = Color.Red;
            }
            else
            {
                if (this.Enabled == true)
                {
                    this.CharacterBox.BackColor = defaultColor;
                    this.CharacterBox2.BackColor = defaultColor;
                }
                else
                {
                    if (this.defaultColor == Color.Gold || this.defaultColor == Color.Cyan)
                    {
                        this.CharacterBox.BackColor = this.defaultColor;
                        this.CharacterBox2.BackColor = this.defaultColor;
                    }
                    else
                    {
                        this.CharacterBox.BackColor = Color.Empty;
                        this.CharacterBox2.BackColor = Color.Empty;
                    }
                }
            }
        }
        #endregion

        #region CharacterBox から取得したイベントハンドラ
        private void CharacterBox_TextChanged(object sender, EventArgs e)
        {
            // Each keystroke writes immediately and the result is ignored here. Restoring the text
            // and painting it red happen only in OnValueChanged.
            TrySetData(CharacterBox.Text);
        }

        private void CharacterBox_Validating(object sender, CancelEventArgs e)
        {
            // The label is updated only when its text differs, so OnValueChanged and ValueChanged
            // fire at validation only after a real change.
            if (CharacterBox.Text.Equals(CharacterBox2.Text))
            {
                return;
            }
            CharacterBox2.Text = CharacterBox.Text;
        }

        private void CharacterBox2_TextChanged(object sender, EventArgs e)
        {
            OnValueChanged(e);
        }

        private void CharacterBox_KeyDown(object sender, KeyEventArgs e)
        {
            switch (e.KeyCode)
            {
                case Keys.A:
                    // Ctrl+A selects all of the text in the TextBox.
                    if (e.Control)
                    {
                        this.CharacterBox.SelectAll();
                    }
                    break;
            }
        }

        private void CharacterBox_LostFocus(object sender, EventArgs e)
        {
            CharacterBox.SelectionStart = CharacterBox.SelectionStart;
        }
        #endregion
    }
}
