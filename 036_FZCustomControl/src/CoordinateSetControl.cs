/*
 * Shows two pairs of radio buttons: one picks the output-coordinate scroll mode and the other
 * turns calibration off or on. Each choice is kept in an int field. CoordinateData packs both
 * choices into one number, with scroll mode in bit 0 and calibration in bit 1. A click first
 * updates the fields through the group handlers, then OnValueChanged passes the packed value to
 * SetData and raises ValueChanged. Captions are replaced from text data when the parent form
 * loads.
 */
using FZ_FormBase;
using System;
using System.ComponentModel;
using System.Drawing;
using System.Windows.Forms;

namespace FZ_CustomControl
{
	public class CoordinateSetControl : ControlBase
	{
		private IContainer components;

		private GroupPanel grpScroll;
		private GroupPanel grpCalib;
		private RadioButtonEx rdoScroll1;
		private RadioButtonEx rdoScroll0;
		private RadioButtonEx rdoCalib1;
		private RadioButtonEx rdoCalib0;
		/// <summary>
		/// Raised after a button change once both fields are current. It is not raised while
		/// StopChangeEvent is set.
		/// </summary>
		public EventHandler ValueChanged;
		private int scroll_mode;
		private int calib_mode;

		protected override void Dispose(bool disposing)
		{
			if (disposing && components != null) {
				components.Dispose();
			}

			base.Dispose(disposing);
		}

		private void InitializeComponent()
		{
			this.grpCalib = new GroupPanel();
			this.rdoCalib1 = new RadioButtonEx();
			this.rdoCalib0 = new RadioButtonEx();
			this.grpScroll = new GroupPanel();
			this.rdoScroll1 = new RadioButtonEx();
			this.rdoScroll0 = new RadioButtonEx();
			this.grpCalib.SuspendLayout();
			this.grpScroll.SuspendLayout();
			base.SuspendLayout();

			this.grpCalib.Anchor = AnchorStyles.Top | AnchorStyles.Left | AnchorStyles.Right;
			this.grpCalib.Controls.Add(this.rdoCalib1);
			this.grpCalib.Controls.Add(this.rdoCalib0);
			this.grpCalib.FrameColor = Color.RoyalBlue;
			this.grpCalib.FrameWidth = 2;
			this.grpCalib.Location = new System.Drawing.Point(0, 75);
			this.grpCalib.Name = "grpCalib";
			this.grpCalib.Size = new System.Drawing.Size(281, 70);
			this.grpCalib.TextIdent = "";
			this.grpCalib.TitleColor = Color.Black;
			this.grpCalib.TitleFont = new System.Drawing.Font("ＭＳ ゴシック", 10f, FontStyle.Regular);
			this.grpCalib.TitleText = "Calibration";
			this.grpCalib.TransparentBackground = false;

			this.rdoCalib1.Anchor = (AnchorStyles.Top | AnchorStyles.Right);
			this.rdoCalib1.Checked = true;
			this.rdoCalib1.DataIdent = "";
			this.rdoCalib1.DataType = DATATYPE.None;
			this.rdoCalib1.Font = new System.Drawing.Font("ＭＳ ゴシック", 10f, FontStyle.Regular);
			this.rdoCalib1.Location = new System.Drawing.Point(137, 37);
			this.rdoCalib1.Name = "rdoCalib1";
			this.rdoCalib1.RefreshWindow = null;
			this.rdoCalib1.Size = new System.Drawing.Size(140, 21);
			this.rdoCalib1.TabIndex = 1;
			this.rdoCalib1.Text = "ON";
			this.rdoCalib1.TextIdent = "";
			this.rdoCalib1.TransparentBackground = true;
			this.rdoCalib1.UnitNo = -1;
			this.rdoCalib1.Value = 1;
			this.rdoCalib1.CheckedChanged += new System.EventHandler(this.rdoCalib0_CheckedChanged);

			this.rdoCalib0.Checked = true;
			this.rdoCalib0.DataIdent = "";
			this.rdoCalib0.DataType = DATATYPE.None;
			this.rdoCalib0.Font = new System.Drawing.Font("ＭＳ ゴシック", 10f, FontStyle.Regular);
			this.rdoCalib0.Location = new System.Drawing.Point(14, 37);
			this.rdoCalib0.Name = "rdoCalib0";
			this.rdoCalib0.RefreshWindow = null;
			this.rdoCalib0.Size = new System.Drawing.Size(140, 21);
			this.rdoCalib0.TabIndex = 0;
			this.rdoCalib0.Text = "OFF";
			this.rdoCalib0.TextIdent = "";
			this.rdoCalib0.TransparentBackground = true;
			this.rdoCalib0.UnitNo = -1;
			this.rdoCalib0.Value = 0;
			this.rdoCalib0.CheckedChanged += new System.EventHandler(this.rdoCalib0_CheckedChanged);

			this.grpScroll.Anchor = (AnchorStyles.Top | AnchorStyles.Left | AnchorStyles.Right);
			this.grpScroll.Controls.Add(this.rdoScroll1);
			this.grpScroll.Controls.Add(this.rdoScroll0);
			this.grpScroll.FrameColor = Color.RoyalBlue;
			this.grpScroll.FrameWidth = 2;
			this.grpScroll.Location = new System.Drawing.Point(0, 0);
			this.grpScroll.Name = "grpScroll";
			this.grpScroll.Size = new System.Drawing.Size(281, 70);
			this.grpScroll.TextIdent = "";
			this.grpScroll.TitleColor = Color.Black;
			this.grpScroll.TitleFont = new System.Drawing.Font("ＭＳ ゴシック", 10f, FontStyle.Regular);
			this.grpScroll.TitleText = "Output coordinates";
			this.grpScroll.TransparentBackground = false;

			this.rdoScroll1.Anchor = (AnchorStyles.Top | AnchorStyles.Right);
			this.rdoScroll1.Checked = true;
			this.rdoScroll1.DataIdent = "";
			this.rdoScroll1.DataType = DATATYPE.None;
			this.rdoScroll1.Font = new System.Drawing.Font("ＭＳ ゴシック", 10f, FontStyle.Regular);
			this.rdoScroll1.Location = new System.Drawing.Point(137, 32);
			this.rdoScroll1.Name = "rdoScroll1";
			this.rdoScroll1.RefreshWindow = null;
			this.rdoScroll1.Size = new System.Drawing.Size(140, 21);
			this.rdoScroll1.TabIndex = 1;
			this.rdoScroll1.Text = "Before scroll";
			this.rdoScroll1.TextIdent = "";
			this.rdoScroll1.TransparentBackground = true;
			this.rdoScroll1.UnitNo = -1;
			this.rdoScroll1.Value = 1;
			this.rdoScroll1.CheckedChanged += new System.EventHandler(this.rdoScroll1_CheckedChanged);

			this.rdoScroll0.Checked = true;
			this.rdoScroll0.DataIdent = "";
			this.rdoScroll0.DataType = DATATYPE.None;
			this.rdoScroll0.Font = new System.Drawing.Font("ＭＳ ゴシック", 10f, FontStyle.Regular);
			this.rdoScroll0.Location = new System.Drawing.Point(14, 32);
			this.rdoScroll0.Name = "rdoScroll0";
			this.rdoScroll0.RefreshWindow = null;
			this.rdoScroll0.Size = new System.Drawing.Size(124, 21);
			this.rdoScroll0.TabIndex = 0;
			this.rdoScroll0.Text = "After scroll";
			this.rdoScroll0.TextIdent = "";
			this.rdoScroll0.TransparentBackground = true;
			this.rdoScroll0.UnitNo = -1;
			this.rdoScroll0.Value = 0;
			this.rdoScroll0.CheckedChanged += new System.EventHandler(this.rdoScroll1_CheckedChanged);

			base.Controls.Add(this.grpCalib);
			base.Controls.Add(this.grpScroll);
			base.Size = new System.Drawing.Size(281, 149);
			base.TransparentBackground = true;
			this.grpCalib.ResumeLayout(false);
			this.grpScroll.ResumeLayout(false);
			base.ResumeLayout(false);
		}

		public CoordinateSetControl()
		{
			InitializeComponent();
			// These are added after InitializeComponent, so on each CheckedChanged they run after
			// the field-updating handlers. OnValueChanged therefore reads fields that are already
			// current.
			rdoScroll0.CheckedChanged += OnValueChanged;
			rdoScroll1.CheckedChanged += OnValueChanged;
			rdoCalib0.CheckedChanged += OnValueChanged;
			rdoCalib1.CheckedChanged += OnValueChanged;
			// Places the calibration group just below the 70-pixel-tall scroll group, replacing
			// the designer's 75.
			grpCalib.Top = 76;
		}

		public bool ScrollModeSupport
		{
			get { return grpScroll.Visible; }
			set
			{
				grpScroll.Visible = value;
				// Hiding the scroll group moves the calibration group up to the top, so no empty
				// gap is left above it.
				if (value) grpCalib.Top = 76;
				else grpCalib.Top = 00;
			}
		}
		public bool CalibrationModeSupport

		{
			get { return grpCalib.Visible; }
			set
			{
				grpCalib.Visible = value;
				// The position depends only on the scroll group's visibility, matching the rule in
				// ScrollModeSupport.
				if (grpScroll.Visible) grpCalib.Top = 76;
				else grpCalib.Top = 00;
			}
		}

		public int CoordinateData
		{
			// Example: scroll 1 with calibration 1 gives 1 + 1*2 = 3.
			get { return scroll_mode + calib_mode * 2; }
			set
			{
				// Values outside 0..3 are ignored. The radio buttons are updated to match the
				// fields.
				if (value < 0 || value > 3) return;
				// Example: 2 gives scroll 2 % 2 = 0 and calibration 2 / 2 = 1, and the getter
				// returns 0 + 1*2 = 2.
				scroll_mode = value % 2;
				calib_mode = value / 2;
				if (scroll_mode == 1) rdoScroll1.Checked = true;
				else rdoScroll0.Checked = true;
				if (calib_mode == 1) rdoCalib1.Checked = true;
				else rdoCalib0.Checked = true;
			}
		}

		public int ScrollMode
		{
			get { return scroll_mode; }
			set
			{
				if (value < 0 || value > 1) return;
				scroll_mode = value;
				// Checking the button raises CheckedChanged, so the handler recomputes scroll_mode
				// from the buttons and OnValueChanged may raise ValueChanged.
				if (scroll_mode == 1) rdoScroll1.Checked = true;
				else if (scroll_mode == 0) rdoScroll0.Checked = true;
			}
		}
		public int CalibrationMode
		{
			get { return calib_mode; }
			set
			{
				if (value < 0 || value > 1) return;
				calib_mode = value;
				if (calib_mode == 1) rdoCalib1.Checked = true;
				else if (calib_mode == 0) rdoCalib0.Checked = true;
			}
		}

		public string DataIdentPositionMode
		{
			// Both scroll buttons are given the same identifier by the setter, so reading the
			// first one is enough.
			get { return (rdoScroll0.DataIdent); }
			set
			{
				rdoScroll0.DataIdent = value;
				rdoScroll1.DataIdent = value;
			}
		}

		public string DataIdentCalibrationMode
		{
			get { return (rdoCalib0.DataIdent); }
			set
			{
				rdoCalib1.DataIdent = value;
				rdoCalib0.DataIdent = value;
			}
		}

		public DATATYPE DataType
		{
			// Read from one button only, because the setter gives all four buttons the same value.
			get { return (rdoCalib0.DataType); }
			set
			{
				rdoCalib0.DataType = value;
				rdoCalib1.DataType = value;
				rdoScroll0.DataType = value;
				rdoScroll1.DataType = value;
			}
		}

		public int UnitNo
		{
			get { return (rdoCalib0.UnitNo); }
			set
			{
				rdoCalib0.UnitNo = value;
				rdoCalib1.UnitNo = value;
				rdoScroll0.UnitNo = value;
				rdoScroll1.UnitNo = value;
			}
		}

		[DefaultValue(false)]
		public bool ZeroPaddingIgnored
		{
			get { return base.ZeroPaddingIgnored; }
			set
			{
				// Passed to the base and to every button so that they all agree.
				base.ZeroPaddingIgnored = value;
				rdoCalib0.ZeroPaddingIgnored = value;
				rdoCalib1.ZeroPaddingIgnored = value;
				rdoScroll0.ZeroPaddingIgnored = value;
				rdoScroll1.ZeroPaddingIgnored = value;
			}
		}

		private void rdoScroll1_CheckedChanged(object sender, EventArgs e)
		{
			// Both scroll buttons share this handler. The mode follows whichever button is
			// checked, so the result is the same whichever button raised the event.
			scroll_mode = 0;
			if (rdoScroll1.Checked) scroll_mode = 1;
		}

		private void rdoCalib0_CheckedChanged(object sender, EventArgs e)
		{
			calib_mode = 0;
			if (rdoCalib1.Checked) calib_mode = 1;
		}

		private void OnValueChanged(object sender, EventArgs e)
		{
			if (StopChangeEvent) return;	// 外部処理による値の変更はイベント通知しない
			SetData(CoordinateData);	// 自身の値の変化を Control オブジェクトに反映
			if (ValueChanged != null) ValueChanged(this, e);
		}


		protected override void OnPaint(PaintEventArgs e)
		{
			// An OutOfMemoryException during painting is passed to
			// SharedClass.ExceptionOutOfMemory instead of leaving the paint handler.
			try
			{
				base.OnPaint(e);
				this.GetBackgroundImageFromParent();   //親ウインドウから呼び出し座標に相当する部分を切り取って自分のウィンドウの背景に張り付ける。
				SwapBuffers(e.Graphics);
			}
			catch(OutOfMemoryException e1) { SharedClass.ExceptionOutOfMemory(e1); }
		}

		protected override void ParentForm_Load(object sender, EventArgs e)
		{
			// Each caption is looked up by key in the opened text data, and the handle is closed
			// once all six are read.
			IntPtr TID = FZ_FormBase.FZ_FormBase.OpenTextData("FZ_CustomControl", 0);
			grpCalib.TitleText  = FZ_FormBase.FZ_FormBase.GetText(TID, "COOR_CALIB");
			grpScroll.TitleText = FZ_FormBase.FZ_FormBase.GetText(TID, "COOR_SCROLL");
			rdoScroll0.Text     = FZ_FormBase.FZ_FormBase.GetText(TID, "COOR_SCROLL_ON");
			rdoScroll1.Text     = FZ_FormBase.FZ_FormBase.GetText(TID, "COOR_SCROLL_OFF");
			rdoCalib1.Text      = FZ_FormBase.FZ_FormBase.GetText(TID, "ON");
			rdoCalib0.Text      = FZ_FormBase.FZ_FormBase.GetText(TID, "OFF");
			FZ_FormBase.FZ_FormBase.CloseTextData(TID);
			// With a transparent background, the control's colour is cleared and both groups copy
			// it before the base load runs.
			if (TransparentBackground) this.BackColor = Color.Empty;
			grpCalib.BackColor = this.BackColor;
			grpScroll.BackColor = this.BackColor;
			base.ParentForm_Load(sender, e);
		}

	}
}
