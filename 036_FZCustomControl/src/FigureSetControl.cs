/*
 * Holds a unit's figures in a FigureList that is edited in place and mirrored row for row by a
 * list box. The control is either in VIEW or in EDIT mode: Edit, a kind button, Delete or OR/NOT
 * enters EDIT and takes a backup copy, OK applies the figures and returns to VIEW, and Cancel
 * restores the backup. While a SetupImageWindow is attached, the figures are drawn on every
 * DisplayUpdate, and in EDIT mode the left mouse button selects a figure, grabs a handle and drags
 * it. ApplyFigures serialises the list, lets a FigureChanging handler veto it, stores it under
 * DataIdentNum_Figure and raises FigureChanged; GetDataProc loads the figures back together with
 * the kinds allowed. isDirty marks changes not yet applied.
 */
using System;
using System.Drawing;
using System.Windows.Forms;

namespace FZ_CustomControl
{
    /// <summary>
    /// Sets the figures (regions) of a unit: a list of figures with buttons to add one of the
    /// kinds offered (FigureKind), delete, and switch OR/NOT; while in edit mode the figures are
    /// drawn on the image window and dragged there by their handles. Ending the edit writes them
    /// to the unit's figure DataIdentNum_Figure (when not negative) and raises FigureChanged.
    /// </summary>
    public class FigureSetControl : ControlBase
    {
        /// <summary>
        /// Row i of lstFigure always describes figures[i], because RefreshList rebuilds the rows
        /// after each change, so a list index is a figure index.
        /// </summary>
        FigureList figures = new FigureList();
        /// <summary>
        /// Copy of the figures taken on entering EDIT; CancelEdit falls back to an empty list while
        /// it is still null.
        /// </summary>
        FigureList backup;
        SetupImageWindow imageWindow;
        FigEditMode mode = FigEditMode.VIEW;
        /// <summary>
        /// figureKind is the bit set of kinds offered now; formKind keeps the value last set
        /// through FigureKind and replaces it whenever the unit's figure gives type 0.
        /// </summary>
        FIGUREKIND figureKind = FIGUREKIND.REGION, formKind = FIGUREKIND.REGION;
        CIRCLEMODE circleMode = CIRCLEMODE.NORMAL;
        int figureMax = 1;
        /// <summary>
        /// Negative means no unit figure: GetDataProc loads nothing and ApplyFigures stores
        /// nothing, but still raises its events.
        /// </summary>
        int dataIdentNumFigure = -1;
        bool exclusionMode, orNotEnabled = true, notOnlyFigureEnabled, deleteDisable, lineArrowMode;
        /// <summary>
        /// dragging is true only from a MouseDown that hit a handle until the next MouseUp.
        /// </summary>
        bool isDirty, isExpand, dragging;
        string cautionMessage = "", unregisteredMessage = "";
        /// <summary>
        /// Image point of the last mouse event in a drag; each move passes the step from here to
        /// the new point.
        /// </summary>
        Point dragFrom;

        readonly ListBox lstFigure = new ListBox();
        readonly FlowLayoutPanel pnlKinds = new FlowLayoutPanel();
        readonly ImageButton btnEdit = new ImageButton();
        readonly ImageButton btnCancel = new ImageButton();
        readonly ImageButton btnDelete = new ImageButton();
        readonly ImageButton btnOrNot = new ImageButton();
        readonly ImageButton btnApply = new ImageButton();
        readonly Label lblCaution = new Label();

        public event EventHandler FigureChanged;
        public event EventHandler FigureCanceled;
        public event EventHandler FigureEndEdit;
        public event EventHandler ExpandChaned;
        public event EventHandler<FigureChangingEventArgs> FigureChanging;
        public delegate void ModeChangedEventHandler(object sender, FigEditModeEventArgs e);
        public event ModeChangedEventHandler ModeChanged;

        public FigureSetControl()
        {
            pnlKinds.SetBounds(0, 0, 240, 44);
            lstFigure.SetBounds(0, 46, 240, 80);
            lstFigure.IntegralHeight = false;
            // A click in the list goes through SelectedIndex, so the figures' Selected flags and
            // the button states follow it.
            lstFigure.SelectedIndexChanged += delegate (object s, EventArgs e) { SelectedIndex = lstFigure.SelectedIndex; };
            int x = 0;
            // Initial positions 0, 60, 120, 180 and 240; OnLayout recalculates them for the actual
            // size.
            foreach (ImageButton b in new ImageButton[] { btnEdit, btnCancel, btnDelete, btnOrNot, btnApply })
            {
                b.SetBounds(x, 130, 60, 30);
                b.TransparentBackground = false;
                x += 60;
            }
            btnEdit.Text = "Edit";
            btnCancel.Text = ControlBase.GetControlText("CANCEL");
            btnDelete.Text = "Delete";
            btnOrNot.Text = "OR/NOT";
            btnApply.Text = "Apply";
            btnApply.Visible = false;
            btnEdit.Click += delegate (object s, EventArgs e) { if (SharedClass.verifyMouseButtons(e, MouseButtons.Left)) SwitchEditMode(); };
            btnCancel.Click += delegate (object s, EventArgs e) { if (SharedClass.verifyMouseButtons(e, MouseButtons.Left)) CancelEdit(); };
            btnDelete.Click += btnDelete_Click;
            btnOrNot.Click += btnOrNot_Click;
            btnApply.Click += delegate (object s, EventArgs e) { if (SharedClass.verifyMouseButtons(e, MouseButtons.Left)) ApplyFigures(); };
            lblCaution.SetBounds(0, 164, 300, 36);
            lblCaution.ForeColor = Color.Red;
            Controls.AddRange(new Control[] { pnlKinds, lstFigure, btnEdit, btnCancel, btnDelete, btnOrNot, btnApply, lblCaution });
            Size = new Size(300, 200);
            // Builds the kind buttons for the default REGION kinds and sets the first button texts
            // and states.
            MakeKindButtons();
            RefreshView();
        }

        #region Properties
        public SetupImageWindow ImageWindow
        {
            get { return imageWindow; }
            set
            {
                // Unhooks from the previous window so that it is no longer drawn on or reacted to.
                if (imageWindow != null)
                {
                    imageWindow.DisplayUpdate -= imageWindow_DisplayUpdate;
                    imageWindow.MouseDown -= imageWindow_MouseDown;
                    imageWindow.MouseMove -= imageWindow_MouseMove;
                    imageWindow.MouseUp -= imageWindow_MouseUp;
                }
                imageWindow = value;
                if (imageWindow != null)
                {
                    imageWindow.DisplayUpdate += imageWindow_DisplayUpdate;
                    imageWindow.MouseDown += imageWindow_MouseDown;
                    imageWindow.MouseMove += imageWindow_MouseMove;
                    imageWindow.MouseUp += imageWindow_MouseUp;
                    // Repaints so the figures appear on the new window straight away.
                    imageWindow.Invalidate();
                }
            }
        }

        /// <summary>The kinds of figure that can be added (FIG_TYPE bits); the form's, where the unit's figure gives none.</summary>
        public FIGUREKIND FigureKind
        {
            get { return figureKind; }
            // Sets formKind as well, so this value becomes the fallback GetDataProc uses when the
            // unit gives type 0.
            set { figureKind = formKind = value; MakeKindButtons(); }
        }

        public CIRCLEMODE CircleMode
        {
            get { return circleMode; }
            // The kind buttons depend on CircleAllowed, so they are rebuilt.
            set { circleMode = value; MakeKindButtons(); }
        }

        /// <summary>
        /// Values below 1, such as 0 or -3, are stored as 1.
        /// </summary>
        public int FigureMax { get { return figureMax; } set { figureMax = Math.Max(1, value); } }
        /// <summary>The unit's figure edited here: setting it loads that figure and its kinds.</summary>
        public int DataIdentNum_Figure { get { return dataIdentNumFigure; } set { dataIdentNumFigure = value; OnChangeDataIdent(); } }
        /// <summary>Figures of the list may not overlap (the host checks it with the figure data).</summary>
        public bool ExclusionMode { get { return exclusionMode; } set { exclusionMode = value; } }
        /// <summary>
        /// Refreshes so the OR/NOT button's enabled state follows at once.
        /// </summary>
        public bool OrNotEnabled { get { return orNotEnabled; } set { orNotEnabled = value; RefreshView(); } }
        /// <summary>Whether a list of NOT figures only is allowed.</summary>
        public bool NotOnlyFigureEnabled { get { return notOnlyFigureEnabled; } set { notOnlyFigureEnabled = value; } }
        public bool DeleteDisable { get { return deleteDisable; } set { deleteDisable = value; RefreshView(); } }
        /// <summary>New lines get an arrow at their end.</summary>
        public bool LineArrowMode { get { return lineArrowMode; } set { lineArrowMode = value; } }
        /// <summary>
        /// Null is stored as an empty string.
        /// </summary>
        public string CautionMessage { get { return cautionMessage; } set { cautionMessage = value ?? ""; RefreshView(); } }
        public Font CautionMessageFont { get { return lblCaution.Font; } set { lblCaution.Font = value; } }
        /// <summary>Shown while the list is empty.</summary>
        public string UnregisteredMessage { get { return unregisteredMessage; } set { unregisteredMessage = value ?? ""; RefreshView(); } }
        public bool ApplyButtonVisible { get { return btnApply.Visible; } set { btnApply.Visible = value; } }
        public bool IsDirty { get { return isDirty; } }
        public int FigCount { get { return figures.Count; } }

        public bool IsExpand
        {
            get { return isExpand; }
            set
            {
                isExpand = value;
                // Raised on every set, even when the value does not change.
                if (ExpandChaned != null)
                    ExpandChaned(this, EventArgs.Empty);
            }
        }

        public int SelectedIndex
        {
            get { return lstFigure.SelectedIndex; }
            set
            {
                // An index at or past the end becomes -1; e.g. with 3 figures a value of 5
                // deselects everything, and the loop leaves at most one figure marked Selected.
                int index = value < figures.Count ? value : -1;
                for (int i = 0; i < figures.Count; i++)
                    figures[i].Selected = i == index;
                // When the list box itself raised the change its index already matches, so this
                // does not loop back through its SelectedIndexChanged handler; the Items.Count
                // check covers rows not yet rebuilt.
                if (lstFigure.SelectedIndex != index && index < lstFigure.Items.Count)
                    lstFigure.SelectedIndex = index;
                RefreshView();
            }
        }
        #endregion

        #region Figure data
        public void GetFigureData(ref int[] data)
        {
            // Replaces the caller's array with a newly built one.
            data = figures.ToIntArray();
        }

        public void SetFigureData(int[] data)
        {
            // Loaded figures count as applied, so isDirty is cleared.
            figures = FigureList.FromIntArray(data);
            isDirty = false;
            RefreshList();
        }

        public void ClearFigure()
        {
            figures.Clear();
            // Clearing counts as an unapplied change until ApplyFigures runs.
            isDirty = true;
            RefreshList();
        }

        /// <summary>Writes the figures to the unit's figure and tells the listeners.</summary>
        public void ApplyFigures()
        {
            // Serialises first so the FigureChanging handlers see exactly the data that will be
            // stored.
            int[] data = figures.ToIntArray();
            if (FigureChanging != null)
            {
                FigureChangingEventArgs args = new FigureChangingEventArgs(data);
                FigureChanging(this, args);
                // A veto needs both Handled set and Result false; it returns before isDirty is
                // cleared, which keeps SwitchEditMode in EDIT.
                if (args.Handled && !args.Result)
                    return;
            }
            if (dataIdentNumFigure >= 0)
                SetFigure(dataIdentNumFigure, ref data);
            isDirty = false;
            if (FigureChanged != null)
                FigureChanged(this, EventArgs.Empty);
        }

        protected override void GetDataProc()
        {
            if (dataIdentNumFigure < 0)
                return;
            int type = 0;
            int[] data = new int[1];
            GetFigure(dataIdentNumFigure, ref type, ref data);
            // Type 0 means the unit's figure names no kinds, so the form's kinds are used; any
            // other value is taken as the FIGUREKIND bit set.
            figureKind = type != 0 ? (FIGUREKIND)type : formKind;
            MakeKindButtons();
            SetFigureData(data);
        }
        #endregion

        #region Edit mode
        /// <summary>Starts editing, or ends it and keeps the figures.</summary>
        public void SwitchEditMode()
        {
            if (mode == FigEditMode.VIEW)
            {
                // The round trip through figure data builds new Figure objects, so the in-place
                // edits that follow do not change the backup; colour and selection are not kept.
                backup = FigureList.FromIntArray(figures.ToIntArray());
                SetMode(FigEditMode.EDIT);
                return;
            }
            // Unless NotOnlyFigureEnabled is set, a non-empty list made only of NOT figures cannot
            // be accepted: the caution is shown and the control stays in EDIT; an empty list
            // passes.
            if (!notOnlyFigureEnabled && figures.Count > 0 && figures.TrueForAll(f => f.mode == DRAW_MODE.NOT))
            {
                lblCaution.Text = cautionMessage;
                return;
            }
            // If the apply was vetoed isDirty is still set, so the control stays in EDIT.
            if (isDirty)
            {
                ApplyFigures();
                if (isDirty)
                    return;
            }
            SelectedIndex = -1;
            SetMode(FigEditMode.VIEW);
            if (FigureEndEdit != null)
                FigureEndEdit(this, EventArgs.Empty);
        }

        /// <summary>Ends editing and puts back the figures it began with.</summary>
        void CancelEdit()
        {
            if (mode == FigEditMode.VIEW)
                return;
            // The backup becomes the live list; SwitchEditMode takes a new backup the next time
            // EDIT starts.
            figures = backup ?? new FigureList();
            isDirty = false;
            RefreshList();
            SetMode(FigEditMode.VIEW);
            if (FigureCanceled != null)
                FigureCanceled(this, EventArgs.Empty);
        }

        void SetMode(FigEditMode m)
        {
            mode = m;
            RefreshView();
            if (ModeChanged != null)
                ModeChanged(this, new FigEditModeEventArgs(m, SelectedIndex, MouseButtons.None, 0, 0));
            if (imageWindow != null)
                imageWindow.Invalidate();
        }

        void MakeKindButtons()
        {
            foreach (Control c in pnlKinds.Controls)
                c.Dispose();
            pnlKinds.Controls.Clear();
            // Buttons appear in this fixed order, and each FIG_TYPE value is tested as a bit of
            // figureKind.
            foreach (FIG_TYPE t in new FIG_TYPE[] { FIG_TYPE.CROSS, FIG_TYPE.LINE, FIG_TYPE.LINEW, FIG_TYPE.BOX, FIG_TYPE.ELLIPSE, FIG_TYPE.CIRCLE, FIG_TYPE.CIRCLEW, FIG_TYPE.ARC, FIG_TYPE.ARCW, FIG_TYPE.POLYGON })
            {
                // A kind is offered only when its bit is set in figureKind and the circle mode
                // allows it.
                if (((int)figureKind & (int)t) == 0 || !CircleAllowed(t))
                    continue;
                ImageButton b = new ImageButton();
                b.Size = new Size(40, 40);
                // The caption is the text Figure.ToString gives for a new figure of that kind.
                b.Text = new Figure(t, DRAW_MODE.OR, Color.Green).ToString();
                b.Tag = t;
                b.TransparentBackground = false;
                b.Click += kind_Click;
                pnlKinds.Controls.Add(b);
            }
        }

        /// <summary>The circle kinds the mode offers: arc mode (the model window's, whose own kind is the circle) keeps the circle and drops the ring.</summary>
        bool CircleAllowed(FIG_TYPE t)
        {
            switch (circleMode)
            {
                // NORMAL hides both arcs, Arc hides only the ring (CIRCLEW), TOLERANCE_NORMAL
                // hides the plain circle and the plain arc, and any other mode allows every kind.
                case CIRCLEMODE.NORMAL: return t != FIG_TYPE.ARC && t != FIG_TYPE.ARCW;
                case CIRCLEMODE.Arc: return t != FIG_TYPE.CIRCLEW;
                case CIRCLEMODE.TOLERANCE_NORMAL: return t != FIG_TYPE.CIRCLE && t != FIG_TYPE.ARC;
            }
            return true;
        }

        /// <summary>Adds a figure of the kind in the middle of the shown image (replacing the only one when FigureMax is 1).</summary>
        void kind_Click(object sender, EventArgs e)
        {
            if (!SharedClass.verifyMouseButtons(e, MouseButtons.Left))
                return;
            // Entering EDIT first means the backup is taken before the new figure is added.
            if (mode == FigEditMode.VIEW)
                SwitchEditMode();
            // A full list is replaced only when FigureMax is 1; e.g. with FigureMax 3 and three
            // figures the click does nothing.
            if (figures.Count >= figureMax)
            {
                if (figureMax != 1)
                    return;
                figures.Clear();
            }
            figures.Add(NewFigure((FIG_TYPE)((Control)sender).Tag));
            isDirty = true;
            RefreshList();
            // Selects the new figure so its handles show for dragging.
            SelectedIndex = figures.Count - 1;
        }

        Figure NewFigure(FIG_TYPE t)
        {
            // Values used when no image window is attached.
            int cx = 320, cy = 240, r = 60;
            if (imageWindow != null)
            {
                // The window's centre pixel is mapped to image coordinates, and the size is a
                // sixth of the shorter window side scaled by the magnification, at least 4; e.g. a
                // 600 by 480 window at magnification 2 gives 480 / 6 = 80, then 80 / 2 = 40.
                Point c = imageWindow.GetLawPoint(imageWindow.Width / 2, imageWindow.Height / 2);
                cx = c.X;
                cy = c.Y;
                r = Math.Max(4, (int)(Math.Min(imageWindow.Width, imageWindow.Height) / 6 / imageWindow.GetMagnification));
            }
            // Every kind's fields are filled, not only those of t, so the figure is complete
            // whichever kind it is.
            Figure f = new Figure(t, DRAW_MODE.OR, Color.Green);
            f.Cross.x = cx; f.Cross.y = cy;
            f.Line.x1 = f.LineW.x1 = cx - r; f.Line.y1 = f.LineW.y1 = cy;
            f.Line.x2 = f.LineW.x2 = cx + r; f.Line.y2 = f.LineW.y2 = cy;
            f.Line.arrow = f.LineW.arrow = lineArrowMode;
            // A wide line is r / 2 thick, rings and wide arcs r / 4, and both arcs span 0 to 180.
            f.LineW.w = r / 2;
            f.Box.x1 = cx - r; f.Box.y1 = cy - r; f.Box.x2 = cx + r; f.Box.y2 = cy + r;
            f.Ellipse.cx = f.Circle.cx = f.CircleW.cx = f.Arc.cx = f.ArcW.cx = cx;
            f.Ellipse.cy = f.Circle.cy = f.CircleW.cy = f.Arc.cy = f.ArcW.cy = cy;
            f.Ellipse.rx = r; f.Ellipse.ry = r / 2;
            f.Circle.r = f.CircleW.r = f.Arc.r = f.ArcW.r = r;
            f.CircleW.w = f.ArcW.w = r / 4;
            f.Arc.start_th = f.ArcW.start_th = 0;
            f.Arc.end_th = f.ArcW.end_th = 180;
            // The polygon starts as the four corners of the box, clockwise from the top left.
            f.Polygon.PCount = 4;
            int[] px = { cx - r, cx + r, cx + r, cx - r }, py = { cy - r, cy - r, cy + r, cy + r };
            for (int i = 0; i < 4; i++)
            {
                f.Polygon.x[i] = px[i];
                f.Polygon.y[i] = py[i];
            }
            f.RefreshArcMidHandle();
            return f;
        }

        void btnDelete_Click(object sender, EventArgs e)
        {
            if (!SharedClass.verifyMouseButtons(e, MouseButtons.Left) || deleteDisable)
                return;
            int index = SelectedIndex;
            if (index < 0)
                return;
            if (mode == FigEditMode.VIEW)
                SwitchEditMode();
            // The index was read before SwitchEditMode, so the backup still holds the deleted
            // figure and Cancel brings it back.
            figures.RemoveAt(index);
            isDirty = true;
            RefreshList();
            // Keeps the same position, or the new last row; e.g. deleting index 2 of 3 selects 1,
            // and deleting the only figure gives -1.
            SelectedIndex = Math.Min(index, figures.Count - 1);
        }

        void btnOrNot_Click(object sender, EventArgs e)
        {
            if (!SharedClass.verifyMouseButtons(e, MouseButtons.Left) || !orNotEnabled)
                return;
            int index = SelectedIndex;
            if (index < 0)
                return;
            if (mode == FigEditMode.VIEW)
                SwitchEditMode();
            figures[index].mode = figures[index].mode == DRAW_MODE.OR ? DRAW_MODE.NOT : DRAW_MODE.OR;
            isDirty = true;
            RefreshList();
            // RefreshList rebuilt the rows and cleared the list's selection, so the same figure is
            // selected again.
            SelectedIndex = index;
        }

        void RefreshList()
        {
            lstFigure.BeginUpdate();
            lstFigure.Items.Clear();
            foreach (Figure f in figures)
                lstFigure.Items.Add((f.mode == DRAW_MODE.NOT ? "NOT " : "OR ") + f.ToString());
            lstFigure.EndUpdate();
            RefreshView();
        }

        void RefreshView()
        {
            bool editing = mode != FigEditMode.VIEW;
            // While editing, the Edit button serves as OK.
            btnEdit.Text = editing ? ControlBase.GetControlText("OK") : "Edit";
            btnCancel.Enabled = editing;
            btnDelete.Enabled = !deleteDisable && lstFigure.SelectedIndex >= 0;
            btnOrNot.Enabled = orNotEnabled && lstFigure.SelectedIndex >= 0;
            // Refreshing replaces any caution left by SwitchEditMode: an empty list shows
            // UnregisteredMessage, any other list clears the label.
            lblCaution.Text = figures.Count == 0 ? unregisteredMessage : "";
            if (imageWindow != null)
                imageWindow.Invalidate();
        }
        #endregion

        #region Image window
        void imageWindow_DisplayUpdate(object sender, EventArgs e)
        {
            // Every figure is drawn; the handles only of the selected one, and only in EDIT.
            foreach (Figure f in figures)
            {
                imageWindow.DrawFigure(f);
                if (mode != FigEditMode.VIEW && f.Selected)
                    imageWindow.DrawFigureHandle(f);
            }
        }

        void imageWindow_MouseDown(object sender, MouseEventArgs e)
        {
            if (mode == FigEditMode.VIEW || !SharedClass.verifyMouseButtons(e, MouseButtons.Left))
                return;
            // Mouse positions are turned into image coordinates; the magnification is passed on to
            // ClickHandle and MoveFigure.
            Point p = imageWindow.GetLawPoint(e.X, e.Y);
            double zoom = imageWindow.GetMagnification;
            int index = SelectedIndex;
            // The selected figure's handles are tried first, so a handle that lies over another
            // figure still grabs the selected one.
            if (index < 0 || !figures[index].ClickHandle(p, zoom))
            {
                index = -1;
                // Otherwise the search runs from the last figure to the first and picks the first
                // whose outer rectangle contains the point; that figure, or none, becomes
                // selected, and a drag starts only if the point also hits one of its handles.
                for (int i = figures.Count - 1; i >= 0 && index < 0; i--)
                {
                    if (figures[i].GetExtRectangle().Contains(p))
                        index = i;
                }
                SelectedIndex = index;
                if (index < 0 || !figures[index].ClickHandle(p, zoom))
                    return;
            }
            dragging = true;
            dragFrom = p;
        }

        void imageWindow_MouseMove(object sender, MouseEventArgs e)
        {
            if (!dragging)
                return;
            Point p = imageWindow.GetLawPoint(e.X, e.Y);
            // The figure moves by the step from the previous point, and dragFrom then advances, so
            // every move is incremental.
            figures[SelectedIndex].MoveFigure(dragFrom, p, imageWindow.GetMagnification);
            dragFrom = p;
            isDirty = true;
            imageWindow.Invalidate();
        }

        void imageWindow_MouseUp(object sender, MouseEventArgs e)
        {
            if (!dragging)
                return;
            dragging = false;
            // RefreshList then brings the row text up to date with the final shape.
            figures[SelectedIndex].FixFigure(imageWindow.GetMagnification);
            RefreshList();
        }
        #endregion

        /// <summary>The buttons stay inside the control: a shorter one (a tool window's) gives the list less height, a narrower one the buttons less width.</summary>
        protected override void OnLayout(LayoutEventArgs e)
        {
            base.OnLayout(e);
            // The buttons sit at most 30 pixels above the bottom and share a fifth of the width
            // each; e.g. a 250 by 120 control puts them at y = 90, 50 pixels wide, with a list 40
            // high.
            int top = Math.Min(130, Height - 30), width = Math.Min(60, Width / 5), x = 0;
            // The list keeps at least 20 pixels of height however short the control is.
            lstFigure.Height = Math.Max(20, top - 50);
            foreach (ImageButton b in new ImageButton[] { btnEdit, btnCancel, btnDelete, btnOrNot, btnApply })
            {
                b.SetBounds(x, top, width, 30);
                x += width;
            }
        }

        protected override void OnPaint(PaintEventArgs e)
        {
            try
            {
                // As in StyleSetBase, running out of memory while painting goes to
                // SharedClass.ExceptionOutOfMemory.
                base.OnPaint(e);
                GetBackgroundImageFromParent();
                SwapBuffers(e.Graphics);
            }
            catch (OutOfMemoryException ex)
            {
                SharedClass.ExceptionOutOfMemory(ex);
            }
        }
    }
}
