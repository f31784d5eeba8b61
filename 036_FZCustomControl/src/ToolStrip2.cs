/*
 * Lets a click on the strip reach its item at once while the window is inactive, by rewriting the
 * base reply to WM_MOUSEACTIVATE outside the designer.
 */
using System;
using System.Windows.Forms;

namespace FZ_CustomControl
{
    public class ToolStrip2:ToolStrip
    {
        const int WM_MOUSEACTIVATE = 0x21;
        const int MA_ACTIVATE = 1;
        const int MA_ACTIVATEANDEAT = 2;
        const int MA_NOACTIVATE = 3;
        const int MA_NOACTIVATEANDEAT = 4;
        protected override void WndProc(ref Message m)
        {  
            // The base call must run first, because only its reply is changed afterwards.
            base.WndProc(ref m);
            if (!DesignMode)
            {
                if (m.Msg == WM_MOUSEACTIVATE)
                    if (m.Result == (IntPtr)(MA_ACTIVATEANDEAT)) { 
                        m.Result = (IntPtr)MA_NOACTIVATE;                     
                    }
            }
        }

    }
}
