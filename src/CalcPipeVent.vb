Option Strict Off
Option Explicit On

Imports Microsoft.VisualBasic
Imports System.Windows.Forms
Imports VB = Microsoft.VisualBasic

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Friend Class CalcPipeVent
	Inherits System.Windows.Forms.Form

	'Required by the Windows Form Designer
	Private components As System.ComponentModel.IContainer

	Public TT As System.Windows.Forms.ToolTip
	Public WithEvents CMD_PLOT As System.Windows.Forms.Button
	Public WithEvents CMD_HELP As System.Windows.Forms.Button
	Public WithEvents CMD_CLEAR As System.Windows.Forms.Button
	Public WithEvents CMD_CANCEL As System.Windows.Forms.Button
	Public WithEvents CK_POUT As System.Windows.Forms.CheckBox
	Public WithEvents DAT_POUT As System.Windows.Forms.TextBox
	Public WithEvents DAT_DVOL As System.Windows.Forms.TextBox
	Public WithEvents DAT_VOLF As System.Windows.Forms.TextBox
	Public WithEvents UNIT_LST_VOLUS As System.Windows.Forms.ComboBox
	Friend WithEvents CMD_PRINT As System.Windows.Forms.Button
	Friend WithEvents CMD_CLOSE As System.Windows.Forms.Button
	''' <summary>
	''' CON_MEN is a context menu strip, and MENU_OPEN_DUP is one of its items.
	''' </summary>
	Friend WithEvents CON_MEN As System.Windows.Forms.ContextMenuStrip
	Friend WithEvents MENU_OPEN_DUP As System.Windows.Forms.ToolStripMenuItem

	''' <summary>
	''' Fields declared with Dim at class level are private to this form instance, and each open
	''' copy of the form keeps its own values. The strings start as Nothing, and the numeric fields
	''' start at zero until code assigns them.
	''' </summary>
	Dim FILENAME As String
	''' <summary>
	''' The flags are declared as Short rather than Boolean, so any test on them compares numbers.
	''' </summary>
	Dim FIRST_PAINT As Short
	Dim LOCAL_NOTES As String
	Dim LOCAL_TITLE As String
	Dim CALC_OK As Short
	''' <summary>
	''' PATM and the Z fields are Single, which holds about seven significant digits, and any value
	''' read from them carries that precision.
	''' </summary>
	Dim PATM As Single
	Dim ZB As Single
	Dim ZF1 As Single
	Dim ZF2 As Single
	Dim LOCAL_PROJECT As String
	Dim LOCAL_PREPARED As String
	Dim LOCAL_REVIEWED As String
	Dim CALC_DONE As Short
	Dim CALC_ITEM As Short
	Dim CANCEL_OK As Short
	Dim IGNORED As Short
	Dim FRM_INI_PATH As String
	Dim FORM_LOADING As Short
	Dim CHANGED As Short
	''' <summary>
	''' GP starts as Nothing. Members of FNCT_PROP.BASE_PROP can only be read through it after an
	''' instance has been assigned.
	''' </summary>
	Dim GP As FNCT_PROP.BASE_PROP
	
	Const FORMNO As Short = 69

	''' <summary>
	''' DebuggerNonUserCode makes the debugger step over this constructor by default, so breakpoints
	''' inside it need that setting turned off.
	''' </summary>
	<System.Diagnostics.DebuggerNonUserCode()>
	Public Sub New()
		InitializeComponent()
		' My.Forms.LantaNia returns the default instance and creates it if none exists. Setting
		' MdiParent throws unless that form has IsMdiContainer set to True.
		MdiParent = My.Forms.LantaNia
		' The parent window is shown here, but this form itself is not, so the caller still has to
		' call Show on it.
		My.Forms.LantaNia.Show()
	End Sub

	'Form overrides dispose to clean up the component list.
	<System.Diagnostics.DebuggerNonUserCode()>
	Protected Overrides Sub Dispose(ByVal Disposing As Boolean)
		' Disposing is True when Dispose is called directly and False during finalization. Managed
		' members such as components may only be released in the True case.
		If Disposing Then
			' The Nothing check avoids a NullReferenceException if no designer component was ever
			' added to the container.
			If components IsNot Nothing Then
				components.Dispose()
			End If
		End If
		' The base Dispose call always runs, whichever branch was taken, so the window handle and
		' child controls are released either way.
		MyBase.Dispose(Disposing)
	End Sub
	
End Class
