/*
 * Holds shared value types for the custom controls: integer structs for figures (cross, line, box,
 * ellipse, circle, arc, polygon), rectangles and scroll settings, a background-provider interface,
 * a set of enums, and CodeTable, a static dictionary outside the namespace. Several enums carry
 * many alias names that share a few real values, so code written with any alias compiles to the
 * same number. The FIG_TYPE values are single bits that FIGUREKIND reuses as a [Flags] set.
 * Several small enums hold one member copied from another enum's value.
 */
using System;
using System.Collections.Generic;
using System.Drawing;
using System.Windows.Forms;


class CodeTable
{
    /// <summary>
    /// The field is static and has no initializer, so it is null until other code assigns it, and
    /// indexing it before then throws a NullReferenceException.
    /// </summary>
    internal static Dictionary<string, int> Codes;
}

namespace FZ_CustomControl
{
    /// <summary>
    /// An arc is stored as an integer centre, a radius, and start_th and end_th values; ARCW below
    /// holds the same fields plus a width w.
    /// </summary>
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

    /// <summary>
    /// Only two values exist: Horizontal is 0 and Vertical is 1. Every alias equals one of them, so
    /// two aliases of one value cannot both be case labels in a switch, and turning a value back
    /// into text may give any name that shares it.
    /// </summary>
    public enum ARRAYSTYLE
    {
        Horizontal,
        Vertical,
        // Names the designers use: side by side ...
        ADJUST_STOP = Horizontal, ARRAY_1D = Horizontal, ARRAY_AND = Horizontal, ARRAY_OR = Horizontal,
        BIT = Horizontal, Coincide = Horizontal, DECIMAL = Horizontal, DEFAULT = Horizontal,
        FREE = Horizontal, Frequent = Horizontal, LEFT = Horizontal, LINEAR = Horizontal,
        LinearUpDown = Horizontal, MAN = Horizontal, Measurement = Horizontal, MINUS_PLUS = Horizontal,
        MODE_NUMUPDOWN = Horizontal, NONE = Horizontal, NORMAL = Horizontal, NOTSUPPORT = Horizontal,
        OFF = Horizontal, Rare = Horizontal, RIGHT_TOP = Horizontal, ROW_NUM_WIDTH = Horizontal,
        S = Horizontal, SYSTEM = Horizontal, Up = Horizontal, Value = Horizontal, XY = Horizontal, Z = Horizontal,
        // ... and one above the other.
        Down = Vertical, ENCODER = Vertical, ON = Vertical, RIGHT = Vertical, RIGHT_BOTTOM = Vertical,
        VerticalArrayStyle = Vertical
    }

    public struct BOX
    {
        public int x1;
        public int y1;
        public int x2;
        public int y2;
    }

    /// <summary>
    /// Push is 0 and DropDown is 1. Every alias below equals Push, so none of them selects the
    /// drop-down style.
    /// </summary>
    public enum ButtonStyle
    {
        Push,
        DropDown,
        // Names the designers use for a push button.
        Blue = Push, BorderButton = Push, BUTTON = Push, Button_Normal = Push, ButtonCard = Push,
        ButtonStandard = Push, ButtonStyle1 = Push, Change = Push, ChccButtonStyle = Push, COMMAND = Push,
        Confirm = Push, Custom = Push, Default = Push, DefaultStyle = Push, down = Push, first = Push,
        FIX = Push, Flat = Push, FlatStyle = Push, Gloss = Push, GroupHead = Push, IMAGE = Push,
        IMAGE_STYLE = Push, ImageButton = Push, ImageChange = Push, ImageEnable = Push, ImageLeft = Push,
        ImageOnly = Push, InitialValue = Push, Latch = Push, M_CLASSIC = Push, Momentary = Push,
        NONE = Push, NORMAL = Push, NORMAL_STYLE = Push, NORMAL_TYPE = Push, NORMALBUTTON = Push,
        ON_OFF_BUTTON = Push, ONOFF = Push, OnOffSwitch = Push, PLASTIC = Push, Play = Push,
        PUSH_BUTTON_STYLE = Push, PushButton = Push, PUSHMOMENT = Push, RAISED = Push,
        RectangularButton = Push, SEQIMAGE = Push, SINGLECLICK_SWITCH = Push, Small = Push,
        SquareButton = Push, Standard = Push, StandardButton = Push, StateButton = Push,
        SwitchButton = Push, teLarge = Push, Textbutton = Push, TextStyle = Push, Toggle = Push,
        TriState = Push, TypeA = Push, TypeNormal = Push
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
        HSV,
        ADAPTIVE
    }

    public struct CROSS
    {
        public int x;
        public int y;
    }

    /// <summary>
    /// The values run None 0, UnitData 1, SceneData 2, SystemData 3 and UnitData_unset 4. The
    /// aliases reach only 0 and 1, so the other three values can only be written by their own
    /// names.
    /// </summary>
    public enum DATATYPE
    {
        None,
        UnitData,
        SceneData,
        SystemData,
        UnitData_unset,
        // Names the designers use for a control bound to no data ...
        _NODATA = None, ALPHANUMERIC = None, ANALOG = None, AREA_UNDEFINED = None, ASCII = None,
        Base = None, BOOL_TYPE = None, BRESULT = None, C_NUM = None, CHAR = None, DATA_BIT = None,
        DATA_BITNORMAL = None, DATA_NONE = None, DATA_STRING = None, DataNone = None, DefaultType = None,
        DINT = None, DOUBLE = None, DOUBLEVALUE = None, DT_DOUBLE = None, DT_NONE = None,
        DT_UNDEFINE = None, DTYPE_BOOL = None, ELEMENT = None, Figure = None,
        Int32 = None, intData = None, IntegerType = None, INTHREE = None, INVALUE = None, LOCAL = None,
        LONG_TYPE = None, LOT = None, NO_SET = None, NO_USE = None, NON = None, Normal = None,
        NOTDATA = None, Nothing = None, NULL = None, NUM_STATE = None, NUMERIC = None, Numerical = None,
        OPERATION = None, Read = None, REGISTER = None, SHORT_1 = None, String = None,
        SYSTEM_ALM_COM = None, TYPE_BIN_16 = None, TYPE_BYTE = None, TYPE_DIGIT = None,
        TYPE_DOUBLE = None, TYPE_GENERAL = None, Undefined = None, unknown = None, Word = None,
        YHDOUBLEVAL = None, YHSTR = None,
        // ... and for a control bound to an item of its unit.
        BIT = UnitData, BITDATA = UnitData, BOOL = UnitData, CHAR_1 = UnitData, DT_LONG = UnitData,
        DwordHex = UnitData, EnumData = UnitData, FLOAT = UnitData, I2 = UnitData, INT = UnitData, INTEGER = UnitData,
        K_LONG = UnitData, REAL = UnitData, SHORT_8 = UnitData, STAGE = UnitData, SUB = UnitData,
        TYPE_DWORD = UnitData, TYPE_INTEGER = UnitData, TYPE_STRING = UnitData, VALUE = UnitData
    }

    /// <summary>
    /// OR is 0 and NOT is 1; DRAW_WIDTH, FIXED and LINE all equal OR.
    /// </summary>
    public enum DRAW_MODE
    {
        OR,
        NOT,
        DM_OR = OR, DM_NOT = NOT, DRAW_WIDTH = OR, FIXED = OR, LINE = OR
    }

    /// <summary>
    /// Inside this namespace, this name, DrawMode and DrawItemEventHandler hide the
    /// System.Windows.Forms types of the same names, so code here must fully qualify the WinForms
    /// ones. The values are separate bits (Selected | Focus is 17), but without [Flags] such a mix
    /// prints as a number.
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
        Tile,
        IMAGE = Center, Normal = Center, DRAWMODE_RESIZE = Stretch, FillPlus = Stretch, Strech = Stretch
    }

    public struct ELLIPSE
    {
        public int cx;
        public int cy;
        public int rx;
        public int ry;
    }

    /// <summary>
    /// Most kinds are single bits from 1 to 8192, which lets FIGUREKIND combine them. TEXT is
    /// 65537, that is 65536 + 1, so it also carries the CROSS bit, and a test such as (kind &amp;
    /// CROSS) != 0 is true for TEXT too.
    /// </summary>
    public enum FIG_TYPE
    {
        NOTHING = 0,
        CROSS   = 1,
        LINE    = 2,
        LINEW   = 4,
        BOX     = 8,
        TEXT    = 65537,
        ELLIPSE = 16,
        CIRCLE  = 32,
        CIRCLEW = 64,
        ARC     = 128,
        ARCW    = 256,
        POLYGON = 512,
        FIG_MATCHING_GRID_LINE = 1024,
        FIG_CF_CROSS_LINE = 2048,
        FIG_CF_ENLARGE_CROSS_LINE = 4096,
        FIG_CF_CIRCLE = 8192,
        // The same kinds under the names other parts use.
        FIG_UNDEFINED = NOTHING, FT_NOTHING = NOTHING, FIG_CROSS_LINE = CROSS, FT_CROSS = CROSS,
        FIG_LINE = LINE, FT_LINE = LINE, FT_LINEW = LINEW, FIG_BOX = BOX, FT_BOX = BOX,
        FT_RECTANGLE = BOX, FIG_OVAL = ELLIPSE, FT_ELLIPSE = ELLIPSE, FIG_CIRCLE = CIRCLE,
        FT_CIRCLE = CIRCLE, FT_CIRCLEW = CIRCLEW, FT_ARC = ARC, FT_ARCW = ARCW, FIG_POLYGON = POLYGON,
        FT_POLYGON = POLYGON, RECTANGLE4 = POLYGON
    }

    /// <summary>
    /// VIEW is 0, EDIT is 1 and EditDetail is 2. Every alias maps to VIEW or EDIT, and a field left
    /// at its default reads as VIEW.
    /// </summary>
    public enum FigEditMode
    {
        EDIT = 1,
        VIEW = 0,
        /// <summary>Editing the numbers of a figure (not on the image).</summary>
        EditDetail = 2,
        // The same modes under the names other parts use.
        NONEDIT = VIEW, Non = VIEW, None = VIEW, NOT_EDIT = VIEW, FigureNon = VIEW, fig_hidden = VIEW,
        EditFigure = EDIT, Regist = EDIT, Selecting = EDIT, EditClick = EDIT, EDIT_MODE_ORIGINAL = EDIT,
        modeImage = EDIT
    }        

    /// <summary>
    /// The constants come in closed/open pairs, with the closed one even and the open one a step
    /// higher, so open = closed + 1 (IMGFLD_CLOSE 2 pairs with IMGFLD_OPEN 3).
    /// </summary>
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

    /// <summary>
    /// Two endpoints plus an arrow flag; LINEW adds a width w.
    /// </summary>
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

    /// <summary>
    /// NONE, FILE and FOLDER are plain values 0 to 2, while NO_DISP is the separate bit 0x1000, so
    /// it can be added to one of them: FILE | NO_DISP is 0x1001, and masking with ~NO_DISP gives
    /// FILE back.
    /// </summary>
    internal struct OverWriteFlag
    {
        public const int NO_DISP = 0x1000;
        public const int NONE = 0;
        public const int FILE = 1;
        public const int FOLDER = 2;
    }

    /// <summary>
    /// Nothing here ties PCount to the lengths of x and y. Both arrays are null in a default
    /// struct, and copying the struct copies only the references, so both copies share the same
    /// point arrays.
    /// </summary>
    public struct POLYGON
    {
        public int PCount;
        public int[] x;
        public int[] y;
        public int selectedPoint;
    }

    /// <summary>
    /// Stores edges, not a size: the width is Right - Left, so Left 10 and Right 40 give 30.
    /// </summary>
    public struct RECT
    {
        public int Left;
        public int Top;
        public int Right;
        public int Bottom;
    }           

    /// <summary>
    /// Values 0 to 3, in the same order as the Win32 SB_HORZ, SB_VERT, SB_CTL and SB_BOTH
    /// constants.
    /// </summary>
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
        /// 23 is 1 | 2 | 4 | 16, so it covers range, page, position and track position but not
        /// SIF_DISABLENOSCROLL (8).
        /// </summary>
        SIF_ALL             = 23
    }

    /// <summary>
    /// Parent is 0 and NextItem is 1. Under [Flags], 0 is no bit at all, so HasFlag(Parent) is true
    /// for every value and Parent has to be tested with ==.
    /// </summary>
    [Flags]
    public enum SelectType
    {
        Parent,
        NextItem
    }

    /// <summary>
    /// Six values from 0 to 5. CENTER equals TopCenter, so it places text at the top.
    /// </summary>
    public enum TextAlign
    {
        TopLeft,
        TopCenter,
        TopRight,
        BottomLeft,
        BottomCenter,
        BottomRight,
        ALIGN_LEFT_TOP = TopLeft, ALIGN_CENTER_TOP = TopCenter, CENTER = TopCenter,
        ALIGN_RIGHT_TOP = TopRight, ALIGN_LEFT_BOTTOM = BottomLeft, ALIGN_CENTER_BOTTOM = BottomCenter,
        ALIGN_RIGHT_BOTTOM = BottomRight
    }

    /// <summary>
    /// Each mode is its own bit from 1 to 32, so modes combine: DisplayJudgeIcon | HiddenUnit is 3.
    /// </summary>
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

    /// <summary>How FigureSetControl makes a circle.</summary>
    public enum CIRCLEMODE
    {
        /// <summary>A circle by centre and radius.</summary>
        NORMAL = 0,
        /// <summary>An arc.</summary>
        Arc = 1,
        /// <summary>A circle with a width (a ring).</summary>
        TOLERANCE_NORMAL = 2,
        /// <summary>Any of them.</summary>
        AnyCircle = 3,
        CENTER_RADIUS = NORMAL
    }

    /// <summary>
    /// Its one member, RIM, has the value 2 of TOLERANCE_NORMAL. Moving between the two enums needs
    /// a cast, as in (CIRCLEMODE)CircleState.RIM.
    /// </summary>
    public enum CircleState
    {
        RIM = CIRCLEMODE.TOLERANCE_NORMAL
    }

    /// <summary>The kinds of figure FigureSetControl offers (the FIG_TYPE bits).</summary>
    [Flags]
    public enum FIGUREKIND
    {
        /// <summary>
        /// Each member takes the bit of the matching FIG_TYPE kind, so a FIG_TYPE value cast to
        /// FIGUREKIND can be tested directly against this set; POINT uses the CROSS bit.
        /// </summary>
        POINT = FIG_TYPE.CROSS,
        LINE = FIG_TYPE.LINE,
        LINEW = FIG_TYPE.LINEW,
        BOX = FIG_TYPE.BOX,
        ELLIPSE = FIG_TYPE.ELLIPSE,
        Circle = FIG_TYPE.CIRCLE,
        CIRCLEW = FIG_TYPE.CIRCLEW,
        ARC = FIG_TYPE.ARC,
        ARCW = FIG_TYPE.ARCW,
        POLYGON = FIG_TYPE.POLYGON,
        /// <summary>The region figures: box, ellipse, ring and polygon.</summary>
        REGION = BOX | ELLIPSE | CIRCLEW | POLYGON,
        /// <summary>
        /// 1023 is 2^10 - 1, the ten bits from POINT (1) to POLYGON (512). REGION is 8 + 16 + 64 +
        /// 512 = 600. The FIG_TYPE bits 1024 and higher fall outside All.
        /// </summary>
        All = 1023
    }

    [Flags]
    public enum FigureKindFlags
    {
        /// <summary>
        /// Holds the same 1023 as FIGUREKIND.All under a separate flags type, so converting between
        /// the two needs a cast.
        /// </summary>
        All = FIGUREKIND.All
    }

    /// <summary>The bit of the host's operation-disabled flags that locks the jump to the parameter list.</summary>
    internal enum OPERATION
    {
        /// <summary>
        /// A single bit with the value 4, so it is checked by masking the flags value, not by
        /// equality.
        /// </summary>
        DISABLED_PARAM_REFER = 4
    }

    internal enum DISABLE_KIND
    {
        /// <summary>
        /// Holds the same value 4 under a second internal type; comparing it with an OPERATION
        /// value needs a cast.
        /// </summary>
        EXT = OPERATION.DISABLED_PARAM_REFER
    }
}
