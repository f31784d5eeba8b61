/*
 * Shows a dialog where text is typed on an embedded soft keyboard, next to a read-only box listing
 * the subroutines read from the macro file at MacroFilePath. Callers set MacroFilePath, the length
 * limits, the initial TextString and optionally OwnerControl before the form loads. The load
 * handler then fills in the captions and the list. On OK the text length is checked against
 * MinLength, and the text is copied into the owner if it is a SoftKeyboard. The dialog then closes
 * with DialogResult.OK, while Cancel closes it with DialogResult.Cancel.
 */
using System;
using System.Drawing;
using System.Windows.Forms;
using FZ_FormBase;

namespace FZ_CustomControl
{
	public class MacroCommandInput : FZ_FormBase.FZ_FormBase
	{
		private System.ComponentModel.IContainer components;

		private string macroFilePath = "";

		/// <summary>
		/// The border is resizable only when SharedClass.verifyFusionForm() returns true, and fixed
		/// otherwise.
		/// </summary>
		public MacroCommandInput()
		{
			InitializeComponent();
            if(SharedClass.verifyFusionForm()) {
                this.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Sizable;
            }
            else {
			    this.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle;
            }
		}

		protected override void Dispose( bool disposing )
		{
			if( disposing )
			{
				if(components != null)
				{
					components.Dispose();
				}
			}
			base.Dispose( disposing );
		}

		#region Windows Form Designer generated code
		private void InitializeComponent()
		{
            this.lblSoubroutineList = new FZ_CustomControl.LabelEx();
            this.txtSubroutineList = new FZ_CustomControl.TextBoxEx();
            this.skbKeyboard = new FZ_CustomControl.SoftKeyboard2();
            this.btnCancel = new FZ_CustomControl.ImageButton();
            this.btnOK = new FZ_CustomControl.ImageButton();
            this.SuspendLayout();
            // 
            // lblSoubroutineList
            // 
            this.lblSoubroutineList.DataIdent = "";
            this.lblSoubroutineList.DataType = FZ_CustomControl.DATATYPE.None;
            this.lblSoubroutineList.Font = new System.Drawing.Font("ＭＳ ゴシック", 10F, System.Drawing.FontStyle.Regular);
            this.lblSoubroutineList.Location = new System.Drawing.Point(18, 64);
            this.lblSoubroutineList.Name = "lblSoubroutineList";
            this.lblSoubroutineList.PasswordChar = '\0';
            this.lblSoubroutineList.RefreshWindow = null;
            this.lblSoubroutineList.Size = new System.Drawing.Size(334, 22);
            this.lblSoubroutineList.StopChangeEvent = true;
            this.lblSoubroutineList.TabIndex = 66;
            this.lblSoubroutineList.Text = "利用可能サブルーチン一覧";
            this.lblSoubroutineList.TextAlign = System.Drawing.ContentAlignment.TopLeft;
            this.lblSoubroutineList.TextIdent = "";
            this.lblSoubroutineList.TransparentBackground = true;
            this.lblSoubroutineList.UnitNo = -1;
            // 
            // txtSubroutineList
            // 
            this.txtSubroutineList.Anchor = ((System.Windows.Forms.AnchorStyles)((((System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Bottom)
						| System.Windows.Forms.AnchorStyles.Left)
						| System.Windows.Forms.AnchorStyles.Right)));
            this.txtSubroutineList.DataIdent = "";
            this.txtSubroutineList.DataType = FZ_CustomControl.DATATYPE.None;
            this.txtSubroutineList.DoSubClass = false;
            this.txtSubroutineList.Font = new System.Drawing.Font("ＭＳ ゴシック", 10F, System.Drawing.FontStyle.Regular);
            this.txtSubroutineList.Location = new System.Drawing.Point(18, 87);
            this.txtSubroutineList.Multiline = true;
            this.txtSubroutineList.Name = "txtSubroutineList";
            this.txtSubroutineList.ReadOnly = true;
            this.txtSubroutineList.RefreshWindow = null;
            this.txtSubroutineList.ScrollBars = System.Windows.Forms.ScrollBars.Both;
            this.txtSubroutineList.Size = new System.Drawing.Size(334, 158);
            this.txtSubroutineList.TabIndex = 65;
            this.txtSubroutineList.TextIdent = "";
            this.txtSubroutineList.UnitNo = -1;
            this.txtSubroutineList.WordWrap = false;
            // 
            // skbKeyboard
            // 
            this.skbKeyboard.Anchor = ((System.Windows.Forms.AnchorStyles)(((System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Left)
						| System.Windows.Forms.AnchorStyles.Right)));
            this.skbKeyboard.Caption = " ";
            this.skbKeyboard.DataIdent = "";
            this.skbKeyboard.DataType = FZ_CustomControl.DATATYPE.None;
            this.skbKeyboard.Font = new System.Drawing.Font("ＭＳ ゴシック", 10F, System.Drawing.FontStyle.Regular);
            this.skbKeyboard.ForFileName = false;
            this.skbKeyboard.JapaneseEnabled = true;
            this.skbKeyboard.Location = new System.Drawing.Point(18, 20);
            this.skbKeyboard.MaxLength = 255;
            this.skbKeyboard.MinLength = 0;
            this.skbKeyboard.MultiLine = false;
            this.skbKeyboard.Name = "skbKeyboard";
            this.skbKeyboard.PasswordChar = '\0';
            this.skbKeyboard.ReadOnly = false;
            this.skbKeyboard.RefreshWindow = null;
            this.skbKeyboard.ScrollBars = System.Windows.Forms.ScrollBars.None;
            this.skbKeyboard.Size = new System.Drawing.Size(334, 20);
            this.skbKeyboard.StopChangeEvent = true;
            this.skbKeyboard.TabIndex = 63;
            this.skbKeyboard.TabStop = false;
            this.skbKeyboard.Text = "softKeyboard21";
            this.skbKeyboard.TextIdent = "";
            this.skbKeyboard.TextIdentCaption = "";
            this.skbKeyboard.TextString = "";
            this.skbKeyboard.TransparentBackground = true;
            this.skbKeyboard.UnitNo = -1;
            this.skbKeyboard.WordWrap = true;
            // 
            // btnCancel
            // 
            this.btnCancel.Anchor = ((System.Windows.Forms.AnchorStyles)((System.Windows.Forms.AnchorStyles.Bottom | System.Windows.Forms.AnchorStyles.Right)));
            this.btnCancel.BorderColor = System.Drawing.Color.Empty;
            this.btnCancel.ButtonStyle = FZ_CustomControl.ButtonStyle.Push;
            this.btnCancel.DataIdent = "";
            this.btnCancel.DataType = FZ_CustomControl.DATATYPE.None;
            this.btnCancel.DropDownMenu = null;
            this.btnCancel.Font = new System.Drawing.Font("ＭＳ ゴシック", 10F, System.Drawing.FontStyle.Regular);
            this.btnCancel.Icon = null;
            this.btnCancel.IconDisabled = null;
            this.btnCancel.ImageDisabled = null;
            this.btnCancel.ImageEnabledOFF = null;
            this.btnCancel.ImageEnabledON = null;
            this.btnCancel.Location = new System.Drawing.Point(272, 260);
            this.btnCancel.Name = "btnCancel";
            this.btnCancel.RefreshWindow = null;
            this.btnCancel.Size = new System.Drawing.Size(80, 40);
            this.btnCancel.StopChangeEvent = true;
            this.btnCancel.TabIndex = 62;
            this.btnCancel.Text = "Cancel";
            this.btnCancel.TextAlign = System.Drawing.ContentAlignment.TopCenter;
            this.btnCancel.TextIdent = "";
            this.btnCancel.TransparentBackground = false;
            this.btnCancel.UnitNo = -1;
            this.btnCancel.Click += new System.EventHandler(this.btnCancel_Click);
            // 
            // btnOK
            // 
            this.btnOK.Anchor = ((System.Windows.Forms.AnchorStyles)((System.Windows.Forms.AnchorStyles.Bottom | System.Windows.Forms.AnchorStyles.Right)));
            this.btnOK.BorderColor = System.Drawing.Color.Empty;
            this.btnOK.ButtonStyle = FZ_CustomControl.ButtonStyle.Push;
            this.btnOK.DataIdent = "";
            this.btnOK.DataType = FZ_CustomControl.DATATYPE.None;
            this.btnOK.DropDownMenu = null;
            this.btnOK.Font = new System.Drawing.Font("ＭＳ ゴシック", 10F, System.Drawing.FontStyle.Regular);
            this.btnOK.Icon = null;
            this.btnOK.IconDisabled = null;
            this.btnOK.ImageDisabled = null;
            this.btnOK.ImageEnabledOFF = null;
            this.btnOK.ImageEnabledON = null;
            this.btnOK.Location = new System.Drawing.Point(186, 260);
            this.btnOK.Name = "btnOK";
            this.btnOK.RefreshWindow = null;
            this.btnOK.Size = new System.Drawing.Size(80, 40);
            this.btnOK.StopChangeEvent = true;
            this.btnOK.TabIndex = 61;
            this.btnOK.Text = "OK";
            this.btnOK.TextAlign = System.Drawing.ContentAlignment.TopCenter;
            this.btnOK.TextIdent = "";
            this.btnOK.TransparentBackground = false;
            this.btnOK.UnitNo = -1;
            this.btnOK.Click += new System.EventHandler(this.btnOK_Click);
            // 
            // MacroCommandInput
            // 
            this.AutoScaleDimensions = new System.Drawing.SizeF(96F, 96F);
            this.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi;
            this.ClientSize = new System.Drawing.Size(371, 312);
            this.ControlBox = false;
            this.Controls.Add(this.lblSoubroutineList);
            this.Controls.Add(this.txtSubroutineList);
            this.Controls.Add(this.skbKeyboard);
            this.Controls.Add(this.btnCancel);
            this.Controls.Add(this.btnOK);
            this.Font = new System.Drawing.Font("ＭＳ ゴシック", 10F, System.Drawing.FontStyle.Regular);
            this.Name = "MacroCommandInput";
            this.Load += new System.EventHandler(this.MacroCommandInput_Load);
            this.ResumeLayout(false);

        }
		#endregion

		private FZ_CustomControl.TextBoxEx txtSubroutineList;
		private FZ_CustomControl.LabelEx lblSoubroutineList;
		private FZ_CustomControl.SoftKeyboard2 skbKeyboard;
		private FZ_CustomControl.ImageButton btnCancel;
		private FZ_CustomControl.ImageButton btnOK;
        private bool formacrocommand = false;
        private int min_length = 0;
        private System.Windows.Forms.Control owner_control = null;

        /// <summary>
        /// Gets the typed text when OK succeeds, but only if it is a SoftKeyboard; a control of any
        /// other type is stored and left untouched.
        /// </summary>
        public System.Windows.Forms.Control OwnerControl
        {
            get
            {
                return owner_control;
            }

            set
            {
                owner_control = value;
            }
        }

        /// <summary>
        /// Passes straight through to skbKeyboard, so this limit is held by the keyboard control.
        /// The OK handler here uses it only in the error message.
        /// </summary>
        public int MaxLength
        {
            get
            {
                return skbKeyboard.MaxLength;
            }

            set
            {
                skbKeyboard.MaxLength = value;
            }
        }

        public int MinLength
        {
            get
            {
                return skbKeyboard.MinLength;
            }

            set
            {
                skbKeyboard.MinLength = value;
            }
        }

        public string TextString
        {
            get
            {
                return skbKeyboard.TextString;
            }

            set
            {
                skbKeyboard.TextString = value;
            }
        }

        public bool ForMacroCommand
        {
            get
            {
                return formacrocommand;
            }
            set
            {
                formacrocommand = value;
            }
        }

        public string MacroFilePath
        {
            get
            {
                return macroFilePath;
            }
            set
            {
                macroFilePath = value;
            }
        }


        private void btnCancel_Click(object sender, System.EventArgs e)
        {
            // Clicks that SharedClass.verifyMouseButtons does not accept as left-button clicks are
            // ignored, and the dialog stays open.
            if(!SharedClass.verifyMouseButtons(e, MouseButtons.Left)) return;

            DialogResult = DialogResult.Cancel;
            Close();
        }

        private void btnOK_Click(object sender, System.EventArgs e)
        {
            if(!SharedClass.verifyMouseButtons(e, MouseButtons.Left)) return;

            // The check uses the MinLength property, so text shorter than it is rejected. The
            // error message reports MinLength and MaxLength as the allowed range.
            if (TextString.Length < MinLength)
            {
                // Text length error
                string str_msg = string.Format(ControlBase.GetControlText("FILEEX_FILELENERR"), MinLength, MaxLength);
                MessageDialog.Show(str_msg, ControlBase.GetControlText("MBOX_ERROR"));

                return;
            }

            // The type test fails for null, so with no owner set the caller must read TextString
            // after the dialog returns.
            if (owner_control is SoftKeyboard)
            {
                SoftKeyboard bx = (SoftKeyboard)owner_control;
                bx.TextString = this.TextString;
            }

            DialogResult = DialogResult.OK;
            Close();
        }

        private void MacroCommandInput_Load(object sender, System.EventArgs e)
        {
            // Set min form size
            this.MinimumSize = this.Size;

            IntPtr pTextData = System.IntPtr.Zero;
            // The text-data handle is opened, read for the three captions and then closed. These
            // captions overwrite the ones set in InitializeComponent.
            pTextData = FZ_FormBase.FZ_FormBase.OpenTextData("FZ_CustomControl", 0);
            lblSoubroutineList.Text = FZ_FormBase.FZ_FormBase.GetText(pTextData, "SUBROUTINES_TITLE");
            btnOK.Text = FZ_FormBase.FZ_FormBase.GetText(pTextData, "OK");
            btnCancel.Text = FZ_FormBase.FZ_FormBase.GetText(pTextData, "CANCEL");
            FZ_FormBase.FZ_FormBase.CloseTextData(pTextData);

            if (string.IsNullOrEmpty(this.Text))
            {
                this.Text = " ";
            }
            // The array starts with one empty entry and is passed by ref, so GetSubroutineList can
            // replace it. On a nonzero result the list box keeps its designer text, which is
            // empty.
            string[] SubroutineList = new String[1];
            SubroutineList[0] = "";
            int res = 0;
            res = FZ_FormBase.Macro_UI.GetSubroutineList(macroFilePath, ref SubroutineList, 1, 0);
            if (res == 0)
            {
                string subroutineStr = "";
                foreach (string subroutine in SubroutineList)
                {
                    // The test is on the joined string, not on the entry, so leading empty entries
                    // add nothing. For example, {"", "A", "B"} gives "A\r\nB", while {"A", "",
                    // "B"} keeps the blank line as "A\r\n\r\nB".
                    if (string.IsNullOrEmpty(subroutineStr))
                    {
                        subroutineStr += subroutine;
                    }
                    else
                    {
                        subroutineStr = subroutineStr + "\r\n" + subroutine;
                    }
                }
                this.txtSubroutineList.Text = subroutineStr;
            }
        }
    }
}
