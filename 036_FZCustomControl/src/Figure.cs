/*
 * Models one editable shape (box, line, line with width, circle, ring, ellipse, polygon, cross,
 * arc with width) and handles dragging it by its handles. ClickHandle picks what the pointer
 * grabbed and stores it in HoldHandle: a 1-based handle number, 999 for moving the whole shape, or
 * -1 for nothing. It also resets the snapping flags. Each later MoveFigure call reads HoldHandle
 * and changes only that shape's fields. FixFigure then tidies the result and turns snapping off.
 * HandleCount and HandlePoint give the handle positions that ClickHandle tests, and
 * GetExtRectangle gives the bounding box used both for hit testing and for the cross-shaped handle
 * area.
 */
using System;
using System.Drawing;

using FZ_FormBase;

namespace FZ_CustomControl
{
    // 描画する図形のクラス
    public partial class Figure
    {
        // パラメータ
        private const int HandleSize = 20;                  // 頂点ハンドルの数
        /// <summary>
        /// Ten polygon vertices at most, half of HandleSize. Both constructors size Polygon.x and
        /// Polygon.y to this, and ClickHandle refuses to insert a vertex once PCount reaches it.
        /// </summary>
        private const int PolygonCornerMax = HandleSize / 2;// 多角形の点数
        /// <summary>
        /// Snap distance in figure units. The LINEW branch of MoveFigure divides it by zoomrate so
        /// the on-screen distance stays the same at every zoom. The ELLIPSE branch uses it
        /// unscaled.
        /// </summary>
        private const int FIT_RANGE = 30;                      // 縦横などの吸着を発動する範囲 
        /// <summary>
        /// Set by ClickHandle and read by MoveFigure and FixFigure. Values 1 and up are a handle
        /// number one higher than the HandlePoint index, 999 means move the whole figure, and -1
        /// means nothing is held.
        /// </summary>
        private int HoldHandle;                             // 現在移動中のハンドル


        //------------------------
        // 吸着関係
        private bool justfit;                                // 吸着発動中
        /// <summary>
        /// justfit lets snapping run during the current drag and is turned on by ClickHandle.
        /// justfit_ex records that a snap has already happened in this drag. Once the pointer
        /// leaves the snap range after a snap, justfit is cleared, so snapping stays off until the
        /// next ClickHandle.
        /// </summary>
        private bool justfit_ex;                             // 吸着発動
        /// <summary>
        /// Static, so one value is shared by every Figure. It is the lower limit for LINEW and
        /// CIRCLEW widths set through their width handles.
        /// </summary>
        internal static int MinWidth;                    // 最小幅

        //-------------------------------------
        // 図形の種類
        public FIG_TYPE type;                               // 図形の種類
        //-------------------------------------
        // 各図形パラメータ
        public BOX Box;                                     // 四角形
        public LINE Line;                                   // 直線
        public LINEW LineW;                                 // 幅付き直線
        public CIRCLE Circle;                               // 円
        public CIRCLEW CircleW;                             // 幅付き円
        public ELLIPSE Ellipse;                             // 楕円
        public POLYGON Polygon;                             // 多角形
        public CROSS Cross;                                 // 十時カーソル
        public ARC Arc;                                     // 円弧
        public ARCW ArcW;                                   // 幅付き円弧
        /// <summary>
        /// The three points that define the ARCW arc: [0] at the start angle, [1] at the end angle
        /// and [2] a point on the arc between them, all at radius ArcW.r. MoveFigure handles 1–3
        /// move these points and rebuild the arc from them. RefreshArcMidHandle and FixFigure
        /// rebuild the points from the arc.
        /// </summary>
        private Point[] pArcHandle;                         // 幅付き円弧
        //-------------------------------------
        // 図形共通パラメータ
        public Color Color;                                 // 色
        public int Width = 1;                               // 太さ
        public DRAW_MODE mode;                              // 反転/OR
        public int PaintFill;                               // ベタ/*Drawのみ
        public int LineStyle;                               // 点線/*Drawのみ
        //-------------------------------------
        // ハンドル関係
        public bool Selected;                               // 選択中かどうか
        //------------------------
        // 楕円だけ
        private double ellipse_rate = 1.0;              // 楕円のa/b比率

        //-----------------------------
        // コンストラクタ
        public Figure(FIG_TYPE _type, DRAW_MODE _mode, Color _color)
        {
            // The polygon arrays always get full capacity, so a vertex can be inserted later
            // without reallocating. Clone relies on this to copy vertices into a new Figure.
            Polygon.x = new int[PolygonCornerMax];
            Polygon.y = new int[PolygonCornerMax];

            type = _type;
            mode = _mode;
            Color = _color;
            pArcHandle = new Point[3];
        }

        // コンストラクタ
        public Figure()
        {
            // Same storage setup as the other constructor, with an empty figure type, OR drawing
            // and green as defaults.
            type = FIG_TYPE.NOTHING;
            mode = DRAW_MODE.OR;
            Color = Color.Green;
            Polygon.x = new int[PolygonCornerMax];
            Polygon.y = new int[PolygonCornerMax];
            pArcHandle = new Point[3];
        }

        //------------------------------
        // 外接矩形を求める関数
        public Rectangle GetExtRectangle()
        {
            int l, t, r, b;
            // Sentinels for the minimum and maximum search. They are only replaced by real values
            // in the branches that assign them or, for POLYGON, when PCount is above zero. TEXT,
            // unknown types and empty polygons keep them, which gives a rectangle with negative
            // width and height.
            l = 9999999;
            t = 9999999;
            r = -9999999;
            b = -9999999;

            switch (type)
            {
                case FIG_TYPE.BOX:
                    // Takes x1,y1 as the top-left corner and x2,y2 as the bottom-right. FixFigure
                    // keeps this true by swapping reversed coordinates after a drag.
                    l = Box.x1; t = Box.y1; r = Box.x2; b = Box.y2;
                    break;
                case FIG_TYPE.LINE:
                    l = Math.Min(Line.x1, Line.x2);
                    t = Math.Min(Line.y1, Line.y2);
                    r = Math.Max(Line.x1, Line.x2);
                    b = Math.Max(Line.y1, Line.y2);
                    break;
                case FIG_TYPE.LINEW:
                    // ここだけ要注意
                    double r1, x, y;
                    // r1 is the line's direction turned back by 90°, so (x, y) is a vector of
                    // length w at right angles to the line. The box covers the four corners at
                    // each endpoint ± that vector. Example: (0,0)–(10,0) with w=3 gives r1=-90°,
                    // x≈0, y=-3, so l=0, r=10, t=-3, b=3.
                    r1 = Math.Atan2(LineW.y2 - LineW.y1, LineW.x2 - LineW.x1) - Math.PI / 2;
                    x = LineW.w * Math.Cos(r1);
                    y = LineW.w * Math.Sin(r1);
                    // 左
                    l = (int)(LineW.x1 - x);
                    l = (int)Math.Min(l, LineW.x1 + x);
                    l = (int)Math.Min(l, LineW.x2 - x);
                    l = (int)Math.Min(l, LineW.x2 + x);
                    // 右
                    r = (int)(LineW.x1 - x);
                    r = (int)Math.Max(r, LineW.x1 + x);
                    r = (int)Math.Max(r, LineW.x2 - x);
                    r = (int)Math.Max(r, LineW.x2 + x);
                    // 上
                    t = (int)(LineW.y1 - y);
                    t = (int)Math.Min(t, LineW.y1 + y);
                    t = (int)Math.Min(t, LineW.y2 - y);
                    t = (int)Math.Min(t, LineW.y2 + y);
                    // 下
                    b = (int)(LineW.y1 - y);
                    b = (int)Math.Max(b, LineW.y1 + y);
                    b = (int)Math.Max(b, LineW.y2 - y);
                    b = (int)Math.Max(b, LineW.y2 + y);
                    break;
                case FIG_TYPE.CIRCLE:
                    l = Circle.cx - Circle.r;
                    t = Circle.cy - Circle.r;
                    r = Circle.cx + Circle.r;
                    b = Circle.cy + Circle.r;
                    break;
                case FIG_TYPE.CIRCLEW:
                    // The ring reaches out to r + w, because HandlePoint draws it from r - w to r
                    // + w around the centre line at radius r.
                    l = CircleW.cx - CircleW.r - CircleW.w;
                    t = CircleW.cy - CircleW.r - CircleW.w;
                    r = CircleW.cx + CircleW.r + CircleW.w;
                    b = CircleW.cy + CircleW.r + CircleW.w;
                    break;
                case FIG_TYPE.ELLIPSE:
                    l = Ellipse.cx - Ellipse.rx;
                    t = Ellipse.cy - Ellipse.ry;
                    r = Ellipse.cx + Ellipse.rx;
                    b = Ellipse.cy + Ellipse.ry;
                    break;
                case FIG_TYPE.POLYGON:
                    // Grows the box over the used vertices only. Entries from PCount up to the
                    // array capacity are ignored.
                    for (int i = 0; i < Polygon.PCount; i++)
                    {
                        l = Math.Min(Polygon.x[i], l);
                        t = Math.Min(Polygon.y[i], t);
                        r = Math.Max(Polygon.x[i], r);
                        b = Math.Max(Polygon.y[i], b);
                    }
                    break;
                case FIG_TYPE.CROSS:
                    // The cross has no size fields, so its box is a fixed square of ±HandleSize/2
                    // (±10) around its centre.
                    l = Cross.x - HandleSize / 2;
                    t = Cross.y - HandleSize / 2;
                    r = Cross.x + HandleSize / 2;
                    b = Cross.y + HandleSize / 2;
                    break;
                case FIG_TYPE.ARC:
                    l = Arc.cx - Arc.r;
                    t = Arc.cy - Arc.r;
                    r = Arc.cx + Arc.r;
                    b = Arc.cy + Arc.r;
                    break;
                case FIG_TYPE.ARCW:
                    l = ArcW.cx - ArcW.r - ArcW.w;
                    t = ArcW.cy - ArcW.r - ArcW.w;
                    r = ArcW.cx + ArcW.r + ArcW.w;
                    b = ArcW.cy + ArcW.r + ArcW.w;
                    break;
                case FIG_TYPE.TEXT:
                    break;
                default:
                    break;
            }
            // Width and height count both edge pixels inclusively. Example: l=0, r=10 gives width
            // 11.
            return new Rectangle(l, t, r - l + 1, b - t + 1);
        }

        //--------------------------------------------
        // 複製
        public Figure Clone()
        {
            // The new Figure comes from the default constructor, so it has its own polygon arrays.
            // Only the first PCount vertices are copied into them. The drag state (HoldHandle, the
            // snapping flags, ellipse_rate) keeps its default values.
            Figure F = new Figure();

            F.type = this.type;
            F.mode = this.mode;
            F.Color = this.Color;
            F.Width = this.Width;
            F.PaintFill = this.PaintFill;
            F.LineStyle = this.LineStyle;
            F.Box = this.Box;
            F.Line = this.Line;
            F.LineW = this.LineW;
            F.Circle = this.Circle;
            F.CircleW = this.CircleW;
            F.Ellipse = this.Ellipse;
            F.Cross = this.Cross;
            F.Polygon.PCount = this.Polygon.PCount;
            for (int i = 0; i < this.Polygon.PCount; i++)
            {
                F.Polygon.x[i] = this.Polygon.x[i];
                F.Polygon.y[i] = this.Polygon.y[i];
            }
            F.Polygon.selectedPoint = this.Polygon.selectedPoint;
            F.Arc = this.Arc;
            F.ArcW = this.ArcW;
            // The ArcW handle points are rebuilt from the copied fields instead of being copied.
            // Selected is not copied.
            F.RefreshArcMidHandle();
            return F;
        }

        //-----------------------------------------
        // ハンドルをクリック
        public bool ClickHandle(Point p, double zoomrate)
        {
            bool ret = false;
            // Only a selected figure can be grabbed. Otherwise the held handle is cleared and the
            // call reports a miss.
            if (!this.Selected)
            {
                HoldHandle = -1;
                return ret;
            }

            // d holds the smallest distance found so far, so when handle squares overlap the
            // handle closest to the click wins.
            int d = 99999999, dist;

            Rectangle rect = GetExtRectangle();
            for (int i = 0; i < this.HandleCount(); i++)
            {
                // HitCheck tests a square around each handle. HandleDist then keeps the nearest of
                // the handles that were hit.
                if (this.HitCheck(p, HandlePoint(i), zoomrate))
                {
                    if ((dist = this.HandleDist(p, this.HandlePoint(i))) < d)
                    {
                        // Stores the handle as number i + 1, because 0 is not used and MoveFigure
                        // matches on 1-based handle numbers.
                        this.HoldHandle = i + 1;
                        d = dist;
                    }
                    ret = true;
                }
            }

            //----------------------
            if (type == FIG_TYPE.POLYGON && !ret)//多角形の場合は線を選択したら、ハンドル追加する
            {
                for (int i = 1; i <= Polygon.PCount; i++)
                {
                    // Each edge runs from vertex i-1 to vertex i % PCount, so the last pass tests
                    // the closing edge back to vertex 0. DistPL is the distance to the infinite
                    // line through the edge. The three squared lengths below limit the hit to the
                    // span between the endpoints: the edge must be longer than the distance from
                    // the click to either endpoint.
                    double DistPL = this.DistPoint_Line((double)Polygon.x[(i - 1)], (double)Polygon.y[(i - 1)], (double)Polygon.x[i % Polygon.PCount], (double)Polygon.y[i % Polygon.PCount], (double)p.X, (double)p.Y);
                    double DistP1P2 = Math.Pow(Polygon.y[i - 1] - Polygon.y[i % Polygon.PCount], 2) + Math.Pow(Polygon.x[i - 1] - Polygon.x[i % Polygon.PCount], 2);
                    double DistP1P = Math.Pow(Polygon.y[i - 1] - p.Y, 2) + Math.Pow(Polygon.x[i - 1] - p.X, 2);
                    double DistP2P = Math.Pow(Polygon.y[i % Polygon.PCount] - p.Y, 2) + Math.Pow(Polygon.x[i % Polygon.PCount] - p.X, 2);

                    //***** この図形がクリックされていれば、ここに新しいハンドルを作成する
                    if (DistPL < 10 / zoomrate && DistP1P2 > DistP1P && DistP1P2 > DistP2P)
                    {
                        if (Polygon.PCount < PolygonCornerMax)
                        {
                            // Inserts the click as a new vertex i by moving every later array
                            // entry up one slot. Example: a square (0,0),(100,0),(100,100),(0,100)
                            // clicked at (50,3) with zoom 1 matches edge i=1 (DistPL=3 < 10, 10000
                            // > 2509), so (50,3) becomes vertex 1 and PCount becomes 5.
                            Polygon.PCount++;
                            for (int j = PolygonCornerMax - 1; j > i; j--)
                            {
                                Polygon.x[j] = Polygon.x[j - 1];
                                Polygon.y[j] = Polygon.y[j - 1];
                            }
                            Polygon.x[i] = p.X;
                            Polygon.y[i] = p.Y;

                            // The new vertex becomes the held handle, so the same drag moves it
                            // right away.
                            HoldHandle = i + 1;
                        }
                        else
                        {
                            // The polygon is full, so nothing is inserted and no handle is held.
                            HoldHandle = -1;//追加できない場合
                        }

                        // Reports a hit even when the polygon is full, so the bounding-box test
                        // below cannot turn this click into a whole-figure move.
                        ret = true;
                        break;
                    }
                }
            }


            // A click that hits no handle and no edge but is strictly inside the bounding box
            // grabs the whole figure.
            if (!ret && this.PointInRect(p, rect)) { HoldHandle = 999; ret = true; }

            // Every click starts a new drag, so snapping is turned on again and the record of a
            // past snap is cleared.
            justfit = true;
            justfit_ex = false;
            // 楕円
            if (type == FIG_TYPE.ELLIPSE)
            {
                // Stores the current ry/rx ratio. Diagonal handle 5 in MoveFigure then resizes the
                // ellipse while keeping this shape.
                ellipse_rate = (double)Ellipse.ry / (double)Ellipse.rx;
            }

            return ret;
        }


        //----------------------------------------
        // 点を移動(ハンドルを移す) 座標は絶対値
        public void MoveFigure2(Point FromPoint, Point DestPoint)
        {

            // Forces a whole-figure move, whatever ClickHandle last chose, and leaves HoldHandle
            // at 999.
            HoldHandle = 999; // 全部の図形
            MoveFigure(FromPoint, DestPoint);
        }

        // 点を移動(ハンドルを移す) 座標は絶対値
        public void MoveFigure(Point FromPoint, Point DestPoint)
        {
            // Uses zoom 1, so snap ranges are applied in unscaled units.
            MoveFigure(FromPoint, DestPoint, 1.0);
        }

        // 点を移動(ハンドルを移す) 座標は絶対値
        public void MoveFigure(Point FromPoint, Point DestPoint, double zoomrate)
        {
            int x, y;

            // The pointer offset. Whole-figure moves (999) and the ARCW point handles add it. Most
            // other handles jump straight to DestPoint.
            x = DestPoint.X - FromPoint.X;
            y = DestPoint.Y - FromPoint.Y;
            Rectangle rect = this.GetExtRectangle();

            int r, cx, cy, width, th;
            double r1;
            Point pTemp;

            switch (type)
            {
                case FIG_TYPE.BOX:
                    // Handles 1–4 match HandlePoint indices 0–3, the corners x1y1, x2y1, x1y2 and
                    // x2y2. Dragging a corner past the opposite one can reverse the coordinates
                    // until FixFigure orders them again.
                    switch (this.HoldHandle)
                    {
                        // ハンドル移動
                        case 1: Box.x1 = DestPoint.X; Box.y1 = DestPoint.Y; break;
                        // ハンドル移動
                        case 2: Box.x2 = DestPoint.X; Box.y1 = DestPoint.Y; break;
                        // ハンドル移動
                        case 3: Box.x1 = DestPoint.X; Box.y2 = DestPoint.Y; break;
                        // ハンドル移動
                        case 4: Box.x2 = DestPoint.X; Box.y2 = DestPoint.Y; break;
                        // 図形移動
                        case 999: Box.x1 += x; Box.y1 += y; Box.x2 += x; Box.y2 += y; break;
                    }
                    break;
                case FIG_TYPE.LINE:
                    // Handles 1 and 2 are the two endpoints, placed at the pointer.
                    switch (this.HoldHandle)
                    {
                        // ハンドル移動
                        case 1: Line.x1 = DestPoint.X; Line.y1 = DestPoint.Y; break;
                        // ハンドル移動
                        case 2: Line.x2 = DestPoint.X; Line.y2 = DestPoint.Y; break;
                        // 図形移動
                        case 999: Line.x1 += x; Line.y1 += y; Line.x2 += x; Line.y2 += y; break;
                    }
                    break;
                case FIG_TYPE.LINEW:
                    switch (this.HoldHandle)
                    {
                        // ハンドル移動
                        case 1:

                            // Snaps the moved endpoint to the other endpoint's X (making the line
                            // vertical) or, failing that, its Y (making it horizontal). Example at
                            // zoom 1: x2=100 and pointer X=120 gives |−20| < 30, so X becomes 100.
                            if (this.justfit)
                            {
                                if (Math.Abs(LineW.x2 - DestPoint.X) < FIT_RANGE / zoomrate) { DestPoint.X = LineW.x2; justfit_ex = true; }
                                else if (Math.Abs(LineW.y2 - DestPoint.Y) < FIT_RANGE / zoomrate) { DestPoint.Y = LineW.y2; justfit_ex = true; }
                                else if (this.justfit_ex) justfit = false;
                            }
                            LineW.x1 = DestPoint.X; LineW.y1 = DestPoint.Y;
                            break;
                        // ハンドル移動
                        case 2:

                            if (this.justfit)
                            {
                                if (Math.Abs(LineW.x1 - DestPoint.X) < FIT_RANGE / zoomrate) { DestPoint.X = LineW.x1; justfit_ex = true; }
                                else if (Math.Abs(LineW.y1 - DestPoint.Y) < FIT_RANGE / zoomrate) { DestPoint.Y = LineW.y1; justfit_ex = true; }
                                else if (this.justfit_ex) justfit = false;
                            }
                            LineW.x2 = DestPoint.X; LineW.y2 = DestPoint.Y;
                            break;
                        case 3:
                            // Handles 3 and 4 sit on opposite sides of the line, and either sets
                            // the half-width w to the pointer's distance from the infinite line
                            // through the endpoints, but never below MinWidth.
                            LineW.w = (int)Math.Max(this.DistPoint_Line(LineW.x1, LineW.y1, LineW.x2, LineW.y2, DestPoint.X, DestPoint.Y), MinWidth);
                            break;
                        case 4:
                            LineW.w = (int)Math.Max(this.DistPoint_Line(LineW.x1, LineW.y1, LineW.x2, LineW.y2, DestPoint.X, DestPoint.Y), MinWidth);
                            break;
                        // 図形移動
                        case 999: LineW.x1 += x; LineW.y1 += y; LineW.x2 += x; LineW.y2 += y; break;
                    }
                    break;
                case FIG_TYPE.CIRCLE:
                    // Handles 1–4 set the radius to the pointer's offset from the centre along
                    // that handle's axis, kept within 1..9999. Case 5 divides a diagonal offset by
                    // 0.7071 (about sin 45°) to get the radius.
                    switch (this.HoldHandle)
                    {
                        // ハンドル移動
                        case 1: Circle.r = Math.Min(9999, Math.Max(1, Circle.cx - DestPoint.X)); break;
                        // ハンドル移動
                        case 2: Circle.r = Math.Min(9999, Math.Max(1, DestPoint.X - Circle.cx)); break;
                        // ハンドル移動
                        case 3: Circle.r = Math.Min(9999, Math.Max(1, Circle.cy - DestPoint.Y)); break;
                        // ハンドル移動
                        case 4: Circle.r = Math.Min(9999, Math.Max(1, DestPoint.Y - Circle.cy)); break;
                        // ハンドル移動
                        case 5: Circle.r = (int)Math.Min(9999, Math.Max(1, Math.Max((DestPoint.X - Circle.cx) / 0.7071, (DestPoint.Y - Circle.cy) / 0.7071))); break;
                        // 図形移動
                        case 999: Circle.cx += x; Circle.cy += y; break;
                    }
                    break;
                case FIG_TYPE.ELLIPSE:
                    switch (this.HoldHandle)
                    {
                        // ハンドル移動
                        case 1:

                            // Same radius rule as the circle, plus snapping: if the new rx comes
                            // within FIT_RANGE of ry it is set to ry, making a circle. Example:
                            // ry=50 and a computed r of 70 gives |20| < 30, so rx=50.
                            r = Math.Max(1, Ellipse.cx - DestPoint.X);
                            if (this.justfit)
                            {
                                if (Math.Abs(r - Ellipse.ry) < FIT_RANGE) { r = Ellipse.ry; justfit_ex = true; }
                                else if (this.justfit_ex) justfit = false;
                            }
                            Ellipse.rx = Math.Min(9999, r);
                            break;
                        // ハンドル移動
                        case 2:

                            r = Math.Max(1, DestPoint.X - Ellipse.cx);
                            if (this.justfit)
                            {
                                if (Math.Abs(r - Ellipse.ry) < FIT_RANGE) { r = Ellipse.ry; justfit_ex = true; }
                                else if (this.justfit_ex) justfit = false;
                            }
                            Ellipse.rx = Math.Min(9999, r);
                            break;
                        // ハンドル移動
                        case 3:

                            r = Math.Max(1, Ellipse.cy - DestPoint.Y);
                            if (this.justfit)
                            {
                                if (Math.Abs(r - Ellipse.rx) < FIT_RANGE) { r = Ellipse.rx; justfit_ex = true; }
                                else if (this.justfit_ex) justfit = false;
                            }
                            Ellipse.ry = Math.Min(9999, r);
                            break;
                        // ハンドル移動
                        case 4:

                            r = Math.Max(1, DestPoint.Y - Ellipse.cy);
                            if (this.justfit)
                            {
                                if (Math.Abs(r - Ellipse.rx) < FIT_RANGE) { r = Ellipse.rx; justfit_ex = true; }
                                else if (this.justfit_ex) justfit = false;
                            }
                            Ellipse.ry = Math.Min(9999, r);
                            break;
                        // ハンドル移動
                        case 5:
                            // The diagonal handle: rx comes from the X offset divided by 0.7071,
                            // and ry follows through the ratio saved at click time. Example: ratio
                            // 0.5 and an X offset of 71 give rx=100 and ry=50.
                            Ellipse.rx = (int)Math.Min(9999, Math.Max(1, (DestPoint.X - Ellipse.cx) / 0.7071));
                            Ellipse.ry = (int)Math.Min(9999, Ellipse.rx * ellipse_rate);
                            break;
                        // 図形移動
                        case 999: Ellipse.cx += x; Ellipse.cy += y; break;
                    }
                    break;
                case FIG_TYPE.POLYGON:
                    // Handle n moves vertex n-1 straight to the pointer. 999 shifts the used
                    // vertices by the pointer offset.
                    if (HoldHandle >= 1 && HoldHandle <= HandleSize)//ハンドル移動
                    {
                        Polygon.x[HoldHandle - 1] = DestPoint.X;
                        Polygon.y[HoldHandle - 1] = DestPoint.Y;
                    }
                    else if (HoldHandle == 999)//図形移動
                    {
                        for (int i = 0; i < Polygon.PCount; i++)
                        {
                            Polygon.x[i] += x;
                            Polygon.y[i] += y;
                        }
                    }
                    break;
                // The cross has no handles (HandleCount is 0), so it can only be moved as a whole.
                case FIG_TYPE.CROSS:
                    // 図形移動
                    if (HoldHandle != 999) break;
                    Cross.x += x; Cross.y += y;
                    break;
                case FIG_TYPE.CIRCLEW:
                    // Handles 1–4 are the outer points. They set r so that the outer edge r + w
                    // meets the pointer, with r kept above w so the inner radius stays positive.
                    // Example: cx=100, w=5 and pointer X=40 give r=55, an outer edge at 40.
                    switch (this.HoldHandle)
                    {
                        // ハンドル移動
                        case 1: CircleW.r = Math.Min(9999, Math.Max(CircleW.w + 1, CircleW.cx - DestPoint.X - CircleW.w)); break;
                        // ハンドル移動
                        case 2: CircleW.r = Math.Min(9999, Math.Max(CircleW.w + 1, DestPoint.X - CircleW.cx - CircleW.w)); break;
                        // ハンドル移動
                        case 3: CircleW.r = Math.Min(9999, Math.Max(CircleW.w + 1, CircleW.cy - DestPoint.Y - CircleW.w)); break;
                        // ハンドル移動
                        case 4: CircleW.r = Math.Min(9999, Math.Max(CircleW.w + 1, DestPoint.Y - CircleW.cy - CircleW.w)); break;
                        // ハンドル移動
                        case 5:

                            // 左
                            r = (int)(CircleW.cx - CircleW.r - CircleW.w);
                            // 新しい左
                            cx = DestPoint.X;
                            // Inner handles: the outer edge held in r stays fixed, and the ring
                            // width is rebalanced around it. w becomes half the gap from the outer
                            // edge to the pointer, at most half the outer radius minus 1 and at
                            // least MinWidth, and r is set so r + w still reaches the same outer
                            // edge. Example: cx=100, r=50, w=5 (outer 45) and pointer 65 give
                            // w=10, r=45, so the inner point cx - r + w equals 65.
                            CircleW.w = Math.Max(Math.Min((cx - r) / 2, (CircleW.cx - r) / 2 - 1), MinWidth);
                            CircleW.r = Math.Min(9999, CircleW.cx - r - CircleW.w);
                            break;
                        // ハンドル移動
                        case 6:

                            // 右
                            r = (int)(CircleW.cx + CircleW.r + CircleW.w);
                            // 新しい右
                            cx = DestPoint.X;
                            // Mirror of case 5 for the right side. Cases 7 and 8 do the same on
                            // the Y axis.
                            CircleW.w = Math.Max(Math.Min((r - cx) / 2, (r - CircleW.cx) / 2 - 1), MinWidth);
                            CircleW.r = Math.Min(9999, r - CircleW.cx - CircleW.w);
                            break;
                        // ハンドル移動
                        case 7:

                            // 左
                            r = (int)(CircleW.cy - CircleW.r - CircleW.w);
                            // 新しい左
                            cy = DestPoint.Y;
                            CircleW.w = Math.Max(Math.Min((cy - r) / 2, (CircleW.cy - r) / 2 - 1), MinWidth);
                            CircleW.r = Math.Min(9999, CircleW.cy - r - CircleW.w);

                            break;
                        // ハンドル移動
                        case 8:

                            // 右
                            r = (int)(CircleW.cy + CircleW.r + CircleW.w);
                            // 新しい右
                            cy = DestPoint.Y;
                            CircleW.w = Math.Max(Math.Min((r - cy) / 2, (r - CircleW.cy) / 2 - 1), MinWidth);
                            CircleW.r = Math.Min(9999, r - CircleW.cy - CircleW.w);

                            break;
                        // 図形移動
                        case 999: CircleW.cx += x; CircleW.cy += y; break;
                    }
                    break;
                case FIG_TYPE.ARCW:
                    switch (this.HoldHandle)
                    {
                        // Handles 1–3 move one of the three defining points by the pointer offset,
                        // then rebuild centre, radius and angles from all three.
                        case 1:
                            // ハンドル移動
                            pArcHandle[0].X += x;
                            pArcHandle[0].Y += y;
                            // The new arc is accepted only if a circle through the three points
                            // was found within range and its radius is larger than the half-width,
                            // so the inner edge r - w stays positive. Otherwise the moved point is
                            // put back at FromPoint.
                            if (DrawCircleFrom3Point(pArcHandle[0], pArcHandle[1], pArcHandle[2], out pTemp, out r))
                            {
                                if (ArcW.w < r)
                                {
                                    ArcW.cx = pTemp.X;
                                    ArcW.cy = pTemp.Y;
                                    ArcW.r = Math.Min(9999, r);

                                    ArcW.start_th = (int)(Math.Atan2(pArcHandle[0].Y - ArcW.cy, pArcHandle[0].X - ArcW.cx) * 180 / Math.PI);
                                    ArcW.end_th = (int)(Math.Atan2(pArcHandle[1].Y - ArcW.cy, pArcHandle[1].X - ArcW.cx) * 180 / Math.PI);

                                    th = (int)(Math.Atan2(pArcHandle[2].Y - ArcW.cy, pArcHandle[2].X - ArcW.cx) * 180 / Math.PI);
                                    // Start and end come from points 0 and 1. If point 2's angle
                                    // is not between them, going the increasing-angle way, they
                                    // are swapped so the arc runs through point 2.
                                    if (!CheckDegreeRange(th, ArcW.start_th, ArcW.end_th))
                                    {
                                        width = ArcW.start_th;
                                        ArcW.start_th = ArcW.end_th;
                                        ArcW.end_th = width;
                                    }
                                }
                                else
                                {
                                    pArcHandle[0].X = FromPoint.X;
                                    pArcHandle[0].Y = FromPoint.Y;
                                }
                            }
                            else
                            {
                                pArcHandle[0].X = FromPoint.X;
                                pArcHandle[0].Y = FromPoint.Y;
                            }
                            break;
                        // Same rebuild as case 1 for the end point, but the radius is not clamped
                        // to 9999 here.
                        case 2:
                            // ハンドル移動
                            pArcHandle[1].X += x;
                            pArcHandle[1].Y += y;
                            if (DrawCircleFrom3Point(pArcHandle[0], pArcHandle[1], pArcHandle[2], out pTemp, out r))
                            {
                                if (ArcW.w < r)
                                {
                                    ArcW.cx = pTemp.X;
                                    ArcW.cy = pTemp.Y;
                                    ArcW.r = r;

                                    ArcW.start_th = (int)(Math.Atan2(pArcHandle[0].Y - ArcW.cy, pArcHandle[0].X - ArcW.cx) * 180 / Math.PI);
                                    ArcW.end_th = (int)(Math.Atan2(pArcHandle[1].Y - ArcW.cy, pArcHandle[1].X - ArcW.cx) * 180 / Math.PI);

                                    th = (int)(Math.Atan2(pArcHandle[2].Y - ArcW.cy, pArcHandle[2].X - ArcW.cx) * 180 / Math.PI);
                                    if (!CheckDegreeRange(th, ArcW.start_th, ArcW.end_th))
                                    {
                                        width = ArcW.start_th;
                                        ArcW.start_th = ArcW.end_th;
                                        ArcW.end_th = width;
                                    }
                                }
                                else
                                {
                                    pArcHandle[1].X = FromPoint.X;
                                    pArcHandle[1].Y = FromPoint.Y;
                                }
                            }
                            else
                            {
                                pArcHandle[1].X = FromPoint.X;
                                pArcHandle[1].Y = FromPoint.Y;
                            }
                            break;
                        // Same rebuild for the middle point. Only this point moves, and the end
                        // angles follow from the new circle.
                        case 3:
                            // ハンドル移動
                            pArcHandle[2].X += x;
                            pArcHandle[2].Y += y;
                            if (DrawCircleFrom3Point(pArcHandle[0], pArcHandle[1], pArcHandle[2], out pTemp, out r))
                            {
                                if (ArcW.w < r)
                                {
                                    ArcW.cx = pTemp.X;
                                    ArcW.cy = pTemp.Y;
                                    ArcW.r = Math.Min(9999, r);

                                    ArcW.start_th = (int)(Math.Atan2(pArcHandle[0].Y - ArcW.cy, pArcHandle[0].X - ArcW.cx) * 180 / Math.PI);
                                    ArcW.end_th = (int)(Math.Atan2(pArcHandle[1].Y - ArcW.cy, pArcHandle[1].X - ArcW.cx) * 180 / Math.PI);

                                    th = (int)(Math.Atan2(pArcHandle[2].Y - ArcW.cy, pArcHandle[2].X - ArcW.cx) * 180 / Math.PI);
                                    if (!CheckDegreeRange(th, ArcW.start_th, ArcW.end_th))
                                    {
                                        width = ArcW.start_th;
                                        ArcW.start_th = ArcW.end_th;
                                        ArcW.end_th = width;
                                    }
                                }
                                else
                                {
                                    pArcHandle[2].X = FromPoint.X;
                                    pArcHandle[2].Y = FromPoint.Y;
                                }
                            }
                            else
                            {
                                pArcHandle[2].X = FromPoint.X;
                                pArcHandle[2].Y = FromPoint.Y;
                            }
                            break;
                        // Outer width handle (HandlePoint index 3): the inner edge r - w stays
                        // fixed and the outer edge follows the pointer's distance from the centre.
                        // Example: r=50, w=5 (inner 45) and pointer distance 65 give w=10, r=55,
                        // outer edge 65.
                        case 4:
                            // ハンドル移動 幅↔
                            r = ArcW.r - ArcW.w;
                            th = (int)Math.Sqrt((ArcW.cx - DestPoint.X) * (ArcW.cx - DestPoint.X) + (ArcW.cy - DestPoint.Y) * (ArcW.cy - DestPoint.Y));

                            ArcW.w = Math.Max(1, th - r) / 2;
                            ArcW.r = r + ArcW.w;
                            RefreshArcMidHandle();
                            break;
                        // Inner width handle (index 4): the outer edge r + w stays fixed and w is
                        // half the gap from the pointer to it, at least 1 before halving.
                        case 5:
                            width = ArcW.r + ArcW.w;
                            th = (int)Math.Sqrt((ArcW.cx - DestPoint.X) * (ArcW.cx - DestPoint.X) + (ArcW.cy - DestPoint.Y) * (ArcW.cy - DestPoint.Y));
                            ArcW.w = Math.Max(1, width - th) / 2;
                            ArcW.r = width - ArcW.w;
                            RefreshArcMidHandle();
                            break;
                        case 6:
                            // r1 is the angle that an arc length of 20 units covers at radius r.
                            // Handles 6 and 7 sit that far inside the ends, so the end angle is
                            // set that far past the pointer's angle. Example: r=100 gives r1 ≈
                            // 11.46°.
                            r1 = 20 / (ArcW.r * 2 * Math.PI) * 360;
                            ArcW.start_th = (int)(Math.Atan2(DestPoint.Y - ArcW.cy, DestPoint.X - ArcW.cx) * 180 / Math.PI - r1);
                            RefreshArcMidHandle();
                            break;
                        case 7:
                            r1 = 20 / (ArcW.r * 2 * Math.PI) * 360;
                            ArcW.end_th = (int)(Math.Atan2(DestPoint.Y - ArcW.cy, DestPoint.X - ArcW.cx) * 180 / Math.PI + r1);
                            RefreshArcMidHandle();
                            break;
                        // 図形移動
                        case 999:
                            // Moving the whole arc shifts the stored defining points with the
                            // centre, so they stay on the arc without being rebuilt.
                            ArcW.cx += x;
                            ArcW.cy += y;
                            for (int i = 0; i < 3; i++)
                            {
                                pArcHandle[i].X += x;
                                pArcHandle[i].Y += y;
                            }
                            break;
                    }
                    // Every ARCW change ends with both angles wrapped into (-180, 180], which
                    // HandlePoint and CheckDegreeRange expect.
                    ArcW.start_th = NormalizationAngle(ArcW.start_th);
                    ArcW.end_th = NormalizationAngle(ArcW.end_th);
                    break;
                default:
                    break;
            }
        }

        /// <summary>
        /// Wraps an angle in whole degrees into (-180, 180]. Example: 190 becomes -170, and -180
        /// becomes 180.
        /// </summary>
        private static int NormalizationAngle(int th)
        {
            while (th > 180) { th -= 360; }
            while (th <= -180) { th += 360; }
            return th;
        }

        //----------------------------------
        // ハンドル点の数を返す
        public int HandleCount()
        {
            // This count decides how many HandlePoint indices ClickHandle tests. A polygon has one
            // handle per used vertex, and TEXT, CROSS and unknown types have none.
            int ret = 0;

            switch (type)
            {
                case FIG_TYPE.BOX: ret = 4; break;
                case FIG_TYPE.LINE: ret = 2; break;
                case FIG_TYPE.LINEW: ret = 4; break;
                case FIG_TYPE.CIRCLE: ret = 4; break;
                case FIG_TYPE.CIRCLEW: ret = 8; break;
                case FIG_TYPE.ELLIPSE: ret = 5; break;
                case FIG_TYPE.POLYGON: ret = Polygon.PCount; break;
                case FIG_TYPE.CROSS: ret = 0; break;
                case FIG_TYPE.ARC: ret = 3; break;
                case FIG_TYPE.ARCW: ret = 7; break;
                case FIG_TYPE.TEXT: ret = 0; break;
            }

            return ret;
        }

        //-----------------------------
        // ハンドル点の座標を返す
        public Point HandlePoint(int index)
        {
            // index is 0-based. An index with no case returns Point.Empty.
            Point ret = Point.Empty;
            double x, y;
            switch (type)
            {
                case FIG_TYPE.BOX:
                    switch (index)
                    {
                        case 0: ret = new Point(Box.x1, Box.y1); break;
                        case 1: ret = new Point(Box.x2, Box.y1); break;
                        case 2: ret = new Point(Box.x1, Box.y2); break;
                        case 3: ret = new Point(Box.x2, Box.y2); break;
                    }
                    break;
                case FIG_TYPE.LINE:
                    switch (index)
                    {
                        case 0: ret = new Point(Line.x1, Line.y1); break;
                        case 1: ret = new Point(Line.x2, Line.y2); break;
                    }
                    break;
                case FIG_TYPE.LINEW:
                    switch (index)
                    {
                        case 0: ret = new Point(LineW.x1, LineW.y1); break;
                        case 1: ret = new Point(LineW.x2, LineW.y2); break;
                        case 2:
                            // The width handles sit at the segment's integer midpoint, moved by ±w
                            // at right angles to the line. This is the same offset vector that
                            // GetExtRectangle uses.
                            double r = Math.Atan2(LineW.y2 - LineW.y1, LineW.x2 - LineW.x1) - Math.PI / 2;
                            x = LineW.w * Math.Cos(r);
                            y = LineW.w * Math.Sin(r);
                            ret = new Point((int)((LineW.x1 + LineW.x2) / 2 - x), (int)((LineW.y1 + LineW.y2) / 2 - y));
                            break;
                        case 3:
                            r = Math.Atan2(LineW.y2 - LineW.y1, LineW.x2 - LineW.x1) - Math.PI / 2;
                            x = LineW.w * Math.Cos(r);
                            y = LineW.w * Math.Sin(r);
                            ret = new Point((int)((LineW.x1 + LineW.x2) / 2 + x), (int)((LineW.y1 + LineW.y2) / 2 + y));
                            break;
                    }
                    break;
                case FIG_TYPE.CIRCLE:
                    switch (index)
                    {
                        case 0: ret = new Point(Circle.cx - Circle.r, Circle.cy); break;
                        case 1: ret = new Point(Circle.cx + Circle.r, Circle.cy); break;
                        case 2: ret = new Point(Circle.cx, Circle.cy - Circle.r); break;
                        case 3: ret = new Point(Circle.cx, Circle.cy + Circle.r); break;
                    }
                    break;
                // Indices 0–3 are on the outer edge at r + w and 4–7 on the inner edge at r - w,
                // in the order left, right, top, bottom. MoveFigure handle n uses index n - 1.
                case FIG_TYPE.CIRCLEW:
                    switch (index)
                    {
                        // 外
                        case 0: ret = new Point(CircleW.cx - CircleW.r - CircleW.w, CircleW.cy); break;
                        // 外
                        case 1: ret = new Point(CircleW.cx + CircleW.r + CircleW.w, CircleW.cy); break;
                        // 外
                        case 2: ret = new Point(CircleW.cx, CircleW.cy - CircleW.r - CircleW.w); break;
                        // 外
                        case 3: ret = new Point(CircleW.cx, CircleW.cy + CircleW.r + CircleW.w); break;
                        // 内
                        case 4: ret = new Point(CircleW.cx - CircleW.r + CircleW.w, CircleW.cy); break;
                        // 内
                        case 5: ret = new Point(CircleW.cx + CircleW.r - CircleW.w, CircleW.cy); break;
                        // 内
                        case 6: ret = new Point(CircleW.cx, CircleW.cy - CircleW.r + CircleW.w); break;
                        // 内
                        case 7: ret = new Point(CircleW.cx, CircleW.cy + CircleW.r - CircleW.w); break;
                    }
                    break;
                case FIG_TYPE.ELLIPSE:
                    switch (index)
                    {
                        case 0: ret = new Point(Ellipse.cx - Ellipse.rx, Ellipse.cy); break;
                        case 1: ret = new Point(Ellipse.cx + Ellipse.rx, Ellipse.cy); break;
                        case 2: ret = new Point(Ellipse.cx, Ellipse.cy - Ellipse.ry); break;
                        case 3: ret = new Point(Ellipse.cx, Ellipse.cy + Ellipse.ry); break;
                        // The diagonal point at the 45° parameter, (cx + rx·0.7071, cy +
                        // ry·0.7071), moved one pixel further out.
                        case 4: ret = new Point((int)((double)Ellipse.cx + (double)Ellipse.rx * 0.7071) + 1, (int)((double)Ellipse.cy + (double)Ellipse.ry * 0.7071) + 1); break;
                    }
                    break;
                case FIG_TYPE.POLYGON:
                    // An index outside the arrays throws, is caught and leaves Point.Empty. A
                    // stale vertex between PCount and the array size is still returned.
                    try
                    {
                        ret = new Point(Polygon.x[index], Polygon.y[index]);
                    }
                    catch { }
                    break;
                case FIG_TYPE.CROSS:
                    break;
                case FIG_TYPE.ARC:
                    switch (index)
                    {
                        case 0: ret = new Point(Arc.cx - Arc.r, Arc.cy); break;
                        case 1: ret = new Point(Arc.cx + Arc.r, Arc.cy); break;
                        case 2: ret = new Point(Arc.cx, Arc.cy - Arc.r); break;
                        case 3: ret = new Point(Arc.cx, Arc.cy + Arc.r); break;
                        // Points at the start angle on the circle.
                        case 4:
                            x = Math.Cos((double)Arc.start_th / 180.0 * Math.PI) * (double)Arc.r + (double)Arc.cx;
                            y = Math.Sin((double)Arc.start_th / 180.0 * Math.PI) * (double)Arc.r + (double)Arc.cy;
                            ret = new Point((int)x, (int)y); break;
                        case 5:
                            x = Math.Cos((double)Arc.start_th / 180.0 * Math.PI) * (double)Arc.r + (double)Arc.cx;
                            y = Math.Sin((double)Arc.start_th / 180.0 * Math.PI) * (double)Arc.r + (double)Arc.cy;
                            ret = new Point((int)x, (int)y); break;
                    }
                    break;
                case FIG_TYPE.ARCW:
                    // Both angles are wrapped here as a side effect, so even a read gives the
                    // figure normalized angles.
                    ArcW.start_th = NormalizationAngle(ArcW.start_th);
                    ArcW.end_th = NormalizationAngle(ArcW.end_th);
                    switch (index)
                    {
                        case 0: ret = pArcHandle[0]; break;
                        case 1: ret = pArcHandle[1]; break;
                        case 2: ret = pArcHandle[2]; break;
                        case 3:
                            double sp = 0;
                            // The midpoint angle is the integer average of start and end. When
                            // start > end the arc crosses ±180, so the average points the opposite
                            // way and 180 is added. Example: start 170 and end -170 give average
                            // 0, plus 180, which is 180, inside the arc.
                            if (ArcW.start_th > ArcW.end_th)
                            {
                                sp = 180;
                            }
                            x = Math.Cos((double)((ArcW.start_th + ArcW.end_th) / 2 + sp) / 180.0 * Math.PI) * (double)(ArcW.r + ArcW.w) + (double)ArcW.cx;
                            y = Math.Sin((double)((ArcW.start_th + ArcW.end_th) / 2 + sp) / 180.0 * Math.PI) * (double)(ArcW.r + ArcW.w) + (double)ArcW.cy;
                            ret = new Point((int)x, (int)y);
                            break;
                        case 4:
                            sp = 0;
                            if (ArcW.start_th > ArcW.end_th)
                            {
                                sp = 180;
                            }
                            x = Math.Cos((double)((ArcW.start_th + ArcW.end_th) / 2 + sp) / 180.0 * Math.PI) * (double)(ArcW.r - ArcW.w) + (double)ArcW.cx;
                            y = Math.Sin((double)((ArcW.start_th + ArcW.end_th) / 2 + sp) / 180.0 * Math.PI) * (double)(ArcW.r - ArcW.w) + (double)ArcW.cy;
                            ret = new Point((int)x, (int)y);
                            break;
                        case 5:
                            // Point 20 units along the arc from the start, at the centre-line
                            // radius. It is the handle that MoveFigure case 6 drags.
                            double r = 20 / (ArcW.r * 2 * Math.PI) * 360;
                            x = Math.Cos((double)(ArcW.start_th + r) / 180.0 * Math.PI) * (double)(ArcW.r) + (double)ArcW.cx;
                            y = Math.Sin((double)(ArcW.start_th + r) / 180.0 * Math.PI) * (double)(ArcW.r) + (double)ArcW.cy;
                            ret = new Point((int)x, (int)y);
                            break;
                        case 6:
                            // The same 20-unit offset going back from the end angle, for
                            // MoveFigure case 7.
                            r = -20 / (ArcW.r * 2 * Math.PI) * 360;
                            x = Math.Cos((double)(ArcW.end_th + r) / 180.0 * Math.PI) * (double)(ArcW.r) + (double)ArcW.cx;
                            y = Math.Sin((double)(ArcW.end_th + r) / 180.0 * Math.PI) * (double)(ArcW.r) + (double)ArcW.cy;
                            ret = new Point((int)x, (int)y);
                            break;

                    }
                    break;
            }
            return ret;
        }

        //--------------------------------------
        // この図形を吸着する
        public void FixFigure(double zoomrate)
        {
            switch (this.type)
            {
                case FIG_TYPE.BOX:
                    int work;
                    // Puts the box corners back in order after a drag that crossed corners, as
                    // GetExtRectangle's BOX branch expects.
                    if (Box.x1 > Box.x2)
                    {
                        work = Box.x1;
                        Box.x1 = Box.x2;
                        Box.x2 = work;
                    }
                    if (Box.y1 > Box.y2)
                    {
                        work = Box.y1;
                        Box.y1 = Box.y2;
                        Box.y2 = work;
                    }
                    break;
                case FIG_TYPE.ARCW:
                    // Rebuilds the start and end points from the angles at radius r, so the stored
                    // points match the arc after width or angle changes. Point 2 keeps its
                    // position.
                    pArcHandle[0].X = (int)(Math.Cos((double)ArcW.start_th / 180.0 * Math.PI) * (double)ArcW.r + (double)ArcW.cx);
                    pArcHandle[0].Y = (int)(Math.Sin((double)ArcW.start_th / 180.0 * Math.PI) * (double)ArcW.r + (double)ArcW.cy);
                    pArcHandle[1].X = (int)(Math.Cos((double)ArcW.end_th / 180.0 * Math.PI) * (double)ArcW.r + (double)ArcW.cx);
                    pArcHandle[1].Y = (int)(Math.Sin((double)ArcW.end_th / 180.0 * Math.PI) * (double)ArcW.r + (double)ArcW.cy);
                    ArcW.start_th = NormalizationAngle(ArcW.start_th);
                    ArcW.end_th = NormalizationAngle(ArcW.end_th);

                    break;
                case FIG_TYPE.POLYGON:
                    // Stores the last held vertex as the selected point unless the whole polygon
                    // was moved (999). It is then clamped to 0..PCount-1. A held value of -1 gives
                    // -2, which is clamped to 0.
                    if (HoldHandle <= PolygonCornerMax)
                    {
                        Polygon.selectedPoint = HoldHandle - 1;
                    }

                    if (Polygon.selectedPoint >= Polygon.PCount)
                    {
                        Polygon.selectedPoint = Polygon.PCount - 1;
                    }
                    if (Polygon.selectedPoint < 0)
                    {
                        Polygon.selectedPoint = 0;
                    }
                    break;
            }
            // Ends snapping, so later moves don't snap until ClickHandle starts a new drag.
            justfit = false;
        }

        //--------------------------------
        // プロパティページの数の返す
        public int GetPropertyPageCount()
        {
            // Every known type gets two pages. Any other type gets none.
            switch (type)
            {
                case FIG_TYPE.BOX: return 2;
                case FIG_TYPE.LINE: return 2;
                case FIG_TYPE.LINEW: return 2;
                case FIG_TYPE.CIRCLE: return 2;
                case FIG_TYPE.CIRCLEW: return 2;
                case FIG_TYPE.ELLIPSE: return 2;
                case FIG_TYPE.POLYGON: return 2;
                case FIG_TYPE.CROSS: return 2;
                case FIG_TYPE.ARC: return 2;
                case FIG_TYPE.ARCW: return 2;
                case FIG_TYPE.TEXT: return 2;
                default: return 0;
            }
        }
        //--------------------------------------------
        // 情報を文字列にして返す

        public override string ToString()
        {
            IntPtr textData;
            string ret = "";

            // Loads a text resource for this library and looks up the display name by one key per
            // type.
            textData = FZ_FormBase.FZ_FormBase.OpenTextData("FZ_CustomControl", 0);
            // textData is an IntPtr value, and Equals(null) is never true for it, so this branch is
            // always taken. The Japanese names below are then never reached.
            if (!textData.Equals(null))
            {
                switch (type)
                {
                    case FIG_TYPE.BOX: ret = FZ_FormBase.FZ_FormBase.GetText(textData, "FIG_BOX"); break;
                    case FIG_TYPE.LINE: ret = FZ_FormBase.FZ_FormBase.GetText(textData, "FIG_LINE"); break;
                    case FIG_TYPE.LINEW: ret = FZ_FormBase.FZ_FormBase.GetText(textData, "FIG_LINEW"); break;
                    case FIG_TYPE.CIRCLE: ret = FZ_FormBase.FZ_FormBase.GetText(textData, "FIG_CIRCLE"); break;
                    case FIG_TYPE.CIRCLEW: ret = FZ_FormBase.FZ_FormBase.GetText(textData, "FIG_CIRCLEW"); break;
                    case FIG_TYPE.ELLIPSE: ret = FZ_FormBase.FZ_FormBase.GetText(textData, "FIG_ELLIPSE"); break;
                    case FIG_TYPE.POLYGON: ret = FZ_FormBase.FZ_FormBase.GetText(textData, "FIG_POLYGON"); break;
                    case FIG_TYPE.CROSS: ret = FZ_FormBase.FZ_FormBase.GetText(textData, "FIG_CROSS"); break;
                    case FIG_TYPE.ARC: ret = FZ_FormBase.FZ_FormBase.GetText(textData, "FIG_ARC"); break;
                    case FIG_TYPE.ARCW: ret = FZ_FormBase.FZ_FormBase.GetText(textData, "FIG_ARCW"); break;
                    case FIG_TYPE.TEXT: ret = FZ_FormBase.FZ_FormBase.GetText(textData, "FIG_TEXT"); break;
                    default: ret = "";
                        break;
                }
                // Releases the text resource before returning.
                FZ_FormBase.FZ_FormBase.CloseTextData(textData);
                return ret;
            }

            // Built-in Japanese names, one for each type, used when the text-resource branch is
            // not taken.
            switch (type)
            {
                case FIG_TYPE.BOX: return "四角形";
                case FIG_TYPE.LINE: return "直線";
                case FIG_TYPE.LINEW: return "幅付き直線";
                case FIG_TYPE.CIRCLE: return "円形";
                case FIG_TYPE.CIRCLEW: return "幅付き円周";
                case FIG_TYPE.ELLIPSE: return "楕円";
                case FIG_TYPE.POLYGON: return "多角形";
                case FIG_TYPE.CROSS: return "十字カーソル";
                case FIG_TYPE.ARC: return "円弧";
                case FIG_TYPE.ARCW: return "幅付き円弧";
                case FIG_TYPE.TEXT: return "テキスト";
                default: return "";
            }
        }

        //----------------------------------
        // ここから関数
        //----------------------------------
        //----------------------------------
        // Rectangleの中にポイントが入っているかどうかを判断
        private bool PointInRect(Point p, Rectangle rect)
        {
            bool ret = false;
            // The inequalities are strict, so the outer ring of the rectangle doesn't count.
            // Example: Rectangle(0,0,11,11) accepts X only from 1 to 10.
            if (p.X > rect.X && p.X < rect.X + rect.Width && p.Y > rect.Y && p.Y < rect.Y + rect.Height) { ret = true; }
            return ret;
        }

        //------------------------------
        // ハンドルがクリックされたかを判定する
        private bool HitCheck(Point pClick, Point pHandle, double zoomrate)
        {
            // The handle's hit square keeps its size on screen: its half-size in figure units
            // shrinks as zoom grows. Example: zoom 2 gives range 6 (a 13×13 square), and zoom 0.5
            // gives 21. The edges count as hits.
            int range = (int)(10 / zoomrate) + 1;
            if (pClick.X >= pHandle.X - range && pClick.X <= pHandle.X + range && pClick.Y >= pHandle.Y - range && pClick.Y <= pHandle.Y + range)
            {
                return true;
            }
            return false;
        }
        //----------------------------
        // ハンドルまでの距離を求める
        private int HandleDist(Point pClick, Point pHandle)
        {
            // Straight-line distance, truncated to an int. It is used only to rank overlapping
            // hits.
            return (int)Math.Sqrt(Math.Pow((double)(pClick.X - pHandle.X), 2) + Math.Pow((double)(pClick.Y - pHandle.Y), 2));
        }

        //---------------------------------
        // 点と直線の距離を求める
        private double DistPoint_Line(double x1, double y1, double x2, double y2, double pX, double pY)
        {
            double a = 0;
            double b = 0;
            double ret = 0;
            // Measures to the infinite line, not to the segment, using slope a and intercept b.
            // Example: line (0,0)–(10,10) and point (10,0) give |0 - 10 - 0| / √2 ≈ 7.07.
            if (x2 - x1 != 0)
            {
                a = (double)(y2 - y1) / (double)(x2 - x1);
                b = y1 - a * x1;
                ret = Math.Abs(pY - a * pX - b) / Math.Sqrt(1 + a * a);
            }
            else
            {
                // A vertical line has no slope, so the distance is just the X gap. Equal endpoints
                // also fall into this branch.
                ret = Math.Abs(x1 - pX);
            }
            return ret;
        }

        private double DistPoint_Line(Point Lp1, Point Lp2, Point P)
        {
            // Forwards Point coordinates to the numeric overload.
            return this.DistPoint_Line(Lp1.X, Lp1.Y, Lp2.X, Lp2.Y, P.X, P.Y);
        }

        //---------------------------------
        // 3点を通る円の半径と中心点を求める
        static bool DrawCircleFrom3Point(Point p1, Point p2, Point p3, out Point pO, out int r_out)
        {
            pO = new Point(0, 0);
            int limit = 9999;
            // The centre lies where the perpendicular bisectors of chords p1–p3 and p2–p3 cross.
            // These are the points those bisectors pass through.
            Point MidPoint1 = new Point((p1.X + p3.X) / 2, (p1.Y + p3.Y) / 2);
            Point MidPoint2 = new Point((p2.X + p3.X) / 2, (p2.Y + p3.Y) / 2);
            double awork, bwork;

            // Each bisector's angle is its chord's angle plus 90°. Its tangent is then used as the
            // slope.
            awork = Math.Atan((double)(p3.Y - p1.Y) / (double)(p3.X - p1.X)) + Math.PI / 2;
            bwork = Math.Atan((double)(p3.Y - p2.Y) / (double)(p3.X - p2.X)) + Math.PI / 2;

            // A bisector steeper than slope 40 is treated as vertical. The centre's X is then
            // taken from its midpoint, and Y from the other bisector.
            if (Math.Abs(Math.Tan(awork)) > 40)
            {
                pO.X = MidPoint1.X;
                pO.Y = (int)(MidPoint2.Y + (pO.X - MidPoint2.X) * Math.Tan(bwork));
            }
            else if (Math.Abs(Math.Tan(bwork)) > 40)
            {
                pO.X = MidPoint2.X;
                pO.Y = (int)(MidPoint1.Y + (pO.X - MidPoint1.X) * Math.Tan(awork));
            }
            else
            {
                // General case: the two point-slope lines are set equal and solved for X. Example:
                // p1=(0,10), p2=(10,0), p3=(0,-10) give slopes 0 and -1 through (0,0) and (5,-5),
                // so the centre is (0,0) and the radius 10.
                pO.X = (int)((MidPoint2.Y - Math.Tan(bwork) * MidPoint2.X - MidPoint1.Y + Math.Tan(awork) * MidPoint1.X) / (Math.Tan(awork) - Math.Tan(bwork)));
                pO.Y = (int)(MidPoint1.Y + (pO.X - MidPoint1.X) * Math.Tan(awork));
            }

            // The radius is measured to p1 and truncated. It is computed before the range check,
            // so r_out is set on both return paths.
            r_out = (int)Math.Sqrt(Math.Pow(pO.X - p1.X, 2) + Math.Pow(pO.Y - p1.Y, 2));
            // Nearly collinear points push the centre very far away. A centre beyond ±9999 on
            // either axis is rejected.
            if (pO.X <= -limit || pO.X >= limit) { return false; }
            if (pO.Y <= -limit || pO.Y >= limit) { return false; }
            return true;
        }

        // 中央点ハンドルを更新
        public void RefreshArcMidHandle()
        {
            // Rebuilds all three ARCW defining points from centre, radius and angles, after the
            // handles that change those values directly.
            ArcW.start_th = NormalizationAngle(ArcW.start_th);
            ArcW.end_th = NormalizationAngle(ArcW.end_th);

            pArcHandle[0].X = (int)(Math.Cos((double)ArcW.start_th / 180.0 * Math.PI) * (double)ArcW.r + (double)ArcW.cx);
            pArcHandle[0].Y = (int)(Math.Sin((double)ArcW.start_th / 180.0 * Math.PI) * (double)ArcW.r + (double)ArcW.cy);
            pArcHandle[1].X = (int)(Math.Cos((double)ArcW.end_th / 180.0 * Math.PI) * (double)ArcW.r + (double)ArcW.cx);
            pArcHandle[1].Y = (int)(Math.Sin((double)ArcW.end_th / 180.0 * Math.PI) * (double)ArcW.r + (double)ArcW.cy);
            // The exact average of the angles. When it falls outside the arc (start > end, so the
            // arc wraps past ±180), 180 is added. Example: 170 and -170 average to 0, which is out
            // of range, so the midpoint goes to 180.
            double midAngle = (ArcW.start_th + ArcW.end_th) / 2.0;
            if (!CheckDegreeRange(midAngle, ArcW.start_th, ArcW.end_th))
            {
                midAngle += 180;
            }

            pArcHandle[2].X = (int)(Math.Cos((double)midAngle / 180.0 * Math.PI) * (double)ArcW.r + (double)ArcW.cx);
            pArcHandle[2].Y = (int)(Math.Sin((double)midAngle / 180.0 * Math.PI) * (double)ArcW.r + (double)ArcW.cy);

        }

        private bool CheckDegreeRange(double dCheck, int d_start, int d_end)
        {
            // Checks whether dCheck lies on the arc going from d_start toward increasing angles to
            // d_end, ends included. If start ≤ end, this is a plain range test.
            if (d_start <= d_end)
            {
                if (dCheck < d_start)
                {
                    return false;
                }
                else if (dCheck > d_end)
                {
                    return false;
                }
                return true;
            }
            // The arc wraps, so d_end is raised by 360 until it is at least d_start, and dCheck is
            // raised until it is at least d_start. Example: start 170, end -170 and check 0 become
            // end 190 and check 360, so the result is false.
            while (d_end < d_start)
            {
                d_end += 360;
            }

            while (dCheck < d_start)
            {
                dCheck += 360;
            }


            if (dCheck < d_start)
            {
                return false;
            }
            else if (dCheck > d_end)
            {
                return false;
            }
            return true;
        }

    }


}
