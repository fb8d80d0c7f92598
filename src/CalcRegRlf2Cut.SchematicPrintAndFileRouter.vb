Imports Microsoft.VisualBasic.PowerPacks

Partial Class CalcRegRlf2Cut
    Inherits System.Windows.Forms.Form

#Region "PRINTING"
    ''' <summary>
    ''' Draws the form's schematic group onto the current print page at PRINT_Y, scaled to the page
    ''' width, then moves PRINT_Y below it. DAT_OK chooses the live input text over the on-screen
    ''' captions. PG_CNT is passed on to the page-break and title helpers.
    ''' </summary>
    Public Sub Print_Schematic(ByRef DAT_OK As Short, ByRef PG_CNT As Short)
        Dim J As Short
        Dim SAV_SHOW_TRIP As Short

        APP_CANCEL = 0 'RESET GLOBAL CANCEL FLAG 
        J = 0
        ' Keeps the user's preference value before the preference is set to 0 for printing.
        SAV_SHOW_TRIP = PREF(PREF_IDX_FLASH_SCHEMATIC) 'GET USER PREFERENCE
        PREF(PREF_IDX_FLASH_SCHEMATIC) = 0 'HIDE TRIP VALVES

        'PRINT THE SCHEMATIC
        TB_TOP_SelectedIndexChanged(TB_TOP, New System.EventArgs) 'SET SCREEN
        Application.DoEvents()

        Dim SCALE_HEIGHT, SCALE_WIDTH As Single
        Dim XL_HT, FORM_SCALEYF As Single
        SCALE_WIDTH = CSng(FRM_SCHE.Width)
        ' One factor scales both axes, so the layout keeps its shape. For example, a group 350
        ' wide on a page 700 wide gives a factor of 2, and a group 200 high then takes 400 on the
        ' page.
        FORM_SCALEYF = PG_WID / SCALE_WIDTH
        SCALE_HEIGHT = CSng(FRM_SCHE.Height * FORM_SCALEYF)
        ' In that example, if PRINT_Y plus 400 reaches CKLEN, a new page is started before the
        ' section title is printed.
        If (PRINT_Y + SCALE_HEIGHT >= CKLEN) Then Do_New_Page(PG_CNT) 'MAKE SURE WE HAVE ENOUGH SPACE, IF NOT DO NEW PAGE
        Do_Print_Section_Title("Schematic...", PG_CNT, 1)

        'CALCULATE X Y OFFSET
        Dim XOFF, YOFF As Single
        ' A width of 0 draws the thinnest line until each shape's own scaled width is applied
        ' below.
        Dim LN_PEN As New Pen(Brushes.Black, 0)
        Dim SUP1, INT1, STK1, RLF1, REG1 As String
        Dim SUP2, INT2, STK2, OUT2, RLF2, REG2 As String

        XOFF = PG_LMARG
        ' Drawing starts at the left margin, one line space below the current print position.
        YOFF = PRINT_Y + PRINT_LSPACE

        'PLOT THE SCHEMATIC
        LN_PEN.Color = LN_SUPPLY1.BorderColor
        LN_PEN.Width = LN_SUPPLY1.BorderWidth * FORM_SCALEYF
        PRINT_EVENT.Graphics.DrawLine(LN_PEN, LN_SUPPLY1.X1 * FORM_SCALEYF + XOFF, LN_SUPPLY1.Y1 * FORM_SCALEYF + YOFF, LN_SUPPLY1.X2 * FORM_SCALEYF + XOFF, LN_SUPPLY1.Y2 * FORM_SCALEYF + YOFF)
        LN_PEN.Color = LN_INT1.BorderColor
        LN_PEN.Width = LN_INT1.BorderWidth * FORM_SCALEYF
        PRINT_EVENT.Graphics.DrawLine(LN_PEN, LN_INT1.X1 * FORM_SCALEYF + XOFF, LN_INT1.Y1 * FORM_SCALEYF + YOFF, LN_INT1.X2 * FORM_SCALEYF + XOFF, LN_INT1.Y2 * FORM_SCALEYF + YOFF)
        LN_PEN.Color = LN_STACK1.BorderColor
        LN_PEN.Width = LN_STACK1.BorderWidth * FORM_SCALEYF
        PRINT_EVENT.Graphics.DrawLine(LN_PEN, LN_STACK1.X1 * FORM_SCALEYF + XOFF, LN_STACK1.Y1 * FORM_SCALEYF + YOFF, LN_STACK1.X2 * FORM_SCALEYF + XOFF, LN_STACK1.Y2 * FORM_SCALEYF + YOFF)
        LN_PEN.Color = LN_SUPPLY2.BorderColor
        LN_PEN.Width = LN_SUPPLY2.BorderWidth * FORM_SCALEYF
        PRINT_EVENT.Graphics.DrawLine(LN_PEN, LN_SUPPLY2.X1 * FORM_SCALEYF + XOFF, LN_SUPPLY2.Y1 * FORM_SCALEYF + YOFF, LN_SUPPLY2.X2 * FORM_SCALEYF + XOFF, LN_SUPPLY2.Y2 * FORM_SCALEYF + YOFF)
        LN_PEN.Color = LN_INT2.BorderColor
        LN_PEN.Width = LN_INT2.BorderWidth * FORM_SCALEYF
        PRINT_EVENT.Graphics.DrawLine(LN_PEN, LN_INT2.X1 * FORM_SCALEYF + XOFF, LN_INT2.Y1 * FORM_SCALEYF + YOFF, LN_INT2.X2 * FORM_SCALEYF + XOFF, LN_INT2.Y2 * FORM_SCALEYF + YOFF)
        LN_PEN.Color = LN_STACK2.BorderColor
        LN_PEN.Width = LN_STACK2.BorderWidth * FORM_SCALEYF
        PRINT_EVENT.Graphics.DrawLine(LN_PEN, LN_STACK2.X1 * FORM_SCALEYF + XOFF, LN_STACK2.Y1 * FORM_SCALEYF + YOFF, LN_STACK2.X2 * FORM_SCALEYF + XOFF, LN_STACK2.Y2 * FORM_SCALEYF + YOFF)
        LN_PEN.Color = LN_OUTLET.BorderColor
        LN_PEN.Width = LN_OUTLET.BorderWidth * FORM_SCALEYF
        PRINT_EVENT.Graphics.DrawLine(LN_PEN, LN_OUTLET.X1 * FORM_SCALEYF + XOFF, LN_OUTLET.Y1 * FORM_SCALEYF + YOFF, LN_OUTLET.X2 * FORM_SCALEYF + XOFF, LN_OUTLET.Y2 * FORM_SCALEYF + YOFF)

        ' With valid data the captions come from the live inputs. An empty list gives a
        ' placeholder, one item prints as it is, and two or more print the first item followed by
        ' "...". Regulator and relief names are the combo box text.
        If DAT_OK Then
            Select Case COMP_SUP1.Items.Count
                Case 0
                    SUP1 = "No Supply Piping"
                Case 1
                    SUP1 = COMP_SUP1.Items(0).ToString
                Case Else
                    SUP1 = COMP_SUP1.Items(0).ToString + "..."
            End Select
            Select Case COMP_INT1.Items.Count
                Case 0
                    INT1 = "No Intermediate Piping"
                Case 1
                    INT1 = COMP_INT1.Items(0).ToString
                Case Else
                    INT1 = COMP_INT1.Items(0).ToString + "..."
            End Select
            Select Case COMP_STK1.Items.Count
                Case 0
                    STK1 = "No Stack Piping"
                Case 1
                    STK1 = COMP_STK1.Items(0).ToString
                Case Else
                    STK1 = COMP_STK1.Items(0).ToString + "..."
            End Select
            REG1 = DAT_LST_REG1.Text
            RLF1 = DAT_LST_RLF1.Text
        Else
            SUP1 = LBL_SCH_SUP1.Text
            INT1 = LBL_SCH_INT1.Text
            STK1 = LBL_SCH_STK1.Text
            REG1 = LBL_SCH_REG1.Text
            RLF1 = LBL_SCH_RLF1.Text
        End If

        Dim FONT As New Font(PRINT_FONT, FontStyle.Regular)
        ' The height of the first caption is used for every caption and image. Each one is raised
        ' by one text height above its control's top.
        XL_HT = Print_Text_Size(PRINT_EVENT.Graphics, SUP1, FONT).Height

        Print_Text(PRINT_EVENT.Graphics, SUP1, FONT, PRINT_BRUSH, LBL_SCH_SUP1.Left * FORM_SCALEYF + XOFF, LBL_SCH_SUP1.Top * FORM_SCALEYF + YOFF - XL_HT)
        Print_Text(PRINT_EVENT.Graphics, REG1, FONT, PRINT_BRUSH, LBL_SCH_REG1.Left * FORM_SCALEYF + XOFF, LBL_SCH_REG1.Top * FORM_SCALEYF + YOFF - XL_HT)
        Print_Text(PRINT_EVENT.Graphics, INT1, FONT, PRINT_BRUSH, LBL_SCH_INT1.Left * FORM_SCALEYF + XOFF, LBL_SCH_INT1.Top * FORM_SCALEYF + YOFF - XL_HT)
        Print_Text(PRINT_EVENT.Graphics, RLF1, FONT, PRINT_BRUSH, LBL_SCH_RLF1.Left * FORM_SCALEYF + XOFF, LBL_SCH_RLF1.Top * FORM_SCALEYF + YOFF - XL_HT)
        Print_Text(PRINT_EVENT.Graphics, STK1, FONT, PRINT_BRUSH, LBL_SCH_STK1.Left * FORM_SCALEYF + XOFF, LBL_SCH_STK1.Top * FORM_SCALEYF + YOFF - XL_HT)

        ' The second stage follows the same rules and adds the outlet piping list.
        If DAT_OK Then
            Select Case COMP_SUP2.Items.Count
                Case 0
                    SUP2 = "No Supply Piping"
                Case 1
                    SUP2 = COMP_SUP2.Items(0).ToString
                Case Else
                    SUP2 = COMP_SUP2.Items(0).ToString + "..."
            End Select
            Select Case COMP_INT2.Items.Count
                Case 0
                    INT2 = "No Intermediate Piping"
                Case 1
                    INT2 = COMP_INT2.Items(0).ToString
                Case Else
                    INT2 = COMP_INT2.Items(0).ToString + "..."
            End Select
            Select Case COMP_STK2.Items.Count
                Case 0
                    STK2 = "No Stack Piping"
                Case 1
                    STK2 = COMP_STK2.Items(0).ToString
                Case Else
                    STK2 = COMP_STK2.Items(0).ToString + "..."
            End Select
            Select Case COMP_OUTLET.Items.Count
                Case 0
                    OUT2 = "No Outlet Piping"
                Case 1
                    OUT2 = COMP_OUTLET.Items(0).ToString
                Case Else
                    OUT2 = COMP_OUTLET.Items(0).ToString + "..."
            End Select
            REG2 = DAT_LST_REG2.Text
            RLF2 = DAT_LST_RLF2.Text
        Else
            SUP2 = LBL_SCH_SUP2.Text
            INT2 = LBL_SCH_INT2.Text
            STK2 = LBL_SCH_STK2.Text
            OUT2 = LBL_SCH_OUT.Text
            REG2 = LBL_SCH_REG2.Text
            RLF2 = LBL_SCH_RLF2.Text

        End If
        Print_Text(PRINT_EVENT.Graphics, SUP2, FONT, PRINT_BRUSH, LBL_SCH_SUP2.Left * FORM_SCALEYF + XOFF, LBL_SCH_SUP2.Top * FORM_SCALEYF + YOFF - XL_HT)
        Print_Text(PRINT_EVENT.Graphics, REG2, FONT, PRINT_BRUSH, LBL_SCH_REG2.Left * FORM_SCALEYF + XOFF, LBL_SCH_REG2.Top * FORM_SCALEYF + YOFF - XL_HT)
        Print_Text(PRINT_EVENT.Graphics, INT2, FONT, PRINT_BRUSH, LBL_SCH_INT2.Left * FORM_SCALEYF + XOFF, LBL_SCH_INT2.Top * FORM_SCALEYF + YOFF - XL_HT)
        Print_Text(PRINT_EVENT.Graphics, RLF2, FONT, PRINT_BRUSH, LBL_SCH_RLF2.Left * FORM_SCALEYF + XOFF, LBL_SCH_RLF2.Top * FORM_SCALEYF + YOFF - XL_HT)
        Print_Text(PRINT_EVENT.Graphics, STK2, FONT, PRINT_BRUSH, LBL_SCH_STK2.Left * FORM_SCALEYF + XOFF, LBL_SCH_STK2.Top * FORM_SCALEYF + YOFF - XL_HT)
        Print_Text(PRINT_EVENT.Graphics, OUT2, FONT, PRINT_BRUSH, LBL_SCH_OUT.Left * FORM_SCALEYF + XOFF, LBL_SCH_OUT.Top * FORM_SCALEYF + YOFF - XL_HT)

        ' Modes 0, 1, 6 and 7 draw both regulators failed and both reliefs open. Mode 3 draws only
        ' the first regulator failed and the first relief open. Mode 4 draws only the second pair
        ' that way. Any other mode draws all four in the normal state.
        Select Case Get_List_Itemdata(LST_MODE)
            Case 0, 1, 6, 7
                ' Each image is shifted 2 form units to the left before scaling.
                PRINT_EVENT.Graphics.DrawImage(IMG_REG1_FAIL.Image, (IMG_REG1_FAIL.Left - 2) * FORM_SCALEYF + XOFF, IMG_REG1_FAIL.Top * FORM_SCALEYF + YOFF - XL_HT, IMG_REG1_FAIL.Width * FORM_SCALEYF, IMG_REG1_FAIL.Height * FORM_SCALEYF)
                PRINT_EVENT.Graphics.DrawImage(IMG_REG2_FAIL.Image, (IMG_REG2_FAIL.Left - 2) * FORM_SCALEYF + XOFF, IMG_REG2_FAIL.Top * FORM_SCALEYF + YOFF - XL_HT, IMG_REG2_FAIL.Width * FORM_SCALEYF, IMG_REG2_FAIL.Height * FORM_SCALEYF)
                PRINT_EVENT.Graphics.DrawImage(IMG_RLF1_OPEN.Image, (IMG_RLF1_OPEN.Left - 2) * FORM_SCALEYF + XOFF, IMG_RLF1_OPEN.Top * FORM_SCALEYF + YOFF - XL_HT, IMG_RLF1_OPEN.Width * FORM_SCALEYF, IMG_RLF1_OPEN.Height * FORM_SCALEYF)
                PRINT_EVENT.Graphics.DrawImage(IMG_RLF2_OPEN.Image, (IMG_RLF2_OPEN.Left - 2) * FORM_SCALEYF + XOFF, IMG_RLF2_OPEN.Top * FORM_SCALEYF + YOFF - XL_HT, IMG_RLF2_OPEN.Width * FORM_SCALEYF, IMG_RLF2_OPEN.Height * FORM_SCALEYF)
            Case 3 'REG 1 x REG 2 RLF 1 open X RELF 2 ok
                PRINT_EVENT.Graphics.DrawImage(IMG_REG1_FAIL.Image, (IMG_REG1_FAIL.Left - 2) * FORM_SCALEYF + XOFF, IMG_REG1_FAIL.Top * FORM_SCALEYF + YOFF - XL_HT, IMG_REG1_FAIL.Width * FORM_SCALEYF, IMG_REG1_FAIL.Height * FORM_SCALEYF)
                PRINT_EVENT.Graphics.DrawImage(IMG_REG2_NORM.Image, (IMG_REG2_NORM.Left - 2) * FORM_SCALEYF + XOFF, IMG_REG2_NORM.Top * FORM_SCALEYF + YOFF - XL_HT, IMG_REG2_NORM.Width * FORM_SCALEYF, IMG_REG2_NORM.Height * FORM_SCALEYF)
                PRINT_EVENT.Graphics.DrawImage(IMG_RLF1_OPEN.Image, (IMG_RLF1_OPEN.Left - 2) * FORM_SCALEYF + XOFF, IMG_RLF1_OPEN.Top * FORM_SCALEYF + YOFF - XL_HT, IMG_RLF1_OPEN.Width * FORM_SCALEYF, IMG_RLF1_OPEN.Height * FORM_SCALEYF)
                PRINT_EVENT.Graphics.DrawImage(IMG_RLF2_NORM.Image, (IMG_RLF2_NORM.Left - 2) * FORM_SCALEYF + XOFF, IMG_RLF2_NORM.Top * FORM_SCALEYF + YOFF - XL_HT, IMG_RLF2_NORM.Width * FORM_SCALEYF, IMG_RLF2_NORM.Height * FORM_SCALEYF)
            Case 4  'Reg 1 ok  Reg 2 x  RELF 1 ok x RLF2
                PRINT_EVENT.Graphics.DrawImage(IMG_REG1_NORM.Image, (IMG_REG1_NORM.Left - 2) * FORM_SCALEYF + XOFF, IMG_REG1_NORM.Top * FORM_SCALEYF + YOFF - XL_HT, IMG_REG1_NORM.Width * FORM_SCALEYF, IMG_REG1_NORM.Height * FORM_SCALEYF)
                PRINT_EVENT.Graphics.DrawImage(IMG_REG2_FAIL.Image, (IMG_REG2_FAIL.Left - 2) * FORM_SCALEYF + XOFF, IMG_REG2_FAIL.Top * FORM_SCALEYF + YOFF - XL_HT, IMG_REG2_FAIL.Width * FORM_SCALEYF, IMG_REG2_FAIL.Height * FORM_SCALEYF)
                PRINT_EVENT.Graphics.DrawImage(IMG_RLF1_NORM.Image, (IMG_RLF1_NORM.Left - 2) * FORM_SCALEYF + XOFF, IMG_RLF1_NORM.Top * FORM_SCALEYF + YOFF - XL_HT, IMG_RLF1_NORM.Width * FORM_SCALEYF, IMG_RLF1_NORM.Height * FORM_SCALEYF)
                PRINT_EVENT.Graphics.DrawImage(IMG_RLF2_OPEN.Image, (IMG_RLF2_OPEN.Left - 2) * FORM_SCALEYF + XOFF, IMG_RLF2_OPEN.Top * FORM_SCALEYF + YOFF - XL_HT, IMG_RLF2_OPEN.Width * FORM_SCALEYF, IMG_RLF2_OPEN.Height * FORM_SCALEYF)
            Case Else 'ALL OK?
                PRINT_EVENT.Graphics.DrawImage(IMG_REG1_NORM.Image, (IMG_REG1_NORM.Left - 2) * FORM_SCALEYF + XOFF, IMG_REG1_NORM.Top * FORM_SCALEYF + YOFF - XL_HT, IMG_REG1_NORM.Width * FORM_SCALEYF, IMG_REG1_NORM.Height * FORM_SCALEYF)
                PRINT_EVENT.Graphics.DrawImage(IMG_REG2_NORM.Image, (IMG_REG2_NORM.Left - 2) * FORM_SCALEYF + XOFF, IMG_REG2_NORM.Top * FORM_SCALEYF + YOFF - XL_HT, IMG_REG2_NORM.Width * FORM_SCALEYF, IMG_REG2_NORM.Height * FORM_SCALEYF)
                PRINT_EVENT.Graphics.DrawImage(IMG_RLF1_NORM.Image, (IMG_RLF1_NORM.Left - 2) * FORM_SCALEYF + XOFF, IMG_RLF1_NORM.Top * FORM_SCALEYF + YOFF - XL_HT, IMG_RLF1_NORM.Width * FORM_SCALEYF, IMG_RLF1_NORM.Height * FORM_SCALEYF)
                PRINT_EVENT.Graphics.DrawImage(IMG_RLF2_NORM.Image, (IMG_RLF2_NORM.Left - 2) * FORM_SCALEYF + XOFF, IMG_RLF2_NORM.Top * FORM_SCALEYF + YOFF - XL_HT, IMG_RLF2_NORM.Width * FORM_SCALEYF, IMG_RLF2_NORM.Height * FORM_SCALEYF)
        End Select


Fnc_Exit:
        ' The pen and font are created on every call, so they are released here after drawing.
        LN_PEN.Dispose()
        FONT.Dispose()
        PREF(PREF_IDX_FLASH_SCHEMATIC) = SAV_SHOW_TRIP 'RESTORE USER PREFERENCE
        TB_TOP_SelectedIndexChanged(TB_TOP, New System.EventArgs) 'SET SCREEN
        ' PRINT_Y advances by the scaled group height, not by YOFF, so the next section starts
        ' below the schematic.
        PRINT_Y += SCALE_HEIGHT 'INCREMENT THE PRINTING Y POSITION
    End Sub
#End Region

#Region "SCREEN"
    ''' <summary>
    ''' Sets the screen layout once the form is first displayed, using the same routine as the tab
    ''' change and printing.
    ''' </summary>
    Private Sub CalcRegRlf2Cut_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        TB_TOP_SelectedIndexChanged(TB_TOP, New System.EventArgs) 'SET SCREEN
        Exit Sub
    End Sub
    Private Sub LST_CODE_SelectedIndexChanged(sender As Object, e As EventArgs) Handles LST_CODE.SelectedIndexChanged
        ' Stores the selected code and clears the form, since results for the previous code no
        ' longer apply.
        REGCODE = CShort(Get_List_Itemdata(LST_CODE))
        Clear_Form()
    End Sub
#End Region

#Region "GAS DATA CALCULATIONS"
#Region "RELIEF VALVE DESIRED FACTORS"
    ''' <summary>
    ''' Fills the factor box for the relief valve chosen in DAT_LST_RLF, looked up in RLF by the
    ''' item data of the selection. Both relief stages share it through its three control
    ''' parameters.
    ''' </summary>
    Private Sub Select_Relief_Valve(ByVal DAT_LST_RLF As ComboBox, ByVal DAT_CG As TextBox, ByVal UNIT_LST_AUS As ComboBox)
        Dim STR_AUS = "" 'relieving area
        Dim rvlut_index As Long = Get_List_Itemdata(DAT_LST_RLF) 'GET CAP COEF INDEX 

        ' Item data of 0 or less shows "*Not Found*" in the factor box.
        If (rvlut_index > 0) Then 'Found one?
            With RLF(rvlut_index)
                Select Case .EQ
                    ' For these equation codes the factor is an area. If the unit list is already
                    ' enabled, the area is recomputed in the selected unit. Otherwise the list is
                    ' set to the valve's own unit, the raw A value is shown and the list is
                    ' enabled, so later selections take the first path.
                    Case 12, 13, 14, 19, 20
                        If UNIT_LST_AUS.Enabled Then
                            Convert_Relief_Area_Unit(UNIT_LST_AUS, DAT_CG, DAT_LST_RLF)
                        Else
                            STR_AUS = Map_Rlf_Table_Aus(MakeStr(.AUS)) 'GET AREA
                            Set_List(UNIT_LST_AUS, STR_AUS)
                            DAT_CG.Text = Format(.A, DEC(44).FORMAT_STR) 'GET KD
                            UNIT_LST_AUS.Visible = True
                            UNIT_LST_AUS.Enabled = True
                        End If
                    ' For every other equation code the unit list is hidden and disabled, and the
                    ' CV value is shown.
                    Case Else
                        UNIT_LST_AUS.Visible = False
                        UNIT_LST_AUS.Enabled = False
                        DAT_CG.Text = Format(.CV, DEC(40).FORMAT_STR)
                End Select
            End With
        Else
            DAT_CG.Text = "*Not Found*"
        End If

        ' Any change of valve clears the calculation flag and the form, so no result is left over
        ' from the previous valve.
        CALC_OK = 0 'RESET CALC FLAG
        Clear_Form()
    End Sub

    Private Sub DAT_LST_RLF1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles DAT_LST_RLF1.SelectedIndexChanged
        Select_Relief_Valve(DAT_LST_RLF1, DAT_FACTOR_RLF1, UNIT_LST_AUS_RLF1)
    End Sub


    Private Sub DAT_LST_RLF2_SelectedIndexChanged(sender As Object, e As EventArgs) Handles DAT_LST_RLF2.SelectedIndexChanged
        Select_Relief_Valve(DAT_LST_RLF2, DAT_FACT_RLF2, UNIT_LST_AUS_RLF2)
    End Sub

    ''' <summary>
    ''' Not bound to a control event. Select_Relief_Valve calls it with the unit list, factor box
    ''' and valve list of one relief stage.
    ''' </summary>
    Private Sub Convert_Relief_Area_Unit(ByVal unit_lst_aus As ComboBox, ByVal dat_cg As TextBox, ByVal dat_lst_rlf As ComboBox)
        Dim STR_AUS = "" 'relieving area
        Dim rlf_index As Short
        Dim conversion_factor As Double
        rlf_index = CShort(Get_List_Itemdata(dat_lst_rlf))

        ' A negative item data value leaves the factor box unchanged, as does any equation code
        ' not listed below.
        If (rlf_index > -1) Then 'Found one?
            With RLF(rlf_index)
                'CONVERT FROM VALVE UNITS TO UNITS SELECTED
                Select Case .EQ
                    Case 12, 13, 14, 19, 20
                        STR_AUS = Map_Rlf_Table_Aus(MakeStr(.AUS)) 'GET AREA
                        ' The valve's area A is multiplied by the Calc_Fact value of the valve's
                        ' own unit and divided by that of the selected unit. For example, A of 2
                        ' with factors 1 and 0.5 shows 4.
                        conversion_factor = .A * Calc_Fact("AUS", STR_AUS, 0) / Calc_Fact("AUS", unit_lst_aus.Text, 0)
                        dat_cg.Text = Format(conversion_factor, DEC(44).FORMAT_STR) 'GET KD
                End Select
            End With
        End If

        ' Clears the form after the factor has changed.
        Clear_Form()
    End Sub

#End Region

#Region "VERSION MANAGEMENT"

    ''' <summary>
    ''' Loads a saved file by its version tag. It returns 1 after a known format is loaded, 0 for
    ''' "CANCEL" without loading anything, and -1 for any other tag.
    ''' </summary>
    Public Function File_Router(ByVal filename As String, ByVal ver_str As String) As Short
        File_Router = 0
        Select Case ver_str
            Case VER_NO
                ' The current format and the GC60 format share one reader, told apart by the
                ' number passed.
                Call Get_GC60(filename, 61)
            Case "GC60_RRS2"
                Call Get_GC60(filename, 60)
            Case "GC52_RRS2"
                ' Each older format has its own reader. The GC52 format goes to Get_GC50 with 2.
                Call Get_GC50(filename, 2)
            Case "GC42_RR2"
                Call Get_GC42(filename)
            Case "CANCEL"
                Exit Function
            Case Else
                Return -1
        End Select
        ' Reached only after one of the readers above has been called.
        Return 1
    End Function

    Private Sub CMD_CON_MEN_Click(sender As Object, e As EventArgs) Handles CMD_CON_MEN.Click
        ' Opens the form's context menu with the clicked button as its source.
        Show_Context_Menu(CON_MEN, sender)
    End Sub

    ''' <summary>
    ''' Creates a new instance of this form and passes it, along with this one, to
    ''' Open_Duplicate_Form.
    ''' </summary>
    Private Sub MENU_OPEN_DUP_Click(sender As Object, e As EventArgs) Handles MENU_OPEN_DUP.Click
        Dim TEMP_FORM As CalcRegRlf2Cut
        TEMP_FORM = New CalcRegRlf2Cut
        Open_Duplicate_Form(Me, TEMP_FORM)
        Exit Sub
    End Sub

#End Region
#End Region

End Class
