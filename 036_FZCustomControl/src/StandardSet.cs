/*
 * Lets the user pick a point on the image of a SetupImageWindow. A left click on that panel stores
 * the image point under the mouse in PositionX and PositionY, refreshes the panel and raises
 * ValueChanged. Each DisplayUpdate of the panel draws a cursor at the stored position while this
 * control is visible. Assigning ImageWindow moves both panel handlers to the new panel and sets
 * MaxX and MaxY from its image. A click is applied only when the hosting FZ_FormBase reports both
 * position parameters as editable.
 */
using FZ_FormBase;
using System;
using System.Drawing;
using System.Windows.Forms;

namespace FZ_CustomControl
{
    /// <summary>
    /// Summary description for StandardSet.
    /// </summary>
    public class StandardSet : PointSetControl
    {
        private System.ComponentModel.IContainer components;

        private SetupImageWindow myPanel = null;

        /// <summary>
        /// 사용한 리소스에 대한 정리. 
        /// </summary>
        protected override void Dispose(bool disposing)
        {
            if (disposing && components != null)
            {
                components.Dispose();
            }
            base.Dispose(disposing);
        }

        /// <summary>
        /// Hooks ValueChanged so that every value change, including ones raised by clicks,
        /// refreshes the panel.
        /// </summary>
        private void InitializeComponent()
        {
            this.SuspendLayout();
            // 
            // StandardSet
            // 
            this.TransparentBackground = true;
            this.ValueChanged += new EventHandler(this.StandardSet_ValueChanged);
            this.ResumeLayout(false);

        }

        #region Methods
        /// <summary>
        /// The setter unhooks the old panel before hooking the new one, so one panel never gets two
        /// subscriptions from this control; any exception during the swap is caught and ignored.
        /// </summary>
        public SetupImageWindow ImageWindow
        {
            get
            {
                return myPanel;
            }
            set
            {
                try
                {
                    if (myPanel != null)
                    {
                        myPanel.MouseUp -= new
                            System.Windows.Forms.MouseEventHandler(PanelClicked);
                        myPanel.DisplayUpdate -= new EventHandler(PanelUpDate);
                    }

                    myPanel = value;

                    if (value != null)
                    {
                        myPanel.MouseUp += new
                            System.Windows.Forms.MouseEventHandler(PanelClicked);
                        myPanel.DisplayUpdate += new EventHandler(PanelUpDate);

                        if (myPanel.Image != null)
                        {
                            // MaxX and MaxY are the last valid pixel indices; a 640x480 image
                            // gives 639 and 479. They stay unchanged if the new panel has no image
                            // yet.
                            MaxX = myPanel.Image.Width - 1;
                            MaxY = myPanel.Image.Height - 1;
                        }
                    }
                }
                catch
                {
                }
            }
        }

        void PanelClicked(object sender, MouseEventArgs e)
        {
            // Any click that SharedClass.verifyMouseButtons does not accept as Left ends the
            // handler here.
            if (SharedClass.verifyMouseButtons(e, MouseButtons.Left)) { }
            else
            {
                return;
            }

            if (IsEditableParam() == false) return;
            if (this.Visible == false) return;

            // The point returned by GetLawPoint for the mouse coordinates becomes the new
            // position.
            Point p = ImageWindow.GetLawPoint(e.X, e.Y);
            PositionX = p.X;
            PositionY = p.Y;

            if (ImageWindow != null)
            {
                ImageWindow.Refresh();
            }

            // Raising ValueChanged also runs StandardSet_ValueChanged, which refreshes the panel
            // once more.
            OnValueChanged(new EventArgs());
        }

        private bool IsEditableParam()
        {
            FZ_FormBase.FZ_FormBase myForm = (ParentForm) as FZ_FormBase.FZ_FormBase;
            if (myForm == null)
            {
                // A parent that is not an FZ_FormBase accepts every click.
                return true;	// 편집 모드에서는 FZ_FormBase 로 생성된 것이 아니기 때문에, 이벤트는 남긴다.
            }

            bool IsEditable = true;
            // The &= chain means a single non-editable parameter, X or Y, blocks the edit.
            IsEditable &= FZInterface.IsEditableParameter(myForm, DataType, DataIdentPosX);
            IsEditable &= FZInterface.IsEditableParameter(myForm, DataType, DataIdentPosY);

            return IsEditable;
        }

        void PanelUpDate(object sender, EventArgs e)
        {
            if (ImageWindow != null
                && this.Visible == true)
            {
                ImageWindow.DrawCursor(PositionX, PositionY);
            }
        }
        #endregion

        public StandardSet()
        {
            InitializeComponent();
        }

        protected override void OnPaint(PaintEventArgs pe)
        {
            try
            {
                // An OutOfMemoryException from base painting is passed to
                // SharedClass.ExceptionOutOfMemory and does not leave OnPaint.
                base.OnPaint(pe);
            }
            catch (OutOfMemoryException outOfMemoryException)
            {
                SharedClass.ExceptionOutOfMemory(outOfMemoryException);
            }
        }

        private void StandardSet_ValueChanged(object sender, EventArgs e)
        {
            if (ImageWindow != null)
            {
                ImageWindow.Refresh();
            }
        }
    }
}
