/*
 * Represents one unit in a tree-shaped flow list and draws it by hand onto a Graphics surface.
 * PaintItem lays the nodes out top to bottom, advancing a shared top coordinate row by row. It
 * recurses into the children of parallel units and records each node's position for HitCheck.
 * Icons come from two shared image lists, normal and NG, built on first construction from the item
 * lists for types -1 through 6. Collapse, Toggle and TryExpand may first report the new state
 * through SetUnitData, and the tree node changes only when that returns 0. Several static fields,
 * such as ControlWidth, Checkable, drag and FlowHeight, are shared by every item.
 */
using System;
using System.Collections;
using System.Drawing;
using System.Drawing.Text;
using System.Windows.Forms;


namespace FZ_CustomControl
{
    using static FZ_FormBase.FZ_FormBase;
    using static FZ_PanDAForm.FZ_PanDAForm;

    public class UnitFlowItem : System.Windows.Forms.TreeNode
    {

        /// <summary>
        /// Ident of an item that closes a folder. Such items get no icon, no mask mark and an empty
        /// default title.
        /// </summary>
        internal const string ITEMIDENT_FOLDEREND = "FolderEnd";

        /// <summary>
        /// Shared width in pixels. It sets the end of the row separator, the check box column at
        /// ControlWidth - height and the width of the drag marker.
        /// </summary>
        internal static int ControlWidth = 120;
        internal static bool judgeEnabled = false;

        private string subtext = "";
        private Color subtextcolor = System.Drawing.Color.Black;

        private int width;
        private int height;
        /// <summary>
        /// Position recorded by the last PaintItem call, read by HitCheck; -1 until the item has
        /// been painted.
        /// </summary>
        private int top_pos = -1;
        private int left_pos = -1;
        private bool isfolder;
        private int unitno = -1;
        private int unittype;

        private bool select;
        private bool check;
        private int judge;

        private int disabled;
        internal bool Click;
        /// <summary>
        /// Shared by all items and filled by MakeProcUnitList when the first item is constructed.
        /// </summary>
        static ImageList imglist;
        static ImageList imglist_NG;
        static ArrayList list_item_ident;
        static ArrayList list_item_deftitle;
        /// <summary>
        /// Index into both image lists, or -1 when the ident was not found; at -1, PaintItem draws
        /// image 0.
        /// </summary>
        int ImageNo = -1;
        string Ident = "";
        string title = "";

        /// <summary>
        /// A non-negative value stops Toggle and TryExpand from calling SetUnitData, so the node
        /// then changes only locally.
        /// </summary>
        int scnno = -1;
        

        /// <summary>
        /// The first item ever built fills the shared lists. The ident is then looked up by
        /// position in list_item_ident, and an unknown ident goes through AddProcUnitList, which
        /// returns -1 when no item list names it.
        /// </summary>
        public UnitFlowItem(string _title,string _ident, int _unitno, int _scnno, int _unittype, int _disabled) : base(_title)
        {
            unitno = _unitno;
            scnno = _scnno;
            title = _title;

            Ident = _ident;
            disabled = _disabled;
            unittype = _unittype;

            if (imglist == null)
            {
                MakeProcUnitList();
            }

            int idx = 0;
            int found = 0;
            foreach (string Item in list_item_ident)
            {
                if (Item == _ident)
                {
                    ImageNo = idx;
                    found = 1;
                    break;
                }

                idx++;
            }

            if (found == 0)
            {
                ImageNo = AddProcUnitList(_ident);
            }
        }

        /// <summary>
        /// Returns 1 for a click in the check box column at the right edge (only while Checkable),
        /// 2 for a click inside the icon square starting at left_pos, and 0 otherwise. Only X is
        /// tested, so the row must already be known. Example: with ControlWidth 120 and Height 40,
        /// any X above 80 hits the check box.
        /// </summary>
        internal int HitCheck(System.Windows.Forms.MouseEventArgs e)
        {
            if ((Checkable) && (e.X > FZ_CustomControl.UnitFlowItem.ControlWidth - Height))
            {
                return 1;
            }

            if (
                   (e.X>left_pos)
                && (e.X<(left_pos+height))
               )
            {
                return 2;
            }


            return 0;
        }

        /// <summary>
        /// A negative value makes PaintItem draw the icon from the NG image list.
        /// </summary>
        public int Judge
        {
            get { return judge; }
            set { judge = value; }
        }

        /// <summary>
        /// The setter also updates the tree node's Text, while the painted label is built from
        /// title.
        /// </summary>
        public string Title
        {
            get { return title; }
            set {
                title = value;
                Text = title;
            }
        }

        public string SubText
        {
            get { return (subtext); }
            set
            {
                subtext = value;
            }
        }

        public System.Drawing.Color SubtextColor
        {
            get { return (subtextcolor); }
            set
            {
                subtextcolor = value;

            }
        }



        public string ItemIdent
        {
            get { return (Ident); }

        }

        public bool isFolder
        {
            get { return (isfolder); }
        }

        public int UnitType
        {
            get { return (unittype); }
        }

        public int UnitNo
        {
            get { return (unitno);}

        }

        public int Top
        {
            get { return (top_pos); }
        }

        public int Left
        {
            get { return (left_pos); }
        }

        public int Width
        {
            get { return (width); }
        }

        public int Height
        {
            get { return (height); }
        }

        public bool IsSelected
        {
            get { return (select); }
            internal set { select = value; }
        }

        /// <summary>
        /// The setter is ignored for items with an empty ident, so they stay unchecked.
        /// </summary>
        public bool Checked
        {
            get { return check; }
            set
            {
                if (Ident == "")
                {
                    return;
                }


                check = value;

            }
        }


        /// <summary>
        /// Counts ancestors by walking Parent up to the root; a root node has level 0.
        /// </summary>
        public int Level
        {
            get
            {
                int level = 0;
                System.Windows.Forms.TreeNode Node;

                for (Node = Parent; Node != null; Node = Node.Parent)
                {
                    level++;
                }

                return level;
            }
        }

        /// <summary>
        /// Depth of the subtree below this node: 0 for a leaf, otherwise 1 plus the deepest child's
        /// value. Example: a node whose child has one grandchild returns 2. Every child must be a
        /// UnitFlowItem or the foreach cast throws.
        /// </summary>
        public int Level_Under
        {
            get
            {
                int level = 0;
                int max_level = 0;

                if (Nodes.Count > 0)
                {
                    level = 1;
                }

                foreach (UnitFlowItem Node in Nodes)
                {
                    int now_level = Node.Level_Under;

                    if (max_level < now_level)
                    {
                        max_level = now_level;
                    }

                }

                return level + max_level;
            }
        }


        /// <summary>
        /// Draws this row at (left, top) and moves top past the row and any drawn children, so the
        /// caller can paint the next sibling with the same variable. parent_top carries the parent
        /// row's top so child connector lines reach it. selected is OR-ed with IsSelected and
        /// passed down, so a selected parent highlights its children.
        /// </summary>
        internal void PaintItem(System.Drawing.Graphics g, ref int left, ref int top, int w, int h, int nest, ref int parent_top, bool selected)
        {
            // The indent per nesting level and the icon border both scale with the row height.
            // Example: h = 40 gives nest_size 3 + 120/8 = 18 and border 4.
            int nest_size = 3 + (h * 3) / 8;
            int border = (int)((double)h * 0.1);

            // Stored for HitCheck, which runs after painting.
            top_pos = top;
            left_pos = (nest * nest_size) + left;
            width = w;
            height = h;
            selected |= IsSelected;


            // Rows above the top or beyond FlowHeight are not drawn. Top still advances, and
            // expanded parallel children are still walked, so rows further down keep their
            // positions. A nested row's connector is drawn only when parent_top is below
            // FlowHeight or top is less than one row height.
            if ((top > FlowHeight) || (top < (-height)))
            {
                if (nest > 0)
                {
                    if ((parent_top < FlowHeight) || (top < height))
                    {
                        using (System.Drawing.Pen drawpen = new System.Drawing.Pen(System.Drawing.Color.Black))
                        {
                            g.DrawLine(drawpen, left_pos - nest_size + 3 + (height / 4), top, left_pos - nest_size + 3 + (height / 4), parent_top + height - border);
                        }
                    }
                }

                top = top + h;

                if (UnitType == (int)MergeType.PARALLEL)
                {
                    // parent_top is saved and restored so that siblings after this subtree connect
                    // to their own parent again.
                    int save_parent_top = parent_top;

                    parent_top = top;

                    if (IsExpanded)
                    {
                        foreach (UnitFlowItem node in Nodes)
                        {
                            node.PaintItem(g, ref left, ref top, width - nest_size, h, nest + 1, ref parent_top,selected);

                        }
                    }


                    parent_top = save_parent_top;
                }

                return;
            }



            // Uses the tree view's font when the node is attached. Otherwise a temporary font is
            // created here and disposed at the end of the method.
            System.Drawing.Font SaveFont;
            if (TreeView != null)
            {
                SaveFont = TreeView.Font;
            }
            else
            {
                SaveFont = new System.Drawing.Font("ＭＳ ゴシック", 10, System.Drawing.FontStyle.Regular);
            }

            using (System.Drawing.SolidBrush brush = new System.Drawing.SolidBrush(Color.White))
            {
                using (System.Drawing.Pen drawpen = new System.Drawing.Pen(System.Drawing.Color.Black))
                {
                    drawpen.Color = System.Drawing.Color.Black;

                    g.DrawLine(drawpen, left + (nest * nest_size), top, ControlWidth, top);

                    // Selected rows get one of two highlight colours depending on nonSettingMode
                    // being 0 or 1. Unselected rows are filled only when nonSettingMode is 1. Each
                    // fill is a fixed 2048 pixels wide.
                    if ((IsSelected || selected) && (nonSettingMode == 0))
                    {
                        brush.Color = System.Drawing.Color.FromArgb(186, 241, 227);
                        g.FillRectangle(brush, left_pos, top + 1, 2048, h - 1);
                    }
                    else if ((IsSelected || selected) && (nonSettingMode == 1))
                    {
                        brush.Color = System.Drawing.Color.FromArgb(186, 203, 0);
                        g.FillRectangle(brush, left_pos, top + 1, 2048, h - 1);
                    }
                    else if (nonSettingMode == 1)
                    {
                        brush.Color = System.Drawing.Color.Gold;
                        g.FillRectangle(brush, left_pos, top + 1, 2048, h - 1);
                    }


                    brush.Color = Color.Black;
                    // The title line sits one eighth of a row below the top, just right of the
                    // icon square. The sub text goes at half the row height, in a bold font of
                    // size h/4, so h = 40 gives 10.
                    g.DrawString(unitno.ToString() + "." + title, SaveFont, brush, left_pos + height + 4, top + (h / 8));

                    System.Drawing.Font subFont = new System.Drawing.Font(SaveFont.Name, (float)(h / 4.0), System.Drawing.FontStyle.Bold);

                    using (subFont)
                    {
                        brush.Color = subtextcolor;
                        g.DrawString(subtext, subFont, brush, left_pos + height + 4, top + (h / 2));
                        brush.Color = Color.Black;

                    }//using(subFont)


                    // A two-pixel bar along the top edge marks this row as the drop target while
                    // dragging.
                    if (drag && (unitno == drag_to))
                    {
                        g.FillRectangle(brush, left_pos, top, ControlWidth - left_pos, 2);
                    }


                    // 略図
                    if (nest > 0)
                    {
                        drawpen.Color = System.Drawing.Color.Black;

                        // Connector: a horizontal line from the icon back to the parent's vertical
                        // line, then a vertical line up to just above the bottom of the parent's
                        // icon (parent_top + height - border).
                        int pos_y = top_pos + (height / 2);

                        g.DrawLine(drawpen, left_pos + border, pos_y, left_pos - nest_size + 3 + (height / 4), pos_y);

                        g.DrawLine(drawpen, left_pos - nest_size + 3 + (height / 4), pos_y, left_pos - nest_size + 3 + (height / 4), parent_top + height - border);
                    }


                // Folder-end items and items with an empty ident get no icon and no collapse mark;
                // of these, only folder-end items can show a check box.
                if ((Ident == ITEMIDENT_FOLDEREND) || (Ident == ""))
                {
                    if ((Ident == ITEMIDENT_FOLDEREND) && (Checkable))
                    {
                        DrawCheckBox(g, top, drawpen, brush);
                    }

                    top = top + h;
                }
                else
                {
                    // Icons are drawn only for unit types 0 and 1.
                    if ((unittype == 0)||(unittype==1))
                    {
                        int offset = 0;

                        // The icon is drawn pressed (2-pixel offset, no grey shadow) when
                        // fixedCollapse is 1, or when nonSettingMode is 1 for types other than 1.
                        // Otherwise a grey square is drawn as a shadow, and the icon moves onto it
                        // only while Click is set.
                        if (
                                ((unittype != 1) && (nonSettingMode == 1))
                                || (fixedCollapse == 1)
                            )
                        {
                            offset = 2;
                            brush.Color = System.Drawing.Color.LightSalmon;
                        }
                        else
                        {
                            brush.Color = System.Drawing.Color.Gray;

                            g.FillRectangle(brush, left_pos + border + 2, top + border + 2, height - (border * 2), height - (border * 2));

                            if (Click)
                            {
                                offset = 2;
                                brush.Color = System.Drawing.Color.LightSalmon;
                            }
                            else
                            {
                                brush.Color = System.Drawing.Color.Red;
                            }
                        }

                        // A negative judge selects the NG list. The 40x40 source rectangle matches
                        // the image lists' ImageSize, and the icon is scaled into a square of side
                        // height - 2 * border.
                        if (ImageNo >= 0)
                        {
                            if (judge < 0)
                            {
                                using (Image Img = imglist_NG.Images[ImageNo])
                                {
                                    g.DrawImage(Img, new System.Drawing.Rectangle(left_pos + border + offset, top + border + offset, height - (border * 2), height - (border * 2)), new System.Drawing.Rectangle(0, 0, 40, 40), System.Drawing.GraphicsUnit.Pixel);
                                }
                            }
                            else
                            {
                                using (Image Img = imglist.Images[ImageNo])
                                {

                                    g.DrawImage(Img, new System.Drawing.Rectangle(left_pos + border+offset, top + border+offset, height - (border * 2), height - (border * 2)), new System.Drawing.Rectangle(0, 0, 40, 40), System.Drawing.GraphicsUnit.Pixel);
                                }
                            }
                        }
                        else
                        {
                            using (Image Img = imglist.Images[0])
                            {
                                g.DrawImage(Img, new System.Drawing.Rectangle(left_pos + border+offset, top + border+offset, height - (border * 2), height - (border * 2)), new System.Drawing.Rectangle(0, 0, 40, 40), System.Drawing.GraphicsUnit.Pixel);
                            }
                        }

                        // The check box and mask mark are drawn over the icon area after the icon
                        // itself.
                        if (Checkable)
                        {
                            DrawCheckBox(g, top, drawpen, brush);
                        }
                        DrawMaskIcon(g, top, left_pos, drawpen, brush);

                        // 親ユニットなら折りたたみMarkを追加
                        if (unittype == (int)MergeType.PARALLEL)
                        {
                            // The mark is a triangle centred three quarters of the way across the
                            // icon, with half-width 0.23 of its side; it points down when expanded
                            // and right when collapsed. Example: a = 32 gives x1 = left_pos +
                            // border + offset + 24 and x1a/x1b 7 pixels either side.
                            int a = height - (border * 2);
                            int x1 = left_pos + border+offset+(int)((double)a * 0.75);
                            int x1a = x1 - (int)((double)a * 0.23);
                            int x1b = x1 + (int)((double)a * 0.23);
                            int y1 = top + border+offset + (int)((double)a * 0.75);
                            int y1a = y1 - (int)((double)a * 0.23);
                            int y1b = y1 + (int)((double)a * 0.23);

                            // A dark fill shows that collapsing is allowed; grey shows it is
                            // fixed.
                            if (fixedCollapse == 0)
                            {
                                brush.Color = System.Drawing.Color.FromArgb(50, 50, 50);   
                            }
                            else
                            {
                                brush.Color = System.Drawing.Color.Gray ;   
                            }
                            drawpen.Color = System.Drawing.Color.FromArgb(255, 255, 255);

                            if (IsExpanded)
                            {
                                g.FillPolygon(brush, new[] { new System.Drawing.Point(x1a, y1), new System.Drawing.Point(x1, y1b), new System.Drawing.Point(x1b, y1) });

                                g.DrawLine(drawpen, x1a,y1,x1,y1b);
                                g.DrawLine(drawpen, x1,y1b,x1b,y1);
                                g.DrawLine(drawpen, x1b,y1,x1a,y1);


                                // Children are painted directly below this row, one level deeper.
                                // parent_top is set to this row's top so their connectors end at
                                // this icon.
                                int save_parent_top = parent_top;

                                parent_top = top;
                                top = top + h;

                                foreach (UnitFlowItem node in Nodes)
                                {
                                    node.PaintItem(g, ref left, ref top, width - nest_size, h, nest + 1, ref parent_top,selected);
                                }


                                parent_top = save_parent_top;
                            }
                            else
                            {
                                g.FillPolygon(brush, new[] { new System.Drawing.Point(x1, y1a), new System.Drawing.Point(x1b, y1), new System.Drawing.Point(x1, y1b) });

                                g.DrawLine(drawpen, x1,y1a,x1b,y1);
                                g.DrawLine(drawpen,x1b,y1,x1,y1b);
                                g.DrawLine(drawpen,x1,y1b,x1,y1a);

                                top = top + h;

                            }

                        }
                        else
                        {
                            top = top + h;
                        }

                    }

                }
                }
            }

            // Only the temporary font made above is disposed; the tree view's own font is left
            // alone.
            if (TreeView == null)
            {
                SaveFont.Dispose();
                SaveFont = null;

            }

            System.GC.Collect();

        }

        public int Disabled()
        {
            return (disabled);
        }

        /// <summary>
        /// Stores the new mask value and passes it with the unit number to DisableUnit. Any
        /// non-zero value makes PaintItem draw the mask mark.
        /// </summary>
        public void ChangeMask(int _disabled)
        {
            disabled = _disabled;

            DisableUnit(unitno, disabled);
        }

        /// <summary>
        /// Draws a grey circle half the row height wide with a white cross at the given corner. The
        /// pen width is restored afterwards because PaintItem shares the pen. Example: height 40
        /// gives a 20-pixel circle and 4-pixel strokes.
        /// </summary>
        private void DrawMaskIcon(System.Drawing.Graphics g, int top, int left, System.Drawing.Pen pen, System.Drawing.SolidBrush brush)
        {
            if (Disabled() == 0)
            {
                return;
            }

            if (Ident == "")
            {
                return;
            }

            if (Ident == ITEMIDENT_FOLDEREND)
            {
                return;
            }

            brush.Color = System.Drawing.Color.Gray;

            g.FillEllipse(brush, left, top, height / 2, height / 2);


            pen.Color = System.Drawing.Color.White;
            float penwidth = pen.Width;
            int lw = height / 10;
            pen.Width = (float)lw;

            g.DrawLine(pen, left + (lw), top + (lw), left + (height / 2) - (lw), top + (height / 2) - (lw));

            g.DrawLine(pen, left + (lw), top + (height / 2) - (lw), left + (height / 2) - (lw), top + (lw));

            pen.Width = penwidth;
        }


        /// <summary>
        /// Draws a box half the row height wide at x = ControlWidth - height, a quarter row down: a
        /// black frame with a 2-pixel border around a white inside, plus a red tick when checked.
        /// Example: ControlWidth 120 and height 40 give a 20x20 box at x 80. The pen is reset to
        /// black, width 1, for the caller.
        /// </summary>
        private void DrawCheckBox(System.Drawing.Graphics g, int top, System.Drawing.Pen pen, System.Drawing.SolidBrush brush)
        {
            if (Ident == "")
            {
                return;
            }

            brush.Color = System.Drawing.Color.Black;
            int left = FZ_CustomControl.UnitFlowItem.ControlWidth - height;

            int pos_y = top + (height / 4);

            g.FillRectangle(brush, left, pos_y, height / 2, height / 2);

            brush.Color = System.Drawing.Color.White;
            g.FillRectangle(brush, left + 2, pos_y + 2, (height / 2) - 4, (height / 2) - 4);


            if (check)
            {
                pen.Color = System.Drawing.Color.Red;

                pen.Width = 2;
                g.DrawLine(pen, left + height / 8, pos_y + (height / 4) + (height / 8), left + height / 8, pos_y + (height / 4));
                g.DrawLine(pen, left + height / 8, pos_y + (height / 4) + (height / 8), left + (height / 4) + (height / 8), pos_y + (height / 8));
            }

            pen.Color = System.Drawing.Color.Black;
            pen.Width = 1;

        }


        /// <summary>
        /// Searches the item lists for types -1 through 6 for an image name equal to ident. On a
        /// match it returns the listed index if the ident is already present. Otherwise it appends
        /// OK and NG images, using the dummy bitmap for any missing file, and returns the new image
        /// index. With no match it returns -1.
        /// </summary>
        private int AddProcUnitList(string ident)
        {
            string OkPngPath;
            string NgPngPath;
            string defPngPath;

            ArrayList SoftName = new ArrayList();
            ArrayList ImageName = new ArrayList();

            defPngPath = FZ_FormBase.FZ_FormBase.GetCoreRAPath() + "Icon/dummy.bmp";
            // Each call first appends the dummy bitmap to both image lists, whatever the outcome.
            imglist.Images.Add(new Bitmap(defPngPath));
            imglist_NG.Images.Add(new Bitmap(defPngPath));

            for (int type = -1; type <= 6;type++)
            {
                // GetItemList fills the two lists in parallel: the image name serves as the ident
                // and the soft name as the default title.
                FZ_FormBase.FZ_FormBase.GetItemList(type, ref SoftName, ref ImageName);

                for (int i = 0; i < SoftName.Count; i++)
                {
                    string name = (string)ImageName[i];
                    string defunit = (string)SoftName[i];

                    if (ident == name)
                    {
                        // 既に登録されているならスキップ
                        int index = 0;
                        foreach (string Item in list_item_ident)
                        {
                            if (Item == ident)
                            {
                                return (index);
                            }

                            index++;
                        }


                        OkPngPath = FZ_FormBase.FZ_FormBase.GetCoreRAPath() + "Icon/OK/" + name + ".png";
                        NgPngPath = FZ_FormBase.FZ_FormBase.GetCoreRAPath() + "Icon/NG/" + name + ".png";

                        if (System.IO.File.Exists(OkPngPath))
                        {
                            imglist.Images.Add(new Bitmap(OkPngPath));
                        }
                        else
                        {
                            imglist.Images.Add(new Bitmap(defPngPath));

                        }

                        if (System.IO.File.Exists(NgPngPath))
                        {
                            imglist_NG.Images.Add(new Bitmap(NgPngPath));
                        }
                        else
                        {
                            imglist_NG.Images.Add(new Bitmap(defPngPath));

                        }

                        list_item_ident.Add(name);
                        list_item_deftitle.Add(defunit);

                        return (imglist.Images.Count - 1);
                    }
                }
            }


            return (-1);
        }

        /// <summary>
        /// Creates the shared lists and fills them for types -1 through 6, adding one normal image,
        /// one NG image, one ident and one default title per entry. A position in list_item_ident
        /// therefore matches the image index. Missing OK or NG files fall back to the dummy bitmap,
        /// and images are held at 40x40.
        /// </summary>
        private void MakeProcUnitList()
        {

            imglist = new ImageList();
            imglist_NG = new ImageList();
            list_item_ident = new ArrayList();
            list_item_deftitle = new ArrayList();

            imglist.ImageSize = new Size(40, 40);
            imglist_NG.ImageSize = new Size(40, 40);

            string OkPngPath;
            string NgPngPath;
            string defPngPath;

            ArrayList SoftName = new ArrayList();
            ArrayList ImageName = new ArrayList();

            for (int type = -1; type <= 6; type++)
            {
                FZ_FormBase.FZ_FormBase.GetItemList(type, ref SoftName, ref ImageName);

                for (int i = 0; i < SoftName.Count; i++)
                {
                    string name = (string)ImageName[i];
                    string defunit = (string)SoftName[i];
                    OkPngPath = FZ_FormBase.FZ_FormBase.GetCoreRAPath() + "Icon/OK/" + name + ".png";
                    NgPngPath = FZ_FormBase.FZ_FormBase.GetCoreRAPath() + "Icon/NG/" + name + ".png";
                    defPngPath = FZ_FormBase.FZ_FormBase.GetCoreRAPath() + "Icon/dummy.bmp";



                    if (System.IO.File.Exists(OkPngPath))
                    {
                        imglist.Images.Add(new Bitmap(OkPngPath));
                    }
                    else
                    {
                        imglist.Images.Add(new Bitmap(defPngPath));

                    }

                    if (System.IO.File.Exists(NgPngPath))
                    {
                        imglist_NG.Images.Add(new Bitmap(NgPngPath));
                    }
                    else
                    {
                        imglist_NG.Images.Add(new Bitmap(defPngPath));

                    }

                    list_item_ident.Add(name);
                    list_item_deftitle.Add(defunit);

                }
            }
        }

        public string GetDefaultTitle()
        {
            return (GetDefaultTitle(ItemIdent));
        }

        public void ExpandAll()
        {
            base.ExpandAll();
        }

        /// <summary>
        /// Casts the base parent; a root returns null, and a parent that is not a UnitFlowItem
        /// makes the cast throw.
        /// </summary>
        public new UnitFlowItem Parent
        {
            get
            {
                return (UnitFlowItem)base.Parent;
            }
        }

        /// <summary>
        /// Reports the collapsed state (0) through SetUnitData: parallel units use the "expand"
        /// form, other units the integer form with 1. The node collapses only when that call
        /// returns 0. Unlike Toggle and TryExpand, this checks neither fixedCollapse nor scnno.
        /// </summary>
        public new void Collapse()
        {
           int ret = 0;

            if (unittype == (int)MergeType.PARALLEL)
            {
                ret = SetUnitData(UnitNo, "expand", 0);
            }
            else
            {
                ret = SetUnitData(UnitNo,1, 0);
            }
            
            if (ret == 0)
            {
                base.Collapse();
            }
        }

        /// <summary>
        /// Does nothing while fixedCollapse is non-zero. When scnno is below 0, the opposite of the
        /// current state is reported first, and a non-zero result cancels the toggle; otherwise the
        /// node toggles without reporting.
        /// </summary>
        public new void Toggle()
        {
            int ret = 0;
            if (fixedCollapse == 0)
            {
                if (scnno < 0)
                {
                    if (unittype == (int)MergeType.PARALLEL)
                    {
                        ret = SetUnitData(UnitNo, "expand", (IsExpanded?0:1));
                    }
                    else
                    {
                        ret = SetUnitData(UnitNo, 1, (IsExpanded ? 0 : 1));
                    }

                }
                if (ret == 0)
                {
                    base.Toggle();
                }
            }
        }

        /// <summary>
        /// The result of TryExpand is discarded here; call TryExpand to learn whether the expansion
        /// was refused.
        /// </summary>
        public new void Expand()
        {
            Expand(true);
        }

        public int TryExpand()
        {
            return (TryExpand(true));
        }


        internal void Expand(bool setUnit)
        {
            TryExpand(setUnit);
        }

        /// <summary>
        /// Returns -1 without touching the node while fixedCollapse is non-zero. Otherwise it
        /// returns the SetUnitData result, or 0 when the call was skipped because setUnit is false
        /// or scnno is not negative. The node expands only on 0.
        /// </summary>
        internal int TryExpand(bool setUnit)
        {
            int ret = 0;
            if (fixedCollapse == 0)
            {
                if (setUnit && (scnno < 0))
                {
                    if (unittype == (int)MergeType.PARALLEL)
                    {
                        ret = SetUnitData(UnitNo, "expand", 1);
                    }
                    else
                    {
                        ret = SetUnitData(UnitNo, 1, 1);
                    }
                }
                if (ret == 0)
                {
                    base.Expand();
                }
            }
            else
            {
                ret = -1;
            }

            return (ret);

        }

      
        /// <summary>
        /// Walks up the ancestors and tries to expand each collapsed one, so reading this property
        /// can change the tree. It returns false at the first ancestor that refuses, leaving the
        /// ones already expanded open. It returns true once every ancestor is open.
        /// </summary>
        public bool CanSelectable
         {
           get{
                UnitFlowItem Parent = this;

                while ((Parent = Parent.Parent)!= null)
                {
                    if (!Parent.IsExpanded)
                    {
                        int ret = Parent.TryExpand();

                        if (ret != 0)
                        {
                            return (false);
                        }
                    }
                }

                return (true);
           }
         }

        public new bool IsExpanded
        {
            get
            {
                return (base.IsExpanded);
            }
        }

        /// <summary>
        /// Gives the same "unitno.title" text that PaintItem draws as the label.
        /// </summary>
        public override string ToString()
        {
            return unitno.ToString() + "." + title;
        }

        /// <summary>
        /// Case-insensitive lookup of the ident in list_item_ident. An empty or folder-end ident,
        /// an unknown ident, and any exception (such as lists not built yet) all yield an empty
        /// string.
        /// </summary>
        public static string GetDefaultTitle(string _ident)
        {
            string title="";

            try
            {
                if ((_ident == "") || (_ident == ITEMIDENT_FOLDEREND))
                {
                    return ("");
                }

                for (int i = 0; i < list_item_ident.Count; i++)
                {
                    if (((string)list_item_ident[i]).ToUpper() == _ident.ToUpper())
                    {
                        title = (string)list_item_deftitle[i];
                        break;
                    }
                }
            }
            catch
            {
                title = "";
            }

            return (title);

        }

        /// <summary>
        /// While drag is true, the item whose unitno equals drag_to draws the drop marker.
        /// </summary>
        internal static int drag_to = -1;
        internal static bool drag = false;

   

        /// <summary>
        /// When true, every item with an ident draws a check box, and HitCheck reports clicks in
        /// that column.
        /// </summary>
        internal static bool Checkable = false;

        /// <summary>
        /// Lower drawing limit; rows whose top lies beyond it are only laid out, not drawn.
        /// </summary>
        internal static int FlowHeight = 0;

        /// <summary>
        /// PaintItem tests this for 0 or 1 to choose the highlight colours and the pressed icon
        /// look.
        /// </summary>
        public int nonSettingMode = 0;

        /// <summary>
        /// A non-zero value blocks Toggle and TryExpand, draws icons pressed and greys the collapse
        /// mark.
        /// </summary>
        public int fixedCollapse = 0;

        public int last_unitno = 0;

    }
}
