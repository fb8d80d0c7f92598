Option Strict Off
Option Explicit On

''' <summary>
''' Holds display colors as OLE color integers and converts between them and System.Drawing.Color
''' through ColorTranslator. Set_VB_Color and Get_VB_Color are inverse conversions, and
''' Set_Calc_Backcolor paints any object's background with CALC_COLOR. Set_SystemColors fills the
''' two Color fields taken from the current system colors, so it must run before those fields are
''' read.
''' </summary>
Module FNCT_COLOR
    'COLOR PALLATE CONSTANTS
    Public Const BLACK As Integer = &H0
    ''' <summary>
    ''' These integers are OLE color values, the form Set_VB_Color hands to ColorTranslator.FromOle,
    ''' not Color structures.
    ''' </summary>
    Public Const RED As Integer = &HFF
    Public Const GREEN As Integer = &HFF00
    Public Const YELLOW As Integer = &HFFFF
    Public Const BLUE As Integer = &HFF0000
    Public Const MAGENTA As Integer = &HFF00FF
    Public Const CYAN As Integer = &HFFFF00
    Public Const WHITE As Integer = &HFFFFFF
    Public Const GRAY As Integer = &H808080

    'GC Specific Color Constants
    'Calc Color     = LT Yellow
    Public Const CALC_COLOR As Integer = &H80FFFF
    'N/A Color      = Cyan
    Public Const NA_COLOR As Integer = CYAN

    Public Const ROW_HILIT As Integer = &HFFDFDF 'LT BLUE
    ''' <summary>
    ''' Holds Color.Empty until Set_SystemColors runs; HEADER_CELL below behaves the same way.
    ''' </summary>
    Public ROW_HILIT_SYS As System.Drawing.Color
    Public Const CALC_HILIT As Integer = &H80FFFF
    Public Const NA_HILIT As Integer = &HFFFFB9
    Public Const FXD_HILIT As Integer = &HDFDFDF '.879699 GRAY / .120301 WHITE

    'System Enumerated Colors
    Public Const SCROLL_BARS As Int32 = &H80000000
    ''' <summary>
    ''' Values with the high bit set are OLE system-color references, so FromOle resolves them to
    ''' the current system colors rather than to fixed RGB values.
    ''' </summary>
    Public Const DESKTOP As Int32 = &H80000001
    Public Const ACTIVE_TITLE_BAR As Int32 = &H80000002
    Public Const INACTIVE_TITLE_BAR As Int32 = &H80000003
    Public Const MENU_BAR As Int32 = &H80000004
    Public Const WINDOW_BACKGROUND As Int32 = &H80000005
    Public Const WINDOW_FRAME As Int32 = &H80000006
    Public Const MENU_TEXT As Int32 = &H80000007
    Public Const WINDOW_TEXT As Int32 = &H80000008
    Public Const TITLE_BAR_TEXT As Int32 = &H80000009
    Public Const ACTIVE_BORDER As Int32 = &H8000000A
    Public Const INACTIVE_BORDER As Int32 = &H8000000B
    Public Const APPLICATION_WORKSPACE As Int32 = &H8000000C
    Public Const HIGHLIGHT As Int32 = &H8000000D
    Public Const HIGHLIGHT_TEXT As Int32 = &H8000000E
    Public Const BUTTON_FACE As Int32 = &H8000000F
    Public Const BUTTON_SHADOW As Int32 = &H80000010
    Public Const GRAY_TEXT As Int32 = &H80000011
    Public Const BUTTON_TEXT As Int32 = &H80000012
    ''' <summary>
    ''' The system colors in the order of the references above, SCROLL_BARS to BUTTON_TEXT.
    ''' </summary>
    Private ReadOnly SYS_COLOR() As KnownColor = {KnownColor.ScrollBar, KnownColor.Desktop, KnownColor.ActiveCaption, KnownColor.InactiveCaption, KnownColor.Menu, KnownColor.Window, KnownColor.WindowFrame, KnownColor.MenuText, KnownColor.WindowText, KnownColor.ActiveCaptionText, KnownColor.ActiveBorder, KnownColor.InactiveBorder, KnownColor.AppWorkspace, KnownColor.Highlight, KnownColor.HighlightText, KnownColor.Control, KnownColor.ControlDark, KnownColor.GrayText, KnownColor.ControlText}
    Public HEADER_CELL As System.Drawing.Color

    ''' <summary>
    ''' FromOle takes an Integer, so under Option Strict Off the Long argument narrows implicitly
    ''' and must fit in Integer range.
    ''' </summary>
    Function Set_VB_Color(ByVal COLOR_VAL As Long) As System.Drawing.Color
        ' Mono's FromOle reads only the RGB bytes of a system-color reference (the window background
        ' came out black), so the references above are looked up by their index here.
        If (COLOR_VAL And &H80000000L) <> 0 And (COLOR_VAL And &HFFFFFFL) <= (BUTTON_TEXT And &HFFFFFF) Then Return Color.FromKnownColor(SYS_COLOR(COLOR_VAL And &HFFFFFFL))
        Set_VB_Color = ColorTranslator.FromOle(COLOR_VAL)
    End Function

    Sub Set_Calc_Backcolor(ByVal RSLT As Object)
        ' RSLT is late-bound, so any object with a settable Color BackColor works, and other
        ' objects fail at run time.
        RSLT.BackColor = Set_VB_Color(CALC_COLOR)
    End Sub

    Public Sub Set_SystemColors()
        ROW_HILIT_SYS = System.Drawing.SystemColors.ActiveCaption
        HEADER_CELL = System.Drawing.SystemColors.Control
    End Sub

    Function Get_VB_Color(ByVal color_val As System.Drawing.Color) As Integer
        ' Inverse of Set_VB_Color, returning the OLE integer for a Color.
        Get_VB_Color = ColorTranslator.ToOle(color_val)
    End Function

End Module
