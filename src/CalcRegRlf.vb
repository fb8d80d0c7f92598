<Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Friend Class CalcRegRlf
	Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "
	'Required by the Windows Form Designer
	Private components As System.ComponentModel.IContainer
	''' <summary>
	''' Declares every control of a nine-page tabbed worksheet form, along with the private state
	''' and constants that the rest of this partial class shares. The controls come in one block per
	''' page, and each block closes with its GroupBox and then its TabPage. The schematic's pictures
	''' and labels come first. Its lines and shape containers, the form-wide buttons, the grids and
	''' the context menu come last. Every control except the ToolTip TT is Friend WithEvents, so
	''' Handles clauses attach to it and follow the field if it is reassigned. TT is Public and not
	''' WithEvents.
	''' </summary>
	Public TT As System.Windows.Forms.ToolTip
#End Region
	''' <summary>
	''' String fields start as Nothing, not as an empty string. VB's = operator and Len treat
	''' Nothing as empty, but calling a String instance method on it raises NullReferenceException.
	''' </summary>
	Private FILENAME As String
	''' <summary>
	''' The Short fields used as markers start at 0. Assigning True stores -1 and False stores 0,
	''' and any non-zero value reads back as True when converted to Boolean.
	''' </summary>
	Private FIRST_PAINT As Short
	Private LOCAL_NOTES As String
	Private LOCAL_TITLE As String
	Private LOCAL_PROJECT As String
	Private LOCAL_PREPARED As String
	Private LOCAL_REVIEWED As String
	Private CALC_OK As Short
	''' <summary>
	''' Single keeps about seven significant digits. PATM, ZF and ZB carry that rounding with them
	''' when later widened to Double.
	''' </summary>
	Private PATM As Single
	Private ZF As Single
	Private CALC_DONE As Short
	Private CANCEL_OK As Short
	Private FRM_INI_PATH As String
	''' <summary>
	''' TMR_OBJ is typed Object, so any member call through it is late-bound and checked only at run
	''' time. A mismatched member fails with an exception there rather than at compile time.
	''' </summary>
	Private TMR_OBJ As Object
	Private FORM_LOADING As Short
	Private CHANGED As Short
	''' <summary>
	''' EDIT_COL, EDIT_ROW, HILIT_COL, HILIT_IDX and EDIT_IDX are Short, so they range from -32768
	''' to 32767. They start at 0, which is also a valid first index.
	''' </summary>
	Private EDIT_COL As Short
	Private EDIT_ROW As Short
	Private OLD_VAL As String
	Private HILIT_COL As Short
	Private HILIT_IDX As Short
	Private CHANGE_MADE As Short
	Private SKIP_CLICK As Short
	Private SKIP_MOUSE_CK As Short
	Private EDIT_IDX As Short
	Private ZB As Single
	Private LUT_READ_ONLY As Short
	Private LST_OK As Short
	''' <summary>
	''' The four arrays are declared without bounds and start as Nothing. Indexing or taking UBound
	''' of one before it is sized with ReDim or assigned raises an exception.
	''' </summary>
	Private PRTG() As Single
	Private TB_CAP() As String
	Private TB_BAD() As Short
	Private GP As FNCT_PROP.BASE_PROP
	''' <summary>
	''' A Const value is substituted at compile time wherever it is used, so a change to any of
	''' these four constants needs a rebuild. VER_NO is used as it stands.
	''' </summary>
	Private Const VER_NO As String = "GC61_RRS"
	Private Const FORMNO As Short = 26
	Private Const FORM_TITLE As String = "Regulator & Relief Valve System"
	''' <summary>
	''' FILE_EXT holds the extension without a leading dot. A path or dialog filter built from it
	''' has to supply the dot itself.
	''' </summary>
	Private Const FILE_EXT As String = "rrs"
End Class
