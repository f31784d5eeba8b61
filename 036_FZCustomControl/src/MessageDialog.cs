/*
 * Modal message box built on FZ_FormBase that sizes itself to its message and shows one to three
 * ImageButtons for a MessageBoxButtons choice. The constructor only stores its arguments and adds
 * the controls. Measuring, sizing, button captions, placement and click wiring all happen in
 * MessageDialog_Load, and only once per instance. The static Show overloads funnel into two full
 * overloads that build a dialog, pass it with an owner and a topmost flag to
 * ControlBase._ShowDialog, and return the DialogResult that the closing button handler set. One
 * overload pair also adds an overwrite-all checkbox and hands its state back through a ref
 * parameter, while Stock and StockShow split creating the dialog from showing it.
 */
using System;
using System.Windows.Forms;
using System.Drawing;

using FZ_FormBase;

namespace FZ_CustomControl
{
	/// <summary>
	/// メッセージダイアログクラス
	/// </summary>
	public class MessageDialog : FZ_FormBase.FZ_FormBase
	{
		#region [コントロール]

		/// <summary>
		/// All three buttons are fixed at 80x40. btn3 is hidden in the one- and two-button layouts,
		/// and btn2 is also hidden for OK.
		/// </summary>
		private ImageButton btn1;
		private ImageButton btn2;
		private ImageButton btn3;
		private LabelEx lblMessage;
		/// <summary>
		/// Always created, but added to the form only when allWrite is true. Reading Checked after
		/// the dialog closes therefore never hits a null field.
		/// </summary>
		private CheckBox chkOverWrite;

		#endregion

		#region [プロパティ]

		/// <summary>
		/// Constructor arguments are kept here until MessageDialog_Load uses them to build the
		/// layout.
		/// </summary>
		private string _message;
		private string _title;
		MessageBoxButtons _buttons;
		bool _allWrite;

		#endregion

		#region [クラス初期化、破棄]

		/// <summary>
		/// コンストラクタ
		/// </summary>
		/// <param name="message">表示する文字列</param>
		/// <param name="title">表示タイトル</param>
		/// <param name="buttons">表示するボタン数</param>
		/// <param name="allWrite">すべて上書きか否か</param>
		private MessageDialog(string message, string title, MessageBoxButtons buttons, bool allWrite)
		{
			_message = message;
			_title = title;
			_buttons = buttons;
			_allWrite = allWrite;

			this.SuspendLayout();

			// 画面ボーダの設定
			this.ControlBox =false;
			// ControlBox is false, so the caption has no close box. The usual way out is a button
			// handler, which sets DialogResult before closing.
			this.FormBorderStyle = FormBorderStyle.FixedSingle;

			//コントロールの作成
			btn1 = new ImageButton();
			btn2 = new ImageButton();
			btn3 = new ImageButton();
			lblMessage = new LabelEx();
			chkOverWrite = new CheckBox();

			btn1.Size = new System.Drawing.Size(80, 40);
			btn2.Size = new System.Drawing.Size(80, 40);
			btn3.Size = new System.Drawing.Size(80, 40);

			// Only the label's position is fixed here. Its size comes from measuring the message
			// in MessageDialog_Load.
			lblMessage.Location = new System.Drawing.Point(9, 20);

			// コントロールの追加
			this.Controls.Add(btn1);
			this.Controls.Add(btn2);
			this.Controls.Add(btn3);
			this.Controls.Add(lblMessage);


		    //全部上書きチェックボックス
			if (_allWrite)
			{
				this.Controls.Add(chkOverWrite);
			}

			// ロードイベント登録

			this.Load += new System.EventHandler(this.MessageDialog_Load);

			this.ResumeLayout();
		}

		/// <summary>
		/// Set at the end of a successful layout, so a later Load on the same instance does not
		/// resize the form again or attach the click handlers a second time.
		/// </summary>
		bool runOnce = false;
		private void MessageDialog_Load(object sender, EventArgs e)
		{
			try
			{
				if (!runOnce)
				{
					// i is the number of visible buttons; a value not listed in the switch keeps
					// the default of 1.
					int i = 1;
					switch (_buttons)
					{
						case MessageBoxButtons.OK:										i = 1; break;
						case MessageBoxButtons.OKCancel:
						case MessageBoxButtons.RetryCancel:
						case MessageBoxButtons.YesNo:										i = 2; break;
						case MessageBoxButtons.AbortRetryIgnore:
						case MessageBoxButtons.YesNoCancel:									i = 3; break;
					}
					
					// The minimum content width is 100 pixels per button, e.g. 300 for
					// YesNoCancel.
					int wid = 100 * i;
					
					SizeF sz;
					using (Graphics g = this.CreateGraphics())
					{
						// The returned string picks the font used for measuring. For "japanese"
						// the label's own font is used, for "Arial" an Arial font one point
						// smaller, and any other value is taken as a font family name at the
						// label's size.
						string lan = FZ_FormBase.FZ_FormBase.GetLanguageString("\\jpn\\japanese\\chs\\NSimSun\\cht\\MingLiu\\kor\\GulimChe\\eng\\Arial\\");
						if (lan=="japanese")
						{
							sz = g.MeasureString(_message, lblMessage.Font);
						}
						else if (lan=="Arial")
						{
							sz = g.MeasureString(_message, new Font(lan,(float)lblMessage.Font.Size-1,lblMessage.Font.Style));
						}
						else
						{
							sz = g.MeasureString(_message, new Font(lan,(float)lblMessage.Font.Size,lblMessage.Font.Style));
						}
						// Adds 10% to the height and raises the width to at least wid. Example: a
						// 250x20 measurement with three buttons becomes 300x22.
						sz.Height *= 1.1f;
						sz.Width = System.Math.Max((float)wid,sz.Width);
					}
					lblMessage.Size = sz.ToSize();

					// Height is label height + 40 + 50 for the button row, plus 40 more for the
					// checkbox row when allWrite. Width is the larger of wid+20 and label
					// width+20. Continuing the example: 320x112, or 320x152 with the checkbox.
					if (_allWrite)
						this.Size = new Size(System.Math.Max(wid+20,lblMessage.Width+20), lblMessage.Height + 80 + 50);
					else
						this.Size = new Size(System.Math.Max(wid+20,lblMessage.Width+20), lblMessage.Height + 40 + 50);
					// Buttons sit 50 pixels above the bottom edge given by Height, e.g. Top 62
					// when Height is 112.
					btn1.Top = this.Height - 50;
					btn2.Top = this.Height - 50;
					btn3.Top = this.Height - 50;

					if (_allWrite)
					{
						chkOverWrite.Size = new Size(10,15);
						// The checkbox sits 40 pixels above the button row.
						chkOverWrite.Top = this.Height - 90;
						chkOverWrite.Left =20;
						chkOverWrite.Width =this.Width-20;
						chkOverWrite.Height =25;
						chkOverWrite.Text = ControlBase.GetControlText("FILE_AllUpDateCheck");
					}

					//ボタンの編集
					switch (_buttons)
					{
						// A single button is centred: Left = Width/2 - 40.
						case MessageBoxButtons.OK:
							btn1.Text = "OK";
							btn1.Left = this.Width / 2 - btn1.Width / 2;
							btn2.Visible = false;
							btn3.Visible = false;
							// クリックイベントの処理登録
							btn1.Click += new EventHandler(OnOKClicked);
							// Only the OK layout attaches OnKeyPress, so Enter closes with OK only
							// here.
							btn1.KeyPress += new System.Windows.Forms.KeyPressEventHandler(OnKeyPress);
							break;

						case MessageBoxButtons.OKCancel:
							btn1.Text = ControlBase.GetControlText("OK");
							btn2.Text = ControlBase.GetControlText("CANCEL");
							// Two buttons leave a 20-pixel gap centred on Width/2, e.g. Lefts 70
							// and 170 when Width is 240.
							btn1.Left = this.Width / 2 - btn1.Width - 10;
							btn2.Left = this.Width / 2 + 10;
							btn3.Visible = false;
							// クリックイベントの処理登録
							btn1.Click += new EventHandler(OnOKClicked);
							btn2.Click += new EventHandler(OnCancelClicked);
							break;

						case MessageBoxButtons.AbortRetryIgnore:
							btn1.Text = ControlBase.GetControlText("ABORT");
							btn2.Text = ControlBase.GetControlText("RETRY");
							btn3.Text = ControlBase.GetControlText("IGNORE");
							// Three buttons with 20-pixel gaps, all offsets taken from btn1.Width.
							// With Width 320 the Lefts are 20, 120 and 220.
							btn1.Left = this.Width / 2 - ((btn1.Width * 3 / 2) + 20);
							btn2.Left = this.Width / 2 - (btn1.Width / 2);
							btn3.Left = this.Width / 2 + ((btn1.Width / 2) + 20);
							// クリックイベントの処理登録
							btn1.Click += new EventHandler(OnAbortClicked);
							btn2.Click += new EventHandler(OnRetryClicked);
							btn3.Click += new EventHandler(OnIgnoreClicked);
							break;

						case MessageBoxButtons.YesNo:
							btn1.Text = ControlBase.GetControlText("YES");
							btn2.Text = ControlBase.GetControlText("NO");
							btn1.Left = this.Width / 2 - btn1.Width - 10;
							btn2.Left = this.Width / 2 + 10;
							btn3.Visible = false;
							// クリックイベントの処理登録
							btn1.Click += new EventHandler(OnYesClicked);
							btn2.Click += new EventHandler(OnNoClicked);
							break;

						case MessageBoxButtons.RetryCancel:
							btn1.Text = ControlBase.GetControlText("RETRY");
							btn2.Text = ControlBase.GetControlText("CANCEL");
							btn1.Left = this.Width / 2 - btn1.Width - 10;
							btn2.Left = this.Width / 2 + 10;
							btn3.Visible = false;
							// クリックイベントの処理登録
							btn1.Click += new EventHandler(OnRetryClicked);
							btn2.Click += new EventHandler(OnCancelClicked);
							break;

						case MessageBoxButtons.YesNoCancel:
							btn1.Text = ControlBase.GetControlText("YES");
							btn2.Text = ControlBase.GetControlText("NO");
							btn3.Text = ControlBase.GetControlText("CANCEL");
							btn1.Left = this.Width / 2 - ((btn1.Width * 3 / 2) + 20);
							btn2.Left = this.Width / 2 - (btn1.Width / 2);
							btn3.Left = this.Width / 2 + ((btn1.Width / 2) + 20);
							// クリックイベントの処理登録
							btn1.Click += new EventHandler(OnYesClicked);
							btn2.Click += new EventHandler(OnNoClicked);
							btn3.Click += new EventHandler(OnCancelClicked);
							break;
					}

					// Assigned after sizing; the label was sized from _message, not from this
					// text.
					lblMessage.Text = _message;

					// An empty title is replaced by a single space before it becomes the caption.
					if (_title == "") _title = " ";
					this.Text = _title;
					runOnce = true;
				}
			}
			catch (OutOfMemoryException ex)
			{
				// Only OutOfMemoryException is caught: its message goes to a plain MessageBox and
				// the dialog closes with runOnce still false. Other exceptions propagate.
				MessageBox.Show(ex.Message);
				this.Close();
			}
		}

		#endregion

		#region [イベント]

		/// <summary>
		/// Click処理（取消）
		/// </summary>
		/// <param name="sender"></param>
		/// <param name="e"></param>
		private void OnCancelClicked(object sender, EventArgs e) 
		{ 
			// Every click handler returns early unless SharedClass.verifyMouseButtons accepts the
			// event for the left button. Otherwise it sets DialogResult before Close so the modal
			// call returns that value.
			if (!SharedClass.verifyMouseButtons(e, MouseButtons.Left)) return;

			DialogResult = DialogResult.Cancel;
			Close();
		}

		//キープレス（OK）
		private void OnKeyPress(object sender, System.Windows.Forms.KeyPressEventArgs e)
		{
						
			// Character 13 is the carriage return produced by Enter.
			if (e.KeyChar == (char)13)
			{
				DialogResult = DialogResult.OK;
				Close();
			}
		}

		/// <summary>
		/// Click処理（OK）
		/// </summary>
		/// <param name="sender"></param>
		/// <param name="e"></param>
		private void OnOKClicked(object sender, EventArgs e) 
		{ 
			if (!SharedClass.verifyMouseButtons(e, MouseButtons.Left)) return;
			
			DialogResult = DialogResult.OK;
			Close();
		}

		/// <summary>
		/// Click処理（はい）
		/// </summary>
		/// <param name="sender"></param>
		/// <param name="e"></param>
		private void OnYesClicked(object sender, EventArgs e) 
		{ 
			if (!SharedClass.verifyMouseButtons(e, MouseButtons.Left)) return;

			DialogResult = DialogResult.Yes;
			Close();
		}

		/// <summary>
		/// Click処理（いいえ）
		/// </summary>
		/// <param name="sender"></param>
		/// <param name="e"></param>
		private void OnNoClicked(object sender, EventArgs e) 
		{ 
			if (!SharedClass.verifyMouseButtons(e, MouseButtons.Left)) return;

			DialogResult = DialogResult.No;
			Close();
		}

		/// <summary>
		/// Click処理（再試行）
		/// </summary>
		/// <param name="sender"></param>
		/// <param name="e"></param>
		private void OnRetryClicked(object sender, EventArgs e)
		{ 
			if (!SharedClass.verifyMouseButtons(e, MouseButtons.Left)) return;
			
			DialogResult = DialogResult.Retry;
			Close();
		}

		/// <summary>
		/// Click処理（無視）
		/// </summary>
		/// <param name="sender"></param>
		/// <param name="e"></param>
		private void OnIgnoreClicked(object sender, EventArgs e) 
		{ 
			if (!SharedClass.verifyMouseButtons(e, MouseButtons.Left)) return;

			DialogResult = DialogResult.Ignore;
			Close();
		}

		/// <summary>
		/// Click処理（中止）
		/// </summary>
		/// <param name="sender"></param>
		/// <param name="e"></param>
		private void OnAbortClicked(object sender, EventArgs e) 
		{ 
			if (!SharedClass.verifyMouseButtons(e, MouseButtons.Left)) return;

			DialogResult = DialogResult.Abort;
			Close();
		}

		#endregion

		#region [スタティック]

		/// <summary>
		/// ダイアログを生成し呼び出す
		/// </summary>
		/// <param name="message">本文</param>
		/// <returns>戻り値</returns>
		public static DialogResult Show(string message)
		{
			// No owner, empty title, OK button, not topmost.
			return MessageDialog.Show(null,message,"",MessageBoxButtons.OK,false);
		}
		/// <summary>
		/// ダイアログを生成し呼び出す
		/// </summary>
		/// <param name="_ownerForm">呼び出しフォーム</param>
		/// <param name="message">本文</param>
		/// <returns>戻り値</returns>
		public static DialogResult Show(Form _ownerForm, string message, bool topmost)
		{
			return MessageDialog.Show(_ownerForm,message,"",MessageBoxButtons.OK,topmost);
		}

		//---------------------------------------------------

		/// <summary>
		/// ダイアログを生成し呼び出す
		/// </summary>
		/// <param name="message">本文</param>
		/// <param name="title">タイトル部のテキスト</param>
		/// <returns>戻り値</returns>
		public static DialogResult Show(string message, string title)
		{
			// Goes through the four-argument overload, which adds the OK button.
			return MessageDialog.Show(null,message,title,false);
		}
		/// <summary>
		/// ダイアログを生成し呼び出す
		/// </summary>
		/// <param name="title">タイトル部のテキスト</param>
		/// <param name="_ownerForm">呼び出しフォーム</param>
		/// <param name="message">本文</param>
		/// <returns>戻り値</returns>
		public static DialogResult Show(Form _ownerForm, string message, string title, bool topmost)
		{
			return MessageDialog.Show(_ownerForm,message,title,MessageBoxButtons.OK,topmost);
		}

		//---------------------------------------------------

		/// <summary>
		/// ダイアログを生成し呼び出す
		/// </summary>
		/// <param name="message">本文</param>
		/// <param name="title">タイトル部のテキスト</param>
		/// <param name="buttons">表示するボタン数</param>
		/// <returns>戻り値</returns>
		public static DialogResult Show(string message, string title, MessageBoxButtons buttons)
		{
			return MessageDialog.Show(null,message,title,buttons,false);
		}

		/// <summary>
		/// ダイアログを生成し呼び出す
		/// </summary>
		/// <param name="_ownerForm">呼び出しフォーム</param>
		/// <param name="title">タイトル部のテキスト</param>
		/// <param name="message">本文</param>
		/// <param name="buttons">表示するボタン数</param>
		/// <returns>戻り値</returns>
		public static DialogResult Show(Form _ownerForm, string message, string title, MessageBoxButtons buttons, bool topmost)
		{
			DialogResult ret;

			// Built without the checkbox. The using block disposes the dialog once _ShowDialog
			// returns, after the result has been copied.
			using (MessageDialog dlg = new MessageDialog(message, title, buttons, false))
			{
				ret = ControlBase._ShowDialog(dlg,_ownerForm,topmost);
			}

			return ret;
		}

		/// <summary>
		/// An OK message in the middle of the screen, with no owner (the caller's window may be hidden).
		/// </summary>
		public static DialogResult ShowCenterScreen(string message, string title, bool topmost)
		{
			// StartPosition must be set before showing to take effect. No owner is passed.
			using (MessageDialog dlg = new MessageDialog(message, title, MessageBoxButtons.OK, false))
			{
				dlg.StartPosition = FormStartPosition.CenterScreen;
				return ControlBase._ShowDialog(dlg, null, topmost);
			}
		}

		//---------------------------------------------------

		/// <summary>
		/// ダイアログを生成し呼び出す
		/// </summary>
		/// <param name="message">本文</param>
		/// <param name="title">タイトル部のテキスト</param>
		/// <param name="buttons">表示するボタン数</param>
		/// <param name="allWrite">すべて上書きか否か</param>
		/// <returns>戻り値</returns>
		public static DialogResult Show(string message, string title, MessageBoxButtons buttons, ref bool allWrite)
		{
			return MessageDialog.Show(null, message, title, buttons, ref allWrite,false);
		}

		/// <summary>
		/// ダイアログを生成し呼び出す
		/// </summary>
		/// <param name="_ownerForm">呼び出しフォーム</param>
		/// <param name="title">タイトル部のテキスト</param>
		/// <param name="message">本文</param>
		/// <param name="buttons">表示するボタン数</param>
		/// <param name="allWrite">すべて上書きか否か</param>
		/// <returns>戻り値</returns>
		public static DialogResult Show(Form _ownerForm, string message, string title, MessageBoxButtons buttons, ref bool allWrite, bool topmost)
		{
			DialogResult ret;

			// true adds the overwrite checkbox. The incoming value of allWrite does not set its
			// initial state.
			using (MessageDialog dlg = new MessageDialog(message, title, buttons,true))
			{
				ret = ControlBase._ShowDialog(dlg,_ownerForm,topmost);
				// Read before the using block disposes the dialog. The checkbox state is written
				// back to the caller's variable.
				allWrite = dlg.chkOverWrite.Checked;
			}

			return ret;
		}
		//---------------------------------------------------

		/// <summary>
		/// ダイアログを生成する
		/// </summary>
		/// <param name="message">本文</param>
		/// <param name="title">タイトル部のテキスト</param>
		/// <param name="buttons">表示するボタン数</param>
		/// <returns>戻り値</returns>
		internal static MessageDialog Stock(string message, string title, MessageBoxButtons buttons)
		{
			try
			{
				// Returns null if construction throws. Layout still happens later, on Load, when
				// the dialog is shown.
				return new MessageDialog(message,title,buttons,false);
			}
			catch (Exception)
			{
				return null;
			}
		}

		/// <summary>
		/// 生成済みのダイアログを呼び出す
		/// </summary>
		/// <param name="myDlg">ダイアログ</param>
		/// <returns>戻り値</returns>
		internal static DialogResult StockShow(MessageDialog myDlg)
		{
			DialogResult ret;
			// Shown with no owner and not topmost. The dialog is not disposed here, so the caller
			// still owns it.
			ret = ControlBase._ShowDialog(myDlg,null,false);
			
			return ret;
		}
		#endregion

	}
}
