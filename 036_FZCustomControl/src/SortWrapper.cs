/*
 * Sorts ListView rows by a chosen column. Each row is wrapped together with the column index, and
 * SortComparer compares two wrappers. Items whose Tag reads "FOLDER" go ahead of the rest; after
 * that, column-specific rules decide the order. Column 0 compares numbers taken from "LOG_" or
 * "STD_" tags, or plain text when neither prefix is present. Column 1 compares integers parsed
 * from the cell text, and any other column compares text. ColHeader is a column header that stores
 * an ascending flag alongside its text, width and alignment.
 */
namespace FZ_CustomControl
{

    /// <summary>
    /// Pairs a row with the column index used to pick its sort text; the comparer reads both fields
    /// directly rather than through the properties.
    /// </summary>
    public class SortWrapper
    {
        internal System.Windows.Forms.ListViewItem sortItem;
        internal int sortColumn;
        public SortWrapper(System.Windows.Forms.ListViewItem Item, int iColumn)
        {
            sortItem = Item;
            sortColumn = iColumn;
        }
        /// <summary>
        /// Text of the sort column's subitem; the SubItems indexer throws if the row has fewer than
        /// sortColumn + 1 subitems.
        /// </summary>
        public string Text
        {
            get
            {
                return sortItem.SubItems[sortColumn].Text;
            }
        }
        public object Tag
        {
            get
            {
                return sortItem.Tag;
            }
        }

        /// <summary>
        /// Comparer over SortWrapper objects whose direction is fixed when it is constructed.
        /// </summary>
        public class SortComparer : System.Collections.IComparer
        {
            bool ascending;
            public SortComparer(bool asc)
            {
                ascending = asc;
            }

            /// <summary>
            /// Both arguments must be SortWrapper instances. The column comes from x only, so both
            /// wrappers are expected to share it. A negative result means x sorts first.
            /// </summary>
            public int Compare(object x, object y)
            {
                SortWrapper a = (SortWrapper)x;
                SortWrapper b = (SortWrapper)y;
                System.Windows.Forms.ListViewItem A = a.sortItem;
                System.Windows.Forms.ListViewItem B = b.sortItem;
                int col = a.sortColumn;
                int iRtn = 0;
                int iFolderA = 0;
                int iFolderB = 0;

                // An item counts as a folder only when its Tag's string form is exactly "FOLDER";
                // a null Tag makes it a non-folder.
                if ((A.Tag != null) && (A.Tag.ToString() == "FOLDER"))
                {
                    iFolderA = 1;
                }
                if ((B.Tag != null) && (B.Tag.ToString() == "FOLDER"))
                {
                    iFolderB = 1;
                }

                // フォルダは、上に来る
                if (iFolderA > iFolderB)
                {
                    iRtn = -1;
                }
                else if (iFolderA < iFolderB)
                {
                    iRtn = 1;
                }

                // The column rules take effect only when both items are on the same side of the
                // folder split, that is while iRtn is still 0.
                if (col == 0)
                {
                    if (iRtn == 0)
                    {
                        int num1 = 0;
                        int num2 = 0;

                        // The prefix is checked on A only, and B's tag is parsed the same way.
                        // Example: tags "LOG_3" and "LOG_12" give 3 and 12, so 3 sorts before 12,
                        // which a text comparison would reverse.
                        if ((A.Tag != null) && (A.Tag.ToString().StartsWith("LOG_")))
                        {
                            num1 = int.Parse(A.Tag.ToString().Replace("LOG_", ""));
                            num2 = int.Parse(B.Tag.ToString().Replace("LOG_", ""));
                            iRtn = num1.CompareTo(num2);
                        }
                        else if ((A.Tag != null) && ((A.Tag.ToString().StartsWith("STD_"))))
                        {
                            // The prefix is stripped and the file name is taken from the remaining
                            // path. Its first eight characters are then read as a hexadecimal
                            // number, so both file names need at least eight characters.
                            string filePathA = A.Tag.ToString().Replace("STD_", "");
                            string filenameA = System.IO.Path.GetFileName(filePathA);
                            string filePathB = B.Tag.ToString().Replace("STD_", "");
                            string filenameB = System.IO.Path.GetFileName(filePathB);
                            num1 = int.Parse(filenameA.Substring(0, 8), System.Globalization.NumberStyles.HexNumber);
                            num2 = int.Parse(filenameB.Substring(0, 8), System.Globalization.NumberStyles.HexNumber);
                            iRtn = num1.CompareTo(num2);
                        }
                        else
                        {
                            // Culture-sensitive string comparison of the column text.
                            iRtn = a.Text.CompareTo(b.Text);
                        }
                    }
                }
                else if (col == 1)
                {
                    if (iRtn == 0)
                    {
                        int num1 = 0;
                        int num2 = 0;

                        // Blank or whitespace-only text counts as 0, so empty cells sort together
                        // with zero values; any other text must parse as an int.
                        if (a.Text.Trim() != "")
                        {
                            num1 = int.Parse(a.Text);
                        }
                        if (b.Text.Trim() != "")
                        {
                            num2 = int.Parse(b.Text);
                        }
                        iRtn = num1.CompareTo(num2);
                    }
                }
                else
                {
                    if (iRtn == 0)
                    {
                        string sa = a.sortItem.SubItems[a.sortColumn].Text;
                        string sb = b.sortItem.SubItems[b.sortColumn].Text;
                        iRtn = sa.CompareTo(sb);
                    }
                }

                // Folder-first keeps its sign; only the column order follows the direction.
                if (iFolderA != iFolderB)
                {
                    return iRtn;
                }
                // Example: when sorting descending with equal folder status, a column result of -1
                // becomes 1.
                return iRtn * (ascending ? 1 : -1);
            }
        }
    }


    /// <summary>
    /// Column header that also carries a sort direction flag; the width is set through the base
    /// property.
    /// </summary>
    public class ColHeader : System.Windows.Forms.ColumnHeader
    {
        public bool ascending;

        public ColHeader(string text, int width, System.Windows.Forms.HorizontalAlignment align, bool asc)
        {
            this.Text = text;
            base.Width = width;
            this.TextAlign = align;
            this.ascending = asc;
        }

    }

}
