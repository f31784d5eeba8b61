/*
 * A modal login form with user and password boxes, an on-screen keyboard, and error labels whose
 * texts come from a text resource. The static Show overloads build the dialog, run it modally and
 * dispose it. One path checks access for a named function and may skip the dialog entirely. The
 * other passes user and password in and out by reference and by default does not verify them. The
 * OK handler (also reached by pressing Enter) calls FormBaseApi.UserLogin, may open
 * PasswordChangeDialog, then checks access for the stored name before closing with OK.
 */
using System;
using System.Drawing;
using System.Windows.Forms;
using FZ_FormBase;

namespace FZ_CustomControl
{
    public class LoginDialog : FZ_FormBase.FZ_FormBase
    {
        private const int KeySize = 45;
        private System.ComponentModel.IContainer components;
        private ImageButton btnOK;
        private ImageButton btnCancel;
        private LabelEx lblUser;
        private LabelEx lblPass;
        private TextBox txtUser;
        private TextBox txtPass;
        private ImageButton btnCaps;
        private Panel panel1;
        private LabelEx lblError;
        /// <summary>
        /// Access-control name checked after a successful login. An empty string skips that check.
        /// </summary>
        private string name;
        private string msgLoginError1;
        private string msgLoginError2;
        private string msgLoginError3;
        /// <summary>
        /// Indexed by position in the key layout string, so slots for line and gap markers stay
        /// null.
        /// </summary>
        private ImageButton[] btnKey;
        /// <summary>
        /// True while the letter keys show upper case.
        /// </summary>
        private bool caps;
		/// <summary>
		/// When set, OK closes without calling UserLogin or the access check.
		/// </summary>
		private bool noCheck;

        protected override void Dispose( bool disposing )
        {
            if( disposing && (components != null) )
            {
                components.Dispose();
            }
            base.Dispose( disposing );
        }

        private void InitializeComponent()
        {
            this.txtUser = new System.Windows.Forms.TextBox();
            this.txtPass = new System.Windows.Forms.TextBox();
            this.panel1 = new System.Windows.Forms.Panel();
            this.lblError = new LabelEx();
            this.btnCaps = new ImageButton();
            this.lblPass = new LabelEx();
            this.lblUser = new LabelEx();
            this.btnCancel = new ImageButton();
            this.btnOK = new ImageButton();
            this.SuspendLayout();
            // 
            // txtUser
            // 
            this.txtUser.Font = new System.Drawing.Font( "ＭＳ ゴシック", 10F, System.Drawing.FontStyle.Regular );
            this.txtUser.Location = new System.Drawing.Point( 110, 27 );
            this.txtUser.Name = "txtUser";
            this.txtUser.Size = new System.Drawing.Size( 450, 20 );
            this.txtUser.TabIndex = 46;
            this.txtUser.TextChanged += new System.EventHandler( this.txtBox_TextChanged );
            this.txtUser.KeyDown += new System.Windows.Forms.KeyEventHandler( this.txtUser_KeyDown );
            // 
            // txtPass
            // 
            this.txtPass.Font = new System.Drawing.Font( "ＭＳ ゴシック", 10F, System.Drawing.FontStyle.Regular );
            this.txtPass.Location = new System.Drawing.Point( 110, 60 );
            this.txtPass.Name = "txtPass";
            this.txtPass.PasswordChar = '*';
            this.txtPass.Size = new System.Drawing.Size( 450, 20 );
            this.txtPass.TabIndex = 47;
            this.txtPass.TextChanged += new System.EventHandler( this.txtBox_TextChanged );
            this.txtPass.KeyDown += new System.Windows.Forms.KeyEventHandler( this.txtUser_KeyDown );
            // 
            // panel1
            // 
            this.panel1.Location = new System.Drawing.Point( 110, 102 );
            this.panel1.Name = "panel1";
            this.panel1.Size = new System.Drawing.Size( 660, 180 );
            this.panel1.Visible = false;
            // 
            // lblError
            // 
            this.lblError.DataIdent = "";
            this.lblError.DataType = DATATYPE.None;
            this.lblError.Font = new System.Drawing.Font( "ＭＳ ゴシック", 10F, System.Drawing.FontStyle.Bold );
            this.lblError.ForeColor = System.Drawing.Color.Red;
            this.lblError.Location = new System.Drawing.Point( 20, 304 );
            this.lblError.Name = "lblError";
            this.lblError.PasswordChar = '\0';
            this.lblError.RefreshWindow = null;
            this.lblError.Size = new System.Drawing.Size( 532, 35 );
            this.lblError.StopChangeEvent = true;
            this.lblError.TabIndex = 49;
            this.lblError.TabStop = false;
            this.lblError.Text = "ユーザー名、もしくはパスワードが違います。";
            this.lblError.TextAlign = System.Drawing.ContentAlignment.TopLeft;
            this.lblError.TextIdent = "";
            this.lblError.TransparentBackground = true;
            this.lblError.UnitNo = -1;
            this.lblError.Visible = false;
            // 
            // btnCaps
            // 
            this.btnCaps.BorderColor = System.Drawing.Color.Empty;
            this.btnCaps.ButtonStyle = ButtonStyle.Push;
            this.btnCaps.DataIdent = "";
            this.btnCaps.DataType = DATATYPE.None;
            this.btnCaps.DropDownMenu = null;
            this.btnCaps.Font = new System.Drawing.Font( "ＭＳ ゴシック", 14F, System.Drawing.FontStyle.Bold );
            this.btnCaps.Icon = null;
            this.btnCaps.IconDisabled = null;
            this.btnCaps.ImageDisabled = null;
            this.btnCaps.ImageEnabledOFF = null;
            this.btnCaps.ImageEnabledON = null;
            this.btnCaps.Location = new System.Drawing.Point( 20, 237 );
            this.btnCaps.Name = "btnCaps";
            this.btnCaps.RefreshWindow = null;
            this.btnCaps.Size = new System.Drawing.Size( 90, KeySize );
            this.btnCaps.StopChangeEvent = true;
            this.btnCaps.TabIndex = 48;
            this.btnCaps.TabStop = false;
            this.btnCaps.Text = "a/A";
            this.btnCaps.TextAlign = System.Drawing.ContentAlignment.TopCenter;
            this.btnCaps.TextIdent = "";
            this.btnCaps.TransparentBackground = true;
            this.btnCaps.UnitNo = -1;
            this.btnCaps.Click += new System.EventHandler( this.btnCaps_Click );
            // 
            // lblPass
            // 
            this.lblPass.DataIdent = "";
            this.lblPass.DataType = DATATYPE.None;
            this.lblPass.Font = new System.Drawing.Font( "ＭＳ ゴシック", 10F, System.Drawing.FontStyle.Regular );
            this.lblPass.Location = new System.Drawing.Point( 3, 63 );
            this.lblPass.Name = "lblPass";
            this.lblPass.PasswordChar = '\0';
            this.lblPass.RefreshWindow = null;
            this.lblPass.Size = new System.Drawing.Size( 101, 20 );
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
            this.lblUser.DataIdent = "";
            this.lblUser.DataType = DATATYPE.None;
            this.lblUser.Font = new System.Drawing.Font( "ＭＳ ゴシック", 10F, System.Drawing.FontStyle.Regular );
            this.lblUser.Location = new System.Drawing.Point( 3, 30 );
            this.lblUser.Name = "lblUser";
            this.lblUser.PasswordChar = '\0';
            this.lblUser.RefreshWindow = null;
            this.lblUser.Size = new System.Drawing.Size( 101, 20 );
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
            this.btnCancel.BorderColor = System.Drawing.Color.Empty;
            this.btnCancel.ButtonStyle = ButtonStyle.Push;
            this.btnCancel.DataIdent = "";
            this.btnCancel.DataType = DATATYPE.None;
            this.btnCancel.DropDownMenu = null;
            this.btnCancel.Font = new System.Drawing.Font( "ＭＳ ゴシック", 10F, System.Drawing.FontStyle.Regular );
            this.btnCancel.Icon = null;
            this.btnCancel.IconDisabled = null;
            this.btnCancel.ImageDisabled = null;
            this.btnCancel.ImageEnabledOFF = null;
            this.btnCancel.ImageEnabledON = null;
            this.btnCancel.Location = new System.Drawing.Point( 667, 304 );
            this.btnCancel.Name = "btnCancel";
            this.btnCancel.RefreshWindow = null;
            this.btnCancel.Size = new System.Drawing.Size( 103, 35 );
            this.btnCancel.StopChangeEvent = true;
            this.btnCancel.TabIndex = 1;
            this.btnCancel.TabStop = false;
            this.btnCancel.Text = "Cancel";
            this.btnCancel.TextAlign = System.Drawing.ContentAlignment.TopCenter;
            this.btnCancel.TextIdent = "";
            this.btnCancel.TransparentBackground = true;
            this.btnCancel.UnitNo = -1;
            this.btnCancel.Click += new System.EventHandler( this.btnCancel_Click );
            // 
            // btnOK
            // 
            this.btnOK.BorderColor = System.Drawing.Color.Empty;
            this.btnOK.ButtonStyle = ButtonStyle.Push;
            this.btnOK.DataIdent = "";
            this.btnOK.DataType = DATATYPE.None;
            this.btnOK.DropDownMenu = null;
            this.btnOK.Font = new System.Drawing.Font( "ＭＳ ゴシック", 10F, System.Drawing.FontStyle.Regular );
            this.btnOK.Icon = null;
            this.btnOK.IconDisabled = null;
            this.btnOK.ImageDisabled = null;
            this.btnOK.ImageEnabledOFF = null;
            this.btnOK.ImageEnabledON = null;
            this.btnOK.Location = new System.Drawing.Point( 558, 304 );
            this.btnOK.Name = "btnOK";
            this.btnOK.RefreshWindow = null;
            this.btnOK.Size = new System.Drawing.Size( 103, 35 );
            this.btnOK.StopChangeEvent = true;
            this.btnOK.TabIndex = 0;
            this.btnOK.TabStop = false;
            this.btnOK.Text = "OK";
            this.btnOK.TextAlign = System.Drawing.ContentAlignment.TopCenter;
            this.btnOK.TextIdent = "";
            this.btnOK.TransparentBackground = true;
            this.btnOK.UnitNo = -1;
            this.btnOK.Click += new System.EventHandler( this.btnOK_Click );
            // 
            // LoginDialog
            // 
            this.AutoScaleDimensions = new System.Drawing.SizeF( 96F, 96F );
            this.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi;
            this.AutoScroll = true;
            this.ClientSize = new System.Drawing.Size( 785, 347 );
            this.ControlBox = false;
            this.Controls.Add( this.lblError );
            this.Controls.Add( this.panel1 );
            this.Controls.Add( this.btnCaps );
            this.Controls.Add( this.txtPass );
            this.Controls.Add( this.txtUser );
            this.Controls.Add( this.lblPass );
            this.Controls.Add( this.lblUser );
            this.Controls.Add( this.btnCancel );
            this.Controls.Add( this.btnOK );
            this.MaximizeBox = false;
            this.MinimizeBox = false;
            this.Name = "LoginDialog";
            this.Text = "LoginDialog";
            this.ResumeLayout( false );
        }

        private LoginDialog(string _name)
        {
            name = _name;
            InitializeComponent();
            // Preset so that closing by Cancel, Escape or any path other than a successful OK
            // returns Cancel.
            DialogResult = DialogResult.Cancel;

            IntPtr hTextData = OpenTextData( "FZ_CustomControl", 0 );

			// With more than one line configured, the title is suffixed with the current line
			// number.
			if(FZ_PanDAForm.FZ_PanDAForm.GetCoreRACount() > 1){
				this.Text = GetText( hTextData, "LOGIN_TITLE" ) + " (Line " + FZ_PanDAForm.FZ_PanDAForm.GetCoreRANo().ToString() + ")";
			}else{
				this.Text = GetText( hTextData, "LOGIN_TITLE" );
			}
			

            lblUser.Text = GetText( hTextData, "LOGIN_USER" );
            lblPass.Text = GetText( hTextData, "LOGIN_PASS" );
            btnOK.Text = GetText( hTextData, "OK" );
            btnCancel.Text = GetText( hTextData, "CANCEL" );
            msgLoginError1 = GetText( hTextData, "LOGIN_ERR1" );
            msgLoginError2 = GetText( hTextData, "LOGIN_ERR2" );
            // The resource separates lines with ';', which become real line breaks in the label.
            msgLoginError3 = GetText( hTextData, "LOGIN_ERR3" ).Replace(";","\n");
            CloseTextData( hTextData );

            //キーボード
            string keydata = "!#$%&~?@=\t789/\nabcdefghi\t456*\njklmnopqr\t123-\nstuvwxyz\b\t0._+";
              // '\n' starts a new key row and '\t' leaves one empty column. For example,
              // "!#$%&~?@=" fills columns 0 to 8, the tab skips column 9, and '7' lands at x = 10
              // * 45 = 450. Four lines of 45 pixels fill the 180-pixel panel height.
              btnKey = new ImageButton[keydata.Length];
            int line = 0;
            int row = 0;
            for( int i = 0; i < keydata.Length; i++ )
            {
                if( keydata[i] == '\n' )
                {
                    row = 0;
                    line++;
                }
                else if( keydata[i] == '\t' )
                {
                    row++;
                }
                else
                {
                    btnKey[i] = new ImageButton();
                    btnKey[i].Location = new Point( row * KeySize, KeySize * line);
                    btnKey[i].Size = new Size( KeySize, KeySize );
                    btnKey[i].Font = new Font( "ＭＳ ゴシック", 13, FontStyle.Bold );
                    btnKey[i].Visible = true;
                    btnKey[i].Text = keydata[i].ToString();
                    // The backspace character is labelled "BS", and btnKey_Click matches on that
                    // label.
                    if( keydata[i] == '\b' )
                    {
                        btnKey[i].Text = "BS";
                    }
                    btnKey[i].TabStop = false;
                    panel1.Controls.Add( btnKey[i] );
                    btnKey[i].Click += new EventHandler( btnKey_Click );
                    row++;
                }
            }
            panel1.Visible = true;
        }
        
        public static DialogResult Show( string name )
        {
            // Null is treated as empty, which means no access check at all.
            string checkName = name == null ? "" : name;
            // If the current user already has access, OK is returned without showing the dialog.
            if( checkName != "" && FormBaseApi.CheckAccessControl( checkName ) != 0 )
            {
                return DialogResult.OK;
            }
            LoginDialog dlg = new LoginDialog( checkName );
            DialogResult dr = dlg.ShowDialog();
            // ShowDialog does not dispose a modal form when it closes, so it is disposed here
            // after the result is read.
            dlg.Dispose( true );
            return dr;
        }
        public static DialogResult Show()
        {
            return Show( "" );
        }
        /// <summary>
        /// Defaults to noCheck = true, so the caller only receives the typed credentials back.
        /// </summary>
        public static DialogResult Show( ref string _user, ref string _pass  )
        {
            return Show( ref _user, ref _pass, true );
        }
        public static DialogResult Show( ref string _user, ref string _pass, bool _nocheck )
        {
            LoginDialog dlg = new LoginDialog( "" );
            dlg.txtUser.Text = _user;
            dlg.txtPass.Text = _pass;
			dlg.noCheck = _nocheck;
            DialogResult dr = dlg.ShowDialog();
            // The text is copied back even when the result is Cancel.
            _user = dlg.txtUser.Text;
            _pass = dlg.txtPass.Text;
            dlg.Dispose( true );
            return dr;
        }

        #region イベント処理

        private void btnOK_Click( object sender, EventArgs e )
        {
            if( !SharedClass.verifyMouseButtons( e, MouseButtons.Left ) )
            {
                return;
            }
            // UserLogin results: -1 shows the first error, and -2 or -3 open the password change.
            // Any other value goes on to the access check.
            if( !noCheck ){
                int ret = FormBaseApi.UserLogin( txtUser.Text, txtPass.Text );
				switch( ret )
                {
                    case -1:
                        lblError.Text = msgLoginError1;
                        lblError.Visible = true;
                        return;
                    case -2:
                    case -3:
                        lblError.Text = msgLoginError3;
                        lblError.Visible = true;
                        string newpass = txtPass.Text;
                        //パスワード変更ウィンドウ
                        if( PasswordChangeDialog.Show( txtUser.Text, ref newpass ) == DialogResult.OK && FormBaseApi.UserLogin( txtUser.Text, newpass ) == 0 )
                        {
                            txtPass.Text = newpass;
                            lblError.Visible = false;
                            goto default;
                        }
                        return;
                    default:
                        //アクセス権のない人がログインした場合はエラーにする
                        if( name!="" && FormBaseApi.CheckAccessControl( name ) == 0 )
                        {
                            lblError.Text = msgLoginError2;
                            lblError.Visible = true;
                            return;
                        }
                        break;
                }
            }
            DialogResult = DialogResult.OK;
            Close();
        }

        private void btnCancel_Click( object sender, EventArgs e )
        {
            if( !SharedClass.verifyMouseButtons( e, MouseButtons.Left ) )
            {
                return;
            }
            Close();
        }

        private void btnKey_Click( object sender, EventArgs e )
        {
            if( !SharedClass.verifyMouseButtons( e, MouseButtons.Left ) )
            {
                return;
            }
            Control cControl = (Control)sender;
            TextBox tb = null;
            // Keys type into whichever text box has focus. If neither has focus, the click is
            // ignored.
            if( txtPass.Focused )
            {
                tb = txtPass;
            }
            if( txtUser.Focused )
            {
                tb = txtUser;
            }
            if( tb == null )
            {
                return;
            }
            if( cControl.Text == "BS" )
            {
                BS( tb );
            }
            else
            {
                // Replacing the selection inserts at the caret when nothing is selected.
                tb.SelectedText = cControl.Text;
            }
        }

        private void btnCaps_Click( object sender, EventArgs e )
        {
            if( !SharedClass.verifyMouseButtons( e, MouseButtons.Left ) )
            {
                return;
            }
            for( int i = 0; i < btnKey.Length; i++ )
            {
                // Only one-character labels are changed, so "BS" stays as it is, and digits and
                // symbols do not change case.
                if( btnKey[i] != null && btnKey[i].Text.Length == 1 )
                {
                    btnKey[i].Text = caps ? btnKey[i].Text.ToLower() : btnKey[i].Text.ToUpper();
                }
            }
            caps = !caps;
        }

        protected override void OnLoad( EventArgs e )
        {
            try
            {
                base.OnLoad( e );

                // Set at load time rather than in InitializeComponent.
                FormBorderStyle = FormBorderStyle.FixedSingle;
                txtUser.Focus();
            }
            catch( System.OutOfMemoryException exp )
            {
                try
                {
                    // On out-of-memory, the error is reported and the dialog closes. Any further
                    // exception here is swallowed.
                    SharedClass.ExceptionOutOfMemory( exp, true );
                    Close();
                }
                catch( Exception )
                {
                }
            }
        }

        /// <summary>
        /// Shared by both text boxes. Enter and Escape call the button handlers directly, so the
        /// mouse-button check in those handlers also applies here.
        /// </summary>
        private void txtUser_KeyDown( object sender, KeyEventArgs e )
        {
            if( e.KeyCode == Keys.Return )
            {
                btnOK_Click( null, EventArgs.Empty );
            }
            if( e.KeyCode == Keys.Escape )
            {
                btnCancel_Click( null, EventArgs.Empty );
            }
        }

        private void txtBox_TextChanged( object sender, EventArgs e )
        {
            // Any edit hides the previous login error.
            lblError.Visible = false;
        }

		#endregion

        #region private function

        /// <summary>
        /// With a selection, it is deleted. Otherwise the selection is widened one character to the
        /// left of the caret and that character is deleted. At position 0 nothing happens.
        /// </summary>
        private static void BS( TextBox tb )
        {
            if( tb == null )
            {
                return;
            }
            if( tb.SelectionLength > 0 )
            {
                tb.SelectedText = "";
            }
            else
            {
                if( tb.SelectionStart > 0 )
                {
                    tb.SelectionStart--;
                    tb.SelectionLength++;
                    tb.SelectedText = "";
                }
            }
        }

        #endregion
    }
}
