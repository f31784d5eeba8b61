using System;
using System.Drawing;
using System.Windows.Forms;

namespace FZ_CustomControl
{
    /// <summary>The data of ListBase.DrawItem: where and how one item is to be drawn.</summary>
    public class DrawItemEventArgs : EventArgs
    {
        readonly Graphics graphics;
        readonly Font font;
        readonly Rectangle bounds;
        readonly int index;
        readonly DrawItemState state;
        readonly object tag;

        public DrawItemEventArgs(Graphics graphics, Font font, Rectangle bounds, int index, DrawItemState state, object tag)
        {
            this.graphics = graphics;
            this.font = font;
            this.bounds = bounds;
            this.index = index;
            this.state = state;
            this.tag = tag;
        }

        public Graphics Graphics { get { return graphics; } }
        public Font Font { get { return font; } }
        public Rectangle Bounds { get { return bounds; } }
        public int Index { get { return index; } }
        public DrawItemState State { get { return state; } }
        public object Tag { get { return tag; } }

        public void DrawBackground(Color color)
        {
            using (SolidBrush br = new SolidBrush(color))
                graphics.FillRectangle(br, bounds);
        }
    }

    /// <summary>The data of UnitList.ItemButtonClicked: the item whose button was pressed.</summary>
    public class ItemButtonClickedEventArgs : EventArgs
    {
        readonly int index;

        public ItemButtonClickedEventArgs(int index)
        {
            this.index = index;
        }

        public int Index { get { return index; } }
    }

    /// <summary>The data of FigureSetControl.ModeChanged: the new edit mode, and the mouse event that changed it.</summary>
    public class FigEditModeEventArgs : MouseEventArgs
    {
        readonly FigEditMode mode;
        readonly int column;

        public FigEditModeEventArgs(FigEditMode mode, int column, MouseButtons button, int x, int y)
            : base(button, 1, x, y, 0)
        {
            this.mode = mode;
            this.column = column;
        }

        public FigEditMode Mode { get { return mode; } }

        /// <summary>The figure (list row) the change concerns; -1 for none.</summary>
        public int Column { get { return column; } }
    }
}
