using System;
using System.Diagnostics;
using System.Windows.Forms;

namespace FZ_CustomControl
{
    public partial class SoftKeyboard2
    {
        internal Control InputButton
        {
            get { return btnInput; }
        }
    }

    /// <summary>
    /// The text entry control (SoftKeyboard2) that can also take a macro command: with
    /// ForMacroCommand its button opens the command input with the subroutines of MacroFilePath.
    /// </summary>
    public class SoftKeyboard : SoftKeyboard2
    {
        bool forMacroCommand;
        string macroFilePath = "";

        public SoftKeyboard()
        {
            InputButton.Click += InputButton_Click;
        }

        void InputButton_Click(object sender, EventArgs e)
        {
            if (!forMacroCommand || !SharedClass.verifyMouseButtons(e, MouseButtons.Left))
                return;
            using (MacroCommandInput dlg = new MacroCommandInput())
            {
                dlg.Text = string.IsNullOrEmpty(Caption) ? " " : Caption;
                dlg.ForMacroCommand = true;
                dlg.MacroFilePath = macroFilePath;
                dlg.MaxLength = MaxLength;
                dlg.MinLength = MinLength;
                dlg.TextString = TextString;
                dlg.OwnerControl = this;
                bool topMost = ParentForm != null && ParentForm.TopMost;
                _ShowDialog(dlg, ParentForm, topMost);
            }
        }

        public bool ForMacroCommand
        {
            get { return forMacroCommand; }
            set { forMacroCommand = value; }
        }

        public string MacroFilePath
        {
            get { return macroFilePath; }
            set { macroFilePath = value; }
        }
    }

    /// <summary>
    /// The screen keyboard of the operating system, for typing into the focused box without a
    /// keyboard. Where there is none, typing goes on with the real keyboard.
    /// </summary>
    public static class ScreenKeyboard
    {
        public static void Show()
        {
            try
            {
                Process.Start("osk.exe");
            }
            catch (Exception)
            {
            }
        }
    }
}
