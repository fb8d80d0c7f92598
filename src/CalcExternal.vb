<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Friend Class CalcExternal
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Holds the controls and per-instance state of the external loading form. Event handlers
    ''' elsewhere in the class reach the controls through these fields and share the flags, strings
    ''' and constants declared at the end. Each control declared WithEvents can be named in a
    ''' Handles clause, so its handlers are wired without explicit AddHandler calls. The ToolTip is
    ''' Public and not WithEvents, so code outside the form can reach it, but no Handles clause can
    ''' bind its events. Controls follow a prefix scheme: DAT_ for text boxes, UNIT_LST_ and LST_
    ''' for combo boxes, LBL_, UNITS_ and CALC_LBL_ for labels, CMD_ for buttons, FRM_ for group
    ''' boxes and panels, and TB_ for tab pages.
    ''' </summary>
    Public TT As System.Windows.Forms.ToolTip
    Friend WithEvents GRD As System.Windows.Forms.DataGridView
    ''' <summary>
    ''' The context menu is WithEvents so that MENU_OPEN_DUP's Click can be handled by a Handles
    ''' clause; the menu only appears once it is shown or assigned to a control.
    ''' </summary>
    Friend WithEvents CON_MEN As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents MENU_OPEN_DUP As System.Windows.Forms.ToolStripMenuItem

    ''' <summary>
    ''' Dim at class level makes these fields Private to each form instance, so two open copies of
    ''' the form keep separate state. With no initializer, every Short starts at zero and every
    ''' String at Nothing until code assigns it. Because the flags are Short, assigning a Boolean
    ''' True to one stores -1, so tests should compare with zero rather than with 1.
    ''' </summary>
    Dim CALC_ITEM As Short
    Dim FILENAME As String
    Dim FIRST_PAINT As Short
    Dim LOADING As Short
    ''' <summary>
    ''' These strings stay Nothing until they are set. A VB = comparison treats Nothing as equal to
    ''' the empty string, but calling a member such as Length on an unset one throws
    ''' NullReferenceException.
    ''' </summary>
    Dim LOCAL_NOTES As String
    Dim LOCAL_TITLE As String
    Dim CALC_METHOD As Short
    Dim CALC_OK As Short 'Flags that calcaulations were made
    Dim CANCEL_OK As Short
    Dim CALC_DONE As Short
    Dim LOCAL_PROJECT As String
    Dim LOCAL_PREPARED As String
    Dim LOCAL_REVIEWED As String
    Dim SET_WHEEL_STYLE As Short
    Dim FRM_INI_PATH As String
    Dim FORM_LOADING As Short
    ''' <summary>
    ''' CHANGED is a Short like the other flags, so it also starts at zero when the form is created
    ''' and holds whatever value the code last assigned.
    ''' </summary>
    Dim CHANGED As Short

    ''' <summary>
    ''' Private Const values are fixed when the class is compiled, and only this class can read
    ''' them. Changing one means rebuilding, and nothing at run time can alter it.
    ''' </summary>
    Private Const VER_NO As String = "GC61_EXT"
    Private Const FORMNO As Short = 7
    Private Const FORM_TITLE As String = "External Loading"
    ''' <summary>
    ''' The extension is stored without a leading dot, so any code that builds a file name or a
    ''' dialog filter from it has to add the dot itself.
    ''' </summary>
    Private Const FILE_EXT As String = "ext"
End Class
