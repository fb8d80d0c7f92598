Imports Microsoft.VisualBasic.ControlChars
Imports Excel = Microsoft.Office.Interop.Excel
Imports Microsoft.Office.Interop

<Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Friend Class ViewProp
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Container for the form's non-control components; Dispose releases it only when called with
    ''' Disposing true.
    ''' </summary>
    Private components As System.ComponentModel.IContainer
    Public TT As System.Windows.Forms.ToolTip
    ''' <summary>
    ''' Every toolbar picture box and the close button are declared WithEvents, so event handlers
    ''' can bind to them through Handles clauses rather than AddHandler calls.
    ''' </summary>
    Public WithEvents CMD_CLOSE As System.Windows.Forms.Button
    Public WithEvents IMG_EXPORT As System.Windows.Forms.PictureBox
    Public WithEvents IMG_EXTRACT As System.Windows.Forms.PictureBox
    Public WithEvents IMG_LOCK As System.Windows.Forms.PictureBox
    Public WithEvents IMG_HELP As System.Windows.Forms.PictureBox
    Public WithEvents IMG_PASTE As System.Windows.Forms.PictureBox
    Public WithEvents IMG_COPY As System.Windows.Forms.PictureBox
    Public WithEvents IMG_SPEC As System.Windows.Forms.PictureBox
    Public WithEvents IMG_CURRENT As System.Windows.Forms.PictureBox
    Public WithEvents IMG_MERGE As System.Windows.Forms.PictureBox
    Public WithEvents IMG_MOVE As System.Windows.Forms.PictureBox
    Public WithEvents IMG_SETCOLS As System.Windows.Forms.PictureBox
    Public WithEvents IMG_SETDEFW As System.Windows.Forms.PictureBox
    Public WithEvents IMG_DEL As System.Windows.Forms.PictureBox
    Public WithEvents IMG_INSERT As System.Windows.Forms.PictureBox
    Public WithEvents IMG_ADD As System.Windows.Forms.PictureBox
    Public WithEvents IMG_SAVE As System.Windows.Forms.PictureBox
    Public WithEvents IMG_OPEN As System.Windows.Forms.PictureBox
    Public WithEvents IMG_MAX As System.Windows.Forms.PictureBox
    Public WithEvents IMG_MIN As System.Windows.Forms.PictureBox
    Public WithEvents IMG_PRINT As System.Windows.Forms.PictureBox
    Public WithEvents IMG_FIND As System.Windows.Forms.PictureBox
    Public WithEvents IMG_UNLOCK As System.Windows.Forms.PictureBox
    ''' <summary>
    ''' Grid, list and text box are Friend rather than Public, so they can be reached from within
    ''' the assembly but not from outside it.
    ''' </summary>
    Friend WithEvents FRM_PROP As System.Windows.Forms.GroupBox
    Friend WithEvents GRD_PROP As System.Windows.Forms.DataGridView

    ''' <summary>
    ''' Public, unlike the other state fields, so code outside the form can read or set it.
    ''' </summary>
    Public TB_IDX As Short 'current view
    ''' <summary>
    ''' Flags in this block are Short rather than Boolean, so any test on them depends on the
    ''' numeric value stored, not on True or False.
    ''' </summary>
    Dim CHANGE_MADE As Short    'change made to data
    Dim DFLT_W As Short         'form default width  
    Dim DFLT_H As Short         'form default height  
    Dim DFLT_LEFT As Short      'screen default left 
    Dim DFLT_TOP As Short       'screen default top  
    Dim BIGTEXT As String       'temp storage
    Dim BIGWID As Short         'temp storage
    ''' <summary>
    ''' Held as Short, so record numbers above 32,767 overflow when assigned here.
    ''' </summary>
    Dim LAST_REC As Short       'last record
    Dim LUT As Short
    Dim LUT_READ_ONLY As Short
    ''' <summary>
    ''' Row and column indices are Short as well, which caps them at 32,767.
    ''' </summary>
    Dim EDIT_COL As Short       'edit column
    Dim EDIT_ROW As Short       'edit row
    Dim OLD_VAL As String
    Dim LST_OK As Short
    Dim FORM_SAVE_OK As Short
    Dim SKIP_CLICK As Short 'stop race condition causing app hang
    Dim HILIT_COL As Short      'highlight column
    Dim PRINT_IDX As Short      'printing index
    Dim PRINTING As Short       'printing flag
    Dim FORM_LOADING As Short   'form loading
    Dim GRD_MOUSE_CLICK As Short    'handles active cell change const value when user selects a cell via mouse click
    Dim PROP_FILE As String     'opened file name
    Dim LOCKED As Short         'locked flag
    Dim READ_ONLY As Short
    Dim SPEC As String          'Is for metres .xlsx is mtr table and EHC is based
   '---------------------------------------------------------------------------------
   'constants and globals for highlight
   '---------------------------------------------------------------------------------
    Private HILIT_IDX(9) As Short
    ''' <summary>
    ''' A VB bound of 9 gives ten elements, indexes 0 to 9, matching HILIT_IDX above.
    ''' </summary>
    Private HILIT_CDX(9) As Short
    '---------------------------------------------------------------------------------
    'constants and globals for find
    '---------------------------------------------------------------------------------
    Dim COL_MTR(100) As Short
    ''' <summary>
    ''' A bound of 25 gives 26 slots, indexes 0 to 25, and the anode positions below only reach 20.
    ''' COL_MTR's bound of 100 gives 101 slots, more than the 37 meter positions.
    ''' </summary>
    Dim COL_ANO(25) As Short
    ''' <summary>
    ''' Meter column positions run consecutively from 0 (MTR_IDX_RNO) to 36 (MTR_IDX_ID_US), 37 in
    ''' all. Any position added must stay inside COL_MTR's 0 to 100 range.
    ''' </summary>
    Private Const MTR_IDX_RNO As Short = 0
    Private Const MTR_IDX_DISPLAY As Short = 1
    Private Const MTR_IDX_CODE As Short = 2
    Private Const MTR_IDX_MAKE As Short = 3
    Private Const MTR_IDX_MODEL As Short = 4
    Private Const MTR_IDX_TYPE As Short = 5
    Private Const MTR_IDX_SIZE As Short = 6
    Private Const MTR_IDX_SIZE_US As Short = 7
    Private Const MTR_IDX_Q_MIN As Short = 8
    Private Const MTR_IDX_Q_MAX As Short = 9
    Private Const MTR_IDX_Q_US As Short = 10
    Private Const MTR_IDX_FACTOR As Short = 11
    Private Const MTR_IDX_FACTOR_US As Short = 12
    Private Const MTR_IDX_DP_RATED As Short = 13
    Private Const MTR_IDX_DP_FRIC As Short = 14
    Private Const MTR_IDX_DP_MAX As Short = 15
    Private Const MTR_IDX_DP_US As Short = 16
    Private Const MTR_IDX_P_RATED As Short = 17
    Private Const MTR_IDX_P_MAX As Short = 18
    Private Const MTR_IDX_P_US As Short = 19
    Private Const MTR_IDX_T_RATED As Short = 20
    Private Const MTR_IDX_T_US As Short = 21
    Private Const MTR_IDX_SG As Short = 22
    Private Const MTR_IDX_ZF As Short = 23
    Private Const MTR_IDX_PATM As Short = 24
    Private Const MTR_IDX_PB As Short = 25
    Private Const MTR_IDX_PB_US As Short = 26
    Private Const MTR_IDX_TB As Short = 27
    Private Const MTR_IDX_TB_US As Short = 28
    Private Const MTR_IDX_DESC As Short = 29
    Private Const MTR_IDX_REF As Short = 30
    Private Const MTR_IDX_SPEC As Short = 31
    Private Const MTR_IDX_WWW As Short = 32
    Private Const MTR_IDX_VEL_MAX As Short = 33
    Private Const MTR_IDX_VEL_US As Short = 34
    Private Const MTR_IDX_ID As Short = 35
    Private Const MTR_IDX_ID_US As Short = 36
    ''' <summary>
    ''' Anode column positions run consecutively from 0 to 20, 21 in all, using their own numbering
    ''' separate from the meter constants. For example, ANO_IDX_TYPE is 2 while MTR_IDX_TYPE is 5,
    ''' so the two sets must not be mixed when indexing.
    ''' </summary>
    Private Const ANO_IDX_RNO As Short = 0
    Private Const ANO_IDX_DISPLAY As Short = 1
    Private Const ANO_IDX_TYPE As Short = 2
    Private Const ANO_IDX_MAKE As Short = 3
    Private Const ANO_IDX_MTRL As Short = 4
    Private Const ANO_IDX_WT As Short = 5
    Private Const ANO_IDX_WTUS As Short = 6
    Private Const ANO_IDX_D As Short = 7
    Private Const ANO_IDX_DUS As Short = 8
    Private Const ANO_IDX_L As Short = 9
    Private Const ANO_IDX_LUS As Short = 10
    Private Const ANO_IDX_I As Short = 11
    Private Const ANO_IDX_EFF As Short = 12
    Private Const ANO_IDX_IUS As Short = 13
    Private Const ANO_IDX_PKG As Short = 14
    Private Const ANO_IDX_VDP As Short = 15
    Private Const ANO_IDX_DESC As Short = 16
    Private Const ANO_IDX_REF As Short = 17
    Private Const ANO_IDX_SPEC As Short = 18
    Private Const ANO_IDX_RATE As Short = 19
    Private Const ANO_IDX_RTUS As Short = 20
    Private Const FORM_NO As Short = 40

    ''' <summary>
    ''' The attribute makes the debugger step over the constructor as non-user code. New does
    ''' nothing but call InitializeComponent.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Public Sub New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Follows the standard dispose pattern, in which Disposing is True for an explicit Dispose
    ''' call and False from the finalizer.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal Disposing As Boolean)
        ' Managed components are released only on an explicit Dispose. During finalization they
        ' may already have been collected, so they are not touched.
        If Disposing Then
            ' Guards against a form whose components container was never created.
            If Not components Is Nothing Then
                components.Dispose()
            End If
        End If
        ' Runs on both paths, so the base Form always frees its own resources whatever Disposing
        ' is.
        MyBase.Dispose(Disposing)
    End Sub
End Class
