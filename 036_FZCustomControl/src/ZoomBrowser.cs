/*
 * Drives a separate SetupImageWindow assigned through ImageWindow: a thumbnail shows the whole
 * image with a red frame marking the window's visible area, a numeric box and buttons set its zoom
 * percentage, and dragging on the thumbnail pans it. Zoom paths write a percentage to numZoom,
 * whose ValueChanged handler sets the window's magnification; code that only mirrors the window's
 * zoom detaches imgMainWindowS first so that handler does nothing. Wheel zoom around the cursor
 * and middle-button panning come from replacing the window procedures of the top-level form and
 * the image window, keeping the originals to forward to and restore.
 */
using System;
using System.Collections.Generic;
using System.Drawing;
using System.Linq;
using System.Windows.Forms;
using System.Runtime.InteropServices;

namespace FZ_CustomControl
{
    public partial class ZoomBrowser : ControlBase
    {
        public SetupImageWindow ImageWindow
        {
            get
            {
                return imgMainWindowS;
            }
            // Before the new window is hooked, every handler and window-procedure hook is taken
            // off the old one, so a replaced window no longer calls into this control.
            set
            {
                if (imgMainWindowS != null)
                {
                    // Hooks are never installed in the designer, so restoring is skipped there
                    // too.
                    if (this.Site == null || this.Site.DesignMode == false)
                    {
                        //WindowProc をもとに戻す
                        ClearSubClass(CustomWindowProcTargets.ImageWindow);
                    }

                    imgMainWindowS.DisplayUpdate -= RefreshImagePanel;
                    imgMainWindowS.Resize        -= ResizeImageWindow;

                    imgMainWindowS.MouseDown -= this.imgMainWindowS_MouseDown;
                    imgMainWindowS.MouseUp   -= this.imgMainWindowS_MouseUp;
                    imgMainWindowS.MouseMove -= this.imgMainWindowS_MouseMove;
                }

                imgMainWindowS = null;	//デザイナのImageWindowに設定できそうでできてない・・・

                if (value != null) {
                    // Matches the thumbnail's aspect to the new window; e.g. thumbnail height 117
                    // and a 640x480 window give width 117*640/480 = 156. The window's Height must
                    // be nonzero because this is integer division.
                    imgThumbnail.Width = imgThumbnail.Height * value.Width / value.Height;
                    value.DisplayUpdate += RefreshImagePanel;
                    value.Resize        += ResizeImageWindow;

                    value.MouseDown += this.imgMainWindowS_MouseDown;
                    value.MouseUp   += this.imgMainWindowS_MouseUp;
                    value.MouseMove += this.imgMainWindowS_MouseMove;

                    // imgMainWindowS is still null here, so the ValueChanged handler this raises
                    // finds no window; only the box and the raw percentage take the window's
                    // current zoom.
                    SetMagnification(value.GetMagnification * 100.0);
                }
                imgMainWindowS = value;

                // Runs even when value is null; SetSubClass then finds no window and installs
                // nothing.
                if (this.Site == null || this.Site.DesignMode == false)
                {
                    //WindowProc をカスタムプロシージャに差し替える
                    SetSubClass(CustomWindowProcTargets.ImageWindow);
                }
                this.Invalidate();
            }
        }

        /// <summary>
        /// Runs the fit-button steps; whether the null arguments pass its left-button check is
        /// decided by SharedClass.verifyMouseButtons.
        /// </summary>
        public void FitImage()
        {
            btnFit_Click(null, null);
        }

        /// <summary>
        /// Pulls the window's current zoom into the box and raw percentage without writing it back,
        /// then redraws the window.
        /// </summary>
        public void RefreshValue()
        {
            if (imgMainWindowS != null)
            {
                SetValueNumZoom();
                imgMainWindowS.Refresh();
            }
        }

        /// <summary>
        /// Thumbnail point a drag is measured from: the press point, or the frame center when the
        /// press was outside the frame.
        /// </summary>
        private Point MovePara_PosDown;
        /// <summary>
        /// Frame top-left at the press; each move computes the origin from this fixed start plus
        /// the total mouse offset, so rounding does not build up across moves.
        /// </summary>
        private Point MovePara_PosDownBox;
        /// <summary>
        /// True between a left press on the thumbnail and the left release; while set, thumbnail
        /// moves pan the main window.
        /// </summary>
        private bool MovePara_Flag;
        private SetupImageWindow imgMainWindowS;
        /// <summary>
        /// Red frame in thumbnail pixels, recomputed at each thumbnail redraw and used to hit-test
        /// presses.
        /// </summary>
        private int Frame_X;
        private int Frame_Y;
        private int Frame_W;
        private int Frame_H;
        private double SizeRate;
        /// <summary>
        /// True on every platform except Windows CE; enables the extra line drawn at the frame's
        /// corner.
        /// </summary>
        private bool isXP;
        /// <summary>
        /// True while a middle-button drag is panning the image window.
        /// </summary>
        private bool _isMouseMiddleButtonClicking;
        /// <summary>
        /// Set while the cursor is over the image window of the active form and cleared when it
        /// leaves, so wheel messages reaching the form zoom only then.
        /// </summary>
        private bool _canMouseWheelZoom;
        /// <summary>
        /// Sub-pixel remainder lost when zoom paths truncate the new origin to int; once its
        /// magnitude passes 1 it is added back, so repeated zooms do not drift.
        /// </summary>
        private double _zoomGapPosX;
        private double _zoomGapPosY;
        /// <summary>
        /// Zoom percentage with more precision than numZoom keeps; the wheel multiplies this value
        /// so small steps are not lost to the box's rounding.
        /// </summary>
        private double _rawMagnification;

        /// <summary>
        /// Stays true until the constructor finishes, keeping ThumbnailRefresh from sizing the
        /// thumbnail during InitializeComponent.
        /// </summary>
        private bool constructing = true;
        /// <summary>
        /// Cleared while a zoom path sets the origin itself, so numZoom_ValueChanged then changes
        /// only the magnification and does not overwrite that origin.
        /// </summary>
        private bool RefreshEnabled = true;
        /// <summary>
        /// One entry per hooked window, holding the previous window procedure that messages are
        /// passed on to and that is put back on clear.
        /// </summary>
        private Dictionary<CustomWindowProcTargets, CustomWindowProcInfo> _customWindowProcInfoMap = new Dictionary<CustomWindowProcTargets, CustomWindowProcInfo>();
        /// <summary>
        /// Last client position during a middle drag; each move pans by the offset from it.
        /// </summary>
        private Point _prevMouseMovePos = Point.Empty;
        /// <summary>
        /// Offset added to the origin on each auto-scroll tick.
        /// </summary>
        private Point _autoScrollMovePos = Point.Empty;
        const int WHEEL_DELTA = 120; // OnMouseWheel contains the code which indicates the amount the wheel has been rotated.
        /// <summary>
        /// Each wheel notch scales the zoom by 1 + 15/100 = 1.15.
        /// </summary>
        const int WHEEL_RATIO_ONCE = 15;
        /// <summary>
        /// Zoom percentage limits for the wheel, the same range as numZoom's MinValue and MaxValue.
        /// </summary>
        const int WHEEL_RATIO_MIN = 1;
        const int WHEEL_RATIO_MAX = 1600;
        const int CORNER_SIZE_AUTO_SCROLL = 20;  // 自動スクロールが動作するコーナーのサイズ

        public ZoomBrowser()
        {
            InitializeComponent();
            // The thumbnail fills the control's height; the designer size 240x117 gives 117.
            imgThumbnail.Height = this.Height;
            constructing = false;
            isXP = Environment.OSVersion.Platform != PlatformID.WinCE;

            // Auto-scroll steps every 100 ms while enabled.
            autoScrollTimer.Interval = 100;
        }

        private void ResizeImageWindow(object sender, EventArgs e)
        {
            // Keeps the thumbnail's aspect equal to the main window's after the main window
            // resizes.
            imgThumbnail.Width = imgThumbnail.Height * imgMainWindowS.Width / imgMainWindowS.Height;
        }

        private void btnReset_Click(object sender, EventArgs e)
        {
            if (!SharedClass.verifyMouseButtons(e, MouseButtons.Left))
            {
                return;
            }
            if (ImageWindow != null)
            {
                ImageWindow.SetZoomOriginal();
                // Reads the new zoom back into the box with the window detached, so the box change
                // does not move the origin again.
                SetValueNumZoom();
                ImageWindow.Refresh();

                // The window chose the origin itself, so any carried sub-pixel remainder no longer
                // applies.
                _zoomGapPosX = 0.0;
                _zoomGapPosY = 0.0;
            }
        }

        private void btnZoomIn_Click(object sender, EventArgs e)
        {
            if (!SharedClass.verifyMouseButtons(e, MouseButtons.Left))
            {
                return;
            }
            if (ImageWindow != null)
            {
                // Stops at numZoom's maximum percentage of 1600.
                if ((ImageWindow.GetMagnification * 100.0) >= numZoom.MaxValue)
                {
                    return;
                }

                // 「画像拡大時画像の中心を維持したい」対応で実装。
                // Firefox ではビュー領域の中心位置を維持する実装になっているっぽい。
                double viewCenterPosX = ((ImageWindow.Width / 2) - ImageWindow.origin.X) / ImageWindow.GetMagnification;
                // Image pixel at the view center, found before the zoom changes so the new origin
                // can keep it centered. Example: width 640, origin.X -100 and magnification 2 give
                // (320 + 100) / 2 = 210.
                double viewCenterPosY = ((ImageWindow.Height / 2) - ImageWindow.origin.Y) / ImageWindow.GetMagnification;

                // With refresh off, the ValueChanged handler raised by the doubling below updates
                // the magnification but leaves the origin to this method.
                RefreshEnabled = false;
                ImageWindow.BeginUpdate();	//描画を遅延する
                {
                    SetMagnification(numZoom.Value * 2);

                    // Reads the magnification the ValueChanged handler just wrote, so the zoom
                    // must be applied first; continuing the example at magnification 4 gives
                    // -210*4 + 320 = -520, keeping pixel 210 at the center.
                    double originX = -viewCenterPosX * ImageWindow.magnification + (ImageWindow.Width / 2);
                    // The cast truncates toward zero and the lost part goes into the carry. E.g.
                    // three origins of -520.4 build -1.2, which is added to the third origin,
                    // leaving -0.2 carried.
                    _zoomGapPosX += originX - (int)originX;
                    if (Math.Abs(_zoomGapPosX) > 1.0)
                    {
                        originX += _zoomGapPosX;
                        _zoomGapPosX %= 1.0;
                    }

                    double originY = -viewCenterPosY * ImageWindow.magnification + (ImageWindow.Height / 2);
                    _zoomGapPosY += originY - (int)originY;
                    if (Math.Abs(_zoomGapPosY) > 1.0)
                    {
                        originY += _zoomGapPosY;
                        _zoomGapPosY %= 1.0;
                    }

                    ImageWindow.origin = new Point((int)originX, (int)originY);
                }
                // Restored before EndUpdate so later box edits move the origin again.
                RefreshEnabled = true;
                ImageWindow.EndUpdate();	//再描画する。

                ImageWindow.Refresh();
            }
        }

        private void btnZoomOut_Click(object sender, EventArgs e)
        {
            if (!SharedClass.verifyMouseButtons(e, MouseButtons.Left))
            {
                return;
            }
            if (ImageWindow != null)
            {
                // Stops at numZoom's minimum of 1 percent.
                if ((ImageWindow.GetMagnification * 100.0) <= numZoom.MinValue)
                {
                    return;
                }

                double viewCenterPosX = ((ImageWindow.Width / 2) - ImageWindow.origin.X) / ImageWindow.GetMagnification;
                double viewCenterPosY = ((ImageWindow.Height / 2) - ImageWindow.origin.Y) / ImageWindow.GetMagnification;

                RefreshEnabled = false;
                ImageWindow.BeginUpdate();	//描画を遅延する
                {
                    // Halves the box value directly rather than through SetMagnification; the
                    // ValueChanged handler then sees it differ from the raw percentage and copies
                    // it there.
                    numZoom.Value /= 2;

                    // Same center-keeping origin and sub-pixel carry as zooming in, using the
                    // halved magnification.
                    double originX = -viewCenterPosX * ImageWindow.magnification + (ImageWindow.Width / 2);
                    _zoomGapPosX += originX - (int)originX;
                    if (Math.Abs(_zoomGapPosX) > 1.0)
                    {
                        originX += _zoomGapPosX;
                        _zoomGapPosX %= 1.0;
                    }

                    double originY = -viewCenterPosY * ImageWindow.magnification + (ImageWindow.Height / 2);
                    _zoomGapPosY += originY - (int)originY;
                    if (Math.Abs(_zoomGapPosY) > 1.0)
                    {
                        originY += _zoomGapPosY;
                        _zoomGapPosY %= 1.0;
                    }

                    ImageWindow.origin = new Point((int)originX, (int)originY);
                }
                RefreshEnabled = true;
                ImageWindow.EndUpdate();	//再描画する。

                ImageWindow.Refresh();
            }
        }

        /// <summary>
        /// The image list must hold at least three images, in released, pressed and disabled order.
        /// </summary>
        private void SetButtonImage(ImageButton btn, ImageList imglist)
        {
            btn.ImageEnabledOFF = imglist.Images[0];	//マウスを離したとき
            btn.ImageEnabledON = imglist.Images[1];	//マウスを押したとき
            btn.ImageDisabled = imglist.Images[2];	//表示不可のとき
        }

        private void imagePanel1_MouseDown(object sender, MouseEventArgs e)
        {
            if (!SharedClass.verifyMouseButtons(e, MouseButtons.Left))
            {
                return;
            }
            if (ImageWindow == null) return;

            // Inclusive hit test against the red frame drawn at the last thumbnail redraw.
            if ((e.X >= Frame_X) && (e.X <= Frame_X + Frame_W) && (e.Y >= Frame_Y) && (e.Y <= Frame_Y + Frame_H))
            {
                MovePara_PosDown = new Point(e.X, e.Y);
                MovePara_PosDownBox = new Point(Frame_X, Frame_Y);		//枠の左上座標
                MovePara_Flag = true;
            }
            else
            {
                // A press outside the frame acts as if the frame center was grabbed and moved to
                // the press point. Example: frame at (10,10) sized 40x30 and a press at (100,50)
                // give start (30,25), and the offset (70,25) moves the frame's top-left to
                // (80,35), centered on the press.
                MovePara_PosDown = new Point(Frame_X + (Frame_W / 2), Frame_Y + (Frame_H / 2));
                MovePara_PosDownBox = new Point(Frame_X, Frame_Y);		//枠の左上座標
                MovePara_Flag = true;
                imagePanel1_MouseMove(sender, e);
            }
        }

        private void imagePanel1_MouseMove(object sender, MouseEventArgs e)
        {
            if (MovePara_Flag)
            {
                int w, h;
                int vari_x, vari_y;
                int temp;

                // w is the thumbnail's width in image pixels; w * main magnification / thumbnail
                // width converts thumbnail pixels to main-window pixels, used for both axes
                // because both scales are uniform.
                w = (int)(imgThumbnail.Width / imgThumbnail.GetMagnification);
                h = (int)(imgThumbnail.Height / imgThumbnail.GetMagnification);

                // Example: thumbnail width 156 at magnification 0.25 gives w 624; main
                // magnification 2 gives a factor of 8, so a frame at (10,5) means origin
                // (-80,-40).
                vari_x = -(int)(MovePara_PosDownBox.X * (w * ImageWindow.GetMagnification) / imgThumbnail.Width);
                vari_y = -(int)(MovePara_PosDownBox.Y * (w * ImageWindow.GetMagnification) / imgThumbnail.Width);

                // The total offset since the press is scaled the same way; dragging 3 thumbnail
                // pixels right moves the origin 24 more pixels left, to -104.
                temp = e.X - MovePara_PosDown.X;
                vari_x -= (int)(temp * (w * ImageWindow.GetMagnification) / imgThumbnail.Width);

                temp = e.Y - MovePara_PosDown.Y;
                vari_y -= (int)(temp * (w * ImageWindow.GetMagnification) / imgThumbnail.Width);

                ImageWindow.origin = new Point(vari_x, vari_y);

                ImageWindow.Refresh();
            }
        }

        private void RefreshImagePanel(object sender, EventArgs e)
        {
            // Runs whenever the main window redraws; the thumbnail follows the same unitNo and
            // subNo.
            imgThumbnail.unitNo = ImageWindow.unitNo;
            imgThumbnail.subNo = ImageWindow.subNo;

            // Compares both sides as percent with three decimals, numZoom's precision. Example:
            // magnification 1.23456 gives 123456 on the right and a box value of 123.456 gives
            // 123456 on the left, so nothing is updated.
            if ((int)(numZoom.Value * 1000.0) != (int)(imgMainWindowS.GetMagnification * 100000.0 + 0.5))
            {
                // false keeps the raw percentage, so a finer value set by the wheel is not
                // replaced by the box's rounded one.
                SetValueNumZoom(false);
            }

            imgThumbnail.Refresh();
        }

        private void imagePanel1_MouseUp(object sender, MouseEventArgs e)
        {
            if (!SharedClass.verifyMouseButtons(e, MouseButtons.Left))
            {
                return;
            }
            // Ends the thumbnail drag started by a left press.
            if (MovePara_Flag)
            {
                ImageWindow.Refresh();
                MovePara_Flag = false;
            }
        }


        private void ThumbnailRefresh()
        {
            if ((ImageWindow != null) && (!constructing))
            {
                if (this.Site == null || this.Site.DesignMode == false)
                {
                    // Skipped in the designer and while constructing; otherwise the thumbnail
                    // takes the main window's aspect and identity and fits the whole image.
                    imgThumbnail.Width = imgThumbnail.Height * ImageWindow.Width / ImageWindow.Height;
                    imgThumbnail.unitNo = ImageWindow.unitNo;
                    imgThumbnail.subNo = ImageWindow.subNo;
                    imgThumbnail.SetZoomFit();
                }
            }
            imgThumbnail.Refresh();
        }

        private void btnFit_Click(object sender, EventArgs e)
        {
            if (!SharedClass.verifyMouseButtons(e, MouseButtons.Left))
            {
                return;
            }
            // Fits the whole image in the main window, then mirrors the zoom into the box and
            // clears the carried remainder, as the reset button does.
            if (ImageWindow != null)
            {
                ImageWindow.SetZoomFit();
                SetValueNumZoom();
                ImageWindow.Refresh();

                _zoomGapPosX = 0.0;
                _zoomGapPosY = 0.0;
            }
        }

        /// <summary> OnPaintハンドラ</summary>
        protected override void OnPaint(PaintEventArgs e)
        {
            try
            {
                base.OnPaint(e);
                GetBackgroundImageFromParent();
                SwapBuffers(e.Graphics);
            }
            catch (System.OutOfMemoryException exOutOfMemory)
            {
                // Out-of-memory during painting is handed to SharedClass instead of leaving
                // OnPaint.
                SharedClass.ExceptionOutOfMemory(exOutOfMemory);
            }
        }

        private void numZoom_ValueChanged(object sender, EventArgs e)
        {
            if (ImageWindow != null)
            {
                // numZoom.Value の表示桁数を超えた情報も合わせて記録する。
                if (Math.Abs(RawMagnification - numZoom.Value) > 0.001)
                {
                    // Replaced only when the box differs from the raw percentage by more than
                    // 0.001; a value set through SetMagnification matches it, so the raw value
                    // keeps its extra digits.
                    _rawMagnification = numZoom.Value;
                }

                // View center in image pixels, truncated to int before the magnification changes;
                // unlike the buttons, this path carries no sub-pixel remainder.
                int viewCenterPosX = (int)(((ImageWindow.Width / 2) - ImageWindow.origin.X) / ImageWindow.GetMagnification);
                int viewCenterPosY = (int)(((ImageWindow.Height / 2) - ImageWindow.origin.Y) / ImageWindow.GetMagnification);

                if (ImageWindow.GetMagnification != numZoom.Value / 100.0)
                {
                    ImageWindow.magnification = numZoom.Value / 100.0;
                }

                int originX = (int)(-viewCenterPosX * ImageWindow.GetMagnification + (ImageWindow.Width / 2));
                int originY = (int)(-viewCenterPosY * ImageWindow.GetMagnification + (ImageWindow.Height / 2));

                // When a button or the wheel is zooming, that caller sets its own origin, so this
                // one is dropped.
                if (RefreshEnabled)
                {
                    ImageWindow.origin = new Point(originX, originY);

                    ImageWindow.Refresh();
                }
            }
        }

        private void imgThumbnail_DisplayUpdate(object sender, EventArgs e)
        {
            if (ImageWindow != null)
            {
                try
                {
                    SizeRate = (double)imgThumbnail.Width / (double)ImageWindow.Width;

                    // The drag code's thumbnail-to-window factor, inverted: window pixels divided
                    // by w * magnification / thumbnail width give thumbnail pixels.
                    int w = (int)(imgThumbnail.Width / imgThumbnail.GetMagnification);

                    if (ImageWindow.GetMagnification > 0)
                    {
                        // Example: factor 8 with origin (-80,-40) and a 640x480 window gives a
                        // frame at (10,5) sized 80x60; the height uses Width times the thumbnail
                        // height, which equals 480/8 because the thumbnail has the window's
                        // aspect.
                        Frame_X = (int)(-ImageWindow.origin.X * imgThumbnail.Width / (w * ImageWindow.GetMagnification));
                        Frame_Y = (int)(-ImageWindow.origin.Y * imgThumbnail.Width / (w * ImageWindow.GetMagnification));
                        Frame_W = (int)(ImageWindow.Width * imgThumbnail.Width / (w * ImageWindow.GetMagnification));
                        Frame_H = (int)(ImageWindow.Width * imgThumbnail.Height / (w * ImageWindow.GetMagnification));
                    }
                    else
                    {
                        // A non-positive magnification frames the whole thumbnail.
                        Frame_X = 0;
                        Frame_Y = 0;
                        Frame_W = imgThumbnail.Width;
                        Frame_H = imgThumbnail.Height;
                    }

                    Graphics g = imgThumbnail.Graphic;

                    Pen drawPen = new Pen(Color.Red);
                    drawPen.Width = 1.0f;

                    // On non-CE platforms a two-pixel line is also drawn at the frame's top-left
                    // corner.
                    if (isXP)
                    {
                        g.DrawLine(drawPen, Frame_X, Frame_Y, Frame_X + 1, Frame_Y);
                    }

                    // Width and height minus one so the outline covers exactly Frame_W by Frame_H
                    // pixels.
                    g.DrawRectangle(drawPen, Frame_X, Frame_Y, Frame_W - 1, Frame_H - 1);
                }
                catch
                {
                }
            }
        }

        /// <summary>OnResizeハンドラ</summary>
        protected override void OnResize(EventArgs e)
        {
            base.OnResize(e);

            imgThumbnail.Height = Height - (Height % 3);		//３で割り切れる長さにして1/3縮尺維持 
            // Example: control height 119 gives thumbnail height 117 and width 117*4/3 = 156.
            imgThumbnail.Width = imgThumbnail.Height * 4 / 3;
        }

        protected override void ParentForm_Load(object sender, EventArgs e)
        {
            base.ParentForm_Load(sender, e);

            // Once the parent form has loaded, the main window is fitted and the box and thumbnail
            // follow it.
            if (ImageWindow != null)
            {
                ImageWindow.SetZoomFit();
                SetValueNumZoom();
                ImageWindow.Refresh();
            }

            ThumbnailRefresh();
        }

        private void SetValueNumZoom()
        {
            SetValueNumZoom(true);
        }

        /// <summary>倍率表示数値の更新を表示に反映</summary>
        /// <param name="rawDataUpdate">扱ってる生データの更新も行う場合は true / 生データを変更されたくない場合は false</param>
        private void SetValueNumZoom(bool rawDataUpdate)
        {
            if (imgMainWindowS != null)
            {
                // 更新NG のためにクリアしてるっぽい。
                SetupImageWindow tmp = imgMainWindowS;
                // Detaches the window so the ValueChanged handler raised by the box update finds
                // no window and neither writes the zoom back nor moves the origin; it is
                // reattached below.
                imgMainWindowS = null;

                if (rawDataUpdate)
                {
                    // true also overwrites the raw percentage with the window's zoom.
                    SetMagnification(tmp.GetMagnification * 100.0);
                }
                else
                {
                    numZoom.Value = tmp.GetMagnification * 100.0;
                }
                imgMainWindowS = tmp;
            }
        }

        private double RawMagnification
        {
            get
            {
                return _rawMagnification;
            }
        }

        /// <summary>SetupImageWindow の倍率設定時に呼び出すようにしてください　</summary>
        /// <param name="magnification">倍率(100%: 100)</param>
        private void SetMagnification(double magnification)
        {
            // The raw value is set before the box so the ValueChanged handler sees them within
            // 0.001 and keeps this more precise value.
            _rawMagnification = magnification;
            numZoom.Value = magnification;
        }

        #region Custom window proc methods

        #region Declare region

        /// <summary>
        /// Flags, so All clears both hooks in one call.
        /// </summary>
        [Flags]
        private enum CustomWindowProcTargets
        {
            MainForm    = 0x01,
            ImageWindow = 0x02,
            All         = 0x03,
        }

        /// <summary>
        /// Bit values of the key-state word in the low half of a WM_MOUSEWHEEL wParam.
        /// </summary>
        [Flags]
        private enum MouseKeys : short
        {
            None    = 0x00,
            LButton = 0x01,
            RButton = 0x02,
            Shift   = 0x04,
            Control = 0x08,
            MButton = 0x10,
            XButton1= 0x20,
            XButton2= 0x40,
        }

        /// <summary>
        /// Replaces one window's procedure with a managed delegate and can put the original back;
        /// the delegate is held in a field so it is not collected while native code still calls it.
        /// </summary>
        public class CustomWindowProcInfo
        {
            #region Declare region
            public delegate int WndProcDelegate(IntPtr hwnd, UInt32 msg, IntPtr wParam, IntPtr lParam);
            #endregion

            #region Construct region

            public CustomWindowProcInfo(IntPtr targetHandle, WndProcDelegate customWindowProc)
                : this(targetHandle, customWindowProc, true)
            {}

            public CustomWindowProcInfo(IntPtr targetHandle, WndProcDelegate customWindowProc, bool isChangeWindowProc)
            {
                TargetHandle = targetHandle;
                // Read before any replacement, so this is the procedure messages get forwarded to.
                OriginalWindowProcHandle = NativeMethods.GetWindowLongPtr(TargetHandle, NativeMethods.GWL_WNDPROC);
                CustomWindowProc = new WndProcDelegate(customWindowProc);
                // With the two-argument constructor the hook is installed at once.
                if (isChangeWindowProc)
                {
                    SetCustomWindowProc();
                }
            }
            
            #endregion

            #region Property region
            
            private IntPtr _targetHandle = IntPtr.Zero;
            public IntPtr TargetHandle
            {
                get { return _targetHandle; }
                set { _targetHandle = value; }
            }

            private IntPtr _originalWindowProcHandle = IntPtr.Zero;
            public IntPtr OriginalWindowProcHandle
            {
                get {return _originalWindowProcHandle; }
                set { _originalWindowProcHandle = value; }
            }

            private WndProcDelegate _customWindowProc;
            public WndProcDelegate CustomWindowProc
            {
                get { return _customWindowProc; }
                set { _customWindowProc = value; }
            }
            #endregion

            #region Method region

            public void SetCustomWindowProc()
            {
                // Does nothing without a window handle or delegate.
                if (IntPtr.Zero == TargetHandle) return;
                if (null == CustomWindowProc) return;
                NativeMethods.SetWindowLongPtr(TargetHandle, 
                                    NativeMethods.GWL_WNDPROC, 
                                    Marshal.GetFunctionPointerForDelegate(CustomWindowProc));
            }

            public void SetOriginalWindowProc()
            {
                if (IntPtr.Zero == TargetHandle) return;
                // Does nothing unless an original procedure was recorded.
                if (IntPtr.Zero == OriginalWindowProcHandle) return;
                NativeMethods.SetWindowLongPtr(TargetHandle, 
                                    NativeMethods.GWL_WNDPROC, 
                                    OriginalWindowProcHandle);
            }
            #endregion

        }
        #endregion

        #region Initialize region

        /// <summary>
        /// Each requested target gets a new map entry; Dictionary.Add throws if that target is
        /// already hooked, so ClearSubClass must run first.
        /// </summary>
        private void SetSubClass(CustomWindowProcTargets target)
        {
            // MainForm を作成
            CustomWindowProcTargets targetType = CustomWindowProcTargets.MainForm;
            if ((targetType == (target & targetType)) &&
                !NativeMethods.IsWinCE &&
                (null != Parent) &&
                (null != TopLevelControl) &&
                (null != TopLevelControl))
            {
                // Hooks the top-level form so wheel messages it receives reach
                // CustomMainFormWindowProc; it needs a parent when this runs, and reading Handle
                // creates the handle if needed.
                CustomWindowProcInfo targetWindowProc = new CustomWindowProcInfo(this.TopLevelControl.Handle,
                                                                                 new CustomWindowProcInfo.WndProcDelegate(CustomMainFormWindowProc)
                                                                                 );
                _customWindowProcInfoMap.Add(targetType, targetWindowProc);
            }

            // ImageWindow を作成
            targetType = CustomWindowProcTargets.ImageWindow;
            if ((targetType == (target & targetType)) &&
                !NativeMethods.IsWinCE &&
                (null != ImageWindow) &&
                (null != ImageWindow))
            {
                // Hooks the image window for cursor, middle-button and leave messages.
                CustomWindowProcInfo targetWindowProc = new CustomWindowProcInfo(ImageWindow.Handle,
                                                                                 new CustomWindowProcInfo.WndProcDelegate(CustomImageWindowWindowProc)
                                                                                 );
                _customWindowProcInfoMap.Add(targetType, targetWindowProc);
            }
        }

        private void ClearSubClass(CustomWindowProcTargets target)
        {
            // Restores and removes each flagged target that is in the map; targets not hooked are
            // skipped.
            Action<CustomWindowProcTargets> clearSubclassAction = new Action<CustomWindowProcTargets>
            (
                (clearTarget) =>
                {
                    if ((clearTarget == (target & clearTarget)) &&
                        _customWindowProcInfoMap.ContainsKey(clearTarget))
                    {
                        // The original procedure goes back before the entry and its delegate are
                        // dropped.
                        _customWindowProcInfoMap[clearTarget].SetOriginalWindowProc();
                        _customWindowProcInfoMap.Remove(clearTarget);
                    }
                }
            );

            clearSubclassAction(CustomWindowProcTargets.MainForm);
            clearSubclassAction(CustomWindowProcTargets.ImageWindow);
        }

        #endregion

        #region New window object events

        protected override void OnHandleCreated(EventArgs e)
        {
            base.OnHandleCreated(e);

            // The designer gets no hooks.
            if (Site != null && Site.DesignMode)
            {
                return;
            }

            // Only the form is hooked here; the image window is hooked when it is assigned.
            SetSubClass(CustomWindowProcTargets.MainForm);
        }

        protected override void OnHandleDestroyed(EventArgs e)
        {
            base.OnHandleDestroyed(e);
            if (Site != null && Site.DesignMode)
            {
                return;
            }

            // Both hooks are restored when this control's handle goes, so neither window keeps
            // calling into this control.
            ClearSubClass(CustomWindowProcTargets.All);
        }

        private void imgMainWindowS_MouseDown(object sender, MouseEventArgs e)
        {
            // Right presses leave the pan state untouched.
            if (e.Button == MouseButtons.Right)
            {
                return;
            }

            try
            {
                // Any press other than middle ends a middle drag and stops auto-scroll; on a
                // hooked image window middle presses are consumed by its custom procedure and do
                // not reach this handler.
                if (!SharedClass.verifyMouseButtons(e, MouseButtons.Middle))
                {
                    _isMouseMiddleButtonClicking = false;
                    _prevMouseMovePos = Point.Empty;
                    autoScrollTimer.Enabled = false;
                    _autoScrollMovePos = Point.Empty;
                    return;
                }

                // マウスの移動開始位置を記憶
                _isMouseMiddleButtonClicking = true;
                _prevMouseMovePos = new Point(e.X, e.Y);
            }
            catch
            {}
        }

        private void imgMainWindowS_MouseUp(object sender, MouseEventArgs e)
        {
            // Only a left release clears the pan state here; middle releases on a hooked window
            // are handled by its custom procedure.
            if (!SharedClass.verifyMouseButtons(e, MouseButtons.Left))
            {
                return;
            }

            try
            {
                autoScrollTimer.Enabled = false;
                _autoScrollMovePos = Point.Empty;
                _isMouseMiddleButtonClicking = false;
                _prevMouseMovePos = Point.Empty;
            }
            catch
            {}
        }

        /// <summary>
        /// Pans by the cursor's movement since the last move: going from (100,100) to (110,95)
        /// shifts the origin by (10,-5), so the image follows the cursor.
        /// </summary>
        private void imgMainWindowS_MouseMove(object sender, MouseEventArgs e)
        {
            try
            {
                if (!Visible)
                {
                    return;
                }

                // マウスボタンが押されていないとき
                if (!_isMouseMiddleButtonClicking)
                {
                    return;
                }

                // 本当に中央ボタン押されているか確認
                if (!SharedClass.verifyMouseButtons(e, MouseButtons.Middle))
                {
                    // The button was released unnoticed, so the drag ends without panning.
                    _isMouseMiddleButtonClicking = false;
                    _prevMouseMovePos = Point.Empty;
                    return;
                }

                // スクロールする移動量を求める
                Point move = new Point(e.X - _prevMouseMovePos.X, e.Y - _prevMouseMovePos.Y);

                // スクロールした画像を再表示
                ImageWindow.origin = new Point(ImageWindow.origin.X + move.X, ImageWindow.origin.Y + move.Y);

                // スクロールした座標を記憶
                _prevMouseMovePos = new Point(e.X, e.Y);

                // 再描画
                ImageWindow.Refresh();

            }
            catch
            {}
        }

        private void imgMainWindowS_MouseWheel(object sender, MouseButtons btn, Point pos, int delta)
        {
            try
            {
                if (!Visible)
                {
                    return;
                }

                if (ImageWindow == null)
                {
                    return;
                }

                // No wheel zoom during a middle drag.
                if (_isMouseMiddleButtonClicking)
                {
                    return;
                }

                // pos comes from the wheel message in screen coordinates and is converted to the
                // image window's client area.
                Point cursorPos = ImageWindow.PointToClient(pos);

                // Starts from the raw percentage so repeated 15% steps are not rounded by the box.
                double magnification = RawMagnification;
                // Integer division: 240 gives 2 notches, so 100 becomes 100 * 1.15^2 = 132.25; a
                // delta under 120 gives 0 and leaves the zoom as it is; negative deltas divide.
                int value = delta / WHEEL_DELTA;

                magnification *= Math.Pow((WHEEL_RATIO_ONCE / 100.0 + 1.0), value);

                // 倍率が WHEEL_RATIO_MIN 以下になるとき、 WHEEL_RATIO_MIN にする。
                if (WHEEL_RATIO_MIN >= magnification)
                {
                    magnification = WHEEL_RATIO_MIN;
                }

                // 倍率が WHEEL_RATIO_MAX 以上になるとき、 WHEEL_RATIO_MAX にする。
                if (WHEEL_RATIO_MAX < magnification)
                {
                    magnification = WHEEL_RATIO_MAX;
                }

                // As with the buttons, the origin is left to ZoomCenterPosition.
                RefreshEnabled = false;
                ImageWindow.BeginUpdate();	//描画を遅延する
                {
                    ZoomCenterPosition(magnification, cursorPos);
                }
                RefreshEnabled = true;
                ImageWindow.EndUpdate();	//再描画する。

                ImageWindow.Refresh();
            }
            catch
            {}
        }

        /// <summary>
        /// While a middle drag is on, moves the origin by the stored offset each tick; it turns
        /// itself off when the control is hidden or the drag has ended.
        /// </summary>
        private void autoScrollTimer_Tick(object sender, EventArgs e)
        {
            try
            {
                if (!Visible)
                {
                    autoScrollTimer.Enabled = false;
                    return;
                }

                // マウスが動いていないとき
                if (!_isMouseMiddleButtonClicking)
                {
                    autoScrollTimer.Enabled = false;
                    _autoScrollMovePos = Point.Empty;
                    return;
                }

                ImageWindow.origin = new Point(ImageWindow.origin.X + _autoScrollMovePos.X,
                                               ImageWindow.origin.Y + _autoScrollMovePos.Y);

                ImageWindow.Refresh();
            }
            catch
            {}
        }

        #endregion

        #region CustomWindowProc methods

        /// <summary>
        /// Wheel messages on the top-level form zoom the image only while the control is visible
        /// and the cursor is over the image window; every message, handled or not, still goes on to
        /// the form's original procedure.
        /// </summary>
        private int CustomMainFormWindowProc(IntPtr hwnd, UInt32 msg, IntPtr wParam, IntPtr lParam)
        {
            switch (msg)
            {
                case NativeMethods.WM_MOUSEWHEEL:
                    {
                        if (Visible)
                        {
                            if (_canMouseWheelZoom)
                            {
                                MouseKeys keyState = MouseKeys.None;
                                int delta = 0;
                                Point pos = Point.Empty;

                                GetMouseWheelInfo(wParam, out keyState, out delta);
                                pos = GetPoint(lParam);

                                // Converts the key-state word to MouseButtons for the handler.
                                imgMainWindowS_MouseWheel(this, ConvertMouseButtons(keyState), pos, delta);
                            }
                        }
                    }
                    break;

                default:
                    break;
            }

            return WndProc(CustomWindowProcTargets.MainForm, hwnd, msg, wParam, lParam);
        }

        /// <summary>
        /// Messages flagged as handled return 0 without reaching the image window's original
        /// procedure, so its managed middle-button events do not fire.
        /// </summary>
        private int CustomImageWindowWindowProc(IntPtr hwnd, UInt32 msg, IntPtr wParam, IntPtr lParam)
        {
            bool isHandle = false;
            switch (msg)
            {
                case 0x0020: // WM_SETCURSOR
                    {
                        // Only when this control's form is active does hovering give the image
                        // window focus and enable wheel zoom.
                        if (TopLevelControl == Form.ActiveForm)
                        {
                            if (!ImageWindow.Focused)
                            {
                                ImageWindow.Focus();
                            }

                            _canMouseWheelZoom = true;
                        }
                    }
                    break;

                case NativeMethods.WM_MBUTTONDOWN:
                    {
                        if (Visible)
                        {
                            Point pos = Point.Empty;
                            pos = GetPoint(lParam);

                            // マウスの移動開始位置を記憶
                            _isMouseMiddleButtonClicking = true;
                            // lParam holds client coordinates, matching the later MouseMove
                            // positions.
                            _prevMouseMovePos = new Point(pos.X, pos.Y);
                            isHandle = true;

                            // Captures the mouse so moves outside the window still pan until
                            // release.
                            NativeMethods.SetCapture(hwnd);
                        }
                    }
                    break;

                case NativeMethods.WM_MBUTTONUP:
                    {
                        if (Visible)
                        {
                            autoScrollTimer.Enabled = false;
                            _autoScrollMovePos = Point.Empty;
                            _isMouseMiddleButtonClicking = false;
                            _prevMouseMovePos = Point.Empty;
                            isHandle = true;

                            NativeMethods.ReleaseCapture();
                        }
                    }
                    break;

                case NativeMethods.WM_MBUTTONDBLCLK:
                    {
                        if (Visible)
                        {
                            autoScrollTimer.Enabled = false;
                            _autoScrollMovePos = Point.Empty;
                            _isMouseMiddleButtonClicking = false;
                            _prevMouseMovePos = Point.Empty;
                            isHandle = true;

                            // A middle double-click fits the image.
                            btnFit_Click(this, EventArgs.Empty);
                        }
                    }
                    break;

                case NativeMethods.WM_MOUSELEAVE:
                    {
                        // Leaving the window disables wheel zoom until the next WM_SETCURSOR.
                        _canMouseWheelZoom = false;
                    }
                    break;

                default:
                    break;
            }

            if (isHandle)
            {
                return 0;
            }

            return WndProc(CustomWindowProcTargets.ImageWindow, hwnd, msg, wParam, lParam);
        }

        private int WndProc(CustomWindowProcTargets target, IntPtr hwnd, UInt32 msg, IntPtr wParam, IntPtr lParam)
        {
            // Looks up the saved procedure; the target must be in the map, which holds while its
            // hook is installed.
            return NativeMethods.CallWindowProc(_customWindowProcInfoMap[target].OriginalWindowProcHandle, hwnd, msg, wParam, lParam);
        }

        private void GetMouseWheelInfo(IntPtr mouseWheelWParam, out MouseKeys keyState, out int delta)
        {
            // Only the low 32 bits matter; on 64-bit the value is cut down unchecked.
            uint val = unchecked( IntPtr.Size == 8? (uint)mouseWheelWParam.ToInt64(): (uint)mouseWheelWParam.ToInt32() );
            // The low word is the key state and the high word the signed delta; e.g. 0xFF880000
            // gives keys None and delta -120, one notch toward the user.
            keyState = (MouseKeys)( (short)(val & 0xFFFF) );
            delta = (int)( (short)(val >> 16) );
        }

        private MouseButtons ConvertMouseButtons(MouseKeys value)
        {
            MouseButtons btn = MouseButtons.None;
            if( MouseKeys.LButton == (value & MouseKeys.LButton))
            {
                btn |= MouseButtons.Left;
            }
            if( MouseKeys.RButton == (value & MouseKeys.RButton))
            {
                btn |= MouseButtons.Right;
            }
            if( MouseKeys.MButton == (value & MouseKeys.MButton))
            {
                btn |= MouseButtons.Middle;
            }

            return btn;
        }

        private Point GetPoint(IntPtr xyLParam)
        {
            uint val = unchecked( IntPtr.Size == 8? (uint)xyLParam.ToInt64(): (uint)xyLParam.ToInt32() );
            // Both halves are signed 16-bit so negative coordinates survive; e.g. 0x0010FFFE gives
            // x -2, y 16.
            int x = (short)(val & 0xffff);
            int y = (short)(val >> 16);
            return new Point(x, y);
        }

        #region AutoScroll methods

        /// <summary>
        /// Flags each edge that pos lies within 20 pixels of; a window 40 or fewer pixels tall can
        /// report Top and Bottom together.
        /// </summary>
        private AnchorStyles GetAutoScrollStyle(Point pos)
        {
            AnchorStyles result = AnchorStyles.None;
            if (CORNER_SIZE_AUTO_SCROLL >= pos.Y)
            {
                // TOP
                result |= AnchorStyles.Top;
            }
            if (pos.Y >= ImageWindow.Height - CORNER_SIZE_AUTO_SCROLL)
            {
                // BOTTOM
                result |= AnchorStyles.Bottom;
            }
            if (pos.X >= ImageWindow.Width - CORNER_SIZE_AUTO_SCROLL)
            {
                // RIGHT
                result |= AnchorStyles.Right;
            }
            if (CORNER_SIZE_AUTO_SCROLL >= pos.X)
            {
                // LEFT
                result |= AnchorStyles.Left;
            }

            return result;
        }

        /// <summary>
        /// The step is a tenth of the window size; e.g. height 480 gives 48 pixels. When opposite
        /// edges are both flagged, Bottom and Left win because they are checked last.
        /// </summary>
        private void SetAutoScrollMoveValue(AnchorStyles style)
        {
            int x = 0;
            int y = 0;

            // TOP
            if (AnchorStyles.Top == (style & AnchorStyles.Top))
            {
                y = -(ImageWindow.Height / 10);
            }

            // BOTTOM
            if (AnchorStyles.Bottom == (style & AnchorStyles.Bottom))
            {
                y = (ImageWindow.Height / 10);
            }

            // RIGHT
            if (AnchorStyles.Right == (style & AnchorStyles.Right))
            {
                x = (ImageWindow.Width / 10);
            }

            // LEFT
            if (AnchorStyles.Left == (style & AnchorStyles.Left))
            {
                x = -(ImageWindow.Width / 10);
            }

            _autoScrollMovePos.X = x;
            _autoScrollMovePos.Y = y;

            return;
        }
        #endregion


        #region ZoomCenter methods

        /// <summary>
        /// 特定の座標を中心にして拡大・縮小する
        /// </summary>
        /// <param name="zoomRatio">
        /// zoom 処理を行う比率の値
        /// </param>
        /// <param name="centerPos">
        /// 拡大・縮小の中心にする Client 座標の位置
        /// </param>
        private void ZoomCenterPosition(double zoomRatio, Point centerPos)
        {
            // 画像のクライアント座標の位置を取得
            Point imgClientPos = ImageWindow.origin;
            // Keeps the image point under centerPos fixed: the new origin works out to centerPos +
            // (origin - centerPos) * new / old magnification.
            Point afterImgClientPos = ImageWindow.origin;

            // 拡大・縮小する中心位置とクライアント座標の距離を求める
            double beforeGapImgPosX = (imgClientPos.X - centerPos.X) / ImageWindow.GetMagnification;
            double beforeGapImgPosY = (imgClientPos.Y - centerPos.Y) / ImageWindow.GetMagnification;

            // 拡大率を更新
            SetMagnification(zoomRatio);

            Point gapPos = Point.Empty;

            // Reads the magnification the ValueChanged handler wrote during SetMagnification, so
            // the zoom must be set before this point.
            double gapImgPosX = (imgClientPos.X - centerPos.X) / ImageWindow.magnification;

            // gapX = (origin - center) * (1 - new/old). Example: origin 0, center 100 and
            // magnification 1 to 1.15 give -100/1.15 + 100 = 13.04, times 1.15 = 15, so the origin
            // moves to -15 and image pixel (100 + 15) / 1.15 = 100 stays under the cursor.
            double gapX = (gapImgPosX - beforeGapImgPosX) * ImageWindow.magnification;
            // Same sub-pixel carry as the buttons, shared through the same fields.
            _zoomGapPosX += gapX - (int)gapX;
            if (Math.Abs(_zoomGapPosX) > 1.0)
            {
                gapX += _zoomGapPosX;
                _zoomGapPosX %= 1.0;
            }
            gapPos.X = (int)gapX;

            double gapImgPosY = (imgClientPos.Y - centerPos.Y) / ImageWindow.magnification;

            double gapY = (gapImgPosY - beforeGapImgPosY) * ImageWindow.magnification;
            _zoomGapPosY += gapY - (int)gapY;
            if (Math.Abs(_zoomGapPosY) > 1.0)
            {
                gapY += _zoomGapPosY;
                _zoomGapPosY %= 1.0;
            }
            gapPos.Y = (int)gapY;

            // 求めた距離分座標をずらす
            afterImgClientPos.Offset(-gapPos.X, -gapPos.Y);

            // 画像のクライアント座標を更新
            ImageWindow.origin = afterImgClientPos;
        }

        #endregion
        #endregion
        #endregion

    }
}
