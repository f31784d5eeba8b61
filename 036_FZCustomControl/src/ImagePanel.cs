/*
 * Paints an optional image and an optional one-pixel frame onto a panel. Each property setter
 * stores its value and then invalidates the panel, so the next OnPaint uses the new settings.
 * OnPaint draws the base background first, then the image in the chosen mode, then the frame on
 * top. An out-of-memory failure during painting goes to SharedClass rather than escaping the
 * paint.
 */
using System;
using System.Drawing;
using System.Windows.Forms;

namespace FZ_CustomControl
{
    /// <summary>
    /// A panel that shows an image behind its controls (centred, stretched or tiled) in a frame.
    /// </summary>
    public class ImagePanel : Panel
    {
        Image panelImage;
        DrawMode imageDrawMode = DrawMode.Center;
        Color borderColor = Color.Empty;
        bool transparentBackground;

        public ImagePanel()
        {
            // ResizeRedraw repaints the whole panel on every resize, which centred, stretched and
            // tiled images need because their layout depends on the client size; double buffering
            // stops that repaint from flickering.
            SetStyle(ControlStyles.AllPaintingInWmPaint | ControlStyles.OptimizedDoubleBuffer | ControlStyles.ResizeRedraw | ControlStyles.SupportsTransparentBackColor, true);
        }

        public Image PanelImage
        {
            get { return panelImage; }
            set { panelImage = value; Invalidate(); }
        }

        public DrawMode ImageDrawMode
        {
            get { return imageDrawMode; }
            set { imageDrawMode = value; Invalidate(); }
        }

        /// <summary>The frame colour; Color.Empty draws no frame.</summary>
        public Color BorderColor
        {
            get { return borderColor; }
            set { borderColor = value; Invalidate(); }
        }

        public bool TransparentBackground
        {
            get { return transparentBackground; }
            // Clearing BackColor here relies on SupportsTransparentBackColor, which the
            // constructor sets.
            set { transparentBackground = value; BackColor = Color.Empty; Invalidate(); }
        }

        protected override void OnPaint(PaintEventArgs e)
        {
            try
            {
                base.OnPaint(e);
                if (panelImage != null)
                {
                    Rectangle r = ClientRectangle;
                    switch (imageDrawMode)
                    {
                        case DrawMode.Stretch:
                            e.Graphics.DrawImage(panelImage, r);
                            break;
                        case DrawMode.Tile:
                            using (TextureBrush br = new TextureBrush(panelImage))
                                e.Graphics.FillRectangle(br, r);
                            break;
                        default:
                            // Centres the image at its own size, for example a 50-pixel-wide image
                            // in a 200-pixel panel starts at x = 75; an image larger than the
                            // panel gets a negative offset, so its middle shows and its edges are
                            // clipped.
                            e.Graphics.DrawImage(panelImage, (r.Width - panelImage.Width) / 2, (r.Height - panelImage.Height) / 2, panelImage.Width, panelImage.Height);
                            break;
                    }
                }
                if (borderColor != Color.Empty)
                {
                    using (Pen p = new Pen(borderColor))
                        e.Graphics.DrawRectangle(p, 0, 0, Width - 1, Height - 1);
                }
            }
            catch (OutOfMemoryException ex)
            {
                SharedClass.ExceptionOutOfMemory(ex);
            }
        }
    }
}
