Partial Module FNCT_LIST
    ''' <summary>
    ''' LISTITEM pairs the text shown in a ComboBox with a Long code, so a selected entry carries
    ''' its own code wherever it sits in the list. This matters because most lists below are sorted
    ''' by name, not by code.
    ''' </summary>
    Public Class LISTITEM
        ''' <summary>
        ''' Holds the display text. ToString returns it, so the ComboBox shows it.
        ''' </summary>
        Private ITEM_NAME As String = ""
        ''' <summary>
        ''' Holds the code that ITEMDATA exposes. Entries built without one keep 0.
        ''' </summary>
        Private ITEM_VALUE As Long = 0

        ''' <summary>
        ''' Resets both fields to the same defaults their declarations already give. A blank entry
        ''' therefore shows empty text and carries code 0.
        ''' </summary>
        Public Sub New()                    '() constructor 
            ITEM_NAME = ""
            ITEM_VALUE = 0
        End Sub

        ''' <summary>
        ''' ITEMVALUE is optional, so an entry built with a name only carries code 0. The GP case
        ''' relies on this for each file name it adds.
        ''' </summary>
        Public Sub New(ByVal ITEMNAME As String, Optional ByVal ITEMVALUE As Long = 0) ' constructor 
            ITEM_NAME = ITEMNAME
            ITEM_VALUE = ITEMVALUE
        End Sub

        Public Property ITEMNAME() As String       ' Name property ' 
            Get
                Return ITEM_NAME
            End Get
            Set(ByVal Value As String)
                ITEM_NAME = Value

            End Set
        End Property

        ''' <summary>
        ''' The code read back from a selected entry. Across the EQ, EQ_FIT and EQ_LONG lists the
        ''' same code is used for the same method, so the code stays stable whichever list the entry
        ''' came from.
        ''' </summary>
        Public Property ITEMDATA() As Long
            Get
                Return ITEM_VALUE
            End Get
            Set(ByVal Value As Long)
                ITEM_VALUE = Value
            End Set
        End Property

        ' Return the name to display in the list. 
        Public Overrides Function ToString() As String
            ' A ComboBox with no DisplayMember shows each item's ToString, so overriding it makes
            ' the list show the name rather than the type name.
            Return ITEM_NAME
        End Function
    End Class

    ''' <summary>
    ''' Fills LST with the entries for LISTTYPE. When CLEAR is 0, the entries are appended after any
    ''' items already in the box. A LISTTYPE no case matches adds nothing, and may leave the box
    ''' emptied if CLEAR was nonzero.
    ''' </summary>
    Public Sub Make_List(ByRef LISTTYPE As String, ByRef LST As ComboBox, ByRef CLEAR As Short)
        ' this function will populate the required list box
        ' any additional lists are added as a case here

        Dim NC As Short, nm As String
        Dim PATH As String
        Dim WithLST As ComboBox

        nm = ""
        ' WithLST refers to the same ComboBox as LST, so every change lands on the caller's
        ' control.
        WithLST = LST
        With WithLST

            ' Any nonzero CLEAR empties the box first. The PATM_METHOD and PATM_METHOD_LONG cases
            ' clear it again no matter what CLEAR is.
            If CLEAR <> vbFalse Then
                WithLST.Items.Clear()
            End If

            Select Case LISTTYPE


                ' The numeric range cases add one entry per whole number, carrying that number as
                ' its code. For example, "1TO10" gives ten entries whose codes run 1 through 10.
                Case "0TO8"

                    For NC = 0 To 8
                        .Items.Add(New LISTITEM(Format(NC, ""), NC))
                    Next NC

                Case "0TO10"

                    For NC = 0 To 10
                        .Items.Add(New LISTITEM(Format(NC, ""), NC))
                    Next NC

                Case "1TO2"

                    For NC = 1 To 2
                        .Items.Add(New LISTITEM(Format(NC, ""), NC))
                    Next NC

                Case "1TO10"

                    For NC = 1 To 10
                        .Items.Add(New LISTITEM(Format(NC, ""), NC))
                    Next NC

                ' Several classes share a code here, so two entries can return the same ITEMDATA.
                ' Only the display text tells them apart.
                Case "CLASS X"
                    .Items.Add(New LISTITEM("Class 1, Division 1", 60))
                    .Items.Add(New LISTITEM("Class 1, Division 2 ", 60))
                    .Items.Add(New LISTITEM("Class 2", 50))
                    .Items.Add(New LISTITEM("Class 3", 50))
                    .Items.Add(New LISTITEM("Class 4", 40))

                ' Sorted by name, so position says nothing about the code. For example,
                ' IGT-Improved comes after IGE3-MP but carries 1, while AGA-Full carries 10.
                Case "EQ"

                    .Items.Add(New LISTITEM("AGA-Full", 10))
                    .Items.Add(New LISTITEM("AGA-Partial", 9))
                    .Items.Add(New LISTITEM("AGA-Turbulent", 8))
                    .Items.Add(New LISTITEM("Colebrook", 14))
                    .Items.Add(New LISTITEM("Cox", 17))
                    .Items.Add(New LISTITEM("Darcy-Weisbach", 34))
                    .Items.Add(New LISTITEM("IAPMO-HP", 38))
                    .Items.Add(New LISTITEM("IAPMO-LP", 37))
                    .Items.Add(New LISTITEM("IFGC-HP", 21))
                    .Items.Add(New LISTITEM("IFGC-LP", 22))
                    .Items.Add(New LISTITEM("IGE3-General", 31))
                    .Items.Add(New LISTITEM("IGE3-LP", 27))
                    .Items.Add(New LISTITEM("IGE3-MP", 19))
                    .Items.Add(New LISTITEM("IGT-Improved", 1))
                    .Items.Add(New LISTITEM("IMC-HP", 33))
                    .Items.Add(New LISTITEM("IMC-LP", 32))
                    .Items.Add(New LISTITEM("Mueller-HP", 15))
                    .Items.Add(New LISTITEM("Mueller-LP", 18))
                    .Items.Add(New LISTITEM("Oliphant", 13))
                    .Items.Add(New LISTITEM("Panhandle-A", 6))
                    .Items.Add(New LISTITEM("Panhandle-B", 7))
                    .Items.Add(New LISTITEM("Pole-LP", 16))
                    .Items.Add(New LISTITEM("Renouard-LP", 60))
                    .Items.Add(New LISTITEM("Spitzglass-HP", 3))
                    .Items.Add(New LISTITEM("Spitzglass-LP", 2))
                    .Items.Add(New LISTITEM("TracPipe", 20))
                    .Items.Add(New LISTITEM("Weymouth", 4))


                ' The same codes as EQ, minus AGA-Full (10), Colebrook (14), Darcy-Weisbach (34)
                ' and TracPipe (20). An index taken from EQ therefore points to a different method
                ' in this list.
                Case "EQ_FIT"
                    .Items.Add(New LISTITEM("AGA-Partial", 9))
                    .Items.Add(New LISTITEM("AGA-Turbulent", 8))
                    .Items.Add(New LISTITEM("Cox", 17))
                    .Items.Add(New LISTITEM("IAPMO-HP", 38))
                    .Items.Add(New LISTITEM("IAPMO-LP", 37))
                    .Items.Add(New LISTITEM("IFGC-HP", 21))
                    .Items.Add(New LISTITEM("IFGC-LP", 22))
                    .Items.Add(New LISTITEM("IGE3-General", 31))
                    .Items.Add(New LISTITEM("IGE3-LP", 27))
                    .Items.Add(New LISTITEM("IGE3-MP", 19))
                    .Items.Add(New LISTITEM("IGT-Improved", 1))
                    .Items.Add(New LISTITEM("IMC-HP", 33))
                    .Items.Add(New LISTITEM("IMC-LP", 32))
                    .Items.Add(New LISTITEM("Mueller-HP", 15))
                    .Items.Add(New LISTITEM("Mueller-LP", 18))
                    .Items.Add(New LISTITEM("Oliphant", 13))
                    .Items.Add(New LISTITEM("Panhandle-A", 6))
                    .Items.Add(New LISTITEM("Panhandle-B", 7))
                    .Items.Add(New LISTITEM("Pole-LP", 16))
                    .Items.Add(New LISTITEM("Renouard-LP", 60))
                    .Items.Add(New LISTITEM("Spitzglass-HP", 3))
                    .Items.Add(New LISTITEM("Spitzglass-LP", 2))
                    .Items.Add(New LISTITEM("Weymouth", 4))

                ' The same codes as EQ with long names. The order differs from EQ, so only
                ' ITEMDATA, not the index, matches entries across the two lists.
                Case "EQ_LONG"
                    .Items.Add(New LISTITEM("American Gas Association - Fully Turbulent", 10))
                    .Items.Add(New LISTITEM("American Gas Association - Partially Turbulent", 9))
                    .Items.Add(New LISTITEM("American Gas Association - Turbulent", 8))
                    .Items.Add(New LISTITEM("Colebrook-White", 14))
                    .Items.Add(New LISTITEM("Cox", 17))
                    .Items.Add(New LISTITEM("Darcy-Weisbach", 34))
                    .Items.Add(New LISTITEM("Institute of Gas Technology - Improved", 1))
                    .Items.Add(New LISTITEM("Institution of Gas Engineers Recommendation 3 - General", 31))
                    .Items.Add(New LISTITEM("Institution of Gas Engineers Recommendation 3 - Low Pressure", 27))
                    .Items.Add(New LISTITEM("Institution of Gas Engineers Recommendation 3 - Medium Pressure", 19))
                    .Items.Add(New LISTITEM("International Association of Plumbing and Mechanical Officials - High Pressure", 38))
                    .Items.Add(New LISTITEM("International Association of Plumbing and Mechanical Officials - Low Pressure", 37))
                    .Items.Add(New LISTITEM("International Fuel Gas Code - High Pressure - General", 21))
                    .Items.Add(New LISTITEM("International Fuel Gas Code - Low Pressure - General", 22))
                    .Items.Add(New LISTITEM("International Mechanical Code - High Pressure", 33))
                    .Items.Add(New LISTITEM("International Mechanical Code - Low Pressure", 32))
                    .Items.Add(New LISTITEM("Mueller - High Pressure", 15))
                    .Items.Add(New LISTITEM("Mueller - Low Pressure", 18))
                    .Items.Add(New LISTITEM("Oliphant", 13))
                    .Items.Add(New LISTITEM("Panhandle - A", 6))
                    .Items.Add(New LISTITEM("Panhandle - B", 7))
                    .Items.Add(New LISTITEM("Pole - Low Pressure", 16))
                    .Items.Add(New LISTITEM("Renouard - Low Pressure", 60))
                    .Items.Add(New LISTITEM("Spitzglass - High Pressure", 3))
                    .Items.Add(New LISTITEM("Spitzglass - Low Pressure", 2))
                    .Items.Add(New LISTITEM("TracPipe - CSST", 20))
                    .Items.Add(New LISTITEM("Weymouth", 4))


                ' Plain strings rather than LISTITEM entries, so a selection carries no code and
                ' only its text identifies the fuel.
                Case "FUEL"
                    .Items.Add("Bagasse")
                    .Items.Add("Butane - Gas")
                    .Items.Add("Butane - Liquid")
                    .Items.Add("Charcoal")
                    .Items.Add("Coal - Anthracite")
                    .Items.Add("Coal - Bituminous A")
                    .Items.Add("Coal - Bituminous C")
                    .Items.Add("Coal - Lignite")
                    .Items.Add("Diesel Fuel - 35 API")
                    .Items.Add("Electricity")
                    .Items.Add("Fuel Oil - 1")
                    .Items.Add("Fuel Oil - 2")
                    .Items.Add("Fuel Oil - 6")
                    .Items.Add("Gasoline - 60 API")
                    .Items.Add("Generic Energy")
                    .Items.Add("Kerosene - 42 API")
                    .Items.Add("Methane")
                    .Items.Add("Natural Gas - 800 Btu/cf")
                    .Items.Add("Natural Gas - 1000 Btu/cf")
                    .Items.Add("Natural Gas - 1200 Btu/cf")
                    .Items.Add("Peat")
                    .Items.Add("Propane - Gas")
                    .Items.Add("Propane - Liquid")
                    .Items.Add("Propane/Air - 40/60")
                    .Items.Add("Propane/Air - 50/50")
                    .Items.Add("Propane/Air - 60/40")
                    .Items.Add("Sawdust - Pine")
                    .Items.Add("Wood - Hogged")
                    .Items.Add("Wood - Oak (12% moisture)")
                    .Items.Add("Wood - Yellow Pine (12%)")

                Case "GP" ' gas properties in lib directory ; may remove this some day

                    ' Errors from Dir in this case are ignored and execution moves to the next
                    ' line. On Error GoTo 0 below restores normal handling before the None entry
                    ' is inserted.
                    On Error Resume Next

                    PATH = ""
                    ' FILE_PATH is joined straight onto the wildcard, so it must already end with
                    ' a path separator for the pattern to name files inside that folder.
                    If Dir(FILE_PATH + "*.prp", FileAttribute.Normal) <> "" Then
                        PATH = FILE_PATH + "*.prp"
                    End If
                    ' With no matching file the whole sub returns here, so the None entry is never
                    ' inserted. If CLEAR was nonzero, the box is left empty.
                    If PATH = "" Then Return
                    ' Calling Dir with a pattern restarts the search. Each later Dir() with no
                    ' arguments returns the next match and an empty string when none are left,
                    ' which ends the loop. Any other Dir call placed inside the loop would reset
                    ' this walk.
                    nm = Dir(PATH, FileAttribute.Normal)
                    Do While nm <> ""
                        .Items.Add(New LISTITEM(nm))
                        nm = Dir()
                    Loop
                    On Error GoTo 0
                    ' Insert at 0 puts None ahead of the file names found, so it is always the
                    ' first entry. Its code 99 is distinct from the 0 each file entry carries.
                    .Items.Insert(0, New LISTITEM("None", 99))

                ' Plain strings again, so the material is identified only by its text.
                Case "M"

                    .Items.Add("Polyethelene")
                    .Items.Add("Steel - Carbon")

                ' This case and PATM_METHOD_LONG clear the box themselves, so CLEAR has no effect
                ' for them.
                Case "PATM_METHOD"

                    'gets set off theoretical selected in format_thrm_wattage as pa_calc_style = 1

                    .Items.Clear()
                    .Items.Add(New LISTITEM("AGA", 3))
                    .Items.Add(New LISTITEM("ASHRAE - 2009", 7))
                    .Items.Add(New LISTITEM("Handbook Of Chemistry & Physics", 2))
                    .Items.Add(New LISTITEM("ISHM", 6))
                    .Items.Add(New LISTITEM("NOAA - 1976", 5))
                    ' The sixth entry, with code 4, appears only while the shared PA_CALC_STYLE
                    ' equals 1. Otherwise the list stops at five.
                    If PA_CALC_STYLE = 1 Then .Items.Add(New LISTITEM("PSCO", 4))

                ' The same codes as PATM_METHOD with long names, in the same order, so indexes
                ' match between the two lists.
                Case "PATM_METHOD_LONG"

                    'gets set off theoretical selected in format_thrm_wattage as pa_calc_style = 1
                    .Items.Clear()
                    .Items.Add(New LISTITEM("American Gas Association", 3))
                    .Items.Add(New LISTITEM("American Society Heating Refrigeration and Air Conditioning Engineers 2009", 7))
                    .Items.Add(New LISTITEM("Handbook Of Chemistry & Physics", 2))
                    .Items.Add(New LISTITEM("International School of HydroCarbon Measurement", 6))
                    .Items.Add(New LISTITEM("National Oceanic And Atmospheric Administration 1976", 5))
                    If PA_CALC_STYLE = 1 Then .Items.Add(New LISTITEM("Public Service of Colorado", 4))

                Case "SONIC"

                    ' The GPSA entry is listed last but carries code 0.
                    .Items.Add(New LISTITEM("American Gas Association Report No 10 2003", 1))
                    .Items.Add(New LISTITEM("American Gas Association Report No 8 2017 - Detail", 2))
                    .Items.Add(New LISTITEM("American Gas Association Report No 8 2017 - GERG 2008", 3))
                    .Items.Add(New LISTITEM("Gas Processors Suppliers Association", 0))

                Case "ZF"
' ZF_NONE jumps to this label, so these entries are appended after the None entry that ZF_NONE
' adds first.
CASE_ZF:
                    .Items.Add(New LISTITEM("None - Entered Values", 11))
                    .Items.Add(New LISTITEM("AGA8-92-Detailed", 1))
                    .Items.Add(New LISTITEM("AGA8-92-Gross-1", 2))
                    .Items.Add(New LISTITEM("AGA8-92-Gross-2", 3))
                    .Items.Add(New LISTITEM("AGA8-17-Detailed", 16))
                    .Items.Add(New LISTITEM("AGA8-17-GERG 2008", 14))
                    .Items.Add(New LISTITEM("AGA8-17-Gross-0", 17))
                    .Items.Add(New LISTITEM("AGA8-17-Gross-1", 18))
                    .Items.Add(New LISTITEM("AGA8-17-Gross-2", 19))
                    .Items.Add(New LISTITEM("AGA8-17-Gross-3", 20))
                    .Items.Add(New LISTITEM("AGA-NX19-Analysis", 5))
                    .Items.Add(New LISTITEM("AGA-NX19-Standard", 4))
                    .Items.Add(New LISTITEM("GERG-88", 10))
                    .Items.Add(New LISTITEM("GPA 2172-09 (Rigorous)", 13))
                    .Items.Add(New LISTITEM("GPA 2172-09 (Simple)", 12))
                    .Items.Add(New LISTITEM("GPSA", 8))
                    .Items.Add(New LISTITEM("ISO 6979-16", 21))

                Case "ZF_LONG"

                    ' The long-name form of ZF. It has no None - Entered Values entry (11), and
                    ' GERG-88 sits in a different place, so indexes do not line up with ZF; the
                    ' codes do.
                    .Items.Add(New LISTITEM("American Gas Association Report No 8 1992 - Detailed", 1))
                    .Items.Add(New LISTITEM("American Gas Association Report No 8 1992 - Gross-1", 2))
                    .Items.Add(New LISTITEM("American Gas Association Report No 8 1992 - Gross-2", 3))
                    .Items.Add(New LISTITEM("American Gas Association Report No 8 2017 - Detailed", 16))
                    .Items.Add(New LISTITEM("American Gas Association Report No 8 2017 - GERG 2008", 14))
                    .Items.Add(New LISTITEM("American Gas Association Report No 8 2017 - Gross-0", 17))
                    .Items.Add(New LISTITEM("American Gas Association Report No 8 2017 - Gross-1", 18))
                    .Items.Add(New LISTITEM("American Gas Association Report No 8 2017 - Gross-2", 19))
                    .Items.Add(New LISTITEM("American Gas Association Report No 8 2017 - Gross-3", 20))
                    .Items.Add(New LISTITEM("American Gas Association NX19 - Analysis", 5))
                    .Items.Add(New LISTITEM("American Gas Association NX19 - Standard", 4))
                    .Items.Add(New LISTITEM("Gas Processors Association 2172-09 (Rigorous)", 13))
                    .Items.Add(New LISTITEM("Gas Processors Association 2172-09 (Simple)", 12))
                    .Items.Add(New LISTITEM("Gas Processors Suppliers Association", 8))
                    .Items.Add(New LISTITEM("Groupe Europeen de Recherches Gazieres (GERG) 1988", 10))
                    .Items.Add(New LISTITEM("International Standard ISO 6979 2016", 21))

                Case "ZF_NONE" 'used when no mass flow values are entered

                    ' The list starts with None (code 0), then the full ZF list follows through
                    ' the jump. The first entries are therefore None 0, then None - Entered Values
                    ' 11, then AGA8-92-Detailed 1.
                    .Items.Add(New LISTITEM("None", 0)) 'with no T & P
                    GoTo CASE_ZF

                Case "REGCODE"
                    ' None Selected takes index 0 and code 0, so an untouched selection can be
                    ' told apart from a real code.
                    .Items.Add(New LISTITEM("None Selected", 0))
                    .Items.Add(New LISTITEM("ASME B31.8 - 2007", 2))
                    .Items.Add(New LISTITEM("CSA Z662 - 2019", 4))
                    .Items.Add(New LISTITEM("US DOT Part 192 - 2019", 3))
            End Select

        End With
    End Sub

    ''' <summary>
    ''' Looks up d_str with Find_D. On a match it writes a converted value into DAT_THICK and calls
    ''' Set_Calc with 1; with no match it calls Set_Calc with 0 and leaves the box text unchanged.
    ''' </summary>
    Public Sub Set_Dat_Lst_OD(ByVal d_str As String, ByVal dus As String, ByVal DAT_THICK As TextBox, ByVal TT As ToolTip)
        'used in calc_class to set thickness from OD selection
        'has to handle units

        Dim pipe_wall As Single, pipe_od As Single
        Dim pipe_id As Single, pipe_rough As Single, pipe_eff As Single, pipe_smys As Single

        ' Find_D returns whether d_str was found and fills the variables passed in. Only pipe_wall
        ' is used here; the other outputs are discarded.
        If Find_D(d_str, pipe_od, pipe_wall, pipe_id, pipe_rough, pipe_eff, pipe_smys) Then
            ' pipe_wall is divided by the factor Calc_Fact gives for the unit dus. The result is
            ' formatted with the pattern from DEC(1), so the shown precision follows that setting.
            DAT_THICK.Text = Format(pipe_wall / Calc_Fact("DUS", dus, 0), DEC(1).FORMAT_STR)
            Set_Calc(DAT_THICK, 1, 0, TT)
        Else
            ' DAT_THICK keeps whatever text it had; only the Set_Calc flag changes.
            Set_Calc(DAT_THICK, 0, 0, TT)
        End If

    End Sub


    ''' <summary>
    ''' Refills LST from scratch with the installed printer names, in the order the system reports
    ''' them.
    ''' </summary>
    Sub Make_List_Printer(ByVal LST As ComboBox)
        'populate printer names
        Dim PN As String
        Dim NC As Short

        With LST
            .Items.Clear()
            ' The blank first entry means printer names start at index 1, and index 0 selects no
            ' name.
            .Items.Add("")

            ' Count minus 1 makes the loop run zero times when no printers are installed, leaving
            ' only the blank entry.
            For NC = 0 To System.Drawing.Printing.PrinterSettings.InstalledPrinters.Count - 1
                PN = System.Drawing.Printing.PrinterSettings.InstalledPrinters.Item(NC)
                .Items.Add(PN)
            Next NC

        End With

    End Sub

End Module
