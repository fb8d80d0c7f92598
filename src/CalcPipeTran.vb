Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports Microsoft.VisualBasic.PowerPacks.Printing.Compatibility.VB6
Imports Microsoft.VisualBasic.PowerPacks.Printing
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Friend Class CalcPipeTran
    Inherits System.Windows.Forms.Form

#Region "Windows Form Designer generated code "
	''' <summary>
	''' Runs the designer's InitializeComponent first so that every control declared below exists,
	''' then makes this form an MDI child of the application's main window and shows that window.
	''' </summary>
	<System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
		MyBase.New()
		'This call is required by the Windows Form Designer.
		InitializeComponent()
		' Reading My.Forms.LantaNia creates that form's default instance if none exists yet, and
		' assigning it as MdiParent throws an ArgumentException unless that form's IsMdiContainer
		' is True.
		Me.MdiParent = My.Forms.LantaNia
		My.Forms.LantaNia.Show()
	End Sub
	'Form overrides dispose to clean up the component list.
	<System.Diagnostics.DebuggerNonUserCode()> Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
		' Owned components are released only when Disposing is True, meaning Dispose was called
		' directly; a finalizer-driven call with False skips them.
		If Disposing Then
			' components stays Nothing when the designer adds nothing that needs a container, so
			' this check avoids a NullReferenceException.
			If Not components Is Nothing Then
				components.Dispose()
			End If
		End If
		' The base Dispose runs on both paths, so the form's own resources are released even when
		' components was never created.
		MyBase.Dispose(Disposing)
	End Sub
	'Required by the Windows Form Designer
	Private components As System.ComponentModel.IContainer
	''' <summary>
	''' TT lacks WithEvents, so no Handles clause can bind to its events; the controls declared
	''' WithEvents can have handlers attached through Handles clauses.
	''' </summary>
	Public TT As System.Windows.Forms.ToolTip
	''' <summary>
	''' Public on a member of a Friend class still limits outside access to this assembly, so these
	''' Public controls reach no further than the Friend ones below.
	''' </summary>
	Public WithEvents CMD_CALC As System.Windows.Forms.Button
	Public WithEvents CMD_HELP As System.Windows.Forms.Button
    Public WithEvents DAT_LST_TIME_MAX As System.Windows.Forms.ComboBox
	Friend WithEvents GRD_SEG As System.Windows.Forms.DataGridView
    Friend WithEvents GRD_OUTLET As System.Windows.Forms.DataGridView
    ''' <summary>
    ''' A Windows Forms Timer raises Tick on the UI thread, so its handler can read and redraw these
    ''' controls directly without Invoke.
    ''' </summary>
    Friend WithEvents TMR_0 As System.Windows.Forms.Timer

	Friend WithEvents CON_MEN As System.Windows.Forms.ContextMenuStrip
	Friend WithEvents MENU_OPEN_DUP As System.Windows.Forms.ToolStripMenuItem
#End Region 

    Dim FILENAME As String
    ''' <summary>
    ''' Flags use Short in the VB6 manner; with Option Strict Off, True converts to -1 when stored
    ''' in a Short, so tests should compare against zero rather than against 1.
    ''' </summary>
    Dim FIRST_PAINT As Short
	Dim LOCAL_NOTES As String
	Dim LOCAL_TITLE As String
	Dim CALC_OK As Short
	Dim GP As FNCT_PROP.BASE_PROP
	''' <summary>
	''' Single keeps about seven significant digits, so PATM and ZF carry less precision than the
	''' Double PLOT_L.
	''' </summary>
	Dim PATM As Single
	Dim ZF As Single
    'Local Variables
    Dim LOCAL_PROJECT As String
    Dim LOCAL_PREPARED As String
    Dim LOCAL_REVIEWED As String
	Dim CALC_DONE As Short
	Dim CANCEL_OK As Short
	Dim CALC_CANCEL As Short
	''' <summary>
	''' Declared with upper bound 2, so the array holds three entries, indexes 0 through 2.
	''' </summary>
	Dim HILIT_IDX(2) As Short
	Dim SKIP_CLICK As Short
	Dim CHANGE_MADE As Short
	Dim FORM_SAVE_OK As Short
	Dim EDIT_COL As Short
	Dim EDIT_ROW As Short
	Dim OLD_VAL As String
    Dim LST_OK As Short
    'Unit Strings
    Dim LUS As String
    Dim ZUS As String
    Dim TIMEUS As String
    Dim QUS As String
    Dim PUS As String
	Dim LUT_READ_ONLY As Short
	''Local Variables
	Const PLT_TXT_SCALE As Double = 2.1
    Dim PLT_X_BASE As Single
    Dim PLT_Y_BASE As Single
    Dim PLT_P_BASE As Single
    Dim PLT_P_SCALE As Single
    Dim PLT_Q_BASE As Single
    Dim PLT_Q_SCALE As Single

    ''' <summary>
    ''' This dynamic array starts as Nothing and needs ReDim before any element is indexed; ReDim
    ''' without Preserve also discards whatever the array already held.
    ''' </summary>
    Dim PLOT_DAT() As FNCT_TRAN.PLOT_DATA
	Dim PLOT_L As Double
	Dim T_INC() As Single
	Dim T_CNT As Short
	Dim TXT_PUS As String = ""
	Dim TXT_XUS As String = ""
	Dim TXT_XU As Single
	Dim TXT_VU As Single
	Dim TXT_QU As Single
	Dim TXT_PU As Single
	''' <summary>
	''' TXT_QUS and TXT_ZUS have no initializer and hold Nothing until assigned, so calling a String
	''' method on them before that throws.
	''' </summary>
	Dim TXT_QUS As String
	Dim TXT_ZUS As String
	Dim TXT_ZU As String
	''Local Variables
	Dim X_MIN As Single
	Dim X_MAX As Single
    ''' <summary>
    ''' P and Q follow the same rules as PLOT_DAT; an upper bound n gives n + 1 elements, so ReDim
    ''' P(10) makes 11 slots, indexes 0 through 10.
    ''' </summary>
    Dim P() As Single
    Dim Q() As Single
    Dim REC_CNT As Integer
    Dim Q_HI As Single
    Dim Q_LO As Single
    Dim Q_OK As Short
    Dim P_OK As Short
    Dim P_HI As Single
    Dim P_LO As Single
    Dim Z_LO As Single
    Dim Z_HI As Single
    Dim Z_OK As Short
    ''' <summary>
    ''' Long is 64-bit in VB.NET, wider than the Integer REC_CNT and the Short T_CNT, so arithmetic
    ''' mixing them widens to Long.
    ''' </summary>
    Dim NEXT_INC As Long
	Dim LAST_INC As Long
	Dim TIME_STEP As Long
	''Local Variables
	Dim Y_MAX As Single
	Dim PLOT_CNT As Long
	Dim PLOT_NODE_CNT As Long
	Dim SX As Single
	Dim SY As Single
	Dim LEFT_X As Single
	Dim TOP_Y As Single
	Dim TXT_W As Single
	Dim GRAPH As System.Drawing.Graphics
	Dim DRAW_PLOT_OK As Short
	Dim BUTTONS As Short
	Dim OUT_TXT As String = ""
	Dim PLT_CTRL As Short
	Dim PLT_RUNNING As Short
	''Local Variables
	Dim IGNORED As Short
	Dim FRM_INI_PATH As String
	Dim FORM_LOADING As Short
	Dim CHANGED As Short
    Dim PLT_IDX As Long

    Const FORMNO As Short = 55
    Const FORM_TITLE As String = "Pipe Transient Flow"
    Const FILE_EXT As String = "ptr"

End Class
