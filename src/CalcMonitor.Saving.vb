Option Strict Off
Option Explicit On
Imports System.IO
Imports VB = Microsoft.VisualBasic
Imports System.Math

Partial Friend Class CalcMonitor
    Inherits System.Windows.Forms.Form
    'Local variable(s) to hold property value(s)
    'local variable to hold property value

    ''' <summary>
    ''' Written as the very first line so a reader can tell this station file type apart; PRGM_VER
    ''' follows on the second line.
    ''' </summary>
    Private Const VER_NO As String = "GC61_MON"


    '-----------------------------------------------------
    'SAVE-TO-FILE ROUTINE
    '-----------------------------------------------------
    Public Sub Save_Data(ByRef FILE As String)
        ' With Resume Next, any statement that raises an error is skipped and writing goes on, so
        ' the file is still closed at the end. The order of every write below is the file layout,
        ' and a reader must take lines in exactly this order.
        On Error Resume Next
        ' The loop counters and the list count are Short, so list and grid sizes are held to the
        ' Short range.
        Dim c1, r1, r2, TEMPVAR As Short
        Dim P_TEXT As String

        '--------------------------------------------------------------------
        c1 = FreeFile()
        ' Output mode creates the file or replaces an existing one, and the channel number from
        ' FreeFile is used for every write until FileClose.
        FileOpen(c1, FILE, OpenMode.Output)
        PrintLine(c1, VER_NO)
        PrintLine(c1, PRGM_VER)
        '-------------------------------------------------------------------
        WriteLine(c1, CVal(DAT_EFF_D.Text))
        WriteLine(c1, CVal(DAT_EFF_I.Text))
        WriteLine(c1, CVal(DAT_EFF_S.Text))
        WriteLine(c1, CVal(DAT_MAOPDN.Text))
        WriteLine(c1, CVal(DAT_MAOPINT.Text))
        WriteLine(c1, CVal(DAT_MAOPOUT.Text))
        WriteLine(c1, CVal(DAT_MAOPUP.Text))
        WriteLine(c1, CVal(DAT_PIN_S.Text))
        WriteLine(c1, CVal(DAT_PMON_UP.Text))
        WriteLine(c1, CVal(DAT_PSET_DN.Text))
        WriteLine(c1, CVal(DAT_PSET_UP.Text))
        WriteLine(c1, CVal(DAT_QREQ.Text))
        WriteLine(c1, CVal(DAT_T_S.Text))
        WriteLine(c1, CVal(DAT_Z.Text))
        ' Station identification text passes through MakeStr before it is written, while the unit
        ' selections that follow are written as their displayed text.
        PrintLine(c1, MakeStr(DAT_BY.Text))
        PrintLine(c1, MakeStr(DAT_DATE.Text))
        PrintLine(c1, MakeStr(DAT_DIST_ID.Text))
        PrintLine(c1, MakeStr(DAT_LEGAL.Text))
        PrintLine(c1, MakeStr(DAT_LOC.Text))
        PrintLine(c1, MakeStr(DAT_NEXT.Text))
        PrintLine(c1, MakeStr(DAT_PREVIOUS.Text))
        PrintLine(c1, MakeStr(DAT_STA_ID.Text))
        PrintLine(c1, MakeStr(DAT_STA_DESC.Text))
        PrintLine(c1, UNIT_LST_EUS.Text)
        PrintLine(c1, UNIT_LST_PUS1.Text)
        PrintLine(c1, UNIT_LST_PUS2.Text)
        PrintLine(c1, UNIT_LST_PUS3.Text)
        PrintLine(c1, UNIT_LST_PUS4.Text)
        PrintLine(c1, UNIT_LST_QUS.Text)
        PrintLine(c1, UNIT_LST_TUS.Text)
        PrintLine(c1, UNIT_LST_VELUS.Text)
        PrintLine(c1, UNIT_LST_ZUS.Text)
        ' Mode, configuration and equipment choices are saved through Get_List_Itemdata, but the
        ' two regulator choices are saved as their displayed text.
        PrintLine(c1, Get_List_Itemdata(LST_MODE))
        PrintLine(c1, Get_List_Itemdata(LST_CONFIG))
        PrintLine(c1, DAT_LST_DNREG.Text)
        PrintLine(c1, DAT_LST_UPREG.Text)
        PrintLine(c1, Get_List_Itemdata(DAT_LST_EQ_D))
        PrintLine(c1, Get_List_Itemdata(DAT_LST_EQ_I))
        PrintLine(c1, Get_List_Itemdata(DAT_LST_EQ_S))
        '------------------------------------------------------------------
        TEMPVAR = CShort(COMP_SUPPLY.Items.Count - 1)
        PrintLine(c1, TEMPVAR)
        For r1 = 0 To TEMPVAR
            PrintLine(c1, COMP_SUPPLY.Items(r1).ToString)
        Next r1
        '------------------------------------------------------------------
        TEMPVAR = CShort(COMP_INT.Items.Count - 1)
        PrintLine(c1, TEMPVAR)
        For r1 = 0 To TEMPVAR
            PrintLine(c1, COMP_INT.Items(r1).ToString)
        Next r1
        '------------------------------------------------------------------
        TEMPVAR = CShort(COMP_OUT.Items.Count - 1)
        PrintLine(c1, TEMPVAR)
        For r1 = 0 To TEMPVAR
            PrintLine(c1, COMP_OUT.Items(r1).ToString)
        Next r1
        '------------------------------------------------------------------
        TEMPVAR = CShort(COMP_DOWN.Items.Count - 1)
        PrintLine(c1, TEMPVAR)
        For r1 = 0 To TEMPVAR
            PrintLine(c1, COMP_DOWN.Items(r1).ToString)
        Next r1
        '------------------------------------------------------------------
        PrintLine(c1, Get_List_Itemdata(LST_MDL))
        PrintLine(c1, Get_List_Itemdata(LST_CODE))
        ' Write_GP writes the gas properties to the same channel, so its output sits between the
        ' code choice and the requirement rows.
        Write_GP(c1, GP)

        ' Each requirement row writes three lines: D_FACT, SPEC and the matching PRTG entry. The
        ' row count itself is not written, so a reader must know how many rows to expect.
        With GRD_REQS
            For r2 = 0 To .RowCount() - 1
                PrintLine(c1, .Rows(r2).Cells("D_FACT").Value)
                PrintLine(c1, .Rows(r2).Cells("SPEC").Value)
                PrintLine(c1, PRTG(r2))
            Next r2
        End With

        P_TEXT = ""
        ' The match block is framed by marker lines. Inside it, each of the three GRD_LIMITS rows
        ' writes cells 1 and 2 followed by a unit text: flow units for row 0, UNIT_LST_PUS1 for
        ' row 1 and UNIT_LST_PUS3 for row 2.
        PrintLine(c1, "[/MATCH_VALUES]")
        PrintLine(c1, CK_INCLUDE.CheckState)
        PrintLine(c1, GRD_LIMITS.Rows(0).Cells(1).Value)
        PrintLine(c1, GRD_LIMITS.Rows(0).Cells(2).Value)
        PrintLine(c1, UNIT_LST_QUS.Text)
        PrintLine(c1, GRD_LIMITS.Rows(1).Cells(1).Value)
        PrintLine(c1, GRD_LIMITS.Rows(1).Cells(2).Value)
        PrintLine(c1, UNIT_LST_PUS1.Text)
        PrintLine(c1, GRD_LIMITS.Rows(2).Cells(1).Value)
        PrintLine(c1, GRD_LIMITS.Rows(2).Cells(2).Value)
        PrintLine(c1, UNIT_LST_PUS3.Text)
        ' Base pressure and temperature with their units are repeated here from GP, after Write_GP
        ' has already written the whole set.
        PrintLine(c1, GP.PB)
        PrintLine(c1, GP.PBUS)
        PrintLine(c1, GP.TB)
        PrintLine(c1, GP.TBUS)
        ' The station description is written here as raw text, whereas the earlier copy went
        ' through MakeStr.
        PrintLine(c1, DAT_STA_DESC.Text)
        PrintLine(c1, DAT_DRAW.Text)
        PrintLine(c1, "[MATCH_VALUES/]")
        ' The report fields follow the closing marker, with the notes last; notes that contain
        ' line breaks span several file lines.
        PrintLine(c1, LOCAL_TITLE)
        PrintLine(c1, LOCAL_PROJECT)
        PrintLine(c1, LOCAL_PREPARED)
        PrintLine(c1, LOCAL_REVIEWED)
        PrintLine(c1, LOCAL_NOTES)
        '------------------------------------------------------------------
        FileClose(c1)
        CHANGED = False
        ' Restores normal error handling before returning.
        On Error GoTo 0
    End Sub

End Class
