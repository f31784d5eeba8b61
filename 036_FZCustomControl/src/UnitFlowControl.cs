/*
 * Shows the current scene's units as a vertically scrolled list of 32-pixel rows, and a left click
 * selects one of them. When the window handle is created outside design mode, the rows are built
 * from the FZ_FormBase unit queries and the scroll bar's range is sized to fit them. Hit-testing
 * and painting both convert between pixels and rows through the scroll bar's Value, so scrolling
 * only needs a repaint. A new selection moves the IsSelected flag to the clicked row and is
 * reported through SelectedItemChange.
 */
using System;
using System.Collections.Generic;
using System.Drawing;
using System.Windows.Forms;

namespace FZ_CustomControl
{
    public delegate void SelectedItemChangeEventHandler(UnitFlowItem item);

    /// <summary>
    /// The flow of the scene's units, one row (UnitFlowItem) per unit from top to bottom; a click
    /// selects a unit and raises SelectedItemChange.
    /// </summary>
    public class UnitFlow : ControlBase
    {
        const int ItemHeight = 32;
        readonly List<UnitFlowItem> items = new List<UnitFlowItem>();
        readonly VScrollBar scroll = new VScrollBar();
        UnitFlowItem selected;

        public event SelectedItemChangeEventHandler SelectedItemChange;

        public UnitFlow()
        {
            scroll.Dock = DockStyle.Right;
            scroll.ValueChanged += delegate (object s, EventArgs e) { Invalidate(); };
            Controls.Add(scroll);
            Size = new Size(200, 300);
        }

        protected override void OnHandleCreated(EventArgs e)
        {
            base.OnHandleCreated(e);
            // Units are not queried in the designer, so the list stays empty there.
            if (!SharedClass.DesignMode())
                LoadUnits();
        }

        /// <summary>Reads the units of the current scene.</summary>
        void LoadUnits()
        {
            items.Clear();
            int count = FZ_FormBase.FZ_FormBase.GetUnitCount();
            for (int i = 0; i < count; i++)
            {
                string title = FZ_FormBase.FZ_FormBase.GetUnitTitle(i);
                string ident = FZ_FormBase.FZ_FormBase.GetUnitItemIdent(i);
                int disabled = FZ_FormBase.FZ_FormBase.GetUnitInfo(i, FZ_FormBase.FZ_FormBase.UnitInfoKind.Disabled);
                items.Add(new UnitFlowItem(title, ident, i, -1, 0, disabled));
            }
            // The scroll range is in pixels rather than rows, so 10 units give a Maximum of 320.
            scroll.Maximum = Math.Max(0, items.Count * ItemHeight);
            scroll.LargeChange = Math.Max(1, Height);
            Invalidate();
        }

        /// <summary>The unit of the row under a point of the control; -1 for none.</summary>
        public int MousePositionToUnitNo(Point p)
        {
            UnitFlowItem item = ItemAt(p.Y);
            return item == null ? -1 : item.UnitNo;
        }

        UnitFlowItem ItemAt(int y)
        {
            // For example, with y=40 and a scroll Value of 30, the index is 70/32 = 2, which is
            // the third row.
            int index = (y + scroll.Value) / ItemHeight;
            // Integer division truncates toward zero, so y=-10 at Value 0 would give index 0
            // without the y >= 0 check.
            return index >= 0 && index < items.Count && y >= 0 ? items[index] : null;
        }

        protected override void OnMouseDown(MouseEventArgs e)
        {
            base.OnMouseDown(e);
            if (!SharedClass.verifyMouseButtons(e, MouseButtons.Left))
                return;
            UnitFlowItem item = ItemAt(e.Y);
            // A click on empty space or on the row that is already selected changes nothing and
            // raises no event.
            if (item == null || item == selected)
                return;
            if (selected != null)
                selected.IsSelected = false;
            selected = item;
            item.IsSelected = true;
            Invalidate();
            if (SelectedItemChange != null)
                SelectedItemChange(item);
        }

        protected override void OnResize(EventArgs e)
        {
            base.OnResize(e);
            scroll.LargeChange = Math.Max(1, Height);
        }

        protected override void OnPaint(PaintEventArgs e)
        {
            try
            {
                base.OnPaint(e);
                GetBackgroundImageFromParent();
                // These are static, so the values are shared by every UnitFlowItem.
                UnitFlowItem.FlowHeight = Height;
                UnitFlowItem.ControlWidth = Width - scroll.Width;
                // The same top variable is passed by ref into each PaintItem call and carries over
                // from one item to the next, while left and parentTop are reset for every item.
                int top = -scroll.Value;
                foreach (UnitFlowItem item in items)
                {
                    int left = 0, parentTop = top;
                    item.PaintItem(GxOff, ref left, ref top, Width - scroll.Width, ItemHeight, 0, ref parentTop, item == selected);
                }
                SwapBuffers(e.Graphics);
            }
            catch (OutOfMemoryException ex)
            {
                SharedClass.ExceptionOutOfMemory(ex);
            }
        }
    }
}
