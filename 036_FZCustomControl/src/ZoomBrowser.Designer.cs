using PelvoRa = FZ_CustomControl;
namespace FZ_CustomControl
{
    partial class ZoomBrowser
    {
        /// <summary> 
        /// 必要なデザイナ変数です。
        /// </summary>
        private System.ComponentModel.IContainer components = null;

        /// <summary> 
        /// 使用中のリソースをすべてクリーンアップします。
        /// </summary>
        /// <param name="disposing">マネージ リソースを破棄する場合は true を指定し、その他の場合は false を指定します。</param>
        protected override void Dispose(bool disposing)
        {
            if (disposing && (components != null))
            {
                components.Dispose();
            }
            base.Dispose(disposing);
        }

        #region コンポーネント デザイナで生成されたコード

        /// <summary> 
        /// デザイナ サポートに必要なメソッドです。このメソッドの内容を 
        /// コード エディタで変更しないでください。
        /// </summary>
        private void InitializeComponent()
        {
            System.ComponentModel.ComponentResourceManager resources = new System.ComponentModel.ComponentResourceManager(typeof(ZoomBrowser));
            this.imgThumbnail = new PelvoRa.SetupImageWindow();
            this.numZoom = new PelvoRa.NumericBox();
            this.btnZoomOut = new PelvoRa.ImageButton();
            this.btnZoomIn = new PelvoRa.ImageButton();
            this.btnFit = new PelvoRa.ImageButton();
            this.btnReset = new PelvoRa.ImageButton();
            this.autoScrollTimer = new System.Windows.Forms.Timer();
            this.SuspendLayout();
            // 
            // imgThumbnail
            // 
            this.imgThumbnail.Anchor = ((System.Windows.Forms.AnchorStyles)((((System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Bottom) 
            | System.Windows.Forms.AnchorStyles.Left) 
            | System.Windows.Forms.AnchorStyles.Right)));
            this.imgThumbnail.BackColor = System.Drawing.Color.Black;
            this.imgThumbnail.DrawColor = System.Drawing.Color.Green;
            this.imgThumbnail.DrawWidth = 2;
            this.imgThumbnail.Focused = false;
            this.imgThumbnail.FrameColor = System.Drawing.Color.LightBlue;
            this.imgThumbnail.FrameVisible = false;
            this.imgThumbnail.FrameWidth = ((uint)(2u));
            this.imgThumbnail.Image = null;
            this.imgThumbnail.ImageGraphic = null;
            this.imgThumbnail.Location = new System.Drawing.Point(0, 0);
            this.imgThumbnail.magnification = 1;
            this.imgThumbnail.Name = "imgThumbnail";
            this.imgThumbnail.origin = new System.Drawing.Point(0, 0);
            this.imgThumbnail.Size = new System.Drawing.Size(142, 117);
            this.imgThumbnail.subNo = 0;
            this.imgThumbnail.TabIndex = 0;
            this.imgThumbnail.throughDisp = false;
            this.imgThumbnail.TransparentBackground = true;
            this.imgThumbnail.unitNo = -1;
            this.imgThumbnail.ZoomPosX = 0;
            this.imgThumbnail.ZoomPosY = 0;
            this.imgThumbnail.ZoomRate = 100;
            this.imgThumbnail.DisplayUpdate += new System.EventHandler(this.imgThumbnail_DisplayUpdate);
            this.imgThumbnail.MouseDown += new System.Windows.Forms.MouseEventHandler(this.imagePanel1_MouseDown);
            this.imgThumbnail.MouseMove += new System.Windows.Forms.MouseEventHandler(this.imagePanel1_MouseMove);
            this.imgThumbnail.MouseUp += new System.Windows.Forms.MouseEventHandler(this.imagePanel1_MouseUp);
            // 
            // numZoom
            // 
            this.numZoom.Anchor = ((System.Windows.Forms.AnchorStyles)((System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Right)));
            this.numZoom.DataIdent = "";
            this.numZoom.DataType = PelvoRa.DATATYPE.None;
            this.numZoom.DecimalDigits = ((byte)(3));
            this.numZoom.Font = new System.Drawing.Font("ＭＳ ゴシック", 10F, System.Drawing.FontStyle.Regular);
            this.numZoom.Location = new System.Drawing.Point(156, 3);
            this.numZoom.MaxValue = 1600D;
            this.numZoom.Measurement = 100D;
            this.numZoom.MinValue = 1D;
            this.numZoom.Name = "numZoom";
            this.numZoom.RefreshWindow = null;
            this.numZoom.Size = new System.Drawing.Size(84, 20);
            this.numZoom.StopChangeEvent = true;
            this.numZoom.TabIndex = 7;
            this.numZoom.TextIdent = "";
            this.numZoom.TransparentBackground = false;
            this.numZoom.UnitNo = -1;
            this.numZoom.Value = 100D;
            this.numZoom.ValueChanged += new System.EventHandler(this.numZoom_ValueChanged);
            // 
            // btnZoomOut
            // 
            this.btnZoomOut.Anchor = ((System.Windows.Forms.AnchorStyles)((System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Right)));
            this.btnZoomOut.BorderColor = System.Drawing.Color.Empty;
            this.btnZoomOut.ButtonStyle = PelvoRa.ButtonStyle.Push;
            this.btnZoomOut.DataIdent = "";
            this.btnZoomOut.DataType = PelvoRa.DATATYPE.None;
            this.btnZoomOut.DropDownMenu = null;
            this.btnZoomOut.Icon = ((System.Drawing.Image)(resources.GetObject("btnZoomOut.Icon")));
            this.btnZoomOut.IconDisabled = null;
            this.btnZoomOut.ImageDisabled = null;
            this.btnZoomOut.ImageEnabledOFF = null;
            this.btnZoomOut.ImageEnabledON = null;
            this.btnZoomOut.Location = new System.Drawing.Point(208, 29);
            this.btnZoomOut.Name = "btnZoomOut";
            this.btnZoomOut.RefreshWindow = null;
            this.btnZoomOut.Size = new System.Drawing.Size(30, 30);
            this.btnZoomOut.StopChangeEvent = true;
            this.btnZoomOut.TabIndex = 4;
            this.btnZoomOut.TextAlign = System.Drawing.ContentAlignment.TopCenter;
            this.btnZoomOut.TextIdent = "";
            this.btnZoomOut.TransparentBackground = false;
            this.btnZoomOut.UnitNo = -1;
            this.btnZoomOut.Click += new System.EventHandler(this.btnZoomOut_Click);
            // 
            // btnZoomIn
            // 
            this.btnZoomIn.Anchor = ((System.Windows.Forms.AnchorStyles)((System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Right)));
            this.btnZoomIn.BorderColor = System.Drawing.Color.Empty;
            this.btnZoomIn.ButtonStyle = PelvoRa.ButtonStyle.Push;
            this.btnZoomIn.DataIdent = "";
            this.btnZoomIn.DataType = PelvoRa.DATATYPE.None;
            this.btnZoomIn.DropDownMenu = null;
            this.btnZoomIn.Icon = ((System.Drawing.Image)(resources.GetObject("btnZoomIn.Icon")));
            this.btnZoomIn.IconDisabled = null;
            this.btnZoomIn.ImageDisabled = null;
            this.btnZoomIn.ImageEnabledOFF = null;
            this.btnZoomIn.ImageEnabledON = null;
            this.btnZoomIn.Location = new System.Drawing.Point(148, 29);
            this.btnZoomIn.Name = "btnZoomIn";
            this.btnZoomIn.RefreshWindow = null;
            this.btnZoomIn.Size = new System.Drawing.Size(30, 30);
            this.btnZoomIn.StopChangeEvent = true;
            this.btnZoomIn.TabIndex = 3;
            this.btnZoomIn.TextAlign = System.Drawing.ContentAlignment.TopCenter;
            this.btnZoomIn.TextIdent = "";
            this.btnZoomIn.TransparentBackground = false;
            this.btnZoomIn.UnitNo = -1;
            this.btnZoomIn.Click += new System.EventHandler(this.btnZoomIn_Click);
            // 
            // btnFit
            // 
            this.btnFit.Anchor = ((System.Windows.Forms.AnchorStyles)((System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Right)));
            this.btnFit.BorderColor = System.Drawing.Color.Empty;
            this.btnFit.ButtonStyle = PelvoRa.ButtonStyle.Push;
            this.btnFit.DataIdent = "";
            this.btnFit.DataType = PelvoRa.DATATYPE.None;
            this.btnFit.DropDownMenu = null;
            this.btnFit.Icon = ((System.Drawing.Image)(resources.GetObject("btnFit.Icon")));
            this.btnFit.IconDisabled = null;
            this.btnFit.ImageDisabled = null;
            this.btnFit.ImageEnabledOFF = null;
            this.btnFit.ImageEnabledON = null;
            this.btnFit.Location = new System.Drawing.Point(210, 65);
            this.btnFit.Name = "btnFit";
            this.btnFit.RefreshWindow = null;
            this.btnFit.Size = new System.Drawing.Size(30, 30);
            this.btnFit.StopChangeEvent = true;
            this.btnFit.TabIndex = 2;
            this.btnFit.TextAlign = System.Drawing.ContentAlignment.TopCenter;
            this.btnFit.TextIdent = "";
            this.btnFit.TransparentBackground = false;
            this.btnFit.UnitNo = -1;
            this.btnFit.Click += new System.EventHandler(this.btnFit_Click);
            // 
            // btnReset
            // 
            this.btnReset.Anchor = ((System.Windows.Forms.AnchorStyles)((System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Right)));
            this.btnReset.BorderColor = System.Drawing.Color.Empty;
            this.btnReset.ButtonStyle = PelvoRa.ButtonStyle.Push;
            this.btnReset.DataIdent = "";
            this.btnReset.DataType = PelvoRa.DATATYPE.None;
            this.btnReset.DropDownMenu = null;
            this.btnReset.Icon = ((System.Drawing.Image)(resources.GetObject("btnReset.Icon")));
            this.btnReset.IconDisabled = null;
            this.btnReset.ImageDisabled = null;
            this.btnReset.ImageEnabledOFF = null;
            this.btnReset.ImageEnabledON = null;
            this.btnReset.Location = new System.Drawing.Point(178, 29);
            this.btnReset.Name = "btnReset";
            this.btnReset.RefreshWindow = null;
            this.btnReset.Size = new System.Drawing.Size(30, 30);
            this.btnReset.StopChangeEvent = true;
            this.btnReset.TabIndex = 1;
            this.btnReset.TextAlign = System.Drawing.ContentAlignment.TopCenter;
            this.btnReset.TextIdent = "";
            this.btnReset.TransparentBackground = false;
            this.btnReset.UnitNo = -1;
            this.btnReset.Click += new System.EventHandler(this.btnReset_Click);
            // 
            // autoScrollTimer
            // 
            this.autoScrollTimer.Tick += new System.EventHandler(this.autoScrollTimer_Tick);
            // 
            // ZoomBrowser
            // 
            this.BackColor = System.Drawing.Color.LightGray;
            this.Controls.Add(this.numZoom);
            this.Controls.Add(this.btnZoomOut);
            this.Controls.Add(this.btnZoomIn);
            this.Controls.Add(this.btnFit);
            this.Controls.Add(this.btnReset);
            this.Controls.Add(this.imgThumbnail);
            this.Size = new System.Drawing.Size(240, 117);
            this.TransparentBackground = true;
            this.ResumeLayout(false);

        }

        #endregion

        private SetupImageWindow imgThumbnail;
        private ImageButton btnReset;
        private ImageButton btnFit;
        private ImageButton btnZoomOut;
        private ImageButton btnZoomIn;
        private NumericBox numZoom;
        private System.Windows.Forms.Timer autoScrollTimer;

    }
}
