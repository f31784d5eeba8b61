/*
 * Declares the user32 functions and message constants used to subclass windows and handle mouse
 * capture and messages. The window-long pointer helpers pick the right entry point for the
 * process's bitness at run time, so callers use one signature in both 32-bit and 64-bit processes.
 * IsWinCE lets callers branch on the platform once.
 */
using System;
using System.Runtime.InteropServices;

namespace FZ_CustomControl
{
    /// <summary>
    /// The window functions (user32) that the explorers and the zoom browser call directly.
    /// </summary>
    internal static class NativeMethods
    {
        public const int GWL_WNDPROC = -4;
        public const uint WM_MOUSEWHEEL = 0x020A;
        public const uint WM_MBUTTONDOWN = 0x0207;
        public const uint WM_MBUTTONUP = 0x0208;
        public const uint WM_MBUTTONDBLCLK = 0x0209;
        public const uint WM_MOUSELEAVE = 0x02A3;

        /// <summary>
        /// Evaluated once, when the class is first used.
        /// </summary>
        public static readonly bool IsWinCE = Environment.OSVersion.Platform == PlatformID.WinCE;

        [DllImport("user32.dll")]
        public static extern int GetWindowLong(IntPtr hWnd, int nIndex);

        [DllImport("user32.dll")]
        public static extern int SetWindowLong(IntPtr hWnd, int nIndex, int dwNewLong);

        [DllImport("user32.dll", EntryPoint = "GetWindowLongPtr")]
        static extern IntPtr GetWindowLongPtr64(IntPtr hWnd, int nIndex);

        [DllImport("user32.dll", EntryPoint = "SetWindowLongPtr")]
        static extern IntPtr SetWindowLongPtr64(IntPtr hWnd, int nIndex, IntPtr dwNewLong);

        /// <summary>GetWindowLongPtr exists only in 64-bit user32; 32-bit processes use GetWindowLong.</summary>
        public static IntPtr GetWindowLongPtr(IntPtr hWnd, int nIndex)
        {
            // An IntPtr size of 8 means a 64-bit process, where the pointer-sized entry point has
            // to be used to avoid cutting off the upper half of the value.
            if (IntPtr.Size == 8)
                return GetWindowLongPtr64(hWnd, nIndex);
            return new IntPtr(GetWindowLong(hWnd, nIndex));
        }

        public static IntPtr SetWindowLongPtr(IntPtr hWnd, int nIndex, IntPtr dwNewLong)
        {
            if (IntPtr.Size == 8)
                return SetWindowLongPtr64(hWnd, nIndex, dwNewLong);
            // In a 32-bit process the pointer fits in an int, so ToInt32 loses nothing.
            return new IntPtr(SetWindowLong(hWnd, nIndex, dwNewLong.ToInt32()));
        }

        [DllImport("user32.dll")]
        public static extern int CallWindowProc(IntPtr lpPrevWndFunc, IntPtr hWnd, uint msg, IntPtr wParam, IntPtr lParam);

        [DllImport("user32.dll")]
        public static extern IntPtr SetCapture(IntPtr hWnd);

        [DllImport("user32.dll")]
        public static extern bool ReleaseCapture();

        [DllImport("user32.dll")]
        public static extern int SendMessage(IntPtr hWnd, int msg, int wParam, int lParam);
    }
}
