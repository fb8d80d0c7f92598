Partial Class CalcTable
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Prepares the table-setup window for one table type, chosen by calc_table_idx_l. It first
    ''' copies the shared calc_tbl_* inputs into the working fields. Some cases then overwrite a few
    ''' of those fields, which is why the copy has to come first. Each case fills the X, S and Y
    ''' unit lists through FNCT_LIST.Make_List_Units, relabels the min/max captions, and sets the
    ''' column headers, graph title and window caption. Two Short flags then disable the X inputs or
    ''' hide the S inputs. Last, the built table name is written to DAT_NAME.
    ''' </summary>
    Public Sub Set_Up_Table()

        '===============================================================================
        'Local declarations...
        '===============================================================================

        Dim idx_0, idx_1 As Short
        ' str_0 becomes the table name shown in DAT_NAME. str_1 through str_5 are wording pieces
        ' joined into labels and headers in the standard-volume and thermodynamic cases.
        Dim str_0, str_1, str_2, str_3, str_4, str_5 As String

        '===============================================================================
        'Initialize flags and tags...
        '===============================================================================

        idx_0 = 0
        ' idx_0 and idx_1 are used as flags after the Select, where any nonzero value counts as
        ' True. idx_0 disables the X inputs and idx_1 hides every S control.
        idx_1 = 0
        ' Each piece starts empty so that a piece a case never sets adds nothing when joined. For
        ' example, in the thermodynamic case with calc_method 1, str_3 and str_4 stay empty, so
        ' calc_item 1 gives just "Enthalpy".
        str_0 = ""
        str_1 = ""
        str_2 = ""
        str_3 = ""
        str_4 = ""
        str_5 = ""

        '===============================================================================
        'Set default variable values...
        '===============================================================================

        patm = calc_tbl_patm
        ' These copies run on every call, before the Select. Several cases overwrite them
        ' afterward: patm in pipe flow, calc_method_str in standard volumes, and calc_method or
        ' calc_item in others. The case values win only because this block comes first.
        pb = calc_tbl_pb
        tb = calc_tbl_tb
        sg = calc_tbl_sg
        tf = calc_tbl_tf
        cpcv = calc_tbl_cpcv
        zb = calc_tbl_zb
        zf = calc_tbl_zf
        sg_real = calc_tbl_sg_real
        mu = calc_tbl_mu
        z_method = calc_tbl_z_method
        calc_method = calc_tbl_calc_method
        pus_abs = calc_tbl_units_are_abs
        calc_item = calc_tbl_calc_item
        prp_file = calc_tbl_prp
        calc_method_str = calc_tbl_calc_method_str
        gp = calc_tbl_gp
        hv = calc_tbl_hv

        '===============================================================================
        'Set variables based on the Table Number...
        '===============================================================================

        Select Case calc_table_idx_l

            '==========================================================================================
            Case 1    '    Regulator flow rates...
            '==========================================================================================

                dev_idx = calc_tbl_reg_idx
                ' The regulator case loads the device index, cg and its style, and the size text
                ' from the regulator-specific fields.
                cg = calc_tbl_reg_cg
                style = calc_tbl_reg_cg_style
                size_type = calc_tbl_reg_size_type

                ' If size_type is "2 inch", the table name becomes "Capacity Table For: 2 inch".
                str_0 = "Capacity Table For: " & size_type

                ' Inlet and outlet pressures both use the PUS list without the PUS_ABS call that
                ' other cases add, and capacities use the QUS list.
                Call FNCT_LIST.Make_List_Units(UNIT_LST_XUS, "PUS", -1)
                Call FNCT_LIST.Make_List_Units(UNIT_LST_SUS, "PUS", -1)
                Call FNCT_LIST.Make_List_Units(UNIT_LST_YUS, "QUS", -1)

                ' Regulator tables show the S unit list and hide UNITS_S_MIN. The relief valve and
                ' pipe flow cases do the reverse.
                UNIT_LST_SUS.Visible = True
                UNITS_S_MIN.Visible = False

                x_hdr = "Inlet Pressure"
                ' Most Y headers end with a comma and a space. The Z factor header in the
                ' compressibility case is the only one without them.
                y_hdr = "Capacity, "
                s_hdr = "Outlet Pressure"

                graph_title = "Regulator Capacity"
                ' Text is the form caption, here "Regulator Capacity Values...".
                Text = graph_title & " Values..."

            '==========================================================================================
            Case 2    '    Pressure Relief Valve flow rates...
            '==========================================================================================

                dev_idx = calc_tbl_rlf_idx
                ' Relief valves take a single cv value in place of the regulator's cg and style.
                cv = calc_tbl_rlf_cv
                size_type = calc_tbl_rlf_size_type

                str_0 = "Capacity Table For: " & size_type

                ' When units are gauge (pus_abs False), UNIT_LST_XUS receives a PUS call with -1
                ' and then a PUS_ABS call with 0. When pus_abs is True, only the PUS_ABS call is
                ' made. The same pair appears in every case that uses pus_abs.
                If Not pus_abs Then Call FNCT_LIST.Make_List_Units(UNIT_LST_XUS, "PUS", -1)

                Call FNCT_LIST.Make_List_Units(UNIT_LST_XUS, "PUS_ABS", 0)

                Call FNCT_LIST.Make_List_Units(UNIT_LST_YUS, "QUS", -1)

                ' The outlet pressure here has no list of its own. UNITS_S_MIN is shown in its
                ' place, as in the pipe flow case.
                UNIT_LST_SUS.Visible = False
                UNITS_S_MIN.Visible = True

                x_hdr = "Inlet Pressure"
                y_hdr = "Capacity, "
                s_hdr = "Outlet Pressure"

                graph_title = "Relief Valve Capacity"
                Text = graph_title & " Values..."

            '==========================================================================================
            Case 3   '    Diaphragm meter flow rates...
            '==========================================================================================

                calc_method = calc_tbl_calc_method

                ' The diaphragm meter case takes its device index and size text from the diaphragm
                ' fields.
                dev_idx = calc_tbl_diaph_mtr_idx
                size_type = calc_tbl_diaph_size_type

                ' Meter tables add the method text, giving for example "Capacity Table For: size,
                ' method".
                str_0 = "Capacity Table For: " & size_type & ", " & calc_method_str

                ' Only the cases that assign these captions change them. The regulator, relief
                ' valve, turbine and pipe flow cases leave LBL_X_MIN and LBL_X_MAX holding
                ' whatever text they already had.
                LBL_X_MIN.Text = "Meter Pressure - Min:"
                LBL_X_MAX.Text = "Meter Pressure - Max:"

                LBL_S_MIN.Text = "Differential Pressure - Min:"
                LBL_S_MAX.Text = "Differential Pressure - Max:"

                If Not pus_abs Then Call FNCT_LIST.Make_List_Units(UNIT_LST_XUS, "PUS", -1)

                Call FNCT_LIST.Make_List_Units(UNIT_LST_XUS, "PUS_ABS", 0)

                ' The differential pressure S list uses PUS alone, with no absolute option.
                Call FNCT_LIST.Make_List_Units(UNIT_LST_SUS, "PUS", -1)

                Call FNCT_LIST.Make_List_Units(UNIT_LST_YUS, "QUS", -1)

                UNIT_LST_SUS.Visible = True
                UNITS_S_MIN.Visible = False

                x_hdr = "Meter Pressure"
                y_hdr = "Capacity, "
                s_hdr = "Differential Pressure"

                graph_title = "Diaphragm Meter Capacity"
                Text = graph_title & " Values..."

            '==========================================================================================
            Case 4   '    Turbine meter flow rates...
            '==========================================================================================

                calc_method = calc_tbl_calc_method

                dev_idx = calc_tbl_turb_mtr_idx
                ' The turbine case also loads a range value besides the device index and size.
                range = calc_tbl_turb_range
                size_type = calc_tbl_turb_size_type

                str_0 = "Capacity Table For: " & size_type & ", " & calc_method_str
                ' Turbine tables vary only the inlet pressure, so setting idx_1 makes the flag
                ' block hide all S controls.
                idx_1 = 1

                If Not pus_abs Then Call FNCT_LIST.Make_List_Units(UNIT_LST_XUS, "PUS", -1)

                Call FNCT_LIST.Make_List_Units(UNIT_LST_XUS, "PUS_ABS", 0)

                Call FNCT_LIST.Make_List_Units(UNIT_LST_YUS, "QUS", -1)

                ' There are two columns: S has no column (-1), and Y is column 1. x_col is not
                ' assigned here. Only the pipe flow case sets it.
                y_col = 1
                s_col = -1
                col_cnt = 2

                x_hdr = "Inlet Pressure"
                y_hdr = "Capacity, "
                s_hdr = ""

                graph_title = "Turbine Meter Capacity"
                Text = graph_title & " Values..."

            '==========================================================================================
            Case 5   '    Rotary meter flow rates...
            '==========================================================================================

                dev_idx = calc_tbl_rot_mtr_idx
                size_type = calc_tbl_rot_size_type

                str_0 = "Capacity Table For: " & size_type & ", " & calc_method_str

                LBL_X_MIN.Text = "Meter Pressure - Minimum:"
                LBL_X_MAX.Text = "Meter Pressure - Maximum:"

                ' Rotary meters, like turbine meters, have a single input, so idx_1 hides the S
                ' controls.
                idx_1 = 1

                If Not pus_abs Then Call FNCT_LIST.Make_List_Units(UNIT_LST_XUS, "PUS", -1)

                Call FNCT_LIST.Make_List_Units(UNIT_LST_XUS, "PUS_ABS", 0)

                Call FNCT_LIST.Make_List_Units(UNIT_LST_YUS, "QUS", -1)

                ' The column layout matches the turbine case: two columns with no S column.
                y_col = 1
                s_col = -1
                col_cnt = 2

                x_hdr = "Meter Pressure"
                y_hdr = "Capacity, "
                s_hdr = ""

                graph_title = "Rotary Meter Capacity"
                Text = graph_title & " Values..."

            '==========================================================================================
            Case 6  '    Orifice meter properties values...
            '==========================================================================================

                calc_item = calc_tbl_orf_calc_item
                ' The orifice case uses its own calc_item and tap settings. The default
                ' calc_tbl_calc_item copied above is overwritten.
                orf_dptap = calc_tbl_orf_dptap
                orifice = calc_tbl_orf_size

                d = calc_tbl_orf_d
                orf_ptap = calc_tbl_orf_ptap
                zs = calc_tbl_orf_zs
                ' t1 and x1 hold the orifice-plate values and t2 and x2 the tube values. The cone
                ' case fills the same fields from the cone inputs.
                t1 = calc_tbl_orf_tr_orf
                x1 = calc_tbl_orf_x_orf
                t2 = calc_tbl_orf_tr_tube
                x2 = calc_tbl_orf_x_tube
                rho = calc_tbl_orf_roe
                rho_stp = calc_tbl_orf_roestp

                ' The table name is taken whole from calc_tbl_tbl_name rather than built here. The
                ' cone case does the same.
                str_0 = calc_tbl_tbl_name

                LBL_X_MIN.Text = "Static Pressure - Min:"
                LBL_X_MAX.Text = "Static Pressure - Max:"
                LBL_S_MIN.Text = "Differential Pressure - Min:"
                LBL_S_MAX.Text = "Differential Pressure - Max:"

                If Not pus_abs Then Call FNCT_LIST.Make_List_Units(UNIT_LST_XUS, "PUS", -1)

                Call FNCT_LIST.Make_List_Units(UNIT_LST_XUS, "PUS_ABS", 0)

                ' The differential pressure S list gets gauge units (PUS) only.
                Call FNCT_LIST.Make_List_Units(UNIT_LST_SUS, "PUS", -1)

                Call FNCT_LIST.Make_List_Units(UNIT_LST_YUS, "QUS", -1)

                UNIT_LST_SUS.Visible = True
                UNITS_S_MIN.Visible = False

                x_hdr = "Static Pressure"
                y_hdr = "Capacity, "
                s_hdr = "Differential Pressure"

                graph_title = "Orifice Meter Capacity"
                Text = graph_title & " Values..."

            '==========================================================================================
            Case 7  '    Cone meter properties values...
            '==========================================================================================

                calc_item = calc_tbl_calc_item
                ' The cone case reloads calc_item from calc_tbl_calc_item. It also fills the
                ' geometry, coefficient, pipe and throat velocities, m_fact and rho from the cone
                ' and velocity fields.
                d = calc_tbl_cone_d
                orifice = calc_tbl_cone_orf
                t1 = calc_tbl_cone_tr_orf
                t2 = calc_tbl_cone_tr_tube
                x1 = calc_tbl_cone_x_orf
                x2 = calc_tbl_cone_x_tube
                coeff = calc_tbl_cone_cf
                vel1 = calc_tbl_vel_pipe
                vel2 = calc_tbl_vel_throat
                m_fact = calc_tbl_cone_mf
                rho = calc_tbl_cone_roe

                str_0 = calc_tbl_tbl_name

                LBL_X_MIN.Text = "Static Pressure - Min:"
                LBL_X_MAX.Text = "Static Pressure - Max:"
                LBL_S_MIN.Text = "Differential Pressure - Min:"
                LBL_S_MAX.Text = "Differential Pressure - Max:"

                If Not pus_abs Then Call FNCT_LIST.Make_List_Units(UNIT_LST_XUS, "PUS", -1)

                Call FNCT_LIST.Make_List_Units(UNIT_LST_XUS, "PUS_ABS", 0)

                Call FNCT_LIST.Make_List_Units(UNIT_LST_SUS, "PUS", -1)

                Call FNCT_LIST.Make_List_Units(UNIT_LST_YUS, "QUS", -1)

                UNIT_LST_SUS.Visible = True
                UNITS_S_MIN.Visible = False

                x_hdr = "Static Pressure"
                y_hdr = "Capacity, "
                s_hdr = "Differential Pressure"

                graph_title = "Cone Meter Capacity"
                Text = graph_title & " Values..."

            '==========================================================================================
            Case 8   '    Compressibility factors...
            '==========================================================================================

                rho = calc_tbl_z_roe
                ' The compressibility case also reads rho from calc_tbl_z_roe, and the table name
                ' carries calc_method_str.
                str_0 = "Compressibility Factor Table For: " & calc_method_str

                ' The Z factor has no units, so the Y unit list and its label are hidden. This
                ' pairs with the header "Z Factor", which has no trailing comma.
                UNIT_LST_YUS.Visible = False
                LBL_YUS.Visible = False

                LBL_X_MIN.Text = "Pressure - Minimum:"
                LBL_X_MAX.Text = "Pressure - Maximum:"

                LBL_S_MIN.Text = "Temperature - Minimum:"
                LBL_S_MAX.Text = "Temperature - Maximum:"

                If Not pus_abs Then Call FNCT_LIST.Make_List_Units(UNIT_LST_XUS, "PUS", -1)
                Call FNCT_LIST.Make_List_Units(UNIT_LST_XUS, "PUS_ABS", 0)
                ' The S axis is temperature, so UNIT_LST_SUS gets the TUS list in place of a
                ' pressure list.
                Call FNCT_LIST.Make_List_Units(UNIT_LST_SUS, "TUS", -1)

                UNIT_LST_SUS.Visible = True
                UNITS_S_MIN.Visible = False

                x_hdr = "Pressure"
                y_hdr = "Z Factor"
                s_hdr = "Temperature"

                graph_title = "Compressibility (Z) Factor"
                Text = graph_title & " Values..."
                ' LBL_CAP mirrors the caption, "Compressibility (Z) Factor Values...".
                LBL_CAP.Text = Text

            '==========================================================================================
            Case 9   '    Sonic velocities...
            '==========================================================================================

                str_0 = "Sonic Velocity Table For: " & calc_method_str
                LBL_YUS.Text = "Velocity Units:"

                ' calc_method 0 gives a table over temperature alone. Any other value gives
                ' pressure on X with temperature as the S variable.
                Select Case calc_method

                    Case 0

                        LBL_X_MIN.Text = "Temperature - Minimum:"
                        LBL_X_MAX.Text = "Temperature - Maximum:"

                        ' With method 0 the X list holds temperature units (TUS), and no pressure
                        ' list is built.
                        Call FNCT_LIST.Make_List_Units(UNIT_LST_XUS, "TUS", -1)

                        ' Setting idx_1 hides the S controls for the single-input table. s_hdr is
                        ' not assigned in this branch.
                        idx_1 = 1
                        y_col = 1
                        s_col = -1
                        col_cnt = 2

                        x_hdr = "Temperature"
                        y_hdr = "Velocity, "

                    Case Else

                        LBL_X_MIN.Text = "Pressure - Minimum:"
                        LBL_X_MAX.Text = "Pressure - Maximum:"
                        LBL_S_MIN.Text = "Temperature - Minimum:"
                        LBL_S_MAX.Text = "Temperature - Maximum:"

                        ' The other branch follows the compressibility layout: gauge or absolute
                        ' pressure on X and temperature on S.
                        If Not pus_abs Then Call FNCT_LIST.Make_List_Units(UNIT_LST_XUS, "PUS", -1)
                        Call FNCT_LIST.Make_List_Units(UNIT_LST_XUS, "PUS_ABS", 0)
                        Call FNCT_LIST.Make_List_Units(UNIT_LST_SUS, "TUS", -1)

                        UNIT_LST_SUS.Visible = True
                        UNITS_S_MIN.Visible = False

                        x_hdr = "Pressure"
                        y_hdr = "Velocity, "
                        s_hdr = "Temperature"

                End Select

                ' Both branches share the velocity unit list for Y, built after the inner Select
                ' so that either path gets it.
                Call FNCT_LIST.Make_List_Units(UNIT_LST_YUS, "VELUS", -1)

                graph_title = "Sonic Velocity"
                Text = graph_title & " Values..."
                LBL_CAP.Text = Text

            '==========================================================================================
            Case 10  '    Pipe flow rates...
            '==========================================================================================

                d = calc_tbl_pipeflow_d_calc
                ' The pipe flow case loads length, e, r, the z1 and z2 values, and the absolute
                ' end pressures p1 and p2 from the pipe flow fields.
                l = calc_tbl_pipeflow_l_calc
                e = calc_tbl_pipeflow_e
                r = calc_tbl_pipeflow_r
                z1 = calc_tbl_pipeflow_z1
                z2 = calc_tbl_pipeflow_z2

                p1 = calc_tbl_pipeflow_p1a
                p2 = calc_tbl_pipeflow_p2a

                size_type = calc_tbl_pipeflow_size_type

                ' Calc_Pave is given p1 and p2, so they must be assigned first. Its result
                ' replaces the patm copied from calc_tbl_patm.
                patm = Calc_Pave(p1, p2)

                str_0 = "Flow Rate Table For: " & size_type & ", " & calc_method_str
                ' Only the Y label caption is changed here. The X min/max captions keep their
                ' existing text.
                LBL_YUS.Text = "Flow Rate Units:"

                If Not pus_abs Then Call FNCT_LIST.Make_List_Units(UNIT_LST_XUS, "PUS", -1)
                Call FNCT_LIST.Make_List_Units(UNIT_LST_XUS, "PUS_ABS", 0)
                Call FNCT_LIST.Make_List_Units(UNIT_LST_YUS, "QUS", -1)

                UNIT_LST_SUS.Visible = False
                UNITS_S_MIN.Visible = True

                ' This is the only case that sets x_col. The columns are inlet pressure (0),
                ' outlet pressure (1) and flow rate (2), and col_cnt is left as it was.
                x_col = 0
                y_col = 2
                s_col = 1

                x_hdr = "Inlet Pressure"
                y_hdr = "Flow Rate, "
                s_hdr = "Outlet Pressure"

                graph_title = "Pipe Flow Rate"
                Text = graph_title & " Values..."

            '==========================================================================================
            Case 11  '    Standard volumes...
            '==========================================================================================

                p2 = calc_tbl_qstd_p2
                ' The standard-volume case loads the second pressure and temperature and both flow
                ' rates q1 and q2.
                q1 = calc_tbl_qstd_q1
                q2 = calc_tbl_qstd_q2
                t2 = calc_tbl_qstd_t2

                ' calc_item names the volume being tabulated. "Q1" computes measured volumes and
                ' describes the given base rate q2 using unit qus2. "Q2" computes base volumes and
                ' describes the measured rate q1 using unit qus1.
                Select Case calc_item

                    Case "Q1"
                        str_1 = "Measured "
                        qus = calc_tbl_qstd_qus2
                        ' The number shown is q2 divided by Calc_Fact for unit qus and formatted
                        ' with DEC(16).FORMAT_STR, followed by the unit name. The Q2 branch does
                        ' the same with q1.
                        calc_method_str = "Base Flow Rate Of " & Format(q2 / Calc_Fact("VOLUS", qus, 0), DEC(16).FORMAT_STR) & " " & qus

                    Case "Q2"
                        str_1 = "Base "
                        qus = calc_tbl_qstd_qus1
                        calc_method_str = "Measured Flow Rate Of " & Format(q1 / Calc_Fact("VOLUS", qus, 0), DEC(16).FORMAT_STR) & " " & qus

                End Select

                ' If calc_item is neither "Q1" nor "Q2", str_1 stays empty and calc_method_str
                ' keeps the value copied from calc_tbl_calc_method_str.
                str_0 = "Volume Table: " & calc_method_str

                ' str_1 adds a prefix to the labels, giving "Measured Volume Values..." or "Base
                ' Volume Values...".
                LBL_CAP.Text = str_1 & "Volume Values..."
                LBL_YUS.Text = str_1 & "Volume Units:"

                LBL_X_MIN.Text = "Flowing Pressure - Min:"
                LBL_X_MAX.Text = "Flowing Pressure - Max:"

                LBL_S_MIN.Text = "Flowing Temperature - Min:"
                LBL_S_MAX.Text = "Flowing Temperature - Max:"

                If Not pus_abs Then Call FNCT_LIST.Make_List_Units(UNIT_LST_XUS, "PUS", -1)
                Call FNCT_LIST.Make_List_Units(UNIT_LST_XUS, "PUS_ABS", 0)
                Call FNCT_LIST.Make_List_Units(UNIT_LST_SUS, "TUS", -1)
                ' Results here are volumes, so the Y list uses VOLUS rather than the flow-rate QUS
                ' list.
                Call FNCT_LIST.Make_List_Units(UNIT_LST_YUS, "VOLUS", -1)

                UNIT_LST_SUS.Visible = True
                UNITS_S_MIN.Visible = False

                x_hdr = "Flowing Pressure"
                ' For example, "Base " joins to give the header "Base Volume, ".
                y_hdr = str_1 & "Volume, "
                s_hdr = "Flowing Temperature"

                ' The second Select on the same calc_item picks the title. For any other value,
                ' graph_title keeps its earlier value, and the caption is built from it.
                Select Case calc_item

                    Case "Q1"
                        graph_title = "Flowing/Measured Volume"

                    Case "Q2"
                        graph_title = "Standard/Base Volume"

                End Select

                Text = graph_title & " Values..."


            '==========================================================================================
            Case 12  '    Hydrate formation...
            '==========================================================================================

                calc_method = calc_tbl_calc_method
                ' The hydrate case takes x from calc_tbl_hydrate_x. Its caption is set again from
                ' graph_title after the inner Select.
                x = calc_tbl_hydrate_x

                Text = "Hydrate Formation Values..."
                str_0 = "Hydrate Formation Table For: " & calc_method_str

                ' calc_item 0 tabulates formation temperature against pressure. calc_item 1 swaps
                ' the axes and tabulates pressure against temperature.
                Select Case calc_item

                    Case 0

                        LBL_YUS.Text = "Temperature Units:"
                        LBL_X_MIN.Text = "Pressure - Minimum:"
                        LBL_X_MAX.Text = "Pressure - Maximum:"

                        If Not pus_abs Then Call FNCT_LIST.Make_List_Units(UNIT_LST_XUS, "PUS", -1)
                        Call FNCT_LIST.Make_List_Units(UNIT_LST_XUS, "PUS_ABS", 0)
                        Call FNCT_LIST.Make_List_Units(UNIT_LST_YUS, "TUS", -1)

                        x_hdr = "Pressure"
                        y_hdr = "Temperature, "

                        graph_title = "Hydrate Formation Temperature"

                    Case 1

                        LBL_YUS.Text = "Pressure Units:"
                        LBL_X_MIN.Text = "Temperature - Minimum:"
                        LBL_X_MAX.Text = "Temperature - Maximum:"

                        ' In this branch the pressure unit calls go to the Y list and temperature
                        ' goes to the X list, mirroring calc_item 0.
                        If Not pus_abs Then Call FNCT_LIST.Make_List_Units(UNIT_LST_YUS, "PUS", -1)
                        Call FNCT_LIST.Make_List_Units(UNIT_LST_YUS, "PUS_ABS", 0)
                        Call FNCT_LIST.Make_List_Units(UNIT_LST_XUS, "TUS", -1)

                        x_hdr = "Temperature"
                        y_hdr = "Pressure, "

                        graph_title = "Hydrate Formation Pressure"

                End Select

                ' Both hydrate layouts have one input and one result column, so the S controls are
                ' hidden.
                idx_1 = 1
                y_col = 1
                s_col = -1
                col_cnt = 2

                Text = graph_title & " Values..."
                LBL_CAP.Text = Text

            '==========================================================================================
            Case 13   '    Atmospheric Pressure...
            '==========================================================================================

                Select Case calc_item

                    ' calc_item is matched as the text "0" or "1". "0" gives elevation from
                    ' pressure, and "1" gives pressure from elevation.
                    Case "0"

                        Text = "Elevation Values..."
                        str_0 = "Elevation Table For: "
                        LBL_YUS.Text = "Elevation Units:"

                        LBL_X_MIN.Text = "Pressure - Minimum:"
                        LBL_X_MAX.Text = "Pressure - Maximum:"

                        ' Only absolute pressure units are listed, since no gauge PUS call is made
                        ' in either branch. Here PUS_ABS is called with -1, and the length list
                        ' LUS with 0.
                        Call FNCT_LIST.Make_List_Units(UNIT_LST_XUS, "PUS_ABS", -1)
                        Call FNCT_LIST.Make_List_Units(UNIT_LST_YUS, "LUS", 0)

                        x_hdr = "Pressure"
                        y_hdr = "Elevation, "
                        s_hdr = ""

                        graph_title = "Elevation vs Atmospheric Pressure"

                    Case "1"

                        Text = "Atmospheric Pressure Values..."
                        str_0 = "Atmosperic Pressure Table For: "
                        LBL_YUS.Text = "Pressure Units:"

                        LBL_X_MIN.Text = "Elevation - Minimum:"
                        LBL_X_MAX.Text = "Elevation - Maximum:"

                        Call FNCT_LIST.Make_List_Units(UNIT_LST_XUS, "LUS", 0)
                        Call FNCT_LIST.Make_List_Units(UNIT_LST_YUS, "PUS_ABS", -1)

                        x_hdr = "Elevation"
                        y_hdr = "Pressure, "
                        s_hdr = ""

                        graph_title = "Atmospheric Pressure vs Elevation"

                End Select

                ' The suffix is added after either branch, for example "Elevation Table For: "
                ' followed by the method text and " Calculation Method".
                str_0 = str_0 & calc_method_str & " Calculation Method"
                LBL_CAP.Text = Text
                ' Both atmospheric layouts use two columns with no S variable, so idx_1 hides the
                ' S controls.
                idx_1 = 1
                y_col = 1
                s_col = -1
                col_cnt = 2

            '==========================================================================================
            Case 14     '    Thermodynamic values...
            '==========================================================================================

                calc_method = calc_tbl_calc_method

                ' This caption is replaced later by the one built from graph_title.
                Text = "Thermodynamic Property Values..."

                LBL_X_MIN.Text = "Pressure - Minimum:"
                LBL_X_MAX.Text = "Pressure - Maximum:"
                LBL_S_MIN.Text = "Temperature - Minimum:"
                LBL_S_MAX.Text = "Temperature - Maximum:"

                ' Thermodynamic tables use the compressibility layout: pressure on X and
                ' temperature on S.
                If Not pus_abs Then Call FNCT_LIST.Make_List_Units(UNIT_LST_XUS, "PUS", -1)

                Call FNCT_LIST.Make_List_Units(UNIT_LST_XUS, "PUS_ABS", 0)

                Call FNCT_LIST.Make_List_Units(UNIT_LST_SUS, "TUS", -1)

                UNIT_LST_SUS.Visible = True
                UNITS_S_MIN.Visible = False

                x_hdr = "Pressure"
                s_hdr = "Temperature"

                UNIT_LST_SUS.Visible = True
                UNITS_S_MIN.Visible = False

                ' calc_method picks the wording pieces and the extra inputs. Method 0 loads
                ' pp_single and uses "Real Gas", "Specific", "Constant Pressure" and "Constant
                ' Volume". Methods 1 and 2 load x_double and use "Isobaric" and "Isochoric". Only
                ' method 1 also loads pp_single.
                Select Case calc_method
                    Case 0
                        pp_single = calc_tbl_therm_pp
                        str_4 = "Specific "
                        str_3 = "Real Gas "
                        str_5 = "Constant Pressure "
                        str_2 = "Constant Volume "
                    Case 1 To 2
                        x_double = calc_tbl_therm_x
                        str_5 = "Isobaric "
                        str_2 = "Isochoric "
                        If calc_method <> 2 Then pp_single = calc_tbl_therm_pp
                End Select

                ' calc_item picks the property and its unit list. For calc_item 4, method 0 gives
                ' "Real Gas Constant Pressure Specific Heat Capacity" and method 1 gives "Isobaric
                ' Heat Capacity". The header is "Cp, " in both.
                Select Case calc_item

                    Case 1

                        str_1 = str_3 & str_4 & "Enthalpy"
                        Call FNCT_LIST.Make_List_Units(UNIT_LST_YUS, "ENTHALPY", -1)
                        LBL_YUS.Text = "Enthalpy Units:"
                        y_hdr = str_1 & ", "

                    Case 2

                        str_1 = str_3 & str_4 & "Entropy"
                        Call FNCT_LIST.Make_List_Units(UNIT_LST_YUS, "ENTROPY", -1)
                        LBL_YUS.Text = "Entropy Units:"
                        y_hdr = str_1 & ", "

                    Case 3

                        str_1 = str_3 & str_2 & str_4 & "Heat Capacity"
                        ' Cv and Cp are listed with the ENTROPY unit set, the same one used for
                        ' entropy.
                        Call FNCT_LIST.Make_List_Units(UNIT_LST_YUS, "ENTROPY", -1)
                        LBL_YUS.Text = "Cv Units:"
                        y_hdr = "Cv, "

                    Case 4

                        str_1 = str_3 & str_5 & str_4 & "Heat Capacity"
                        Call FNCT_LIST.Make_List_Units(UNIT_LST_YUS, "ENTROPY", -1)
                        LBL_YUS.Text = "Cp Units:"
                        y_hdr = "Cp, "

                    Case 5

                        ' The Joule-Thomson name is fixed, so the method pieces do not affect it.
                        str_1 = "Joule-Thomson Coefficient"
                        Call FNCT_LIST.Make_List_Units(UNIT_LST_YUS, "JTUS", -1)
                        LBL_YUS.Text = "JT Units:"
                        y_hdr = str_1 & ", "

                End Select

                ' For example, "Enthalpy Table For: " followed by calc_method_str. If calc_item
                ' matches no case, str_1 stays empty and the name begins with " Table For: ".
                str_0 = str_1 & " Table For: " & calc_method_str

                graph_title = str_1

                Text = graph_title & " Values..."
                LBL_CAP.Text = Text

            '==========================================================================================
            Case Else

                ' Any other table index shows this text as both caption and table name. Both flags
                ' are set, so the X inputs are disabled and the S inputs hidden.
                str_0 = "*** Unsupported Table Type ***"
                Text = str_0

                idx_0 = 1
                idx_1 = 1

                '==========================================================================================

        End Select

        '===============================================================================
        'Flags...
        '===============================================================================

        If idx_0 Then

            'No need to set x min/max or increment.
            LBL_X_MIN.Enabled = False
            ' Only the unsupported-table branch sets idx_0. The X controls are disabled, not
            ' hidden, so they stay on screen, and nothing in this method enables them again.
            LBL_X_MAX.Enabled = False
            LBL_X_INC.Enabled = False

            DAT_X_MIN.Enabled = False
            DAT_X_MAX.Enabled = False
            DAT_X_INC.Enabled = False

            UNITS_X_MAX.Enabled = False
            UNITS_X_INC.Enabled = False

            UNIT_LST_XUS.Enabled = False

        End If

        ' idx_1 is set by the turbine, rotary, single-input sonic, hydrate, atmospheric and
        ' unsupported cases. For those, this block hides UNIT_LST_SUS even after a case made it
        ' visible.
        If idx_1 Then

            'S values not used.
            UNIT_LST_SUS.Visible = False

            ' No branch in this method sets these S labels or data fields visible again, so once
            ' hidden they stay hidden for later calls.
            LBL_S_MIN.Visible = False
            LBL_S_MAX.Visible = False
            LBL_S_INC.Visible = False

            DAT_S_MIN.Visible = False
            DAT_S_MAX.Visible = False
            DAT_S_INC.Visible = False

            ' UNITS_S_MIN is hidden as well, overriding the relief-valve and pipe-flow style of
            ' showing it in place of the S list.
            UNITS_S_MIN.Visible = False
            UNITS_S_MAX.Visible = False
            UNITS_S_INC.Visible = False

        End If

        '===============================================================================
        'Assign names...
        '===============================================================================

        DAT_NAME.Text = str_0

    End Sub

End Class
