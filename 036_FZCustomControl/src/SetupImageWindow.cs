/*
 * Shows an image in the window at a magnification and origin and maps points between window and
 * image coordinates both ways. The screen draws lines, rectangles, cursors and figure handles in
 * image coordinates while a repaint runs. OnPaint clears the window and draws either the set Image
 * or the base's own drawing, then lays ImageGraphic over it at the same scale. It then hands
 * e.Graphics to the drawing methods only while the DisplayUpdate handlers run, and draws the
 * selection frame last. An OutOfMemoryException during painting goes to
 * SharedClass.ExceptionOutOfMemory.
 */
using System;
using System.Drawing;
using System.Drawing.Drawing2D;
using System.Windows.Forms;

namespace FZ_CustomControl
{
    /// <summary>
    /// The image window of the setting screens: the unit's image (drawn by the controller, or the
    /// Image set here), with magnification and origin, and the figures and lines that the screen
    /// draws in image coordinates while DisplayUpdate runs.
    /// </summary>
    public class SetupImageWindow : FZ_FormBase.ImageWindowS
    {
        Color drawColor = Color.Green;
        int drawWidth = 1;
        Color frameColor = Color.LightBlue;
        bool frameVisible;
        uint frameWidth = 2;
        bool focused;
        bool transparentBackground;
        Image image;
        Image imageGraphic;
        Graphics graphic;

        /// <summary>Raised on every redraw, while Graphic draws on the window.</summary>
        public event EventHandler DisplayUpdate;

        public SetupImageWindow()
        {
            // Painting is done only in OnPaint, into an off-screen buffer, so the clear and the
            // layered drawing below do not show one by one.
            SetStyle(ControlStyles.AllPaintingInWmPaint | ControlStyles.OptimizedDoubleBuffer | ControlStyles.UserPaint, true);
        }

        /// <summary>
        /// DrawColor and DrawWidth do not repaint; they only affect pens that DrawPen makes later,
        /// so they are set before or during DisplayUpdate.
        /// </summary>
        public Color DrawColor { get { return drawColor; } set { drawColor = value; } }
        public int DrawWidth { get { return drawWidth; } set { drawWidth = value; } }
        public Color FrameColor { get { return frameColor; } set { frameColor = value; Invalidate(); } }
        public bool FrameVisible { get { return frameVisible; } set { frameVisible = value; Invalidate(); } }
        public uint FrameWidth { get { return frameWidth; } set { frameWidth = value; Invalidate(); } }
        public bool TransparentBackground { get { return transparentBackground; } set { transparentBackground = value; } }

        /// <summary>The selection frame: set, the frame shows (when FrameVisible).</summary>
        public new bool Focused
        {
            get { return focused; }
            set { focused = value; Invalidate(); }
        }

        /// <summary>An image shown instead of the unit's image.</summary>
        public Image Image
        {
            get { return image; }
            set { image = value; Invalidate(); }
        }

        /// <summary>An image laid over the window's image, at the same scale.</summary>
        public Image ImageGraphic
        {
            get { return imageGraphic; }
            set { imageGraphic = value; Invalidate(); }
        }

        /// <summary>The graphics of the redraw in progress (null outside DisplayUpdate).</summary>
        public Graphics Graphic { get { return graphic; } }

        /// <summary>
        /// Hides the base method with a property, so it is read without parentheses; GetLawPoint
        /// and ToWindow read it once per call.
        /// </summary>
        public new double GetMagnification { get { return base.GetMagnification(); } }

        /// <summary>The magnification in percent.</summary>
        public double ZoomRate
        {
            // Percent to factor: ZoomRate = 150 gives magnification 1.5. Zero or negative values
            // are ignored, and nothing repaints here.
            get { return magnification * 100.0; }
            set { if (value > 0) magnification = value / 100.0; }
        }

        public int ZoomPosX
        {
            get { return origin.X; }
            // The origin is rebuilt as a new Point holding the other coordinate, because only one
            // coordinate changes.
            set { origin = new Point(value, origin.Y); }
        }

        public int ZoomPosY
        {
            get { return origin.Y; }
            set { origin = new Point(origin.X, value); }
        }

        /// <summary>The image point under a window point.</summary>
        public Point GetLawPoint(int x, int y)
        {
            double mag = GetMagnification;
            // Floor, not truncation, so points left of or above the origin give negative image
            // coordinates. With origin (10,20) and magnification 2, window (15,25) gives (2,2),
            // and window x = 9 gives -1 rather than 0.
            return new Point((int)Math.Floor((x - origin.X) / mag), (int)Math.Floor((y - origin.Y) / mag));
        }

        public Point GetLawPoint(Point p)
        {
            return GetLawPoint(p.X, p.Y);
        }

        Point ToWindow(double x, double y)
        {
            double mag = GetMagnification;
            // Adds mag/2 - 0.5 so an image pixel maps to the middle of its magnified block. At
            // magnification 4 with origin 0, x = 1 gives 5.5, which rounds to 6; at magnification
            // 1 the shift is 0.
            return new Point((int)Math.Round(x * mag + origin.X + mag / 2 - 0.5), (int)Math.Round(y * mag + origin.Y + mag / 2 - 0.5));
        }

        Size ImageSize()
        {
            // A set Image decides the size ahead of the unit's image.
            if (image != null)
                return image.Size;
            int w = 0, h = 0;
            try
            {
                // A non-zero return or an exception leaves the size as 0 x 0, which SetZoomFit
                // treats as nothing to fit.
                if (FZ_FormBase.FZ_FormBase.GetImageSize(unitNo, subNo, ref w, ref h) != 0)
                    w = h = 0;
            }
            catch (Exception)
            {
            }
            return new Size(w, h);
        }

        /// <summary>Fits the whole image in the window, centred.</summary>
        public void SetZoomFit()
        {
            Size s = ImageSize();
            // With no image size or no window size the zoom is left unchanged, and the divisions
            // below never divide by zero.
            if (s.Width <= 0 || s.Height <= 0 || Width <= 0 || Height <= 0)
                return;
            // The smaller ratio makes the whole image fit. A 640 x 480 window and a 320 x 320
            // image give min(2, 1.5) = 1.5, and the origin becomes (80, 0).
            double mag = Math.Min((double)Width / s.Width, (double)Height / s.Height);
            BeginUpdate();
            magnification = mag;
            origin = new Point((int)((Width - s.Width * mag) / 2), (int)((Height - s.Height * mag) / 2));
            EndUpdate();
            Invalidate();
        }

        /// <summary>Shows the image at its own size, centred.</summary>
        public void SetZoomOriginal()
        {
            Size s = ImageSize();
            BeginUpdate();
            magnification = 1.0;
            // An image larger than the window gives a negative origin, so its middle shows: a
            // 640-wide window and a 1000-wide image give x = -180.
            origin = new Point((Width - s.Width) / 2, (Height - s.Height) / 2);
            EndUpdate();
            Invalidate();
        }

        Pen DrawPen()
        {
            // A new pen on each call; every caller disposes it with using.
            return new Pen(drawColor, drawWidth);
        }

        /// <summary>A line between two image points, in DrawColor/DrawWidth.</summary>
        public void DrawLine(int x1, int y1, int x2, int y2)
        {
            // Outside DisplayUpdate, graphic is null and the call draws nothing.
            if (graphic == null) return;
            using (Pen pen = DrawPen())
                graphic.DrawLine(pen, ToWindow(x1, y1), ToWindow(x2, y2));
        }

        public void DrawRectangle(int x1, int y1, int x2, int y2)
        {
            if (graphic == null) return;
            // The corners are ordered first, so any two opposite corners give the same rectangle
            // with a non-negative width and height.
            Point a = ToWindow(Math.Min(x1, x2), Math.Min(y1, y2));
            Point b = ToWindow(Math.Max(x1, x2), Math.Max(y1, y2));
            using (Pen pen = DrawPen())
                graphic.DrawRectangle(pen, a.X, a.Y, b.X - a.X, b.Y - a.Y);
        }

        /// <summary>A cross over the whole window through an image point.</summary>
        public void DrawCursor(double x, double y)
        {
            if (graphic == null) return;
            Point p = ToWindow(x, y);
            using (Pen pen = DrawPen())
            {
                // The lines span the whole window, not just the image area.
                graphic.DrawLine(pen, 0, p.Y, Width, p.Y);
                graphic.DrawLine(pen, p.X, 0, p.X, Height);
            }
        }

        public void DrawFigure(Figure fig)
        {
            this.DrawFigure2(fig);
        }

        /// <summary>The handles (small squares) of a figure, to drag its points.</summary>
        public void DrawFigureHandle(Figure fig)
        {
            if (graphic == null) return;
            // Handles use the figure's own colour at width 1, not DrawColor or DrawWidth.
            using (Pen pen = new Pen(fig.Color))
            {
                for (int i = 0; i < fig.HandleCount(); i++)
                {
                    Point h = fig.HandlePoint(i);
                    Point p = ToWindow(h.X, h.Y);
                    // A 6 x 6 square centred on the handle's window point.
                    graphic.DrawRectangle(pen, p.X - 3, p.Y - 3, 6, 6);
                }
            }
        }

        protected override void OnPaint(PaintEventArgs e)
        {
            try
            {
                // A designer gets only the base paint, with no image, handlers or frame.
                if (Site != null && Site.DesignMode)
                {
                    base.OnPaint(e);
                    return;
                }
                // The base paint runs only when no Image is set, so a set Image takes its place.
                e.Graphics.Clear(BackColor);
                if (image == null)
                    base.OnPaint(e);
                double mag = GetMagnification;
                if (image != null)
                {
                    // Nearest neighbour keeps enlarged pixels as sharp blocks; bilinear smooths
                    // the image when it is reduced.
                    e.Graphics.InterpolationMode = mag >= 1 ? InterpolationMode.NearestNeighbor : InterpolationMode.Bilinear;
                    e.Graphics.DrawImage(image, new RectangleF(origin.X, origin.Y, (float)(image.Width * mag), (float)(image.Height * mag)));
                }
                // The overlay uses the same origin and magnification, so its pixels line up with
                // those of an image of the same size.
                if (imageGraphic != null)
                    e.Graphics.DrawImage(imageGraphic, new RectangleF(origin.X, origin.Y, (float)(imageGraphic.Width * mag), (float)(imageGraphic.Height * mag)));
                // Handlers draw through Graphic only for this call; the finally block clears it
                // even if a handler throws.
                graphic = e.Graphics;
                try
                {
                    if (DisplayUpdate != null)
                        DisplayUpdate(this, EventArgs.Empty);
                }
                finally
                {
                    graphic = null;
                }
                // The frame is drawn after the handlers, so it lies on top of them. Each pass
                // steps one pixel inward: with FrameWidth 2 the rectangles are (0,0,W-1,H-1) and
                // then (1,1,W-3,H-3).
                if (frameVisible && focused)
                {
                    using (Pen p = new Pen(frameColor))
                    {
                        for (int i = 0; i < frameWidth; i++)
                            e.Graphics.DrawRectangle(p, i, i, Width - i * 2 - 1, Height - i * 2 - 1);
                    }
                }
            }
            catch (OutOfMemoryException ex)
            {
                // Only running out of memory is caught; any other exception from painting or from
                // a handler propagates.
                SharedClass.ExceptionOutOfMemory(ex);
            }
        }
    }
}
