Imports VB = Microsoft.VisualBasic
Imports System.Math
Partial Friend Class CalcMAOP
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Loads a saved calculation by reading the file strictly in the order it was written, so every
    ''' value must be consumed, even one that is ignored, to keep later reads aligned. A read error
    ''' stops the load, closes the file and tells the user, leaving the fields read so far in
    ''' place. The checked-item list and the test pressure are applied only after the
    ''' file is closed and all the flags are known.
    ''' </summary>
    Public Sub Get_GC50(ByRef DATAFILE As String)
        Dim FUNIT As String = ""
        Dim ITEM_IDX As Short
        Dim TFLOAT As Single
        Dim J As Short
        Dim inLoc As Short

        Dim fileNumber As Short


        ''VB6 had built-in error messages, VBnet has none.
        On Error GoTo LoadFailed

        CALC_OK = 0


        ' Uses sequential file I/O; FileClose below releases the file number.
        fileNumber = FreeFile()
        FileOpen(fileNumber, DATAFILE, OpenMode.Input)


        ''Version, Hint: not used but must be read in.
        Input(fileNumber, FUNIT)
        ''Date used, Hint: not used but must be read in.
        FUNIT = LineInput(fileNumber)

        Dim TEMP As Single
        Dim MTRL_COUNT As Short
        Dim FAC_COUNT As Short


        ' The two counts only tell how many skipped entries follow.
        Input(fileNumber, FAC_COUNT)
        Input(fileNumber, MTRL_COUNT)

        ' Reads MTRL_COUNT + 1 values and discards them; with a count of 2 it consumes three
        ' entries.
        For J = 0 To MTRL_COUNT
            Input(fileNumber, FUNIT)
        Next J

        ' Facility entries are numbered from 100, so FAC_COUNT - 99 values are skipped when
        ' FAC_COUNT is 100 or more, and none otherwise; with 102 it skips three.
        For J = (100) To (FAC_COUNT)
            Input(fileNumber, FUNIT)
        Next J

        ' Dates are stored as OLE Automation serial numbers. A zero or negative value means no
        ' date and leaves the box blank, while 1.0 would show as 12/31/1899.
        Input(fileNumber, TEMP)
        If (TEMP > 0) Then
            ' Invariant culture keeps the month/day/year layout whatever the user's regional
            ' settings are.
            DAT_IDATE.Text = Date.FromOADate(TEMP).ToString("MM/dd/yyyy", System.Globalization.CultureInfo.InvariantCulture)
        Else
            DAT_IDATE.Text = ""
        End If

        Input(fileNumber, TEMP)
        If (TEMP > 0) Then
            DAT_TDATE.Text = Date.FromOADate(TEMP).ToString("MM/dd/yyyy", System.Globalization.CultureInfo.InvariantCulture)
        Else
            DAT_TDATE.Text = ""
        End If


        ''Get input data...
        Input(fileNumber, TEMP)
        DAT_MAXIOP.Text = Format(TEMP, "0.##########")
        ' The test pressure is held back here because the box that receives it depends on the
        ' CK_UNK_TP flag, which is read much later.
        Input(fileNumber, TFLOAT)
        Input(fileNumber, TEMP)
        DAT_DP.Text = Format(TEMP, "0.##########")
        Input(fileNumber, TEMP)
        DAT_YTP.Text = Format(TEMP, "0.##########")
        Input(fileNumber, TEMP)
        DAT_MSAOP.Text = Format(TEMP, "0.##########")

        FUNIT = LineInput(fileNumber)
        ' If the stored diameter is not one of the list entries, it is kept as free text in the
        ' combo box.
        If Not FNCT_LIST.Set_List(DAT_LST_OD, FUNIT) Then DAT_LST_OD.Text = FUNIT


        FUNIT = LineInput(fileNumber)
        ' Older unit names are translated first so they can match the current unit list entries.
        FUNIT = FNCT_UNITS.Convert_Legacy_Units(FUNIT)
        Call FNCT_LIST.Set_List(UNIT_LST_DUS, FUNIT)

        FUNIT = LineInput(fileNumber)
        FUNIT = FNCT_UNITS.Convert_Legacy_Units(FUNIT)
        Call FNCT_LIST.Set_List(UNIT_LST_PUS5, FUNIT)

        FUNIT = LineInput(fileNumber)
        FUNIT = FNCT_UNITS.Convert_Legacy_Units(FUNIT)
        Call FNCT_LIST.Set_List(UNIT_LST_PUS4, FUNIT)

        FUNIT = LineInput(fileNumber)
        FUNIT = FNCT_UNITS.Convert_Legacy_Units(FUNIT)
        Call FNCT_LIST.Set_List(UNIT_LST_PUS1, FUNIT)

        FUNIT = LineInput(fileNumber)
        FUNIT = FNCT_UNITS.Convert_Legacy_Units(FUNIT)
        Call FNCT_LIST.Set_List(UNIT_LST_PUS2, FUNIT)

        FUNIT = LineInput(fileNumber)
        FUNIT = FNCT_UNITS.Convert_Legacy_Units(FUNIT)
        Call FNCT_LIST.Set_List(UNIT_LST_PUS3, FUNIT)

        FUNIT = LineInput(fileNumber)
        FUNIT = FNCT_UNITS.Convert_Legacy_Units(FUNIT)
        Call FNCT_LIST.Set_List(UNIT_LST_PUS6, FUNIT)

        ''Get list data..
        FUNIT = LineInput(fileNumber)
        ' The method is stored by name and mapped back to its item data code before it is
        ' selected.
        TEMP = Map_MAOP_Method(FUNIT)
        ' The method is chosen before facility, material and class because a change of method
        ' rebuilds LST_FAC and LST_CLASS and resets the facility to its first entry. The later
        ' lines then select the saved values within those new lists.
        Call FNCT_LIST.Set_List_Itemdata(LST_METHOD, CShort(TEMP))

        ''Allow the list item to be changed automaticly. This is not what we want. If we can determine
        ''The index that goes with the name, then use the "set_list_itemdata()" function instead.
        FUNIT = LineInput(fileNumber)
        Call FNCT_LIST.Set_List(LST_FAC, FUNIT)

        FUNIT = LineInput(fileNumber)
        Call FNCT_LIST.Set_List(LST_MTRL, FUNIT)

        FUNIT = LineInput(fileNumber)
        Call FNCT_LIST.Set_List(LST_CLASS, FUNIT)

        ''Checked boxes, ID, TP, DP, YTP|--> True,1,-1,0,-1,0,0...
        Input(fileNumber, ITEM_IDX)
        Dim LST_COUNT As Short
        ' The first number is how many checked-item codes follow. A count of 0 gives -1 here, so
        ' neither the read loop nor the later matching loop runs.
        LST_COUNT = ITEM_IDX - 1
        ' VB array bounds are upper limits, so this array holds ITEM_IDX + 1 elements, one more
        ' than is filled.
        Dim LST_DATA(ITEM_IDX) As Short
        For J = 0 To LST_COUNT
            Input(fileNumber, LST_DATA(J))
        Next J
        Call Input(fileNumber, TEMP)
        ' The stored number converts to a CheckState: 0 is Unchecked, 1 is Checked and 2 is
        ' Indeterminate.
        CK_UNK_ID.CheckState = TEMP
        Call Input(fileNumber, TEMP)
        CK_UNK_TP.CheckState = TEMP
        Call Input(fileNumber, TEMP)
        CK_UNK_DP.CheckState = TEMP
        Call Input(fileNumber, TEMP)
        CK_UNK_YTP.CheckState = TEMP

        ''Set the data value AFTER the checkbox UNK_DP flags are set.
        Input(fileNumber, TEMP)
        ' Written after the four unknown flags so that their change handlers cannot overwrite the
        ' loaded value.
        DAT_MSP.Text = Format(TEMP, "0.##########")

        ''Project info
        LOCAL_TITLE = LineInput(fileNumber)
        LOCAL_PROJECT = LineInput(fileNumber)
        LOCAL_PREPARED = LineInput(fileNumber)
        LOCAL_REVIEWED = LineInput(fileNumber)
        ' Notes_IO reads the remaining notes from the same open file, so it must come last before
        ' the file is closed.
        LOCAL_NOTES = CalcNotes.Notes_IO(fileNumber)


        FileClose(fileNumber)

        ''VB6 had built-in error messages, VBnet has none.
        On Error GoTo 0

        ''Set the PIPE_OTHER checkbox values next
        With CK_LST_OTHER
            ' Each list item whose item data code appears among the saved codes is checked; saved
            ' codes 104 and 105, for example, check exactly the items carrying those codes. Items
            ' that are not listed keep their current state.
            For inLoc = 0 To CK_LST_OTHER.Items.Count - 1
                For J = 0 To LST_COUNT
                    If (LST_DATA(J) = Get_List_ItemData_Idx(CK_LST_OTHER, inLoc)) Then
                        .SetItemChecked(inLoc, True)
                        Exit For
                    End If
                Next J
            Next inLoc
        End With
        ''Set the Data into the group boxes (groups 0 & 1)...
        If CK_UNK_TP.Checked = True Then
            ' When the test pressure is unknown, the item with code 104 is also checked and the
            ' held-back value goes to DAT_HOP. Otherwise the value fills DAT_TP.
            For inLoc = 0 To CK_LST_OTHER.Items.Count - 1
                If (Get_List_ItemData_Idx(CK_LST_OTHER, inLoc) = 104) Then
                    CK_LST_OTHER.SetItemChecked(inLoc, True)
                End If
            Next inLoc
            DAT_HOP.Text = Format(TFLOAT, "0.##########")
        Else
            DAT_TP.Text = Format(TFLOAT, "0.##########")
        End If

        ''Now that EVERYTHING is set, allow the default to be cleared.. (was - OK for now until other parts are fixed)
        ''Allowing the DAT_MSP (default) to be cleared upon selection is causing some problems.
        ''It should work the same as Item_Check(), but if we use it, DAT_MSP.Text is blanked...
        ''For now, just change all subsequent "Shown" fields as if we do it.

        Clear_Form()
        Exit Sub

LoadFailed:
        FileClose(fileNumber)
        MsgBox("Unable to load " & DATAFILE & ": " & Err.Description, MsgBoxStyle.Exclamation)
    End Sub

    ''' <summary>
    ''' Any change of location class invalidates the result on screen.
    ''' </summary>
    Private Sub LST_CLASS_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles LST_CLASS.SelectedIndexChanged
        Clear_Form()
    End Sub

    Private Sub LST_CLASS_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles LST_CLASS.KeyPress
        ' The key is passed through Form_Key_Press_Clear, and only Enter starts the calculation
        ' check.
        If FNCT_FORMS.Form_Key_Press_Clear(Me, eventArgs, True) = System.Windows.Forms.Keys.Return Then CK_Calc()
    End Sub

    Private Sub LST_FAC_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles LST_FAC.SelectedIndexChanged
        ' Every branch first hides the MSAOP fields and resets the material and other-item setup.
        ' It then reveals MSAOP only for facility code 3, the low-pressure distribution system,
        ' under B31.8 and DOT methods 0 and 3. CSA never shows these fields, and methods 4 and 5
        ' match no case, so their visibility is left as it was.
        FAC_IDX = CShort(Get_List_Itemdata(LST_FAC))
        Select Case METHOD

            Case 1
                ''ASME B31.8 Method

                ''There are certain selections in the "Pipeline Facility" selection for B318 that prevent
                ''the MSAOP value from being relevant to the MAOP calculations.
                LBL_MSAOP.Visible = False
                DAT_MSAOP.Visible = False
                UNIT_LST_PUS3.Visible = False

                ''The next line forces setup of stuff as if "Other" were selected.
                Set_B318_Material(0)
                Set_B318_Other(1)

                ''However, if the facility is the following...
                Select Case FAC_IDX
                    Case 3
                        ''...then we reveal the MSAOP data fields
                        LBL_MSAOP.Visible = True
                        DAT_MSAOP.Visible = True
                        UNIT_LST_PUS3.Visible = True
                End Select

            Case 2
                ''CSA Z662 Method

                ''There are certain selections in the "Pipeline Facility" selection for CSA that prevent the MSAOP value
                ''from being relevant to the MAOP calculations.
                LBL_MSAOP.Visible = False
                DAT_MSAOP.Visible = False
                UNIT_LST_PUS3.Visible = False

                ''The next line forces setup of stuff as if "Other" were selected.
                Set_DOT_Material(0)
                Set_CSA_Other(1)

                ''CSA doesn't need a facility branch, as there are no facilities that affect calculations.
            Case 0, 3
                ''DOT: 192.619(a)(1)
                ''DOT: 192.619(a)(2)

                ''There are certain selections in the "Pipeline Facility" selection for 192.619(a)(2) that preven the
                ''MSAOP value from being relevant to the MAOP calculations.
                LBL_MSAOP.Visible = False
                DAT_MSAOP.Visible = False
                UNIT_LST_PUS3.Visible = False

                ''The next line forces setup of stuff as if "Other" were selected.
                Set_DOT_Material(0)
                Set_DOT_Other(1)

                ''However, if the facility is the following then...
                If FAC_IDX = 3 Then
                    LBL_MSAOP.Visible = True
                    DAT_MSAOP.Visible = True
                    UNIT_LST_PUS3.Visible = True
                End If


        End Select
        ' The material setup above may repopulate LST_MTRL, so the remembered material code is
        ' selected again. A negative result means that code is not in the current list, and the
        ' first entry is taken instead.
        If Set_List_Itemdata(LST_MTRL, MTRL_IDX) < 0 Then
            LST_MTRL.SelectedIndex = 0
        End If
        Clear_Form()
    End Sub

    Private Sub LST_FAC_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles LST_FAC.KeyPress
        If FNCT_FORMS.Form_Key_Press_Clear(Me, eventArgs, True) = System.Windows.Forms.Keys.Return Then CK_Calc()
    End Sub

    Private Sub LST_METHOD_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles LST_METHOD.SelectedIndexChanged
        ' Dispatches to the setup routine for the chosen method code. A code outside 0 to 5 leaves
        ' the form as it was, apart from the reset below.
        METHOD = CShort(Get_List_Itemdata(LST_METHOD))
        Select Case METHOD
            Case 0
                Setup_DOT_619_11()
            Case 1
                Setup_B318()
            Case 2
                Setup_CSA()
            Case 3
                Setup_DOT_619_20()
            Case 4
                Setup_DOT_620_20()
            Case 5
                Setup_DOT_624_20()
        End Select
        ' The setups shown here clear LST_FAC, which drops its selection to -1. Setting index 0
        ' therefore moves the selection and runs the facility handler, which applies the MSAOP
        ' visibility and material setup for the new method.
        LST_FAC.SelectedIndex = 0
        Clear_Form()
    End Sub

    Private Sub LST_METHOD_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles LST_METHOD.KeyPress
        If FNCT_FORMS.Form_Key_Press_Clear(Me, eventArgs, True) = System.Windows.Forms.Keys.Return Then CK_Calc()
    End Sub

    Private Sub LST_MTRL_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles LST_MTRL.SelectedIndexChanged
        ' For the DOT methods, both other-item setups run and the design pressure field is reset
        ' before the code branches on material. Codes 1 and 3 hide and uncheck the yield test
        ' pressure inputs, while code 2 enables the location class list.
        MTRL_IDX = CShort(Get_List_Itemdata(LST_MTRL))
        Select Case METHOD
            Case 0, 3
                Set_DOT_OtherCI()
                ''Other steels
                Set_DOT_OtherSteel()

                ' Puts DAT_DP back into its plain input state, then reapplies the
                ' unknown-design-pressure flag so the field matches its check box.
                Call FNCT_FORMS.Set_Calc(DAT_DP, 0, 0, TT)
                CK_UNK_DP_CheckStateChanged(CK_UNK_DP, New System.EventArgs())


                Select Case MTRL_IDX
                    Case 1
                        LBL_YTP.Visible = False
                        DAT_YTP.Visible = False
                        UNIT_LST_PUS2.Visible = False
                        CK_UNK_YTP.Visible = False
                        CK_UNK_YTP.CheckState = System.Windows.Forms.CheckState.Unchecked

                        ''Class 1, 2, 3, 4...
                    Case 2
                        LBL_CLASS.Enabled = True
                        LST_CLASS.Enabled = True
                        CK_UNK_YTP_CheckStateChanged(CK_UNK_DP, New System.EventArgs())


                    Case 3
                        LBL_YTP.Visible = False
                        DAT_YTP.Visible = False
                        UNIT_LST_PUS2.Visible = False
                        CK_UNK_YTP.Visible = False
                        CK_UNK_YTP.CheckState = System.Windows.Forms.CheckState.Unchecked
                End Select
            Case 1
                ''B31.8
                Set_B318_OtherCI()

                Select Case MTRL_IDX
                    Case 1
                        ' The design factor button is enabled only while the design pressure is
                        ' known; if it is unknown, the button keeps its current state. Material 3
                        ' always disables it.
                        If CK_UNK_DP.CheckState = 0 Then CMD_DFACT.Enabled = True
                    Case 2
                        ''Critical Value...
                        LBL_CLASS.Enabled = True
                        LST_CLASS.Enabled = True

                        If CK_UNK_DP.CheckState = 0 Then CMD_DFACT.Enabled = True
                    Case 3
                        CMD_DFACT.Enabled = False
                End Select
            Case 2
                ''CSA Z662
                Set_CSA_OtherSteel()

                ' Only material code 2 changes anything here, by enabling the location class list.
                Select Case MTRL_IDX
                    Case 1
                    Case 2
                        LBL_CLASS.Enabled = True
                        LST_CLASS.Enabled = True

                End Select
        End Select
        ' Runs after every material change, whatever the method.
        Clear_Form()
    End Sub

    Private Sub LST_MTRL_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles LST_MTRL.KeyPress
        If FNCT_FORMS.Form_Key_Press_Clear(Me, eventArgs, True) = System.Windows.Forms.Keys.Return Then CK_Calc()
    End Sub

    ''' <summary>
    ''' Returns the form to an empty state with no file: inputs, unknown flags, the override,
    ''' checked items and project details are cleared before Clear_Form runs, and the caption is
    ''' restored.
    ''' </summary>
    Public Sub Clear_All()
        Dim J As Short

        CALC_OK = 0

        DAT_LST_OD.Text = ""
        DAT_IDATE.Text = ""
        DAT_TDATE.Text = ""
        DAT_MAXIOP.Text = ""
        DAT_TP.Text = ""
        DAT_DP.Text = ""
        DAT_MSAOP.Text = ""
        DAT_MSP.Text = ""
        DAT_YTP.Text = ""
        DAT_HOP.Text = ""

        CK_UNK_DP.CheckState = 0
        CK_UNK_ID.CheckState = 0
        CK_UNK_TP.CheckState = 0
        CK_UNK_YTP.CheckState = 0
        CK_OVERRIDE.CheckState = 0

        For Each J In CK_LST_OTHER.CheckedIndices
            CK_LST_OTHER.SetItemChecked(J, False)
        Next

        LOCAL_TITLE = ""
        LOCAL_PROJECT = ""
        LOCAL_PREPARED = ""
        LOCAL_REVIEWED = ""
        LOCAL_NOTES = ""

        Call Clear_Form()

        FILENAME = ""
        Text = "Maximum (Allowable) Operating Pressure..."

    End Sub

    ''' <summary>
    ''' Opens a helper design form and waits for it, receiving its design pressure through the
    ''' shared DESIGN_P and DESIGN_P_OPEN values. The helper must clear DESIGN_P_OPEN to end the
    ''' wait and must set DESIGN_P to a nonzero value for the pressure to be applied.
    ''' </summary>
    Public Sub Calc_Design_P()
        ' Zeroing first means that a helper closed without applying, or a material code other than
        ' 1 or 2, leaves DAT_DP unchanged.
        DESIGN_P = 0
        DESIGN_P_OPEN = 1

        Select Case MTRL_IDX
            Case 1
                ' Material 1 uses CalcPDesign and material 2 uses CalcSDesign. The close button is
                ' relabelled so the user sees that it applies the value back to this form.
                CalcPDesign.CMD_CLOSE.Text = "&Apply..."
                CalcPDesign.Show()
                ' Calling the label handler directly opens the helper on its pressure calculation.
                CalcPDesign.CALC_LBL_DP_Click(Nothing, New System.EventArgs()) 'call the desired routine

                ' DoEvents keeps both forms processing messages while this method waits for the
                ' flag to drop.
                While DESIGN_P_OPEN
                    ''A bit dangerous for an endless loop,
                    ''But we want the displayed form to be responsive...
                    System.Windows.Forms.Application.DoEvents()
                End While

            Case 2
                ''Set the min strength; adjust the form default;
                CalcSDesign.CMD_CLOSE.Text = "&Apply..."
                CalcSDesign.Show()
                CalcSDesign.CALC_LBL_P_Click(Nothing, New System.EventArgs()) 'call the desired routine

                While DESIGN_P_OPEN
                    ''A bit dangerous for an endless loop,
                    ''But I made the displayed form responsive...we want it this way!
                    System.Windows.Forms.Application.DoEvents()
                End While
        End Select

        If DESIGN_P Then
            ' The value is formatted with DEC(10).FORMAT_STR, and the pressure unit list is set to
            ' DESIGN_PUS so that number and unit stay consistent.
            DAT_DP.Text = Format(DESIGN_P, DEC(10).FORMAT_STR)
            Call Set_List(UNIT_LST_PUS1, DESIGN_PUS)
        End If
    End Sub

    ''' <summary>
    ''' Prepares the form for DOT method 0 by building a facility list with codes 2, 3 and 0, the
    ''' DOT materials, and location classes 1 to 4. It then reapplies the unknown flags and hides
    ''' the HOP and MSP fields.
    ''' </summary>
    Public Sub Setup_DOT_619_11()
        Dim Dtext As String

        LBL_MSP.Text = "Operator Established MAOP:"
        LBL_MAOP.Text = "Maximum Allowable Operating Pressure:"
        ''Only option for 619.11
        ''Distribution or Non-Distribution Main or Pipeline...
        With LST_FAC
            .Items.Clear()
            .Items.Add(New FNCT_LIST.LISTITEM("Distribution System - High Pressure", 2))
            .Items.Add(New FNCT_LIST.LISTITEM("Distribution System - Low Pressure", 3))
            .Items.Add(New FNCT_LIST.LISTITEM("Non-Distribution Pipeline", 0))
        End With

        Set_DOT_Material(1)
        ' Selects the remembered material again in the rebuilt list.
        Call Set_List_Itemdata(LST_MTRL, MTRL_IDX)

        ''Class 1, 2, 3, 4...
        With LST_CLASS
            ' The previous class text is saved so the same class can be selected again after the
            ' list is rebuilt. For example, "Class 3" carries over from the B31.8 list, while
            ' "Class 1, Division 1" has no match here.
            Dtext = .Text
            .Items.Clear()
            .Items.Add(New FNCT_LIST.LISTITEM("Class 1", 1))
            .Items.Add(New FNCT_LIST.LISTITEM("Class 2", 2))
            .Items.Add(New FNCT_LIST.LISTITEM("Class 3", 3))
            .Items.Add(New FNCT_LIST.LISTITEM("Class 4", 4))
        End With
        Call Set_List(LST_CLASS, Dtext)

        ''HOP is not used by this method, so hide it.

        CK_UNK_DP.Visible = True
        CK_UNK_TP.Visible = True

        ' The handlers are called directly so that the dependent fields follow the current flag
        ' states after the visibility changes above.
        CK_UNK_DP_CheckStateChanged(CK_UNK_DP, New System.EventArgs())
        CK_UNK_TP_CheckStateChanged(CK_UNK_TP, New System.EventArgs())

        DAT_HOP.Visible = False
        LBL_HOP.Visible = False
        UNITS_HOP.Visible = False
        DAT_MSP.Visible = False
        LBL_MSP.Visible = False
        UNITS_MSP.Visible = False
    End Sub

    ''' <summary>
    ''' Prepares the form for B31.8 with four facility entries (codes 2, 3, 0 and 1), the DOT
    ''' materials, and five location classes. Only one test pressure is used, so the yield test
    ''' pressure, the TP unknown flag and the diameter inputs are hidden.
    ''' </summary>
    Public Sub Setup_B318()

        LBL_MSP.Text = "Operator Established MAOP:"

        LBL_MAOP.Text = "Maximum Allowable Operating Pressure:"

        LBL_TP.Text = "Test Pressure:"

        ''First item -- all Facility selections available
        LST_FAC.Visible = True
        LBL_FAC.Visible = True
        With LST_FAC
            .Items.Clear()
            .Items.Add(New FNCT_LIST.LISTITEM("Distribution System - High Pressure", 2))
            .Items.Add(New FNCT_LIST.LISTITEM("Distribution System - Low Pressure", 3))
            .Items.Add(New FNCT_LIST.LISTITEM("Non-Distribution Main or Pipeline Without Services", 0))
            .Items.Add(New FNCT_LIST.LISTITEM("Non-Distribution Main or Pipeline With Services", 1))
        End With

        FAC_IDX = CShort(Get_List_Itemdata(LST_FAC))

        Set_DOT_Material(1)
        Call Set_List_Itemdata(LST_MTRL, MTRL_IDX)

        ''Class 1 Div 1, Division 2, 2, 3, and 4...


        ''FY 2014 B31.8-2014 changes limited to Design factor
        With LST_CLASS
            Dim Dtext As String = .Text
            .Items.Clear()
            ' Codes run from 0 to 4: Division 1 takes 0, Division 2 takes 1, and Classes 2 to 4
            ' keep their own numbers as item data.
            .Items.Add(New FNCT_LIST.LISTITEM("Class 1, Division 1", 0))
            .Items.Add(New FNCT_LIST.LISTITEM("Class 1, Division 2", 1))
            .Items.Add(New FNCT_LIST.LISTITEM("Class 2", 2))
            .Items.Add(New FNCT_LIST.LISTITEM("Class 3", 3))
            .Items.Add(New FNCT_LIST.LISTITEM("Class 4", 4))
            Call Set_List(LST_CLASS, Dtext)
        End With

        ' Unchecking the box before hiding it makes sure a hidden flag is not left checked.
        CK_UNK_YTP.Checked = False
        CK_UNK_YTP.Visible = False

        ''Only ONE test pressure is required for this method, so hide the
        ''YTP and TP text.

        CK_UNK_TP.Checked = False
        CK_UNK_TP.Visible = False

        CK_UNK_DP.Visible = True
        ' Restores DAT_DP to its plain input state before the unknown flag is reapplied below.
        Call FNCT_FORMS.Set_Calc(DAT_DP, 0, 0, TT)
        DAT_LST_OD.Visible = False
        LBL_OD.Visible = False
        UNIT_LST_DUS.Visible = False
        DAT_YTP.Visible = False
        LBL_YTP.Visible = False
        UNIT_LST_PUS2.Visible = False

        CK_UNK_DP_CheckStateChanged(CK_UNK_DP, New System.EventArgs())
        CK_UNK_TP_CheckStateChanged(CK_UNK_TP, New System.EventArgs())

        ' Runs the item-check handler as if item 0 were being unchecked, with its current state as
        ' the old value, so the fields that depend on the other items are refreshed. An empty
        ' CK_LST_OTHER (the first method picked in a new window) has no item 0 and nothing to refresh.
        If CK_LST_OTHER.Items.Count > 0 Then CK_LST_OTHER_ItemCheck(CK_LST_OTHER, New ItemCheckEventArgs(0, CheckState.Unchecked, CK_LST_OTHER.GetItemCheckState(0)))
    End Sub

End Class
