<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Friend Class CalcRlfSys
	Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Public TT As System.Windows.Forms.ToolTip
    ''' <summary>
    ''' A ContextMenuStrip can be popped up with Show at a chosen point, so a button can open it
    ''' without a right click; its items raise Click like ordinary menu items.
    ''' </summary>
    Friend WithEvents CON_MEN As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents MENU_OPEN_DUP As System.Windows.Forms.ToolStripMenuItem

	''' <summary>
	''' Compared against CALC_ITEM_P, 2, and CALC_ITEM_Q, 5, declared below; as a Short field it
	''' starts at 0, which matches neither constant until it is assigned.
	''' </summary>
	Private CALC_ITEM As Short '(to tell whether P or Q is being calulated
	''' <summary>
	''' String fields start as Nothing; the VB = operator treats Nothing as equal to an empty
	''' string, but calling a member such as Length on it throws NullReferenceException.
	''' </summary>
	Private FILENAME As String
	''' <summary>
	''' Short is used here as a flag: an If test treats any nonzero value as true, and storing True
	''' gives -1, so testing for equality with 1 would miss it.
	''' </summary>
	Private FIRST_PAINT As Short
	Private LOCAL_NOTES As String
	Private LOCAL_TITLE As String
	Private OK_A_LIST As Short
	Private CALC_OK As Short
	''' <summary>
	''' Single keeps about seven significant digits, so 1234.5678 is stored as roughly 1234.568 and
	''' long chains of arithmetic drift in the last digit.
	''' </summary>
	Private PATM As Single
	Private ZF As Single
	''' <summary>
	''' When a Single meets a Double in a comparison it is widened first, so a Single holding 0.1
	''' compares unequal to the Double literal 0.1.
	''' </summary>
	Private VEL_LIMIT As Single
	Private LOCAL_PROJECT As String
	Private LOCAL_PREPARED As String
	Private LOCAL_REVIEWED As String
	Private CALC_DONE As Short
	Private CANCEL_OK As Short
	Private FRM_INI_PATH As String
    ''' <summary>
    ''' Declared As Object, so member calls on it are late-bound and resolved at run time; a
    ''' misspelled member or wrong type fails only when the line executes, with
    ''' MissingMemberException.
    ''' </summary>
    Private TMR_OBJ As Object
	Private FORM_LOADING As Short
	''' <summary>
	''' Every Short flag here starts at 0 when the form object is created, so reading one before any
	''' assignment yields false.
	''' </summary>
	Private CHANGED As Short
    Private GP As FNCT_PROP.BASE_PROP
	''' <summary>
	''' New sizes it to three slots (0 to 2) before InitializeComponent runs, so it is never
	''' Nothing; each flashing timer keeps its on/off state in the slot its Tag names.
	''' </summary>
	Private TMR_CNT() As Short
	''' <summary>
	''' ReDim Preserve can change only the last dimension and copies every element to a new array
	''' each time, so growing it one slot per step costs a full copy per step.
	''' </summary>
	Private TB_CAP() As String
	Private TB_BAD() As Short
	''' <summary>
	''' Const values are substituted into the code at compile time, and Private limits them to this
	''' class, including its other partial declarations.
	''' </summary>
	Const CALC_ITEM_P As Short = 2
	Const CALC_ITEM_Q As Short = 5
	Const FORMNO As Short = 38
End Class
