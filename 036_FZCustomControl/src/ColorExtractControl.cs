/*
 * Lets the user pick a hue/saturation/brightness range for color extraction, either by editing six
 * numeric limits or by dragging six slider handles over a hue-by-saturation pad and a brightness
 * strip, and can also derive that range from a rectangle dragged on an attached image window.
 * Handle positions and limit values are kept in step: each numeric box's DrawUpdate repositions
 * the handles, and each handle drag writes the box value. All drawing goes to the inherited
 * offscreen GxOff surface in OnPaint and is then swapped to the screen. Releasing an image drag
 * records the rectangle in figureColor, raises ColorExtracted, then samples pixels through
 * SetData/GetData into bit plots and, with AutoSetting on, into new limits.
 */
using System;
using System.Collections.Generic;
using System.ComponentModel;
using System.Drawing;
using System.Runtime.CompilerServices;
using System.Windows.Forms;

namespace FZ_CustomControl {
	public class ColorExtractControl:ControlBase {
		private System.ComponentModel.IContainer components;
		private System.Windows.Forms.PictureBox boxHS;
		private System.Windows.Forms.PictureBox picSlider_V_High;
		private System.Windows.Forms.PictureBox picSlider_S_High;
		private System.Windows.Forms.PictureBox picSlider_S_Low;
		private System.Windows.Forms.PictureBox picSlider_V_Low;
		private System.Windows.Forms.PictureBox boxV;
		private System.Windows.Forms.PictureBox picSlider_H_Low;
		private System.Windows.Forms.PictureBox picSlider_H_High;
		private System.Windows.Forms.ImageList imageList1;
		private LimitBox limS;
		private LimitBox limV;
		private System.Windows.Forms.Label lblH;
		private System.Windows.Forms.Label lblS;
		private System.Windows.Forms.Label lblV;
		private NumericBox limH_Low;
		private NumericBox limH_Upp;
		private LabelEx limH_label;
		private SetupImageWindow img_window;
		/// <summary>
		/// Corners of the image-window drag in image coordinates from GetLawPoint; on release they
		/// are clamped to zero and swapped so start is the top-left corner before MakePlotPoint
		/// reads them.
		/// </summary>
		private Point start, end;
		/// <summary>
		/// True between an accepted left press on the image window and the release; while set,
		/// mouse moves update end and RefreshImageWindow draws the rubber-band rectangle.
		/// </summary>
		private bool dragFlag = false;
		/// <summary>
		/// Brightness plot: 16 bytes of 8 bits give one bit per V/2 level (128 levels), packed by
		/// MakePlotPoint and drawn by redrawVpad.
		/// </summary>
		private byte[] PlotV;
		/// <summary>
		/// Hue-by-saturation plot: the row is S/2, and each byte holds 8 hue columns (H/2), most
		/// significant bit first; 23 of the 24 bytes per row carry the 180 columns.
		/// </summary>
		private byte[,] PlotHS;

		/// <summary>
		/// When true, MakePlotPoint overwrites all six limits from the sampled pixels; when false
		/// it only fills the plots.
		/// </summary>
		private bool autosetting = false;

		/// <summary>
		/// Chooses how GetData values are read in MakePlotPoint: RGB values go through RGB2HSV, any
		/// other mode is unpacked as H in the bits above 16, S in bits 8–15 and V in the low byte.
		/// </summary>
		private ColorMode color_mode;
		/// <summary>
		/// Set for the whole sampling pass in ImageWindowMouseUp; a new drag cannot start while it
		/// is true.
		/// </summary>
		private bool busy;

//--------------------------------------------------------------------

		protected override void Dispose(bool disposing) {
			if (disposing && (components != null)) {
				components.Dispose();
			}
			base.Dispose(disposing);
		}

		private void InitializeComponent() {
			System.ComponentModel.ComponentResourceManager resources = new System.ComponentModel.ComponentResourceManager(typeof(ColorExtractControl));
			this.boxHS = new System.Windows.Forms.PictureBox();
			this.picSlider_V_High = new System.Windows.Forms.PictureBox();
			this.picSlider_S_High = new System.Windows.Forms.PictureBox();
			this.picSlider_S_Low = new System.Windows.Forms.PictureBox();
			this.picSlider_V_Low = new System.Windows.Forms.PictureBox();
			this.boxV = new System.Windows.Forms.PictureBox();
			this.picSlider_H_Low = new System.Windows.Forms.PictureBox();
			this.picSlider_H_High = new System.Windows.Forms.PictureBox();
			this.imageList1 = new System.Windows.Forms.ImageList();
			this.lblH = new System.Windows.Forms.Label();
			this.lblS = new System.Windows.Forms.Label();
			this.lblV = new System.Windows.Forms.Label();
			this.limH_label = new FZ_CustomControl.LabelEx();
			this.limH_Upp = new FZ_CustomControl.NumericBox();
			this.limH_Low = new FZ_CustomControl.NumericBox();
			this.limV = new FZ_CustomControl.LimitBox();
			this.limS = new FZ_CustomControl.LimitBox();
			this.SuspendLayout();
			// 
			// boxHS
			// 
			this.boxHS.BackColor = System.Drawing.SystemColors.ControlDarkDark;
			this.boxHS.Image = ((System.Drawing.Image) (resources.GetObject("boxHS.Image")));
			this.boxHS.Location = new System.Drawing.Point(16, 34);
			this.boxHS.Name = "boxHS";
			this.boxHS.Size = new System.Drawing.Size(180, 128);
			// 
			// picSlider_V_High
			// 
			this.picSlider_V_High.BackColor = System.Drawing.Color.Red;
			this.picSlider_V_High.Image = ((System.Drawing.Image) (resources.GetObject("picSlider_V_High.Image")));
			this.picSlider_V_High.Location = new System.Drawing.Point(265, 34);
			this.picSlider_V_High.Name = "picSlider_V_High";
			this.picSlider_V_High.Size = new System.Drawing.Size(25, 15);
			this.picSlider_V_High.Tag = "HIGH";
			this.picSlider_V_High.MouseDown += new System.Windows.Forms.MouseEventHandler(this.picSlider_V_MouseDown);
			this.picSlider_V_High.MouseMove += new System.Windows.Forms.MouseEventHandler(this.picSlider_V_MouseMove);
			this.picSlider_V_High.MouseUp += new System.Windows.Forms.MouseEventHandler(this.picSlider_V_MouseUp);
			// 
			// picSlider_S_High
			// 
			this.picSlider_S_High.Image = ((System.Drawing.Image) (resources.GetObject("picSlider_S_High.Image")));
			this.picSlider_S_High.Location = new System.Drawing.Point(203, 34);
			this.picSlider_S_High.Name = "picSlider_S_High";
			this.picSlider_S_High.Size = new System.Drawing.Size(25, 15);
			this.picSlider_S_High.Tag = "HIGH";
			this.picSlider_S_High.MouseDown += new System.Windows.Forms.MouseEventHandler(this.picSlider_S_MouseDown);
			this.picSlider_S_High.MouseMove += new System.Windows.Forms.MouseEventHandler(this.picSlider_S_MouseMove);
			this.picSlider_S_High.MouseUp += new System.Windows.Forms.MouseEventHandler(this.picSlider_S_MouseUp);
			// 
			// picSlider_S_Low
			// 
			this.picSlider_S_Low.Image = ((System.Drawing.Image) (resources.GetObject("picSlider_S_Low.Image")));
			this.picSlider_S_Low.Location = new System.Drawing.Point(203, 147);
			this.picSlider_S_Low.Name = "picSlider_S_Low";
			this.picSlider_S_Low.Size = new System.Drawing.Size(25, 15);
			this.picSlider_S_Low.Tag = "LOW";
			this.picSlider_S_Low.MouseDown += new System.Windows.Forms.MouseEventHandler(this.picSlider_S_MouseDown);
			this.picSlider_S_Low.MouseMove += new System.Windows.Forms.MouseEventHandler(this.picSlider_S_MouseMove);
			this.picSlider_S_Low.MouseUp += new System.Windows.Forms.MouseEventHandler(this.picSlider_S_MouseUp);
			// 
			// picSlider_V_Low
			// 
			this.picSlider_V_Low.Image = ((System.Drawing.Image) (resources.GetObject("picSlider_V_Low.Image")));
			this.picSlider_V_Low.Location = new System.Drawing.Point(265, 147);
			this.picSlider_V_Low.Name = "picSlider_V_Low";
			this.picSlider_V_Low.Size = new System.Drawing.Size(25, 15);
			this.picSlider_V_Low.Tag = "LOW";
			this.picSlider_V_Low.MouseDown += new System.Windows.Forms.MouseEventHandler(this.picSlider_V_MouseDown);
			this.picSlider_V_Low.MouseMove += new System.Windows.Forms.MouseEventHandler(this.picSlider_V_MouseMove);
			this.picSlider_V_Low.MouseUp += new System.Windows.Forms.MouseEventHandler(this.picSlider_V_MouseUp);
			// 
			// boxV
			// 
			this.boxV.BackColor = System.Drawing.SystemColors.ControlDarkDark;
			this.boxV.Location = new System.Drawing.Point(234, 34);
			this.boxV.Name = "boxV";
			this.boxV.Size = new System.Drawing.Size(25, 128);
			// 
			// picSlider_H_Low
			// 
			this.picSlider_H_Low.Image = ((System.Drawing.Image) (resources.GetObject("picSlider_H_Low.Image")));
			this.picSlider_H_Low.Location = new System.Drawing.Point(16, 3);
			this.picSlider_H_Low.Name = "picSlider_H_Low";
			this.picSlider_H_Low.Size = new System.Drawing.Size(15, 25);
			this.picSlider_H_Low.Tag = "LOW";
			this.picSlider_H_Low.MouseDown += new System.Windows.Forms.MouseEventHandler(this.picSlider_H_MouseDown);
			this.picSlider_H_Low.MouseMove += new System.Windows.Forms.MouseEventHandler(this.picSlider_H_MouseMove);
			this.picSlider_H_Low.MouseUp += new System.Windows.Forms.MouseEventHandler(this.picSlider_H_MouseUp);
			// 
			// picSlider_H_High
			// 
			this.picSlider_H_High.Image = ((System.Drawing.Image) (resources.GetObject("picSlider_H_High.Image")));
			this.picSlider_H_High.Location = new System.Drawing.Point(181, 3);
			this.picSlider_H_High.Name = "picSlider_H_High";
			this.picSlider_H_High.Size = new System.Drawing.Size(15, 25);
			this.picSlider_H_High.Tag = "HIGH";
			this.picSlider_H_High.MouseDown += new System.Windows.Forms.MouseEventHandler(this.picSlider_H_MouseDown);
			this.picSlider_H_High.MouseMove += new System.Windows.Forms.MouseEventHandler(this.picSlider_H_MouseMove);
			this.picSlider_H_High.MouseUp += new System.Windows.Forms.MouseEventHandler(this.picSlider_H_MouseUp);
			// 
			// imageList1
			// 
			this.imageList1.Images.Clear();
			this.imageList1.Images.Add(((System.Drawing.Image) (resources.GetObject("resource"))));
			this.imageList1.Images.Add(((System.Drawing.Image) (resources.GetObject("resource1"))));
			// 
			// lblH
			// 
			this.lblH.Font = new System.Drawing.Font("ＭＳ ゴシック", 10F, System.Drawing.FontStyle.Regular);
			this.lblH.Location = new System.Drawing.Point(3, 180);
			this.lblH.Name = "lblH";
			this.lblH.Size = new System.Drawing.Size(55, 27);
			this.lblH.Text = "H :";
			// 
			// lblS
			// 
			this.lblS.Font = new System.Drawing.Font("ＭＳ ゴシック", 10F, System.Drawing.FontStyle.Regular);
			this.lblS.Location = new System.Drawing.Point(3, 210);
			this.lblS.Name = "lblS";
			this.lblS.Size = new System.Drawing.Size(60, 27);
			this.lblS.Text = "S :";
			// 
			// lblV
			// 
			this.lblV.Font = new System.Drawing.Font("ＭＳ ゴシック", 10F, System.Drawing.FontStyle.Regular);
			this.lblV.Location = new System.Drawing.Point(3, 240);
			this.lblV.Name = "lblV";
			this.lblV.Size = new System.Drawing.Size(55, 27);
			this.lblV.Text = "V :";
			// 
			// limH_label
			// 
			this.limH_label.DataIdent = "";
			this.limH_label.DataType = FZ_CustomControl.DATATYPE.None;
			this.limH_label.Location = new System.Drawing.Point(170, 182);
			this.limH_label.Name = "limH_label";
			this.limH_label.PasswordChar = '\0';
			this.limH_label.RefreshWindow = null;
			this.limH_label.Size = new System.Drawing.Size(10, 10);
			this.limH_label.StopChangeEvent = true;
			this.limH_label.TabIndex = 2;
			this.limH_label.Text = "-";
			this.limH_label.TextAlign = System.Drawing.ContentAlignment.TopCenter;
			this.limH_label.TextIdent = "";
			this.limH_label.TransparentBackground = true;
			this.limH_label.UnitNo = -1;
			// 
			// limH_Upp
			// 
			this.limH_Upp.DataIdent = "";
			this.limH_Upp.DataType = FZ_CustomControl.DATATYPE.None;
			this.limH_Upp.DecimalDigits = 0;
			this.limH_Upp.Font = new System.Drawing.Font("ＭＳ ゴシック", 10F, System.Drawing.FontStyle.Regular);
			this.limH_Upp.Location = new System.Drawing.Point(180, 180);
			this.limH_Upp.MaxValue = ((double)(359));
			this.limH_Upp.Measurement = ((double)(359));
			this.limH_Upp.MinValue = ((double)(0));
			this.limH_Upp.Name = "limH_Upp";
			this.limH_Upp.RefreshWindow = null;
			this.limH_Upp.Size = new System.Drawing.Size(109, 20);
			this.limH_Upp.StopChangeEvent = true;
			this.limH_Upp.TabIndex = 20;
			this.limH_Upp.TextIdent = "";
			this.limH_Upp.TransparentBackground = false;
			this.limH_Upp.UnitNo = -1;
			this.limH_Upp.Value = ((double)(359));
			this.limH_Upp.ValueChanged += new System.EventHandler(this.limH_ValueChanged);
			this.limH_Upp.DrawUpdate += new System.EventHandler(this.OnDrawUpdate);
			// 
			// limH_Low
			// 
			this.limH_Low.DataIdent = "";
			this.limH_Low.DataType = FZ_CustomControl.DATATYPE.None;
			this.limH_Low.DecimalDigits = 0;
			this.limH_Low.Font = new System.Drawing.Font("ＭＳ ゴシック", 10F, System.Drawing.FontStyle.Regular);
			this.limH_Low.Location = new System.Drawing.Point(61, 180);
			this.limH_Low.MaxValue = ((double)(359));
			this.limH_Low.Measurement = ((double)(0));
			this.limH_Low.MinValue = ((double)(0));
			this.limH_Low.Name = "limH_Low";
			this.limH_Low.RefreshWindow = null;
			this.limH_Low.Size = new System.Drawing.Size(109, 20);
			this.limH_Low.StopChangeEvent = true;
			this.limH_Low.TabIndex = 19;
			this.limH_Low.TextIdent = "";
			this.limH_Low.TransparentBackground = false;
			this.limH_Low.UnitNo = -1;
			this.limH_Low.Value = ((double)(0));
			this.limH_Low.ValueChanged += new System.EventHandler(this.limH_ValueChanged);
			this.limH_Low.DrawUpdate += new System.EventHandler(this.OnDrawUpdate);
			// 
			// limV
			// 
			this.limV.ArrayMode = FZ_CustomControl.ARRAYSTYLE.Horizontal;
			this.limV.DataIdent = "";
			this.limV.DataIdentLow = "";
			this.limV.DataIdentUpp = "";
			this.limV.DataType = FZ_CustomControl.DATATYPE.None;
			this.limV.DecimalDigits = 0;
			this.limV.Location = new System.Drawing.Point(61, 240);
			this.limV.LowValue = ((double)(0));
			this.limV.MaxValue = ((double)(255));
			this.limV.MinValue = ((double)(0));
			this.limV.Name = "limV";
			this.limV.RefreshWindow = null;
			this.limV.Size = new System.Drawing.Size(229, 20);
			this.limV.StopChangeEvent = true;
			this.limV.TabIndex = 10;
			this.limV.Text = "limitBox3";
			this.limV.TextIdent = "";
			this.limV.TransparentBackground = true;
			this.limV.UnitNo = -1;
			this.limV.UppValue = ((double)(255));
			this.limV.ValueChanged += new System.EventHandler(this.limV_ValueChanged);
			this.limV.DrawUpdate += new System.EventHandler(this.OnDrawUpdate);
			// 
			// limS
			// 
			this.limS.ArrayMode = FZ_CustomControl.ARRAYSTYLE.Horizontal;
			this.limS.DataIdent = "";
			this.limS.DataIdentLow = "";
			this.limS.DataIdentUpp = "";
			this.limS.DataType = FZ_CustomControl.DATATYPE.None;
			this.limS.DecimalDigits = 0;
			this.limS.Location = new System.Drawing.Point(61, 210);
			this.limS.LowValue = ((double)(0));
			this.limS.MaxValue = ((double)(255));
			this.limS.MinValue = ((double)(0));
			this.limS.Name = "limS";
			this.limS.RefreshWindow = null;
			this.limS.Size = new System.Drawing.Size(229, 20);
			this.limS.StopChangeEvent = true;
			this.limS.TabIndex = 9;
			this.limS.Text = "limitBox2";
			this.limS.TextIdent = "";
			this.limS.TransparentBackground = true;
			this.limS.UnitNo = -1;
			this.limS.UppValue = ((double)(255));
			this.limS.ValueChanged += new System.EventHandler(this.limS_ValueChanged);
			this.limS.DrawUpdate += new System.EventHandler(this.OnDrawUpdate);
			// 
			// ColorExtractControl
			// 
			this.BackColor = System.Drawing.SystemColors.ControlLight;
			this.Controls.Add(this.limH_label);
			this.Controls.Add(this.limH_Upp);
			this.Controls.Add(this.limH_Low);
			this.Controls.Add(this.limV);
			this.Controls.Add(this.limS);
			this.Controls.Add(this.lblV);
			this.Controls.Add(this.lblS);
			this.Controls.Add(this.lblH);
			this.Controls.Add(this.picSlider_H_Low);
			this.Controls.Add(this.picSlider_H_High);
			this.Controls.Add(this.boxV);
			this.Controls.Add(this.picSlider_V_Low);
			this.Controls.Add(this.picSlider_S_Low);
			this.Controls.Add(this.picSlider_S_High);
			this.Controls.Add(this.picSlider_V_High);
			this.Controls.Add(this.boxHS);
			this.Font = new System.Drawing.Font("ＭＳ ゴシック", 10F, System.Drawing.FontStyle.Regular);
			this.Size = new System.Drawing.Size(300, 280);
			this.ResumeLayout(false);

		}
		public event EventHandler ValueChanged;
		public event PaintEventHandler PaintColorPad;

		/// <summary>
		/// Child box changes are re-raised as this control's ValueChanged with this control as
		/// sender; StopChangeEvent from the base silences them.
		/// </summary>
		private void OnValueChanged(object sender, EventArgs e) {
			if (StopChangeEvent) {
				return;
			}
			if (ValueChanged != null) {
				ValueChanged(this, e);
			}
		}

		private void OnPaintColorPad(object sender, PaintEventArgs e) {
			if (PaintColorPad != null) {
				PaintColorPad(this, e);
			}
		}

		public event EventHandler ColorExtracted;

		public void OnColorExtracted(EventArgs e) {
			if (ColorExtracted != null) {
				ColorExtracted(this, e);
			}
		}

		/// <summary>
		/// Area descriptor of 60 ints handed out by GetFigureColor, rebuilt on each completed image
		/// drag.
		/// </summary>
		private int[] figureColor = new int[60];
		/// <summary>
		/// Scratch marks for one sampling pass, indexed [S/2, H/2]; the four columns past 179 are
		/// never set and only let the 8-bit packing read whole bytes up to column 183.
		/// </summary>
		private byte[,] t_hs = new byte[128, 184];
		/// <summary>
		/// Scratch marks per V/2 level for one sampling pass.
		/// </summary>
		private byte[] t_v = new byte[128];

		public ColorExtractControl()
			: base() {
				DoubleBufferEnabled = true;

			InitializeComponent();
			
			// Under this check the three H/S/V rows are placed 25 pixels apart instead of 30 and
			// the control height is set to 255.
			if (SharedClass.verifyFusionForm()) {
				SuspendLayout();
				
				lblH.Size = new Size(55, 20);
				lblH.Location = new Point(3, 180);
				limH_Upp.Location = new Point(180, 180);
				limH_label.Location = new Point(170, 182);
				limH_Low.Location = new Point(61, 180);

				lblS.Size = new Size(60, 20);
				lblS.Location = new Point(3, 205);
				limS.Location = new Point(61, 205);

				lblV.Size = new Size(55, 20);
				lblV.Location = new Point(3, 230);
				limV.Location = new Point(61, 230);

				Size = new Size(300, 255);
				ResumeLayout(false);
			}

			// Each slider mirrors the Enabled state of the box it edits, including the inner
			// Low/Upp boxes of the two LimitBoxes, so a locked value cannot be dragged either.
			limH_Low.EnabledChanged += new EventHandler(limH_Low_EnabledChanged);
			limH_Upp.EnabledChanged += new EventHandler(limH_Upp_EnabledChanged);
			limS.LowBox.EnabledChanged += new EventHandler(limS_Low_EnabledChanged);
			limS.UppBox.EnabledChanged += new EventHandler(limS_Upp_EnabledChanged);
			limV.LowBox.EnabledChanged += new EventHandler(limV_Low_EnabledChanged);
			limV.UppBox.EnabledChanged += new EventHandler(limV_Upp_EnabledChanged);

			// Places the handles from the designer default values before the first paint.
			UpdateHandlePosition();

			// Handle backgrounds take the control's color, replacing the designer's red on
			// picSlider_V_High.
			picSlider_H_High.BackColor = BackColor;
			picSlider_H_Low.BackColor = BackColor;
			picSlider_S_High.BackColor = BackColor;
			picSlider_S_Low.BackColor = BackColor;
			picSlider_V_High.BackColor = BackColor;
			picSlider_V_Low.BackColor = BackColor;


			// Sizes match the packing in MakePlotPoint: 128 S rows of 24 bytes, and 16 bytes of 8
			// V levels.
			PlotHS = new byte[128, 24];
			PlotV = new byte[16];
		}

		/// <summary>
		/// Replaces the caller's array with a fresh copy, so later drags do not change what the
		/// caller holds.
		/// </summary>
		public void GetFigureColor(ref int[] figure) {
			figure = new int[figureColor.Length];
			figureColor.CopyTo(figure, 0);
		}
	
		public SetupImageWindow ImageWindow {
			get {
				return img_window;
			}
			// Handlers are removed from the previous window before being added to the new one, so
			// reassigning a window leaves no duplicate or stale subscriptions; null just detaches.
			set {
				if(img_window != null) {
					img_window.DisplayUpdate -= new EventHandler(RefreshImageWindow);
					img_window.MouseDown -= new MouseEventHandler(ImageWindowMouseDown);
					img_window.MouseUp -= new MouseEventHandler(ImageWindowMouseUp);
					img_window.MouseMove -= new MouseEventHandler(ImageWindowMouseMove);
				}
				img_window = value;
				if(value != null) {
					img_window.DisplayUpdate += new EventHandler(RefreshImageWindow);
					img_window.MouseDown += new MouseEventHandler(ImageWindowMouseDown);
					img_window.MouseUp += new MouseEventHandler(ImageWindowMouseUp);
					img_window.MouseMove += new MouseEventHandler(ImageWindowMouseMove);
				}
			}
		}
		// 色選択範囲の下限
		public int H_Low {
			// Values pass straight to and from the numeric boxes; reads truncate the stored double
			// toward zero.
			get {
				return (int)limH_Low.Value;
			}
			set {
				limH_Low.Value = value;
			}
		}
		// 色選択範囲の上限
		public int H_Upp {
			get {
				return (int)limH_Upp.Value;
			}
			set {
				limH_Upp.Value = value;
			}
		}

		/// <summary>
		/// S and V limits live in the two LimitBoxes; each pair of properties maps to their
		/// LowValue and UppValue.
		/// </summary>
		public int S_Low {
			get {
				return (int)limS.LowValue;
			}
			set {
				limS.LowValue = value;
			}
		}

		public int S_Upp {
			get {
				return (int)limS.UppValue;
			}
			set {
				limS.UppValue = value;
			}
		}

		public int V_Low {
			get {
				return (int)limV.LowValue;
			}
			set {
				limV.LowValue = value;
			}
		}

		public int V_Upp {
			get {
				return (int)limV.UppValue;
			}
			set {
				limV.UppValue = value;
			}
		}

		// 色選択範囲をまとめて設定 (sets the whole H/S/V range at once)
		public void SetHSV(int lH, int uH, int lS, int uS, int lV, int uV) {
			// Only an Invalidate follows; the handles are moved by UpdateHandlePosition, which
			// runs from the boxes' DrawUpdate events.
			H_Low = lH;
			H_Upp = uH;
			S_Low = lS;
			S_Upp = uS;
			V_Low = lV;
			V_Upp = uV;
			Invalidate();
		}

		// H 上限データIdent
		public string DataIdent_HUpp {
			set {
				limH_Upp.DataIdent = value;
			}
			get {
				return limH_Upp.DataIdent;
			}
		}

		// H 下限データIdent
		public string DataIdent_HLow {
			set {
				limH_Low.DataIdent = value;
			}
			get {
				return limH_Low.DataIdent;
			}
		}

		// S+方向の勾配データIdent
		public string DataIdent_SUpp {
			set {
				limS.DataIdentUpp = value;
			}
			get {
				return limS.DataIdentUpp;
			}
		}

		// S-方向の勾配データIdent
		public string DataIdent_SLow {
			set {
				limS.DataIdentLow = value;
			}
			get {
				return limS.DataIdentLow;
			}
		}

		// V+方向の勾配データIdent
		public string DataIdent_VUpp {
			set {
				limV.DataIdentUpp = value;
			}
			get {
				return limV.DataIdentUpp;
			}
		}

		// V-方向の勾配データIdent
		public string DataIdent_VLow {
			set {
				limV.DataIdentLow = value;
			}
			get {
				return limV.DataIdentLow;
			}
		}

		/// <summary>
		/// Hides the base property so one assignment reaches the base and all four child boxes;
		/// UnitNo and ZeroPaddingIgnored below fan out the same way.
		/// </summary>
		public new DATATYPE DataType {
			get {
				return base.DataType;
			}
			set {
				base.DataType = value;
				limH_Upp.DataType = value;
				limH_Low.DataType = value;
				limS.DataType = value;
				limV.DataType = value;
			}
		}

		public new int UnitNo {
			get {
				return base.UnitNo;
			}
			set {
				base.UnitNo = value;
				limH_Upp.UnitNo = value;
				limH_Low.UnitNo = value;
				limS.UnitNo = value;
				limV.UnitNo = value;
			}
		}

		[DefaultValue(false)]
		public new bool ZeroPaddingIgnored {
			get {
				return base.ZeroPaddingIgnored;
			}
			set {
				base.ZeroPaddingIgnored = value;
				limH_Upp.ZeroPaddingIgnored = value;
				limH_Low.ZeroPaddingIgnored = value;
				limS.ZeroPaddingIgnored = value;
				limV.ZeroPaddingIgnored = value;
			}
		}

		public bool AutoSetting {
			get {
				return autosetting;
			}
			set {
				autosetting = value;
			}
		}

		public ColorMode GetColorMode {
			get {
				return color_mode;
			}
			set {
				color_mode = value;
			}
		}

		/// <summary>
		/// Midpoint of the current range as an RGB color. When the hue range wraps (upper below
		/// lower, e.g. 340 to 20), the plain midpoint 180 points the opposite way, so 180 is added
		/// mod 360, giving 0.
		/// </summary>
		public Color GetAverageColor() {
			// 範囲の中心(平均)
			double h = (limH_Upp.Value + limH_Low.Value) / 2;
			double s = (limS.UppValue + limS.LowValue) / 2;
			double v = (limV.UppValue + limV.LowValue) / 2;
			if (limH_Upp.Value < limH_Low.Value) {
				h = (h + 180) % 360;
			}
			return HSV2RGB(h, s, v);
		}

		/// <summary>
		/// Same computation on explicit limits, without reading the boxes.
		/// </summary>
		public Color GetAverageColor(double lH, double uH, double lS, double uS, double lV, double uV) {
			// 範囲の中心(平均)
			double h = (lH + uH) / 2;
			double s = (lS + uS) / 2;
			double v = (lV + uV) / 2;
			if (uH < lH) {
				h = (h + 180) % 360;
			}
			return HSV2RGB(h, s, v);
		}

		// 色選択範囲の描画をクリアする
		public void ClearProtPoint() {
			// Zeroes both plots and repaints at once with Refresh, so earlier samples vanish from
			// the pads.
			for (int i = 0; i < 128; i++) {
				for (int j = 0; j < 24; j++) {
					PlotHS[i, j] = 0;
				}
			}

			for (int j = 0; j < 16; j++) {
				PlotV[j] = 0;
			}
			Refresh();
		}
		/// <summary>他の色範囲の描画 </summary>
		public void DrawOtherColorArea(int lH, int uH, int lS, int uS, Color color, Graphics g) {
			// H
			int x1 = Math.Min(boxHS.Width - 1, Math.Max(0, uH / 2)) + boxHS.Left;
			// Limits map to pad pixels at half scale and are clamped inside boxHS: uH 100 gives x
			// 50 from the left edge, and uS 200 gives y 128 − 100 = 28 from the top, so higher
			// saturation lies nearer the top.
			int x2 = Math.Min(boxHS.Width - 1, Math.Max(0, lH / 2)) + boxHS.Left;
			// S
			int y1 = Math.Min(boxHS.Height - 1, Math.Max(0, boxHS.Height - uS / 2)) + boxHS.Top;
			int y2 = Math.Min(boxHS.Height - 1, Math.Max(0, boxHS.Height - lS / 2)) + boxHS.Top;
			Pen pen = new System.Drawing.Pen(color);

			g.DrawLine(pen, x1, y1, x1, y2);
			g.DrawLine(pen, x2, y1, x2, y2);

			// A normal range draws one rectangle; a wrapping range (lower hue at or above upper)
			// is drawn as two open pieces, from the left edge to x1 and from x2 to the right edge.
			if (lH < uH) {
				g.DrawLine(pen, x1, y1, x2, y1);
				g.DrawLine(pen, x1, y2, x2, y2);
			} else {
				g.DrawLine(pen, boxHS.Left, y1, x1, y1);
				g.DrawLine(pen, boxHS.Left, y2, x1, y2);
				g.DrawLine(pen, x2, y1, boxHS.Width + boxHS.Left, y1);
				g.DrawLine(pen, x2, y2, boxHS.Width + boxHS.Left, y2);
			}
		}

		// スライダーの位置をセットする
		private void UpdateHandlePosition() {
			// 色相
			picSlider_H_Low.Left = boxHS.Left + (int)limH_Low.Value / 2 - 7;
			// Hue handles are 15 pixels wide, so subtracting 7 centers them on H/2: H 200 puts the
			// center 100 pixels into boxHS.
			picSlider_H_High.Left = boxHS.Left + (int)limH_Upp.Value / 2 - 7;

			// 彩度
			picSlider_S_Low.Top = (int)(boxHS.Top + (256 - limS.LowValue) / 2);
			// The S low handle's top edge marks the lower value and the high handle's bottom edge
			// the upper value: LowValue 0 puts the top at boxHS.Top+128, UppValue 255 puts the
			// bottom at boxHS.Top.
			picSlider_S_High.Top = (int)(boxHS.Top + (255 - limS.UppValue) / 2 - picSlider_S_High.Height);

			// 明度
			picSlider_V_Low.Top = (int)(boxV.Top + (256 - limV.LowValue) / 2);
			// Same mapping for V against boxV, which shares boxHS's top and 128-pixel height.
			picSlider_V_High.Top = (int)(boxV.Top + (255 - limV.UppValue) / 2 - picSlider_V_High.Height);

			// Refresh repaints now, so the pad lines follow the handles in the same call.
			Refresh();
		}
		//-----------------------------------------------------
		// limH_ValueChanged
		// limH_ValueChanged
		//   limH値変更時
		// 引き数
		//   sender	'システム
		//   e			'システム
		// 戻り値
		//   なし
		//-----------------------------------------------------
		private void limH_ValueChanged(object sender, EventArgs e) {
			OnValueChanged(sender, e);
		}
		private void limV_ValueChanged(object sender, EventArgs e) {
			OnValueChanged(sender, e);
		}
		private void limS_ValueChanged(object sender, EventArgs e) {
			OnValueChanged(sender, e);
		}

		//-----------------------------------------------------
		// picSlider_H_MouseDown
		// picSlider_H_MouseDown
		//   hueスライダーマウスダウン
		// 引き数
		//   sender	'システム
		//   e				'システム
		// 戻り値
		//   なし
		private bool HandleMove;
		/// <summary>
		/// HandleMove and HandleOrigin are shared by all six handles: a press stores the pointer
		/// position inside the handle (X for hue, Y for S and V), and each move shifts the handle
		/// by the pointer's offset from it.
		/// </summary>
		private int HandleOrigin;

		private void picSlider_H_MouseDown(object sender, MouseEventArgs e) {
			// マウスの左ボタンが押されていない場合
			if (!SharedClass.verifyMouseButtons(e, MouseButtons.Left)) {
				return;
			}
			HandleMove = true;
			HandleOrigin = e.X;
		}

		//-----------------------------------------------------
		// picSlider_H_MouseMove
		// picSlider_H_MouseMove
		//   hueスライダーマウスムーブ
		// 引き数
		//   sender	'システム
		//   e				'システム
		// 戻り値
		//   なし
		//-----------------------------------------------------
		private void picSlider_H_MouseMove(object sender, MouseEventArgs e) {
			if (HandleMove) {
				// The clamp keeps the handle center within 0 to 180 pixels of the pad's left edge;
				// the value is twice the center's offset, e.g. a center 50 pixels in sets 100. The
				// two hue handles may pass each other, which makes a wrapping range.
				int newLeft = (((PictureBox)sender).Left);
				newLeft = newLeft + e.X - HandleOrigin;

				((PictureBox)sender).Left = Math.Min(Math.Max(newLeft, boxHS.Left - 7), boxHS.Left + boxHS.Width - 7);

				// The handle is told apart by Name here, while the S and V handlers use Tag.
				if (((PictureBox)sender).Name == "picSlider_H_Low") {
					limH_Low.Value = 2 * (picSlider_H_Low.Left + 7 - boxHS.Left);
				}
				if (((PictureBox)sender).Name == "picSlider_H_High") {
					limH_Upp.Value = 2 * (picSlider_H_High.Left + 7 - boxHS.Left);
				}
			}
		}

		//-----------------------------------------------------
		// picSlider_H_MouseUp
		// picSlider_H_MouseUp
		//   hueスライダーマウスアップ
		// 引き数
		//   sender	'システム
		//   e				'システム
		// 戻り値
		//   なし
		//-----------------------------------------------------
		private void picSlider_H_MouseUp(object sender, MouseEventArgs e) {
			// マウスの左ボタンが押されていない場合
			if (!SharedClass.verifyMouseButtons(e, MouseButtons.Left)) {
				return;
			}
			HandleMove = false;
		}

		//-----------------------------------------------------
		// picSlider_V_MouseDown
		// picSlider_V_MouseDown
		//   vスライダーマウスダウン
		// 引き数
		//   sender	'システム
		//   e				'システム
		// 戻り値
		//   なし
		private void picSlider_V_MouseDown(object sender, MouseEventArgs e) {
			// マウスの左ボタンが押されていない場合
			if (!SharedClass.verifyMouseButtons(e, MouseButtons.Left)) {
				return;
			}
			HandleMove = true;
			HandleOrigin = e.Y;
		}

		//-----------------------------------------------------
		// picSlider_V_MouseMove
		// picSlider_V_MouseMove
		//   vスライダーマウスムーブ
		// 引き数
		//   sender	'システム
		//   e				'システム
		// 戻り値
		//   なし
		//-----------------------------------------------------
		private void picSlider_V_MouseMove(object sender, MouseEventArgs e) {
			if (HandleMove) {
				int newTop = (((PictureBox)sender).Top);
				newTop = newTop + e.Y - HandleOrigin;

				// The high handle is kept inside the strip and above the low handle; its bottom
				// edge gives UppValue = 255 − 2·offset, never below LowValue. A bottom 10 pixels
				// under boxV.Top gives 235.
				if (((PictureBox)sender).Tag.ToString() == "HIGH") {
					newTop = Math.Min(Math.Max(newTop, boxHS.Top - picSlider_V_High.Height), boxHS.Top + boxHS.Height - picSlider_V_High.Height);
					((PictureBox)sender).Top = Math.Min(newTop, picSlider_V_Low.Top - picSlider_V_High.Height);

					limV.UppValue = Math.Max(255 - 2 * (picSlider_V_High.Top + picSlider_V_High.Height - boxV.Top), limV.LowValue);
				} else {
					// The low handle stays at or below the high handle's bottom; its top edge
					// gives LowValue = 255 − 2·offset, clamped to 0…UppValue, so a top at
					// boxV.Top+128 gives −1 and then 0.
					newTop = Math.Min(Math.Max(newTop, boxHS.Top), boxHS.Top + boxHS.Height);
					((PictureBox)sender).Top = Math.Max(newTop, picSlider_V_High.Top + picSlider_V_High.Height);

					limV.LowValue = Math.Max(Math.Min(255 - 2 * (picSlider_V_Low.Top - boxV.Top), limV.UppValue), 0);
				}
			}
		}

		//-----------------------------------------------------
		// picSlider_V_MouseUp
		// picSlider_V_MouseUp
		//   vスライダーマウスアップ
		// 引き数
		//   sender	'システム
		//   e				'システム
		// 戻り値
		//   なし
		//-----------------------------------------------------
		private void picSlider_V_MouseUp(object sender, MouseEventArgs e) {
			// マウスの左ボタンが押されていない場合
			if (!SharedClass.verifyMouseButtons(e, MouseButtons.Left)) {
				return;
			}
			HandleMove = false;
		}

		//-----------------------------------------------------
		// picSlider_S_MouseDown
		// picSlider_S_MouseDown
		//   sスライダーマウスダウン
		// 引き数
		//   sender	'システム
		//   e				'システム
		// 戻り値
		//   なし
		//-----------------------------------------------------
		private void picSlider_S_MouseDown(object sender, MouseEventArgs e) {
			// マウスの左ボタンが押されていない場合
			if (!SharedClass.verifyMouseButtons(e, MouseButtons.Left)) {
				return;
			}
			HandleMove = true;
			HandleOrigin = e.Y;
		}

		//-----------------------------------------------------
		// picSlider_S_MouseMove
		// picSlider_S_MouseMove
		//   sスライダーマウスムーブ
		// 引き数
		//   sender	'システム
		//   e				'システム
		// 戻り値
		//   なし
		//-----------------------------------------------------
		private void picSlider_S_MouseMove(object sender, MouseEventArgs e) {
			if (HandleMove) {
				int newTop = ((PictureBox)sender).Top;

				newTop = newTop + e.Y - HandleOrigin;

				// Same scheme as the V handles, measured against boxHS: the high handle's bottom
				// sets UppValue, the low handle's top sets LowValue, and the two cannot cross.
				if (((PictureBox)sender).Tag.ToString() == "HIGH") {
					newTop = Math.Min(Math.Max(newTop, boxHS.Top - picSlider_S_High.Height), boxHS.Top + boxHS.Height - picSlider_S_High.Height);
					((PictureBox)sender).Top = Math.Min(newTop, picSlider_S_Low.Top - picSlider_S_High.Height);

					limS.UppValue = Math.Max(255 - 2 * (picSlider_S_High.Top + picSlider_S_High.Height - boxHS.Top), limS.LowValue);
				} else {
					newTop = Math.Min(Math.Max(newTop, boxHS.Top), boxHS.Top + boxHS.Height);
					((PictureBox)sender).Top = Math.Max(newTop, picSlider_S_High.Top + picSlider_S_High.Height);

					limS.LowValue = Math.Max(Math.Min(255 - 2 * (picSlider_S_Low.Top - boxHS.Top), limS.UppValue), 0);
				}
			}
		}

		//-----------------------------------------------------
		// picSlider_S_MouseUp
		// picSlider_S_MouseUp
		//   sスライダーマウスアップ
		// 引き数
		//   sender	'システム
		//   e				'システム
		// 戻り値
		//   なし
		//-----------------------------------------------------
		private void picSlider_S_MouseUp(object sender, MouseEventArgs e) {
			// マウスの左ボタンが押されていない場合
			if (!SharedClass.verifyMouseButtons(e, MouseButtons.Left)) {
				return;
			}
			HandleMove = false;
		}

		// HSV----->RGB 変換
		private Color HSV2RGB(double iH, double iS, double iV) {
			// S is scaled to 0–1 while V stays 0–255, so p, q and t come out directly in 0–255.
			// Example h 90, s 255, v 200: sector 1, fraction 0.5, p 0, q 100, t 100, giving R 100,
			// G 200, B 0.
			iS = iS / 255;

			Int32 Hi = (Int32)(iH / 60);
			double Hf = iH / 60 - Hi;

			Int32 p, q, t;
			p = (Int32)(iV * (1 - iS));
			q = (Int32)(iV * (1 - Hf * iS));
			t = (Int32)(iV * (1 - (1 - Hf) * iS));

			Int32 iR = 0;
			Int32 iG = 0;
			Int32 iB = 0;

			switch (Hi) {
				case 0:
					iR = (Int32)iV;
					iG = t;
					iB = p;
					break;
				case 1:
					iR = q;
					iG = (Int32)iV;
					iB = p;
					break;
				case 2:
					iR = p;
					iG = (Int32)iV;
					iB = t;
					break;
				case 3:
					iR = p;
					iG = q;
					iB = (Int32)iV;
					break;
				case 4:
					iR = t;
					iG = p;
					iB = (Int32)iV;
					break;
				case 5:
					iR = (Int32)iV;
					iG = p;
					iB = q;
					break;
			}

			return Color.FromArgb(iR, iG, iB);
		}

		/// <summary>
		/// Fills boxV's 128 rows bottom-up with the average hue and saturation at brightness 2·row,
		/// using the HSV2RGB sector math inline; then draws white lines at the V limits and the
		/// sampled-level ticks from PlotV.
		/// </summary>
		private void redrawVpad() {
			Pen drawPen = new Pen(Color.White);
			double averageH = (limH_Upp.Value + limH_Low.Value) / 2;
			// The division by 255 happens on the double sum, giving saturation 0–1.
			double averageS = (limS.UppValue + limS.LowValue) / 2 / 255;
			if (limH_Upp.Value < limH_Low.Value) {
				averageH = (averageH + 180) % 360;
			}
			int Hi = (Int32)(averageH / 60);
			double Hf = averageH / 60 - Hi;
			for (int j = 0; j < 128; j++) {
				int i = j * 2;
				int p = (Int32)(i * (1 - averageS));
				int q = (Int32)(i * (1 - Hf * averageS));
				int t = (Int32)(i * (1 - (1 - Hf) * averageS));
				int iR = 0;
				int iG = 0;
				int iB = 0;
				switch (Hi) {
					case 0:
						iR = i;
						iG = t;
						iB = p;
						break;
					case 1:
						iR = q;
						iG = i;
						iB = p;
						break;
					case 2:
						iR = p;
						iG = i;
						iB = t;
						break;
					case 3:
						iR = p;
						iG = q;
						iB = i;
						break;
					case 4:
						iR = t;
						iG = p;
						iB = i;
						break;
					case 5:
						iR = i;
						iG = p;
						iB = q;
						break;
				}

				drawPen.Color = Color.FromArgb(iR, iG, iB);
				GxOff.DrawLine(drawPen, boxV.Left, boxV.Top + 127 - j, boxV.Left + boxV.Width, boxV.Top + 127 - j);
			}

			drawPen.Color = Color.White;

			// Limit lines use the same half-scale mapping as the handles, clamped to the last row.
			int y_limS = Math.Min(boxV.Height - 1, (int)((256 - limV.UppValue) / 2)) + boxV.Top;
			int y_limT = Math.Min(boxV.Height - 1, (int)((256 - limV.LowValue) / 2)) + boxV.Top;
			GxOff.DrawLine(drawPen, boxV.Left, y_limS, boxV.Left + boxV.Width, y_limS);
			GxOff.DrawLine(drawPen, boxV.Left, y_limT, boxV.Left + boxV.Width, y_limT);

			// Byte j holds levels 8j…8j+7 with level 8j in the top bit; the low bit is tested
			// first, so level L lands at height−(L+1). Tick gray darkens by 10 per byte.
			for (int j = 0; j < 16; j++) {
				int c = PlotV[j];
				drawPen.Color = Color.FromArgb(255 - j * 10, 255 - j * 10, 255 - j * 10);
				for (int i = 0; i < 8; i++) {
					if ((c & 0x01) != 0) {
						GxOff.DrawLine(drawPen, boxV.Left + boxV.Width / 2 - 1, boxV.Top + boxV.Height - (j * 8 + (8 - i)), boxV.Left + boxV.Width / 2 + 1, boxV.Top + boxV.Height - (j * 8 + (8 - i)));
					}
					c >>= 1;
				}
			}

			drawPen.Dispose();
		}

		/// <summary>
		/// Builds the color pad in GxOff: the boxHS image scaled into the pad, dashed limit lines,
		/// a 2-pixel solid range outline, the sampled points from PlotHS, then the PaintColorPad
		/// event and the V strip. Any exception drops the rest of the pass.
		/// </summary>
		private void ColorExtractControl_Paint() {
			try {
				Pen drawPen = new Pen(Color.Azure);
				GxOff.DrawImage(boxHS.Image, new Rectangle(boxHS.Left, boxHS.Top, boxHS.Width, boxHS.Height), new Rectangle(0, 0, boxHS.Image.Width, boxHS.Image.Height), GraphicsUnit.Pixel);
				drawPen.DashStyle = System.Drawing.Drawing2D.DashStyle.Dash;
				// Edges come from the handle positions, not the values: handle center for hue,
				// high handle bottom and low handle top for S, each clamped inside the pad.
				int x_limH = Math.Min(boxHS.Width - 1, Math.Max(0, picSlider_H_High.Left - boxHS.Left + 7)) + boxHS.Left;
				int x_limT = Math.Min(boxHS.Width - 1, Math.Max(0, picSlider_H_Low.Left - boxHS.Left + 7)) + boxHS.Left;
				int y_limS = Math.Min(boxHS.Height - 1, Math.Max(0, picSlider_S_High.Top - boxHS.Top + picSlider_S_High.Height)) + boxHS.Top;
				int y_limT = Math.Min(boxHS.Height - 1, Math.Max(0, picSlider_S_Low.Top - boxHS.Top)) + boxHS.Top;

				GxOff.DrawLine(drawPen, boxHS.Left, y_limS, boxHS.Left + boxHS.Width, y_limS);
				GxOff.DrawLine(drawPen, boxHS.Left, y_limT, boxHS.Left + boxHS.Width, y_limT);
				GxOff.DrawLine(drawPen, x_limH, boxHS.Top, x_limH, boxHS.Height + boxHS.Top);
				GxOff.DrawLine(drawPen, x_limT, boxHS.Top, x_limT, boxHS.Height + boxHS.Top);

				drawPen.DashStyle = System.Drawing.Drawing2D.DashStyle.Solid;
				drawPen.Width = 2.0f;
				GxOff.DrawLine(drawPen, x_limH, y_limS, x_limH, y_limT);
				GxOff.DrawLine(drawPen, x_limT, y_limS, x_limT, y_limT);

				// Low handle left of high gives one box; otherwise the range wraps and is drawn as
				// two pieces running to the pad edges.
				if (picSlider_H_Low.Left < picSlider_H_High.Left) {
					GxOff.DrawLine(drawPen, x_limH, y_limS, x_limT, y_limS);
					GxOff.DrawLine(drawPen, x_limH, y_limT, x_limT, y_limT);
				} else {
					GxOff.DrawLine(drawPen, boxHS.Left, y_limS, x_limH, y_limS);
					GxOff.DrawLine(drawPen, boxHS.Left, y_limT, x_limH, y_limT);
					GxOff.DrawLine(drawPen, x_limT, y_limS, boxHS.Width + boxHS.Left, y_limS);
					GxOff.DrawLine(drawPen, x_limT, y_limT, boxHS.Width + boxHS.Left, y_limT);
				}

				drawPen.Color = Color.White;
				// Row j is saturation level j, drawn from the bottom up in gray 2j; bit k of byte
				// i is hue column 8i+k, top bit first as MakePlotPoint packed it.
				for (int j = 0; j < 128; j++) {
					drawPen.Color = Color.FromArgb(j * 2, j * 2, j * 2);
					for (int i = 0; i < 23; i++) {
						byte pat = PlotHS[j, i];

						for (int k = 0; k < 8; k++) {
							if ((pat & 0x80) != 0) {
								GxOff.DrawLine(drawPen, i * 8 + k + boxHS.Left, boxHS.Height - j + boxHS.Top, i * 8 + k + 1 + boxHS.Left, boxHS.Height - j + 1 + boxHS.Top);
							}
							pat <<= 1;
						}
					}
				}

				drawPen.Dispose();

				// Subscribers draw onto the same offscreen surface and get the pad rectangle,
				// before the V strip is added.
				OnPaintColorPad(null, new PaintEventArgs(GxOff, new Rectangle(boxHS.Left, boxHS.Top, boxHS.Width, boxHS.Height)));

				redrawVpad();
			} catch {
			}
		}

		/// <summary>
		/// Without a FZ_FormBase parent everything is editable; otherwise all six data idents must
		/// pass FZInterface.IsEditableParameter.
		/// </summary>
		bool IsEditableParam() {
			FZ_FormBase.FZ_FormBase parent = this.ParentForm as FZ_FormBase.FZ_FormBase;
			if (parent == null) {
				return true;
			}

			bool editable = true;
			editable &= FZInterface.IsEditableParameter(parent, this.DataType, this.limH_Upp.DataIdent);
			editable &= FZInterface.IsEditableParameter(parent, this.DataType, this.limH_Low.DataIdent);
			editable &= FZInterface.IsEditableParameter(parent, this.DataType, this.limS.DataIdentLow) && FZInterface.IsEditableParameter(parent, this.DataType, this.limS.DataIdentUpp);
			editable &= FZInterface.IsEditableParameter(parent, this.DataType, this.limV.DataIdentLow) && FZInterface.IsEditableParameter(parent, this.DataType, this.limV.DataIdentUpp);

			return editable;
		}

		/// <summary>
		/// A drag starts only on a left press, when all limits are editable, the control is visible
		/// and no sampling pass is running; start and end begin at the same image point.
		/// </summary>
		private void ImageWindowMouseDown(object sender, MouseEventArgs me) {
			// マウスの左ボタンが押されていない場合
			if (!SharedClass.verifyMouseButtons(me, MouseButtons.Left)) {
				return;
			}
			// パラメタによって編集可能か否か
			if (!IsEditableParam()) {
				return;
			}
			if (Visible && !busy) {
				start = ImageWindow.GetLawPoint(me.X, me.Y);
				end = ImageWindow.GetLawPoint(me.X, me.Y);
				dragFlag = true;
			}
		}

		/// <summary>
		/// Each move refreshes the image window, whose DisplayUpdate calls RefreshImageWindow to
		/// draw the current rectangle.
		/// </summary>
		private void ImageWindowMouseMove(object sender, MouseEventArgs me) {
			if (dragFlag) {
				end = ImageWindow.GetLawPoint(me.X, me.Y);
				this.img_window.Refresh();
			}
		}

		private void ImageWindowMouseUp(object sender, MouseEventArgs me) {
			// マウスの左ボタンが押されていない場合
			if (!SharedClass.verifyMouseButtons(me, MouseButtons.Left)) {
				return;
			}
			if (dragFlag) {
				dragFlag = false;

				// 特徴量の取得が終わっていない場合はリターンする
				if (busy) {
					Refresh();
					this.img_window.Refresh();
					return;
				}

				// busy is set before any work, so a press arriving during the pass, e.g. through
				// Application.DoEvents in MakePlotPoint, is refused by ImageWindowMouseDown.
				busy = true;

				try {
					end = ImageWindow.GetLawPoint(me.X, me.Y);
					// Negative coordinates are raised to 0 and the corners swapped per axis, so a
					// drag in any direction gives start ≤ end; MakePlotPoint relies on this to
					// loop at least once.
					end.X = Math.Max(end.X, 0);
					end.Y = Math.Max(end.Y, 0);
					start.X = Math.Max(start.X, 0);
					start.Y = Math.Max(start.Y, 0);
					int c;
					if (start.X > end.X) {
						c = end.X;
						end.X = start.X;
						start.X = c;
					}
					if (start.Y > end.Y) {
						c = end.Y;
						end.Y = start.Y;
						start.Y = c;
					}

					// 読み込みエリア
					int k = 0;
					// Layout: two leading constants, zeros through index 12, the rectangle at
					// indexes 13–16, zeros to 59. It is written before ColorExtracted fires, so
					// handlers can read the area through GetFigureColor.
					figureColor[k++] = 0x100F0;
					figureColor[k++] = 8;
					for (; k < 13; k++) {
						figureColor[k] = 0;
					}
					figureColor[k++] = start.X;
					figureColor[k++] = start.Y;
					figureColor[k++] = end.X;
					figureColor[k++] = end.Y;
					for (; k < 60; k++) {
						figureColor[k] = 0;
					}

					// throughDisp is turned off while handlers run and pixels are sampled, then
					// restored to its earlier value.
					bool _disp = img_window.throughDisp;
					img_window.throughDisp = false;
					OnColorExtracted(new EventArgs());
					MakePlotPoint();
					img_window.throughDisp = _disp;
					Refresh();
					this.img_window.Refresh();
				} catch {
				}

				GC.Collect();
				// busy is reset only when this drag's pass ends, so a press or release on the
				// image while it runs leaves the sampling area alone.
				busy = false;
			}

		}

		/// <summary>
		/// Samples the dragged rectangle on a grid of about 30 by 30 points, marks each pixel's
		/// H/2, S/2 and V/2 in scratch tables, tracks the min and max of H, S and V, optionally
		/// derives new limits, and packs the marks into PlotHS and PlotV.
		/// </summary>
		private void MakePlotPoint() {
			int c;
			int _max_S = -1;
			int _min_S = 9999;
			int _max_H = -1;
			int _min_H = 9999;
			int _max_V = -1;
			int _min_V = 9999;

            // The step is a thirtieth of the side, at least 1: a 300-pixel-wide area steps by 10
            // and samples 30 columns; a 20-pixel one steps by 1.
            int w = Math.Max((end.X - start.X + 1) / 30, 1);
            int h = Math.Max((end.Y - start.Y + 1) / 30, 1);

			// Only columns 0–179 are cleared; nothing writes past 179 because hue is at most 359.
			for (int j = 0; j < 128; j++) {
				for (int i = 0; i < 180; i++) {
					t_hs[j, i] = 0;
				}
				t_v[j] = 0;
			}
            // Per-column hue marks, fresh on each call.
            byte[] t_h = new byte[185];

			for (int yy = start.Y; yy <= end.Y; yy += h) {
				for (int xx = start.X; xx <= end.X; xx += w) {
					// The point goes to SetData packed as x·65536+y, and the pixel value comes
					// back from GetData(0).
					SetData(xx * 65536 + yy);
					c = GetData(0);
					int hh, ss, vv;
					if (color_mode == ColorMode.RGB) {
						RGB2HSV(Color.FromArgb(c), out hh, out ss, out vv);
					} else {
						hh = (c / 65536) & 65535;
						ss = (c / 256) & 255;
						vv = c & 255;
					}
					t_hs[ss / 2, hh / 2] = 1;
					t_v[vv / 2] = 1;
					t_h[hh / 2] = 1;

					// 特徴量取得(色相ビットパターン)
					if (_max_H < hh) {
						_max_H = hh;
					}
					if (_min_H > hh) {
						_min_H = hh;
					}
					if (_max_S < ss) {
						_max_S = ss;
					}
					if (_min_S > ss) {
						_min_S = ss;
					}
					if (_max_V < vv) {
						_max_V = vv;
					}
					if (_min_V > vv) {
						_min_V = vv;
					}
                    // Pumps window messages on every sample, so paints and mouse events can run in
                    // the middle of the pass.
                    Application.DoEvents();
				}
			}

			// 特徴量から抽出するレンジを設定する
			int length_max = -1;
			int length = 0;
			int hue_max = 0;
			// Finds the longest run of hue columns with no sample; hue_max is the run's last
			// column and length_max its length, with the earliest run winning ties.
			for (int j = 0; j < 180; j++) {
				if (t_h[j] == 0) {
					length++;
					if (length > length_max) {
						length_max = length;
						hue_max = j;
					}
				} else {
					length = 0;
				}
			}

			if (autosetting) {
				// If the gap starts at column 0, or just after the highest sampled hue's column,
				// the range is min−3…max+3: hues 100 and 120 leave the gap 61–179, and 60·2 equals
				// 120, giving 97…123. Otherwise the range wraps around the gap: hues 350 and 10
				// leave the gap 6–174, giving upper 13 and lower 345.
				int _low = Math.Max(_min_H - 3, 0);
				int _upp = Math.Min(_max_H + 3, 359);
				// 色相のレンジ設定
				if ((hue_max - length_max < 0) || ((hue_max - length_max) * 2 == _max_H)) {
					// 範囲が底辺で切れる場合は余裕を持って指定する
					H_Low = _low;
					H_Upp = _upp;
				} else {
					H_Upp = hue_max * 2 - length_max * 2 + 3;
					H_Low = hue_max * 2 - 3;
				}

				// S and V get 3 of margin, then each bound is moved to an odd value: a minimum of
				// 40 becomes 37 and 41 becomes 37; a maximum of 200 becomes 203 and 201 becomes
				// 205. The results are clamped to 0–255.
				_min_S -= 3;
				_max_S += 3;
				_min_V -= 3;
				_max_V += 3;

				// 彩度
				// ceilを使わずに同等の事を...
				S_Low = Math.Max(_min_S - (1 - _min_S % 2), 0);
				S_Upp = Math.Min(_max_S + (1 - _max_S % 2), 255);

				//明度
				V_Low = Math.Max(_min_V - (1 - _min_V % 2), 0);
				V_Upp = Math.Min(_max_V + (1 - _max_V % 2), 255);
			}

			// パターンの作成
			for (int i = 0; i < 128; i++) {
				// Each row packs 8 hue marks per byte, first column in the top bit; j reaches 176,
				// so reads run to column 183 of t_hs.
				for (int j = 0; j < 180; j += 8) {
					byte chr = 0;
					for (int k = 0; k < 8; k++) {
						chr <<= 1;
						chr += t_hs[i, j + k];
					}
					PlotHS[i, j / 8] = chr;
				}
				// Every PlotV byte is shifted exactly 8 times per call, so its old bits are pushed
				// out and no clearing is needed; level 8n ends in the top bit of byte n.
				PlotV[i / 8] <<= 1;
				PlotV[i / 8] += t_v[i];
			}
		}

		/// <summary>
		/// Draws the rubber-band rectangle only while dragging; the image window calls this on each
		/// DisplayUpdate.
		/// </summary>
		private void RefreshImageWindow(object sender, EventArgs e) {
			if (dragFlag) {
				img_window.DrawRectangle(start.X, start.Y, end.X, end.Y);
			}
		}

		/// <summary>
		/// Hue in whole degrees 0–359 from whichever channel is largest, saturation scaled to
		/// 0–255, value equal to the largest channel. Example 255,128,0: red is largest, hue
		/// 60·128/255 in integer division is 30, saturation 255, value 255. Grays get hue 0 and
		/// black gets saturation 0.
		/// </summary>
		private static void RGB2HSV(Color c, out int hh, out int ss, out int vv) {
			double h;
			int s;
			int max;
			int min;
			int r = c.R;
			int g = c.G;
			int b = c.B;

			if (r >= b) {
				if (r >= g) {
					max = r;
					if (g >= b) {
						min = b;
					} else {
						min = g;
					}
					if (max > min) {
						// The product and division are integer, so the fraction is dropped before
						// the double is stored; a negative result, when blue exceeds green, is
						// wrapped by the +360 below.
						h = 60 * (g - b) / (max - min);
					} else {
						h = 0;
					}
				} else {
					max = g;
					min = b;
					if (max > min) {
						h = 60 * (b - r) / (max - min) + 120;
					} else {
						h = 0;
					}
				}
			} else {
				if (g >= b) {
					max = g;
					min = r;
					if (max > min) {
						h = 60 * (b - r) / (max - min) + 120;
					} else {
						h = 0;
					}
				} else {
					max = b;
					if (r >= g) {
						min = g;
					} else {
						min = r;
					}
					if (max > min) {
						h = 60 * (r - g) / (max - min) + 240;
					} else {
						h = 0;
					}
				}
			}
			int h2 = (int)(h + 0.5);
			h2 = (h2 + 360) % 360;
			if (max > 0) {
				s = (int)((double)(max - min) * 255 / (double)max);
			} else {
				s = 0;
			}

			int v = max;
			hh = h2;
			ss = s;
			vv = v;
		}

		/// <summary>
		/// Every resize snaps the control back to 300 by 280.
		/// </summary>
		protected override void OnResize(EventArgs e) {
			base.OnResize(e);
			this.Width = 300;
			this.Height = 280;
		}

		/// <summary>
		/// Paints into the offscreen surface after copying the parent's background, then swaps to
		/// the screen; out-of-memory goes to the shared handler, and other exceptions from the base
		/// calls propagate.
		/// </summary>
		protected override void OnPaint(PaintEventArgs e) {
			try {
				base.OnPaint(e);
				GetBackgroundImageFromParent();
				ColorExtractControl_Paint();
				SwapBuffers(e.Graphics);
			} catch (OutOfMemoryException ex) {
				SharedClass.ExceptionOutOfMemory(ex);
			}
		}

		/// <summary>
		/// Hands RefreshWindow to the child boxes and loads the H/S/V label texts from the
		/// FZ_CustomControl text data. It then hides boxHS and boxV, so their areas show only what
		/// the paint pass draws from GxOff.
		/// </summary>
		protected override void ParentForm_Load(object sender, EventArgs e) {
			limH_Low.RefreshWindow = RefreshWindow;
			limH_Upp.RefreshWindow = RefreshWindow;
			limS.RefreshWindow = RefreshWindow;
			limV.RefreshWindow = RefreshWindow;

			IntPtr textData = FZ_FormBase.FZ_FormBase.OpenTextData("FZ_CustomControl", 0);
			lblH.Text = FZ_FormBase.FZ_FormBase.GetText(textData, "COLEXT_H");
			lblS.Text = FZ_FormBase.FZ_FormBase.GetText(textData, "COLEXT_S");
			lblV.Text = FZ_FormBase.FZ_FormBase.GetText(textData, "COLEXT_V");
			FZ_FormBase.FZ_FormBase.CloseTextData(textData);

			base.ParentForm_Load(sender, e);
			boxHS.Visible = false;
			boxV.Visible = false;
		}

		/// <summary>
		/// Each box's DrawUpdate moves the handles to its value and repaints.
		/// </summary>
		private void OnDrawUpdate(object sender, EventArgs e) {
			UpdateHandlePosition();
		}

		#region 各値の編集可不可によるスライダーの有効無効
		private void limH_Low_EnabledChanged(object sender, EventArgs e) {
			picSlider_H_Low.Enabled = limH_Low.Enabled;
		}

		private void limH_Upp_EnabledChanged(object sender, EventArgs e) {
			picSlider_H_High.Enabled = limH_Upp.Enabled;
		}

		private void limS_Low_EnabledChanged(object sender, EventArgs e) {
			picSlider_S_Low.Enabled = limS.LowBox.Enabled;
		}

		private void limS_Upp_EnabledChanged(object sender, EventArgs e) {
			picSlider_S_High.Enabled = limS.UppBox.Enabled;
		}

		private void limV_Low_EnabledChanged(object sender, EventArgs e) {
			picSlider_V_Low.Enabled = limV.LowBox.Enabled;
		}

		private void limV_Upp_EnabledChanged(object sender, EventArgs e) {
			picSlider_V_High.Enabled = limV.UppBox.Enabled;
		}
		#endregion

	}
}
