using System;
using System.Drawing;
using System.Reflection;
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
        PaintEventArgs paintArgs;
        Message paintMessage;
        const int WM_PAINT = 0xF;
        static readonly Type XplatUI = typeof(Control).Assembly.GetType("System.Windows.Forms.XplatUI");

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

        public void InvalidateEx(bool invalidateChildren)
        {
            Invalidate(invalidateChildren);
        }

        /// <summary>The line of a character, counted from 0 (Mono's text box answers from 1).</summary>
        public override int GetLineFromCharIndex(int index)
        {
            int line = base.GetLineFromCharIndex(index);
            return OnMono && line > 0 ? line - 1 : line;
        }

        static readonly bool OnMono = Type.GetType("Mono.Runtime") != null;

        protected int GetFirstVisibleLine()
        {
            return GetLineFromCharIndex(GetCharIndexFromPosition(new Point(1, 1)));
        }

        /// <summary>Limits the text to a rectangle of the box (room for a ruler or row header).</summary>
        protected void SetTextArea(int top, int left, int width, int height)
        {
            RECT r = new RECT { Left = left, Top = top, Right = left + width, Bottom = top + height };
            SendMessage(Handle, EM_SETRECT, 0, ref r);
            if (OnMono)
                SetDocumentMargins(left, top);
        }

        /// <summary>Mono's text box has no EM_SETRECT: its document's margins move the text instead.</summary>
        void SetDocumentMargins(int left, int top)
        {
            const BindingFlags any = BindingFlags.Instance | BindingFlags.Public | BindingFlags.NonPublic;
            FieldInfo field = typeof(TextBoxBase).GetField("document", any);
            object document = field == null ? null : field.GetValue(this);
            if (document == null)
                return;
            Type type = document.GetType();
            type.GetField("left_margin", any).SetValue(document, left);
            type.GetField("top_margin", any).SetValue(document, top);
            using (Graphics g = CreateGraphics())
                type.GetMethod("RecalculateDocument", any, null, new[] { typeof(Graphics), typeof(int), typeof(int), typeof(bool) }, null)
                    .Invoke(document, new object[] { g, 1, type.GetProperty("Lines", any).GetValue(document, null), false });
            Invalidate();
        }

        protected void SetTabStop(int tabStop)
        {
            SendMessage(Handle, EM_SETTABSTOPS, 1, new int[] { tabStop });
        }

        /// <summary>
        /// A device context to draw the box in WM_PAINT; EndPaint releases it. As on Windows, the
        /// paint validates the update region (Mono's paint start), so the message is not sent again.
        /// </summary>
        protected IntPtr BeginPaint(IntPtr hwnd)
        {
            MethodInfo start = XplatUI == null ? null : XplatUI.GetMethod("PaintEventStart", BindingFlags.Static | BindingFlags.Public | BindingFlags.NonPublic);
            if (start == null)
                paintGraphics = Graphics.FromHwnd(hwnd);
            else
            {
                object[] args = { Message.Create(hwnd, WM_PAINT, IntPtr.Zero, IntPtr.Zero), hwnd, true };
                paintArgs = (PaintEventArgs)start.Invoke(null, args);
                paintMessage = (Message)args[0];
                paintGraphics = paintArgs.Graphics;
            }
            return paintGraphics.GetHdc();
        }

        protected void EndPaint(IntPtr hwnd)
        {
            if (paintGraphics == null)
                return;
            paintGraphics.ReleaseHdc();
            if (paintArgs == null)
                paintGraphics.Dispose();
            else
                XplatUI.GetMethod("PaintEventEnd", BindingFlags.Static | BindingFlags.Public | BindingFlags.NonPublic)
                    .Invoke(null, new object[] { paintMessage, hwnd, true, paintArgs });
            paintGraphics = null;
            paintArgs = null;
        }
    }
}
