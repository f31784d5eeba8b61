/*
 * Builds one ImageButton per page of a tab control, each holding its page in Tag and placed left
 * to right. Clicking a button selects its page. The tab control's SelectedIndexChanged, setting an
 * image and a change of Enabled restyle every button, so the selected page's button shows the ON
 * image. Setting TabControl or ButtonWidth disposes the buttons and builds them again. Pages
 * tagged "HIDDEN" are removed from the tab control itself during that rebuild.
 */
using System;
using System.Collections.Generic;
using System.Drawing;
using System.Linq;
using System.Windows.Forms;

namespace FZ_CustomControl
{
    /// <summary>
    /// A row of buttons, one for each page of a tab control (pages tagged "NODISP" get none); a
    /// button shows its page, and the button of the shown page is drawn "on".
    /// </summary>
    public class TabSwitchButtons : ControlBase
    {
        TabControl tabControl;
        Image imageOn, imageOff, imageDisabled;
        /// <summary>
        /// Every button is this wide and they are placed side by side from x = 0; with 100, three
        /// buttons start at 0, 100 and 200, and any that pass Width lie outside the control.
        /// </summary>
        int buttonWidth = 100;
        /// <summary>
        /// The buttons belong to this control; a rebuild removes and disposes each one before
        /// making new ones.
        /// </summary>
        readonly List<ImageButton> buttons = new List<ImageButton>();

        public TabSwitchButtons()
        {
            Size = new Size(400, 40);
        }

        /// <summary>
        /// Setting an image restyles the buttons at once, with fresh copies.
        /// </summary>
        public Image ButtonImageON { get { return imageOn; } set { imageOn = value; RefreshButtons(); } }
        public Image ButtonImageOFF { get { return imageOff; } set { imageOff = value; RefreshButtons(); } }
        public Image ButtonImageDisabled { get { return imageDisabled; } set { imageDisabled = value; RefreshButtons(); } }

        public int ButtonWidth
        {
            get { return buttonWidth; }
            set { buttonWidth = value; MakeButtons(); }
        }

        /// <summary>The tab control whose pages the buttons switch; setting it again rebuilds the buttons.</summary>
        public TabControl TabControl
        {
            get { return tabControl; }
            set
            {
                // The old tab control is unhooked so its selection changes no longer restyle these
                // buttons.
                if (tabControl != null)
                    tabControl.SelectedIndexChanged -= tabControl_SelectedIndexChanged;
                tabControl = value;
                if (tabControl != null)
                    tabControl.SelectedIndexChanged += tabControl_SelectedIndexChanged;
                MakeButtons();
            }
        }

        void MakeButtons()
        {
            foreach (ImageButton b in buttons)
            {
                Controls.Remove(b);
                b.Dispose();
            }
            buttons.Clear();
            if (tabControl == null)
                return;
            int x = 0;
            // pages tagged "HIDDEN" are taken out of the tab control
            foreach (TabPage page in new List<TabPage>(tabControl.TabPages.Cast<TabPage>()))
                if ("HIDDEN".Equals(page.Tag))
                    tabControl.TabPages.Remove(page);
            foreach (TabPage page in tabControl.TabPages)
            {
                // A "NODISP" page stays in the tab control and can still be shown in code; it just
                // gets no button.
                if ("NODISP".Equals(page.Tag))
                    continue;
                ImageButton b = new ImageButton();
                b.Text = page.Text;
                b.Tag = page;
                b.Font = Font;
                b.TransparentBackground = false;
                // The button height is the control's height at the time of the rebuild.
                b.SetBounds(x, 0, buttonWidth, Height);
                b.Click += button_Click;
                Controls.Add(b);
                buttons.Add(b);
                x += buttonWidth;
            }
            // If the shown page has no button, the first button's page is selected instead, so one
            // button shows ON. This raises SelectedIndexChanged, which restyles the buttons before
            // the call below does it again.
            if (tabControl.SelectedTab != null && "NODISP".Equals(tabControl.SelectedTab.Tag) && buttons.Count > 0)
                tabControl.SelectedTab = (TabPage)buttons[0].Tag;
            RefreshButtons();
        }

        void RefreshButtons()
        {
            foreach (ImageButton b in buttons)
            {
                // Compares references: the button whose Tag is the selected TabPage is the ON one.
                bool on = tabControl != null && tabControl.SelectedTab == b.Tag;
                // each button gets its own copies: an ImageButton disposes the image it replaces
                b.ImageEnabledON = Copy(imageOn);
                // The selected button gets the ON image for its OFF state too, so it looks pressed
                // whatever its own state.
                b.ImageEnabledOFF = Copy(on ? imageOn : imageOff);
                b.ImageDisabled = Copy(imageDisabled);
                b.Enabled = Enabled;
                b.Invalidate();
            }
        }

        static Image Copy(Image image)
        {
            return image == null ? null : (Image)image.Clone();
        }

        void button_Click(object sender, EventArgs e)
        {
            if (!SharedClass.verifyMouseButtons(e, MouseButtons.Left))
                return;
            // Selecting the page raises SelectedIndexChanged, which restyles the buttons.
            tabControl.SelectedTab = (TabPage)((ImageButton)sender).Tag;
        }

        void tabControl_SelectedIndexChanged(object sender, EventArgs e)
        {
            RefreshButtons();
        }

        protected override void OnEnabledChanged(EventArgs e)
        {
            base.OnEnabledChanged(e);
            // The buttons follow this control's Enabled state through the copies RefreshButtons
            // sets.
            RefreshButtons();
        }

        protected override void OnPaint(PaintEventArgs e)
        {
            try
            {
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
