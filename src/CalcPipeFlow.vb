<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class CalcPipeFlow
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Public TT As System.Windows.Forms.ToolTip

    ''' <summary>
    ''' Fields declared with Dim at class level are Private to CalcPipeFlow. Numeric ones start at 0
    ''' and strings start as Nothing until code assigns them.
    ''' </summary>
    Dim BASE_D As Single            'Pipe ID in current units
    ''' <summary>
    ''' Holds one of the CALC_ITEM_ constants below. For example, a value of 4 matches CALC_ITEM_Q.
    ''' </summary>
    Dim CALC_ITEM As Short          'Calcuation Status
    ''' <summary>
    ''' Starts as Nothing, so code that reads it before an assignment sees no name at all.
    ''' </summary>
    Dim FILENAME As String          'Saved Filename

    ''' <summary>
    ''' Like the other flags here, it is a Short rather than a Boolean. Under VB conversion,
    ''' assigning True stores -1 and False stores 0.
    ''' </summary>
    Dim FIRST_PAINT As Short        'Flag for first time paint
    Dim LOCAL_NOTES As String       'Local copy of notes
    Dim LOCAL_TITLE As String       'Local copy of title
    Dim CALC_OK As Short            'Flag for pipe size calcs

    'Variables for Interim Values
    Dim PATM As Single              'Atmospheric Pressure
    ''' <summary>
    ''' A Single declared beside PATM with no initial value, so it reads 0 until assigned.
    ''' </summary>
    Dim PATM1 As Single
    Dim PATM2 As Single
    Dim ZB As Single                'Base Compressiblility Factor
    Dim ZF As Single                'Flow Temperature Compressiblility Factor
    ''' <summary>
    ''' Single precision keeps about seven significant digits, which bounds how exactly this limit
    ''' and the other interim values are stored.
    ''' </summary>
    Dim VEL_LIMIT As Single         'Velocity Limit


    'Local Options
    Dim LOCAL_PROJECT As String     'Project
    Dim LOCAL_PREPARED As String    'Prepared By
    Dim LOCAL_REVIEWED As String    'Reviewed By

    Dim CALC_DONE As Short          'Flag for completing a calculation
    Dim CANCEL_OK As Short          'Flag for cancel ok
    ''' <summary>
    ''' A Short counter tops out at 32767. With VB's default integer overflow checking, a further
    ''' increment raises an OverflowException.
    ''' </summary>
    Dim COMP_CNT As Short
    Dim IGNORED As Short            'Flag for cancel operation
    Dim FRM_INI_PATH As String      'Form Ini file
    Dim FORM_LOADING As Short       'Flag for Loading Form
    Dim CHANGED As Short            'Flag if a change is detected
    Dim GP As FNCT_PROP.BASE_PROP
    ''' <summary>
    ''' Declared As Object, so member calls made through it are late-bound and resolved only at run
    ''' time. A misspelled member fails when the call runs, not when the code compiles.
    ''' </summary>
    Dim form_calc_table As Object

    'Indexes for Calculation for Show Calculation Menu CALC_Item
    Const CALC_ITEM_D As Short = 0      'Pipe Diameter of ID
    Const CALC_ITEM_L As Short = 1      'Pipe Length
    Const CALC_ITEM_E As Short = 2      'Pipe Roughness
    Const CALC_ITEM_R As Short = 3      'Pipe Ratio of Specific Heats
    Const CALC_ITEM_Q As Short = 4      'Pipe Rate of Flow
    Const CALC_ITEM_P1 As Short = 5     'Pipe Pressure P1
    Const CALC_ITEM_P2 As Short = 6     'Pipe Pressure P2

    ''' <summary>
    ''' A Short constant paired with FORM_TITLE to identify this form in the init and options files.
    ''' </summary>
    Const FORMNO As Short = 1               'Form Number for Init / Options Files
    Const FORM_TITLE As String = "Pipe Flow" 'Form Name for Init / Options Files
    ''' <summary>
    ''' Holds the extension without a leading dot, so any file filter or name must add the dot
    ''' itself.
    ''' </summary>
    Const FILE_EXT As String = "clc"        'Form Name for Open / Save Extension
End Class
