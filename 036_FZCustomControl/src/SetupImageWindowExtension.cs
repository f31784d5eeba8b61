/*
 * Draws one Figure onto a SetupImageWindow's Graphics and maps image coordinates to screen pixels
 * using the window's magnification and origin. DrawFigure2 is the entry point: it builds a pen
 * from the figure's colour and width, switches on the figure type and passes each point through
 * fixpos_x and fixpos_y. Arcs are drawn by _DrawArc as one-degree line segments, and arrowed lines
 * get their heads from DrawArrow. Anti-aliasing is on for the whole call and is set back to
 * Default at the end, so later drawing on the same Graphics is not anti-aliased.
 */
using System;
using System.Drawing;


namespace FZ_CustomControl
{
    /// <summary>
    /// 절대 좌표를 화면에 그려주고, 상대좌표의 모드를 지원하는 확장함수, 오로지 SetupImageWindow안에서만 이 확장함수 사용 가능 
    /// </summary>
    public static class SetupImageWindowExtension
    {
        #region 절대좌표를 화면에 그려주고, 상대좌표의 모드를 지원하는 확장함수
        /// <summary>
        /// Coordinates inside fig are in image units, and sizes become screen pixels by multiplying
        /// by GetMagnification. The ±10 and ±9 centre markers are added after mapping, so they stay
        /// the same size at every zoom. The method returns without drawing when the window has no
        /// Graphics.
        /// </summary>
        public static void DrawFigure2(this SetupImageWindow img, Figure fig)
        {
            Graphics gr = img.Graphic;
            
            if (gr == null) return;
            gr.SmoothingMode = System.Drawing.Drawing2D.SmoothingMode.AntiAlias;

            Pen pen = new Pen(fig.Color);
            pen.Width = fig.Width;
            // A figure in DRAW_MODE.NOT is drawn dashed, 5 on and 3 off with round dash caps.
            // Every other mode keeps a solid pen.
            if (fig.mode == DRAW_MODE.NOT)
            {
                pen.DashStyle = System.Drawing.Drawing2D.DashStyle.Custom;
                pen.DashPattern = new float[] { 5, 3 };
                pen.DashCap = System.Drawing.Drawing2D.DashCap.Round;
            }
            // This is the arrow shaft length in image units, and DrawArrow makes each barb a third
            // of it.
            int aw_size = 50;
            double th;
            double cosTh, sinTh;
            int gapX, gapY;

            switch (fig.type)
            {
                case FIG_TYPE.BOX:
                    // Taking the Min of each corner pair gives the top-left, so the box comes out
                    // the same whichever corner is stored first. For example, x1=40 and x2=10 at
                    // magnification 2 give left fixpos_x(10) and width 60.
                    gr.DrawRectangle(
                        pen,
                        fixpos_x(img, Math.Min(fig.Box.x1, fig.Box.x2)),
                        fixpos_y(img, Math.Min(fig.Box.y1, fig.Box.y2)),
                        (int)(Math.Abs(fig.Box.x2 - fig.Box.x1) * img.GetMagnification),
                        (int)(Math.Abs(fig.Box.y2 - fig.Box.y1) * img.GetMagnification));
                    break;
                case FIG_TYPE.LINE:
                    gr.DrawLine(
                        pen,
                        fixpos_x(img, fig.Line.x1),
                        fixpos_y(img, fig.Line.y1),
                        fixpos_x(img, fig.Line.x2),
                        fixpos_y(img, fig.Line.y2));
                    // The head sits beyond the end point. th has π/2 taken off here and DrawArrow
                    // adds it back, so the shaft runs along the line, starting offset units from
                    // x1,y1. For a line from (0,0) to (30,40) the length is 50, so the shaft spans
                    // 60 to 110 image units along that direction.
                    if (fig.Line.arrow == true)
                    {
                        int offset;
                        offset = (int)Math.Sqrt(Math.Pow(fig.Line.y2 - fig.Line.y1, 2) + Math.Pow(fig.Line.x2 - fig.Line.x1, 2));
                        th = Math.Atan2(fig.Line.y2 - fig.Line.y1, fig.Line.x2 - fig.Line.x1) - Math.PI / 2;
                        DrawArrow(img, gr, pen, new Point(fig.Line.x1, fig.Line.y1), offset + 10, th, aw_size);
                    }
                    break;
                case FIG_TYPE.LINEW:
                    int offset2;
                    offset2 = (int)Math.Sqrt(Math.Pow(fig.LineW.y2 - fig.LineW.y1, 2) + Math.Pow(fig.LineW.x2 - fig.LineW.x1, 2));
                    // th is perpendicular to the line, so gapX and gapY are the x and y offsets
                    // of a point w pixels away at right angles to it. This gives the two side
                    // lines and the end caps of the band.
                    th = Math.Atan2(fig.LineW.y2 - fig.LineW.y1, fig.LineW.x2 - fig.LineW.x1) - Math.PI / 2;
                    cosTh = Math.Cos(th);
                    sinTh = Math.Sin(th);
                    // The gaps are truncated to whole image units. For w = 5 on a 45-degree line,
                    // gapX becomes 3 and gapY becomes -3, not ±3.54.
                    gapX = (int)(fig.LineW.w * cosTh);
                    gapY = (int)(fig.LineW.w * sinTh);

                    // This draws the centre line, then the two sides at minus and plus the gap,
                    // then the two caps joining the side ends at each end point. The result is a
                    // closed band 2w wide with the centre line inside it.
                    gr.DrawLine(
                        pen,
                        fixpos_x(img, fig.LineW.x1),
                        fixpos_y(img, fig.LineW.y1),
                        fixpos_x(img, fig.LineW.x2),
                        fixpos_y(img, fig.LineW.y2));

                    gr.DrawLine(
                        pen,
                        fixpos_x(img, fig.LineW.x1 - gapX),
                        fixpos_y(img, fig.LineW.y1 - gapY),
                        fixpos_x(img, fig.LineW.x2 - gapX),
                        fixpos_y(img, fig.LineW.y2 - gapY));

                    gr.DrawLine(
                        pen,
                        fixpos_x(img, fig.LineW.x1 + gapX),
                        fixpos_y(img, fig.LineW.y1 + gapY),
                        fixpos_x(img, fig.LineW.x2 + gapX),
                        fixpos_y(img, fig.LineW.y2 + gapY));

                    gr.DrawLine(
                        pen,
                        fixpos_x(img, fig.LineW.x1 - gapX),
                        fixpos_y(img, fig.LineW.y1 - gapY),
                        fixpos_x(img, fig.LineW.x1 + gapX),
                        fixpos_y(img, fig.LineW.y1 + gapY));

                    gr.DrawLine(
                        pen,
                        fixpos_x(img, fig.LineW.x2 - gapX),
                        fixpos_y(img, fig.LineW.y2 - gapY),
                        fixpos_x(img, fig.LineW.x2 + gapX),
                        fixpos_y(img, fig.LineW.y2 + gapY));

                    // The arrow is placed the same way as for LINE, and offset here equals
                    // offset2.
                    if (fig.LineW.arrow == true)
                    {
                        int offset;
                        offset = (int)Math.Sqrt(Math.Pow(fig.LineW.y2 - fig.LineW.y1, 2) + Math.Pow(fig.LineW.x2 - fig.LineW.x1, 2));
                        th = Math.Atan2(fig.LineW.y2 - fig.LineW.y1, fig.LineW.x2 - fig.LineW.x1) - Math.PI / 2;
                        DrawArrow(img, gr, pen, new Point(fig.LineW.x1, fig.LineW.y1), offset + 10, th, aw_size);
                    }
                    break;
                case FIG_TYPE.CIRCLE:
                    // The bounding square's top-left is the centre minus r in image units, and its
                    // side is the diameter scaled to screen pixels.
                    gr.DrawEllipse(
                        pen,
                        fixpos_x(img, fig.Circle.cx - fig.Circle.r),
                        fixpos_y(img, fig.Circle.cy - fig.Circle.r),
                        (int)(fig.Circle.r * 2 * img.GetMagnification),
                        (int)(fig.Circle.r * 2 * img.GetMagnification));

                    // A cross of ±10 screen pixels marks the centre.
                    gr.DrawLine(pen, fixpos_x(img, fig.Circle.cx) - 10, fixpos_y(img, fig.Circle.cy), fixpos_x(img, fig.Circle.cx) + 10, fixpos_y(img, fig.Circle.cy));
                    gr.DrawLine(pen, fixpos_x(img, fig.Circle.cx), fixpos_y(img, fig.Circle.cy) - 10, fixpos_x(img, fig.Circle.cx), fixpos_y(img, fig.Circle.cy) + 10);
                    break;
                case FIG_TYPE.CIRCLEW:
                    // The outer ring has radius r + w and the inner ring has radius r - w, so
                    // together they bound a band 2w wide around the circle.
                    gr.DrawEllipse(
                        pen,
                        fixpos_x(img, fig.CircleW.cx - fig.CircleW.r - fig.CircleW.w),
                        fixpos_y(img, fig.CircleW.cy - fig.CircleW.r - fig.CircleW.w),
                        (int)((fig.CircleW.r * 2 + fig.CircleW.w * 2) * img.GetMagnification),
                        (int)((fig.CircleW.r * 2 + fig.CircleW.w * 2) * img.GetMagnification));

                    gr.DrawEllipse(
                        pen,
                        fixpos_x(img, fig.CircleW.cx - fig.CircleW.r + fig.CircleW.w),
                        fixpos_y(img, fig.CircleW.cy - fig.CircleW.r + fig.CircleW.w),
                        (int)((fig.CircleW.r * 2 - fig.CircleW.w * 2) * img.GetMagnification),
                        (int)((fig.CircleW.r * 2 - fig.CircleW.w * 2) * img.GetMagnification));

                    gr.DrawLine(pen, fixpos_x(img, fig.CircleW.cx) - 10, fixpos_y(img, fig.CircleW.cy), fixpos_x(img, fig.CircleW.cx) + 10, fixpos_y(img, fig.CircleW.cy));
                    gr.DrawLine(pen, fixpos_x(img, fig.CircleW.cx), fixpos_y(img, fig.CircleW.cy) - 10, fixpos_x(img, fig.CircleW.cx), fixpos_y(img, fig.CircleW.cy) + 10);
                    break;
                case FIG_TYPE.ELLIPSE:
                    // rx and ry size the width and height separately, giving a bounding box of 2rx
                    // by 2ry image units.
                    gr.DrawEllipse(
                        pen,
                        fixpos_x(img, fig.Ellipse.cx - fig.Ellipse.rx),
                        fixpos_y(img, fig.Ellipse.cy - fig.Ellipse.ry),
                        (int)(fig.Ellipse.rx * 2 * img.GetMagnification),
                        (int)(fig.Ellipse.ry * 2 * img.GetMagnification));

                    gr.DrawLine(pen, fixpos_x(img, fig.Ellipse.cx) - 10, fixpos_y(img, fig.Ellipse.cy), fixpos_x(img, fig.Ellipse.cx) + 10, fixpos_y(img, fig.Ellipse.cy));
                    gr.DrawLine(pen, fixpos_x(img, fig.Ellipse.cx), fixpos_y(img, fig.Ellipse.cy) - 10, fixpos_x(img, fig.Ellipse.cx), fixpos_y(img, fig.Ellipse.cy) + 10);
                    break;
                case FIG_TYPE.POLYGON:
                    // Each vertex is joined to the one before it, and then the last is joined back
                    // to the first to close the outline. PCount must be at least 1, because x[0]
                    // and x[PCount - 1] are always read. Only the first PCount entries are used.
                    for (int j = 1; j < fig.Polygon.PCount; j++)
                    {
                        gr.DrawLine(
                            pen,
                            fixpos_x(img, fig.Polygon.x[j]),
                            fixpos_y(img, fig.Polygon.y[j]),
                            fixpos_x(img, fig.Polygon.x[j - 1]),
                            fixpos_y(img, fig.Polygon.y[j - 1]));
                    }
                    gr.DrawLine(
                        pen,
                        fixpos_x(img, fig.Polygon.x[0]),
                        fixpos_y(img, fig.Polygon.y[0]),
                        fixpos_x(img, fig.Polygon.x[fig.Polygon.PCount - 1]),
                        fixpos_y(img, fig.Polygon.y[fig.Polygon.PCount - 1]));

                    break;
                case FIG_TYPE.CROSS:
                    // The pen is replaced by a one-pixel white pen, so fig.Width and the dash
                    // style do not apply. Three parallel strokes per axis make a white cross 3
                    // pixels thick and ±10 long.
                    pen = new Pen(Color.White);
                    gr.DrawLine(pen, fixpos_x(img, fig.Cross.x) - 10, fixpos_y(img, fig.Cross.y) - 1, fixpos_x(img, fig.Cross.x) + 10, fixpos_y(img, fig.Cross.y) - 1);
                    gr.DrawLine(pen, fixpos_x(img, fig.Cross.x) - 10, fixpos_y(img, fig.Cross.y), fixpos_x(img, fig.Cross.x) + 10, fixpos_y(img, fig.Cross.y));
                    gr.DrawLine(pen, fixpos_x(img, fig.Cross.x) - 10, fixpos_y(img, fig.Cross.y) + 1, fixpos_x(img, fig.Cross.x) + 10, fixpos_y(img, fig.Cross.y) + 1);
                    gr.DrawLine(pen, fixpos_x(img, fig.Cross.x) - 1, fixpos_y(img, fig.Cross.y) - 10, fixpos_x(img, fig.Cross.x) - 1, fixpos_y(img, fig.Cross.y) + 10);
                    gr.DrawLine(pen, fixpos_x(img, fig.Cross.x), fixpos_y(img, fig.Cross.y) - 10, fixpos_x(img, fig.Cross.x), fixpos_y(img, fig.Cross.y) + 10);
                    gr.DrawLine(pen, fixpos_x(img, fig.Cross.x) + 1, fixpos_y(img, fig.Cross.y) - 10, fixpos_x(img, fig.Cross.x) + 1, fixpos_y(img, fig.Cross.y) + 10);
                        
                    // A one-pixel cross in fig.Color, ±9 long, is then drawn on top, so it sits
                    // inside a one-pixel white border at its sides and tips.
                    pen = new Pen(fig.Color);
                    gr.DrawLine(pen, fixpos_x(img, fig.Cross.x) - 9, fixpos_y(img, fig.Cross.y), fixpos_x(img, fig.Cross.x) + 9, fixpos_y(img, fig.Cross.y));
                    gr.DrawLine(pen, fixpos_x(img, fig.Cross.x), fixpos_y(img, fig.Cross.y) - 9, fixpos_x(img, fig.Cross.x), fixpos_y(img, fig.Cross.y) + 9);
                    break;
                case FIG_TYPE.ARC:
                    // The centre is mapped and the radius scaled before the call, so _DrawArc
                    // works only in screen pixels. The angles are passed as degrees.
                    _DrawArc(
                        gr,
                        pen,
                        fixpos_x(img, fig.Arc.cx),
                        fixpos_y(img, fig.Arc.cy),
                        (int)(fig.Arc.r * img.GetMagnification),
                        fig.Arc.start_th,
                        fig.Arc.end_th);
                    gr.DrawLine(pen, fixpos_x(img, fig.Arc.cx) - 10, fixpos_y(img, fig.Arc.cy), fixpos_x(img, fig.Arc.cx) + 10, fixpos_y(img, fig.Arc.cy));
                    gr.DrawLine(pen, fixpos_x(img, fig.Arc.cx), fixpos_y(img, fig.Arc.cy) - 10, fixpos_x(img, fig.Arc.cx), fixpos_y(img, fig.Arc.cy) + 10);
                    break;
                case FIG_TYPE.ARCW:
                    // Both radii are scaled up front because the end caps below are computed
                    // directly in screen space.
                    int radius_a = (int)((fig.ArcW.r - fig.ArcW.w) * img.GetMagnification);
                    int radius_b = (int)((fig.ArcW.r + fig.ArcW.w) * img.GetMagnification);

                    _DrawArc(
                        gr,
                        pen,
                        fixpos_x(img, fig.ArcW.cx),
                        fixpos_y(img, fig.ArcW.cy),
                        radius_a,
                        fig.ArcW.start_th,
                        fig.ArcW.end_th);

                    _DrawArc(
                        gr,
                        pen,
                        fixpos_x(img, fig.ArcW.cx),
                        fixpos_y(img, fig.ArcW.cy),
                        radius_b,
                        fig.ArcW.start_th,
                        fig.ArcW.end_th);


                    // Each cap is a radial line from the inner arc to the outer arc at one end
                    // angle, with the angle converted from degrees to radians. With start_th 90
                    // and radii 20 and 30, the cap runs from 20 to 30 pixels straight below the
                    // centre, because screen y grows downward.
                    int x1 = (int)(fixpos_x(img, fig.ArcW.cx) + radius_a * Math.Cos(fig.ArcW.start_th * Math.PI / 180.0));
                    int y1 = (int)(fixpos_y(img, fig.ArcW.cy) + radius_a * Math.Sin(fig.ArcW.start_th * Math.PI / 180.0));
                    int x2 = (int)(fixpos_x(img, fig.ArcW.cx) + radius_b * Math.Cos(fig.ArcW.start_th * Math.PI / 180.0));
                    int y2 = (int)(fixpos_y(img, fig.ArcW.cy) + radius_b * Math.Sin(fig.ArcW.start_th * Math.PI / 180.0));

                    int xu1 = (int)(fixpos_x(img, fig.ArcW.cx) + radius_a * Math.Cos(fig.ArcW.end_th * Math.PI / 180.0));
                    int yu1 = (int)(fixpos_y(img, fig.ArcW.cy) + radius_a * Math.Sin(fig.ArcW.end_th * Math.PI / 180.0));
                    int xu2 = (int)(fixpos_x(img, fig.ArcW.cx) + radius_b * Math.Cos(fig.ArcW.end_th * Math.PI / 180.0));
                    int yu2 = (int)(fixpos_y(img, fig.ArcW.cy) + radius_b * Math.Sin(fig.ArcW.end_th * Math.PI / 180.0));

                    gr.DrawLine(pen, x1, y1, x2, y2);
                    gr.DrawLine(pen, xu1, yu1, xu2, yu2);

                    gr.DrawLine(pen, fixpos_x(img, fig.ArcW.cx) - 10, fixpos_y(img, fig.ArcW.cy), fixpos_x(img, fig.ArcW.cx) + 10, fixpos_y(img, fig.ArcW.cy));
                    gr.DrawLine(pen, fixpos_x(img, fig.ArcW.cx), fixpos_y(img, fig.ArcW.cy) - 10, fixpos_x(img, fig.ArcW.cx), fixpos_y(img, fig.ArcW.cy) + 10);
                    break;
                case FIG_TYPE.TEXT:
                    break;
            }

            gr.SmoothingMode = System.Drawing.Drawing2D.SmoothingMode.Default;
        }


        /// <summary>
        /// This overload passes ArrowHead = 1, so the head is drawn only at the far end of the
        /// shaft.
        /// </summary>
        private static void DrawArrow(this SetupImageWindow img, Graphics g, Pen pen, Point StartPos, double offset, double angle, double length)
        {
            DrawArrow(img, g, pen, StartPos, offset, angle, length, 1);
        }

        /// <summary>
        /// ArrowHead is a bit mask: bit 1 puts two barbs at the shaft end, bit 2 puts two at the
        /// shaft start, and 3 gives both. With neither bit set, nothing is drawn. StartPos, offset
        /// and length are in image units and are mapped only when each line is drawn.
        /// </summary>
        private static void DrawArrow(this SetupImageWindow img, Graphics g, Pen pen, Point StartPos, double offset, double angle, double length, int ArrowHead)
        {
            double pos_start_x, pos_start_y, pos_end_x, pos_end_y;
            double pos_barb_x, pos_barb_y;
            // Adding π/2 undoes the -π/2 the callers subtract, so these point along the shaft
            // direction.
            double cosAngle = Math.Cos(angle + Math.PI / 2);
            double sinAngle = Math.Sin(angle + Math.PI / 2);
            pos_start_x = StartPos.X + cosAngle * offset;
            pos_start_y = StartPos.Y + sinAngle * offset;
            pos_end_x = StartPos.X + cosAngle * (length + offset);
            pos_end_y = StartPos.Y + sinAngle * (length + offset);

            if ((ArrowHead & 1) != 0)
            {
                g.DrawLine(pen, fixpos_x(img, pos_start_x), fixpos_y(img, pos_start_y), fixpos_x(img, pos_end_x), fixpos_y(img, pos_end_y));
                // Each barb is length/3 long (about 16.7 units for 50) and leaves the tip at angle
                // minus one of two fixed offsets, one offset per barb.
                cosAngle = Math.Cos(angle - 1.1938052083641213);
                sinAngle = Math.Sin(angle - 1.1938052083641213);
                pos_barb_x = pos_end_x + cosAngle * length / 3;
                pos_barb_y = pos_end_y + sinAngle * length / 3;
                g.DrawLine(pen, fixpos_x(img, pos_barb_x), fixpos_y(img, pos_barb_y), fixpos_x(img, pos_end_x), fixpos_y(img, pos_end_y));

                cosAngle = Math.Cos(angle - 1.9477874452256718);
                sinAngle = Math.Sin(angle - 1.9477874452256718);
                pos_barb_x = pos_end_x + cosAngle * length / 3;
                pos_barb_y = pos_end_y + sinAngle * length / 3;
                g.DrawLine(pen, fixpos_x(img, pos_barb_x), fixpos_y(img, pos_barb_y), fixpos_x(img, pos_end_x), fixpos_y(img, pos_end_y));
            }
            // This is the same construction placed at the start point, with the fixed offsets
            // added to angle instead of subtracted.
            if ((ArrowHead & 2) != 0)
            {
                g.DrawLine(pen, fixpos_x(img, pos_start_x), fixpos_y(img, pos_start_y), fixpos_x(img, pos_end_x), fixpos_y(img, pos_end_y));
                cosAngle = Math.Cos(angle + 1.1938052083641213);
                sinAngle = Math.Sin(angle + 1.1938052083641213);
                pos_barb_x = pos_start_x + cosAngle * length / 3;
                pos_barb_y = pos_start_y + sinAngle * length / 3;
                g.DrawLine(pen, fixpos_x(img, pos_barb_x), fixpos_y(img, pos_barb_y), fixpos_x(img, pos_start_x), fixpos_y(img, pos_start_y));
                cosAngle = Math.Cos(angle + 1.9477874452256718);
                sinAngle = Math.Sin(angle + 1.9477874452256718);
                pos_barb_x = pos_start_x + cosAngle * length / 3;
                pos_barb_y = pos_start_y + sinAngle * length / 3;
                g.DrawLine(pen, fixpos_x(img, pos_barb_x), fixpos_y(img, pos_barb_y), fixpos_x(img, pos_start_x), fixpos_y(img, pos_start_y));
            }
        }
        /// <summary>
        /// Centre and radius are in screen pixels and the angles in degrees. The arc is
        /// approximated by straight segments one degree apart with rising angle, which runs
        /// clockwise on screen.
        /// </summary>
        private static void _DrawArc(Graphics gr, Pen pen, int cx, int cy, int r, int th_s, int th_e)
        {
            // Both angles are brought into 0..359, and the start moves back one full turn when it
            // is larger than the end, so the sweep always runs upward to the end. For example, 350
            // to 10 becomes -10 to 10 and draws 20 segments. Equal angles, including 0 and 360,
            // draw nothing.
            th_s = th_s % 360;
            th_e = th_e % 360;
            while (th_s < 0) th_s += 360;
            while (th_e < 0) th_e += 360;
            if (th_s > th_e) th_s -= 360;
            int x, y;
            int x_before = (int)(cx + r * Math.Cos(th_s * Math.PI / 180.0));
            int y_before = (int)(cy + r * Math.Sin(th_s * Math.PI / 180.0));
            // Each step draws from the previous point to the new one, and the new point then
            // becomes the next start.
            for (int th = th_s + 1; th <= th_e; th++)
            {
                x = (int)(cx + r * Math.Cos(th * Math.PI / 180.0));
                y = (int)(cy + r * Math.Sin(th * Math.PI / 180.0));

                gr.DrawLine(pen, x, y, x_before, y_before);
                x_before = x;
                y_before = y;
            }
        }

        /// <summary>
        /// Scales x, shifts it by the origin, then adds half a magnified pixel less 0.5, which
        /// lands the point in the middle of its magnified block. With magnification 3.0, origin.X
        /// 10 and x 3, the result is 9 + 10 + 1.5 - 0.5 = 20, the middle of screen pixels 19 to 21.
        /// At magnification 1.0 the extra shift is zero.
        /// </summary>
        private static int fixpos_x(this SetupImageWindow img, double x)
        {
            return (int)Math.Round(x * img.GetMagnification + img.origin.X + (img.GetMagnification / 2) - 0.5);
        }
        /// <summary>
        /// This is the same mapping for y, using origin.Y.
        /// </summary>
        private static int fixpos_y(this SetupImageWindow img, double y)
        {
            return (int)Math.Round(y * img.GetMagnification + img.origin.Y + (img.GetMagnification / 2) - 0.5);
        }

        #endregion
    }
}
