/*
 * Draws a button by hand onto GxOff and passes the result to SwapBuffers. It draws a background
 * from the enabled, pushed or disabled image or, without one, a drawn gradient, then an optional
 * icon, a drop-down triangle, wrapped text and a border. bPushed, set on left mouse down and
 * cleared on mouse up, selects the pressed look and shifts icon, triangle and text by 2 px. A
 * locked state, marked by defaultColor being Gold and set during data refreshes, keeps the button
 * disabled, paints it gold and removes its context menu. After each click, queued mouse messages
 * are drained and a DropDown button shows its menu.
 */
using System;
using System.Collections;
using System.Windows.Forms;
using System.Drawing;
using System.Runtime.InteropServices;
using Hashtable = System.Collections.Hashtable;
using FZ_FormBase;

namespace FZ_CustomControl
{
	/// <summary>
	/// ImageButton の概要の説明です。
	/// </summary>
	// 独自開発のボタンコントロール。
	// 色々なデザインテクニックが施されている
	// Designerで背景色設定必要	
	public class ImageButton : ControlBase
	{
		//--------------------------------------------------------------
		//  定数・変数宣言
		//--------------------------------------------------------------
		//  Variable
		private Image  imageEnabledOFF;			// 押されていない時の背景
		private Image  imageEnabledON;	 				// 押された時の背景
		private Image  imageDisabled;						// 使用禁止時の背景
		private Image  imageIcon;									// アイコン用画像
		private Image  imageIconDisabled;					// アイコン用画像（disable）
		private int    ICON_OFFSET = 10;					// アイコンのLeftからのマージン
		private Color  colorTrans = Color.Magenta;		// 透過させる色
		private  ButtonStyle   buttonStyle;						// ボタンのスタイル
		private  int    TRIANGLE_OFFSET = 15;			// 三角形アイコンの右端からのマージン
		private  int    TRIANGLE_SIDE = 4;						// 三角形アイコンの辺の長さ
		private  ContextMenu  dropDownMenu;				// ドロップダウンメニュー
		private  int    PUSH_OFFSET = 2;					// 押した時にアイコン等をずらす値
		/// <summary>
		/// Empty means no border is drawn.
		/// </summary>
		private System.Drawing.Color borderColor = System.Drawing.Color.Empty;
		private System.Drawing.ContentAlignment textAlign = ContentAlignment.TopCenter;

		/// <summary>
		/// Also cleared on every Enabled change, so a button disabled mid-press is not left drawn
		/// pressed.
		/// </summary>
		private	Boolean bPushed;								// 押下中

		/// <summary>
		/// 必要なデザイナ変数です。
		/// </summary>
		private System.ComponentModel.IContainer components;
		/// <summary>
		/// Cached result of isXP: -1 until first checked, then 1 or 0.
		/// </summary>
		static int _isXP = -1;

		#region OSがXPか判定
		/// <summary>
		/// OSがXPか判定
		/// </summary>
		public static bool isXP()
		{
			// Any platform other than WinCE counts as true here, and the answer is cached in a
			// static field for the life of the process.
			if (_isXP == -1) {
				if (Environment.OSVersion.Platform != PlatformID.WinCE) {
					_isXP = 1;
				} else {
					_isXP = 0;
				}
			}

			return (1 == _isXP);
		}
		#endregion

		#region 次の条件に合致するメッセージがキュー内にあるかどうかを調べる

		/// <summary>
		/// 次の条件に合致するメッセージがキュー内にあるかどうかを調べる
		/// </summary>
		[DllImport("coredll.dll", EntryPoint="PeekMessage", SetLastError=true)]
		private static extern bool PeekMessage(ref MSG lpMsg, int hwnd,
			int wMsgFilterMin, int wMsgFilterMax, PeekMsgOption wRemoveMsg);

		/// <summary>
		/// Desktop counterpart of the coredll import; OnClick picks between them by the same
		/// platform test as isXP.
		/// </summary>
		[DllImport("User32.dll", EntryPoint="PeekMessage", SetLastError=true)]
		private static extern bool PeekMessageXP(ref MSG lpMsg, int hwnd,
			int wMsgFilterMin, int wMsgFilterMax, PeekMsgOption wRemoveMsg);


		// PeekMessage の Enum系？
		private enum PeekMsgOption: int
		{
			PM_NOREMOVE = 0,
			PM_REMOVE = 1
		}
		#endregion

		/// <summary>
		/// Set to Gold to mark the locked state and Empty otherwise; RefreshDefaultBackColor copies
		/// it into BackColor.
		/// </summary>
		private Color defaultColor = Color.Empty;

		/// <summary>
		/// Laid out field by field to receive a message from PeekMessage; the received contents are
		/// not used.
		/// </summary>
		private struct MSG
		{
			public int hWnd;        // Window Handle
			public int message;     // Window Message
			public int wParam;
			public int lParam;
			public int time;       // time
			public POINTAPI point;
		}

		private struct POINTAPI
		{
			public int x;
			public int y;
		}

		//--------------------------------------------------------------
		//  関数
		//--------------------------------------------------------------
		//  Public
		public ImageButton()
		{
			// この呼び出しはデザイナで必要です。
			InitializeComponent();

			// ここに初期化の処理を追加してください
			bPushed = false;

			Font = new Font("ＭＳ ゴシック", 10);	//  default
			// The 40x40 default matches the only size at which PaintButton_OFF uses the embedded
			// image.
			Size = new Size(40, 40);						//  default
			colorTrans = Color.Magenta;				//  default
			buttonStyle = ButtonStyle.Push;			//  default
			borderColor = Color.Empty;				//  default
			textAlign =	ContentAlignment.TopCenter;	//  default

			// menu comes from the base class; OnEnabledChanged removes it while the button is
			// locked and restores it otherwise.
			ContextMenu = menu;
		}

		~ImageButton()
		{
			if ( imageEnabledOFF   != null ) imageEnabledOFF.Dispose();
			if ( imageEnabledON    != null ) imageEnabledON.Dispose();
			if ( imageDisabled     != null ) imageDisabled.Dispose();
			if ( imageIcon         != null ) imageIcon.Dispose();
			if ( imageIconDisabled != null ) imageIconDisabled.Dispose();

			GC.Collect();
		}

		//  ボタン未操作時の画像（プロパティ）
		public Image ImageEnabledOFF
		{
			get { return imageEnabledOFF; }
			set
			{
				// The previous image is disposed when another one replaces it (not when the same
				// image is assigned again), so callers must not reuse an image after replacing it.
				if ( imageEnabledOFF != null && imageEnabledOFF != value )
				{
					imageEnabledOFF.Dispose();
					GC.Collect();
				}

				imageEnabledOFF = value;
				Invalidate();
			}
		}

		//  ボタン押下中の画像（プロパティ）
		public Image ImageEnabledON
		{
			// Shown while pressed, and also while disabled if ImageDisabled is null.
			get { return imageEnabledON; }
			set
			{
				if ( imageEnabledON != null && imageEnabledON != value )
				{
					imageEnabledON.Dispose();
					GC.Collect();
				}

				imageEnabledON = value;
				Invalidate();
			}
		}

		//  ボタン禁止時の画像（プロパティ）
		public Image ImageDisabled
		{
			// When set, overrides both other background images whenever Enabled is false.
			get { return imageDisabled; }
			set
			{
				if ( imageDisabled != null && imageDisabled != value )
				{
					imageDisabled.Dispose();
					GC.Collect();
				}

				imageDisabled = value;
				Invalidate();
			}
		}

		//  アイコン画像（プロパティ）
		public Image Icon
		{
			// Drawn when enabled, 10 px from the left or centred if Text is empty; it also narrows
			// the text area by its width plus 10.
			get { return imageIcon; }
			set
			{
				if ( imageIcon != null && imageIcon != value )
				{
					imageIcon.Dispose();
					GC.Collect();
				}

				imageIcon = value;
				Invalidate();
			}
		}

		//  使用禁止時のアイコン画像（プロパティ）
		public Image IconDisabled
		{
			// Used instead of Icon while disabled; if null, a disabled button shows no icon.
			get { return imageIconDisabled; }
			set
			{
				if ( imageIconDisabled != null && imageIconDisabled != value )
				{
					imageIconDisabled.Dispose();
					GC.Collect();
				}

				imageIconDisabled = value;
				Invalidate();
			}
		}

		//  ボタンスタイル（プロパティ）
		public ButtonStyle ButtonStyle
		{
			// DropDown adds the triangle and makes a click show DropDownMenu.
			get { return buttonStyle; }
			set
			{
				buttonStyle = value;
				Invalidate();
			}
		}

		//  ドロップページメニュー（プロパティ）
		public ContextMenu DropDownMenu
		{
			get
			{
				return dropDownMenu;
			}
			set
			{
				// The old menu is disposed when another one replaces it, not when the same menu is
				// assigned again.
				if ( dropDownMenu != null && dropDownMenu != value )
				{
					dropDownMenu.Dispose();
					GC.Collect();
				}

				// Unlike the other setters this does not invalidate, since the menu is not drawn
				// on the button.
				dropDownMenu = value;
			}
		}

		//  外枠の境界線の色（プロパティ）
		public Color BorderColor
		{
			get { return borderColor; }
			set
			{
				borderColor = value;
				Invalidate();
			}
		}

		//  テキストの連順（プロパティ）
		public System.Drawing.ContentAlignment TextAlign
		{
			// Only TopCenter and TopLeft are matched; any other value right-aligns the text, and
			// lines are always centred vertically.
			get { return textAlign; }
			set
			{
				textAlign = value;
				Invalidate();
			}
		}

		Point[] MakePolygon( Rectangle rc )
		{
			Point pt1 = new Point( rc.X + 2, rc.Y );
			Point pt2 = new Point( rc.X + rc.Width-2, rc.Y );
			Point pt3 = new Point( rc.X + rc.Width, rc.Y + 2 );
			Point pt4 = new Point( rc.X + rc.Width, rc.Y + rc.Height-2 );
			Point pt5 = new Point( rc.X + rc.Width-2, rc.Y + rc.Height );
			Point pt6 = new Point( rc.X + 2, rc.Y + rc.Height );
			Point pt7 = new Point( rc.X, rc.Y + rc.Height-2 );
			Point pt8 = new Point( rc.X, rc.Y + 2 );

			return new Point[]{ pt1, pt2, pt3, pt4, pt5, pt6, pt7, pt8 };
		}



		/// <summary>
		/// Downward triangle centred horizontally on pt; with TRIANGLE_SIDE 4 and pt (65,20) it
		/// spans (61,18), (69,18) and (65,24).
		/// </summary>
		Point[] MakeTrianglePolygon( Point pt )
		{
			Point pt1 = new Point( pt.X-TRIANGLE_SIDE, pt.Y-(TRIANGLE_SIDE/2) );
			Point pt2 = new Point( pt.X+TRIANGLE_SIDE, pt.Y-(TRIANGLE_SIDE/2) );
			Point pt3 = new Point( pt.X, pt.Y+TRIANGLE_SIDE );

			return new Point[]{ pt1, pt2, pt3 };
		}

		//  透過色（標準は(255, 0, 255)を返す。）
		Color GetTransparentColor()
		{
			// Pixels of this color in background and icon images are keyed out when drawn.
			if ( colorTrans.IsEmpty )
				return Color.FromArgb( 255, 0, 255 );

			return colorTrans;
		}

		//  Main
		private void ImageButton_Click(object sender, EventArgs e)
		{
			if (buttonStyle == ButtonStyle.DropDown) {
				if ( null != dropDownMenu ) {
					dropDownMenu.Show( Parent, new Point(Location.X, Location.Y + Height));
				}
			}
		}

		//  通常状態の描画．
		void PaintButton_OFF( Graphics gr )
		{
			// XPならxp用のボタンを表示
			if (isXP() == true && Width == 40 && Height == 40)
			{
				// In design mode the embedded image is not used and the gradient is drawn instead.
				if (!(Site != null && Site.DesignMode))
				{
					System.Reflection.Assembly thisExe;
					thisExe = System.Reflection.Assembly.GetExecutingAssembly();

					using (Bitmap wk = new Bitmap(thisExe.GetManifestResourceStream("FZ_CustomControl.Resources.common_40x40.png")))
					{
						if (wk != null)
						{
							// Draws to GxOff directly rather than to gr; OnPaint passes GxOff, so
							// both are the same surface.
							GxOff.DrawImage(wk, new Rectangle(0, 0, Width, Height),
								new Rectangle(0, 0, 40, 40), GraphicsUnit.Pixel);
							return;
						}
					}
				}
			}

			const double    RED = 35.0;
			const double  GREEN = 38.0;
			const double   BLUE = 44.0;

			// Each row darkens by a fixed step so that the total drop over the height is RED,
			// GREEN and BLUE; at Height 40, red falls by 35/37 per row from 255 and reaches 220 on
			// the last row drawn, row 38.
			double r_offset = RED / ( Height - 3 );
			double g_offset = GREEN / ( Height - 3 );
			double b_offset = BLUE / ( Height - 3 );

			//  輪郭
			using ( Pen p = new Pen( Color.FromArgb( 153, 153, 153 )) )
			{
				gr.DrawLine( p, 0, 0, Width - 2, 0 );
				gr.DrawLine( p, 0, 0, 0, Height - 2 );

				gr.DrawLine( p, 0, Height - 2, Width -2, Height - 2 );
				gr.DrawLine( p, Width - 2, 0, Width - 2, Height - 2 );

				// The bottom row is first drawn in BackColor, then overdrawn from x 1, so only its
				// leftmost pixel keeps the back color.
				p.Color = BackColor;
				gr.DrawLine( p, 0, Height - 1, Width - 1, Height - 1 );
				p.Color = Color.FromArgb( 85,  83,  80 );
				gr.DrawLine( p, Width - 1, 0, Width - 1, Height - 1 );
				gr.DrawLine( p, 1, Height - 1, Width - 1, Height - 1 );

				double r, g, b;
				r = g = b = 255;
				//  これインナ
				for ( int i=1 ; i<(Height-1) ; i++, r-=r_offset, g-=g_offset, b-=b_offset )
				{
					p.Color = Color.FromArgb( (int)r, (int)g, (int)b );
					gr.DrawLine( p, 1, i, Width-3, i );
				}
			}
		}

		//  ボタン押下中の描画．
		void PaintButton_ON( Graphics gr )
		{
			// The pressed gradient starts from (248,254,222) at row 3 and falls by these totals
			// over the height, under a three-line inset edge on the top and left.
			double r_offset = 34.0 / ( Height - 3 );
			double g_offset = 5.0 / ( Height - 3 );
			double b_offset = 92.0 / ( Height - 3 );

			//  輪郭．
			using ( Pen p = new Pen( Color.FromArgb( 57, 65, 15 )) )
			{
				gr.DrawLine( p, 0, 0, Width - 2, 0 );
				gr.DrawLine( p, 0, 0, 0, Height - 2 );

				p.Color = Color.FromArgb( 135, 145, 85 );
				gr.DrawLine( p, 1, 1, Width - 2, 1 );
				gr.DrawLine( p, 1, 1, 1, Height - 2 );

				p.Color = Color.FromArgb( 170, 190, 110 );
				gr.DrawLine( p, 2, 2, Width - 2, 2 );
				gr.DrawLine( p, 2, 2, 2, Height - 2 );

				p.Color = BackColor;
				gr.DrawLine( p, 0, Height - 1, Width - 1, Height - 1 );
				p.Color = Color.FromArgb( 140, 173, 39 );
				gr.DrawLine( p, Width - 1, 0, Width - 1, Height - 1 );
				gr.DrawLine( p, 1, Height - 1, Width - 1, Height - 1 );

				double r, g, b;
				r = 248;
				g = 254;
				b = 222;
				//  グラデーション。
				for ( int i=3 ; i<(Height-1) ; i++, r-=r_offset, g-=g_offset, b-=b_offset )
				{
					p.Color = Color.FromArgb( (int)r, (int)g, (int)b );
					gr.DrawLine( p, 3, i, Width-2, i );
				}
			}
		}

		//  使用禁止時の描画．
		void PaintButton_DISABLE( Graphics gr )
		{
			//  輪郭．
			using ( Pen p = new Pen( Color.FromArgb( 153, 153, 153 )) )
			{
				gr.DrawLine(p, 0, 0, Width - 2, 0);
				gr.DrawLine(p, 0, 0, 0, Height - 2);

				gr.DrawLine(p, 0, Height - 2, Width - 2, Height - 2);
				gr.DrawLine(p, Width - 2, 0, Width - 2, Height - 2);

				p.Color = BackColor;
				gr.DrawLine( p, 0, Height - 1, Width - 1, Height - 1 );
				p.Color = Color.FromArgb( 153, 153, 153 );
				gr.DrawLine(p, Width - 1, 0, Width - 1, Height - 1 );
				gr.DrawLine(p, 1, Height - 1, Width - 1, Height - 1 );

				// The locked state fills the face gold; an ordinary disabled button gets a flat
				// fill of a fixed color.
				if (defaultColor == Color.Gold)
				{
					p.Color = Color.Gold;
				}
				else
				{
					p.Color = Color.FromArgb(227, 224, 219); ;
				}
				for (int i = 1; i < (Height - 1); i++)
				{
					gr.DrawLine(p, 1, i, Width-3, i);
				}
			}
		}

		/// <summary>
		/// Acts only when SharedClass.verifyFusionForm() is true. A non-editable parameter locks
		/// the button (Gold, disabled), and an editable one unlocks it only if it was locked, so a
		/// button disabled for other reasons stays disabled.
		/// </summary>
		void RefreshStateBackColor()
		{
			if ( SharedClass.verifyFusionForm() )
			{
				if ( IsEditableParameter() )
				{
					if ( defaultColor == Color.Gold )
					{
						defaultColor = Color.Empty;
						Enabled = true;
					}
				}
				else
				{
					defaultColor = Color.Gold;
					Enabled = false;
				}
			}
		}

		/// <summary>
		/// Copies defaultColor into BackColor, so the back color is Gold while locked and Empty
		/// otherwise.
		/// </summary>
		void RefreshDefaultBackColor( Boolean bError )
		{
			if ( Enabled )
			{
				BackColor = defaultColor;
			}
			else
			{
				if ( defaultColor == Color.Gold )
				{
					BackColor = defaultColor;
				}
				else
				{
					BackColor = defaultColor;
				}
			}
		}

		// A click leaves the focus where it was, as a plain window's default handling does, so a
		// dialog's OK can still read which control had it (Mono focuses a selectable control on click).
		protected override void WndProc(ref Message m)
		{
			const int WM_LBUTTONDOWN = 0x201;
			if (m.Msg != WM_LBUTTONDOWN || !GetStyle(ControlStyles.Selectable)) { base.WndProc(ref m); return; }
			SetStyle(ControlStyles.Selectable, false);
			try { base.WndProc(ref m); } finally { SetStyle(ControlStyles.Selectable, true); }
		}

		//  Event Handler
		protected override void OnResize(  System.EventArgs e  )
		{
			base.OnResize( e );

			Invalidate();
		}

		//  Event Handler
		protected override void OnPaint( System.Windows.Forms.PaintEventArgs e )
		{
			try
			{
				base.OnPaint( e );

				// rt starts as the full client area and is narrowed by the icon and triangle,
				// leaving the area for the text.
				Rectangle rt = ClientRectangle;

				//  ボタン背景描画。
				Image img = null;
				// For example, a disabled, unpressed button without ImageDisabled falls through to
				// ImageEnabledOFF and shows the normal image; the drawn look is used only when no
				// image applies.
				if ( !Enabled )
					img = imageDisabled;

				if ( bPushed )
				{
					if ( img == null )
						img = imageEnabledON;
				}
				else
				{
					if ( img == null )
						img = imageEnabledOFF;
				}

				// In the locked state images are ignored so that PaintButton_DISABLE paints the
				// gold face.
				if ( img != null && defaultColor != Color.Gold )
				{
					// The black fill shows through wherever the color key makes the image
					// transparent.
					GxOff.FillRectangle( new SolidBrush( Color.Black ), rt );
					
					Rectangle imgdef = rt;
					System.Drawing.Imaging.ImageAttributes colorMap = new System.Drawing.Imaging.ImageAttributes();

					colorMap.SetColorKey(GetTransparentColor(),GetTransparentColor());
					
   					GxOff.DrawImage(img, imgdef, 0, 0, img.Width, img.Height, GraphicsUnit.Pixel, colorMap);
					img = null;
				}
				else
				{
					if ( !Enabled )
					{
						PaintButton_DISABLE ( GxOff );
					}
					else if ( bPushed )
					{
						PaintButton_ON ( GxOff );
					}
					else
					{
						PaintButton_OFF( GxOff );
					}
				}

				//  アイコン描画。
				img = Enabled ? imageIcon : imageIconDisabled;

				if ( img != null )
				{
					// Example: Width 80, Height 40, a 16x16 icon and non-empty text place the icon
					// at (10,12), or at (12,14) when pressed; the text area then starts at x 26
					// with width 54.
					int x = ICON_OFFSET;
					int y = (Height-img.Height)/2;

					if ( Text == "" )
					{
						x = (Width-img.Width)/2;
					}

					if ( bPushed )
					{
						x += PUSH_OFFSET;
						y += PUSH_OFFSET;
					}

					Rectangle r = new Rectangle( x, y, img.Width, img.Height );
					System.Drawing.Imaging.ImageAttributes colorMap = new System.Drawing.Imaging.ImageAttributes();

					colorMap.SetColorKey(GetTransparentColor(),GetTransparentColor());
               
					GxOff.DrawImage( img, r, 0, 0, img.Width, img.Height,
						GraphicsUnit.Pixel, colorMap );

					int offset = ICON_OFFSET + img.Width;
					rt.Offset( offset, 0 );
					rt.Width -= offset;

					img = null;
				}

				//  ドロップダウンボタン描画。
				if ( buttonStyle == ButtonStyle.DropDown )
				{
					Rectangle clientrc = ClientRectangle;
					// The triangle is centred 15 px in from the right edge at half height; the
					// text area loses 19 px on the right for it.
					Point pt = new Point( (clientrc.Width - TRIANGLE_OFFSET), clientrc.Height / 2 );

					if ( bPushed )
						pt.Offset( PUSH_OFFSET, PUSH_OFFSET );

					Point[] rcPoly = MakeTrianglePolygon( pt );

					using ( Brush b = new SolidBrush( Color.Black ) )
					{
						using ( Pen p = new Pen( Color.Black ) )
						{
							GxOff.FillPolygon( b, rcPoly );
							GxOff.DrawPolygon( p, rcPoly );
						}
					}

					int offset = TRIANGLE_OFFSET + TRIANGLE_SIDE;
					rt.Width -= offset;
				}

				//  ボタン表記文字描画。
				if ( Text != "" )
				{
					// Measured once for the whole text; this width drives both the line estimate
					// and the alignment, and its height sets the line spacing.
					SizeF sz = GxOff.MeasureString( Text, Font );
					//  2.0 だと改行してしまうケースあり
					sz.Width -= 3.5F;

					// Characters per line estimate: text area width times the text length over the measured
					// width, at least 1. Example: 80 px wide, 10 chars measuring 160 px gives 5
					// chars per line, so 2 lines.
					int iLineChar = Math.Max( 1, (int)Math.Floor( rt.Width * Text.Length / sz.Width ) );
					// Lines are split by plain character counts, so a break can fall in the middle
					// of a word.
					int line = (int)Math.Ceiling( Text.Length * 1.0 / iLineChar );

					float x;
					if ( textAlign == ContentAlignment.TopCenter )
					{
						// Never left of x 1; for TopCenter, each line is re-centred below by its
						// own width.
						x = Math.Max( 1F, rt.X + (rt.Width-sz.Width)/2F );
					}
					else if ( textAlign == ContentAlignment.TopLeft )
					{
						x = rt.X;
					}
					else
					{
						x = rt.X + rt.Width - sz.Width;
					}

					// Centres the block of lines vertically: with rt at y 0 and height 40, a line
					// height of 14 and 2 lines, y = (40-28)/2 = 6.
					float y = rt.Y + (rt.Height-sz.Height * line)/2F;

					if ( bPushed )
					{
						x += PUSH_OFFSET;
						y += PUSH_OFFSET;
					}

					Brush b;
					if ( Enabled )
						b = new SolidBrush( ForeColor );
					else
						b = new SolidBrush( System.Drawing.Color.Gray );

					for ( int i=0 ; i<line ; i++ )
					{
						// An exception on one line skips only that line.
						try
						{
							string text;
							// The last line takes the rest of the string, which may be shorter
							// than iLineChar.
							if ( i == (line-1) )
								text = Text.Substring( i * iLineChar );
							else
								text = Text.Substring( i * iLineChar, iLineChar );

							if ( textAlign == System.Drawing.ContentAlignment.TopCenter )
							{
								SizeF lineSize = GxOff.MeasureString( text, Font );
								x = Math.Max( 1F, rt.X + (rt.Width-lineSize.Width)/2F );
							}

							GxOff.DrawString( text, Font, b, x, (y + (sz.Height * i)) );
						}
						catch
						{
						}
					}

					b.Dispose();
				}

				//  境界線描画．
				if ( !borderColor.IsEmpty )
				{
					Rectangle rc = ClientRectangle;
					// Shrunk by 1 so the right and bottom lines of DrawRectangle fall inside the
					// client area.
					rc.Width -= 1;
					rc.Height -= 1;

					Pen p = new Pen( borderColor );
					GxOff.DrawRectangle( p, rc );
					p.Dispose();
				}

				// Everything above was drawn on GxOff; only here, at the end, is the paint event's
				// Graphics handed to SwapBuffers.
				SwapBuffers( e.Graphics );
			}
			catch( OutOfMemoryException ex )
			{
				SharedClass.ExceptionOutOfMemory( ex );
			}
		}

		//  Event Handler
		protected override void OnMouseDown( System.Windows.Forms.MouseEventArgs e )
		{
			// Buttons other than the left one are ignored and not passed to the base handler.
			if ( !SharedClass.verifyMouseButtons( e, MouseButtons.Left ) )
				return;
			
			bPushed = true;
			Invalidate();
			// Capturing the mouse delivers the matching mouse up here even if the button is
			// released outside the control, so bPushed is cleared.
			Capture = true;

			base.OnMouseDown( e );
		}

		//  Event Handler
		protected override void OnMouseUp( System.Windows.Forms.MouseEventArgs e )
		{
			if ( !SharedClass.verifyMouseButtons( e, MouseButtons.Left ) )
				return;
			
			bPushed = false;
			Invalidate();
			Capture = false;

			base.OnMouseUp( e );
		}

		protected override void OnDoubleClick( System.EventArgs e )
		{
			// A double click is passed to the base OnClick, which raises Click without this
			// class's message draining or drop-down menu.
			if ( !SharedClass.verifyMouseButtons( e, MouseButtons.Left ) )
				return;
			
			base.OnClick( e );
		}

		//  Event Handler
		protected override void OnClick( System.EventArgs e )
		{
			if ( !SharedClass.verifyMouseButtons( e, MouseButtons.Left ) )
				return;
			
			// Click handlers run first, and the queued messages are removed afterwards.
			base.OnClick( e );

			try
			{			
				// Removes every queued message from 0x0200 to 0x0209, a range that includes
				// WM_LBUTTONDOWN (0x201), so mouse input already queued by the time the Click
				// handlers return is discarded rather than handled.
				MSG wMsg = new MSG();
				// OSのメッセージキューは、SIP表示関連メッセージWM_HIIBERNATE=533,WM_ACTIVATE=6をメッセージキューの先頭部分で格納されており
				// 画面やボタンなどのイベントは、メッセージキューの最後部分に格納されために、メッセージ処理が即時に反映されない現象が発生する。
				// イベント促すためにメッセージキャンセルを行うため、SIPキー以外のメッセージキューをキャンセル

                if (Environment.OSVersion.Platform != PlatformID.WinCE)
                {
                    while (PeekMessageXP(ref wMsg, 0, 0x0200, 0x0209, PeekMsgOption.PM_REMOVE)) ;
                }
                else
                {
                    while (PeekMessage(ref wMsg, 0, 0x0200, 0x0209, PeekMsgOption.PM_REMOVE)) ;
                }
                // ドロップダウンメニューは、コントロールのクリックイベントから実行するのが良いが.NETコントロールが実行できなかったため、
				// ボタンクリックで強制実行が発生しました。
				if (buttonStyle == ButtonStyle.DropDown) 
				{
					if ( null != dropDownMenu ) 
					{
						// The menu opens in the parent's coordinates at the button's bottom left
						// corner.
						dropDownMenu.Show( this.Parent, new Point(Location.X, Location.Y + Height));
					}
				}
			}
			catch
			{
			}
		}
        // 親フォームロード時にテキスト表示を行う
		protected override void ParentForm_Load( object sender, EventArgs e )
		{
			base.ParentForm_Load( sender, e );
			// Resolves the caption through the base class's GetText once the parent form has
			// loaded.
			Text = GetText( Text ); // 親フォームのLoad時に表示する文字列を取得する。
		}

		protected override void OnEnabledChanged( EventArgs e )
		{
			// A locked button cannot be re-enabled. Setting Enabled to false here raises this
			// handler again nested, and the outer call then continues with Enabled false as well.
			if ( Enabled && (defaultColor == Color.Gold) ) 
			{
				Enabled = false;
			}

			RefreshDefaultBackColor( false );

			if ( !Enabled && (defaultColor == Color.Gold) )
			{
				// The context menu is withheld only in the locked state; any other change of
				// Enabled restores menu.
				ContextMenu = null;
			}
			else
			{
				ContextMenu = menu;
			}

			bPushed = false;
			


			Invalidate();

			base.OnEnabledChanged( e );
		}

		protected override void OnTextChanged( EventArgs e )
		{
			Invalidate();

			base.OnTextChanged( e );
		}

		/// <summary>
		/// Each data refresh re-evaluates the lock before the base class processes the data.
		/// </summary>
		protected override void GetDataProc()
		{
			RefreshStateBackColor();
			RefreshDefaultBackColor( false );

			base.GetDataProc();
		}

		protected override void OnChangeDataIdent()
		{
			// Keeps the menu's data identifier in step with the button's before the base class
			// reacts.
			menuDataIdent.DataIdent = DataIdent;
			base.OnChangeDataIdent();
		}

		protected override void OnChangeDataType()
		{
			base.OnChangeDataType ();
		}

		#region Windows フォーム デザイナで生成されたコード 

		/// <summary>
		/// デザイナ サポートに必要なメソッドです。このメソッドの内容を
		/// コード エディタで変更しないでください。
		/// </summary>
		private void InitializeComponent()
		{
			this.components = new System.ComponentModel.Container();
		}
		#endregion

		protected override void Dispose( bool disposing )
		{
			if( disposing )
			{
				if (components != null) 
				{
					components.Dispose();
				}
			}

			base.Dispose (disposing);
		}
	}
}
