using System;

namespace FZ_CustomControl
{
    partial class SoftKeyboard2
    {
        private System.Windows.Forms.TextBox CharacterBox;
        private System.ComponentModel.IContainer components;
        private FZ_CustomControl.ImageButton btnInput;
        private FZ_CustomControl.LabelEx CharacterBox2;

        protected override void Dispose(bool disposing)
        {
            if (disposing && (components != null))
            {
                components.Dispose();
            }
            base.Dispose(disposing);
        }

        private void InitializeComponent()
        {
            this.btnInput = new FZ_CustomControl.ImageButton();
            this.CharacterBox2 = new FZ_CustomControl.LabelEx();
            this.CharacterBox = new System.Windows.Forms.TextBox();
            this.SuspendLayout();
            // 
            // btnInput
            // 
            this.btnInput.BorderColor = System.Drawing.Color.Empty;
            this.btnInput.ButtonStyle = FZ_CustomControl.ButtonStyle.Push;
            this.btnInput.DataIdent = "";
            this.btnInput.DataType = FZ_CustomControl.DATATYPE.None;
            this.btnInput.DropDownMenu = null;
            this.btnInput.Font = new System.Drawing.Font("ＭＳ ゴシック", 7F, System.Drawing.FontStyle.Bold);
            this.btnInput.Icon = null;
            this.btnInput.IconDisabled = null;
            this.btnInput.ImageDisabled = null;
            this.btnInput.ImageEnabledOFF = null;
            this.btnInput.ImageEnabledON = null;
            this.btnInput.Location = new System.Drawing.Point(160, 0);
            this.btnInput.Name = "btnInput";
            this.btnInput.RefreshWindow = null;
            this.btnInput.Size = new System.Drawing.Size(20, 20);
            this.btnInput.StopChangeEvent = false;
            this.btnInput.TabIndex = 1;
            this.btnInput.TabStop = false;
            this.btnInput.Text = "...";
            this.btnInput.TextAlign = System.Drawing.ContentAlignment.TopCenter;
            this.btnInput.TextIdent = "";
            this.btnInput.TransparentBackground = false;
            this.btnInput.UnitNo = -1;
            this.btnInput.Click += new System.EventHandler(this.btnInput_Click);
            // 
            // CharacterBox2
            // 
            this.CharacterBox2.BackColor = System.Drawing.Color.White;
            this.CharacterBox2.DataIdent = "";
            this.CharacterBox2.DataType = FZ_CustomControl.DATATYPE.None;
            this.CharacterBox2.Location = new System.Drawing.Point(2, 3);
            this.CharacterBox2.Name = "CharacterBox2";
            this.CharacterBox2.PasswordChar = '\0';
            this.CharacterBox2.RefreshWindow = null;
            this.CharacterBox2.Size = new System.Drawing.Size(157, 14);
            this.CharacterBox2.StopChangeEvent = false;
            this.CharacterBox2.TabIndex = 2;
            this.CharacterBox2.TabStop = false;
            this.CharacterBox2.Text = "SoftKeyboard2";
            this.CharacterBox2.TextAlign = System.Drawing.ContentAlignment.TopLeft;
            this.CharacterBox2.TextIdent = "";
            this.CharacterBox2.TransparentBackground = false;
            this.CharacterBox2.UnitNo = -1;
            this.CharacterBox2.Visible = false;
            this.CharacterBox2.TextChanged += new System.EventHandler(this.CharacterBox2_TextChanged);
            // 
            // CharacterBox
            // 
            this.CharacterBox.Location = new System.Drawing.Point(0, 0);
            this.CharacterBox.Name = "CharacterBox";
            this.CharacterBox.Size = new System.Drawing.Size(157, 23);
            this.CharacterBox.TabIndex = 0;
            this.CharacterBox.TextChanged += new System.EventHandler(this.CharacterBox_TextChanged);
            this.CharacterBox.KeyDown += new System.Windows.Forms.KeyEventHandler(this.CharacterBox_KeyDown);
            this.CharacterBox.LostFocus += new System.EventHandler(this.CharacterBox_LostFocus);
            this.CharacterBox.Validating += new System.ComponentModel.CancelEventHandler(this.CharacterBox_Validating);
            // 
            // SoftKeyboard2
            // 
            this.Controls.Add(this.CharacterBox);
            this.Controls.Add(this.CharacterBox2);
            this.Controls.Add(this.btnInput);
            this.Size = new System.Drawing.Size(180, 20);
            this.TabStop = false;
            this.ResumeLayout(false);

        }

        #region Events
        public event EventHandler ValueChanged;

        public void OnValueChanged(EventArgs e)
        {
            if (this.StopChangeEvent)
            {
                return;
            }
            int ret = TrySetData(CharacterBox.Text);
            if (ret != 0)
            {
                RestoreDataProc();
                if (this.CharacterBox.Parent != null)
                {
                    this.CharacterBox.Parent.Invalidate();
                }
                RefreshDefaultBackColor(true);
            }
            else
            {
                GetDataProc();
                if (this.CharacterBox.Parent != null)
                {
                    this.CharacterBox.Parent.Invalidate();
                }
                RefreshDefaultBackColor(false);
            }
            this.Invalidate();
            if (ValueChanged != null)
            {
                ValueChanged(this, e);
            }
        }
        #endregion
    }
}
