Option Strict Off
Option Explicit On

Imports System.Drawing.Drawing2D
Imports System.Drawing.Printing
Imports VB = Microsoft.VisualBasic
''' <summary>
''' Form that loads one calculation log into shared arrays and redraws the selected tab's plot into
''' a bitmap whenever the tab changes or the form is resized. Draw_Profile serves both the on-screen
''' bitmap and the printed page, so screen and printout always read the same field state.
''' </summary>
Friend Class View_Profile
  Inherits System.Windows.Forms.Form

  ''' <summary>
  ''' Default position used by the reset-size button, set on load to three menu heights from the
  ''' parent's corner.
  ''' </summary>
  Dim DFLT_LEFT As Integer
  Dim DFLT_TOP As Integer

  ''' <summary>
  ''' Number formats for the time, pressure, flow and velocity labels; the unit text read from the
  ''' log is appended after each formatted value.
  ''' </summary>
  Const FRMT_X As String = "0.0"
  Const FRMT_P As String = "0.00"
  Const FRMT_Q As String = "0"
  Const FRMT_V As String = "0"
  Const FRMT_VEL As String = "0"

  ''' <summary>
  ''' Tab index of the combination tab, which overlays every series on one graph; tabs 1 to 4 each
  ''' show a single series.
  ''' </summary>
  Const COMBO_IDX As Short = 0
  Const TAB_CNT As Short = 5

  Dim NO_SIZE As Short
  Dim COMBO_TXT As Short

  Dim TXT_BASE As Integer

  Dim TXT_QUS As String
  Dim TXT_TUS As String
  Dim TXT_ZUS As String
  Dim TXT_LUS As String

  Dim TXT_LU As Single

  Dim CMD_IDX As Short
  Dim OOPS_IDX As Integer
  Dim OOPS_REC As Integer

  Dim X_B(6) As Single
  Dim Y_B(6) As Single

  Dim REC_CNT As Integer
  Dim REC_MAX As Integer
  Dim X_MIN As Single
  Dim X_MAX As Single
  ''' <summary>
  ''' Series arrays filled by the readers, 1-based with slot 0 unused. X holds time and is the
  ''' horizontal coordinate for every series drawn by Draw_Graph; P2 is filled only by the vent
  ''' reader.
  ''' </summary>
  Dim X() As Single
  Dim P() As Single
  Dim P2() As Single
  Dim Q() As Single
  Dim V() As Single
  Dim VEL() As Single
  Dim TXT_VUS As String = ""
  Dim VEL_HI As Single
  Dim VEL_LO As Single
  Dim VEL_OK As Short
  Dim TXT_VELUS As String = ""
  ''' <summary>
  ''' Each TXT_*U single is the reciprocal of Calc_Fact's factor for the matching unit text. Stored
  ''' values are multiplied by it only when formatted for labels, never when plotted.
  ''' </summary>
  Dim TXT_VELU As Single
  Dim TXT_PUS As String = ""
  Dim TXT_XUS As String = ""
  Dim TXT_XU As Single
  Dim TXT_VU As Single
  Dim TXT_QU As Single
  Dim TXT_PU As Single
  ''' <summary>
  ''' Each _HI/_LO pair is the value range that Draw_Graph stretches over the full plot height and
  ''' that Draw_Text prints as top, middle and bottom labels.
  ''' </summary>
  Dim P_HI As Single
  Dim P_LO As Single
  Dim P2_HI As Single
  Dim P2_LO As Single
  Dim V_HI As Single
  Dim V_LO As Single
  Dim Q_HI As Single
  Dim Q_LO As Single
  Dim Q_OK As Short

  Const TXT_SCALE As Double = 2.1   'CONVERT NET SCREEN POINTS TO CONTROL TEXT POINTS
  ''' <summary>
  ''' Number passed to Place_Form and Save_Form to identify this form.
  ''' </summary>
  Const FORM_NO As Short = 95

  <System.Diagnostics.DebuggerNonUserCode()>
  Public Sub New()
    MyBase.New()
    InitializeComponent()
    ' Makes the form an MDI child of LantaNia and shows that parent.
    Me.MdiParent = LantaNia
    LantaNia.Show()
  End Sub

  Private Sub CMD_CLOSE_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_CLOSE.Click
    ' Closing with the button marks the session as cancelled for code that tests APP_CANCEL.
    APP_CANCEL = -1     '0=OK, -1=CANCEL
    Me.Close()
    Application.DoEvents()
  End Sub

  Private Sub ViewProfile_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
    'This method loads local variables and sets the form appearance on the screen.

    NO_SIZE = -1

    ' Starts each showing in the OK state.
    APP_CANCEL = 0      '0=OK, -1=CANCEL

    DFLT_LEFT = WIN_MENU * 3
    DFLT_TOP = WIN_MENU * 3

    CMD_IDX = COMBO_IDX

    OOPS_IDX = 0
    OOPS_REC = 0

    NO_SIZE = 0

    ' 60 reads the fill log and 69 the vent log; any other value leaves the arrays empty and X_MAX
    ' zero, which keeps the resize handler from drawing.
    Select Case PROFILE_TYPE
      Case 60
        Call Read_PipeFill()
      Case 69
        Call Read_PipeVent()
    End Select

    ' Data is read before the form is placed, so any resize raised while placing it already has
    ' ranges to draw with.
    Call Place_Form(Me, FORM_NO, 0.5, 0.5, 1, 1)
    Me.BringToFront()
    ' The default tab is selected from the start, so SelectedIndexChanged never fires for it;
    ' calling the handler directly draws the first plot.
    Call TB_SelectedIndexChanged(TB, New System.EventArgs())

  End Sub

  Private Sub ViewProfile_FormClosed(ByVal eventSender As Object, ByVal eventArgs As FormClosedEventArgs) Handles Me.FormClosed
    ' The selected tab index is saved along with the form's placement.
    Call Save_Form(Me, FORM_NO, CShort(TB.SelectedIndex), 1)
  End Sub

  ''' <summary>
  ''' Shared by screen and printer: the same routine draws into the tab's bitmap and onto the print
  ''' page, using whatever transform and clip the caller set up.
  ''' </summary>
  Public Sub Draw_Profile(ByVal GRAPH As Graphics, ByVal FONT As Font)
    Select Case PROFILE_TYPE
      Case 60
        Call Draw_PipeFill(GRAPH, FONT)

      Case 69
        Call Draw_PipeVent(GRAPH, FONT)
    End Select
  End Sub

  ''' <summary>
  ''' Gives pixels per data unit along each axis. For example, W 400 over a span from -2 to 210
  ''' gives SX = 400 / 212 ≈ 1.89. SY turns negative when BOTTOM_Y exceeds TOP_Y, which flips the
  ''' vertical axis.
  ''' </summary>
  Public Sub Set_Scale(ByRef SX As Single,
                       ByRef SY As Single,
                       ByVal H As Single,
                       ByVal W As Single,
                       ByVal LEFT_X As Single,
                       ByVal RIGHT_X As Single,
                       ByVal TOP_Y As Single,
                       ByVal BOTTOM_Y As Single)

    'CALCULATE THE HORIZONTAL AND VERTICAL SCALE FACTORS.
    SX = W / (RIGHT_X - LEFT_X)
    SY = H / (BOTTOM_Y - TOP_Y)

  End Sub

  Public Sub Read_PipeFill()
    'This function reads the FillTime log file.

    Dim I As Integer

    Dim REC_IDX As Short
    Dim UNKNOWN As Short
    Dim EXT_ZONE As Short
    Dim TXT_US As String

    Dim DUMMY_F As Single
    Dim DUMMY_D As Double

    Dim F_NO As Short

    UNKNOWN = 1

    REC_IDX = 1
    Q_OK = 1
    EXT_ZONE = 0
    VEL_OK = 1

    Me.Text = "Pipe Fill Time - Calculation Results Plot..."
    ' Clearing all tab titles first leaves Tab 4 blank for a fill calculation, which has no outlet
    ' pressure series.
    Call Clear_Tabs()

    TB_1.Text = "Pressure"
    TB_2.Text = "Fill Rate"
    TB_3.Text = "Fill Velocity"

    ' The fill log starts at a capacity of 10000 records; like the vent reader, this reader grows
    ' the arrays as needed.
    REC_MAX = 10000
    COMBO_TXT = 0

    ReDim X(REC_MAX)
    ReDim P(REC_MAX)
    ReDim Q(REC_MAX)
    ReDim V(REC_MAX)
    ReDim VEL(REC_MAX)

    F_NO = FreeFile()

    FileOpen(F_NO, INI_PATH & "calcpipefill.log", OpenMode.Input, , OpenShare.Default)

    REC_CNT = 0
    ' Each record holds time, pressure, flow, volume and velocity. A time of -99 marks the end of
    ' the records, and EOF ends short files early; REC_CNT counts only records whose time was not
    ' the sentinel.
    For I = 1 To Integer.MaxValue
      If EOF(F_NO) Then
        Exit For
        'Small files will give EOF
      End If
      Input(F_NO, DUMMY_D)
      If DUMMY_D = -99 Then Exit For
      REC_CNT = I
      If I > REC_MAX Then
        REC_MAX = I + REC_MAX
        ReDim Preserve X(REC_MAX)
        ReDim Preserve P(REC_MAX)
        ReDim Preserve Q(REC_MAX)
        ReDim Preserve V(REC_MAX)
        ReDim Preserve VEL(REC_MAX)
      End If
      X(I) = CSng(DUMMY_D)
      Input(F_NO, P(I))
      Input(F_NO, Q(I))
      Input(F_NO, V(I))
      Input(F_NO, VEL(I))
    Next I

    ' After the sentinel come one number, which is discarded, and then the five unit strings, in
    ' the same order as the record fields.
    Input(F_NO, DUMMY_F)
    Input(F_NO, TXT_XUS)
    Input(F_NO, TXT_PUS)
    Input(F_NO, TXT_QUS)
    Input(F_NO, TXT_VUS)
    Input(F_NO, TXT_VELUS)

    FileClose(F_NO)

    ' Each unit factor is inverted so that labels can multiply by it; a factor of 0.5 yields 2.
    TXT_XU = 1 / Calc_Fact("TIMESUS", TXT_XUS, 0)
    TXT_PU = 1 / Calc_Fact("PUS", TXT_PUS, 0)
    TXT_QU = 1 / Calc_Fact("QUS", TXT_QUS, 0)
    TXT_VU = 1 / Calc_Fact("VOLUS", TXT_VUS, 0)
    TXT_VELU = 1 / Calc_Fact("VELUS", TXT_VELUS, 0)

    ' The time range comes from the first and last records, so the log's times are taken to be in
    ' ascending order.
    X_MIN = X(1)
    X_MAX = X(REC_CNT)

    ' The fill pressure range is taken from the endpoints rather than scanned: the first record is
    ' the low and the last is the high, so the pressure curve starts at the bottom of the plot and
    ' ends at the top.
    P_LO = P(1)
    P_HI = P(REC_CNT)

    ' Flow and velocity ranges are scanned. The high starts at 0 and the low at 10^8, so a series
    ' whose values are all negative keeps a high of 0.
    Q_HI = 0
    Q_LO = 10 ^ 8

    VEL_HI = 0
    VEL_LO = 10 ^ 8

    For I = 1 To REC_CNT
      If Q(I) > Q_HI Then Q_HI = Q(I)
      If Q(I) < Q_LO Then Q_LO = Q(I)
      If VEL(I) > VEL_HI Then VEL_HI = VEL(I)
      If VEL(I) < VEL_LO Then VEL_LO = VEL(I)
    Next

    ' The volume range is also taken from the first and last records.
    V_LO = V(1)
    V_HI = V(REC_CNT)

  End Sub

  ''' <summary>
  ''' Blanks the titles of tabs 1 to 4 and wipes what each picture box is showing; the combination
  ''' tab at index 0 keeps its title.
  ''' </summary>
  Public Sub Clear_Tabs()

    Dim TAB_IDX As Short

    For TAB_IDX = 1 To TB.TabPages.Count - 1
      TB.TabPages(TAB_IDX).Text = ""
      TB.TabPages(TAB_IDX).Show()
    Next TAB_IDX

    Using G As Graphics = PICT_0.CreateGraphics
      G.Clear(PICT_0.BackColor)
    End Using
    Using G As Graphics = PICT_1.CreateGraphics
      G.Clear(PICT_1.BackColor)
    End Using
    Using G As Graphics = PICT_2.CreateGraphics
      G.Clear(PICT_2.BackColor)
    End Using
    Using G As Graphics = PICT_3.CreateGraphics
      G.Clear(PICT_3.BackColor)
    End Using
    Using G As Graphics = PICT_4.CreateGraphics
      G.Clear(PICT_4.BackColor)
    End Using

  End Sub

  Public Sub Read_PipeVent()
    'This function reads the VentTime log file.

    Dim I As Integer

    Dim REC_IDX As Short
    Dim UNKNOWN As Short
    Dim EXT_ZONE As Short
    Dim TXT_US As String

    Dim DUMMY_F As Single
    Dim DUMMY_D As Double

    Dim F_NO As Short

    UNKNOWN = 1

    REC_IDX = 1
    Q_OK = 1
    EXT_ZONE = 0
    VEL_OK = 1

    Me.Text = "Pipe Vent Time - Calculation Results Plot..."
    Call Clear_Tabs()

    TB_1.Text = "Pipe Pressure"
    TB_2.Text = "Vent Rate"
    TB_3.Text = "Vent Velocity"
    TB_4.Text = "Outlet Pressure"

    ' The vent reader starts at 10000 records but grows the arrays as needed.
    REC_MAX = 10000
    COMBO_TXT = 0

    ReDim X(REC_MAX)
    ReDim P(REC_MAX)
    ReDim Q(REC_MAX)
    ReDim V(REC_MAX)
    ReDim VEL(REC_MAX)
    ReDim P2(REC_MAX)

    F_NO = FreeFile()

    FileOpen(F_NO, INI_PATH & "calcpipevent.log", OpenMode.Input, , OpenShare.Default)

    REC_CNT = 0
    ' Reads until EOF or the -99 time sentinel; each vent record has a sixth field, the outlet
    ' pressure, stored in P2.
    While Not EOF(F_NO)
      Input(F_NO, DUMMY_D)
      If DUMMY_D = -99 Then Exit While
      REC_CNT = REC_CNT + 1
      ' When the count passes capacity, the new capacity is the current count plus the old
      ' capacity, and existing values are kept. At record 10001 the capacity becomes 20001, so
      ' growth is roughly doubling.
      If REC_CNT > REC_MAX Then
        REC_MAX = REC_CNT + REC_MAX
        ReDim Preserve X(REC_MAX)
        ReDim Preserve P(REC_MAX)
        ReDim Preserve Q(REC_MAX)
        ReDim Preserve V(REC_MAX)
        ReDim Preserve VEL(REC_MAX)
        ReDim Preserve P2(REC_MAX)
      End If

      X(REC_CNT) = CSng(DUMMY_D)
      Input(F_NO, P(REC_CNT))
      Input(F_NO, Q(REC_CNT))
      Input(F_NO, V(REC_CNT))
      Input(F_NO, VEL(REC_CNT))
      Input(F_NO, P2(REC_CNT))

    End While

    ' The trailer has the same layout as in the fill log; there is no separate unit for outlet
    ' pressure.
    Input(F_NO, DUMMY_F)
    Input(F_NO, TXT_XUS)
    Input(F_NO, TXT_PUS)
    Input(F_NO, TXT_QUS)
    Input(F_NO, TXT_VUS)
    Input(F_NO, TXT_VELUS)

    FileClose(F_NO)

    TXT_XU = 1 / Calc_Fact("TIMESUS", TXT_XUS, 0)
    TXT_PU = 1 / Calc_Fact("PUS", TXT_PUS, 0)
    TXT_QU = 1 / Calc_Fact("QUS", TXT_QUS, 0)
    TXT_VU = 1 / Calc_Fact("VOLUS", TXT_VUS, 0)
    TXT_VELU = 1 / Calc_Fact("VELUS", TXT_VELUS, 0)

    X_MIN = X(1)
    X_MAX = X(REC_CNT)

    ' For venting, the pressure range is the reverse of the fill case: the first record is the
    ' high and the last is the low, so the curve starts at the top and falls.
    P_HI = P(1)
    P_LO = P(REC_CNT)

    Q_HI = 0
    Q_LO = 10 ^ 8

    VEL_HI = 0
    VEL_LO = 10 ^ 8

    For I = 1 To REC_CNT
      If Q(I) > Q_HI Then Q_HI = Q(I)
      If Q(I) < Q_LO Then Q_LO = Q(I)
      If VEL(I) > VEL_HI Then VEL_HI = VEL(I)
      If VEL(I) < VEL_LO Then VEL_LO = VEL(I)
    Next

    V_LO = V(1)
    V_HI = V(REC_CNT)

    ' Outlet pressure uses the same endpoint rule, and its labels reuse the pipe pressure unit and
    ' factor.
    P2_HI = P2(1)
    P2_LO = P2(REC_CNT)

  End Sub

  Private Sub PICT_MouseUp(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs)
    Dim Button As Short = eventArgs.Button \ &H100000
    Dim Shift As Short = System.Windows.Forms.Control.ModifierKeys \ &H10000
    Dim X As Single = eventArgs.X
    Dim Y As Single = eventArgs.Y

    If UCase(SER_NUM) = "DEVELOPMENT" Then
    Else
    End If

  End Sub

  ''' <summary>
  ''' Fits the tab control and all five picture boxes to the form size, keeps the close button at
  ''' the bottom, then redraws the selected tab at the new size.
  ''' </summary>
  Private Sub View_Profile_Resize(sender As Object, e As EventArgs) Handles MyBase.Resize
    Dim GRAPH_WIDTH As Integer
    Dim GRAPH_HEIGHT As Integer

    If Me.WindowState = FormWindowState.Minimized Then

    Else
      ' Tab height is the form height less the tab's top offset, the menu height, both vertical
      ' borders, the close button and 37 pixels of spacing. Pages are 26 pixels shorter than the
      ' tab control, and pictures a further 16.
      TB.Height = Me.Height - (TB.Top + WIN_MENU + WIN_BWIDTH_Y * 2 + CMD_CLOSE.Height + 37)

      TB_COMBO.Height = TB.Height - 26
      TB_1.Height = TB.Height - 26
      TB_2.Height = TB.Height - 26
      TB_3.Height = TB.Height - 26
      TB_4.Height = TB.Height - 26

      GRAPH_HEIGHT = TB_COMBO.Height - 16

      PICT_0.Height = GRAPH_HEIGHT
      PICT_1.Height = GRAPH_HEIGHT
      PICT_2.Height = GRAPH_HEIGHT
      PICT_3.Height = GRAPH_HEIGHT
      PICT_4.Height = GRAPH_HEIGHT

      CMD_CLOSE.Top = Me.Height - 82
      ' Width leaves the tab's left offset plus the border on both sides and 4 more pixels. Pages
      ' are 8 pixels narrower than the tab control, and pictures 16 narrower than the page.
      TB.Width = Me.Width - (TB.Left + WIN_BWIDTH_X + WIN_3D_X) * 2 - 4

      TB_COMBO.Width = TB.Width - 8
      TB_1.Width = TB.Width - 8
      TB_2.Width = TB.Width - 8
      TB_3.Width = TB.Width - 8
      TB_4.Width = TB.Width - 8

      GRAPH_WIDTH = TB_COMBO.Width - 16

      PICT_0.Width = GRAPH_WIDTH
      PICT_1.Width = GRAPH_WIDTH
      PICT_2.Width = GRAPH_WIDTH
      PICT_3.Width = GRAPH_WIDTH
      PICT_4.Width = GRAPH_WIDTH

      CMD_CLOSE.Width = TB.Width

      NO_SIZE = 0

      ' X_MAX stays zero until a log is read, so resizes raised during form construction draw
      ' nothing.
      If X_MAX > 0 Then
        Call TB_SelectedIndexChanged(TB, New System.EventArgs())
      End If

    End If

  End Sub

  ''' <summary>
  ''' Draws the axes, quarter gridlines, the fill series for the selected tab and their labels.
  ''' Lines are drawn in data units; text is then drawn in pixels measured from the data origin.
  ''' </summary>
  Public Sub Draw_PipeFill(ByVal GRAPH As Graphics, ByVal FONT As Font)
    'This routine plots a pressure, fill rate and velocity profile on a PictureBox.

    Dim TEMP As String = ""
    Dim TMP_US As String = ""
    Dim DATA_END As Single     'MAKE THIS MULTIPLE HUNDRED FOR LARGE PRESSURES
    Dim SIZE_X As Single
    Dim SIZE_Y As Single
    Dim PLOT_X As Single
    Dim LEFT_X As Single
    Dim RIGHT_X As Single
    Dim TOP_Y As Single
    Dim BOTTOM_Y As Single
    Dim PEN As Pen
    Dim FONT_HGT As Single
    Dim FONT_WID As Single
    Dim MAX_WID As Single
    Dim MAX_TEXT As String
    Dim I As Short
    Dim Y_DIV As Single
    Dim X_DIV As Single

    Dim Y_MAX As Single
    Dim EXPND As Single
    Dim Y2_HGT As Single
    Dim Y1_HGT As Single
    Dim X2_HGT As Single
    Dim X1_HGT As Single
    Dim X_COEF As Single

    ' Draw_Graph normalises every series to 0..DATA_END, so the vertical data range is always 0 to
    ' 100 whatever the units.
    DATA_END = 100

    FONT_HGT = GRAPH.MeasureString("abcABC", FONT).Height

    ' The widest of the top value labels and tab titles sets the left margin EXPND, so
    ' right-aligned vertical labels fit to the left of the axis.
    TEMP = Format(Q_HI * TXT_QU, FRMT_Q) & " " & TXT_QUS
    FONT_WID = GRAPH.MeasureString(TEMP, FONT).Width
    MAX_TEXT = TEMP
    MAX_WID = FONT_WID

    TEMP = Format(P_HI * TXT_PU, FRMT_P) & " " & TXT_PUS
    FONT_WID = GRAPH.MeasureString(TEMP, FONT).Width
    If FONT_WID > MAX_WID Then
      MAX_TEXT = TEMP
      MAX_WID = FONT_WID
    End If

    TEMP = Format(VEL_HI * TXT_VELU, FRMT_VEL) & " " & TXT_VELUS
    FONT_WID = GRAPH.MeasureString(TEMP, FONT).Width
    If FONT_WID > MAX_WID Then
      MAX_TEXT = TEMP
      MAX_WID = FONT_WID
    End If

    For I = 1 To TB.TabPages.Count - 1
      TEMP = TB.TabPages(I).Text
      FONT_WID = GRAPH.MeasureString(TEMP, FONT).Width
      If FONT_WID > MAX_WID Then
        MAX_TEXT = TEMP
        MAX_WID = FONT_WID
      End If
    Next I

    SIZE_Y = GRAPH.VisibleClipBounds.Height
    SIZE_X = GRAPH.VisibleClipBounds.Width

    ' The data window extends 1% left of zero and 5% past X_MAX horizontally, and 5% beyond 0..100
    ' vertically.
    LEFT_X = -X_MAX * 0.01
    RIGHT_X = X_MAX * 1.05
    BOTTOM_Y = DATA_END * 1.05
    TOP_Y = -DATA_END * 0.05

    PLOT_X = 0

    EXPND = MAX_WID

    ' Example: a 400 by 300 pixel surface with EXPND 80, FONT_HGT 14 and X_MAX 200 gives X_DIV =
    ' 320 / 212 ≈ 1.51 and Y_DIV = 272 / -110 ≈ -2.47. The negative Y_DIV puts larger values
    ' higher, and two font heights are kept free for the time labels.
    X_DIV = (SIZE_X - EXPND) / (RIGHT_X - LEFT_X)
    Y_DIV = (SIZE_Y - 2 * FONT_HGT) / (TOP_Y - BOTTOM_Y)
    GRAPH.ScaleTransform(X_DIV, Y_DIV)
    ' The translation is prepended, so points are shifted before they are scaled. Time 0 lands at
    ' 2 × 1.51 + 80 ≈ 83 pixels and time 200 at about 385; value 100 lands (100 − 105) × −2.47 ≈
    ' 12 pixels down, and value 0 at about 260.
    GRAPH.TranslateTransform(-LEFT_X + EXPND / X_DIV, -BOTTOM_Y)

    ' A width-0 pen draws one-pixel lines regardless of the transform. Scaling the pen by the
    ' inverse factors makes the later width of 3 measure in pixels instead of data units.
    PEN = New Pen(Brushes.Black, 0)
    PEN.ScaleTransform(1 / X_DIV, 1 / Y_DIV)

    ' Frame of the plot area, followed by three vertical gridlines at quarters of X_MAX.
    GRAPH.DrawLine(PEN, 0, 0, X_MAX, 0)
    GRAPH.DrawLine(PEN, 0, 0, 0, DATA_END)
    GRAPH.DrawLine(PEN, 0, DATA_END, X_MAX, DATA_END)
    GRAPH.DrawLine(PEN, X_MAX, 0, X_MAX, DATA_END)

    X_COEF = X_MAX / 4
    PLOT_X = X_COEF
    GRAPH.DrawLine(PEN, PLOT_X, 0, PLOT_X, DATA_END)
    PLOT_X = X_COEF * 2
    GRAPH.DrawLine(PEN, PLOT_X, 0, PLOT_X, DATA_END)
    PLOT_X = X_COEF * 3
    GRAPH.DrawLine(PEN, PLOT_X, 0, PLOT_X, DATA_END)

    ' The combination tab overlays pressure in red, flow in green and velocity in blue; each other
    ' tab draws one series in the matching colour. For a fill, Tab 4 gets no series.
    Select Case TB.SelectedIndex
      Case COMBO_IDX
        PEN.Color = Color.Red
        PEN.Width = 3
        Call Draw_Graph(GRAPH, PEN, P, P_HI, P_LO, DATA_END)

        PEN.Color = Color.Green
        PEN.Width = 3
        Call Draw_Graph(GRAPH, PEN, Q, Q_HI, Q_LO, DATA_END)

        PEN.Color = Color.Blue
        PEN.Width = 3
        Call Draw_Graph(GRAPH, PEN, VEL, VEL_HI, VEL_LO, DATA_END)

      Case 1
        PEN.Color = Color.Red
        PEN.Width = 3
        Call Draw_Graph(GRAPH, PEN, P, P_HI, P_LO, DATA_END)

      Case 2
        PEN.Color = Color.Green
        PEN.Width = 3
        Call Draw_Graph(GRAPH, PEN, Q, Q_HI, Q_LO, DATA_END)

      Case 3
        PEN.Color = Color.Blue
        PEN.Width = 3
        Call Draw_Graph(GRAPH, PEN, VEL, VEL_HI, VEL_LO, DATA_END)

    End Select

    ' Undoing only the scale leaves the translation multiplied through. From here on, coordinates
    ' are pixels with (0,0) at the data origin, x to the right and y downward, so text at y 0 sits
    ' just under the time axis.
    GRAPH.ScaleTransform(1 / X_DIV, 1 / Y_DIV)

    ' Time labels are right-aligned to each gridline, except the start label, which is
    ' left-aligned at the origin; the unit text is centred one line lower.
    TEMP = Format(X_MAX * TXT_XU, FRMT_X)
    GRAPH.DrawString(TEMP, FONT, Brushes.Black, X_MAX * X_DIV - GRAPH.MeasureString(TEMP, FONT).Width, 0)

    TEMP = Format(X_COEF * 3 * TXT_XU, FRMT_X)
    GRAPH.DrawString(TEMP, FONT, Brushes.Black, X_COEF * 3 * X_DIV - GRAPH.MeasureString(TEMP, FONT).Width, 0)

    TEMP = Format(X_COEF * 2 * TXT_XU, FRMT_X)
    GRAPH.DrawString(TEMP, FONT, Brushes.Black, X_COEF * 2 * X_DIV - GRAPH.MeasureString(TEMP, FONT).Width, 0)

    TEMP = Format(X_COEF * TXT_XU, FRMT_X)
    GRAPH.DrawString(TEMP, FONT, Brushes.Black, X_COEF * X_DIV - GRAPH.MeasureString(TEMP, FONT).Width, 0)

    TEMP = Format(X_MIN * TXT_XU, FRMT_X)
    GRAPH.DrawString(TEMP, FONT, Brushes.Black, 0, 0)

    TEMP = TXT_XUS
    GRAPH.DrawString(TEMP, FONT, Brushes.Black, X_MAX * 0.5 * X_DIV - GRAPH.MeasureString(TEMP, FONT).Width * 0.5, GRAPH.MeasureString(TEMP, FONT).Height)

    ' Y_MAX is the pixel offset of the top of the plot and is negative because Y_DIV is. Labels
    ' drawn at Y_MAX sit at the top frame line, and negative bottom offsets lift labels above the
    ' time axis.
    Y_MAX = DATA_END * Y_DIV

    Select Case TB.SelectedIndex
      Case COMBO_IDX
        ' In the combination view each series' labels are stacked one font height apart so they do
        ' not overlap. Top labels go at Y_MAX plus 0, 1 and 2 lines; middle labels sit around the
        ' centre; bottom labels sit 3, 2 and 1 lines above the axis.
        Y1_HGT = (Y_MAX * 0.5) - (FONT.Height * 1.5)
        Y2_HGT = 0 - FONT.Height * 3

        Call Draw_Text(GRAPH, Y_MAX, Y1_HGT, Y2_HGT, P_HI, P_LO, TXT_PUS, TXT_PU, FRMT_P, TB_1.Text, New SolidBrush(Color.Red), FONT)

        Y1_HGT = (Y_MAX * 0.5) - (FONT.Height * 0.5)
        Y2_HGT = 0 - FONT.Height * 2
        Call Draw_Text(GRAPH, Y_MAX + FONT.Height, Y1_HGT, Y2_HGT, Q_HI, Q_LO, TXT_QUS, TXT_QU, FRMT_Q, TB_2.Text, New SolidBrush(Color.Green), FONT)

        Y1_HGT = (Y_MAX * 0.5) + (FONT.Height * 0.5)
        Y2_HGT = 0 - FONT.Height

        Call Draw_Text(GRAPH, Y_MAX + FONT.Height * 2, Y1_HGT, Y2_HGT, VEL_HI, VEL_LO, TXT_VELUS, TXT_VELU, FRMT_VEL, TB_3.Text, New SolidBrush(Color.Blue), FONT)

      ' Single-series tabs draw black labels, and the middle label is a value instead of the
      ' series name.
      Case 1
        Y1_HGT = Y_MAX * 0.5 - FONT.Height * 0.5
        Y2_HGT = 0 - FONT.Height
        Call Draw_Text(GRAPH, Y_MAX, Y1_HGT, Y2_HGT, P_HI, P_LO, TXT_PUS, TXT_PU, FRMT_P, "", New SolidBrush(Color.Black), FONT)

      Case 2
        Y1_HGT = Y_MAX * 0.5 - FONT.Height * 0.5
        Y2_HGT = 0 - FONT.Height
        Call Draw_Text(GRAPH, Y_MAX, Y1_HGT, Y2_HGT, Q_HI, Q_LO, TXT_QUS, TXT_QU, FRMT_Q, "", New SolidBrush(Color.Black), FONT)

      Case 3
        Y1_HGT = Y_MAX * 0.5 - FONT.Height * 0.5
        Y2_HGT = 0 - FONT.Height
        Call Draw_Text(GRAPH, Y_MAX, Y1_HGT, Y2_HGT, VEL_HI, VEL_LO, TXT_VELUS, TXT_VELU, FRMT_VEL, "", New SolidBrush(Color.Black), FONT)
    End Select

    PEN.Dispose()

  End Sub


  ''' <summary>
  ''' Fills the parent's area below two menu heights, less the parent's borders, then calls the
  ''' resize handler so that layout and plot are redone at the new size.
  ''' </summary>
  Private Sub IMG_MAX_Click(sender As Object, e As EventArgs) Handles IMG_MAX.Click
    NO_SIZE = -1
    Me.Left = 0
    Me.Top = WIN_MENU * 2
    Me.Width = LantaNia.Width - 2 * WIN_BWIDTH_X - 2 * WIN_3D_X
    Me.Height = LantaNia.Height - 2 * WIN_BWIDTH_Y - 2 * WIN_3D_Y - 2 * WIN_MENU
    NO_SIZE = 0
    Call View_Profile_Resize(Me, New EventArgs())
  End Sub

  ''' <summary>
  ''' Restores the default position and half the parent's size, then redoes layout and plot.
  ''' </summary>
  Private Sub IMG_MIN_Click(sender As Object, e As EventArgs) Handles IMG_MIN.Click
    NO_SIZE = -1
    Me.Top = DFLT_TOP
    Me.Left = DFLT_LEFT
    Me.Width = LantaNia.Width / 2
    Me.Height = LantaNia.Height / 2
    NO_SIZE = 0
    Call View_Profile_Resize(Me, New EventArgs())
  End Sub

  Private Sub IMG_PRINT_Click(sender As Object, e As EventArgs) Handles IMG_PRINT.Click
    ' The dialog reports cancellation through APP_CANCEL; only a zero value lets printing go
    ' ahead.
    Call SetPrint.ShowDialog()

    If APP_CANCEL <> 0 Then Exit Sub
    Call Print_Calc(Me)
  End Sub

  Private Sub IMG_COPY_Click(sender As Object, e As EventArgs) Handles IMG_COPY.Click
    Dim PICT_FILE As PictureBox

    ' The pages' TabIndex values 1 to 4 match their positions in the tab control, so comparing
    ' them with SelectedIndex picks the right picture box.
    Select Case TB.SelectedIndex
      Case COMBO_IDX
        PICT_FILE = PICT_0
      Case TB_1.TabIndex
        PICT_FILE = PICT_1
      Case TB_2.TabIndex
        PICT_FILE = PICT_2
      Case TB_3.TabIndex
        PICT_FILE = PICT_3
      Case TB_4.TabIndex
        PICT_FILE = PICT_4
      Case Else
        Exit Sub

    End Select

    Call Set_App_Wait(-1)

    ' Clipboard failures are caught here; execution continues to the wait reset and the user is
    ' told whether the copy succeeded.
    On Error Resume Next
    My.Computer.Clipboard.Clear()
    ' The image copied is the bitmap built by the tab handler, so it matches what is displayed.
    My.Computer.Clipboard.SetImage(PICT_FILE.Image)
    Dim COPY_ERR As Integer = Err.Number
    On Error GoTo 0

    Call Set_App_Wait(0)
    If COPY_ERR <> 0 Then
      MsgBox("Displayed Profile Could Not Be Saved To Clipboard.", vbExclamation, "LantaNia Message...")
      Exit Sub
    End If
    MsgBox("Displayed Profile Saved To Clipboard.", vbInformation, "LantaNia Message...")

  End Sub

  ''' <summary>
  ''' Draws the top, middle and bottom labels right-aligned to end at x 0, the left axis, in the
  ''' pixel coordinates left by the plot routines. B is declared Object and reaches DrawString
  ''' through late binding, which Option Strict Off allows.
  ''' </summary>
  Public Sub Draw_Text(ByVal GRAPH As Graphics, ByVal Y_HI As Single, ByVal Y_MID As Single, ByVal Y_LO As Single, ByVal VAL_HI As Single,
                       ByVal VAL_LO As Single, ByVal TXT_US As String, ByVal VAL_U As Single, ByVal FRM_STR As String,
                       ByVal TXT_MID As String, ByVal B As Object, ByVal FONT As Font)

    Dim TEMP As String = ""
    Dim TEXT_WID As Single

    TEMP = Format(VAL_HI * VAL_U, FRM_STR) & " " & TXT_US
    TEXT_WID = GRAPH.MeasureString(TEMP, FONT).Width
    GRAPH.DrawString(TEMP, FONT, B, -TEXT_WID, Y_HI)

    ' On single tabs the middle label is the value halfway between low and high: P_HI 60 and P_LO
    ' 10 with factor 1 and format 0.00 give "35.00" followed by the unit text. On the combination
    ' tab it is the series name.
    If TB.SelectedIndex <> COMBO_IDX Then
      TEMP = Format((VAL_HI + VAL_LO) * VAL_U * 0.5, FRM_STR) & " " & TXT_US
    Else
      TEMP = TXT_MID
    End If

    TEXT_WID = GRAPH.MeasureString(TEMP, FONT).Width
    GRAPH.DrawString(TEMP, FONT, B, -TEXT_WID, Y_MID)

    TEMP = Format(VAL_LO * VAL_U, FRM_STR) & " " & TXT_US
    TEXT_WID = GRAPH.MeasureString(TEMP, FONT).Width
    GRAPH.DrawString(TEMP, FONT, B, -TEXT_WID, Y_LO)

  End Sub

  ''' <summary>
  ''' Plots one series against the class-level time array X, rescaling each value so that Y_LO maps
  ''' to 0 and Y_HI to Y_MAX. With Y_LO 10, Y_HI 60 and Y_MAX 100, a value of 35 plots at 50. The
  ''' vent ranges make the first record the high, so a falling pressure still spans the full height.
  ''' </summary>
  Public Sub Draw_Graph(ByVal GRAPH As Graphics, ByVal PEN As Pen, ByRef Y() As Single, Y_HI As Single, Y_LO As Single, Y_MAX As Single)

    Dim I As Long
    Dim X_OLD As Single
    Dim Y_OLD As Single
    Dim X_NEW As Single
    Dim Y_NEW As Single
    Dim Y_SCALE As Single

    Y_SCALE = Y_MAX / (Y_HI - Y_LO)

    X_OLD = X(1)
    Y_OLD = (Y(1) - Y_LO) * Y_SCALE

    For I = 2 To REC_CNT
      X_NEW = X(I)
      Y_NEW = (Y(I) - Y_LO) * Y_SCALE
      GRAPH.DrawLine(PEN, X_OLD, Y_OLD, X_NEW, Y_NEW)
      X_OLD = X_NEW
      Y_OLD = Y_NEW
    Next I

  End Sub

  ''' <summary>
  ''' Same layout as the fill plot, with a fourth series, outlet pressure P2, drawn in orange on Tab
  ''' 4 and in the combination view.
  ''' </summary>
  Public Sub Draw_PipeVent(ByVal GRAPH As Graphics, ByVal FONT As Font)
    'This routine plots a pressure, vent rate, velocity and outlet pressure profile on a PictureBox.

    Dim TEMP As String = ""
    Dim TMP_US As String = ""
    Dim DATA_END As Single     'MAKE THIS MULTIPLE HUNDRED FOR LARGE PRESSURES
    Dim SIZE_X As Single
    Dim SIZE_Y As Single
    Dim PLOT_X As Single
    Dim LEFT_X As Single
    Dim RIGHT_X As Single
    Dim TOP_Y As Single
    Dim BOTTOM_Y As Single
    Dim PEN As Pen
    Dim FONT_HGT As Single
    Dim FONT_WID As Single
    Dim MAX_WID As Single
    Dim MAX_TEXT As String
    Dim I As Short
    Dim Y_DIV As Single
    Dim X_DIV As Single

    Dim Y_MAX As Single
    Dim EXPND As Single
    Dim Y2_HGT As Single
    Dim Y1_HGT As Single
    Dim X2_HGT As Single
    Dim X1_HGT As Single
    Dim X_COEF As Single

    DATA_END = 100

    FONT_HGT = GRAPH.MeasureString("abcABC", FONT).Height

    TEMP = Format(Q_HI * TXT_QU, "0") & " " & TXT_QUS
    FONT_WID = GRAPH.MeasureString(TEMP, FONT).Width
    MAX_TEXT = TEMP
    MAX_WID = FONT_WID

    TEMP = Format(P_HI * TXT_PU, FRMT_P) & " " & TXT_PUS
    FONT_WID = GRAPH.MeasureString(TEMP, FONT).Width
    If FONT_WID > MAX_WID Then
      MAX_TEXT = TEMP
      MAX_WID = FONT_WID
    End If

    ' The outlet pressure label is measured too, because it shares the left margin with the other
    ' labels.
    TEMP = Format(P2_HI * TXT_PU, FRMT_P) & " " & TXT_PUS
    FONT_WID = GRAPH.MeasureString(TEMP, FONT).Width
    If FONT_WID > MAX_WID Then
      MAX_TEXT = TEMP
      MAX_WID = FONT_WID
    End If

    TEMP = Format(VEL_HI * TXT_VELU, FRMT_VEL) & " " & TXT_VELUS
    FONT_WID = GRAPH.MeasureString(TEMP, FONT).Width
    If FONT_WID > MAX_WID Then
      MAX_TEXT = TEMP
      MAX_WID = FONT_WID
    End If

    For I = 1 To TB.TabPages.Count - 1
      TEMP = TB.TabPages(I).Text
      FONT_WID = GRAPH.MeasureString(TEMP, FONT).Width
      If FONT_WID > MAX_WID Then
        MAX_TEXT = TEMP
        MAX_WID = FONT_WID
      End If
    Next I

    SIZE_Y = GRAPH.VisibleClipBounds.Height
    SIZE_X = GRAPH.VisibleClipBounds.Width

    LEFT_X = -X_MAX * 0.01
    RIGHT_X = X_MAX * 1.05
    BOTTOM_Y = DATA_END * 1.05
    TOP_Y = -DATA_END * 0.05

    PLOT_X = 0

    EXPND = MAX_WID

    X_DIV = (SIZE_X - EXPND) / (RIGHT_X - LEFT_X)
    Y_DIV = (SIZE_Y - 2 * FONT_HGT) / (TOP_Y - BOTTOM_Y)
    GRAPH.ScaleTransform(X_DIV, Y_DIV)
    GRAPH.TranslateTransform(-LEFT_X + EXPND / X_DIV, -BOTTOM_Y)

    PEN = New Pen(Brushes.Black, 0)
    PEN.ScaleTransform(1 / X_DIV, 1 / Y_DIV)

    GRAPH.DrawLine(PEN, 0, 0, X_MAX, 0)
    GRAPH.DrawLine(PEN, 0, 0, 0, DATA_END)
    GRAPH.DrawLine(PEN, 0, DATA_END, X_MAX, DATA_END)
    GRAPH.DrawLine(PEN, X_MAX, 0, X_MAX, DATA_END)

    X_COEF = X_MAX / 4
    PLOT_X = X_COEF
    GRAPH.DrawLine(PEN, PLOT_X, 0, PLOT_X, DATA_END)
    PLOT_X = X_COEF * 2
    GRAPH.DrawLine(PEN, PLOT_X, 0, PLOT_X, DATA_END)
    PLOT_X = X_COEF * 3
    GRAPH.DrawLine(PEN, PLOT_X, 0, PLOT_X, DATA_END)

    Select Case TB.SelectedIndex
      Case COMBO_IDX
        PEN.Color = Color.Red
        PEN.Width = 3
        Call Draw_Graph(GRAPH, PEN, P, P_HI, P_LO, DATA_END)

        PEN.Color = Color.Green
        PEN.Width = 3
        Call Draw_Graph(GRAPH, PEN, Q, Q_HI, Q_LO, DATA_END)

        PEN.Color = Color.Blue
        PEN.Width = 3
        Call Draw_Graph(GRAPH, PEN, VEL, VEL_HI, VEL_LO, DATA_END)

        PEN.Color = Color.Orange
        PEN.Width = 3
        Call Draw_Graph(GRAPH, PEN, P2, P2_HI, P2_LO, DATA_END)

      Case 1
        PEN.Color = Color.Red
        PEN.Width = 3
        Call Draw_Graph(GRAPH, PEN, P, P_HI, P_LO, DATA_END)

      Case 2
        PEN.Color = Color.Green
        PEN.Width = 3
        Call Draw_Graph(GRAPH, PEN, Q, Q_HI, Q_LO, DATA_END)

      Case 3
        PEN.Color = Color.Blue
        PEN.Width = 3
        Call Draw_Graph(GRAPH, PEN, VEL, VEL_HI, VEL_LO, DATA_END)

      Case 4
        PEN.Color = Color.Orange
        PEN.Width = 3
        Call Draw_Graph(GRAPH, PEN, P2, P2_HI, P2_LO, DATA_END)
    End Select

    GRAPH.ScaleTransform(1 / X_DIV, 1 / Y_DIV)

    TEMP = Format(X_MAX * TXT_XU, FRMT_X)
    GRAPH.DrawString(TEMP, FONT, Brushes.Black, X_MAX * X_DIV - GRAPH.MeasureString(TEMP, FONT).Width, 0)

    TEMP = Format(X_COEF * 3 * TXT_XU, FRMT_X)
    GRAPH.DrawString(TEMP, FONT, Brushes.Black, X_COEF * 3 * X_DIV - GRAPH.MeasureString(TEMP, FONT).Width, 0)

    TEMP = Format(X_COEF * 2 * TXT_XU, FRMT_X)
    GRAPH.DrawString(TEMP, FONT, Brushes.Black, X_COEF * 2 * X_DIV - GRAPH.MeasureString(TEMP, FONT).Width, 0)

    TEMP = Format(X_COEF * TXT_XU, FRMT_X)
    GRAPH.DrawString(TEMP, FONT, Brushes.Black, X_COEF * X_DIV - GRAPH.MeasureString(TEMP, FONT).Width, 0)

    TEMP = Format(X_MIN * TXT_XU, FRMT_X)
    GRAPH.DrawString(TEMP, FONT, Brushes.Black, 0, 0)

    TEMP = TXT_XUS
    GRAPH.DrawString(TEMP, FONT, Brushes.Black, X_MAX * 0.5 * X_DIV - GRAPH.MeasureString(TEMP, FONT).Width * 0.5, GRAPH.MeasureString(TEMP, FONT).Height)

    Select Case TB.SelectedIndex
      Case COMBO_IDX
        Y_MAX = DATA_END * Y_DIV

        ' With four series, the combination labels spread over four lines: top labels at Y_MAX
        ' plus 0 to 3 lines, bottom labels 4 to 1 lines above the axis, and middle names from two
        ' lines above the centre to one below.
        Y1_HGT = (Y_MAX * 0.5) - (FONT.Height * 2)
        Y2_HGT = 0 - FONT.Height * 4

        Call Draw_Text(GRAPH, Y_MAX, Y1_HGT, Y2_HGT, P_HI, P_LO, TXT_PUS, TXT_PU, FRMT_P, TB_1.Text, New SolidBrush(Color.Red), FONT)

        Y1_HGT = (Y_MAX * 0.5) - (FONT.Height)
        Y2_HGT = 0 - FONT.Height * 3

        Call Draw_Text(GRAPH, Y_MAX + FONT.Height, Y1_HGT, Y2_HGT, Q_HI, Q_LO, TXT_QUS, TXT_QU, FRMT_Q, TB_2.Text, New SolidBrush(Color.Green), FONT)

        Y1_HGT = Y_MAX * 0.5
        Y2_HGT = 0 - FONT.Height * 2
        Call Draw_Text(GRAPH, Y_MAX + FONT.Height * 2, Y1_HGT, Y2_HGT, VEL_HI, VEL_LO, TXT_VELUS, TXT_VELU, FRMT_VEL, TB_3.Text, New SolidBrush(Color.Blue), FONT)

        Y1_HGT = Y_MAX * 0.5 + FONT.Height
        Y2_HGT = 0 - FONT.Height
        Call Draw_Text(GRAPH, Y_MAX + FONT.Height * 3, Y1_HGT, Y2_HGT, P2_HI, P2_LO, TXT_PUS, TXT_PU, FRMT_P, TB_4.Text, New SolidBrush(Color.Orange), FONT)

      Case 1
        Y_MAX = DATA_END * Y_DIV

        Y1_HGT = Y_MAX * 0.5 - FONT.Height * 0.5
        Y2_HGT = 0 - FONT.Height
        Call Draw_Text(GRAPH, Y_MAX, Y1_HGT, Y2_HGT, P_HI, P_LO, TXT_PUS, TXT_PU, FRMT_P, "", New SolidBrush(Color.Black), FONT)

      Case 2
        Y_MAX = DATA_END * Y_DIV

        Y1_HGT = Y_MAX * 0.5 - FONT.Height * 0.5
        Y2_HGT = 0 - FONT.Height
        Call Draw_Text(GRAPH, Y_MAX, Y1_HGT, Y2_HGT, Q_HI, Q_LO, TXT_QUS, TXT_QU, FRMT_Q, "", New SolidBrush(Color.Black), FONT)

      Case 3
        Y_MAX = DATA_END * Y_DIV

        Y1_HGT = Y_MAX * 0.5 - FONT.Height * 0.5
        Y2_HGT = 0 - FONT.Height
        Call Draw_Text(GRAPH, Y_MAX, Y1_HGT, Y2_HGT, VEL_HI, VEL_LO, TXT_VELUS, TXT_VELU, FRMT_VEL, "", New SolidBrush(Color.Black), FONT)

      Case 4
        Y_MAX = DATA_END * Y_DIV

        Y1_HGT = Y_MAX * 0.5 - FONT.Height * 0.5
        Y2_HGT = 0 - FONT.Height
        Call Draw_Text(GRAPH, Y_MAX, Y1_HGT, Y2_HGT, P2_HI, P2_LO, TXT_PUS, TXT_PU, FRMT_P, "", New SolidBrush(Color.Black), FONT)

    End Select

    PEN.Dispose()

  End Sub

  ''' <summary>
  ''' Page handler for printing: stores the page event in PRINT_EVENT for the shared print helpers,
  ''' prints the titles and the plot, calls Do_Print_Prgm, and ends the job after one page.
  ''' </summary>
  Public Sub Print_Handler(sender As Object, e As PrintPageEventArgs)

    Dim PG_CNT As Short
    Dim PRNT_CANCEL As Short

    Dim TMP_TITLE1 As String = ""
    Dim TMP_TITLE2 As String = ""

    APP_CANCEL = 0    '0=OK, -1=CANCEL

    PRNT_CANCEL = 0
    PG_CNT = 0
    ' PRINT_EVENT must be set before Calc_Line_Height and Print_Graph run, since both draw through
    ' its Graphics.
    PRINT_EVENT = e   'CAPTURE THE CURRENT PRINTER ENVIRONMENT

    Select Case PROFILE_TYPE
      Case 60
        TMP_TITLE1 = "Pipe Fill Time Calculation"
      Case 69
        TMP_TITLE1 = "Pipe Vent Time Calculation"
    End Select
    ' The subtitle names the selected tab, so the printout shows the same view as the screen.
    TMP_TITLE2 = "Results Plot - " & TB.TabPages(TB.SelectedIndex).Text & " Profile..."

    On Error GoTo PRINT_ERROR

    Call Calc_Line_Height(PRINT_EVENT)

    Call Do_Print_Title(TMP_TITLE1, TMP_TITLE2, PG_CNT)

    Call Print_Graph(PG_CNT)

    Call Do_Print_Prgm(-PG_CNT)

    Application.DoEvents()
    ' A cancel seen after pending events have run is reported to Do_Print_Msg as -2.
    If APP_CANCEL = -1 Then
      PRNT_CANCEL = -2
    Else
    End If

PRINT_DONE:
    ' Setting HasMorePages to false ends the job after this page, both on normal completion and
    ' after a cancel from the error prompt.
    PRINT_EVENT.HasMorePages = False
    SetPrint.Close()
    On Error GoTo 0

    Call Set_App_Wait(0)
    Call Do_Print_Msg(PRNT_CANCEL)

    Exit Sub

' Cancel on the error prompt abandons the job with code -3; any other answer retries the failing
' statement through Resume.
PRINT_ERROR:
    If MsgBox("Unknown Print Error.",
              MsgBoxStyle.OkCancel Or MsgBoxStyle.YesNo Or MsgBoxStyle.Critical Or MsgBoxStyle.Question,
              "LantaNia Error...") = MsgBoxResult.Cancel Then
      APP_CANCEL = -1
      PRNT_CANCEL = -3
      Resume PRINT_DONE
    End If
    Resume

  End Sub

  ''' <summary>
  ''' Builds a fresh bitmap the size of the selected picture box, fills it with the box's background
  ''' colour and draws the plot into it. Assigning it to Image keeps the plot through repaints and
  ''' gives the copy button an image to copy.
  ''' </summary>
  Private Sub TB_SelectedIndexChanged(sender As Object, e As EventArgs) Handles TB.SelectedIndexChanged

    Dim PICT_FILE As PictureBox

    Select Case TB.SelectedIndex
      Case COMBO_IDX
        PICT_FILE = PICT_0
      Case 1
        PICT_FILE = PICT_1
      Case 2
        PICT_FILE = PICT_2
      Case 3
        PICT_FILE = PICT_3
      Case 4
        PICT_FILE = PICT_4
      Case Else
        Exit Sub

    End Select

    'Clear the current PictureBox for graphics:
    If PICT_FILE.Height > 0 And PICT_FILE.Width > 0 Then
      ' A zero-size box is skipped, because a bitmap needs positive dimensions.
      Dim OLD_IMG As Image = PICT_FILE.Image
      PICT_FILE.Image = New Bitmap(PICT_FILE.Width, PICT_FILE.Height)
      If OLD_IMG IsNot Nothing Then OLD_IMG.Dispose()
      Dim GRAPH As Graphics = Graphics.FromImage(PICT_FILE.Image)
      Using FILL_BRUSH As New SolidBrush(PICT_FILE.BackColor)
        GRAPH.FillRectangle(FILL_BRUSH, PICT_FILE.ClientRectangle)
      End Using
      Call Draw_Profile(GRAPH, Me.Font)
      GRAPH.Dispose()
    End If

  End Sub

  Public Sub Clear_Tabs_REV1()

    Dim TAB_IDX As Short

    For TAB_IDX = 1 To TB.TabPages.Count - 1
      TB.TabPages(TAB_IDX).Text = ""
      TB.TabPages(TAB_IDX).Show()
    Next TAB_IDX

    PICT_0.CreateGraphics.Clear(PICT_0.BackColor)
    PICT_1.CreateGraphics.Clear(PICT_1.BackColor)
    PICT_2.CreateGraphics.Clear(PICT_2.BackColor)
    PICT_3.CreateGraphics.Clear(PICT_3.BackColor)
    PICT_4.CreateGraphics.Clear(PICT_4.BackColor)

  End Sub

  ''' <summary>
  ''' Fits the plot into the printable area while keeping the on-screen aspect ratio, centres it,
  ''' and draws it through Draw_Profile under a clip and translation. The drawing happens inside a
  ''' graphics container, so the page's state is restored afterwards.
  ''' </summary>
  Public Sub Print_Graph(ByRef PG_CNT As Short)

    Dim TMP_LEN As Single
    Dim TMP_WID As Single
    Dim SCL_FCT As Single

    'CALC NEW IMAGE SIZE TO PRINT
    TMP_LEN = PICT_0.Width
    ' All picture boxes share one size set by the resize handler, so PICT_0 stands for whichever
    ' tab is printed.
    TMP_WID = PICT_0.Height
    SCL_FCT = PG_WID

    'CALC SCALE FACTOR TO USE
    TMP_LEN = SCL_FCT * TMP_WID / TMP_LEN
    '*** CENTER THE DATA IF IT IS TOO WIDE ***
    If TMP_LEN >= PG_LEN Then
      ' If fitting the page width would make the plot taller than the page, the height is clamped
      ' to the page length and the width recomputed from the aspect ratio. For example, a 400 by
      ' 300 plot with page width 7 and length 9 gives a height of 7 × 300 / 400 = 5.25, under 9,
      ' so the width stays 7.
      TMP_LEN = PG_LEN
      SCL_FCT = PICT_0.Width / PICT_0.Height * TMP_LEN
    End If

    'SET X,Y COORDINATES TO OBJECT ORIGIN
    Dim PRINT_X As Single = ((PG_LMARG + (PG_WID - SCL_FCT) / 2) * 100)
    ' The offsets centre the plot within the margins. In the example, the vertical offset is the
    ' top margin plus (9 − 5.25) / 2 = 1.875, and every measure is multiplied by 100 to give
    ' printer coordinates.
    Dim PRINT_Y As Single = ((PG_TMARG + (PG_LEN - TMP_LEN) / 2) * 100)
    Dim PRINT_RECT As RectangleF
    PRINT_RECT.X = PRINT_X
    PRINT_RECT.Y = PRINT_Y
    PRINT_RECT.Width = SCL_FCT * 100
    PRINT_RECT.Height = TMP_LEN * 100

    Dim PG_STATE As Drawing2D.GraphicsContainer

    PG_STATE = PRINT_EVENT.Graphics.BeginContainer

    ' The clip rectangle becomes VisibleClipBounds, which the plot routines measure for their
    ' size, so the plot fills exactly this rectangle.
    PRINT_EVENT.Graphics.Clip = New Region(PRINT_RECT)

    PRINT_EVENT.Graphics.TranslateTransform(PRINT_RECT.X, PRINT_RECT.Y)

    ' The printer font replaces the form font, so label widths and margins are measured in the
    ' printer's terms.
    Call Draw_Profile(PRINT_EVENT.Graphics, PRINT_FONT)

    PRINT_EVENT.Graphics.EndContainer(PG_STATE)

  End Sub


End Class
