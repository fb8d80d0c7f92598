Partial Friend Class CalcGasProp
    Inherits System.Windows.Forms.Form

#Region "Private Procedures"
    '******************************************************************************
    'Attempts to adjust the total composition to equal 100%
    '******************************************************************************
    Private Sub Force_Comp()

        ' Each pass scales the 24 composition fields so their total becomes 100, writes them back
        ' rounded, and rechecks the form total. If rounding leaves the total off, it rescales from
        ' the rounded values.
        Dim i As Short
        Dim TOTAL_Adj As Single
        Dim MSG_STR As String

        MSG_STR = ""

        Dim tempTot As Single
        Dim tempTotAdj As Single
        Dim N As Integer
        Dim Ct As Integer

        ' N starts at 0 and the loop exits once N >= Ct after a pass, so at most six scaling
        ' passes run before the loop gives up, even if the total still differs from 100.
        Ct = 5       'Loop cycles
        Dim Frm As String

        ' Frm shows one more decimal than the DEC(35) format, so the written values keep more
        ' precision than the total is judged at. For example, "0.00" becomes "0.000" and "0"
        ' becomes "0.0".
        Frm = DEC(35).FORMAT_STR
        If Len(Frm) > 1 Then
            Frm = Frm & "0"
        Else
            Frm = Frm & ".0"
        End If

        N = 0
        ' Indexes 0 to 23 follow the fixed component order, Methane through Other. Get_GC54 and
        ' the property functions use the same order.
        Dim Val1(23) As Single
        Dim Val2(23) As Single

        Val1(0) = CVal(DAT_METHANE.Text) : Val1(1) = CVal(DAT_ETHYLENE.Text) : Val1(2) = CVal(DAT_ETHANE.Text) : Val1(3) = CVal(DAT_PROPANE.Text)
        Val1(4) = CVal(DAT_IBUTANE.Text) : Val1(5) = CVal(DAT_NBUTANE.Text) : Val1(6) = CVal(DAT_IPENTANE.Text) : Val1(7) = CVal(DAT_NPENTANE.Text)
        Val1(8) = CVal(DAT_HEXANE.Text) : Val1(9) = CVal(DAT_HEPTANE.Text) : Val1(10) = CVal(DAT_OCTANE.Text) : Val1(11) = CVal(DAT_NONANE.Text)
        Val1(12) = CVal(DAT_DECANE.Text) : Val1(13) = CVal(DAT_AIR.Text) : Val1(14) = CVal(DAT_WATER.Text) : Val1(15) = CVal(DAT_ARGON.Text)
        Val1(16) = CVal(DAT_CMONOXIDE.Text) : Val1(17) = CVal(DAT_CDIOXIDE.Text) : Val1(18) = CVal(DAT_HSULFIDE.Text) : Val1(19) = CVal(DAT_HELIUM.Text)
        Val1(20) = CVal(DAT_HYDROGEN.Text) : Val1(21) = CVal(DAT_NITROGEN.Text) : Val1(22) = CVal(DAT_OXYGEN.Text) : Val1(23) = CVal(DAT_OTHER.Text)

        ' The raw sum is kept unrounded because the scaling below divides by it.
        tempTot = 0
        For i = 0 To 23
            tempTot = tempTot + Val1(i)
        Next i

        ' The decision uses the total rounded to the DEC(35) format, so a sum within that rounding
        ' of 100 counts as exactly 100 and nothing is changed. A rounded total of 0 is stopped
        ' here, before the division by tempTot.
        Select Case CVal((Format$(tempTot, DEC(35).FORMAT_STR)))
            Case 100 'Equals 100
                MSG_STR = "The Composition Total Equals 100% - No Adjustment Required..."
                MsgBox(MSG_STR, vbInformation, "LantaNia Message...")
                GoTo FORCE_Comp_End
            Case 0
                MSG_STR = "Unable To Adjust - No Composition Values Entered..."
                MsgBox(MSG_STR, vbCritical, "LantaNia Error...")
                GoTo FORCE_Comp_End
            Case Is > 100
                MSG_STR = "The Composition Total Is Greater Than 100% (" & Format$(tempTot, DEC(35).FORMAT_STR) & ")." & LINEFEED
                MSG_STR = MSG_STR & "To Force The The Composition Total To Equal 100% Each Component Amount Will Be Reduced By A Prorated Amount." & LINEFEED
                MSG_STR = MSG_STR & "Proceed With The Change..."
            Case Is < 100
                MSG_STR = "The Composition Total Is Less Than 100% (" & Format$(tempTot, DEC(35).FORMAT_STR) & ")." & LINEFEED
                MSG_STR = MSG_STR & "To Force The The Composition Total To Equal 100% Each Component Amount Will Be Increased By A Prorated Amount." & LINEFEED
                MSG_STR = MSG_STR & "Proceed With The Change..."
        End Select

        ' Nothing is changed unless the user answers Yes. Both the over and the under case reach
        ' this prompt.
        If MsgBox(MSG_STR, vbQuestion + vbYesNo, "LantaNia Message...") = vbYes Then

            Do
                ' tempTotAdj is positive when the total is above 100 and negative when below. Each
                ' component gives up or gains its own share of it.
                tempTotAdj = tempTot - 100

                For i = 0 To 23
                    ' This equals Val1(i) * 100 / tempTot. For example, a total of 98 with methane
                    ' at 49 gives 49 - (49 / 98) * (-2) = 50, and a zero component stays zero.
                    Val2(i) = Val1(i) - (Val1(i) / tempTot) * tempTotAdj
                Next i

                ' Only fields that already hold text are rewritten, so blank components stay blank
                ' and are not filled with a formatted zero.
                If DAT_METHANE.Text <> "" Then DAT_METHANE.Text = Format$(Val2(0), Frm)
                If DAT_ETHYLENE.Text <> "" Then DAT_ETHYLENE.Text = Format$(Val2(1), Frm)
                If DAT_ETHANE.Text <> "" Then DAT_ETHANE.Text = Format$(Val2(2), Frm)
                If DAT_PROPANE.Text <> "" Then DAT_PROPANE.Text = Format$(Val2(3), Frm)
                If DAT_IBUTANE.Text <> "" Then DAT_IBUTANE.Text = Format$(Val2(4), Frm)
                If DAT_NBUTANE.Text <> "" Then DAT_NBUTANE.Text = Format$(Val2(5), Frm)
                If DAT_IPENTANE.Text <> "" Then DAT_IPENTANE.Text = Format$(Val2(6), Frm)
                If DAT_NPENTANE.Text <> "" Then DAT_NPENTANE.Text = Format$(Val2(7), Frm)
                If DAT_HEXANE.Text <> "" Then DAT_HEXANE.Text = Format$(Val2(8), Frm)
                If DAT_HEPTANE.Text <> "" Then DAT_HEPTANE.Text = Format$(Val2(9), Frm)
                If DAT_OCTANE.Text <> "" Then DAT_OCTANE.Text = Format$(Val2(10), Frm)
                If DAT_NONANE.Text <> "" Then DAT_NONANE.Text = Format$(Val2(11), Frm)
                If DAT_DECANE.Text <> "" Then DAT_DECANE.Text = Format$(Val2(12), Frm)
                If DAT_AIR.Text <> "" Then DAT_AIR.Text = Format$(Val2(13), Frm)
                If DAT_WATER.Text <> "" Then DAT_WATER.Text = Format$(Val2(14), Frm)
                If DAT_ARGON.Text <> "" Then DAT_ARGON.Text = Format$(Val2(15), Frm)
                If DAT_CMONOXIDE.Text <> "" Then DAT_CMONOXIDE.Text = Format$(Val2(16), Frm)
                If DAT_CDIOXIDE.Text <> "" Then DAT_CDIOXIDE.Text = Format$(Val2(17), Frm)
                If DAT_HSULFIDE.Text <> "" Then DAT_HSULFIDE.Text = Format$(Val2(18), Frm)
                If DAT_HELIUM.Text <> "" Then DAT_HELIUM.Text = Format$(Val2(19), Frm)
                If DAT_HYDROGEN.Text <> "" Then DAT_HYDROGEN.Text = Format$(Val2(20), Frm)
                If DAT_NITROGEN.Text <> "" Then DAT_NITROGEN.Text = Format$(Val2(21), Frm)
                If DAT_OXYGEN.Text <> "" Then DAT_OXYGEN.Text = Format$(Val2(22), Frm)
                If DAT_OTHER.Text <> "" Then DAT_OTHER.Text = Format$(Val2(23), Frm)

                ' The pass is judged by the form's own total box, not by the computed sum.
                TOTAL_Adj = CSng(DAT_TOTAL.Text)

                ' Comparing against 100 formatted through Frm means a match is judged at the same
                ' precision the fields were written with.
                If TOTAL_Adj = CDbl(Format$(100.0F, Frm)) Then Exit Do

                ' The next pass starts from the rounded text now in the fields, so each rescale
                ' corrects the rounding error left by the previous pass.
                Val1(0) = CVal(DAT_METHANE.Text) : Val1(1) = CVal(DAT_ETHYLENE.Text) : Val1(2) = CVal(DAT_ETHANE.Text) : Val1(3) = CVal(DAT_PROPANE.Text)
                Val1(4) = CVal(DAT_IBUTANE.Text) : Val1(5) = CVal(DAT_NBUTANE.Text) : Val1(6) = CVal(DAT_IPENTANE.Text) : Val1(7) = CVal(DAT_NPENTANE.Text)
                Val1(8) = CVal(DAT_HEXANE.Text) : Val1(9) = CVal(DAT_HEPTANE.Text) : Val1(10) = CVal(DAT_OCTANE.Text) : Val1(11) = CVal(DAT_NONANE.Text)
                Val1(12) = CVal(DAT_DECANE.Text) : Val1(13) = CVal(DAT_AIR.Text) : Val1(14) = CVal(DAT_WATER.Text) : Val1(15) = CVal(DAT_ARGON.Text)
                Val1(16) = CVal(DAT_CMONOXIDE.Text) : Val1(17) = CVal(DAT_CDIOXIDE.Text) : Val1(18) = CVal(DAT_HSULFIDE.Text) : Val1(19) = CVal(DAT_HELIUM.Text)
                Val1(20) = CVal(DAT_HYDROGEN.Text) : Val1(21) = CVal(DAT_NITROGEN.Text) : Val1(22) = CVal(DAT_OXYGEN.Text) : Val1(23) = CVal(DAT_OTHER.Text)

                tempTot = 0
                For i = 0 To 23
                    tempTot = tempTot + Val1(i)
                Next i

                If N >= Ct Then Exit Do
                N = N + 1

            Loop
        End If

' Every path reaches this label, including the equal-to-100 and zero-total exits, so both arrays
' are always released.
FORCE_Comp_End:
        Erase Val1
        Erase Val2

    End Sub


#End Region

    Public Sub Clear_Form()
        ' CHANGED is set before the loading check, so an edit is flagged as a change even while
        ' the form is loading.
        CHANGED = 1
        ' While the form loads, the result boxes and the calculate state are left as they are.
        If FORM_LOADING Then Exit Sub
        ' A checked override box keeps its user-entered value. Only results the calculation would
        ' produce are blanked.
        If CK_HV.Checked = False Then DAT_HV.Text = ""
        If CK_VIS.Checked = False Then DAT_VIS.Text = ""
        If CK_SG.Checked = False Then DAT_SG.Text = ""
        If CK_CPCV.Checked = False Then DAT_CPCV.Text = ""
        ' CALC_DONE is reset and asterisks are added to the button caption, which together mark
        ' the shown results as stale until the next calculation.
        CALC_DONE = 0
        CMD_CALC.Text = "*** Ca&lculate ***"
    End Sub

    ''' <summary>
    ''' Clears every override, including CK_REAL. Since CheckState changes raise CheckStateChanged,
    ''' any handlers tied to these boxes run for each box that was checked.
    ''' </summary>
    Public Sub Clear_Over()
        CK_HV.CheckState = CheckState.Unchecked
        CK_VIS.CheckState = CheckState.Unchecked
        CK_SG.CheckState = CheckState.Unchecked
        CK_CPCV.CheckState = CheckState.Unchecked
        CK_REAL.CheckState = CheckState.Unchecked
    End Sub

    Public Sub Get_GC54(ByRef FILENAME As String)

        Dim I As Short
        Dim J As Short
        Dim LST_UNIT As Short
        Dim T1 As String
        Dim VAL1 As Single
        Dim NC1, NC2 As Short
        Dim TMP1 As Short

        T1 = ""

        ' A failed read or conversion stops the load, tells the user, and still closes the file.
        On Error GoTo GET_GC54_Err

        ' While CALC_OK is 0, CK_Calc takes its Clear_Form branch instead of recalculating. This
        ' keeps the control changes made during the load from triggering calculations.
        CALC_OK = 0

        ' FreeFile supplies an unused file number, which is used for every read below.
        I = FreeFile
        FileOpen(I, FILENAME, OpenMode.Input)

        ' The first comma-delimited field and the rest of that line are read and then discarded,
        ' because T1 is overwritten later.
        Input(I, T1)
        T1 = LineInput(I)

        ' NC1 and NC2 are counts that decide how many integer entries to skip before the
        ' composition values.
        Input(I, NC1)
        Input(I, NC2)

        ' This skips NC2 + 1 entries, since the loop runs from 0 to NC2. For example, NC2 = 3
        ' skips 4 values.
        For J = 0 To NC2
            Input(I, TMP1)
        Next J

        ' This skips NC1 - 99 entries and none when NC1 is below 100. For example, NC1 = 102 skips
        ' 3 values.
        For J = 100 To NC1
            Input(I, TMP1)
        Next J

        ' Composition values are read in the same order as Force_Comp's indexes, and a stored 0 is
        ' shown as a blank field.
        Input(I, VAL1) : If VAL1 <> 0 Then DAT_METHANE.Text = Format$(VAL1, "0.##########") Else DAT_METHANE.Text = ""
        Input(I, VAL1) : If VAL1 <> 0 Then DAT_ETHYLENE.Text = Format$(VAL1, "0.##########") Else DAT_ETHYLENE.Text = ""
        Input(I, VAL1) : If VAL1 <> 0 Then DAT_ETHANE.Text = Format$(VAL1, "0.##########") Else DAT_ETHANE.Text = ""
        Input(I, VAL1) : If VAL1 <> 0 Then DAT_PROPANE.Text = Format$(VAL1, "0.##########") Else DAT_PROPANE.Text = ""
        Input(I, VAL1) : If VAL1 <> 0 Then DAT_IBUTANE.Text = Format$(VAL1, "0.##########") Else DAT_IBUTANE.Text = ""
        Input(I, VAL1) : If VAL1 <> 0 Then DAT_NBUTANE.Text = Format$(VAL1, "0.##########") Else DAT_NBUTANE.Text = ""
        Input(I, VAL1) : If VAL1 <> 0 Then DAT_IPENTANE.Text = Format$(VAL1, "0.##########") Else DAT_IPENTANE.Text = ""
        Input(I, VAL1) : If VAL1 <> 0 Then DAT_NPENTANE.Text = Format$(VAL1, "0.##########") Else DAT_NPENTANE.Text = ""
        Input(I, VAL1) : If VAL1 <> 0 Then DAT_HEXANE.Text = Format$(VAL1, "0.##########") Else DAT_HEXANE.Text = ""
        Input(I, VAL1) : If VAL1 <> 0 Then DAT_HEPTANE.Text = Format$(VAL1, "0.##########") Else DAT_HEPTANE.Text = ""
        Input(I, VAL1) : If VAL1 <> 0 Then DAT_OCTANE.Text = Format$(VAL1, "0.##########") Else DAT_OCTANE.Text = ""
        Input(I, VAL1) : If VAL1 <> 0 Then DAT_NONANE.Text = Format$(VAL1, "0.##########") Else DAT_NONANE.Text = ""
        Input(I, VAL1) : If VAL1 <> 0 Then DAT_DECANE.Text = Format$(VAL1, "0.##########") Else DAT_DECANE.Text = ""
        Input(I, VAL1) : If VAL1 <> 0 Then DAT_AIR.Text = Format$(VAL1, "0.##########") Else DAT_AIR.Text = ""
        Input(I, VAL1) : If VAL1 <> 0 Then DAT_WATER.Text = Format$(VAL1, "0.##########") Else DAT_WATER.Text = ""
        Input(I, VAL1) : If VAL1 <> 0 Then DAT_ARGON.Text = Format$(VAL1, "0.##########") Else DAT_ARGON.Text = ""
        Input(I, VAL1) : If VAL1 <> 0 Then DAT_CMONOXIDE.Text = Format$(VAL1, "0.##########") Else DAT_CMONOXIDE.Text = ""
        Input(I, VAL1) : If VAL1 <> 0 Then DAT_CDIOXIDE.Text = Format$(VAL1, "0.##########") Else DAT_CDIOXIDE.Text = ""
        Input(I, VAL1) : If VAL1 <> 0 Then DAT_HSULFIDE.Text = Format$(VAL1, "0.##########") Else DAT_HSULFIDE.Text = ""
        Input(I, VAL1) : If VAL1 <> 0 Then DAT_HELIUM.Text = Format$(VAL1, "0.##########") Else DAT_HELIUM.Text = ""
        Input(I, VAL1) : If VAL1 <> 0 Then DAT_HYDROGEN.Text = Format$(VAL1, "0.##########") Else DAT_HYDROGEN.Text = ""
        Input(I, VAL1) : If VAL1 <> 0 Then DAT_NITROGEN.Text = Format$(VAL1, "0.##########") Else DAT_NITROGEN.Text = ""
        Input(I, VAL1) : If VAL1 <> 0 Then DAT_OXYGEN.Text = Format$(VAL1, "0.##########") Else DAT_OXYGEN.Text = ""
        Input(I, VAL1) : If VAL1 <> 0 Then DAT_OTHER.Text = Format$(VAL1, "0.##########") Else DAT_OTHER.Text = ""

        ' Unit names pass through Convert_Legacy_Units before being selected, so older unit
        ' spellings still match the list entries.
        Input(I, T1) : T1 = Convert_Legacy_Units(T1) : Call Set_List(UNIT_LST_HVUS, T1)
        Input(I, T1) : T1 = Convert_Legacy_Units(T1) : Call Set_List(UNIT_LST_VISUS, T1)
        ' The method is stored as item data, not as list text, and is selected by that value.
        Input(I, LST_UNIT) : Call Set_List_Itemdata(LST_METHOD, LST_UNIT)

        ' Override values are always written, even when 0, unlike the composition fields.
        Input(I, VAL1) : DAT_HV.Text = Format$(VAL1, "0.##########")
        Input(I, VAL1) : DAT_VIS.Text = Format$(VAL1, "0.##########")
        Input(I, VAL1) : DAT_SG.Text = Format$(VAL1, "0.##########")
        Input(I, VAL1) : DAT_CPCV.Text = Format$(VAL1, "0.##########")

        ' The check state is stored as a number. For a 0 state the handler is called directly, so
        ' it runs even when the box was already unchecked and no change event fires.
        Input(I, VAL1) : CK_HV.CheckState = CInt(VAL1) : If VAL1 = 0 Then Call CK_HV_CheckStateChanged(CK_HV, New System.EventArgs())
        Input(I, VAL1) : CK_VIS.CheckState = CInt(VAL1) : If VAL1 = 0 Then Call CK_VIS_CheckStateChanged(CK_VIS, New System.EventArgs())
        Input(I, VAL1) : CK_SG.CheckState = CInt(VAL1) : If VAL1 = 0 Then Call CK_SG_CheckStateChanged(CK_SG, New System.EventArgs())
        Input(I, VAL1) : CK_CPCV.CheckState = CInt(VAL1) : If VAL1 = 0 Then Call CK_CPCV_CheckStateChanged(CK_CPCV, New System.EventArgs())

        Input(I, VAL1) : CK_REAL.CheckState = CInt(VAL1) : If VAL1 = 0 Then Call CK_REAL_CheckStateChanged(CK_REAL, New System.EventArgs())

        ' Read_GP_GC60 reads the next section of the same open file into GP. It must stay between
        ' the check states and the report lines to keep the file order.
        Call Read_GP_GC60(I, GP, 0)
        ' Report details are whole lines, so they may contain commas.
        LOCAL_TITLE = LineInput(I)
        LOCAL_PROJECT = LineInput(I)
        LOCAL_PREPARED = LineInput(I)
        LOCAL_REVIEWED = LineInput(I)
        ' The notes are read last, through CalcNotes.Notes_IO, just before the file is closed.
        LOCAL_NOTES = CalcNotes.Notes_IO(I)
        FileClose(I)

        On Error GoTo 0
        Exit Sub

GET_GC54_Err:
        MsgBox("Unable To Read The File " & FILENAME & LINEFEED & Err.Description, vbCritical, "LantaNia Error...")
        Resume GET_GC54_Close
GET_GC54_Close:
        On Error Resume Next
        FileClose(I)
        On Error GoTo 0

    End Sub

    ''' <summary>
    ''' Both sums weight a per-component table by X(J). The ratio divides out the scale of X, so
    ''' fractions and percentages give the same result. For pure methane, 0.526 / 0.4 = 1.315. X
    ''' must have at least 24 entries in the component order.
    ''' </summary>
    Public Function Calc_GEH_CPCV(ByRef X() As Single) As Single

        ' ****************************************************************************
        ' *
        ' * Public Function Calc_GEH_CPCV(ByRef X() As Single) As Single
        ' *
        ' * Purpose:         Calculates the ratio of heat capacities (CP/CV) of the mixture.
        ' *
        ' ****************************************************************************

        Dim J As Short
        Dim HVV, CPCV As Single

        ' Heat capacity at constant volume
        Dim HV() As Single
        ReDim HV(23)
        HV(0) = 0.4 ' Methane
        HV(1) = 0.296 ' Ethylene
        HV(2) = 0.347 ' Ethane
        HV(3) = 0.343 ' Propane
        HV(4) = 0.348 ' Isobutane
        HV(5) = 0.361 ' n-Butane
        HV(6) = 0.3605 ' Isopentane
        HV(7) = 0.3699 ' n-Pentane
        HV(8) = 0.3753 ' Hexane
        HV(9) = 0.3794 ' Heptane
        HV(10) = 0.3824 ' Octane
        HV(11) = 0 ' NOT USED
        HV(12) = 0 ' NOT USED
        HV(13) = 0.1711 ' Air
        HV(14) = 0.446 ' Water
        HV(15) = 0.0739 ' Argon
        HV(16) = 0.1779 ' Carbon Monoxide
        HV(17) = 0.1535 ' Carbon Dioxide
        HV(18) = 0.345 ' Hydrogen Sulfide
        HV(19) = 0.7518978 ' Helium
        HV(20) = 2.443 ' Hydrogen
        HV(21) = 0.1772 ' Nitrogen
        HV(22) = 0.1565 ' Oxygen
        HV(23) = 0 ' Other

        ' Nonane, Decane and Other have zero entries in both tables, so they add nothing to either
        ' sum.
        HVV = 0
        For J = 0 To 23
            HVV = X(J) * HV(J) + HVV
        Next J


        ' Heat capacity at constant pressure

        Dim CD() As Single
        ReDim CD(23)
        CD(0) = 0.526 ' Methane
        CD(1) = 0.363 ' Ethylene
        CD(2) = 0.409 ' Ethane
        CD(3) = 0.388 ' Propane
        CD(4) = 0.387 ' Isobutane
        CD(5) = 0.397 ' n-Butane
        CD(6) = 0.388 ' Isopentane
        CD(7) = 0.3974 ' n-Pentane
        CD(8) = 0.3984 ' Hexane
        CD(9) = 0.3992 ' Heptane
        CD(10) = 0.3998 ' Octane
        CD(11) = 0 ' NOT USED
        CD(12) = 0 ' NOT USED
        CD(13) = 0.2397 ' Air
        CD(14) = 0.446 ' Water
        CD(15) = 0.1233 ' Argon
        CD(16) = 0.2484 ' Carbon Monoxide
        CD(17) = 0.1989 ' Carbon Dioxide
        CD(18) = 0.456 ' Hydrogen Sulfide
        CD(19) = 1.248 ' Helium
        CD(20) = 3.446 ' Hydrogen
        CD(21) = 0.2485 ' Nitrogen
        CD(22) = 0.219 ' Oxygen
        CD(23) = 0 ' Other

        CPCV = 0
        For J = 0 To 23
            CPCV = X(J) * CD(J) + CPCV
        Next J

        ' A zero denominator, as with an empty composition or one made only of zero-entry
        ' components, returns 0 instead of dividing.
        If HVV = 0 Then
            Calc_GEH_CPCV = 0
        Else
            Calc_GEH_CPCV = CPCV / HVV
        End If

    End Function

    'Ideal Specific Gravity of Mixture
    Public Function CalcSG_Ideal(ByRef X() As Single) As Single

        ' ****************************************************************************
        ' *
        ' * Public Function CalcSG_Ideal(ByRef X() As Single) As Single
        ' *
        ' * Purpose:         Returns ideal specific gravity of mixture.
        ' *
        ' ****************************************************************************

        Dim J As Short
        Dim SGVal As Single

        ' MWS has indexes 0 to 23, which is the range SetMoleWt fills.
        Dim MWS(23) As Single

        Call SetMoleWt(MWS)

        SGVal = 0
        For J = 0 To 23
            ' Each molecular weight is divided by MWS(13), the Air slot. X is used as given, so
            ' only fractions totaling 1 give a gravity directly. Pure methane at 1 gives 16.043 /
            ' 28.9625, about 0.554.
            SGVal = X(J) * MWS(J) / MWS(13) + SGVal
        Next J

        ' The local weight table is zeroed before returning, and the result is already held in
        ' SGVal.
        Array.Clear(MWS, 0, MWS.Length)

        CalcSG_Ideal = SGVal

    End Function

    'Holds Molecular Weight Values
    Public Sub SetMoleWt(ByRef W() As Single)

        ' ****************************************************************************
        ' *
        ' * Public Sub SetMoleWt(ByRef W() As Single)
        ' *
        ' * Purpose:         Sets molecular weight values.
        ' *
        ' ****************************************************************************

        W(0) = 16.043 : W(1) = 28.054 : W(2) = 30.07 : W(3) = 44.097 : W(4) = 58.123 : W(5) = 58.123
        W(6) = 72.15 : W(7) = 72.15 : W(8) = 86.177 : W(9) = 100.204 : W(10) = 114.231
        W(11) = 128.258 : W(12) = 142.285 : W(13) = 28.9625 : W(14) = 18.0153 : W(15) = 39.948
        W(16) = 28.01 : W(17) = 44.01 : W(18) = 34.082 : W(19) = 4.0026 : W(20) = 2.0159
        ' W must have an upper bound of at least 23. Other has weight 0, so it never adds mass to
        ' any weighted sum.
        W(21) = 28.0134 : W(22) = 31.9988 : W(23) = 0#

    End Sub


    ' Viscosity Calculation
    ' Mixture viscosity weighted by mole fraction and the square root of the molecular weight.

    Public Function CalcMU(ByRef X() As Single) As Single

        ' ****************************************************************************
        ' *
        ' * Public Function CalcMU(ByRef X() As Single) As Single
        ' *
        ' * Purpose:         Returns the mixture viscosity.
        ' *
        ' ****************************************************************************

        Dim J As Short
        ' Both tables follow the same 24-slot component order as the composition array X.
        Dim MWS(23) As Single
        Dim V(23) As Single

        Call SetMoleWt(MWS)

        'Viscosities (microPoise)
        V(0) = 107 : V(1) = 101 : V(2) = 89 : V(3) = 75 : V(4) = 71 : V(5) = 73
        ' Octane, Nonane and Decane have zero viscosity here, but their molecular weights are
        ' nonzero. They still add to TMW and so dilute the mixture viscosity.
        V(6) = 66 : V(7) = 66 : V(8) = 63 : V(9) = 59 : V(10) = 0
        V(11) = 0 : V(12) = 0 : V(13) = 179 : V(14) = 95 : V(15) = 224.1
        V(16) = 184 : V(17) = 147 : V(18) = 130 : V(19) = 193 : V(20) = 87
        V(21) = 173 : V(22) = 195.7 : V(23) = 0

        Dim MU As Single
        Dim TMW As Single
        TMW = 0 : MU = 0

        ' MU is a square-root-of-weight mixing average, so the scale of X cancels. For 50/50
        ' methane/ethane, the result is (107 * 4.005 + 89 * 5.484) / (4.005 + 5.484), about 96.6.
        For J = 0 To 23
            MU = X(J) * V(J) * MWS(J) ^ (1 / 2) + MU
            TMW = X(J) * MWS(J) ^ (1 / 2) + TMW
        Next J

        ' TMW is zero for an empty composition or one that is only Other, since Other's weight is
        ' 0. In that case the result is 0 instead of a division by zero.
        If TMW <> 0 Then MU /= TMW Else MU = 0

        Array.Clear(MWS, 0, MWS.Length)
        Array.Clear(V, 0, V.Length)

        CalcMU = MU

    End Function

    ''' <summary>
    ''' This makes the calculate step depend on CALC_OK, which Get_GC54 sets to 0 while loading.
    ''' </summary>
    Public Sub CK_Calc()
        ' ************************************************************************
        '         This routine uses the OLD checkboxes as a calculation trigger.
        '        Programmers should access the public routine CMD_CALC_Click
        ' ************************************************************************
        If CALC_OK Then
            ' The click handler is called directly with the button as sender, so it does the same
            ' work as a user click.
            Call CMD_CALC_Click(CMD_CALC, New System.EventArgs())
        Else
            ' Without a valid calculation state, the stale results are cleared instead of being
            ' recomputed.
            Call Clear_Form()
        End If
    End Sub

End Class
