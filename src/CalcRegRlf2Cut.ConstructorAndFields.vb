Partial Friend Class CalcRegRlf2Cut
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Calls InitializeComponent before MdiParent is set, so every control field exists before the
    ''' form joins its parent window. LantaNia is then shown, so that window is on screen once this
    ''' child form appears.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        MyBase.New()
        InitializeComponent()
        ' Assigning MdiParent makes this form a child window inside LantaNia. Windows Forms throws
        ' an ArgumentException here if LantaNia is not an MDI container.
        MdiParent = LantaNia
        LantaNia.Show()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
   Protected Overrides Sub Dispose(ByVal Disposing As Boolean)
        ' Disposing is True only on an explicit Dispose call, not during finalization. Managed
        ' members such as the components container are released only in that case.
        If Disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        ' Runs on both paths, so the base form always releases its own controls and window handle.
        MyBase.Dispose(Disposing)
    End Sub

    ''' <summary>
    ''' Because these fields are declared WithEvents, handlers that name them in a Handles clause
    ''' move with the field if it is ever reassigned.
    ''' </summary>
    Public WithEvents CMD_HELP As System.Windows.Forms.Button
    Public WithEvents TMR_1 As System.Windows.Forms.Timer
    Public WithEvents TMR_0 As System.Windows.Forms.Timer
    Public WithEvents CMD_CANCEL As System.Windows.Forms.Button
    Public WithEvents CMD_CLEAR As System.Windows.Forms.Button
    Public WithEvents CMD_PRINT As System.Windows.Forms.Button
    Public WithEvents CMD_NOTE As System.Windows.Forms.Button
    Public WithEvents CMD_CLOSE As System.Windows.Forms.Button
    Public WithEvents CMD_SAVE As System.Windows.Forms.Button
    Public WithEvents CMD_CALC As System.Windows.Forms.Button
    Public WithEvents CMD_BASE As System.Windows.Forms.Button
    Public WithEvents CMD_OPEN As System.Windows.Forms.Button
    Public WithEvents IMG_RLF2_OPEN As System.Windows.Forms.PictureBox
    Public WithEvents IMG_RLF1_OPEN As System.Windows.Forms.PictureBox
    Public WithEvents IMG_REG2_FAIL As System.Windows.Forms.PictureBox
    Public WithEvents IMG_REG1_FAIL As System.Windows.Forms.PictureBox
    Public WithEvents LBL_SCH_OUT As System.Windows.Forms.Label
    Public WithEvents LBL_SCH_INT1 As System.Windows.Forms.Label
    Public WithEvents LBL_SCH_INT2 As System.Windows.Forms.Label
    Public WithEvents LBL_SCH_SUP1 As System.Windows.Forms.Label
    Public WithEvents LBL_SCH_REG1 As System.Windows.Forms.Label
    Public WithEvents IMG_REG1_NORM As System.Windows.Forms.PictureBox
    Public WithEvents IMG_RLF1_NORM As System.Windows.Forms.PictureBox
    Public WithEvents LBL_SCH_RLF1 As System.Windows.Forms.Label
    Public WithEvents LBL_SCH_STK1 As System.Windows.Forms.Label
    Public WithEvents LBL_SCH_STK2 As System.Windows.Forms.Label
    Public WithEvents LBL_SCH_RLF2 As System.Windows.Forms.Label
    Public WithEvents IMG_RLF2_NORM As System.Windows.Forms.PictureBox
    Public WithEvents IMG_REG2_NORM As System.Windows.Forms.PictureBox
    Public WithEvents LBL_SCH_REG2 As System.Windows.Forms.Label
    Public WithEvents LBL_SCH_SUP2 As System.Windows.Forms.Label
    Public WithEvents IMG_REG1_GRAY As System.Windows.Forms.PictureBox
    Public WithEvents IMG_REG2_GRAY As System.Windows.Forms.PictureBox
    Public WithEvents IMG_RLF1_GRAY As System.Windows.Forms.PictureBox
    Public WithEvents IMG_RLF2_GRAY As System.Windows.Forms.PictureBox
    Public WithEvents FRM_SCHE As System.Windows.Forms.GroupBox
    Public WithEvents DAT_PREV_REV As System.Windows.Forms.TextBox
    Public WithEvents CMD_BACK_GEN As System.Windows.Forms.Button
    Public WithEvents CMD_NEXT_GEN As System.Windows.Forms.Button
    Public WithEvents LST_MODE As System.Windows.Forms.ComboBox
    Public WithEvents DAT_STA_ID As System.Windows.Forms.TextBox
    Public WithEvents DAT_DIST_ID As System.Windows.Forms.TextBox
    Public WithEvents DAT_LEGAL As System.Windows.Forms.TextBox
    Public WithEvents DAT_STA_DESC As System.Windows.Forms.TextBox

    ''' <summary>
    ''' The VB bound 2 is an upper index, so this array holds three Short counters, indices 0 to 1
    ''' to 2, each starting at 0.
    ''' </summary>
    Dim TMR_CNT(2) As Short
    ''' <summary>
    ''' Starts as an empty string rather than Nothing, so string comparisons and length checks work
    ''' before any assignment.
    ''' </summary>
    Dim prp_file As String = ""

    Dim verbose As Short = 1

    ''' <summary>
    ''' Int16 is the same type as Short.
    ''' </summary>
    Dim ignored As Int16 = 0
    ''' <summary>
    ''' Long in Visual Basic .NET is a 64-bit integer.
    ''' </summary>
    Dim err_no As Long = 0

End Class
