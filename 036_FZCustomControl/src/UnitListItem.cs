/*
 * Holds what one UnitList entry shows: main text and subtext with their own fonts and colours, an
 * image index, an indicator flag and an internal on/off button state. Each display setter stores
 * its value and, once Parent has been assigned, invalidates that list so it repaints. Before a
 * parent is set, changes are only stored. Every constructor chains to the parameterless one for
 * default fonts and colours, then fills in text, subtext or image index.
 */
using System.ComponentModel;
using System.Drawing;
using System.Windows.Forms;

namespace FZ_CustomControl
{
    /// <summary>
    /// UnitList 항목 정의
    /// </summary>
    public class UnitListItem : System.ComponentModel.Component
    {
        private Font font;
        private Font subtextFont;
        private string text = "";
        private string subtext = "";
        private Color foreColor;
        private Color subtextColor;
        /// <summary>
        /// This field is internal, so other classes in the assembly can reach it without going
        /// through the property.
        /// </summary>
        internal ImageList imageList;
        /// <summary>
        /// This stays -1 unless a constructor or ImageIndex supplies another value.
        /// </summary>
        private int imageIndex = -1;
        private UnitList parent;
        private bool indicator;
        private bool buttonState;

        /// <summary>
        /// Both fonts are MS UI Gothic at 9 points, with the subtext bold, and both colours start
        /// as the system window-text colour.
        /// </summary>
        public UnitListItem()
        {
            // 기본 폰트, 글자 색상 초기화
            font = new System.Drawing.Font("MS UI Gothic", 9.0f, FontStyle.Regular);
            subtextFont = new System.Drawing.Font("MS UI Gothic", 9.0f, FontStyle.Bold);
            foreColor = System.Drawing.SystemColors.WindowText;
            subtextColor = System.Drawing.SystemColors.WindowText;
            indicator = false;
            buttonState = false;
        }
        public UnitListItem(string text)
            : this()
        {
            this.text = text;
        }
        public UnitListItem(string text, int imageIndex)
            : this()
        {
            this.text = text;
            this.imageIndex = imageIndex;
        }
        public UnitListItem(string text, string subtext)
            : this()
        {
            this.text = text;
            this.subtext = subtext;
        }
        public UnitListItem(string text, string subtext, int imageIndex)
            : this()
        {
            this.text = text;
            this.subtext = subtext;
            this.imageIndex = imageIndex;
        }

        // (public) 항목의 텍스트
        public string Text
        {
            get { return text; }
            // Every display setter follows this pattern: store the value, then invalidate only
            // when a parent is set. An item not yet in a list can therefore be changed without any
            // repaint.
            set
            {
                text = value;
                if (parent != null)
                    parent.Invalidate();
            }
        }

        public string SubText
        {
            get { return subtext; }
            set
            {
                subtext = value;
                if (parent != null)
                    parent.Invalidate();
            }
        }

        // (public) 항목의 폰트
        public Font Font
        {
            get { return font; }
            set
            {
                font = value;
                if (parent != null)
                    parent.Invalidate();
            }
        }
        public Font SubtextFont
        {
            get { return subtextFont; }
            set
            {
                subtextFont = value;
                if (parent != null)
                    parent.Invalidate();
            }
        }
        // (public) 항목 글자의 색상
        public Color ForeColor
        {
            get { return foreColor; }
            set
            {
                foreColor = value;
                if (parent != null)
                    parent.Invalidate();
            }
        }
        public Color SubtextColor
        {
            get { return subtextColor; }
            set
            {
                subtextColor = value;
                if (parent != null)
                    parent.Invalidate();
            }
        }
        public bool Indicator
        {
            get { return indicator; }
            set
            {
                indicator = value;
                if (parent != null)
                    parent.Invalidate();
            }
        }
        /// <summary>
        /// This property is hidden from editor completion, and unlike the other setters it does not
        /// invalidate the parent.
        /// </summary>
        [EditorBrowsable(EditorBrowsableState.Never)]
        public ImageList ImageList
        {
            get { return imageList; }
            set
            {
                imageList = value;
            }
        }

        public int ImageIndex
        {
            get { return imageIndex; }
            set
            {
                imageIndex = value;
                if (parent != null)
                    parent.Invalidate();
            }
        }
        /// <summary>
        /// Returns only the main text, so anything that shows items through ToString shows neither
        /// subtext nor image.
        /// </summary>
        [EditorBrowsable(EditorBrowsableState.Advanced)]
        public override string ToString()
        {
            return text;
        }

        // (internal) 버튼의 상태 (on/off)
        internal bool ButtonState
        {
            get { return buttonState; }
            set
            {
                buttonState = value;
                if (parent != null)
                    parent.Invalidate();
            }
        }
        // (internal) 소속 UnitListBox의 핸들
        internal UnitList Parent
        {
            get { return parent; }
            set { parent = value; }
        }
    }
}
