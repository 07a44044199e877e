/*
 * Declares only integer enum types, with no methods, fields or shared state, so nothing here runs
 * or depends on call order; each enum names one family of numeric codes such as paper sizes,
 * colors, commands or snap modes. Some families are single-bit flags meant to be OR-ed together,
 * others are plain ordinal codes, and a few mix both in one int. Many enums give two names to one
 * value, and none carries a Flags attribute, so ToString on a combined value prints a member name
 * only when some member has exactly that value, and otherwise prints the number. Changing a
 * member's number changes what every user of that member passes, while renaming a member leaves
 * the number unchanged.
 */
namespace VECAD_OCXLib
{
    using ComTypes = System.Runtime.InteropServices.ComTypes;




    /// <summary>
    /// The codes are not contiguous: 0, 5, 6 and 8 sit low, then 99, then 201 and 202, so a range
    /// check such as value &lt; 10 would leave out CAD_PLINE_SPLINE, CAD_PLINE_ROUND and
    /// CAD_PLINE_LINQUAD.
    /// </summary>
    public enum __MIDL___MIDL_itf_Vecad_ocx_0000_0004
    {

        CAD_PLINE_LINEAR = 0,

        CAD_PLINE_QUAD = 5,

        CAD_PLINE_CUBIC = 6,

        CAD_PLINE_BEZIER = 8,

        CAD_PLINE_SPLINE = 99,

        CAD_PLINE_ROUND = 201,

        CAD_PLINE_LINQUAD = 202,
    }

    /// <summary>
    /// Each member is a single bit (1, 2, 4, 8), so members can be OR-ed; with no Flags attribute,
    /// ToString on CAD_ATTRIB_INVIS | CAD_ATTRIB_CONST gives "3" rather than the two names. There
    /// is no zero member, so default(...) of this type matches no name.
    /// </summary>
    public enum __MIDL___MIDL_itf_Vecad_ocx_0000_0005
    {

        CAD_ATTRIB_INVIS = 1,

        CAD_ATTRIB_CONST = 2,

        CAD_ATTRIB_VERIFY = 4,

        CAD_ATTRIB_PRESET = 8,
    }

    /// <summary>
    /// Each series starts at its own base, with the size digit added: A0 is 1, so A4 = 1 + 4 = 5;
    /// B0 is 11, so B5 = 16; C0 is 21, so C3 = 24. ANSI sizes take 31–35 and the named sheet sizes
    /// follow at 36–39.
    /// </summary>
    public enum __MIDL___MIDL_itf_Vecad_ocx_0000_0006
    {

        CAD_PAPER_UNLIMITED = 0,

        CAD_PAPER_A0 = 1,

        CAD_PAPER_A1 = 2,

        CAD_PAPER_A2 = 3,

        CAD_PAPER_A3 = 4,

        CAD_PAPER_A4 = 5,

        CAD_PAPER_A5 = 6,

        CAD_PAPER_A6 = 7,

        CAD_PAPER_B0 = 11,

        CAD_PAPER_B1 = 12,

        CAD_PAPER_B2 = 13,

        CAD_PAPER_B3 = 14,

        CAD_PAPER_B4 = 15,

        CAD_PAPER_B5 = 16,

        CAD_PAPER_B6 = 17,

        CAD_PAPER_C0 = 21,

        CAD_PAPER_C1 = 22,

        CAD_PAPER_C2 = 23,

        CAD_PAPER_C3 = 24,

        CAD_PAPER_C4 = 25,

        CAD_PAPER_C5 = 26,

        CAD_PAPER_C6 = 27,

        CAD_PAPER_ANSI_A = 31,

        CAD_PAPER_ANSI_B = 32,

        CAD_PAPER_ANSI_C = 33,

        CAD_PAPER_ANSI_D = 34,

        CAD_PAPER_ANSI_E = 35,

        CAD_PAPER_LETTER = 36,

        CAD_PAPER_LEGAL = 37,

        CAD_PAPER_EXECUTIVE = 38,

        CAD_PAPER_LEDGER = 39,

        /// <summary>
        /// Sits apart at 255, far above every other series.
        /// </summary>
        CAD_PAPER_USER = 255,
    }

    /// <summary>
    /// Each value carries two names; Enum.ToString and Enum.GetName may return either name for a
    /// shared value, so compare by value, not by name text.
    /// </summary>
    public enum __MIDL___MIDL_itf_Vecad_ocx_0000_0007
    {

        CAD_PAPER_PORTRAIT = 1,

        CAD_PAPER_BOOK = 1,

        CAD_PAPER_LANDSCAPE = 2,

        CAD_PAPER_ALBUM = 2,
    }

    /// <summary>
    /// The nine positions form a 3 by 3 grid where value = row * 3 + column, with rows bottom 0,
    /// middle 1, top 2 and columns left 0, center 1, right 2; for example CAD_TA_TOPRIGHT = 2 * 3 +
    /// 2 = 8. Each position has a second name that lists the column first.
    /// </summary>
    public enum __MIDL___MIDL_itf_Vecad_ocx_0000_0008
    {

        CAD_TA_BOTLEFT = 0,

        CAD_TA_LEFBOT = 0,

        CAD_TA_BOTCENTER = 1,

        CAD_TA_CENBOT = 1,

        CAD_TA_BOTRIGHT = 2,

        CAD_TA_RIGBOT = 2,

        CAD_TA_MIDLEFT = 3,

        CAD_TA_LEFCEN = 3,

        CAD_TA_MIDCENTER = 4,

        CAD_TA_CENCEN = 4,

        CAD_TA_MIDRIGHT = 5,

        CAD_TA_RIGCEN = 5,

        CAD_TA_TOPLEFT = 6,

        CAD_TA_LEFTOP = 6,

        CAD_TA_TOPCENTER = 7,

        CAD_TA_CENTOP = 7,

        CAD_TA_TOPRIGHT = 8,

        CAD_TA_RIGTOP = 8,
    }

    /// <summary>
    /// Values 1–9 and 247–255 name single colors. The enum reuses 0 for both CAD_COLOR_BYBLOCK and
    /// CAD_COLOR_WINBKG, and 256 for both CAD_COLOR_BYLAYER and CAD_COLOR_CURSOR, so the value
    /// alone does not tell which of the two names was meant.
    /// </summary>
    public enum __MIDL___MIDL_itf_Vecad_ocx_0000_0009
    {

        CAD_COLOR_BYBLOCK = 0,

        CAD_COLOR_BYLAYER = 256,

        CAD_COLOR_RED = 1,

        CAD_COLOR_YELLOW = 2,

        CAD_COLOR_GREEN = 3,

        CAD_COLOR_CYAN = 4,

        CAD_COLOR_BLUE = 5,

        CAD_COLOR_MAGENTA = 6,

        CAD_COLOR_WHITE = 7,

        CAD_COLOR_GRAY = 8,

        CAD_COLOR_LTGRAY = 9,

        CAD_COLOR_BROWN = 32,

        CAD_COLOR_SALAD = 60,

        CAD_COLOR_WHITE2 = 247,

        CAD_COLOR_BLACK = 248,

        CAD_COLOR_LTBLACK = 249,

        CAD_COLOR_GRAY0 = 250,

        CAD_COLOR_GRAY1 = 251,

        CAD_COLOR_GRAY2 = 252,

        CAD_COLOR_GRAY3 = 253,

        CAD_COLOR_GRAY4 = 254,

        CAD_COLOR_GRAY5 = 255,

        CAD_COLOR_WINBKG = 0,

        CAD_COLOR_CURSOR = 256,

        CAD_COLOR_PP_WINBKG = 257,

        CAD_COLOR_PP_PAPER = 258,

        CAD_COLOR_PP_WHITE = 259,

        CAD_COLOR_PP_CURSOR = 260,

        /// <summary>
        /// Lies far above every other member, outside the 0–260 span that the rest use.
        /// </summary>
        CAD_COLOR_TRANSPARENT = 1687050,
    }

    /// <summary>
    /// Five names share CAD_LT_BYLAYER's value. CAD_LT_BYBLOCK is one below it, CAD_LT_CONTINUOUS
    /// two below and MAX_TABID seven below, so within this enum the value alone cannot tell the
    /// shared names apart.
    /// </summary>
    public enum __MIDL___MIDL_itf_Vecad_ocx_0000_0010
    {

        MAX_TABID = -294934536,

        CAD_LT_BYLAYER = -294934529,

        CAD_LT_BYBLOCK = -294934530,

        CAD_LT_CONTINUOUS = -294934531,

        CAD_LAYER_0 = -294934529,

        CAD_TSTYLE_STANDARD = -294934529,

        CAD_MLS_STANDARD = -294934529,

        CAD_DIMS_STANDARD = -294934529,

        CAD_PAGE_MODEL = -294934529,
    }

    /// <summary>
    /// The three negative members are the special cases; every non-negative member's value equals
    /// the digits in its name, for example CAD_LWEIGHT_025 = 25. This keeps the list sorted by
    /// value.
    /// </summary>
    public enum __MIDL___MIDL_itf_Vecad_ocx_0000_0011
    {

        CAD_LWEIGHT_DEFAULT = -3,

        CAD_LWEIGHT_BYBLOCK = -2,

        CAD_LWEIGHT_BYLAYER = -1,

        CAD_LWEIGHT_000 = 0,

        CAD_LWEIGHT_005 = 5,

        CAD_LWEIGHT_009 = 9,

        CAD_LWEIGHT_013 = 13,

        CAD_LWEIGHT_015 = 15,

        CAD_LWEIGHT_018 = 18,

        CAD_LWEIGHT_020 = 20,

        CAD_LWEIGHT_025 = 25,

        CAD_LWEIGHT_030 = 30,

        CAD_LWEIGHT_035 = 35,

        CAD_LWEIGHT_040 = 40,

        CAD_LWEIGHT_050 = 50,

        CAD_LWEIGHT_053 = 53,

        CAD_LWEIGHT_060 = 60,

        CAD_LWEIGHT_070 = 70,

        CAD_LWEIGHT_080 = 80,

        CAD_LWEIGHT_090 = 90,

        CAD_LWEIGHT_100 = 100,

        CAD_LWEIGHT_106 = 106,

        CAD_LWEIGHT_120 = 120,

        CAD_LWEIGHT_140 = 140,

        CAD_LWEIGHT_158 = 158,

        CAD_LWEIGHT_200 = 200,

        CAD_LWEIGHT_211 = 211,
    }

    /// <summary>
    /// Commands are grouped by hundreds: 1xx viewing, zoom, pan and paging; 2xx drawing, insertion
    /// and block creation; 3xx editing; 4xx snaps and grid; 5xx selection; 8xx styles and tables;
    /// and 9xx printing and utilities. CAD_CMD_CUSTOM sits apart at 11000.
    /// </summary>
    public enum __MIDL___MIDL_itf_Vecad_ocx_0000_0012
    {

        CAD_CMD_ZOOM_EXT = 102,

        CAD_CMD_ZOOM_IN = 103,

        CAD_CMD_ZOOM_OUT = 104,

        CAD_CMD_ZOOM_PREV = 105,

        CAD_CMD_ZOOM_WIN = 106,

        CAD_CMD_ZOOM_RTIME = 107,

        CAD_CMD_ZOOM_SEL = 108,

        CAD_CMD_PAN_RTIME = 111,

        CAD_CMD_PAN_POINT = 112,

        CAD_CMD_PAN_LEFT = 113,

        CAD_CMD_PAN_RIGHT = 114,

        CAD_CMD_PAN_UP = 115,

        CAD_CMD_PAN_DOWN = 116,

        CAD_CMD_PAGE_NEXT = 121,

        CAD_CMD_PAGE_PREV = 122,

        CAD_CMD_PAGE_FIRST = 123,

        CAD_CMD_PAGE_LAST = 124,

        CAD_CMD_PAGE_DLG = 125,

        CAD_CMD_VIEW_TOP = 131,

        CAD_CMD_VIEW_BOTTOM = 132,

        CAD_CMD_VIEW_LEFT = 133,

        CAD_CMD_VIEW_RIGHT = 134,

        CAD_CMD_VIEW_FRONT = 135,

        CAD_CMD_VIEW_BACK = 136,

        CAD_CMD_VIEW_SW = 137,

        CAD_CMD_VIEW_SE = 138,

        CAD_CMD_VIEW_NE = 139,

        CAD_CMD_VIEW_NW = 130,

        CAD_CMD_VIEW_VPOINT = 141,

        CAD_CMD_SW_VIEW_CURLAYER = 142,

        CAD_CMD_SW_MAGNIFIER = 143,

        CAD_CMD_DRAW_POINT = 201,

        CAD_CMD_DRAW_LINE = 205,

        CAD_CMD_DRAW_RAY = 206,

        CAD_CMD_DRAW_XLINE = 207,

        CAD_CMD_DRAW_MLINE = 208,

        CAD_CMD_DRAW_POLYLINE = 209,

        CAD_CMD_DRAW_POLYGON = 210,

        CAD_CMD_DRAW_ELLIPSE = 211,

        CAD_CMD_DRAW_RECT = 212,

        CAD_CMD_DRAW_CIRCLE = 220,

        CAD_CMD_DRAW_CIRC_CR = 221,

        CAD_CMD_DRAW_CIRC_CD = 222,

        CAD_CMD_DRAW_CIRC_2P = 223,

        CAD_CMD_DRAW_CIRC_3P = 224,

        CAD_CMD_DRAW_ARC = 228,

        CAD_CMD_DRAW_ARC_3P = 229,

        CAD_CMD_DRAW_ARC_SCE = 230,

        CAD_CMD_DRAW_ARC_SCA = 231,

        CAD_CMD_DRAW_ARC_SCL = 232,

        CAD_CMD_DRAW_ARC_SEA = 233,

        CAD_CMD_DRAW_ARC_SED = 234,

        CAD_CMD_DRAW_ARC_SER = 235,

        CAD_CMD_DRAW_ARC_CSE = 236,

        CAD_CMD_DRAW_ARC_CSA = 237,

        CAD_CMD_DRAW_ARC_CSL = 238,

        CAD_CMD_DRAW_ARC_CONT = 239,

        CAD_CMD_DRAW_SPLINE = 242,

        CAD_CMD_DRAW_TEXT = 245,

        CAD_CMD_DRAW_HATCH = 246,

        CAD_CMD_DRAW_LEADER = 247,

        CAD_CMD_DRAW_CENMARK = 248,

        CAD_CMD_DRAW_MTEXT = 249,

        CAD_CMD_INSERT_BLOCK = 252,

        CAD_CMD_INSERT_IMAGE = 253,

        CAD_CMD_INSERT_XREF = 254,

        CAD_CMD_IMAGE_MANAGER = 255,

        CAD_CMD_XREF_MANAGER = 256,

        CAD_CMD_CREATE_BLOCK = 257,

        CAD_CMD_CREATE_ATTRIB = 258,

        /// <summary>
        /// Polyline, spline and multiline steps each get their own decade: 261–267, 271–275 and
        /// 281–284.
        /// </summary>
        CAD_CMD_PLINE_ENTER = 261,

        CAD_CMD_PLINE_CLOSE = 262,

        CAD_CMD_PLINE_POLYGON = 263,

        CAD_CMD_PLINE_CANCEL = 264,

        CAD_CMD_PLINE_UNDO = 265,

        CAD_CMD_PLINE_ARC = 266,

        CAD_CMD_PLINE_LINE = 267,

        CAD_CMD_SPLINE_ENTER = 271,

        CAD_CMD_SPLINE_CLOSE = 272,

        CAD_CMD_SPLINE_POLYGON = 273,

        CAD_CMD_SPLINE_CANCEL = 274,

        CAD_CMD_SPLINE_UNDO = 275,

        CAD_CMD_MLINE_ENTER = 281,

        CAD_CMD_MLINE_CLOSE = 282,

        CAD_CMD_MLINE_CANCEL = 283,

        CAD_CMD_MLINE_UNDO = 284,

        CAD_CMD_DRAW_DIM_LIN = 290,

        CAD_CMD_DRAW_DIM_ALIGN = 291,

        CAD_CMD_DRAW_DIM_ORD = 292,

        CAD_CMD_DRAW_DIM_RAD = 293,

        CAD_CMD_DRAW_DIM_DIAM = 294,

        CAD_CMD_DRAW_DIM_ANG = 295,

        CAD_CMD_UNDO = 301,

        CAD_CMD_REDO = 302,

        CAD_CMD_CBCUT = 303,

        CAD_CMD_CBCOPY = 304,

        CAD_CMD_CBPASTE = 305,

        CAD_CMD_ENTPROP = 306,

        CAD_CMD_ERASE = 311,

        CAD_CMD_COPY = 312,

        CAD_CMD_MOVE = 313,

        CAD_CMD_ROTATE = 314,

        CAD_CMD_SCALE = 315,

        CAD_CMD_MIRROR = 316,

        CAD_CMD_EXPLODE = 317,

        CAD_CMD_JOIN = 318,

        CAD_CMD_TRIM = 319,

        CAD_CMD_EXTEND = 320,

        CAD_CMD_ATTEDIT = 321,

        CAD_CMD_ATTMAN = 322,

        CAD_CMD_PLINE_INSVER = 331,

        CAD_CMD_PLINE_DELVER = 332,

        CAD_CMD_PLINE_EDITVER = 333,

        CAD_CMD_SNAP_POINT = 401,

        CAD_CMD_SNAP_ENDPOINT = 402,

        CAD_CMD_SNAP_MIDPOINT = 403,

        CAD_CMD_SNAP_CENTER = 404,

        CAD_CMD_SNAP_NEAREST = 405,

        CAD_CMD_SNAP_INTER = 406,

        CAD_CMD_SNAP_PERPEND = 407,

        CAD_CMD_SNAP_TANGENT = 408,

        CAD_CMD_SNAP_GRIP = 409,

        CAD_CMD_SNAP_NONE = 410,

        CAD_CMD_SNAP_DLG = 411,

        CAD_CMD_SW_SHOWGRID = 421,

        CAD_CMD_SW_SNAPGRID = 422,

        CAD_CMD_SW_OSNAPON = 423,

        CAD_CMD_GRID_DLG = 425,

        CAD_CMD_POLAR_DLG = 426,

        CAD_CMD_SW_POLARON = 427,

        CAD_CMD_SEL_BYPOINT = 501,

        CAD_CMD_SEL_BYRECT = 502,

        CAD_CMD_SEL_BYPOLYGON = 503,

        CAD_CMD_SEL_BYPOLYLINE = 504,

        CAD_CMD_SEL_BYDISTANCE = 505,

        CAD_CMD_SEL_BYDIST = 506,

        /// <summary>
        /// Shares 507 with CAD_CMD_SEL_BYID, as CAD_CMD_SEL_BYKEY and CAD_CMD_SEL_BYUSERDATA share
        /// 510. A switch over these values can have only one case label for each pair, because C#
        /// rejects duplicate case values.
        /// </summary>
        CAD_CMD_SEL_BYID = 507,

        CAD_CMD_SEL_BYHANDLER = 507,

        CAD_CMD_SEL_BYLAYER = 508,

        CAD_CMD_SEL_BYTEXT = 509,

        CAD_CMD_SEL_BYKEY = 510,

        CAD_CMD_SEL_BYUSERDATA = 510,

        CAD_CMD_LAYER = 801,

        CAD_CMD_LAYERS_ORDER = 802,

        CAD_CMD_COLOR = 803,

        CAD_CMD_LINETYPE = 804,

        CAD_CMD_LINEWEIGHT = 805,

        CAD_CMD_TEXTSTYLE = 806,

        CAD_CMD_DIMSTYLE = 807,

        CAD_CMD_PNTSTYLE = 808,

        CAD_CMD_MLINESTYLE = 809,

        CAD_CMD_PAGE = 810,

        CAD_CMD_BLOCK = 811,

        CAD_CMD_SW_LINEWEIGHT = 812,

        CAD_CMD_SW_RASTER = 813,

        CAD_CMD_PRINT = 901,

        CAD_CMD_PRINT_NODIALOG = 902,

        CAD_CMD_PRINTPREVIEW = 903,

        CAD_CMD_PRINTPREVIEW_END = 904,

        CAD_CMD_RESET = 911,

        CAD_CMD_REGEN = 912,

        CAD_CMD_REPEAT = 913,

        CAD_CMD_SETFOCUS = 914,

        CAD_CMD_SETVAR = 915,

        CAD_CMD_HELP = 918,

        CAD_CMD_F3 = 921,

        CAD_CMD_EXPORT_AVSHP = 931,

        CAD_CMD_IMPORT_AVSHP = 941,

        CAD_CMD_RASTERIZE = 942,

        CAD_CMD_OPTIONS = 951,

        CAD_CMD_DISTANCE = 952,

        CAD_CMD_AREA = 953,

        CAD_CMD_CALIBRATE = 954,

        CAD_CMD_DWGINFO = 955,

        CAD_CMD_DRAFT_AIDS = 956,

        CAD_CMD_LATLONG = 962,

        CAD_CMD_AREAIP = 963,

        CAD_CMD_DISTPLINE = 964,

        CAD_CMD_CUSTOM = 11000,
    }

    /// <summary>
    /// Plain codes 1–4 with no zero member, so an unset field of this type holds 0 and matches no
    /// name.
    /// </summary>
    public enum __MIDL___MIDL_itf_Vecad_ocx_0000_0013
    {

        CAD_CCS_LBUTTON = 1,

        CAD_CCS_RBUTTON = 2,

        CAD_CCS_STRING = 3,

        CAD_CCS_ESCAPE = 4,
    }

    /// <summary>
    /// Sequential codes 1–7 with no zero member; default(...) is 0 and matches none of them.
    /// </summary>
    public enum __MIDL___MIDL_itf_Vecad_ocx_0000_0014
    {

        CAD_MENU_PRINTPREVIEW = 1,

        CAD_MENU_EDIT = 2,

        CAD_MENU_DEFAULT = 3,

        CAD_MENU_POLYLINE = 4,

        CAD_MENU_SPLINE = 5,

        CAD_MENU_MLINE = 6,

        CAD_MENU_PLINEEDIT = 7,
    }

    /// <summary>
    /// CAD_RM_BOTH is 0, so it is what an unset field of this type holds.
    /// </summary>
    public enum __MIDL___MIDL_itf_Vecad_ocx_0000_0015
    {

        CAD_RM_BOTH = 0,

        CAD_RM_VECTOR = 1,

        CAD_RM_RASTER = 2,
    }

    /// <summary>
    /// CAD_PS_DRAW_ALL = 3 equals CAD_PS_DRAW_BLOCK | CAD_PS_DRAW_TEXT (1 | 2), and
    /// CAD_PS_DRAW_NONE = 0 is the empty set, so the enum behaves as a two-bit set.
    /// </summary>
    public enum __MIDL___MIDL_itf_Vecad_ocx_0000_0016
    {

        CAD_PS_DRAW_NONE = 0,

        CAD_PS_DRAW_BLOCK = 1,

        CAD_PS_DRAW_TEXT = 2,

        CAD_PS_DRAW_ALL = 3,
    }

    /// <summary>
    /// Shapes 0–4 fill the low bits, while CAD_PNT_CIRCLE and CAD_PNT_SQUARE are the single bits 32
    /// and 64 above them. OR-ing one of those onto a shape keeps both parts recoverable:
    /// CAD_PNT_PLUS | CAD_PNT_CIRCLE = 34, and 34 &amp; 31 = 2.
    /// </summary>
    public enum __MIDL___MIDL_itf_Vecad_ocx_0000_0017
    {

        CAD_PNT_PIXEL = 0,

        CAD_PNT_NONE = 1,

        CAD_PNT_PLUS = 2,

        CAD_PNT_X = 3,

        CAD_PNT_TICK = 4,

        CAD_PNT_CIRCLE = 32,

        CAD_PNT_SQUARE = 64,
    }

    /// <summary>
    /// Each plane has an axis-pair name and a view name on the same value: XY and TOP at 0, XZ and
    /// FRONT at 1, YZ and RIGHT at 2.
    /// </summary>
    public enum __MIDL___MIDL_itf_Vecad_ocx_0000_0018
    {

        CAD_PLANE_XY = 0,

        CAD_PLANE_TOP = 0,

        CAD_PLANE_XZ = 1,

        CAD_PLANE_FRONT = 1,

        CAD_PLANE_YZ = 2,

        CAD_PLANE_RIGHT = 2,
    }

    /// <summary>
    /// Uses bits 1, 2 and 4, the same numbers as the modifier-key enum below, so CAD_LBUTTON |
    /// CAD_RBUTTON and CAD_SHIFT | CAD_CTRL are both 3. A combined value reads correctly only
    /// against the enum it came from.
    /// </summary>
    public enum __MIDL___MIDL_itf_Vecad_ocx_0000_0019
    {

        CAD_LBUTTON = 1,

        CAD_RBUTTON = 2,

        CAD_MBUTTON = 4,
    }

    public enum __MIDL___MIDL_itf_Vecad_ocx_0000_0020
    {

        CAD_SHIFT = 1,

        CAD_CTRL = 2,

        CAD_ALT = 4,
    }

    /// <summary>
    /// Values are ordinal positions 0–7, not the number in each name; CAD_ACAD2000 is 7.
    /// </summary>
    public enum __MIDL___MIDL_itf_Vecad_ocx_0000_0021
    {

        CAD_ACAD25 = 0,

        CAD_ACAD26 = 1,

        CAD_ACAD9 = 2,

        CAD_ACAD10 = 3,

        CAD_ACAD11 = 4,

        CAD_ACAD13 = 5,

        CAD_ACAD14 = 6,

        CAD_ACAD2000 = 7,
    }

    /// <summary>
    /// Codes 0–4 are consecutive, then CAD_FILTER_MMB jumps to 11, so 5–10 have no name.
    /// </summary>
    public enum __MIDL___MIDL_itf_Vecad_ocx_0000_0022
    {

        CAD_FILTER_VEC = 0,

        CAD_FILTER_DWGDXF = 1,

        CAD_FILTER_DWG = 2,

        CAD_FILTER_DXF = 3,

        CAD_FILTER_SFP = 4,

        CAD_FILTER_MMB = 11,
    }

    /// <summary>
    /// CAD_CLEAR_ALL is 0, so an unset field of this type holds the broadest option.
    /// </summary>
    public enum __MIDL___MIDL_itf_Vecad_ocx_0000_0023
    {

        CAD_CLEAR_ALL = 0,

        CAD_CLEAR_ENTITIES = 1,

        CAD_CLEAR_LAYER = 2,

        CAD_CLEAR_DELETED = 3,

        CAD_CLEAR_SELECTED = 4,

        CAD_CLEAR_PAGE = 5,
    }

    /// <summary>
    /// Members use bits 1, 2, 4 and 8. CAD_WS_DEFAULT = 3 is CAD_WS_HSCROLL | CAD_WS_VSCROLL, so
    /// ToString on that combination prints "CAD_WS_DEFAULT".
    /// </summary>
    public enum __MIDL___MIDL_itf_Vecad_ocx_0000_0024
    {

        CAD_WS_HSCROLL = 1,

        CAD_WS_VSCROLL = 2,

        CAD_WS_BORDER = 4,

        CAD_WS_SUNKEN = 8,

        CAD_WS_DEFAULT = 3,
    }

    /// <summary>
    /// Values 0–5 are the six positions without the 90 suffix, top row then bottom. Values 6–11 are
    /// the left and right edge positions with it, so CAD_PST_RIGCEN90 = 10.
    /// </summary>
    public enum __MIDL___MIDL_itf_Vecad_ocx_0000_0025
    {

        CAD_PST_LEFTOP = 0,

        CAD_PST_CENTOP = 1,

        CAD_PST_RIGTOP = 2,

        CAD_PST_LEFBOT = 3,

        CAD_PST_CENBOT = 4,

        CAD_PST_RIGBOT = 5,

        CAD_PST_LEFTOP90 = 6,

        CAD_PST_LEFCEN90 = 7,

        CAD_PST_LEFBOT90 = 8,

        CAD_PST_RIGTOP90 = 9,

        CAD_PST_RIGCEN90 = 10,

        CAD_PST_RIGBOT90 = 11,
    }

    /// <summary>
    /// The value is not the code-page number in the name: CAD_CP_1250 is 1 and CAD_CP_932 is 101.
    /// The 125x pages and 874 take 1–9, and the remaining four take 101–104.
    /// </summary>
    public enum __MIDL___MIDL_itf_Vecad_ocx_0000_0026
    {

        CAD_CP_1250 = 1,

        CAD_CP_1251 = 2,

        CAD_CP_1252 = 3,

        CAD_CP_1253 = 4,

        CAD_CP_1254 = 5,

        CAD_CP_1255 = 6,

        CAD_CP_1256 = 7,

        CAD_CP_1257 = 8,

        CAD_CP_874 = 9,

        CAD_CP_932 = 101,

        CAD_CP_936 = 102,

        CAD_CP_949 = 103,

        CAD_CP_950 = 104,
    }

    /// <summary>
    /// Each member is one bit, so start and end options can be OR-ed: CAD_MLS_START_ROUND |
    /// CAD_MLS_END_SQUARE = 64 + 256 = 320.
    /// </summary>
    public enum __MIDL___MIDL_itf_Vecad_ocx_0000_0027
    {

        CAD_MLS_SHOW_MITERS = 2,

        CAD_MLS_START_SQUARE = 16,

        CAD_MLS_START_ROUND = 64,

        CAD_MLS_END_SQUARE = 256,

        CAD_MLS_END_ROUND = 1024,
    }

    public enum __MIDL___MIDL_itf_Vecad_ocx_0000_0028
    {

        CAD_MLINE_JUST_TOP = 0,

        CAD_MLINE_JUST_ZERO = 1,

        CAD_MLINE_JUST_BOTTOM = 2,
    }

    /// <summary>
    /// Codes are grouped by tens. In each DEL group the STD member ends in 1 and the REF member in
    /// 2 (131 and 132 for line types), and 163 is a third member of the 160 group.
    /// </summary>
    public enum __MIDL___MIDL_itf_Vecad_ocx_0000_0029
    {

        CAD_ERROR_INVALID_ID = 1,

        CAD_ERROR_ONE_PAGE = 101,

        CAD_ERROR_PAGE_NOT_EMPTY = 102,

        CAD_ERROR_DEL_LAYER0 = 111,

        CAD_ERROR_DEL_CURLAYER = 112,

        CAD_ERROR_LAYER_NOT_EMPTY = 113,

        CAD_ERROR_DEL_DIMSSTD = 121,

        CAD_ERROR_DEL_DIMSREF = 122,

        CAD_ERROR_DEL_LTYPESTD = 131,

        CAD_ERROR_DEL_LTYPEREF = 132,

        CAD_ERROR_DEL_TXTSSTD = 141,

        CAD_ERROR_DEL_TXTSREF = 142,

        CAD_ERROR_DEL_PNTSSTD = 151,

        CAD_ERROR_DEL_PNTSREF = 152,

        CAD_ERROR_DEL_MLSSTD = 161,

        CAD_ERROR_DEL_MLSREF = 162,

        CAD_ERROR_DEL_BLKREF = 163,
    }

    /// <summary>
    /// CAD_SNAP_ALL = 511 is the OR of all nine single bits from 1 to 256. CAD_SNAP_POLAR and
    /// CAD_SNAP_IPOLAR are not single bits: 1000 has bits 8, 32, 64, 128, 256 and 512 set, so a
    /// test like (v &amp; CAD_SNAP_CENTER) != 0 is also true for it. Compare those two members by
    /// equality.
    /// </summary>
    public enum __MIDL___MIDL_itf_Vecad_ocx_0000_0030
    {

        CAD_SNAP_POINT = 1,

        CAD_SNAP_NODE = 1,

        CAD_SNAP_ENDPOINT = 2,

        CAD_SNAP_MIDPOINT = 4,

        CAD_SNAP_CENTER = 8,

        CAD_SNAP_NEAREST = 16,

        CAD_SNAP_INTER = 32,

        CAD_SNAP_PERPEND = 64,

        CAD_SNAP_TANGENT = 128,

        CAD_SNAP_GRIP = 256,

        CAD_SNAP_ALL = 511,

        CAD_SNAP_POLAR = 1000,

        CAD_SNAP_IPOLAR = 1001,
    }

    /// <summary>
    /// Ordinal codes 0–7; the number in each name is not the value, so CAD_POLAR_45 is 1.
    /// </summary>
    public enum __MIDL___MIDL_itf_Vecad_ocx_0000_0031
    {

        CAD_POLAR_90 = 0,

        CAD_POLAR_45 = 1,

        CAD_POLAR_30 = 2,

        CAD_POLAR_23 = 3,

        CAD_POLAR_18 = 4,

        CAD_POLAR_15 = 5,

        CAD_POLAR_10 = 6,

        CAD_POLAR_5 = 7,
    }

    /// <summary>
    /// Only 0 and 3 are named; casting 1 or 2 to this type succeeds without error but matches no
    /// member.
    /// </summary>
    public enum __MIDL___MIDL_itf_Vecad_ocx_0000_0032
    {

        CAD_ANGLE_DEGREE = 0,

        CAD_ANGLE_RADIAN = 3,
    }

    public enum __MIDL___MIDL_itf_Vecad_ocx_0000_0033
    {

        CAD_CBOX_LAYER = 101,

        CAD_CBOX_COLOR = 102,

        CAD_CBOX_LINETYPE = 103,

        CAD_CBOX_LWEIGHT = 104,

        CAD_CBOX_DIMSTYLE = 105,
    }

    /// <summary>
    /// Gives false and true the fixed ints 0 and 1.
    /// </summary>
    public enum __MIDL___MIDL_itf_Vecad_ocx_0000_0034
    {

        CAD_FALSE = 0,

        CAD_TRUE = 1,
    }

    /// <summary>
    /// value = 2 * right + top, where right and top are each 0 or 1; CAD_MAG_RIGTOP = 2 + 1 = 3.
    /// </summary>
    public enum __MIDL___MIDL_itf_Vecad_ocx_0000_0035
    {

        CAD_MAG_LEFBOT = 0,

        CAD_MAG_LEFTOP = 1,

        CAD_MAG_RIGBOT = 2,

        CAD_MAG_RIGTOP = 3,
    }

    /// <summary>
    /// Values 0–4 are plain indices, while CAD_NAV_CHILD, CAD_NAV_SUNKEN and CAD_NAV_CPANEL are the
    /// bits 256, 512 and 1024 above them, so an index and these bits fit in one int without
    /// overlap; CAD_NAV_EXIST | CAD_NAV_CHILD = 260.
    /// </summary>
    public enum __MIDL___MIDL_itf_Vecad_ocx_0000_0036
    {

        CAD_NAV_LEFT = 0,

        CAD_NAV_TOP = 1,

        CAD_NAV_WIDTH = 2,

        CAD_NAV_HEIGHT = 3,

        CAD_NAV_EXIST = 4,

        CAD_NAV_CHILD = 256,

        CAD_NAV_SUNKEN = 512,

        CAD_NAV_CPANEL = 1024,
    }

    public enum __MIDL___MIDL_itf_Vecad_ocx_0000_0037
    {

        CAD_CE_CLEARVERS = 0,

        CAD_CE_KEEPVERS = 1,

        CAD_CE_BRUSH = 2,

        CAD_CE_COLOR = 3,
    }

    /// <summary>
    /// Kinds 1–4 stay below CAD_PROP_READONLY, bit 256, so a kind OR-ed with it keeps both:
    /// CAD_PROP_LIST | CAD_PROP_READONLY = 259, and 259 &amp; 255 = 3 gives the kind back.
    /// </summary>
    public enum __MIDL___MIDL_itf_Vecad_ocx_0000_0038
    {

        CAD_PROP_VALUE = 1,

        CAD_PROP_YESNO = 2,

        CAD_PROP_LIST = 3,

        CAD_PROP_SEPARATOR = 4,

        CAD_PROP_READONLY = 256,
    }
}
