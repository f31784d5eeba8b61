/*
 * A fixed-width WinForms color picker: a hue/saturation pad, a brightness strip, a swatch, R/G/B
 * number boxes and three "difference" boxes, plus a rectangle-drag tool on an attached
 * SetupImageWindow. Pad clicks store HSV in Hpos/Spos/Vpos, convert them with HSV2RGB and write
 * them into the R/G/B boxes. Typed or assigned R/G/B values go back through RGB2HSV, so the pad
 * markers follow. OnPaint draws both pads onto GxOff before SwapBuffers. A drag on the image
 * window fills figureColor and raises ColorExtracted; subscribers read the result through
 * GetFigureColor.
 */
using System;
using System.Collections.Generic;
using System.Windows.Forms;
using System.Drawing;
using System.Drawing.Drawing2D;


using FZ_FormBase;

namespace FZ_CustomControl
{
    public class ColorSetControl : ControlBase
    {
        /// <summary>
        /// Pixel heights for the three layouts; the constructor picks one set depending on
        /// SharedClass.verifyFusionForm, and OnResize, CompactMode and ColorRangeSupport apply
        /// them.
        /// </summary>
        private int Height_ColRangeON = 299;
        private int Height_ColRangeOFF = 215;
        private int Height_Compact = 175;
        private System.ComponentModel.IContainer components;
        private System.Windows.Forms.ImageList imageList1;
        private System.Windows.Forms.PictureBox boxV;
        private System.Windows.Forms.PictureBox boxHS;
        private FZ_CustomControl.NumericBox numR;
        private FZ_CustomControl.NumericBox numG;
        private FZ_CustomControl.NumericBox numB;
        private FZ_CustomControl.NumericBox numGR;
        private FZ_CustomControl.NumericBox numGG;
        private FZ_CustomControl.NumericBox numGB;
        private System.Windows.Forms.Label lblR;
        private System.Windows.Forms.Label lblG;
        private System.Windows.Forms.Label lblB;
        private System.Windows.Forms.Label lblGR;
        private System.Windows.Forms.Label lblGG;
        private System.Windows.Forms.Label lblGB;
        private System.Windows.Forms.Panel panel1;
        private System.Windows.Forms.Panel panel2;

        /// <summary>
        /// Current picker position: Hpos is hue 0..359, Spos and Vpos are 0..255; Vpos starts at
        /// full brightness.
        /// </summary>
        private int Hpos;
        private int Spos;
        private int Vpos = 255;
        private SetupImageWindow img_window;
        /// <summary>
        /// Drag rectangle corners, converted through img_window.GetLawPoint; ImageWindowMouseUp
        /// normalizes them so start is the top-left corner.
        /// </summary>
        private System.Drawing.Point start;
        private System.Drawing.Point end;
        /// <summary>
        /// Six values filled by ImageWindowMouseUp and copied out by GetFigureColor.
        /// </summary>
        private int[] figureColor = new int[6];
        private bool dragFlag;
        private bool compact_mode;
        /// <summary>
        /// While true, OnDrawUpdate ignores DrawUpdate from the number boxes, so a pad click can
        /// set R and G without a redraw in between.
        /// </summary>
        private bool redrawstop;
        private bool color_range_support = true;

        public ColorSetControl()
        {
            if (SharedClass.verifyFusionForm()) {
                Height_ColRangeON = 299;
                Height_ColRangeOFF = 215;
                Height_Compact = 175;
            } else {
                Height_ColRangeON = 360;
                Height_ColRangeOFF = 250;
                Height_Compact = 175;
            }

            DoubleBufferEnabled = true;
            InitializeComponent();

            // InitializeComponent lays out the non-fusion positions, so the fusion layout has to
            // be applied after it, inside one suspended layout pass.
            if (SharedClass.verifyFusionForm()) {
                this.SuspendLayout();
                this.lblR.Location = new System.Drawing.Point(40, 11);
                this.lblG.Location = new System.Drawing.Point(40, 35);
                this.lblB.Location = new System.Drawing.Point(40, 59);
                this.numR.Location = new System.Drawing.Point(115, 8);
                this.numG.Location = new System.Drawing.Point(115, 32);
                this.numB.Location = new System.Drawing.Point(115, 56);
                this.lblGR.Location = new System.Drawing.Point(0, 90);
                this.lblGG.Location = new System.Drawing.Point(0, 115);
                this.lblGB.Location = new System.Drawing.Point(0, 140);
                this.numGR.Location = new System.Drawing.Point(115, 87);
                this.numGG.Location = new System.Drawing.Point(115, 112);
                this.numGB.Location = new System.Drawing.Point(115, 137);
                this.panel1.Location = new System.Drawing.Point(14, (21));
                this.panel2.Size = new System.Drawing.Size(225, 167);
                this.Size = new System.Drawing.Size(225, 299);
                this.ResumeLayout(false);
            }

            // The picture boxes stay hidden; their areas are painted by OnPaint, and clicks there
            // reach ColorSetControl_MouseUp, which forwards them with translated coordinates.
            boxHS.Visible = false;
            boxV.Visible = false;
        }
        protected override void Dispose(bool disposing)
        {
            if (disposing && (components != null)) {
                components.Dispose();
            }
            base.Dispose(disposing);
        }
        private void InitializeComponent()
        {
            System.ComponentModel.ComponentResourceManager resources = new System.ComponentModel.ComponentResourceManager(typeof(ColorSetControl));
            this.imageList1 = new System.Windows.Forms.ImageList();
            this.boxV = new System.Windows.Forms.PictureBox();
            this.boxHS = new System.Windows.Forms.PictureBox();
            this.lblR = new System.Windows.Forms.Label();
            this.lblG = new System.Windows.Forms.Label();
            this.lblB = new System.Windows.Forms.Label();
            this.lblGR = new System.Windows.Forms.Label();
            this.lblGG = new System.Windows.Forms.Label();
            this.lblGB = new System.Windows.Forms.Label();
            this.panel1 = new System.Windows.Forms.Panel();
            this.panel2 = new System.Windows.Forms.Panel();
            this.numR = new NumericBox();
            this.numG = new NumericBox();
            this.numB = new NumericBox();
            this.numGR = new NumericBox();
            this.numGG = new NumericBox();
            this.numGB = new NumericBox();
            this.panel2.SuspendLayout();
            this.SuspendLayout();
            // 
            // imageList1
            // 
            this.imageList1.Images.Clear();
            this.imageList1.Images.Add(((System.Drawing.Image)(resources.GetObject("resource"))));
            this.imageList1.Images.Add(((System.Drawing.Image)(resources.GetObject("resource1"))));
            // 
            // boxV
            // 
            this.boxV.BackColor = System.Drawing.SystemColors.ControlDarkDark;
            this.boxV.Location = new System.Drawing.Point(200, 0);
            this.boxV.Name = "boxV";
            this.boxV.Size = new System.Drawing.Size(25, 128);
            this.boxV.MouseUp += new System.Windows.Forms.MouseEventHandler(this.boxV_MouseUp);
            // 
            // boxHS
            // 
            this.boxHS.BackColor = System.Drawing.SystemColors.ControlDarkDark;
            this.boxHS.Image = ((System.Drawing.Image)(resources.GetObject("boxHS.Image")));
            this.boxHS.Location = new System.Drawing.Point(0, 0);
            this.boxHS.Name = "boxHS";
            this.boxHS.Size = new System.Drawing.Size(180, 128);
            this.boxHS.MouseUp += new System.Windows.Forms.MouseEventHandler(this.boxHS_MouseUp);
            // 
            // lblR
            // 
            this.lblR.Font = new System.Drawing.Font("ＭＳ ゴシック", 10F, System.Drawing.FontStyle.Regular);
            this.lblR.Location = new System.Drawing.Point(19, 16);
            this.lblR.Name = "lblR";
            this.lblR.Size = new System.Drawing.Size(70, 22);
            this.lblR.Text = "R:";
            this.lblR.TextAlign = System.Drawing.ContentAlignment.TopRight;
            // 
            // lblG
            // 
            this.lblG.Font = new System.Drawing.Font("ＭＳ ゴシック", 10F, System.Drawing.FontStyle.Regular);
            this.lblG.Location = new System.Drawing.Point(19, 44);
            this.lblG.Name = "lblG";
            this.lblG.Size = new System.Drawing.Size(70, 22);
            this.lblG.Text = "G:";
            this.lblG.TextAlign = System.Drawing.ContentAlignment.TopRight;
            // 
            // lblB
            // 
            this.lblB.Font = new System.Drawing.Font("ＭＳ ゴシック", 10F, System.Drawing.FontStyle.Regular);
            this.lblB.Location = new System.Drawing.Point(19, 72);
            this.lblB.Name = "lblB";
            this.lblB.Size = new System.Drawing.Size(70, 22);
            this.lblB.Text = "B:";
            this.lblB.TextAlign = System.Drawing.ContentAlignment.TopRight;
            // 
            // lblGR
            // 
            this.lblGR.Font = new System.Drawing.Font("ＭＳ ゴシック", 10F, System.Drawing.FontStyle.Regular);
            this.lblGR.Location = new System.Drawing.Point(0, 130);
            this.lblGR.Name = "lblGR";
            this.lblGR.Size = new System.Drawing.Size(110, 22);
            this.lblGR.Text = "Difference R:";
            this.lblGR.TextAlign = System.Drawing.ContentAlignment.TopRight;
            // 
            // lblGG
            // 
            this.lblGG.Font = new System.Drawing.Font("ＭＳ ゴシック", 10F, System.Drawing.FontStyle.Regular);
            this.lblGG.Location = new System.Drawing.Point(0, 163);
            this.lblGG.Name = "lblGG";
            this.lblGG.Size = new System.Drawing.Size(110, 22);
            this.lblGG.Text = "Difference G:";
            this.lblGG.TextAlign = System.Drawing.ContentAlignment.TopRight;
            // 
            // lblGB
            // 
            this.lblGB.Font = new System.Drawing.Font("ＭＳ ゴシック", 10F, System.Drawing.FontStyle.Regular);
            this.lblGB.Location = new System.Drawing.Point(0, 196);
            this.lblGB.Name = "lblGB";
            this.lblGB.Size = new System.Drawing.Size(110, 22);
            this.lblGB.Text = "Difference B:";
            this.lblGB.TextAlign = System.Drawing.ContentAlignment.TopRight;
            // 
            // panel1
            // 
            this.panel1.Location = new System.Drawing.Point(14, (29));
            this.panel1.Name = "panel1";
            this.panel1.Size = new System.Drawing.Size(38, 40);
            // 
            // panel2
            // 
            this.panel2.Controls.Add(this.panel1);
            this.panel2.Controls.Add(this.numR);
            this.panel2.Controls.Add(this.lblGB);
            this.panel2.Controls.Add(this.numG);
            this.panel2.Controls.Add(this.lblGG);
            this.panel2.Controls.Add(this.numB);
            this.panel2.Controls.Add(this.lblGR);
            this.panel2.Controls.Add(this.numGR);
            this.panel2.Controls.Add(this.lblB);
            this.panel2.Controls.Add(this.numGG);
            this.panel2.Controls.Add(this.lblG);
            this.panel2.Controls.Add(this.numGB);
            this.panel2.Controls.Add(this.lblR);
            this.panel2.Location = new System.Drawing.Point(0, 130);
            this.panel2.Name = "panel2";
            this.panel2.Size = new System.Drawing.Size(225, 227);
            // 
            // numR
            // 
            this.numR.BackColor = System.Drawing.Color.White;
            this.numR.DataIdent = "";
            this.numR.DataType = DATATYPE.None;
            this.numR.DecimalDigits = 0;
            this.numR.Font = new System.Drawing.Font("ＭＳ ゴシック", 10F, System.Drawing.FontStyle.Regular);
            this.numR.Location = new System.Drawing.Point(101, 16);
            this.numR.MaxValue = 255D;
            this.numR.Measurement = 0D;
            this.numR.MinValue = 0D;
            this.numR.Name = "numR";
            this.numR.RefreshWindow = null;
            this.numR.Size = new System.Drawing.Size(70, 20);
            this.numR.StopChangeEvent = true;
            this.numR.TabIndex = 33;
            this.numR.TextIdent = "";
            this.numR.TransparentBackground = false;
            this.numR.UnitNo = -1;
            this.numR.Value = 0D;
            this.numR.ValueChanged += new System.EventHandler(this.ColorNumChange);
            this.numR.DrawUpdate += new System.EventHandler(OnDrawUpdate);
            // 
            // numG
            // 
            this.numG.BackColor = System.Drawing.Color.White;
            this.numG.DataIdent = "";
            this.numG.DataType = DATATYPE.None;
            this.numG.DecimalDigits = 0;
            this.numG.Font = new System.Drawing.Font("ＭＳ ゴシック", 10F, System.Drawing.FontStyle.Regular);
            this.numG.Location = new System.Drawing.Point(101, 44);
            this.numG.MaxValue = 255D;
            this.numG.Measurement = 0D;
            this.numG.MinValue = 0D;
            this.numG.Name = "numG";
            this.numG.RefreshWindow = null;
            this.numG.Size = new System.Drawing.Size(70, 20);
            this.numG.StopChangeEvent = true;
            this.numG.TabIndex = 34;
            this.numG.TextIdent = "";
            this.numG.TransparentBackground = false;
            this.numG.UnitNo = -1;
            this.numG.Value = 0D;
            this.numG.ValueChanged += new System.EventHandler(this.ColorNumChange);
            this.numG.DrawUpdate += new System.EventHandler(OnDrawUpdate);
            // 
            // numB
            // 
            this.numB.BackColor = System.Drawing.Color.White;
            this.numB.DataIdent = "";
            this.numB.DataType = DATATYPE.None;
            this.numB.DecimalDigits = 0;
            this.numB.Font = new System.Drawing.Font("ＭＳ ゴシック", 10F, System.Drawing.FontStyle.Regular);
            this.numB.Location = new System.Drawing.Point(101, 72);
            this.numB.MaxValue = 255D;
            this.numB.Measurement = 0D;
            this.numB.MinValue = 0D;
            this.numB.Name = "numB";
            this.numB.RefreshWindow = null;
            this.numB.Size = new System.Drawing.Size(70, 20);
            this.numB.StopChangeEvent = true;
            this.numB.TabIndex = 35;
            this.numB.TextIdent = "";
            this.numB.TransparentBackground = false;
            this.numB.UnitNo = -1;
            this.numB.Value = 0D;
            this.numB.ValueChanged += new System.EventHandler(this.ColorNumChange);
            this.numB.DrawUpdate += new System.EventHandler(OnDrawUpdate);
            // 
            // numGR
            // 
            this.numGR.BackColor = System.Drawing.Color.White;
            this.numGR.DataIdent = "";
            this.numGR.DataType = DATATYPE.None;
            this.numGR.DecimalDigits = 0;
            this.numGR.Font = new System.Drawing.Font("ＭＳ ゴシック", 10F, System.Drawing.FontStyle.Regular);
            this.numGR.Location = new System.Drawing.Point(111, 130);
            this.numGR.MaxValue = 127D;
            this.numGR.Measurement = 0D;
            this.numGR.MinValue = 0D;
            this.numGR.Name = "numGR";
            this.numGR.RefreshWindow = null;
            this.numGR.Size = new System.Drawing.Size(70, 20);
            this.numGR.StopChangeEvent = true;
            this.numGR.TabIndex = 36;
            this.numGR.TextIdent = "";
            this.numGR.TransparentBackground = false;
            this.numGR.UnitNo = -1;
            this.numGR.Value = 0D;
            this.numGR.ValueChanged += new System.EventHandler(this.OnValueChanged);
            // 
            // numGG
            // 
            this.numGG.BackColor = System.Drawing.Color.White;
            this.numGG.DataIdent = "";
            this.numGG.DataType = DATATYPE.None;
            this.numGG.DecimalDigits = 0;
            this.numGG.Font = new System.Drawing.Font("ＭＳ ゴシック", 10F, System.Drawing.FontStyle.Regular);
            this.numGG.Location = new System.Drawing.Point(111, 163);
            this.numGG.MaxValue = 127D;
            this.numGG.Measurement = 0D;
            this.numGG.MinValue = 0D;
            this.numGG.Name = "numGG";
            this.numGG.RefreshWindow = null;
            this.numGG.Size = new System.Drawing.Size(70, 20);
            this.numGG.StopChangeEvent = true;
            this.numGG.TabIndex = 37;
            this.numGG.TextIdent = "";
            this.numGG.TransparentBackground = false;
            this.numGG.UnitNo = -1;
            this.numGG.Value = 0D;
            this.numGG.ValueChanged += new System.EventHandler(this.OnValueChanged);
            // 
            // numGB
            // 
            this.numGB.BackColor = System.Drawing.Color.White;
            this.numGB.DataIdent = "";
            this.numGB.DataType = DATATYPE.None;
            this.numGB.DecimalDigits = 0;
            this.numGB.Font = new System.Drawing.Font("ＭＳ ゴシック", 10F, System.Drawing.FontStyle.Regular);
            this.numGB.Location = new System.Drawing.Point(111, 196);
            this.numGB.MaxValue = 127D;
            this.numGB.Measurement = 0D;
            this.numGB.MinValue = 0D;
            this.numGB.Name = "numGB";
            this.numGB.RefreshWindow = null;
            this.numGB.Size = new System.Drawing.Size(70, 20);
            this.numGB.StopChangeEvent = true;
            this.numGB.TabIndex = 38;
            this.numGB.TextIdent = "";
            this.numGB.TransparentBackground = false;
            this.numGB.UnitNo = -1;
            this.numGB.Value = 0D;
            this.numGB.ValueChanged += new System.EventHandler(this.OnValueChanged);
            // 
            // ColorSetControl
            // 
            this.Controls.Add(this.panel2);
            this.Controls.Add(this.boxV);
            this.Controls.Add(this.boxHS);
            this.Size = new System.Drawing.Size(225, 359);
            this.TransparentBackground = true;
            this.MouseUp += new System.Windows.Forms.MouseEventHandler(ColorSetControl_MouseUp);
            this.panel2.ResumeLayout(false);
            this.ResumeLayout(false);

        }


        #region event

        public event System.EventHandler ValueChanged;
        /// <summary>
        /// Shared by the six number boxes: R/G/B arrive through ColorNumChange, GR/GG/GB directly.
        /// The event is re-raised with this control as sender unless StopChangeEvent is set.
        /// </summary>
        private void OnValueChanged(object sender, System.EventArgs e)
        {
            if (StopChangeEvent) {
                return;
            }

            if (ValueChanged != null) {
                ValueChanged(this, e);
            }
        }
        protected override void ParentForm_Load(object sender, System.EventArgs e)
        {
            // The boxes were created with RefreshWindow null, so the parent's window is passed
            // down here once the form loads.
            numR.RefreshWindow = this.RefreshWindow;
            numG.RefreshWindow = this.RefreshWindow;
            numB.RefreshWindow = this.RefreshWindow;
            numGR.RefreshWindow = this.RefreshWindow;
            numGG.RefreshWindow = this.RefreshWindow;
            numGB.RefreshWindow = this.RefreshWindow;

            // The three difference labels get their text from keys in the "FZ_CustomControl" text
            // data; the handle is closed before the base load runs.
            IntPtr textData = FZ_FormBase.FZ_FormBase.OpenTextData("FZ_CustomControl", 1);
            lblGR.Text = FZ_FormBase.FZ_FormBase.GetText(textData, "COLSET_GR");
            lblGG.Text = FZ_FormBase.FZ_FormBase.GetText(textData, "COLSET_GG");
            lblGB.Text = FZ_FormBase.FZ_FormBase.GetText(textData, "COLSET_GB");
            FZ_FormBase.FZ_FormBase.CloseTextData(textData);

            base.ParentForm_Load(sender, e);
        }

        #endregion
        public event System.EventHandler ColorExtracted;
        /// <summary>
        /// Raised by ImageWindowMouseUp once figureColor holds a new rectangle.
        /// </summary>
        public void OnColorExtracted(System.EventArgs e)
        {
            if (ColorExtracted != null) {
                ColorExtracted(this, e);
            }
        }
        /// <summary>
        /// Replaces the caller's array with a fresh six-element copy, so later drags do not change
        /// what the caller holds.
        /// </summary>
        public void GetFigureColor(ref int[] figure)
        {
            figure = new int[figureColor.Length];
            figureColor.CopyTo(figure, 0);
        }
        /// <summary>
        /// The setter unhooks all four handlers from the previous window before hooking the new
        /// one; assigning null only detaches.
        /// </summary>
        public SetupImageWindow ImageWindow
        {
            get { return img_window; }
            set
            {
                if (img_window != null) {
                    img_window.DisplayUpdate -= new System.EventHandler(RefreshImageWindow);
                    img_window.MouseDown -= new System.Windows.Forms.MouseEventHandler(ImageWindowMouseDown);
                    img_window.MouseUp -= new System.Windows.Forms.MouseEventHandler(ImageWindowMouseUp);
                    img_window.MouseMove -= new System.Windows.Forms.MouseEventHandler(ImageWindowMouseMove);
                }
                img_window = value;
                if (value != null) {
                    img_window.DisplayUpdate += new System.EventHandler(RefreshImageWindow);
                    img_window.MouseDown += new System.Windows.Forms.MouseEventHandler(ImageWindowMouseDown);
                    img_window.MouseUp += new System.Windows.Forms.MouseEventHandler(ImageWindowMouseUp);
                    img_window.MouseMove += new System.Windows.Forms.MouseEventHandler(ImageWindowMouseMove);
                }
            }
        }
        public int R
        {
            get { return (int)numR.Value; }
            // After storing the channel, H/S/V are recomputed from all three boxes so the pad
            // markers match the typed color; G and B follow the same pattern.
            set {
                numR.Value = value;
                RGB2HSV(Color.FromArgb((int)numR.Value, (int)numG.Value, (int)numB.Value));
                Invalidate();
            }
        }
        public int G
        {
            get { return (int)numG.Value; }
            set {
                numG.Value = value;
                RGB2HSV(Color.FromArgb((int)numR.Value, (int)numG.Value, (int)numB.Value));
                Invalidate();
            }
        }
        public int B
        {
            get { return (int)numB.Value; }
            set {
                numB.Value = value;
                RGB2HSV(Color.FromArgb((int)numR.Value, (int)numG.Value, (int)numB.Value));
                Invalidate();
            }
        }
        /// <summary>
        /// The difference values are limited to 0..127 by their boxes and do not affect the HSV
        /// pads.
        /// </summary>
        public int GR
        {
            get { return (int)numGR.Value; }
            set { numGR.Value = value; }
        }
        public int GG
        {
            get { return (int)numGG.Value; }
            set { numGG.Value = value; }
        }
        public int GB
        {
            get { return (int)numGB.Value; }
            set { numGB.Value = value; }
        }

        /// <summary>
        /// Each DataIdent_* property passes straight through to one number box; IsEditableParam
        /// checks these identifiers.
        /// </summary>
        public string DataIdent_R
        {
            get { return numR.DataIdent; }
            set { numR.DataIdent = value; }
        }
        public string DataIdent_G
        {
            get { return numG.DataIdent; }
            set { numG.DataIdent = value; }
        }
        public string DataIdent_B
        {
            get { return numB.DataIdent; }
            set { numB.DataIdent = value; }
        }
        public string DataIdent_GR
        {
            get { return numGR.DataIdent; }
            set { numGR.DataIdent = value; }
        }
        public string DataIdent_GG
        {
            get { return numGG.DataIdent; }
            set { numGG.DataIdent = value; }
        }
        public string DataIdent_GB
        {
            get { return numGB.DataIdent; }
            set { numGB.DataIdent = value; }
        }

        public bool CompactMode
        {
            get { return compact_mode; }
            // Compact mode hides the swatch and puts R, G and B in one row at the top. Leaving it
            // restores the column layout for the current form type, then reapplies
            // ColorRangeSupport so the height matches that setting.
            set {
                compact_mode = value;
                panel1.Visible = !value;
                if (compact_mode) {
                    Height = Height_Compact;
                    lblR.Location = new System.Drawing.Point(-45, 4);
                    lblG.Location = new System.Drawing.Point(30, 4);
                    lblB.Location = new System.Drawing.Point(105, 4);
                    numR.Location = new System.Drawing.Point(5, 20);
                    numG.Location = new System.Drawing.Point(80, 20);
                    numB.Location = new System.Drawing.Point(155, 20);
                } else {
                    if (SharedClass.verifyFusionForm()) {
                        this.lblR.Location = new System.Drawing.Point(40, 11);
                        this.lblG.Location = new System.Drawing.Point(40, 35);
                        this.lblB.Location = new System.Drawing.Point(40, 59);
                        this.numR.Location = new System.Drawing.Point(115, 8);
                        this.numG.Location = new System.Drawing.Point(115, 32);
                        this.numB.Location = new System.Drawing.Point(115, 56);
                    } else {
                        lblR.Location = new System.Drawing.Point(29, 16);
                        lblG.Location = new System.Drawing.Point(29, 44);
                        lblB.Location = new System.Drawing.Point(29, 72);
                        numR.Location = new System.Drawing.Point(111, 16);
                        numG.Location = new System.Drawing.Point(111, 44);
                        numB.Location = new System.Drawing.Point(111, 72);
                    }
                    ColorRangeSupport = color_range_support;
                }
            }
        }
        /// <summary>
        /// DataType, UnitNo and ZeroPaddingIgnored write to all six boxes, while their getters read
        /// only numR.
        /// </summary>
        public DATATYPE DataType
        {
            get
            {
                return numR.DataType;
            }
            set
            {
                numR.DataType = value;
                numG.DataType = value;
                numB.DataType = value;
                numGR.DataType = value;
                numGG.DataType = value;
                numGB.DataType = value;
            }
        }
        public int UnitNo
        {
            get
            {
                return numR.UnitNo;
            }
            set
            {
                numR.UnitNo = value;
                numG.UnitNo = value;
                numB.UnitNo = value;
                numGR.UnitNo = value;
                numGG.UnitNo = value;
                numGB.UnitNo = value;
            }
        }
        public bool ColorRangeSupport
        {
            get
            {
                return color_range_support;
            }
            // Only the height changes. With the OFF height the difference rows sit below the
            // bottom edge, for example numGR at panel2 y 130 + 130 = 260 against a height of 250.
            set
            {
                color_range_support = value;
                if (color_range_support) {
                    this.Height = this.Height_ColRangeON;
                } else {
                    this.Height = this.Height_ColRangeOFF;
                }
            }
        }
        [System.ComponentModel.DefaultValue(false)]
        public bool ZeroPaddingIgnored
        {
            get { return numR.ZeroPaddingIgnored; }
            set
            {
                numR.ZeroPaddingIgnored = value;
                numG.ZeroPaddingIgnored = value;
                numB.ZeroPaddingIgnored = value;
                numGR.ZeroPaddingIgnored = value;
                numGG.ZeroPaddingIgnored = value;
                numGB.ZeroPaddingIgnored = value;
            }
        }
        /// <summary>
        /// Left-button only. Maps the click to hue and saturation at two units per pixel,
        /// saturation growing upward. Example: x=45, y=0 gives Hpos=90 and Spos=256, clamped to
        /// 255, and HSV2RGB(90,255,255) gives (127,255,0).
        /// </summary>
        private void boxHS_MouseUp(object sender, System.Windows.Forms.MouseEventArgs e)
        {
            if (!SharedClass.verifyMouseButtons(e, System.Windows.Forms.MouseButtons.Left))
            {
                return;
            }
            Hpos = Math.Max(0, Math.Min(e.X * 2, 359));
            Spos = Math.Max(0, Math.Min((boxHS.Height - e.Y) * 2, 255));

            Color c = HSV2RGB(Hpos, Spos, Vpos);


            // The first two channel writes are silenced; redrawstop is cleared before B, so only
            // the last write can reach OnDrawUpdate, with all three channels already set.
            redrawstop = true;
            numR.Value = c.R;
            numG.Value = c.G;
            redrawstop = false;
            numB.Value = c.B;
            this.Refresh();
        }
        private void boxV_MouseUp(object sender, System.Windows.Forms.MouseEventArgs e)
        {
            if (!SharedClass.verifyMouseButtons(e, System.Windows.Forms.MouseButtons.Left))
            {
                return;
            }
            // Brightness also uses two units per pixel from the bottom; y=64 in the 128-pixel
            // strip gives Vpos=128.
            Vpos = Math.Max(0, Math.Min((boxV.Height - e.Y) * 2, 255));

            Color c = HSV2RGB(Hpos, Spos, Vpos);

            redrawstop = true;
            numR.Value = c.R;
            numG.Value = c.G;
            redrawstop = false;
            numB.Value = c.B;
            this.Refresh();
        }
        /// <summary>
        /// Draws the brightness strip for the current hue and saturation, one line per pixel row.
        /// Row n uses V=n*2, so the bottom is black and the top reaches 254.
        /// </summary>
        private void redrawVpad()
        {
            Pen p = new Pen(Color.White);

            double H = this.Hpos;
            double S = (double)this.Spos / 255;

            int Hi = (int)(H / 60.0);
            double Hf = H / 60.0 - Hi;

            for (int n = 0; n < 128; n++) {
                int V = n * 2;
                int p1 = (int)(V * (1 - S));
                int p2 = (int)(V * (1 - Hf * S));
                int p3 = (int)(V * (1 - (1 - Hf) * S));

                int r = 0;
                int g = 0;
                int b = 0;

                switch (Hi) {
                    case 0: r = V; g = p3; b = p1; break;
                    case 1: r = p2; g = V; b = p1; break;
                    case 2: r = p1; g = V; b = p3; break;
                    case 3: r = p1; g = p2; b = V; break;
                    case 4: r = p3; g = p1; b = V; break;
                    case 5: r = V; g = p1; b = p2; break;
                }
                p.Color = Color.FromArgb(r, g, b);
                GxOff.DrawLine(p, boxV.Left, boxV.Top + 127 - n, boxV.Left + boxV.Width, boxV.Top + 127 - n);

            }
            // The marker line sits at Vpos/2 pixels above the bottom, in the inverted gray, so it
            // stays visible on both dark and light rows.
            p.Color = Color.FromArgb(255 - Vpos, 255 - Vpos, 255 - Vpos);
            GxOff.DrawLine(p, boxV.Left, boxV.Top + boxV.Height - (Vpos / 2), boxV.Left + boxV.Width, boxV.Top + boxV.Height - (Vpos / 2));
            p.Dispose();
        }
        /// <summary>
        /// Sector-based HSV to RGB. Saturation is scaled from 0..255 to 0..1 and V stays 0..255. Hi
        /// is 0..5 for hues 0..359; each case picks which channel takes V and which take the three
        /// derived levels.
        /// </summary>
        private Color HSV2RGB(int H, int S, int V)
        {
            double h = H;
            double s = (double)S / 255;
            double v = V;

            int Hi = (int)(h / 60.0);
            double Hf = h / 60.0 - Hi;

            int p1 = (int)(v * (1 - s));
            int p2 = (int)(v * (1 - Hf * s));
            int p3 = (int)(v * (1 - (1 - Hf) * s));

            int r = 0;
            int g = 0;
            int b = 0;

            switch (Hi) {
                case 0: r = (int)v; g = p3; b = p1; break;
                case 1: r = p2; g = (int)v; b = p1; break;
                case 2: r = p1; g = (int)v; b = p3; break;
                case 3: r = p1; g = p2; b = (int)v; break;
                case 4: r = p3; g = p1; b = (int)v; break;
                case 5: r = (int)v; g = p1; b = p2; break;
            }
            return Color.FromArgb(r, g, b);
        }
        /// <summary>
        /// Iterates x1 = x0 + (x - x0^3) / (2*x0^2 + x/x0) on the magnitude, starting from
        /// max(x,1), and stops at the first step that no longer decreases, then restores the sign.
        /// Example: 8 runs 8, about 4.09, 2.39, 2.01, toward 2.
        /// </summary>
        private double cuberoot(double x)
        {
            if (x == 0.0)
                return 0.0;

            double x1;
            double x0;
            double rt = 0.0;

            if (x > 0.0) {
                rt = 1.0;
            }
            else {
                x = x * (-1.0);
            }

            if (x > 1.0) {
                x1 = x;
            }
            else {
                x1 = 1.0;
            }

            do {
                x0 = x1;
                x1 = x0 * x0;
                x1 = x0 + (x - x1 * x0) / (2.0 * x1 + x / x0);
            } while (x1 < x0);

            if (rt == 0.0) {
                return x0 * (-1.0);
            }
            else {
                return x0;
            }
        }
        /// <summary>
        /// Stretches the pad image into the boxHS rectangle and draws a small cross at (Hpos/2,
        /// height - Spos/2), the inverse of the click mapping, in a gray set by saturation.
        /// </summary>
        private void redrawHSPad()
        {
            Pen p = new Pen(Color.FromArgb(Spos, Spos, Spos));
            GxOff.DrawImage(boxHS.Image, new Rectangle(boxHS.Left, boxHS.Top, boxHS.Width, boxHS.Height), new Rectangle(0, 0, boxHS.Image.Width, boxHS.Image.Height), GraphicsUnit.Pixel);
            GxOff.DrawLine(p, boxHS.Left + Hpos / 2 - 5, boxHS.Top + boxHS.Height - Spos / 2, boxHS.Left + Hpos / 2 + 5, boxHS.Top + boxHS.Height - Spos / 2);
            GxOff.DrawLine(p, boxHS.Left + Hpos / 2, boxHS.Top + boxHS.Height - Spos / 2 - 5, boxHS.Left + Hpos / 2, boxHS.Top + boxHS.Height - Spos / 2 + 5);
            p.Dispose();
            // The swatch is refreshed here because it is a child panel, which does not show what
            // is drawn on GxOff.
            panel1.BackColor = Color.FromArgb(R, G, B);
            panel1.Refresh();
        }
        /// <summary>
        /// A drag starts only on a left press while this control is visible and every bound
        /// parameter is editable; start and end both begin at the press point.
        /// </summary>
        private void ImageWindowMouseDown(object sender, System.Windows.Forms.MouseEventArgs me)
        {
            if (!SharedClass.verifyMouseButtons(me, System.Windows.Forms.MouseButtons.Left))
            {
                return;
            }
            if (!this.IsEditableParam())
            {
                return;
            }
            if (this.Visible) {
                start = img_window.GetLawPoint(me.X, me.Y);
                end = img_window.GetLawPoint(me.X, me.Y);
                dragFlag = true;
            }
        }
        /// <summary>
        /// Moves the free corner and refreshes the window; while dragFlag is set,
        /// RefreshImageWindow draws the current rectangle on each DisplayUpdate.
        /// </summary>
        private void ImageWindowMouseMove(object sender, System.Windows.Forms.MouseEventArgs me)
        {
            if (dragFlag) {
                end = img_window.GetLawPoint(me.X, me.Y);
                img_window.Refresh();
            }
        }
        private void ImageWindowMouseUp(object sender, System.Windows.Forms.MouseEventArgs me)
        {
            if (!SharedClass.verifyMouseButtons(me, System.Windows.Forms.MouseButtons.Left))
            {
                return;
            }

            if (dragFlag) {
                end = img_window.GetLawPoint(me.X, me.Y);
                // dragFlag is cleared before the final Refresh, so the rubber band is not drawn
                // again.
                dragFlag = false;

                int tmp;
                // Corners are swapped per axis so start is top-left. A click without movement
                // becomes a 2x2 box, for example (10,10) becomes (10,10)-(12,12).
                if (start.X > end.X) {
                    tmp = end.X;
                    end.X = start.X;
                    start.X = tmp;
                }
                if (start.Y > end.Y) {
                    tmp = end.Y;
                    end.Y = start.Y;
                    start.Y = tmp;
                }
                if (start.X == end.X && start.Y == end.Y) {
                    end.X = start.X + 2;
                    end.Y = start.Y + 2;
                }

                // figureColor starts with two fixed values, followed by the normalized corners,
                // and only then are subscribers notified.
                int pos = 0;
                figureColor[pos++] = 65560;
                figureColor[pos++] = 8;
                figureColor[pos++] = start.X;
                figureColor[pos++] = start.Y;
                figureColor[pos++] = end.X;
                figureColor[pos++] = end.Y;
                OnColorExtracted(new System.EventArgs());

                img_window.Refresh();
            }
        }
        private void RefreshImageWindow(object sender, System.EventArgs e)
        {
            if (dragFlag) {
                img_window.DrawRectangle(start.X, start.Y, end.X, end.Y);
            }
        }
        private void ColorNumChange(object sender, System.EventArgs e)
        {
            this.OnValueChanged(sender, e);
        }
        /// <summary>
        /// Finds max, min and the hue sector without sorting. Each hue term uses integer division
        /// before becoming double. Example: (255,0,128) gives 60*(-128)/255 = -30, rounded to -29,
        /// wrapped to 331. A gray such as (100,100,100) gives hue 0, S 0 and V 100.
        /// </summary>
        private void RGB2HSV(Color c)
        {
            int R = c.R;
            int G = c.G;
            int B = c.B;

            int min, max;
            double hue;

            if (R >= B) {
                if (R >= G) {
                    max = R;
                    min = (B >= G) ? G : B;
                    if (max > min)
                        hue = (60 * (G - B) / (max - min));
                    else
                        hue = 0.0;
                }
                else {
                    max = G;
                    min = B;
                    if (max > min)
                        hue = (60 * (B - R) / (max - min)) + 120;
                    else
                        hue = 0.0;
                }
            }
            else {
                if (G >= B) {
                    max = G;
                    min = R;
                    if (max > min)
                        hue = (60 * (B - R) / (max - min)) + 120;
                    else
                        hue = 0.0;
                }
                else {
                    max = B;
                    min = (R >= G) ? G : R;
                    if (max > min)
                        hue = (60 * (R - G) / (max - min)) + 240;
                    else
                        hue = 0.0;
                }

            }
            // Adding 0.5 then truncating rounds non-negative hues; adding 360 before the modulo
            // brings negative hues from the red sector into 0..359.
            int H = (int)(hue + 0.5);
            H = (H + 360) % 360;

            // Saturation scaled to 0..255; black has max 0 and would divide by zero, so it takes S
            // 0.
            int S = (max > 0) ? (int)((max - min) * 255.0 / max) : 0;
            int V = max;

            Hpos = H;
            Spos = S;
            Vpos = V;
        }
        /// <summary>
        /// Any resize is overridden: width is always 225 and height comes from the current mode.
        /// </summary>
        protected override void OnResize(System.EventArgs e)
        {
            this.Width = 225;
            if (compact_mode) {
                this.Height = this.Height_Compact;
            } else {
                if (color_range_support) {
                    this.Height = this.Height_ColRangeON;
                } else {
                    this.Height = this.Height_ColRangeOFF;
                }
            }
            base.OnResize(e);
        }
        /// <summary>
        /// The order matters: the parent background first, then the HS pad (which also updates the
        /// swatch), then the V strip, and only then SwapBuffers to the paint graphics. Running out
        /// of memory is handed to SharedClass rather than thrown out of the paint.
        /// </summary>
        protected override void OnPaint(PaintEventArgs e)
        {
            try
            {
                base.OnPaint(e);
                GetBackgroundImageFromParent();

                redrawHSPad();
                redrawVpad();
                SwapBuffers(e.Graphics);
                panel2.BackColor = this.BackColor;
            }
            catch (OutOfMemoryException ex)
            {
                SharedClass.ExceptionOutOfMemory(ex);
            }

        }
        /// <summary>
        /// DrawUpdate handler for the R/G/B boxes: it resyncs the pads from the boxes' values
        /// unless a pad click is in progress.
        /// </summary>
        private void OnDrawUpdate(object sender, System.EventArgs e)
        {
            if (redrawstop) {
                return;
            }
            RGB2HSV(Color.FromArgb((int)numR.Value, (int)numG.Value, (int)numB.Value));
            this.Refresh();
        }
        /// <summary>
        /// Clicks are accepted only in the 128-pixel band both pads share. They are then routed to
        /// whichever pad spans the x position, with coordinates made relative to that pad. Example:
        /// (210,64) reaches boxV_MouseUp as (10,64).
        /// </summary>
        private void ColorSetControl_MouseUp(object sender, System.Windows.Forms.MouseEventArgs e)
        {
            if (!SharedClass.verifyMouseButtons(e, System.Windows.Forms.MouseButtons.Left))
            {
                return;
            }
            if (!this.IsEditableParam())
            {
                return;
            }
            if ((e.Y < boxHS.Top) || (e.Y >= boxHS.Top + boxHS.Height)) {
                return;
            }
            MouseEventArgs me;
            if ((e.X >= boxHS.Left) && (e.X < boxHS.Left + boxHS.Width)) {
                me = new System.Windows.Forms.MouseEventArgs(e.Button, 1, e.X - boxHS.Left, e.Y - boxHS.Top, 0);
                boxHS_MouseUp(sender, me);
            }
            if ((e.X >= boxV.Left) && (e.X < boxV.Left + boxV.Width)) {
                me = new System.Windows.Forms.MouseEventArgs(e.Button, 1, e.X - boxV.Left, e.Y - boxV.Top, 0);
                boxV_MouseUp(sender, me);
            }
        }

        /// <summary>
        /// Outside an FZ_FormBase parent everything is editable. Otherwise all six identifiers must
        /// pass, and &amp;= calls IsEditableParameter for every one even after a false result.
        /// </summary>
        private bool IsEditableParam()
        {
            FZ_FormBase.FZ_FormBase frm = this.ParentForm as FZ_FormBase.FZ_FormBase;
            if (frm == null)
            {
                return true;
            }
            bool flag = true;
            flag &= FZInterface.IsEditableParameter(frm, DataType, numR.DataIdent);
            flag &= FZInterface.IsEditableParameter(frm, DataType, numG.DataIdent);
            flag &= FZInterface.IsEditableParameter(frm, DataType, numB.DataIdent);
            flag &= FZInterface.IsEditableParameter(frm, DataType, numGR.DataIdent);
            flag &= FZInterface.IsEditableParameter(frm, DataType, numGG.DataIdent);
            flag &= FZInterface.IsEditableParameter(frm, DataType, numGB.DataIdent);

            return flag;
        }
    }
}
