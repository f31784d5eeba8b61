/*
 * A modal Windows Forms dialog that lets the given user replace their password, with an on-screen
 * keyboard built at runtime for touch input. The static Show method creates the form, runs it
 * modally, then copies the password field back through its ref parameter. The constructor loads
 * localized captions and error messages, then lays out key buttons from a layout string. Key
 * clicks type into whichever password box has focus. OK runs its checks in order before calling
 * SetUserAccount, and only a zero return stores the new password and sets DialogResult to OK.
 */
using System;
using System.Windows.Forms;
using System.Runtime.InteropServices;
using FZ_FormBase;
using FZ_PanDAForm;

namespace FZ_CustomControl
{
	public class PasswordChangeDialog : FZ_FormBase.FZ_FormBase
	{
		/// <summary>
		/// Pixel side of each on-screen key, also the grid step for key positions and the height of
		/// the caps button.
		/// </summary>
		const int KeySize = 45;

		private string username;
		/// <summary>
		/// Holds the current password on entry and is replaced with the new one only after a
		/// successful account update; Show reads it back.
		/// </summary>
		private string password;
		private string msgPasswordChangeError;
		private string msgPasswordChangeError2;
		private string msgPasswordChangeError3;
		private string msgPasswordChangeError4;
		private string msgPasswordChangeError5;
		private System.Windows.Forms.TextBox txtUser;
		private System.Windows.Forms.TextBox txtPass;

		/// <summary>
		/// Indexed by position in the layout string, so the slots for tab and newline characters
		/// stay null.
		/// </summary>
		private ImageButton[] btnKey;
		private ImageButton btnCaps;
		/// <summary>
		/// True while letter keys show upper case; btnCaps_Click flips it after relabelling.
		/// </summary>
		private bool caps;

		private  System.ComponentModel.IContainer components;
		private ImageButton btnOK;
		private ImageButton btnCancel;
		private FZ_CustomControl.LabelEx lblUser;
		private FZ_CustomControl.LabelEx lblPass;
		private System.Windows.Forms.Panel panel1;
		private FZ_CustomControl.LabelEx lblPassConf;
		private System.Windows.Forms.TextBox txtPass2;
		private FZ_CustomControl.LabelEx lblNotice;

		private PasswordChangeDialog(string _username, string _password)
		{
			username = _username;
			password = _password;

			InitializeComponent();
			// Starts as Cancel, so any close other than a successful OK reports Cancel.
			this.DialogResult = System.Windows.Forms.DialogResult.Cancel;

			IntPtr textData;
			// Initialize
			textData = OpenTextData("FZ_CustomControl", 0);
			// When GetCoreRACount returns more than 1, the title gets GetCoreRANo appended.
			if (FZ_PanDAForm.FZ_PanDAForm.GetCoreRACount() > 1)
				this.Text = GetText(textData,"LOGIN_TITLE") + " (Line " + FZ_PanDAForm.FZ_PanDAForm.GetCoreRANo().ToString() + ")";
			else
				this.Text = GetText(textData,"LOGIN_TITLE");
			lblUser.Text = GetText(textData,"LOGIN_USER");
			lblPass.Text = GetText(textData,"LOGIN_PASS");
			lblPassConf.Text = GetText(textData,"LOGIN_PASS_CONF");
			btnOK.Text = GetText(textData,"OK");
			btnCancel.Text = GetText(textData,"CANCEL");
			msgPasswordChangeError = GetText(textData, "LOGIN_ERR4");
			msgPasswordChangeError2 = GetText(textData, "LOGIN_ERR5");
			msgPasswordChangeError3 = GetText(textData, "LOGIN_ERR6");
			msgPasswordChangeError4 = GetText(textData, "LOGIN_ERR7");
			msgPasswordChangeError5 = GetText(textData, "LOGIN_ERR8");
			lblNotice.Text = GetText(textData,"LOGIN_ERR3").Replace(";","") + "\n" + GetText(textData,"LOGIN_CHANGEPASSWORD");
			CloseTextData( textData);

			// A '\n' starts a new row at column 0, a '\t' skips one column to leave a gap, and
			// '\b' becomes the BS key; each other character is one key. For example, the first
			// row's nine symbols fill columns 0 to 8 and the tab skips column 9, so '7' lands at x
			// = 10 * 45 = 450.
			string s = "!#$%&~?@=\t789/\nabcdefghi\t456*\njklmnopqr\t123-\nstuvwxyz\b\t0._+";
			btnKey = new ImageButton[s.Length];
			int px = 0;
			int py = 0;
			for (int i = 0; i< s.Length; i++)
			{
				if (s[i] == '\n')
				{
					px = 0;
					py = py + 1;
					continue;
				}
				else if (s[i] == '\t')
				{
					px = px + 1;
					continue;
				}
				btnKey[i] = new ImageButton();
				btnKey[i].Location =new System.Drawing.Point(px*KeySize, KeySize * py);
				btnKey[i].Size = new System.Drawing.Size(KeySize,KeySize);
				btnKey[i].Font = new System.Drawing.Font("ＭＳ ゴシック", 13, System.Drawing.FontStyle.Bold);
				btnKey[i].Visible = true;
				btnKey[i].Text = s[i].ToString();
				if (s[i] == '\b')
					btnKey[i].Text = "BS";
				btnKey[i].TabStop = false;
				this.panel1.Controls.Add(btnKey[i]);
				btnKey[i].Click += new EventHandler(this.btnKey_Click);
				px = px + 1;
			}
			panel1.Visible = true;
		}

		#region Windows Form Designer generated code
		/// <summary>
		/// Clean up any resources being used.
		/// </summary>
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
		#endregion

		public static DialogResult Show(string _user, ref string _pass)
		{
			DialogResult ret;
			// Disposing the form after reading password means the caller gets the original value
			// on cancel and the new one only after success.
			using(PasswordChangeDialog form = new PasswordChangeDialog(_user, _pass))
			{
				form.txtUser.Text = _user;
				ret = form.ShowDialog();
				_pass = form.password;
			}
			return ret;
		}

		private void btnOK_Click(object sender, System.EventArgs e)
		{
			//防止因"画面平面方向プログラムのタッチパネルダイアログ表示の不具合"而引起的的误操作
			if(!SharedClass.verifyMouseButtons(e, MouseButtons.Left))
				return;

			// Checks run in this order and stop at the first failure: confirmation match, allowed
			// characters, difference from the old password, then length.
			if (txtPass.Text != txtPass2.Text)
			{
				MessageDialog.Show(msgPasswordChangeError2);
				return;
			}
			// The pattern needs at least one character, so an empty password is rejected here.
			if (!IsValidPassword(txtPass.Text))
			{
				MessageDialog.Show(msgPasswordChangeError4);
				return;
			}
			if (txtPass.Text == password)
			{
				MessageDialog.Show(msgPasswordChangeError3);
				return;
			}
			if (!CheckUserInfoLength(txtUser.Text, "UGX", txtPass.Text))
			{
				MessageDialog.Show(msgPasswordChangeError5);
				return;
			}
			// The account is updated with the old password as the current credential. A zero
			// return counts as success, and any other value shows the generic error and leaves the
			// dialog open.
			if (FormBaseApi.SetUserAccount(username, password, username, -1, txtPass.Text) == 0)
			{
				password = txtPass.Text;
				this.DialogResult = System.Windows.Forms.DialogResult.OK;
				Close();
			}
			else
			{
				MessageDialog.Show(msgPasswordChangeError);
			}
			return;
		}

		private void btnCancel_Click(object sender, System.EventArgs e)
		{
			//防止因"画面平面方向プログラムのタッチパネルダイアログ表示の不具合"而引起的的误操作
			if(!SharedClass.verifyMouseButtons(e, MouseButtons.Left))
				return;

			this.DialogResult = System.Windows.Forms.DialogResult.Cancel;
			Close();
			return;
		}

		private void btnKey_Click(object sender, System.EventArgs e)
		{
			//防止因"画面平面方向プログラムのタッチパネルダイアログ表示の不具合"而引起的的误操作
			if(!SharedClass.verifyMouseButtons(e, MouseButtons.Left))
				return;

			Control btn = (Control)sender;
			TextBox tb = null;
			// If neither password box has focus, the key press is ignored.
			if(txtPass.Focused)
				tb = txtPass;
			if(txtPass2.Focused)
				tb = txtPass2;
			if(tb == null)
				return;

			if(btn.Text == "BS")
			{
				BS(tb);
				return;
			}
			// Replaces any selection, or inserts at the caret when nothing is selected.
			tb.SelectedText = btn.Text;
			return;
		}

		private void btnCaps_Click(object sender, System.EventArgs e)
		{
			//防止因"画面平面方向プログラムのタッチパネルダイアログ表示の不具合"而引起的的误操作
			if(!SharedClass.verifyMouseButtons(e, MouseButtons.Left))
				return;

			// Only single-character labels change, so "BS" keeps its text, and null slots are
			// skipped; ToUpper and ToLower leave digits and symbols as they are.
			foreach (Control c in btnKey)
			{
				if (c != null && c.Text.Length == 1)
				{
					c.Text = (caps ? c.Text.ToLower() : c.Text.ToUpper());
				}
			}
			caps = !caps;
		}
		protected override void OnLoad(EventArgs e)
		{
			try
			{
				base.OnLoad(e);
				this.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle;
				txtUser.Focus();
				return;
			}
			catch(OutOfMemoryException ex)
			{
				try{
					SharedClass.ExceptionOutOfMemory(ex, true);
					Close();
				}catch{
				}
			}
		}
		private void txtUser_KeyDown(object sender, System.Windows.Forms.KeyEventArgs e)
		{
			// The same handler is attached to both password boxes, so Enter or Escape in either
			// acts as OK or Cancel.
			if (e.KeyCode == Keys.Enter)
				btnOK_Click(null, EventArgs.Empty);
			if (e.KeyCode == Keys.Escape)
				btnCancel_Click(null, EventArgs.Empty);
			return;
		}

		/// <summary>
		/// Deletes the selection if there is one, otherwise the character left of the caret. For
		/// example, "abc" with the caret at 3 selects index 2 for length 1 and leaves "ab".
		/// </summary>
		private static void BS(TextBox tb)
		{
			if(tb == null)
				return;
			
			if(tb.SelectionLength > 0)	// 選択がある場合は、選択解除だけ。
			{
				tb.SelectedText = "";	// 選択を消去する これで選択が解除された状態になる
				return;
			}
			if(tb.SelectionStart == 0)	// カーソル位置が先頭ならなにもせずに戻る
				return;
			tb.SelectionStart = tb.SelectionStart - 1;	// カーソルを1つ戻す
			tb.SelectionLength = tb.SelectionLength + 1;// 戻したところから範囲を1文字増やす
			tb.SelectedText = "";						// 選択文字を削除
			return;
		}

		private bool IsValidPassword(string targetString)
		{
			// The allowed set is letters, digits and exactly the symbols on the on-screen
			// keyboard.
			System.Text.RegularExpressions.Regex r = 
				new System.Text.RegularExpressions.Regex(@"^[a-zA-Z0-9!#$%&~?@._/*\-+=]+$");
			if (r.IsMatch(targetString) == true)
			{
				return true;
			}
			return false;
		}
		///////////////////////////////////////////////////////////////////
		//ユーザID：31バイト以内を想定
		//グループID：31バイト以内を想定
		//パスワード：31バイト以内を想定
		///////////////////////////////////////////////////////////////////
		private static bool CheckUserInfoLength(string username, string groupname, string password)
		{
			// 現時点では、31バイト以内のチェックを入れないことにする。
			return true;
		}

		/// <summary>
		/// Layout for the fixed controls; panel1 starts hidden and the constructor shows it after
		/// adding the keys.
		/// </summary>
		private void InitializeComponent()
		{
			this.txtUser = new System.Windows.Forms.TextBox();
			this.txtPass = new System.Windows.Forms.TextBox();
			this.panel1 = new System.Windows.Forms.Panel();
			this.txtPass2 = new System.Windows.Forms.TextBox();
			this.lblNotice = new FZ_CustomControl.LabelEx();
			this.btnCaps = new FZ_CustomControl.ImageButton();
			this.lblPassConf = new FZ_CustomControl.LabelEx();
			this.lblPass = new FZ_CustomControl.LabelEx();
			this.lblUser = new FZ_CustomControl.LabelEx();
			this.btnCancel = new FZ_CustomControl.ImageButton();
			this.btnOK = new FZ_CustomControl.ImageButton();
			this.SuspendLayout();
			// 
			// txtUser
			// 
			this.txtUser.Anchor = AnchorStyles.Bottom | AnchorStyles.Left;
			this.txtUser.Enabled = false;
			this.txtUser.Font = new System.Drawing.Font("ＭＳ ゴシック", 10, System.Drawing.FontStyle.Regular);
			this.txtUser.Location = new System.Drawing.Point(211, 74);
			this.txtUser.Name = "txtUser";
			this.txtUser.Size = new System.Drawing.Size(559, 20);
			this.txtUser.TabIndex = 46;
			this.txtUser.KeyDown += new KeyEventHandler(this.txtUser_KeyDown);
			// 
			// txtPass
			// 
			this.txtPass.Anchor = AnchorStyles.Bottom | AnchorStyles.Left;
			this.txtPass.Font = new System.Drawing.Font("ＭＳ ゴシック", 10, System.Drawing.FontStyle.Regular);
			this.txtPass.Location = new System.Drawing.Point(211, 107);
			this.txtPass.Name = "txtPass";
			this.txtPass.PasswordChar = '*';
			this.txtPass.Size = new System.Drawing.Size(559, 20);
			this.txtPass.TabIndex = 0;
			this.txtPass.KeyDown += new KeyEventHandler(this.txtUser_KeyDown);
			// 
			// panel1
			// 
			this.panel1.Anchor = AnchorStyles.Bottom | AnchorStyles.Left;
			this.panel1.Location = new System.Drawing.Point(110, 180);
			this.panel1.Name = "panel1";
			this.panel1.Size = new System.Drawing.Size(660, 180);
			this.panel1.Visible = false;
			// 
			// txtPass2
			// 
			this.txtPass2.Anchor = AnchorStyles.Bottom | AnchorStyles.Left;
			this.txtPass2.Font = new System.Drawing.Font("ＭＳ ゴシック", 10, System.Drawing.FontStyle.Regular);
			this.txtPass2.Location = new System.Drawing.Point(211, 140);
			this.txtPass2.Name = "txtPass2";
			this.txtPass2.PasswordChar = '*';
			this.txtPass2.Size = new System.Drawing.Size(559, 20);
			this.txtPass2.TabIndex = 1;
			this.txtPass2.KeyDown += new KeyEventHandler(this.txtUser_KeyDown);
			// 
			// lblNotice
			// 
			this.lblNotice.DataIdent = "";
			this.lblNotice.DataType = FZ_CustomControl.DATATYPE.None;
			this.lblNotice.Font = new System.Drawing.Font("ＭＳ ゴシック", 10, System.Drawing.FontStyle.Regular);
			this.lblNotice.Location = new System.Drawing.Point(3, 13);
			this.lblNotice.Name = "lblNotice";
			this.lblNotice.PasswordChar = '\0';
			this.lblNotice.RefreshWindow = null;
			this.lblNotice.Size = new System.Drawing.Size(770, 35);
			this.lblNotice.StopChangeEvent = true;
			this.lblNotice.TabIndex = 51;
			this.lblNotice.Text = "labelEx1";
			this.lblNotice.TextAlign = System.Drawing.ContentAlignment.TopLeft;
			this.lblNotice.TextIdent = "";
			this.lblNotice.TransparentBackground = true;
			this.lblNotice.UnitNo = -1;
			// 
			// btnCaps
			// 
			this.btnCaps.Anchor = AnchorStyles.Bottom | AnchorStyles.Left;
			this.btnCaps.BorderColor = System.Drawing.Color.Empty;
			this.btnCaps.ButtonStyle = FZ_CustomControl.ButtonStyle.Push;
			this.btnCaps.DataIdent = "";
			this.btnCaps.DataType = FZ_CustomControl.DATATYPE.None;
			this.btnCaps.DropDownMenu = null;
			this.btnCaps.Font = new System.Drawing.Font("ＭＳ ゴシック", 14F, System.Drawing.FontStyle.Bold);
			this.btnCaps.Icon = null;
			this.btnCaps.IconDisabled = null;
			this.btnCaps.ImageDisabled = null;
			this.btnCaps.ImageEnabledOFF = null;
			this.btnCaps.ImageEnabledON = null;
			this.btnCaps.Location = new System.Drawing.Point(20, 315);
			this.btnCaps.Name = "btnCaps";
			this.btnCaps.RefreshWindow = null;
			this.btnCaps.Size = new System.Drawing.Size(90, FZ_CustomControl.PasswordChangeDialog.KeySize);
			this.btnCaps.StopChangeEvent = true;
			this.btnCaps.TabIndex = 48;
			this.btnCaps.TabStop = false;
			this.btnCaps.Text = "a/A";
			this.btnCaps.TextAlign = System.Drawing.ContentAlignment.TopCenter;
			this.btnCaps.TextIdent = "";
			this.btnCaps.TransparentBackground = true;
			this.btnCaps.UnitNo = -1;
			this.btnCaps.Click += new EventHandler(this.btnCaps_Click);
			// 
			// lblPassConf
			// 
			this.lblPassConf.Anchor = AnchorStyles.Bottom | AnchorStyles.Left;
			this.lblPassConf.DataIdent = "";
			this.lblPassConf.DataType = FZ_CustomControl.DATATYPE.None;
			this.lblPassConf.Font = new System.Drawing.Font("ＭＳ ゴシック", 10, System.Drawing.FontStyle.Regular);
			this.lblPassConf.Location = new System.Drawing.Point(3, 143);
			this.lblPassConf.Name = "lblPassConf";
			this.lblPassConf.PasswordChar = '\0';
			this.lblPassConf.RefreshWindow = null;
			this.lblPassConf.Size = new System.Drawing.Size(202, 20);
			this.lblPassConf.StopChangeEvent = true;
			this.lblPassConf.TabIndex = 5;
			this.lblPassConf.TabStop = false;
			this.lblPassConf.Text = "Mot de passe (confirmation):";
			this.lblPassConf.TextAlign = System.Drawing.ContentAlignment.TopLeft;
			this.lblPassConf.TextIdent = "";
			this.lblPassConf.TransparentBackground = true;
			this.lblPassConf.UnitNo = -1;
			// 
			// lblPass
			// 
			this.lblPass.Anchor = AnchorStyles.Bottom | AnchorStyles.Left;
			this.lblPass.DataIdent = "";
			this.lblPass.DataType = FZ_CustomControl.DATATYPE.None;
			this.lblPass.Font = new System.Drawing.Font("ＭＳ ゴシック", 10, System.Drawing.FontStyle.Regular);
			this.lblPass.Location = new System.Drawing.Point(3, 107);
			this.lblPass.Name = "lblPass";
			this.lblPass.PasswordChar = '\0';
			this.lblPass.RefreshWindow = null;
			this.lblPass.Size = new System.Drawing.Size(202, 20);
			this.lblPass.StopChangeEvent = true;
			this.lblPass.TabIndex = 5;
			this.lblPass.TabStop = false;
			this.lblPass.Text = "Password : ";
			this.lblPass.TextAlign = System.Drawing.ContentAlignment.TopLeft;
			this.lblPass.TextIdent = "";
			this.lblPass.TransparentBackground = true;
			this.lblPass.UnitNo = -1;
			// 
			// lblUser
			// 
			this.lblUser.Anchor = AnchorStyles.Bottom | AnchorStyles.Left;
			this.lblUser.DataIdent = "";
			this.lblUser.DataType = FZ_CustomControl.DATATYPE.None;
			this.lblUser.Font = new System.Drawing.Font("ＭＳ ゴシック", 10, System.Drawing.FontStyle.Regular);
			this.lblUser.Location = new System.Drawing.Point(3, 74);
			this.lblUser.Name = "lblUser";
			this.lblUser.PasswordChar = '\0';
			this.lblUser.RefreshWindow = null;
			this.lblUser.Size = new System.Drawing.Size(202, 20);
			this.lblUser.StopChangeEvent = true;
			this.lblUser.TabIndex = 4;
			this.lblUser.TabStop = false;
			this.lblUser.Text = "User : ";
			this.lblUser.TextAlign = System.Drawing.ContentAlignment.TopLeft;
			this.lblUser.TextIdent = "";
			this.lblUser.TransparentBackground = true;
			this.lblUser.UnitNo = -1;
			// 
			// btnCancel
			// 
			this.btnCancel.Anchor = AnchorStyles.Bottom | AnchorStyles.Left;
			this.btnCancel.BorderColor = System.Drawing.Color.Empty;
			this.btnCancel.ButtonStyle = FZ_CustomControl.ButtonStyle.Push;
			this.btnCancel.DataIdent = "";
			this.btnCancel.DataType = FZ_CustomControl.DATATYPE.None;
			this.btnCancel.DropDownMenu = null;
			this.btnCancel.Font = new System.Drawing.Font("ＭＳ ゴシック", 10, System.Drawing.FontStyle.Regular);
			this.btnCancel.Icon = null;
			this.btnCancel.IconDisabled = null;
			this.btnCancel.ImageDisabled = null;
			this.btnCancel.ImageEnabledOFF = null;
			this.btnCancel.ImageEnabledON = null;
			this.btnCancel.Location = new System.Drawing.Point(667, 382);
			this.btnCancel.Name = "btnCancel";
			this.btnCancel.RefreshWindow = null;
			this.btnCancel.Size = new System.Drawing.Size(103, 35);
			this.btnCancel.StopChangeEvent = true;
			this.btnCancel.TabIndex = 3;
			this.btnCancel.TabStop = false;
			this.btnCancel.Text = "Cancel";
			this.btnCancel.TextAlign = System.Drawing.ContentAlignment.TopCenter;
			this.btnCancel.TextIdent = "";
			this.btnCancel.TransparentBackground = true;
			this.btnCancel.UnitNo = -1;
			this.btnCancel.Click += new EventHandler(this.btnCancel_Click);
			// 
			// btnOK
			// 
			this.btnOK.Anchor = AnchorStyles.Bottom | AnchorStyles.Left;
			this.btnOK.BorderColor = System.Drawing.Color.Empty;
			this.btnOK.ButtonStyle = FZ_CustomControl.ButtonStyle.Push;
			this.btnOK.DataIdent = "";
			this.btnOK.DataType = FZ_CustomControl.DATATYPE.None;
			this.btnOK.DropDownMenu = null;
			this.btnOK.Font = new System.Drawing.Font("ＭＳ ゴシック", 10, System.Drawing.FontStyle.Regular);
			this.btnOK.Icon = null;
			this.btnOK.IconDisabled = null;
			this.btnOK.ImageDisabled = null;
			this.btnOK.ImageEnabledOFF = null;
			this.btnOK.ImageEnabledON = null;
			this.btnOK.Location = new System.Drawing.Point(558, 382);
			this.btnOK.Name = "btnOK";
			this.btnOK.RefreshWindow = null;
			this.btnOK.Size = new System.Drawing.Size(103, 35);
			this.btnOK.StopChangeEvent = true;
			this.btnOK.TabIndex = 2;
			this.btnOK.TabStop = false;
			this.btnOK.Text = "OK";
			this.btnOK.TextAlign = System.Drawing.ContentAlignment.TopCenter;
			this.btnOK.TextIdent = "";
			this.btnOK.TransparentBackground = true;
			this.btnOK.UnitNo = -1;
			this.btnOK.Click += new EventHandler(this.btnOK_Click);
			// 
			// PasswordChangeDialog
			// 
			this.AutoScaleDimensions = new System.Drawing.SizeF(96F, 96F);
			this.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi;
			this.AutoScroll = true;
			this.ClientSize = new System.Drawing.Size(785, 425);
			this.ControlBox = false;
			this.Controls.Add(this.lblNotice);
			this.Controls.Add(this.panel1);
			this.Controls.Add(this.btnCaps);
			this.Controls.Add(this.txtPass2);
			this.Controls.Add(this.txtPass);
			this.Controls.Add(this.lblPassConf);
			this.Controls.Add(this.txtUser);
			this.Controls.Add(this.lblPass);
			this.Controls.Add(this.lblUser);
			this.Controls.Add(this.btnCancel);
			this.Controls.Add(this.btnOK);
			this.MaximizeBox = false;
			this.MinimizeBox = false;
			this.Name = "PasswordChangeDialog";
			this.Text = "PasswordChangeDialog";
			this.ResumeLayout(false);

		}
	}
}
