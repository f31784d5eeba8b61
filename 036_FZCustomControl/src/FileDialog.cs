/*
 * Defines the path-kind enums and FileDialog, a control made of a label showing a file path and a
 * "..." button. A left click on the button copies the control's settings and the current path into
 * a FileExplorer dialog shown modally, with this control set as its owner. Values are bound
 * through ControlBase: GetDataProc loads the bound value into the label, and OnValueChanged writes
 * the label back, restoring it and turning it red when the write is refused. The filter text is
 * resolved through TextIdentFilter when the parent form loads.
 */
using System;
using System.Drawing;
using System.Windows.Forms;

namespace FZ_CustomControl
{
    /// <summary>The kinds of path a file or folder chooser hands back.</summary>
    public static class FDEX_Widget
    {
        /// <summary>
        /// The numeric values are fixed as 0 and 1.
        /// </summary>
        public enum ePathType
        {
            /// <summary>The path in quick access form ("&lt;key&gt;\...") where it lies under one.</summary>
            QuickAccess = 0,
            /// <summary>The physical path.</summary>
            PhyPath = 1
        }
    }

    /// <summary>What a folder chooser's path may hold.</summary>
    public enum NodeFilter
    {
        Folders = 0,
        Files = 1
    }

    public partial class FolderBrowser
    {
        public enum PathTypes
        {
            QuickAccess = 0,
            Documents = 1
        }
    }

    /// <summary>
    /// A file name box with a button that opens the file explorer; the chosen file is written to
    /// the bound data item and ValueChanged is raised.
    /// </summary>
    public class FileDialog : ControlBase
    {
        readonly LabelEx fileTextBox = new LabelEx();
        readonly ImageButton btnInput = new ImageButton();
        string[] supportfolders;
        /// <summary>
        /// The default filter; on load it is passed to GetText as the fallback for TextIdentFilter.
        /// </summary>
        string filter = "All Files(*.*)|*.*";
        int filterIndex;
        bool isImage = true, isMem = true, isUSBMemory = true, isLocalPC = true;
        bool modeOpen = true, previewEnabled, showQuickAccess = true;
        string rootFolder = ".\\";
        string textIdentFilter = "";
        FDEX_Widget.ePathType pathTypesToDisplay;

        public event EventHandler ValueChanged;

        public FileDialog()
        {
            fileTextBox.TransparentBackground = false;
            fileTextBox.BackColor = Color.White;
            fileTextBox.TextAlign = ContentAlignment.MiddleLeft;
            btnInput.Text = "...";
            btnInput.TransparentBackground = false;
            btnInput.Click += btnInput_Click;
            Controls.Add(fileTextBox);
            Controls.Add(btnInput);
            Size = new Size(200, 20);
        }

        /// <summary>
        /// These settings are read only when the button opens the explorer, so a change takes
        /// effect at the next opening.
        /// </summary>
        public string[] ExSupportFolder { get { return supportfolders; } set { supportfolders = value; } }
        public string Filter { get { return filter; } set { filter = value; } }
        public int FilterIndex { get { return filterIndex; } set { filterIndex = value; } }
        public bool IsImage { get { return isImage; } set { isImage = value; } }
        public bool IsMem { get { return isMem; } set { isMem = value; } }
        public bool IsUSBMemory { get { return isUSBMemory; } set { isUSBMemory = value; } }
        public bool IsLocalPC { get { return isLocalPC; } set { isLocalPC = value; } }
        public bool ModeOpen { get { return modeOpen; } set { modeOpen = value; } }
        public bool PreviewEnabled { get { return previewEnabled; } set { previewEnabled = value; } }
        public bool ShowQuickAccess { get { return showQuickAccess; } set { showQuickAccess = value; } }
        public string RootFolder { get { return rootFolder; } set { rootFolder = value; } }
        public string TextIdentFilter { get { return textIdentFilter; } set { textIdentFilter = value; } }
        public FDEX_Widget.ePathType PathTypesToDisplay { get { return pathTypesToDisplay; } set { pathTypesToDisplay = value; } }

        /// <summary>
        /// Setting FileName changes only the label; it neither writes the data item nor raises
        /// ValueChanged.
        /// </summary>
        public string FileName
        {
            get { return fileTextBox.Text; }
            set { fileTextBox.Text = value; }
        }

        /// <summary>Writes the chosen file to the data item (the box turns red when refused) and tells the listeners.</summary>
        public void OnValueChanged(EventArgs e)
        {
            // While StopChangeEvent is set, neither the data write nor the event happens.
            if (StopChangeEvent)
                return;
            // A non-zero result means the value was refused; the label is reloaded from the data
            // item and marked red, and no event is raised.
            if (TrySetData(fileTextBox.Text) != 0)
            {
                fileTextBox.Text = GetData("");
                fileTextBox.BackColor = Color.Red;
                return;
            }
            // A successful write clears an earlier red mark.
            fileTextBox.BackColor = Color.White;
            if (ValueChanged != null)
                ValueChanged(this, e);
        }

        protected override void GetDataProc()
        {
            // With no data identifier the control is unbound and its text is kept.
            if (DataIdent != "")
                fileTextBox.Text = GetData(fileTextBox.Text);
        }

        protected override void ParentForm_Load(object sender, EventArgs e)
        {
            // The filter is resolved before the base load handler runs.
            filter = GetText(textIdentFilter, filter);
            base.ParentForm_Load(sender, e);
        }

        protected override void OnResize(EventArgs e)
        {
            base.OnResize(e);
            // The button is a square of the control's height at the right edge; the label takes
            // the rest minus a 3-pixel gap, never below 0. At 200 by 20 the button sits at x=180
            // and the label is 177 wide.
            btnInput.SetBounds(Width - Height, 0, Height, Height);
            fileTextBox.SetBounds(0, 0, Math.Max(0, Width - Height - 3), Height);
        }

        void btnInput_Click(object sender, EventArgs e)
        {
            // Only a left click opens the explorer.
            if (!SharedClass.verifyMouseButtons(e, MouseButtons.Left))
                return;
            // The dialog is disposed when it closes.
            using (FileExplorer dlg = new FileExplorer())
            {
                dlg.ModeOpen = modeOpen;
                dlg.Filter = filter;
                dlg.FilterIndex = filterIndex;
                dlg.IsImage = isImage;
                dlg.IsMem = isMem;
                dlg.IsUSBMemory = isUSBMemory;
                dlg.IsLocalPC = isLocalPC;
                dlg.PreviewEnabled = previewEnabled;
                dlg.ShowQuickAccess = showQuickAccess;
                dlg.ExSupportFolder = supportfolders;
                dlg.RootFolder = rootFolder;
                // The current text is split into file and folder: "C:\a\b.bmp" gives "b.bmp" and
                // "C:\a"; an empty text gives "" for both.
                dlg.SelectedFile = FileControl.Path2Name(fileTextBox.Text);
                dlg.SelectedFolder = FileControl.Path2Path(fileTextBox.Text);
                dlg.OwnerControl = this;
                // The parent's TopMost state is passed along, and is false when there is no parent
                // form.
                bool topMost = ParentForm != null && ParentForm.TopMost;
                _ShowDialog(dlg, ParentForm, topMost);
            }
        }

        protected override void OnPaint(PaintEventArgs e)
        {
            try
            {
                base.OnPaint(e);
                // The parent's background is fetched before the buffered image is drawn; running
                // out of memory is handed to SharedClass instead of ending the paint with an
                // exception.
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
