/*
 * Declares the native entry points, designer-held controls and private state of a tabbed on-screen
 * keyboard form built on FZ_FormBase. Three tab pages each hold a set of ImageButton keys, and a
 * shared row of editing, cursor and OK/Cancel buttons sits beside a TextBox that shows the text
 * being entered. The imports allow synthesizing key presses, reading a key's state and asking
 * whether the input method editor is open for a window. Dispose releases the designer component
 * container before handing off to the base form.
 */
using System;
using System.Collections;
using System.Windows.Forms;
using System.Runtime.InteropServices;

namespace FZ_CustomControl
{
    /// <summary>
    /// ソフトウェアキーボード
    /// 英文・数字／日本語モード切り替え可
    /// </summary>
    public partial class Keyboard : FZ_FormBase.FZ_FormBase
    {
        #region DLL
        /// <summary>
        /// Takes a virtual-key code, a scan code, a flags word and an extra-info value, and returns
        /// nothing. Callers get no success or failure report from the call itself.
        /// </summary>
        [DllImport("Win32API.dll", EntryPoint = "keybd_event", CharSet = CharSet.Unicode)]
        private static extern void keybd_event(byte bVk, byte bScan, Int32 dwFlags, Int32 dwExtraInfo);

        /// <summary>
        /// Takes a virtual-key code widened to short and returns a short whose bits describe that
        /// key's state.
        /// </summary>
        [DllImport("Win32API.dll", EntryPoint = "GetKeyState", CharSet = CharSet.Unicode)]
        private static extern short GetKeyState(short nVirtKey);

        /// <summary>
        /// Receives the context handle as a 64-bit integer. It must be given a value obtained from
        /// ImmGetContext below; a nonzero result means the input method is open.
        /// </summary>
        [DllImport("imm32.dll", EntryPoint = "ImmGetOpenStatus", CharSet = CharSet.Unicode)]
        private static extern int ImmGetOpenStatus(UInt64 hIMC);

        /// <summary>
        /// Returns the input context of the given window handle as a UInt64, the same type
        /// ImmGetOpenStatus accepts, so the value can be passed straight through.
        /// </summary>
        [DllImport("imm32.dll", EntryPoint = "ImmGetContext", CharSet = CharSet.Unicode)]
        private static extern UInt64 ImmGetContext(IntPtr hWnd);
        #endregion

        /// <summary> 
        /// 必要なデザイナー変数です。
        /// </summary>
        private System.ComponentModel.IContainer components = null;

        /// <summary>
        /// Text box that shows the text built up from the key presses.
        /// </summary>
        private System.Windows.Forms.TextBox txtString;
        /// <summary>
        /// Switches between the three key pages declared next; only the keys on the selected page
        /// are visible.
        /// </summary>
        private System.Windows.Forms.TabControl tabControl;
        private System.Windows.Forms.TabPage tabAlpabet;
        private System.Windows.Forms.TabPage tabSymbol;
        private System.Windows.Forms.TabPage tabJapanese;
        /// <summary>
        /// Kana keys, each named by the romanized syllable in its field name.
        /// </summary>
        private ImageButton btnJKa;
        private ImageButton btnJA;
        private ImageButton btnJPoint;
        private ImageButton btnJRo;
        private ImageButton btnJPeriod;
        private ImageButton btnJMo;
        private ImageButton btnJHo;
        private ImageButton btnJLine;
        private ImageButton btnJRe;
        private ImageButton btnJCamma;
        private ImageButton btnJMe;
        private ImageButton btnJHe;
        private ImageButton btnJNn;
        private ImageButton btnJRu;
        private ImageButton btnJYo;
        private ImageButton btnJMu;
        private ImageButton btnJHu;
        private ImageButton btnJWo;
        private ImageButton btnJRi;
        private ImageButton btnJYu;
        private ImageButton btnJMi;
        private ImageButton btnJHi;
        private ImageButton btnJWa;
        private ImageButton btnJRa;
        private ImageButton btnJYa;
        private ImageButton btnJMa;
        private ImageButton btnJHa;
        private ImageButton btnJNo;
        private ImageButton btnJTo;
        private ImageButton btnJSo;
        private ImageButton btnJKo;
        private ImageButton btnJO;
        private ImageButton btnJNe;
        private ImageButton btnJTe;
        private ImageButton btnJSe;
        private ImageButton btnJKe;
        private ImageButton btnJE;
        private ImageButton btnJNu;
        private ImageButton btnJTu;
        private ImageButton btnJSu;
        private ImageButton btnJKu;
        private ImageButton btnJU;
        private ImageButton btnJNi;
        private ImageButton btnJTi;
        private ImageButton btnJSi;
        private ImageButton btnJKi;
        private ImageButton btnJI;
        private ImageButton btnJNa;
        private ImageButton btnJTa;
        private ImageButton btnJSa;
        /// <summary>
        /// Japanese-page control keys kept apart from the syllable keys above.
        /// </summary>
        private ImageButton btnJChange;
        private ImageButton btnJMaru;
        private ImageButton btnJTen;
        private ImageButton btnJEnter;
        private ImageButton btnJTrans;
        /// <summary>
        /// Confirm and cancel buttons that end input on the form.
        /// </summary>
        private ImageButton btnOK;
        private ImageButton btnCancel;
        /// <summary>
        /// Keys named only by a two-digit suffix running from 00 to 32; the suffix does not give
        /// the character the key produces.
        /// </summary>
        private ImageButton btnS28;
        private ImageButton btnS18;
        private ImageButton btnS08;
        private ImageButton btnS27;
        private ImageButton btnS17;
        private ImageButton btnS07;
        private ImageButton btnS26;
        private ImageButton btnS16;
        private ImageButton btnS06;
        private ImageButton btnS25;
        private ImageButton btnS15;
        private ImageButton btnS05;
        private ImageButton btnS24;
        private ImageButton btnS14;
        private ImageButton btnS04;
        private ImageButton btnS32;
        private ImageButton btnS23;
        private ImageButton btnS13;
        private ImageButton btnS03;
        private ImageButton btnS22;
        private ImageButton btnS12;
        private ImageButton btnS02;
        private ImageButton btnS31;
        private ImageButton btnS21;
        private ImageButton btnS11;
        private ImageButton btnS01;
        private ImageButton btnS30;
        private ImageButton btnS20;
        private ImageButton btnS10;
        private ImageButton btnS00;
        /// <summary>
        /// Letter keys, one field per letter of A to Z, each named by its letter after the A
        /// prefix.
        /// </summary>
        private ImageButton btnAR;
        private ImageButton btnAI;
        private ImageButton btnAZ;
        private ImageButton btnAQ;
        private ImageButton btnAH;
        private ImageButton btnAY;
        private ImageButton btnAP;
        private ImageButton btnAG;
        private ImageButton btnAX;
        private ImageButton btnAO;
        private ImageButton btnAF;
        private ImageButton btnAW;
        private ImageButton btnAN;
        private ImageButton btnAE;
        private ImageButton btnAV;
        private ImageButton btnAM;
        private ImageButton btnAD;
        private ImageButton btnAU;
        private ImageButton btnAL;
        private ImageButton btnAC;
        private ImageButton btnAT;
        private ImageButton btnAK;
        private ImageButton btnAB;
        private ImageButton btnAS;
        private ImageButton btnAJ;
        private ImageButton btnAA;
        private ImageButton btnATrans;
        /// <summary>
        /// Digit and arithmetic-sign keys, together with comma and dot.
        /// </summary>
        private ImageButton btnN9;
        private ImageButton btnN8;
        private ImageButton btnNDiv;
        private ImageButton btnN0;
        private ImageButton btnN1;
        private ImageButton btnN4;
        private ImageButton btnN7;
        private ImageButton btnN2;
        private ImageButton btnN5;
        private ImageButton btnNPlus;
        private ImageButton btnNCamma;
        private ImageButton btnNDot;
        private ImageButton btnNTimes;
        private ImageButton btnN6;
        private ImageButton btnNMinus;
        private ImageButton btnN3;
        /// <summary>
        /// Arrow keys for moving the caret.
        /// </summary>
        private ImageButton btnUp;
        private ImageButton btnRight;
        private ImageButton btnDown;
        private ImageButton btnLeft;
        /// <summary>
        /// Editing keys for space, return, clear, delete and backspace.
        /// </summary>
        private ImageButton btnSpace;
        private ImageButton btnReturn;
        private ImageButton btnCLR;
        private ImageButton btnDEL;
        private ImageButton btnBS;
        /// <summary>
        /// Label whose name ties it to input that is too long.
        /// </summary>
        private LabelEx lblTooLong;
        /// <summary>
        /// A SoftKeyboard2 control held alongside the ImageButton keys.
        /// </summary>
        private SoftKeyboard2 skbKeyboard;

        #region 変数
        //ハッシュテーブル
        private Hashtable kanaPairs;

        //捨て仮名の14文字へのチェック
        private bool smallJapanese;

        //強制的にファイル名のみ制限
        private bool forfilename;

        //最小文字数
        private int min_length;

        //最低文字数未満の場合に表示する文字
        private char ch_pswd;
        
        /// <summary>
        /// As an uninitialized bool field it starts as false when the form is constructed.
        /// </summary>
        private bool vkey_flag;

        //オーナーコントロール
        private Control owner_control;

        //IMEの日本語変換ONかどうか
        private bool ime_on;

        //一時処理１を行うかどうか
        private bool temporalyProc1;

        //一時処理２を行うかどうか
        private bool temporalyProc2;
        #endregion

        /// <summary> 
        /// 使用中のリソースをすべてクリーンアップします。
        /// </summary>
        /// <param name="disposing">マネージ リソースが破棄される場合 true、破棄されない場合は false です。</param>
        protected override void Dispose( bool disposing )
        {
            // components stays null unless designer code created a container, so the check stops
            // Dispose from throwing on a form with no components. When disposing is false the call
            // comes from the finalizer, and managed objects must not be touched.
            if( disposing && ( components != null ) )
            {
                // Disposes every component registered in the container in one call.
                components.Dispose();
            }
            // Runs in both the disposing and finalizer cases, after the container is gone, so the
            // base form releases its own resources last.
            base.Dispose( disposing );
        }
    }
}
