Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports System.IO
Imports Microsoft.VisualBasic.PowerPacks
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Friend Class CalcPipePurge
	Inherits System.Windows.Forms.Form
    '---------------------------------------------------------------------------------------
    ' MODULE    : CalcPipePurge
    ' DATE      : 5/27/96
    ' REVISION  : 6/5/01
    ' VERSION   : GC61_PPURGE
    ' PURPOSE   : Form module for volume and time to purge and clear a pipeline
    '
    '---------------------------------------------------------------------------------------
	'Required by the Windows Form Designer
	Private components As System.ComponentModel.IContainer
	''' <summary>
	''' Declared Public while the other controls are Friend, but because the enclosing class is
	''' Friend, the tooltip can still be reached only from inside this assembly.
	''' </summary>
	Public TT As System.Windows.Forms.ToolTip
	''' <summary>
	''' A ContextMenuStrip appears only when it is assigned to a control's ContextMenuStrip property
	''' or opened through a Show call. MENU_OPEN_DUP is an item of type ToolStripMenuItem, and its
	''' Click event is what a handler would bind to.
	''' </summary>
	Friend WithEvents CON_MEN As System.Windows.Forms.ContextMenuStrip
	Friend WithEvents MENU_OPEN_DUP As System.Windows.Forms.ToolStripMenuItem
    '<--------------------------------------------------------------------------------------
    '<--------------------------------------------------------------------------------------
    '<--------------------------------------------------------------------------------------
    '<--------------------------------------------------------------------------------------
    'DATA COMMON TO ALL FORMS
    '<--------------------------------------------------------------------------------------
    Dim FILENAME As String              'Data file name of opened file
    ''' <summary>
    ''' A class-level Dim is Private to this form. FIRST_PAINT and the other flags are Short rather
    ''' than Boolean, so under Option Strict Off assigning True stores -1 and False stores 0. Tests
    ''' on these fields should compare with True, False or zero, never with 1.
    ''' </summary>
    Dim FIRST_PAINT As Short            'First time form is painted
    Dim LOCAL_NOTES As String           'Local notes
    Dim LOCAL_TITLE As String           'Local title
    ''' <summary>
    ''' As a numeric field, CALC_OK starts at 0, which reads as False, until code assigns it. Any
    ''' check of it before a calculation has run sees a not-done state.
    ''' </summary>
    Dim CALC_OK As Short                'Flag to indicate calculations done correctly
    '<--------------------------------------------------------------------------------------
    '<--------------------------------------------------------------------------------------
    '<--------------------------------------------------------------------------------------
    '<--------------------------------------------------------------------------------------
    'DATA SPECIFIC TO THIS FORM
    '<--------------------------------------------------------------------------------------
    Dim PATM As Single                  'Atmospheric pressure
    ''' <summary>
    ''' Single holds only about seven significant decimal digits. Values of ZF and PATM carried
    ''' through text boxes or arithmetic round to that precision, and mixing them with Double values
    ''' widens them without restoring the lost digits.
    ''' </summary>
    Dim ZF As Single                    'Compressibility factor
    Dim LOCAL_PROJECT As String         'Local project
    Dim LOCAL_PREPARED As String        'Local prepared
    Dim LOCAL_REVIEWED As String        'Local reviewed
    ''' <summary>
    ''' CALC_DONE is a separate field from CALC_OK. Nothing in the declarations ties the two
    ''' together, so they can hold different values, and a change should update whichever one the
    ''' affected code reads.
    ''' </summary>
    Dim CALC_DONE As Short              'Whether calculations completed

    Const VER_NO As String = "GC61_PPURGE" 'VERSION OF FORM (USED WHEN USER SAVES DATA)
    Const FORMNO As Short = 78          'FORM NUMBER (USED TO RECALL FORM DEFAULTS)
    Const FORM_TITLE As String = "Pipe Purging & Clearing" 'FORM TITLE
    ''' <summary>
    ''' FILE_EXT holds the extension without a leading dot. Any file name, filter or comparison
    ''' built from it must add the dot itself, and changing the text alters which files match.
    ''' </summary>
    Const FILE_EXT As String = "prg"    'FILE EXTENSION FOR THIS APPLICATION
    Dim CALC_ITEM As Short              'Which variable (P, T, Q, L, D, etc..) is being calculated
    ''' <summary>
    ''' CANCEL_OK, IGNORED, FORM_LOADING and CHANGED are plain fields with no locking. They can
    ''' coordinate only handlers that run one at a time on the form's UI thread, and setting a
    ''' control's value in code raises its WithEvents handlers just as a user edit would.
    ''' </summary>
    Dim CANCEL_OK As Short              'Used to cancel loading
    Dim IGNORED As Short                'Used when gas property list box index changed event needs to be ignored
    ''' <summary>
    ''' Class-level String fields such as FRM_INI_PATH, FILENAME and the LOCAL_ strings start as
    ''' Nothing until code assigns them.
    ''' </summary>
    Dim FRM_INI_PATH As String          'Pathname to form.ini file (used to get/save form defaults)
    Dim FORM_LOADING As Short           'Set to true when form loading event being processed
    Dim CHANGED As Short                'Are changes being made
    ''' <summary>
    ''' GP is typed through the qualified name FNCT_PROP.BASE_PROP. As a field, it holds that type's
    ''' default value, zeroed members for a structure or Nothing for a class, until code assigns it.
    ''' </summary>
    Dim GP As FNCT_PROP.BASE_PROP       'Gas properties
    '<--------------------------------------------------------------------------------------

End Class
