using System;
using System.Drawing;
using System.Runtime.InteropServices;
using System.Windows.Forms;

namespace FZ_CustomControl
{
    /// <summary>
    /// A text box with the data binding properties of the library's controls. With DoSubClass
    /// its window messages go through the overridable WndProc(hwnd, msg, wParam, lParam), whose
    /// base handles them as the text box does.
    /// </summary>
    public class TextBoxEx : TextBox
    {
        const int EM_GETFIRSTVISIBLELINE = 0xCE;
        const int EM_SETRECT = 0xB3;
        const int EM_SETTABSTOPS = 0xCB;

        DATATYPE dataType;
        int unitNo = -1;
        string dataIdent = "";
        string textIdent = "";
        SetupImageWindow refreshWindow;
        bool doSubClass;
        Graphics paintGraphics;

        [StructLayout(LayoutKind.Sequential)]
        struct RECT
        {
            public int Left, Top, Right, Bottom;
        }

        [DllImport("user32.dll")]
        static extern int SendMessage(IntPtr hWnd, int msg, int wParam, ref RECT lParam);

        [DllImport("user32.dll")]
        static extern int SendMessage(IntPtr hWnd, int msg, int wParam, int[] lParam);

        public DATATYPE DataType { get { return dataType; } set { dataType = value; } }
        public int UnitNo { get { return unitNo; } set { unitNo = value; } }
        public string DataIdent { get { return dataIdent; } set { dataIdent = value; } }
        public string TextIdent { get { return textIdent; } set { textIdent = value; } }
        public SetupImageWindow RefreshWindow { get { return refreshWindow; } set { refreshWindow = value; } }

        /// <summary>Routes the window messages through WndProc(hwnd, msg, wParam, lParam).</summary>
        public bool DoSubClass
        {
            get { return doSubClass; }
            set { doSubClass = value; }
        }

        protected override void WndProc(ref Message m)
        {
            if (!doSubClass)
            {
                base.WndProc(ref m);
                return;
            }
            m.Result = new IntPtr(WndProc(m.HWnd, (uint)m.Msg, m.WParam, m.LParam));
        }

        /// <summary>Handles one window message; the base does what the text box does with it.</summary>
        public virtual int WndProc(IntPtr hwnd, uint msg, IntPtr wParam, IntPtr lParam)
        {
            Message m = Message.Create(hwnd, (int)msg, wParam, lParam);
            base.WndProc(ref m);
            return (int)m.Result.ToInt64();
        }

        protected void InvalidateEx(bool invalidateChildren)
        {
            Invalidate(invalidateChildren);
        }

        protected int GetFirstVisibleLine()
        {
            return GetLineFromCharIndex(GetCharIndexFromPosition(new Point(1, 1)));
        }

        /// <summary>Limits the text to a rectangle of the box (room for a ruler or row header).</summary>
        protected void SetTextArea(int top, int left, int width, int height)
        {
            RECT r = new RECT { Left = left, Top = top, Right = left + width, Bottom = top + height };
            SendMessage(Handle, EM_SETRECT, 0, ref r);
        }

        protected void SetTabStop(int tabStop)
        {
            SendMessage(Handle, EM_SETTABSTOPS, 1, new int[] { tabStop });
        }

        /// <summary>A device context to draw the box in WM_PAINT; EndPaint releases it.</summary>
        protected IntPtr BeginPaint(IntPtr hwnd)
        {
            paintGraphics = Graphics.FromHwnd(hwnd);
            return paintGraphics.GetHdc();
        }

        protected void EndPaint(IntPtr hwnd)
        {
            if (paintGraphics == null)
                return;
            paintGraphics.ReleaseHdc();
            paintGraphics.Dispose();
            paintGraphics = null;
        }
    }
}
