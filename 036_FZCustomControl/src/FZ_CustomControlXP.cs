using System;
using System.Collections.Generic;
using System.Drawing;
using System.Windows.Forms;


class CodeTable
{
    internal static Dictionary<string, int> Codes;
}

namespace FZ_CustomControl
{
    public struct ARC
    {
        public int cx;
        public int cy;
        public int r;
        public int start_th;
        public int end_th;
    }

    public struct ARCW
    {
        public int cx;
        public int cy;
        public int r;
        public int start_th;
        public int end_th;
        public int w;
    }

    public enum ARRAYSTYLE
    {
        Horizontal,
        Vertical
    }

    public struct BOX
    {
        public int x1;
        public int y1;
        public int x2;
        public int y2;
    }

    public enum ButtonStyle
    {
        Push,
        DropDown
    }

    public struct CIRCLE
    {
        public int cx;
        public int cy;
        public int r;
    }

    public struct CIRCLEW
    {
        public int cx;
        public int cy;
        public int r;
        public int w;
    }

    public enum ColorMode
    {
        RGB,
        HSV
    }

    public struct CROSS
    {
        public int x;
        public int y;
    }

    public enum DATATYPE
    {
        None,
        UnitData,
        SceneData,
        SystemData,
        UnitData_unset
    }

    public enum DRAW_MODE
    {
        OR,
        NOT
    }

    /// <summary>
    /// Values are powers of two so states can be combined; Focus plus Selected gives 17.
    /// </summary>
    public enum DrawItemState
    {
        None  = 0,
        Selected = 1,
        Disabled = 4,
        Focus = 16
    }

    public delegate void DrawItemEventHandler(object sender, DrawItemEventArgs e);

    public enum DrawMode
    {
        Center,
        Stretch,
        Tile
    }

    public struct ELLIPSE
    {
        public int cx;
        public int cy;
        public int rx;
        public int ry;
    }

    public enum FIG_TYPE
    {
        NOTHING = 0,
        CROSS   = 1,
        LINE    = 2,
        LINEW   = 4,
        BOX     = 8,
        /// <summary>
        /// TEXT is 65537, not a single bit like the other figure types, so flag tests against it
        /// also match CROSS.
        /// </summary>
        TEXT    = 65537,
        ELLIPSE = 16,
        CIRCLE  = 32,
        CIRCLEW = 64,
        ARC     = 128,
        ARCW    = 256,
        POLYGON = 512
    }

    public enum FigEditMode
    {
        /// <summary>
        /// EDIT is 1 and VIEW is 0, so a default value of this type is VIEW.
        /// </summary>
        EDIT = 1,
        VIEW = 0
    }        

    internal struct FolderIconImage
    {
        public const int FLD_CLOSE = 0;
        public const int FLD_OPEN = 1;
        public const int IMGFLD_CLOSE = 2;
        public const int IMGFLD_OPEN = 3;
        public const int LNKFLD_CLOSE = 4;
        public const int LNKFLD_OPEN = 5;
    }

    public interface IBackgroundProvider
    {
        void GetBackgroundImage(Rectangle rc, Image img);
    }

    public struct LINE
    {
        public int x1;
        public int y1;
        public int x2;
        public int y2;
        public bool arrow;
    }

    public struct LINEW
    {
        public int x1;
        public int y1;
        public int x2;
        public int y2;
        public int w;
        public bool arrow;
    }

    internal struct OverWriteFlag
    {
        /// <summary>
        /// NO_DISP is a high bit that can be combined with FILE or FOLDER, for example 0x1001.
        /// </summary>
        public const int NO_DISP = 0x1000;
        public const int NONE = 0;
        public const int FILE = 1;
        public const int FOLDER = 2;
    }

    /// <summary>
    /// PCount gives the number of points in use; x and y are separate arrays and are expected to
    /// hold at least that many entries each.
    /// </summary>
    public struct POLYGON
    {
        public int PCount;
        public int[] x;
        public int[] y;
        public int selectedPoint;
    }

    public struct RECT
    {
        public int Left;
        public int Top;
        public int Right;
        public int Bottom;
    }           

    public enum ScrollBarDirection
    {
        SB_HORZ,
        SB_VERT,
        SB_CTL,
        SB_BOTH
    }

    public enum ScrollInfoMask
    {
        SIF_RANGE           = 1,
        SIF_PAGE            = 2,
        SIF_POS             = 4,
        SIF_DISABLENOSCROLL = 8,
        SIF_TRACKPOS        = 16,
        /// <summary>
        /// SIF_ALL is range, page, position and track position (1+2+4+16); SIF_DISABLENOSCROLL is
        /// left out.
        /// </summary>
        SIF_ALL             = 23
    }

    /// <summary>
    /// Parent is 0 and NextItem is 1, so a flag test for Parent is always true and these values
    /// combine as flags only through NextItem.
    /// </summary>
    [Flags]
    public enum SelectType
    {
        Parent,
        NextItem
    }

    public enum TextAlign
    {
        TopLeft,
        TopCenter,
        TopRight,
        BottomLeft,
        BottomCenter,
        BottomRight,
    }

    [Flags]
    public enum UnitFlowMode
    {
        DisplayJudgeIcon = 1,
        HiddenUnit = 2,
        DisplayTerminator = 4,
        TreeViewDisable = 8,
        IconButtonDisable = 16,
        NGUnitSearchEnabled = 32
    }
}
