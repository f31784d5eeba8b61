/*
 * Draws a panel with a title string at its upper left and a frame line around it whose top edge
 * stops short of the title, so the title sits in a gap in the frame. Each appearance setter stores
 * its value and invalidates. OnPaint, guarded against nested calls, fills the background, draws
 * the title, measures it and places the frame's corner points from that size. When the panel gets
 * a parent it searches up the parent chain for a form and hooks that form's Load event. On Load
 * the title is replaced by text looked up through TextIdent from an FZ_FormBase ancestor, if one
 * was found.
 */
using System;
using System.Drawing;
using System.ComponentModel;
using System.Windows.Forms;
using FZ_FormBase;

namespace FZ_CustomControl
{
	/// <summary>
	/// Panel を継承したコントローラ、タイトルを左上に表示
	/// </summary>
	public class GroupPanel : System.Windows.Forms.Panel
	{
		private System.ComponentModel.IContainer components;
		/// <summary>
		/// Inset of the title from the top left corner and the length of the cut corners of the
		/// frame, in pixels.
		/// </summary>
		private int CORNER_MARGIN = 4;
		private Color frameColor = Color.RoyalBlue;
		private int frameWidth = 2;
		private string text = "";
		private Font font = new Font("ＭＳ ゴシック", 10);
		private Color foreColor = Color.Black;
		/// <summary>
		/// Title size plus 2 px each way, remeasured on each paint and used only to place the frame
		/// points.
		/// </summary>
		private Size titleSize;
		private bool transparentBackground = false;
		/// <summary>
		/// First FZ_FormBase ancestor found by GetParentForm; once set, the search is not repeated,
		/// and GetText reads text from it.
		/// </summary>
		private FZ_FormBase.FZ_FormBase parentForm = null;
		private bool onpaint = false;
		private string textIdent = "";

		/// <summary>
		/// Created once in the constructor and reused on every paint; DoPaintOffscreen resets its
		/// color and width each time.
		/// </summary>
		Pen myPen ;

		public GroupPanel() : base() 
		{
			InitializeComponent();
			myPen = new Pen(Color.Black);
		}

		#region タイトルテキストを取得/設定する
		/// <summary>
		/// タイトルテキストを取得/設定する
		/// </summary>
		public string TitleText {
			get {
				return text;
			}
			set {
				text = value;
				this.Invalidate();
			}
		}
		#endregion

		#region タイトルフォントを取得/設定する
		/// <summary>
		/// タイトルフォントを取得/設定する
		/// </summary>
		public Font TitleFont {
			get {
				return font;
			}
			set {
				font = value;
				this.Invalidate();
			}
		}
		#endregion

		#region タイトルテキストの表示色を取得/設定する
		/// <summary>
		/// タイトルテキストの表示色を取得/設定する
		/// </summary>
		public Color TitleColor {
			get {
				return foreColor;
			}
			set {
				foreColor = value;
				this.Invalidate();
			}
		}
		#endregion
		
		#region 枠の表示色を取得/設定する
		/// <summary>
		/// 枠の表示色を取得/設定する
		/// </summary>
		public Color FrameColor {
			get {
				return frameColor;
			}
			set {
				frameColor = value;
				this.Invalidate();
			}
		}
		#endregion
		
		#region 枠の幅を取得/設定する
		/// <summary>
		/// 枠の幅を取得/設定する
		/// </summary>
		public int FrameWidth {
			get {
				return frameWidth;
			}
			set {
				frameWidth = value;
				this.Invalidate();
			}
		}
		#endregion

		#region 背景色を取得/設定する
		/// <summary>
		/// 背景色を取得/設定する (透明)
		/// </summary>
		public virtual bool TransparentBackground {
			get {
				return transparentBackground;
			}
			set {
				transparentBackground = value;
				this.Invalidate();
			}
		}
		#endregion

		#region テキスト取得用情報の識別子を取得/設定する
		/// <summary>
		/// テキスト取得用情報の識別子を取得/設定する
		/// </summary>
		public string TextIdent { 
			get {
				return textIdent;
			}
			// Unlike the other setters this does not invalidate, because the identifier is only
			// consulted when the parent form loads.
			set {
				textIdent = value;
			}
		}
		#endregion

		#region コントロールが再描画された時の処理
		/// <summary>
		/// コントロールが再描画された時の処理
		/// </summary>
		/// <param name="pe"></param>
		protected override void OnPaint(PaintEventArgs pe)
		{
			if(onpaint)
				return;
			// After this flag is set, BackColor is reset to Color.Empty, which makes it fall back
			// to the inherited color; DoPaintOffscreen then reads that color for its background
			// brush.
			onpaint = true;

			// 背景色未設定（標準背景表示）
			// 通常は用意された背景描画処理を利用する。
			this.BackColor = Color.Empty;

			// 描画用のグラフィックスを取得する
			try
			{
				Graphics gx = pe.Graphics;

				// 描画処理を実行する
				DoPaintOffscreen( gx );
			}
			catch( OutOfMemoryException ex )
			{
				// Out-of-memory errors go to the shared handler, and any other error is swallowed,
				// so painting still carries on to base.OnPaint.
				SharedClass.ExceptionOutOfMemory( ex );
			}
			catch
			{
				// NOP
			}

			base.OnPaint(pe);
			onpaint = false;
		}

		/// <summary>
		/// オフスクリーン上での描画を行う
		/// </summary>
		/// <param name="gx">描画用グラフィックス</param>
		private void DoPaintOffscreen(Graphics gx) 
		{
			// 背景とテキストと枠線の描画に使う「絵筆」オブジェクトを初期化する
			using (Brush backBrush = new SolidBrush(this.BackColor) ,
					textBrush = new SolidBrush(foreColor)) 
			{
				myPen.Color = frameColor;
				myPen.Width = frameWidth;

				// Nine points are traced as one open polyline, so the stretch of top edge under
				// the title is left undrawn.
				Point[] points = new Point[9];

				// 背景を塗り潰す
				gx.FillRectangle(backBrush, 0, 0, this.Width, this.Height);

				// タイトルテキストを描画
				Size titleSz = gx.MeasureString(text, font).ToSize();
				gx.DrawString( text, font, textBrush, 
					CORNER_MARGIN,
					CORNER_MARGIN);
				titleSize = new Size(titleSz.Width+2, titleSz.Height+2);

				// A width of zero or less draws no frame. Trace with frameWidth 2, CORNER_MARGIN
				// 4, a 100x60 panel and a title measuring 40x14 (titleSize 42x16): the line runs
				// from (4,9) across a cut corner to (1,12), down to (1,55), to (4,58), along the
				// bottom to (95,58), up through (98,55) and (98,12), to (95,9), then left to
				// (46,9). This leaves the top edge open from x 4 to 46, where the title is drawn.
				if (frameWidth > 0) 
				{
					// 枠線のポイントを定義する
					points[0] = new Point( CORNER_MARGIN, (titleSize.Height+frameWidth)/2);
					points[1] = new Point( frameWidth/2, CORNER_MARGIN+titleSize.Height/2);
					points[2] = new Point( frameWidth/2, Height-CORNER_MARGIN-1);
					points[3] = new Point( CORNER_MARGIN, Height-frameWidth/2-1);
					points[4] = new Point( Width-CORNER_MARGIN-1, Height-frameWidth/2-1);
					points[5] = new Point( Width-frameWidth/2-1, Height-CORNER_MARGIN-1);
					points[6] = new Point( Width-frameWidth/2-1, CORNER_MARGIN+titleSize.Height/2);
					points[7] = new Point( Width-CORNER_MARGIN-1, (titleSize.Height+frameWidth)/2);
					points[8] = new Point( CORNER_MARGIN+titleSize.Width, (titleSize.Height+frameWidth)/2);

					// 枠線を描画
					gx.DrawLines( myPen, points);
				}
			}
		}
		#endregion

		#region コントロールのロード時に各親を特定する
		/// <summary>
		/// コントロールのロード時に各親を特定する
		/// </summary>
		/// <param name="e"></param>
		protected override void OnParentChanged( EventArgs e )
		{
			base.OnParentChanged( e );
			// Re-runs the ancestor search each time the panel is re-parented; it returns at once
			// after a form has been found.
			GetParentForm();
		}
		#endregion
		

		#region 親コントロールのロード完了後のテキスト取得・表示処理
		/// <summary>
		/// 親フォームロード時にテキスト表示を行う
		/// </summary>
		/// <param name="sender"></param>
		/// <param name="e"></param>
		protected virtual void ParentForm_Load( object sender, EventArgs e )
		{
			try
			{
				// GetText returns the text unchanged unless TextIdent is set, so with no
				// identifier the title stays as designed.
				TitleText =  GetText (TitleText);
                // 親フォームのLoad時に表示する文字列を取得する。

                // 初期化時に背景色を未設定にする。
                this.BackColor = Color.Empty;
            }
			catch( OutOfMemoryException ex ){
				SharedClass.ExceptionOutOfMemory( ex );
			}
		}
		#endregion

		#region 指定したメッセージを取得する
		/// <summary>
		///	指定したメッセージを取得する
		/// </summary>
		/// <param name="text">表示テキスト</param>
		/// <returns>メッセージ</returns>
		protected string GetText( string text )
		{
			if ( textIdent != "" )
			{
				return GetText( textIdent, text );
			}
			return text;
		}
		#endregion

		#region コントロールのサイズ変更時の再描画制御
		/// <summary>
		/// コントロールのサイズが変更された時の処理
		/// </summary>
		/// <param name="e"></param>
		protected override void OnResize(System.EventArgs e)
		{
			base.OnResize(e);

			//  コントロールのサイズが変更されたら再描画する
			this.Invalidate();
		}
		#endregion

		#region 親やインデントからテキストを取得する
		/// <summary>
		///	親やインデントからテキストを取得する
		/// </summary>
		/// <param name="textident">表示テキスト格納インデント</param>
		/// <param name="text">表示テキスト</param>
		/// <returns>テキスト</returns>
		protected string GetText( string textident, string text )
		{
			FZ_FormBase.FZ_FormBase form = this.parentForm;

			// Falls back to the given text when TextIdent is empty or when no FZ_FormBase ancestor
			// was found, for instance with a plain Form as parent.
			if ( ( textIdent != "" ) && ( null != form ) )
			{
				return form.GetText( textident );
			}
			return text;
		}
		#endregion

		#region コントロールの親を取得する
		/// <summary>
		/// 親コントローラリストの動的更新
		/// </summary>
		/// <param name="sender"></param>
		/// <param name="e"></param>
		private void GetParentForm( object sender, System.EventArgs e )
		{
			// Handler hooked to the topmost ancestor's ParentChanged, so that attaching that
			// ancestor to a larger tree retries the search.
			GetParentForm();
		}

		/// <summary>
		/// 親コントローラリストを得る
		/// </summary>
		private void GetParentForm()
		{
			if( null != this.parentForm )
			{
				return;
			}

			// 全親コントローラを取得
			System.Windows.Forms.Control pc = this.Parent;
			while( null != pc )
			{
				parentForm = pc as FZ_FormBase.FZ_FormBase;

				// An FZ_FormBase ancestor ends the search; it is cast to Form to hook its Load
				// event.
				if ( null != parentForm )
				{
					// 親コントローラが FZ_FormBase = 独自フォーム継承したクラス のとき
					((System.Windows.Forms.Form)parentForm).Load += new EventHandler( ParentForm_Load );

					// FZ_FormBaseの場合、親フォームが確実に決まるため、
					// それ以上の親コントローラを調べる必要がない。
					break;
				}
				pc = pc.Parent;
			}

			// Without an FZ_FormBase ancestor, every Form in the chain gets its Load hooked, but
			// parentForm stays null, so GetText keeps the given text.
			if ( null == parentForm )
			{
				//  FZ_FormBase継承ではない
				pc = this.Parent;
				while( null != pc )
				{
					//  親コントロールをFormクラスにキャストできるか？
					System.Windows.Forms.Form form = pc as System.Windows.Forms.Form;

					if ( null != form )
					{
						//  Form継承したものなので、
						//  Loadイベントを処理するようにする
						form.Load += new EventHandler( ParentForm_Load );
					}
					// The topmost ancestor is watched so that the search runs again once that
					// ancestor is given a parent.
					if ( null == pc.Parent )
					{
						pc.ParentChanged += new EventHandler( GetParentForm );
					}
					pc = pc.Parent;
				}
			}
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
			base.Dispose( disposing );
		}

		#region Component Designer generated code
		private void InitializeComponent()
		{
			this.SuspendLayout();
			// 
			// GroupPanel
			// 
			this.ResumeLayout(false);

		}
		#endregion
	}
}
