/*
 * Holds the settings of one graph line (value, mode, color, width and an ID string), set field by
 * field after the empty constructor or all at once through the second constructor.
 */
using System.Drawing;

namespace FZ_CustomControl
{
	/// <summary>
	/// Summary description for GraphLine.
	/// </summary>
	public class GraphLine
	{
        public double Value = 0;
        public int Mode = 0;
        public Color Color = Color.Blue;
        public int Width = 1;
        public string ID = "";

        public GraphLine ()
        {
        }

        public GraphLine (string id, double val, int mode, Color col, int wid)
        {
            this.Color = col;
            this.Width = wid;
            this.ID = id;
            this.Mode = mode;
            this.Value = val;
        }
	}
}
