using System;
using System.Drawing;
using System.Windows.Forms;
using FZ_CustomControl;

namespace FZ_CustomControl
{
    partial class PointSetControl
    {
        private System.ComponentModel.IContainer components = null;

        /// <summary> 
        /// ClassのDisposableインターフェース実装
        /// Class内で使用しているリソースをクリーンアップする。 
        /// </summary>
        protected override void Dispose( bool disposing ) {
            if( disposing && (components != null) ) {
                components.Dispose();
            }
            base.Dispose( disposing );
        }

        #region コンポーネント デザイナで生成されたコード

        /// <summary> 
        /// デザイナ サポートに必要なメソッドです。このメソッドの内容を 
        /// コード エディタで変更しないでください。
        /// </summary>
        private void InitializeComponent()
        {
            System.ComponentModel.ComponentResourceManager resources = new System.ComponentModel.ComponentResourceManager(typeof(PointSetControl));
            this.PointX = new FZ_CustomControl.NumericBox();
            this.BtnUp = new FZ_CustomControl.ImageButton();
            this.BtnDown = new FZ_CustomControl.ImageButton();
            this.BtnLeft = new FZ_CustomControl.ImageButton();
            this.BtnRight = new FZ_CustomControl.ImageButton();
            this.PointY = new FZ_CustomControl.NumericBox();
            this.LabelCanma = new FZ_CustomControl.LabelEx();
            this.PushTimer = new System.Windows.Forms.Timer();
            this.SuspendLayout();
            // 
            // PointX
            // 
            this.PointX.DataIdent = "";
            this.PointX.DataType = DATATYPE.None;
            this.PointX.DecimalDigits = 0;
            this.PointX.Font = new System.Drawing.Font("ＭＳ ゴシック", 10F, FontStyle.Regular);
            this.PointX.Location = new System.Drawing.Point(0, 27);
            this.PointX.MaxValue = 639D;
            this.PointX.Measurement = 0D;
            this.PointX.MinValue = 0D;
            this.PointX.Name = "PointX";
            this.PointX.RefreshWindow = null;
            this.PointX.Size = new System.Drawing.Size(70, 20);
            this.PointX.StopChangeEvent = true;
            this.PointX.TabIndex = 0;
            this.PointX.TextIdent = "";
            this.PointX.TransparentBackground = false;
            this.PointX.UnitNo = -1;
            this.PointX.Value = 0D;
            this.PointX.ValueChanged += new System.EventHandler(this.PointX_ValueChanged);
            this.PointX.DrawUpdate += new System.EventHandler(this.PointX_DrawUpdate);
            this.PointX.EnabledChanged += new System.EventHandler(this.PointX_EnabledChanged);
            // 
            // BtnUp
            // 
            this.BtnUp.BorderColor = System.Drawing.Color.Empty;
            this.BtnUp.ButtonStyle = ButtonStyle.Push;
            this.BtnUp.DataIdent = "";
            this.BtnUp.DataType = DATATYPE.None;
            this.BtnUp.DropDownMenu = null;
            this.BtnUp.Enabled = false;
            this.BtnUp.Font = new System.Drawing.Font("ＭＳ ゴシック", 12F, FontStyle.Bold);
            this.BtnUp.Icon = ((System.Drawing.Image)(resources.GetObject("BtnUp.Icon")));
            this.BtnUp.IconDisabled = null;
            this.BtnUp.ImageDisabled = null;
            this.BtnUp.ImageEnabledOFF = null;
            this.BtnUp.ImageEnabledON = null;
            this.BtnUp.Location = new System.Drawing.Point(185, 0);
            this.BtnUp.Name = "BtnUp";
            this.BtnUp.RefreshWindow = null;
            this.BtnUp.Size = new System.Drawing.Size(30, 30);
            this.BtnUp.StopChangeEvent = true;
            this.BtnUp.TabIndex = 1;
            this.BtnUp.TextAlign = System.Drawing.ContentAlignment.TopCenter;
            this.BtnUp.TextIdent = "";
            this.BtnUp.TransparentBackground = false;
            this.BtnUp.UnitNo = -1;
            this.BtnUp.Click += new System.EventHandler(this.BtnUp_Click);
            this.BtnUp.MouseDown += new System.Windows.Forms.MouseEventHandler(this.BtnUp_MouseDown);
            this.BtnUp.MouseUp += new System.Windows.Forms.MouseEventHandler(this.Btn_MouseUp);
            // 
            // BtnDown
            // 
            this.BtnDown.BorderColor = System.Drawing.Color.Empty;
            this.BtnDown.ButtonStyle = ButtonStyle.Push;
            this.BtnDown.DataIdent = "";
            this.BtnDown.DataType = DATATYPE.None;
            this.BtnDown.DropDownMenu = null;
            this.BtnDown.Font = new System.Drawing.Font("ＭＳ ゴシック", 12F, FontStyle.Bold);
            this.BtnDown.Icon = ((System.Drawing.Image)(resources.GetObject("BtnDown.Icon")));
            this.BtnDown.IconDisabled = null;
            this.BtnDown.ImageDisabled = null;
            this.BtnDown.ImageEnabledOFF = null;
            this.BtnDown.ImageEnabledON = null;
            this.BtnDown.Location = new System.Drawing.Point(185, 50);
            this.BtnDown.Name = "BtnDown";
            this.BtnDown.RefreshWindow = null;
            this.BtnDown.Size = new System.Drawing.Size(30, 30);
            this.BtnDown.StopChangeEvent = true;
            this.BtnDown.TabIndex = 2;
            this.BtnDown.TextAlign = System.Drawing.ContentAlignment.TopCenter;
            this.BtnDown.TextIdent = "";
            this.BtnDown.TransparentBackground = false;
            this.BtnDown.UnitNo = -1;
            this.BtnDown.Click += new System.EventHandler(this.BtnDown_Click);
            this.BtnDown.MouseDown += new System.Windows.Forms.MouseEventHandler(this.BtnDown_MouseDown);
            this.BtnDown.MouseUp += new System.Windows.Forms.MouseEventHandler(this.Btn_MouseUp);
            // 
            // BtnLeft
            // 
            this.BtnLeft.BorderColor = System.Drawing.Color.Empty;
            this.BtnLeft.ButtonStyle = ButtonStyle.Push;
            this.BtnLeft.DataIdent = "";
            this.BtnLeft.DataType = DATATYPE.None;
            this.BtnLeft.DropDownMenu = null;
            this.BtnLeft.Enabled = false;
            this.BtnLeft.Font = new System.Drawing.Font("ＭＳ ゴシック", 12F, FontStyle.Bold);
            this.BtnLeft.Icon = ((System.Drawing.Image)(resources.GetObject("BtnLeft.Icon")));
            this.BtnLeft.IconDisabled = null;
            this.BtnLeft.ImageDisabled = null;
            this.BtnLeft.ImageEnabledOFF = null;
            this.BtnLeft.ImageEnabledON = null;
            this.BtnLeft.Location = new System.Drawing.Point(160, 25);
            this.BtnLeft.Name = "BtnLeft";
            this.BtnLeft.RefreshWindow = null;
            this.BtnLeft.Size = new System.Drawing.Size(30, 30);
            this.BtnLeft.StopChangeEvent = true;
            this.BtnLeft.TabIndex = 3;
            this.BtnLeft.TextAlign = System.Drawing.ContentAlignment.TopCenter;
            this.BtnLeft.TextIdent = "";
            this.BtnLeft.TransparentBackground = false;
            this.BtnLeft.UnitNo = -1;
            this.BtnLeft.Click += new System.EventHandler(this.BtnLeft_Click);
            this.BtnLeft.MouseDown += new System.Windows.Forms.MouseEventHandler(this.BtnLeft_MouseDown);
            this.BtnLeft.MouseUp += new System.Windows.Forms.MouseEventHandler(this.Btn_MouseUp);
            // 
            // BtnRight
            // 
            this.BtnRight.BorderColor = System.Drawing.Color.Empty;
            this.BtnRight.ButtonStyle = ButtonStyle.Push;
            this.BtnRight.DataIdent = "";
            this.BtnRight.DataType = DATATYPE.None;
            this.BtnRight.DropDownMenu = null;
            this.BtnRight.Font = new System.Drawing.Font("ＭＳ ゴシック", 12F, FontStyle.Bold);
            this.BtnRight.Icon = ((System.Drawing.Image)(resources.GetObject("BtnRight.Icon")));
            this.BtnRight.IconDisabled = null;
            this.BtnRight.ImageDisabled = null;
            this.BtnRight.ImageEnabledOFF = null;
            this.BtnRight.ImageEnabledON = null;
            this.BtnRight.Location = new System.Drawing.Point(210, 25);
            this.BtnRight.Name = "BtnRight";
            this.BtnRight.RefreshWindow = null;
            this.BtnRight.Size = new System.Drawing.Size(30, 30);
            this.BtnRight.StopChangeEvent = true;
            this.BtnRight.TabIndex = 4;
            this.BtnRight.TextAlign = System.Drawing.ContentAlignment.TopCenter;
            this.BtnRight.TextIdent = "";
            this.BtnRight.TransparentBackground = false;
            this.BtnRight.UnitNo = -1;
            this.BtnRight.Click += new System.EventHandler(this.BtnRight_Click);
            this.BtnRight.MouseDown += new System.Windows.Forms.MouseEventHandler(this.BtnRight_MouseDown);
            this.BtnRight.MouseUp += new System.Windows.Forms.MouseEventHandler(this.Btn_MouseUp);
            // 
            // PointY
            // 
            this.PointY.DataIdent = "";
            this.PointY.DataType = DATATYPE.None;
            this.PointY.DecimalDigits = 0;
            this.PointY.Font = new System.Drawing.Font("ＭＳ ゴシック", 10F, FontStyle.Regular);
            this.PointY.Location = new System.Drawing.Point(85, 27);
            this.PointY.MaxValue = 479D;
            this.PointY.Measurement = 0D;
            this.PointY.MinValue = 0D;
            this.PointY.Name = "PointY";
            this.PointY.RefreshWindow = null;
            this.PointY.Size = new System.Drawing.Size(70, 20);
            this.PointY.StopChangeEvent = true;
            this.PointY.TabIndex = 5;
            this.PointY.TextIdent = "";
            this.PointY.TransparentBackground = false;
            this.PointY.UnitNo = -1;
            this.PointY.Value = 0D;
            this.PointY.ValueChanged += new System.EventHandler(this.PointY_ValueChanged);
            this.PointY.DrawUpdate += new System.EventHandler(this.PointY_DrawUpdate);
            this.PointY.EnabledChanged += new System.EventHandler(this.PointY_EnabledChanged);
            // 
            // LabelCanma
            // 
            this.LabelCanma.DataIdent = "";
            this.LabelCanma.DataType = DATATYPE.None;
            this.LabelCanma.Font = new System.Drawing.Font("ＭＳ ゴシック", 10F, FontStyle.Bold);
            this.LabelCanma.Location = new System.Drawing.Point(70, 30);
            this.LabelCanma.Name = "LabelCanma";
            this.LabelCanma.PasswordChar = '\0';
            this.LabelCanma.RefreshWindow = null;
            this.LabelCanma.Size = new System.Drawing.Size(15, 15);
            this.LabelCanma.StopChangeEvent = true;
            this.LabelCanma.TabIndex = 6;
            this.LabelCanma.Text = ",";
            this.LabelCanma.TextAlign = System.Drawing.ContentAlignment.TopLeft;
            this.LabelCanma.TextIdent = "";
            this.LabelCanma.TransparentBackground = true;
            this.LabelCanma.UnitNo = -1;
            // 
            // PushTimer
            // 
            this.PushTimer.Tick += new System.EventHandler(this.PushTimer_Tick);
            // 
            // PointSetControl
            // 
            this.Controls.Add(this.LabelCanma);
            this.Controls.Add(this.PointY);
            this.Controls.Add(this.BtnRight);
            this.Controls.Add(this.BtnLeft);
            this.Controls.Add(this.BtnDown);
            this.Controls.Add(this.BtnUp);
            this.Controls.Add(this.PointX);
            this.Size = new System.Drawing.Size(235, 75);
            this.TransparentBackground = true;
            this.ResumeLayout(false);

        }

        #endregion

        private NumericBox PointX;
        private ImageButton BtnUp;
        private ImageButton BtnDown;
        private ImageButton BtnLeft;
        private ImageButton BtnRight;
        private NumericBox PointY;
        private LabelEx LabelCanma;
        private Timer PushTimer;
    }
}
