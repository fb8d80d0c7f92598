''' <summary>
''' Groups four record layouts in which TYPE always comes first and the record always ends with a
''' Short DISPLAY and then DESC and REF of 80 characters each. The layouts in DATA_PROP_SM10 end
''' instead with a 40-character DESCRIPTION and an 80-character REFERENCE.
''' </summary>
Module DATA_PROP_GW90
    'TYPE defined in the fluid data
    Structure CLUT_DATA_GW92
        ''' <summary>
        ''' Char arrays declared with () are Nothing in a new record. The SizeConst width is what a
        ''' marshaled record reserves for each of them, so text width never varies with content.
        ''' </summary>
        <VBFixedString(20), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValArray, SizeConst:=20)> Public TYPE() As Char
        <VBFixedString(10), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValArray, SizeConst:=10)> Public EQ() As Char
        ''' <summary>
        ''' All three Singles are declared on one line, and they keep the order P1, P2, P3 in the
        ''' record.
        ''' </summary>
        Public P1 As Single, P2 As Single, P3 As Single
        Public FUEL As Single
        Public POWER As Single
        ''' <summary>
        ''' F_UNITS and P_UNITS are text, stored apart from the numeric FUEL and POWER values before
        ''' them.
        ''' </summary>
        <VBFixedString(10), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValArray, SizeConst:=10)> Public F_UNITS() As Char
        <VBFixedString(10), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValArray, SizeConst:=10)> Public P_UNITS() As Char
        Public DISPLAY As Short
        ''' <summary>
        ''' DESC and REF together take 160 of this record's 210 text characters.
        ''' </summary>
        <VBFixedString(80), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValArray, SizeConst:=80)> Public DESC() As Char
        <VBFixedString(80), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValArray, SizeConst:=80)> Public REF() As Char
    End Structure
    ''' <summary>
    ''' The four Singles EQ_L, EQ_D, EQ_R and EQ_E sit between TYPE and the text fields. Text totals
    ''' 20+10+10+20+80+80 = 220 characters.
    ''' </summary>
    Structure FLUT_DATA_GW93
        <VBFixedString(20), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValArray, SizeConst:=20)> Public TYPE() As Char
        Public EQ_L As Single, EQ_D As Single, EQ_R As Single, EQ_E As Single
        <VBFixedString(10), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValArray, SizeConst:=10)> Public DUS() As Char
        <VBFixedString(10), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValArray, SizeConst:=10)> Public LUS() As Char
        <VBFixedString(20), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValArray, SizeConst:=20)> Public GENERIC() As Char
        ''' <summary>
        ''' SIZE_GROUP is a Short, and PIPE_MIN and PIPE_MAX are Singles. The three sit between
        ''' GENERIC and DISPLAY, and that order is fixed by the layout.
        ''' </summary>
        Public SIZE_GROUP As Short
        Public PIPE_MIN As Single
        Public PIPE_MAX As Single
        Public DISPLAY As Short
        <VBFixedString(80), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValArray, SizeConst:=80)> Public DESC() As Char
        <VBFixedString(80), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValArray, SizeConst:=80)> Public REF() As Char
    End Structure
    ''' <summary>
    ''' P0 through P5 are six 10-character text fields here, while the P fields of CLUT_DATA_GW92
    ''' are Singles. DISPLAY is this record's only numeric field, and the text totals 20+60+80+80 =
    ''' 240 characters.
    ''' </summary>
    Structure LUT_DATA_GW92
        <VBFixedString(20), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValArray, SizeConst:=20)> Public TYPE() As Char
        <VBFixedString(10), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValArray, SizeConst:=10)> Public P0() As Char
        <VBFixedString(10), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValArray, SizeConst:=10)> Public P1() As Char
        <VBFixedString(10), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValArray, SizeConst:=10)> Public P2() As Char
        <VBFixedString(10), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValArray, SizeConst:=10)> Public P3() As Char
        <VBFixedString(10), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValArray, SizeConst:=10)> Public P4() As Char
        <VBFixedString(10), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValArray, SizeConst:=10)> Public P5() As Char
        Public DISPLAY As Short
        <VBFixedString(80), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValArray, SizeConst:=80)> Public DESC() As Char
        <VBFixedString(80), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValArray, SizeConst:=80)> Public REF() As Char
    End Structure
    ''' <summary>
    ''' This is the largest layout in the module, with eight Singles, five Shorts and one Integer,
    ''' plus 20+10+10+80+80 = 200 characters of text.
    ''' </summary>
    Structure PLUT_DATA_GW92
        <VBFixedString(20), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValArray, SizeConst:=20)> Public TYPE() As Char
        Public T As Single
        Public OD As Single
        Public ID As Single
        Public R As Single
        Public E As Single
        Public COST As Single
        Public SMYS As Single
        Public OPTI As Short
        ''' <summary>
        ''' DU is a Single stored just before the DUS text. In FLUT_DATA_GW93 and the SM layouts
        ''' only the DUS text appears.
        ''' </summary>
        Public DU As Single
        <VBFixedString(10), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValArray, SizeConst:=10)> Public DUS() As Char
        Public MTRL As Short
        Public DISPLAY As Short
        <VBFixedString(10), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValArray, SizeConst:=10)> Public SUS() As Char
        ''' <summary>
        ''' DSPLY_C is the one Integer in these layouts and is four bytes wide, while DSPLY_LT and
        ''' DSPLY_W after it are two-byte Shorts.
        ''' </summary>
        Public DSPLY_C As Integer
        Public DSPLY_LT As Short
        Public DSPLY_W As Short
        <VBFixedString(80), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValArray, SizeConst:=80)> Public DESC() As Char
        <VBFixedString(80), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValArray, SizeConst:=80)> Public REF() As Char
    End Structure
End Module
''' <summary>
''' Every layout here starts with a 20-character TYPE and ends with DISPLAY, DESCRIPTION (40) and
''' REFERENCE (80). Descriptive text is 40 characters shorter than in DATA_PROP_GW90.
''' </summary>
Module DATA_PROP_SM10
    ''' <summary>
    ''' Numbers and text alternate: D and R come before DUS, and L comes before LUS. Text totals
    ''' 20+10+10+40+80 = 160 characters.
    ''' </summary>
    Structure FITTING_DATA_SM54
        <VBFixedString(20), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValArray, SizeConst:=20)> Public TYPE() As Char
        Public D As Single
        Public R As Single
        <VBFixedString(10), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValArray, SizeConst:=10)> Public DUS() As Char
        Public L As Single
        <VBFixedString(10), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValArray, SizeConst:=10)> Public LUS() As Char
        Public DISPLAY As Short
        <VBFixedString(40), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValArray, SizeConst:=40)> Public DESCRIPTION() As Char
        <VBFixedString(80), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValArray, SizeConst:=80)> Public REFERENCE() As Char
    End Structure
    ''' <summary>
    ''' The first four Singles, T, OD, ID and R, are in the same order as in PLUT_DATA_GW92, but the
    ''' layout stops there. Text totals 20+10+40+80 = 150 characters.
    ''' </summary>
    Structure PIPE_DATA_SM54
        <VBFixedString(20), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValArray, SizeConst:=20)> Public TYPE() As Char
        Public T As Single
        Public OD As Single
        Public ID As Single
        Public R As Single
        <VBFixedString(10), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValArray, SizeConst:=10)> Public DUS() As Char
        Public DISPLAY As Short
        <VBFixedString(40), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValArray, SizeConst:=40)> Public DESCRIPTION() As Char
        <VBFixedString(80), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValArray, SizeConst:=80)> Public REFERENCE() As Char
    End Structure
    ''' <summary>
    ''' Five leading text fields (20+20+20+10+10 = 80 characters) come before AUS and the numeric
    ''' block.
    ''' </summary>
    Structure REG_DATA_SM54
        <VBFixedString(20), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValArray, SizeConst:=20)> Public TYPE() As Char
        <VBFixedString(20), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValArray, SizeConst:=20)> Public MAKE() As Char
        <VBFixedString(20), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValArray, SizeConst:=20)> Public MODEL() As Char
        <VBFixedString(10), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValArray, SizeConst:=10)> Public BODY() As Char
        <VBFixedString(10), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValArray, SizeConst:=10)> Public ORIFICE() As Char
        <VBFixedString(10), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValArray, SizeConst:=10)> Public AUS() As Char
        ''' <summary>
        ''' EQ is a Short here but 10-character text in CLUT_DATA_GW92, so the same name is not
        ''' interchangeable byte for byte between those layouts.
        ''' </summary>
        Public EQ As Short
        ''' <summary>
        ''' CG_W and CG_C appear only in this layout. RLF_DATA_SM54 has CV in this position instead.
        ''' </summary>
        Public CG_W As Single
        Public CG_C As Single
        Public P1 As Single
        Public P2 As Single
        Public P3 As Single
        Public P4 As Single
        ''' <summary>
        ''' This layout has a single DP after P4, and it has none of A, CV, DP_MIN or DP_RESET.
        ''' </summary>
        Public DP As Single
        ''' <summary>
        ''' PI_MAX, PO_MAX and PO_MIN follow the same order as in RLF_DATA_SM54, and in both layouts
        ''' the 10-character PUS text comes right after them.
        ''' </summary>
        Public PI_MAX As Single
        Public PO_MAX As Single
        Public PO_MIN As Single
        <VBFixedString(10), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValArray, SizeConst:=10)> Public PUS() As Char
        Public DISPLAY As Short
        <VBFixedString(40), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValArray, SizeConst:=40)> Public DESCRIPTION() As Char
        <VBFixedString(80), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValArray, SizeConst:=80)> Public REFERENCE() As Char
    End Structure
    ''' <summary>
    ''' The first five text fields, P1 to P4, and the three PI/PO limits follow REG_DATA_SM54. This
    ''' layout adds A before AUS and CV after EQ, and ends its numeric block with DP_MIN and
    ''' DP_RESET.
    ''' </summary>
    Structure RLF_DATA_SM54
        <VBFixedString(20), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValArray, SizeConst:=20)> Public TYPE() As Char
        <VBFixedString(20), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValArray, SizeConst:=20)> Public MAKE() As Char
        <VBFixedString(20), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValArray, SizeConst:=20)> Public MODEL() As Char
        <VBFixedString(10), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValArray, SizeConst:=10)> Public BODY() As Char
        <VBFixedString(10), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValArray, SizeConst:=10)> Public ORIFICE() As Char
        Public A As Single
        <VBFixedString(10), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValArray, SizeConst:=10)> Public AUS() As Char
        Public EQ As Short
        Public CV As Single
        Public P1 As Single
        Public P2 As Single
        Public P3 As Single
        Public P4 As Single
        Public PI_MAX As Single
        Public PO_MAX As Single
        Public PO_MIN As Single
        ''' <summary>
        ''' DP_MIN and DP_RESET add two Singles after PO_MIN, so PUS and every later field sit eight
        ''' bytes further into the record than the PO_MIN position alone would suggest.
        ''' </summary>
        Public DP_MIN As Single
        Public DP_RESET As Single
        <VBFixedString(10), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValArray, SizeConst:=10)> Public PUS() As Char
        Public DISPLAY As Short
        <VBFixedString(40), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValArray, SizeConst:=40)> Public DESCRIPTION() As Char
        <VBFixedString(80), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValArray, SizeConst:=80)> Public REFERENCE() As Char
    End Structure
End Module
