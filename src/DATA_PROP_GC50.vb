Module DATA_PROP_GC50
    ''' <summary>
    ''' REG_STR_LEN is 30, the same width as TYPE in RLUT_DATA_54. Every earlier RLUT layout keeps
    ''' TYPE at 20 characters. The field attributes use the literal 30 rather than this constant, so
    ''' the two stay equal only if both are edited together.
    ''' </summary>
    Public Const REG_STR_LEN As Int16 = 30
    ''' <summary>
    ''' RV_STR_LEN is 20, equal to the TYPE width of every RVLUT layout below. As with REG_STR_LEN,
    ''' those attributes carry literals, so changing the constant alone resizes no field.
    ''' </summary>
    Public Const RV_STR_LEN As Int16 = 20
#Region "PROP_COMP_LUT"
    ''' <summary>
    ''' Every layout in this module is a Structure whose fields follow declaration order, so the
    ''' order and widths below are the record format. Moving, inserting or resizing a field shifts
    ''' every later field. In this layout the text widths add to 20+10+10+10+80+80 = 210 characters,
    ''' beside five Singles of 4 bytes each and one 2-byte Short.
    ''' </summary>
    Public Structure CLUT_DATA_50
        ''' <summary>
        ''' Each text field here carries two length declarations. VBFixedString gives the length
        ''' that VB's file functions read and write, and MarshalAs ByValArray with SizeConst gives
        ''' the inline array length when the structure is marshaled. The two numbers must agree. In
        ''' a new instance of the structure the array itself is Nothing.
        ''' </summary>
        <VBFixedString(20), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValArray, SizeConst:=20)> Public TYPE() As Char
        ''' <summary>
        ''' EQ is 10 characters of text here. In the RLUT, RVLUT and VLUT layouts, EQ is a Short, so
        ''' a value cannot be assigned directly from one kind of EQ to the other.
        ''' </summary>
        <VBFixedString(10), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValArray, SizeConst:=10)> Public EQ() As Char
        ''' <summary>
        ''' P1, P2 and P3 are consecutive Singles taking 12 bytes. FUEL and POWER follow, for 20
        ''' bytes of Single data before F_UNITS, counted without alignment padding.
        ''' </summary>
        Public P1 As Single
        Public P2 As Single
        Public P3 As Single
        Public FUEL As Single
        Public POWER As Single
        ''' <summary>
        ''' F_UNITS and P_UNITS sit together after the whole numeric block rather than beside
        ''' individual values. A change to either width moves DISPLAY, DESC and REF.
        ''' </summary>
        <VBFixedString(10), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValArray, SizeConst:=10)> Public F_UNITS() As Char
        <VBFixedString(10), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValArray, SizeConst:=10)> Public P_UNITS() As Char
        ''' <summary>
        ''' DISPLAY is the only integer field in the CLUT layouts. It sits between the unit text and
        ''' DESC in both versions.
        ''' </summary>
        Public DISPLAY As Short
        ''' <summary>
        ''' DESC and REF are 80 characters each, the widest text in this layout, and they end the
        ''' _50 record. A record keeps all 80 positions however short the stored text is.
        ''' </summary>
        <VBFixedString(80), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValArray, SizeConst:=80)> Public DESC() As Char
        <VBFixedString(80), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValArray, SizeConst:=80)> Public REF() As Char
    End Structure

    ''' <summary>
    ''' CLUT_DATA_51 repeats CLUT_DATA_50 field for field and then appends TABLE, SPEC and WWW of 40
    ''' characters each, so its text totals 210 + 120 = 330 characters. Because the shared fields
    ''' keep their order and widths, the front of a _51 record lines up with a whole _50 record.
    ''' </summary>
    Public Structure CLUT_DATA_51
        ''' <summary>
        ''' Assigning one instance of this Structure to another copies the Singles and the Short,
        ''' but both copies then refer to the same Char arrays. Writing into TYPE through one copy
        ''' is therefore seen through the other.
        ''' </summary>
        <VBFixedString(20), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValArray, SizeConst:=20)> Public TYPE() As Char
        <VBFixedString(10), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValArray, SizeConst:=10)> Public EQ() As Char
        Public P1 As Single
        Public P2 As Single
        Public P3 As Single
        Public FUEL As Single
        Public POWER As Single
        <VBFixedString(10), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValArray, SizeConst:=10)> Public F_UNITS() As Char
        <VBFixedString(10), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValArray, SizeConst:=10)> Public P_UNITS() As Char
        Public DISPLAY As Short
        <VBFixedString(80), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValArray, SizeConst:=80)> Public DESC() As Char
        <VBFixedString(80), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValArray, SizeConst:=80)> Public REF() As Char
        ''' <summary>
        ''' TABLE, SPEC and WWW come after REF. Keeping new fields at the end is what leaves every
        ''' older field at the same position as in CLUT_DATA_50.
        ''' </summary>
        <VBFixedString(40), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValArray, SizeConst:=40)> Public TABLE() As Char
        <VBFixedString(40), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValArray, SizeConst:=40)> Public SPEC() As Char
        <VBFixedString(40), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValArray, SizeConst:=40)> Public WWW() As Char
    End Structure
#End Region

#Region "PROP_ELBOW_LUT"
    ''' <summary>
    ''' Four 20-character text fields open this record (TYPE, MAKE, MODEL, SIZE), 80 characters
    ''' before the first number. Each of the four Singles after them, EQ_D, EQ_L, Q and PMAX, is
    ''' followed directly by one 10-character text field.
    ''' </summary>
    Public Structure ELUT_DATA_50
        <VBFixedString(20), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValArray, SizeConst:=20)> Public TYPE() As Char
        ''' <summary>
        ''' The same pair of 20-character MAKE and MODEL fields, in this order, also appears in the
        ''' MLUT, RLUT and RVLUT layouts.
        ''' </summary>
        <VBFixedString(20), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValArray, SizeConst:=20)> Public MAKE() As Char
        <VBFixedString(20), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValArray, SizeConst:=20)> Public MODEL() As Char
        <VBFixedString(20), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValArray, SizeConst:=20)> Public SIZE() As Char
        ''' <summary>
        ''' SIZE above is 20 characters of text rather than a number. In this layout only EQ_D,
        ''' EQ_L, Q and PMAX are Singles.
        ''' </summary>
        Public EQ_D As Single
        <VBFixedString(10), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValArray, SizeConst:=10)> Public DUS() As Char
        Public EQ_L As Single
        <VBFixedString(10), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValArray, SizeConst:=10)> Public LUS() As Char
        ''' <summary>
        ''' Q here is one Single followed by QUS. The MLUT layouts keep a single Q up to
        ''' MLUT_DATA_52 and split it into Q_MIN and Q_MAX from MLUT_DATA_53 on.
        ''' </summary>
        Public Q As Single
        <VBFixedString(10), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValArray, SizeConst:=10)> Public QUS() As Char
        Public PMAX As Single
        <VBFixedString(10), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValArray, SizeConst:=10)> Public PUS() As Char
        ''' <summary>
        ''' DATA_TABLE is 256 characters, the largest single field in the module. With the other
        ''' text, this layout holds 80 + 4×10 + 256 + 80 + 80 = 536 characters, beside four Singles
        ''' and one Short.
        ''' </summary>
        <VBFixedString(256), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValArray, SizeConst:=256)> Public DATA_TABLE() As Char
        ''' <summary>
        ''' DISPLAY follows DATA_TABLE here, whereas in CLUT it follows the unit fields. Its
        ''' position differs between table kinds, so each table must be read with its own layout.
        ''' </summary>
        Public DISPLAY As Short
        <VBFixedString(80), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValArray, SizeConst:=80)> Public DESC() As Char
        <VBFixedString(80), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValArray, SizeConst:=80)> Public REF() As Char
    End Structure

    ''' <summary>
    ''' ELUT_DATA_51 matches ELUT_DATA_50 and appends SPEC and WWW of 40 characters each. Unlike
    ''' CLUT_DATA_51, it adds no TABLE field, and DATA_TABLE stays where it was.
    ''' </summary>
    Public Structure ELUT_DATA_51
        <VBFixedString(20), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValArray, SizeConst:=20)> Public TYPE() As Char
        <VBFixedString(20), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValArray, SizeConst:=20)> Public MAKE() As Char
        <VBFixedString(20), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValArray, SizeConst:=20)> Public MODEL() As Char
        <VBFixedString(20), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValArray, SizeConst:=20)> Public SIZE() As Char
        Public EQ_D As Single
        <VBFixedString(10), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValArray, SizeConst:=10)> Public DUS() As Char
        Public EQ_L As Single
        <VBFixedString(10), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValArray, SizeConst:=10)> Public LUS() As Char
        Public Q As Single
        <VBFixedString(10), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValArray, SizeConst:=10)> Public QUS() As Char
        Public PMAX As Single
        <VBFixedString(10), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValArray, SizeConst:=10)> Public PUS() As Char
        <VBFixedString(256), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValArray, SizeConst:=256)> Public DATA_TABLE() As Char
        Public DISPLAY As Short
        <VBFixedString(80), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValArray, SizeConst:=80)> Public DESC() As Char
        <VBFixedString(80), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValArray, SizeConst:=80)> Public REF() As Char
        ''' <summary>
        ''' SPEC and WWW bring this layout's text to 536 + 80 = 616 characters. All earlier fields
        ''' keep the positions they have in ELUT_DATA_50.
        ''' </summary>
        <VBFixedString(40), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValArray, SizeConst:=40)> Public SPEC() As Char
        <VBFixedString(40), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValArray, SizeConst:=40)> Public WWW() As Char
    End Structure
#End Region

    ''' <summary>
    ''' After the 20-character TYPE come four Singles in the order EQ_L, EQ_D, EQ_R, EQ_E. ELUT
    ''' places EQ_D before EQ_L, so fields with the same names sit in different orders in the two
    ''' kinds of table.
    ''' </summary>
    Public Structure FLUT_DATA_50
        <VBFixedString(20), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValArray, SizeConst:=20)> Public TYPE() As Char
        Public EQ_L As Single
        Public EQ_D As Single
        Public EQ_R As Single
        Public EQ_E As Single
        ''' <summary>
        ''' DUS and LUS follow the four Singles as a pair, in D-then-L order, the reverse of the
        ''' EQ_L, EQ_D order just above.
        ''' </summary>
        <VBFixedString(10), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValArray, SizeConst:=10)> Public DUS() As Char
        <VBFixedString(10), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValArray, SizeConst:=10)> Public LUS() As Char
        ''' <summary>
        ''' GENERIC is a 20-character field. FLUT_DATA_52 drops it and puts four 20-character fields
        ''' in its place.
        ''' </summary>
        <VBFixedString(20), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValArray, SizeConst:=20)> Public GENERIC() As Char
        ''' <summary>
        ''' SIZE_GROUP, PIPE_MIN and PIPE_MAX sit between the text block and DISPLAY. Counting
        ''' Single as 4 bytes and Short as 2, the numeric data of this layout is six Singles and two
        ''' Shorts, 24 + 4 = 28 bytes before any alignment padding.
        ''' </summary>
        Public SIZE_GROUP As Short
        Public PIPE_MIN As Single
        Public PIPE_MAX As Single
        Public DISPLAY As Short
        <VBFixedString(80), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValArray, SizeConst:=80)> Public DESC() As Char
        <VBFixedString(80), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValArray, SizeConst:=80)> Public REF() As Char
    End Structure

    ''' <summary>
    ''' FLUT_DATA_51 appends SPEC and WWW after REF and changes nothing else, so its front lines up
    ''' with a whole FLUT_DATA_50 record.
    ''' </summary>
    Public Structure FLUT_DATA_51
        <VBFixedString(20), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValArray, SizeConst:=20)> Public TYPE() As Char
        Public EQ_L As Single
        Public EQ_D As Single
        Public EQ_R As Single
        Public EQ_E As Single
        <VBFixedString(10), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValArray, SizeConst:=10)> Public DUS() As Char
        <VBFixedString(10), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValArray, SizeConst:=10)> Public LUS() As Char
        <VBFixedString(20), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValArray, SizeConst:=20)> Public GENERIC() As Char
        Public SIZE_GROUP As Short
        Public PIPE_MIN As Single
        Public PIPE_MAX As Single
        Public DISPLAY As Short
        <VBFixedString(80), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValArray, SizeConst:=80)> Public DESC() As Char
        <VBFixedString(80), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValArray, SizeConst:=80)> Public REF() As Char
        <VBFixedString(40), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValArray, SizeConst:=40)> Public SPEC() As Char
        <VBFixedString(40), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValArray, SizeConst:=40)> Public WWW() As Char
    End Structure

    ''' <summary>
    ''' FLUT_DATA_52 uses String fields with VBFixedString only and no MarshalAs, so the declared
    ''' widths govern VB file reads and writes. A default instance holds Nothing in every text
    ''' field. GENERIC is replaced by MTRL, FTG_TYPE, SIZE and SIZE_TYPE, so the text before
    ''' SIZE_GROUP grows from 60 to 120 characters, and every field after LUS sits 60 characters
    ''' later than in FLUT_DATA_51.
    ''' </summary>
    Public Structure FLUT_DATA_52
        ''' <summary>
        ''' In the String forms, the VBFixedString length is the only place a field's width is
        ''' declared. Nothing in the structure prevents assigning a longer String in memory.
        ''' </summary>
        <VBFixedString(20)> Public TYPE As String
        Public EQ_L As Single
        Public EQ_D As Single
        Public EQ_R As Single
        Public EQ_E As Single
        <VBFixedString(10)> Public DUS As String
        <VBFixedString(10)> Public LUS As String
        ''' <summary>
        ''' MTRL here is 20 characters of text, whereas both PLUT layouts declare a field of the
        ''' same name as a Short. Values cannot pass between the two without conversion.
        ''' </summary>
        <VBFixedString(20)> Public MTRL As String
        <VBFixedString(20)> Public FTG_TYPE As String
        <VBFixedString(20)> Public SIZE As String
        <VBFixedString(20)> Public SIZE_TYPE As String
        Public SIZE_GROUP As Short
        Public PIPE_MIN As Single
        Public PIPE_MAX As Single
        Public DISPLAY As Short
        ''' <summary>
        ''' DESC and REF are 80 characters in every layout of every table in this module. These two
        ''' widths are the part of the record format that all versions share.
        ''' </summary>
        <VBFixedString(80)> Public DESC As String
        <VBFixedString(80)> Public REF As String
        ''' <summary>
        ''' SPEC and WWW are 40 characters wherever they appear, and in every layout they are the
        ''' last or nearly last text fields.
        ''' </summary>
        <VBFixedString(40)> Public SPEC As String
        <VBFixedString(40)> Public WWW As String
    End Structure
#Region "PROP_METER_LUT"
    ''' <summary>
    ''' Three 20-character names start this record, followed by STYLE as a 2-byte Short, which puts
    ''' a number between text fields early on. In all, the layout holds ten Singles (40 bytes), two
    ''' Shorts (4 bytes) and 280 characters of text.
    ''' </summary>
    Public Structure MLUT_DATA_50
        <VBFixedString(20), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValArray, SizeConst:=20)> Public TYPE() As Char
        <VBFixedString(20), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValArray, SizeConst:=20)> Public MAKE() As Char
        <VBFixedString(20), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValArray, SizeConst:=20)> Public MODEL() As Char
        Public STYLE As Short
        ''' <summary>
        ''' SIZE here is 10 characters, half the width of SIZE in the ELUT and FLUT_DATA_52 layouts.
        ''' Text longer than 10 characters does not fit this field.
        ''' </summary>
        <VBFixedString(10), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValArray, SizeConst:=10)> Public SIZE() As Char
        <VBFixedString(10), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValArray, SizeConst:=10)> Public SIZEUS() As Char
        Public Q As Single
        <VBFixedString(10), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValArray, SizeConst:=10)> Public QUS() As Char
        ''' <summary>
        ''' H, HF and HMAX are three Singles followed by one HUS field, and P and PMAX are likewise
        ''' followed by one PUS. This pattern, several Singles and then one 10-character text field,
        ''' repeats through all the MLUT layouts.
        ''' </summary>
        Public H As Single
        Public HF As Single
        Public HMAX As Single
        <VBFixedString(10), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValArray, SizeConst:=10)> Public HUS() As Char
        Public P As Single
        Public PMAX As Single
        <VBFixedString(10), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValArray, SizeConst:=10)> Public PUS() As Char
        ''' <summary>
        ''' SG, PATM and PB run as three Singles with no text between them. PBUS comes only after
        ''' PB, and TB with TBUS closes the numeric part of the record.
        ''' </summary>
        Public SG As Single
        Public PATM As Single
        Public PB As Single
        <VBFixedString(10), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValArray, SizeConst:=10)> Public PBUS() As Char
        Public TB As Single
        <VBFixedString(10), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValArray, SizeConst:=10)> Public TBUS() As Char
        Public DISPLAY As Short
        <VBFixedString(80), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValArray, SizeConst:=80)> Public DESC() As Char
        <VBFixedString(80), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValArray, SizeConst:=80)> Public REF() As Char
    End Structure

    ''' <summary>
    ''' MLUT_DATA_51 inserts METER_FACTOR, a Single, and METER_FACTOR_US, 10 characters, right after
    ''' SIZEUS. Every field from Q onward therefore moves 4 bytes plus 10 characters later than in
    ''' MLUT_DATA_50. Because this is an insertion rather than an append, a _50 record does not line
    ''' up with the front of a _51 record.
    ''' </summary>
    Public Structure MLUT_DATA_51
        <VBFixedString(20), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValArray, SizeConst:=20)> Public TYPE() As Char
        <VBFixedString(20), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValArray, SizeConst:=20)> Public MAKE() As Char
        <VBFixedString(20), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValArray, SizeConst:=20)> Public MODEL() As Char
        Public STYLE As Short
        <VBFixedString(10), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValArray, SizeConst:=10)> Public SIZE() As Char
        <VBFixedString(10), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValArray, SizeConst:=10)> Public SIZEUS() As Char
        ''' <summary>
        ''' METER_FACTOR is the first Single in the MLUT layouts from this version on. It precedes
        ''' Q, so any reader of these records meets it before the Q fields.
        ''' </summary>
        Public METER_FACTOR As Single
        <VBFixedString(10), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValArray, SizeConst:=10)> Public METER_FACTOR_US() As Char
        Public Q As Single
        <VBFixedString(10), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValArray, SizeConst:=10)> Public QUS() As Char
        Public H As Single
        Public HF As Single
        Public HMAX As Single
        <VBFixedString(10), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValArray, SizeConst:=10)> Public HUS() As Char
        Public P As Single
        Public PMAX As Single
        <VBFixedString(10), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValArray, SizeConst:=10)> Public PUS() As Char
        Public SG As Single
        Public PATM As Single
        Public PB As Single
        <VBFixedString(10), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValArray, SizeConst:=10)> Public PBUS() As Char
        Public TB As Single
        <VBFixedString(10), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValArray, SizeConst:=10)> Public TBUS() As Char
        Public DISPLAY As Short
        <VBFixedString(80), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValArray, SizeConst:=80)> Public DESC() As Char
        <VBFixedString(80), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValArray, SizeConst:=80)> Public REF() As Char
    End Structure

    ''' <summary>
    ''' MLUT_DATA_52 is MLUT_DATA_51 with TABLE, SPEC and WWW appended after REF. This brings its
    ''' text to 290 + 120 = 410 characters, while the fields up to REF stay in place.
    ''' </summary>
    Public Structure MLUT_DATA_52
        <VBFixedString(20), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValArray, SizeConst:=20)> Public TYPE() As Char
        <VBFixedString(20), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValArray, SizeConst:=20)> Public MAKE() As Char
        <VBFixedString(20), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValArray, SizeConst:=20)> Public MODEL() As Char
        Public STYLE As Short
        <VBFixedString(10), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValArray, SizeConst:=10)> Public SIZE() As Char
        <VBFixedString(10), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValArray, SizeConst:=10)> Public SIZEUS() As Char
        Public METER_FACTOR As Single
        <VBFixedString(10), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValArray, SizeConst:=10)> Public METER_FACTOR_US() As Char
        Public Q As Single
        <VBFixedString(10), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValArray, SizeConst:=10)> Public QUS() As Char
        Public H As Single
        Public HF As Single
        Public HMAX As Single
        <VBFixedString(10), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValArray, SizeConst:=10)> Public HUS() As Char
        Public P As Single
        Public PMAX As Single
        <VBFixedString(10), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValArray, SizeConst:=10)> Public PUS() As Char
        Public SG As Single
        Public PATM As Single
        Public PB As Single
        <VBFixedString(10), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValArray, SizeConst:=10)> Public PBUS() As Char
        Public TB As Single
        <VBFixedString(10), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValArray, SizeConst:=10)> Public TBUS() As Char
        Public DISPLAY As Short
        <VBFixedString(80), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValArray, SizeConst:=80)> Public DESC() As Char
        <VBFixedString(80), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValArray, SizeConst:=80)> Public REF() As Char
        ''' <summary>
        ''' TABLE here is 40 characters, far narrower than the 256-character DATA_TABLE of the ELUT
        ''' layouts, though both hold table-named text.
        ''' </summary>
        <VBFixedString(40), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValArray, SizeConst:=40)> Public TABLE() As Char
        <VBFixedString(40), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValArray, SizeConst:=40)> Public SPEC() As Char
        <VBFixedString(40), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValArray, SizeConst:=40)> Public WWW() As Char
    End Structure

    ''' <summary>
    ''' MLUT_DATA_53 is a String form and differs from MLUT_DATA_52 in the middle of the record. Q
    ''' becomes Q_MIN and Q_MAX, P is renamed PF, and TF, TUS and ZF are inserted after PUS. The
    ''' count of Singles grows from 11 to 14, so a _52 record does not line up with this layout past
    ''' QUS.
    ''' </summary>
    Public Structure MLUT_DATA_53
        <VBFixedString(20)> Public TYPE As String
        <VBFixedString(20)> Public MAKE As String
        <VBFixedString(20)> Public MODEL As String
        Public STYLE As Short
        <VBFixedString(10)> Public SIZE As String
        <VBFixedString(10)> Public SIZEUS As String
        Public METER_FACTOR As Single
        <VBFixedString(10)> Public METER_FACTOR_US As String
        ''' <summary>
        ''' Q_MIN and Q_MAX take the place of the single Q of earlier versions and are followed by
        ''' one QUS field.
        ''' </summary>
        Public Q_MIN As Single
        Public Q_MAX As Single
        <VBFixedString(10)> Public QUS As String
        Public H As Single
        Public HF As Single
        Public HMAX As Single
        <VBFixedString(10)> Public HUS As String
        ''' <summary>
        ''' PF sits where P stood in earlier versions, right after HUS and before PMAX.
        ''' </summary>
        Public PF As Single
        Public PMAX As Single
        <VBFixedString(10)> Public PUS As String
        ''' <summary>
        ''' TF, TUS and ZF are placed between PUS and SG. TUS is 10 characters, like the other text
        ''' fields ending in US.
        ''' </summary>
        Public TF As Single
        <VBFixedString(10)> Public TUS As String
        Public ZF As Single
        Public SG As Single
        Public PATM As Single
        Public PB As Single
        <VBFixedString(10)> Public PBUS As String
        Public TB As Single
        <VBFixedString(10)> Public TBUS As String
        Public DISPLAY As Short
        ''' <summary>
        ''' Text in this layout totals 20×3 + 10×9 + 80×2 + 40×3 = 430 characters, beside fourteen
        ''' Singles and two Shorts.
        ''' </summary>
        <VBFixedString(80)> Public DESC As String
        <VBFixedString(80)> Public REF As String
        <VBFixedString(40)> Public TABLE As String
        <VBFixedString(40)> Public SPEC As String
        <VBFixedString(40)> Public WWW As String
    End Structure

    ''' <summary>
    ''' MLUT_DATA_54 returns to Char arrays with MarshalAs and keeps the field order and widths of
    ''' MLUT_DATA_53. It then appends ID, VEL_MAX and VEL_US after WWW, so everything up to WWW sits
    ''' where it does in _53.
    ''' </summary>
    Public Structure MLUT_DATA_54
        <VBFixedString(20), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValArray, SizeConst:=20)> Public TYPE() As Char
        <VBFixedString(20), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValArray, SizeConst:=20)> Public MAKE() As Char
        <VBFixedString(20), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValArray, SizeConst:=20)> Public MODEL() As Char
        Public STYLE As Short
        <VBFixedString(10), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValArray, SizeConst:=10)> Public SIZE() As Char
        <VBFixedString(10), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValArray, SizeConst:=10)> Public SIZEUS() As Char
        Public METER_FACTOR As Single
        <VBFixedString(10), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValArray, SizeConst:=10)> Public METER_FACTOR_US() As Char
        Public Q_MIN As Single
        Public Q_MAX As Single
        <VBFixedString(10), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValArray, SizeConst:=10)> Public QUS() As Char
        Public H As Single
        Public HF As Single
        Public HMAX As Single
        <VBFixedString(10), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValArray, SizeConst:=10)> Public HUS() As Char
        Public PF As Single
        Public PMAX As Single
        <VBFixedString(10), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValArray, SizeConst:=10)> Public PUS() As Char
        Public TF As Single
        <VBFixedString(10), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValArray, SizeConst:=10)> Public TUS() As Char
        Public ZF As Single
        Public SG As Single
        Public PATM As Single
        Public PB As Single
        <VBFixedString(10), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValArray, SizeConst:=10)> Public PBUS() As Char
        Public TB As Single
        <VBFixedString(10), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValArray, SizeConst:=10)> Public TBUS() As Char
        Public DISPLAY As Short
        <VBFixedString(80), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValArray, SizeConst:=80)> Public DESC() As Char
        <VBFixedString(80), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValArray, SizeConst:=80)> Public REF() As Char
        <VBFixedString(40), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValArray, SizeConst:=40)> Public TABLE() As Char
        <VBFixedString(40), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValArray, SizeConst:=40)> Public SPEC() As Char
        <VBFixedString(40), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValArray, SizeConst:=40)> Public WWW() As Char
        ''' <summary>
        ''' ID and VEL_MAX are Singles and VEL_US is 10 characters. This brings the layout to 16
        ''' Singles and 440 characters of text.
        ''' </summary>
        Public ID As Single
        Public VEL_MAX As Single
        <VBFixedString(10), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValArray, SizeConst:=10)> Public VEL_US() As Char
    End Structure
#End Region

#Region "PROP_PIPE_LUT"
    ''' <summary>
    ''' After the 20-character TYPE, this layout has seven Singles (T, OD, ID, R, E, COST, SMYS),
    ''' then OPTI as a Short and DU as a Single. Besides TYPE, DESC and REF, its only text is DUS
    ''' and SUS, 10 characters each.
    ''' </summary>
    Public Structure PLUT_DATA_50
        <VBFixedString(20), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValArray, SizeConst:=20)> Public TYPE() As Char
        Public T As Single
        Public OD As Single
        Public ID As Single
        Public R As Single
        Public E As Single
        Public COST As Single
        Public SMYS As Single
        ''' <summary>
        ''' OPTI is a Short between two Singles. When the structure is marshaled with its sequential
        ''' layout, alignment padding can follow a Short that precedes a Single, so marshaled byte
        ''' offsets here are not a plain sum of field sizes.
        ''' </summary>
        Public OPTI As Short
        Public DU As Single
        <VBFixedString(10), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValArray, SizeConst:=10)> Public DUS() As Char
        ''' <summary>
        ''' MTRL and DISPLAY are two Shorts in a row, with SUS text after them. In these layouts
        ''' MTRL is numeric, not text.
        ''' </summary>
        Public MTRL As Short
        Public DISPLAY As Short
        <VBFixedString(10), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValArray, SizeConst:=10)> Public SUS() As Char
        ''' <summary>
        ''' The DSPLY_C fields of the two PLUT layouts are the only Integer fields in the module, at
        ''' 4 bytes each. DSPLY_LT and DSPLY_W after it are 2-byte Shorts, so the three take 8 bytes
        ''' before DESC.
        ''' </summary>
        Public DSPLY_C As Integer
        Public DSPLY_LT As Short
        Public DSPLY_W As Short
        <VBFixedString(80), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValArray, SizeConst:=80)> Public DESC() As Char
        <VBFixedString(80), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValArray, SizeConst:=80)> Public REF() As Char
    End Structure

    ''' <summary>
    ''' PLUT_DATA_51 is the String form of PLUT_DATA_50 with SPEC and WWW appended. The numeric
    ''' fields keep their order and types, so only the text declarations and the two tail fields
    ''' differ.
    ''' </summary>
    Public Structure PLUT_DATA_51
        <VBFixedString(20)> Public TYPE As String
        Public T As Single
        Public OD As Single
        Public ID As Single
        Public R As Single
        Public E As Single
        Public COST As Single
        Public SMYS As Single
        Public OPTI As Short
        Public DU As Single
        <VBFixedString(10)> Public DUS As String
        Public MTRL As Short
        Public DISPLAY As Short
        <VBFixedString(10)> Public SUS As String
        Public DSPLY_C As Integer
        Public DSPLY_LT As Short
        Public DSPLY_W As Short
        <VBFixedString(80)> Public DESC As String
        <VBFixedString(80)> Public REF As String
        <VBFixedString(40)> Public SPEC As String
        <VBFixedString(40)> Public WWW As String
    End Structure
#End Region

#Region "PROP_RT_LUT"
    ''' <summary>
    ''' Three 20-character names are followed by BODY, ORIFICE and AUS, 10 characters each, before
    ''' any number. EQ is the first numeric field, and the layout totals 260 characters of text, ten
    ''' Singles and two Shorts.
    ''' </summary>
    Public Structure RLUT_DATA_50
        <VBFixedString(20), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValArray, SizeConst:=20)> Public TYPE() As Char
        <VBFixedString(20), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValArray, SizeConst:=20)> Public MAKE() As Char
        <VBFixedString(20), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValArray, SizeConst:=20)> Public MODEL() As Char
        <VBFixedString(10), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValArray, SizeConst:=10)> Public BODY() As Char
        <VBFixedString(10), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValArray, SizeConst:=10)> Public ORIFICE() As Char
        <VBFixedString(10), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValArray, SizeConst:=10)> Public AUS() As Char
        ''' <summary>
        ''' EQ is a 2-byte Short here, while the CLUT layouts store a field of the same name as 10
        ''' characters of text.
        ''' </summary>
        Public EQ As Short
        ''' <summary>
        ''' CG_W and CG_C are adjacent Singles, followed by P1 to P4 and DP, for seven Singles in a
        ''' row.
        ''' </summary>
        Public CG_W As Single
        Public CG_C As Single
        Public P1 As Single
        Public P2 As Single
        Public P3 As Single
        Public P4 As Single
        Public DP As Single
        ''' <summary>
        ''' PI_MAX, PO_MAX and PO_MIN are Singles in that order, with PO's maximum before its
        ''' minimum. All three are followed by the one PUS field.
        ''' </summary>
        Public PI_MAX As Single
        Public PO_MAX As Single
        Public PO_MIN As Single
        <VBFixedString(10), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValArray, SizeConst:=10)> Public PUS() As Char
        Public DISPLAY As Short
        <VBFixedString(80), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValArray, SizeConst:=80)> Public DESC() As Char
        <VBFixedString(80), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValArray, SizeConst:=80)> Public REF() As Char
    End Structure

    ''' <summary>
    ''' RLUT_DATA_51 keeps RLUT_DATA_50 unchanged and appends TABLE, SPEC and WWW, giving 260 + 120
    ''' = 380 characters of text.
    ''' </summary>
    Public Structure RLUT_DATA_51
        <VBFixedString(20), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValArray, SizeConst:=20)> Public TYPE() As Char
        <VBFixedString(20), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValArray, SizeConst:=20)> Public MAKE() As Char
        <VBFixedString(20), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValArray, SizeConst:=20)> Public MODEL() As Char
        <VBFixedString(10), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValArray, SizeConst:=10)> Public BODY() As Char
        <VBFixedString(10), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValArray, SizeConst:=10)> Public ORIFICE() As Char
        <VBFixedString(10), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValArray, SizeConst:=10)> Public AUS() As Char
        Public EQ As Short
        Public CG_W As Single
        Public CG_C As Single
        Public P1 As Single
        Public P2 As Single
        Public P3 As Single
        Public P4 As Single
        Public DP As Single
        Public PI_MAX As Single
        Public PO_MAX As Single
        Public PO_MIN As Single
        <VBFixedString(10), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValArray, SizeConst:=10)> Public PUS() As Char
        Public DISPLAY As Short
        <VBFixedString(80), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValArray, SizeConst:=80)> Public DESC() As Char
        <VBFixedString(80), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValArray, SizeConst:=80)> Public REF() As Char
        <VBFixedString(40), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValArray, SizeConst:=40)> Public TABLE() As Char
        <VBFixedString(40), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValArray, SizeConst:=40)> Public SPEC() As Char
        <VBFixedString(40), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValArray, SizeConst:=40)> Public WWW() As Char
    End Structure

    ''' <summary>
    ''' RLUT_DATA_52 replaces the single EQ, CG_W, CG_C, P1–P4 group with two parallel groups, one
    ''' suffixed _C and one _F. Each group is a Short, five Singles and a 40-character TABLE_ field.
    ''' CG_W has no counterpart here and the trailing TABLE is gone, so offsets differ from
    ''' RLUT_DATA_51 from EQ_C onward.
    ''' </summary>
    Public Structure RLUT_DATA_52
        <VBFixedString(20), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValArray, SizeConst:=20)> Public TYPE() As Char
        <VBFixedString(20), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValArray, SizeConst:=20)> Public MAKE() As Char
        <VBFixedString(20), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValArray, SizeConst:=20)> Public MODEL() As Char
        <VBFixedString(10), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValArray, SizeConst:=10)> Public BODY() As Char
        <VBFixedString(10), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValArray, SizeConst:=10)> Public ORIFICE() As Char
        <VBFixedString(10), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValArray, SizeConst:=10)> Public AUS() As Char
        ''' <summary>
        ''' The _C group is complete, with TABLE_C, before EQ_F begins. Each group takes 2 bytes,
        ''' plus 20 bytes of Singles, plus 40 characters.
        ''' </summary>
        Public EQ_C As Short
        Public CG_C As Single
        Public P1_C As Single
        Public P2_C As Single
        Public P3_C As Single
        Public P4_C As Single
        <VBFixedString(40), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValArray, SizeConst:=40)> Public TABLE_C() As Char
        ''' <summary>
        ''' The _F group mirrors the _C group field for field. Code that handles both must switch
        ''' every _C name for its _F counterpart, TABLE_F included.
        ''' </summary>
        Public EQ_F As Short
        Public CG_F As Single
        Public P1_F As Single
        Public P2_F As Single
        Public P3_F As Single
        Public P4_F As Single
        <VBFixedString(40), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValArray, SizeConst:=40)> Public TABLE_F() As Char
        ''' <summary>
        ''' DP, PI_MAX, PO_MAX and PO_MIN follow both groups, in the same order as in RLUT_DATA_50,
        ''' and PUS comes after them.
        ''' </summary>
        Public DP As Single
        Public PI_MAX As Single
        Public PO_MAX As Single
        Public PO_MIN As Single
        <VBFixedString(10), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValArray, SizeConst:=10)> Public PUS() As Char
        Public DISPLAY As Short
        <VBFixedString(80), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValArray, SizeConst:=80)> Public DESC() As Char
        <VBFixedString(80), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValArray, SizeConst:=80)> Public REF() As Char
        <VBFixedString(40), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValArray, SizeConst:=40)> Public SPEC() As Char
        <VBFixedString(40), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValArray, SizeConst:=40)> Public WWW() As Char
    End Structure

    ''' <summary>
    ''' RLUT_DATA_53 is the String form of RLUT_DATA_52 with one change at the front. AUS is gone,
    ''' and D, a Single, followed by DUS, 10 characters, sits between ORIFICE and EQ_C.
    ''' </summary>
    Public Structure RLUT_DATA_53
        <VBFixedString(20)> Public TYPE As String
        <VBFixedString(20)> Public MAKE As String
        <VBFixedString(20)> Public MODEL As String
        <VBFixedString(10)> Public BODY As String
        <VBFixedString(10)> Public ORIFICE As String
        ''' <summary>
        ''' D is the only numeric field among the name and body text at the start of the record.
        ''' Everything after DUS follows the RLUT_DATA_52 order.
        ''' </summary>
        Public D As Single
        <VBFixedString(10)> Public DUS As String
        Public EQ_C As Short
        Public CG_C As Single
        Public P1_C As Single
        Public P2_C As Single
        Public P3_C As Single
        Public P4_C As Single
        <VBFixedString(40)> Public TABLE_C As String
        Public EQ_F As Short
        Public CG_F As Single
        Public P1_F As Single
        Public P2_F As Single
        Public P3_F As Single
        Public P4_F As Single
        <VBFixedString(40)> Public TABLE_F As String
        Public DP As Single
        Public PI_MAX As Single
        Public PO_MAX As Single
        Public PO_MIN As Single
        <VBFixedString(10)> Public PUS As String
        Public DISPLAY As Short
        <VBFixedString(80)> Public DESC As String
        <VBFixedString(80)> Public REF As String
        <VBFixedString(40)> Public SPEC As String
        <VBFixedString(40)> Public WWW As String
    End Structure

    ''' <summary>
    ''' RLUT_DATA_54 repeats RLUT_DATA_53 in Char array form, except that TYPE is 30 characters
    ''' instead of 20. Every later field sits 10 characters further on than in RLUT_DATA_53, so
    ''' records of the two layouts do not line up.
    ''' </summary>
    Public Structure RLUT_DATA_54
        ''' <summary>
        ''' TYPE is the only field whose width differs between RLUT_DATA_53 and RLUT_DATA_54. MAKE
        ''' through WWW keep the same widths and order.
        ''' </summary>
        <VBFixedString(30), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValArray, SizeConst:=30)> Public TYPE() As Char
        <VBFixedString(20), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValArray, SizeConst:=20)> Public MAKE() As Char
        <VBFixedString(20), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValArray, SizeConst:=20)> Public MODEL() As Char
        <VBFixedString(10), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValArray, SizeConst:=10)> Public BODY() As Char
        <VBFixedString(10), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValArray, SizeConst:=10)> Public ORIFICE() As Char
        Public D As Single
        <VBFixedString(10), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValArray, SizeConst:=10)> Public DUS() As Char
        Public EQ_C As Short
        Public CG_C As Single
        Public P1_C As Single
        Public P2_C As Single
        Public P3_C As Single
        Public P4_C As Single
        <VBFixedString(40), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValArray, SizeConst:=40)> Public TABLE_C() As Char
        Public EQ_F As Short
        Public CG_F As Single
        Public P1_F As Single
        Public P2_F As Single
        Public P3_F As Single
        Public P4_F As Single
        <VBFixedString(40), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValArray, SizeConst:=40)> Public TABLE_F() As Char
        Public DP As Single
        Public PI_MAX As Single
        Public PO_MAX As Single
        Public PO_MIN As Single
        <VBFixedString(10), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValArray, SizeConst:=10)> Public PUS() As Char
        Public DISPLAY As Short
        <VBFixedString(80), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValArray, SizeConst:=80)> Public DESC() As Char
        <VBFixedString(80), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValArray, SizeConst:=80)> Public REF() As Char
        <VBFixedString(40), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValArray, SizeConst:=40)> Public SPEC() As Char
        <VBFixedString(40), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValArray, SizeConst:=40)> Public WWW() As Char
    End Structure
#End Region

#Region "PROP_RV_LUT"
    ''' <summary>
    ''' After the name and body text, A is a Single followed by AUS, then EQ as a Short and CV as a
    ''' Single, with P1 to P4 after them. The layout holds 260 characters of text, eleven Singles
    ''' and two Shorts.
    ''' </summary>
    Public Structure RVLUT_DATA_50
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
        ''' <summary>
        ''' Five Singles close the numeric part: PI_MAX, PO_MAX and PO_MIN as in the RLUT layouts,
        ''' then DP_MIN and DP_RESET. The single DP of the RLUT layouts has no field of that name
        ''' here.
        ''' </summary>
        Public PI_MAX As Single
        Public PO_MAX As Single
        Public PO_MIN As Single
        Public DP_MIN As Single
        Public DP_RESET As Single
        <VBFixedString(10), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValArray, SizeConst:=10)> Public PUS() As Char
        Public DISPLAY As Short
        <VBFixedString(80), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValArray, SizeConst:=80)> Public DESC() As Char
        <VBFixedString(80), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValArray, SizeConst:=80)> Public REF() As Char
    End Structure

    ''' <summary>
    ''' RVLUT_DATA_51 appends TABLE, SPEC and WWW to RVLUT_DATA_50, with the earlier fields
    ''' unchanged, for 380 characters of text.
    ''' </summary>
    Public Structure RVLUT_DATA_51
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
        Public DP_MIN As Single
        Public DP_RESET As Single
        <VBFixedString(10), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValArray, SizeConst:=10)> Public PUS() As Char
        Public DISPLAY As Short
        <VBFixedString(80), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValArray, SizeConst:=80)> Public DESC() As Char
        <VBFixedString(80), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValArray, SizeConst:=80)> Public REF() As Char
        <VBFixedString(40), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValArray, SizeConst:=40)> Public TABLE() As Char
        <VBFixedString(40), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValArray, SizeConst:=40)> Public SPEC() As Char
        <VBFixedString(40), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValArray, SizeConst:=40)> Public WWW() As Char
    End Structure

    ''' <summary>
    ''' RVLUT_DATA_52 is a String form and inserts D_IN and D_OUT, two Singles, between BODY and
    ''' ORIFICE. ORIFICE and everything after it move 8 bytes later than in RVLUT_DATA_51, counted
    ''' without padding.
    ''' </summary>
    Public Structure RVLUT_DATA_52
        <VBFixedString(20)> Public TYPE As String
        <VBFixedString(20)> Public MAKE As String
        <VBFixedString(20)> Public MODEL As String
        <VBFixedString(10)> Public BODY As String
        ''' <summary>
        ''' D_IN and D_OUT have no text field beside them, unlike A, which is followed by AUS.
        ''' </summary>
        Public D_IN As Single
        Public D_OUT As Single
        <VBFixedString(10)> Public ORIFICE As String
        Public A As Single
        <VBFixedString(10)> Public AUS As String
        Public EQ As Short
        Public CV As Single
        Public P1 As Single
        Public P2 As Single
        Public P3 As Single
        Public P4 As Single
        Public PI_MAX As Single
        Public PO_MAX As Single
        Public PO_MIN As Single
        Public DP_MIN As Single
        Public DP_RESET As Single
        <VBFixedString(10)> Public PUS As String
        Public DISPLAY As Short
        <VBFixedString(80)> Public DESC As String
        <VBFixedString(80)> Public REF As String
        <VBFixedString(40)> Public TABLE As String
        <VBFixedString(40)> Public SPEC As String
        <VBFixedString(40)> Public WWW As String
    End Structure

    ''' <summary>
    ''' RVLUT_DATA_53 carries the fields of RVLUT_DATA_52 in the same order and widths, declared as
    ''' Char arrays with MarshalAs. The only difference between the two is how the text is declared.
    ''' </summary>
    Public Structure RVLUT_DATA_53
        <VBFixedString(20), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValArray, SizeConst:=20)> Public TYPE() As Char
        <VBFixedString(20), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValArray, SizeConst:=20)> Public MAKE() As Char
        <VBFixedString(20), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValArray, SizeConst:=20)> Public MODEL() As Char
        <VBFixedString(10), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValArray, SizeConst:=10)> Public BODY() As Char
        Public D_IN As Single
        Public D_OUT As Single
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
        Public DP_MIN As Single
        Public DP_RESET As Single
        <VBFixedString(10), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValArray, SizeConst:=10)> Public PUS() As Char
        Public DISPLAY As Short
        <VBFixedString(80), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValArray, SizeConst:=80)> Public DESC() As Char
        <VBFixedString(80), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValArray, SizeConst:=80)> Public REF() As Char
        <VBFixedString(40), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValArray, SizeConst:=40)> Public TABLE() As Char
        <VBFixedString(40), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValArray, SizeConst:=40)> Public SPEC() As Char
        <VBFixedString(40), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValArray, SizeConst:=40)> Public WWW() As Char
    End Structure
#End Region

#Region "PROP_VENTURI_LUT"
    ''' <summary>
    ''' TYPE in the VLUT layouts is 15 characters, the narrowest TYPE in the module, so a
    ''' 20-character type name from another table does not fit.
    ''' </summary>
    Public Structure VLUT_DATA_52
        <VBFixedString(15), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValArray, SizeConst:=15)> Public TYPE() As Char
        ''' <summary>
        ''' EQ is a Short and D a Single with DUS after it, then CV, P1 and P_MAX as Singles. This
        ''' layout spells its maximum P_MAX, with an underscore, unlike PMAX in the ELUT and MLUT
        ''' layouts.
        ''' </summary>
        Public EQ As Short
        Public D As Single
        <VBFixedString(10), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValArray, SizeConst:=10)> Public DUS() As Char
        Public CV As Single
        Public P1 As Single
        Public P_MAX As Single
        <VBFixedString(10), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValArray, SizeConst:=10)> Public PUS() As Char
        ''' <summary>
        ''' DISPLAY, DESC and REF end the record. Text totals 15 + 10 + 10 + 160 = 195 characters,
        ''' beside four Singles and two Shorts.
        ''' </summary>
        Public DISPLAY As Short
        <VBFixedString(80), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValArray, SizeConst:=80)> Public DESC() As Char
        <VBFixedString(80), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValArray, SizeConst:=80)> Public REF() As Char
    End Structure

    ''' <summary>
    ''' VLUT_DATA_53 appends SPEC and WWW to VLUT_DATA_52 and changes nothing else, taking the text
    ''' to 275 characters.
    ''' </summary>
    Public Structure VLUT_DATA_53
        <VBFixedString(15), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValArray, SizeConst:=15)> Public TYPE() As Char
        Public EQ As Short
        Public D As Single
        <VBFixedString(10), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValArray, SizeConst:=10)> Public DUS() As Char
        Public CV As Single
        Public P1 As Single
        Public P_MAX As Single
        <VBFixedString(10), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValArray, SizeConst:=10)> Public PUS() As Char
        Public DISPLAY As Short
        <VBFixedString(80), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValArray, SizeConst:=80)> Public DESC() As Char
        <VBFixedString(80), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValArray, SizeConst:=80)> Public REF() As Char
        <VBFixedString(40), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValArray, SizeConst:=40)> Public SPEC() As Char
        <VBFixedString(40), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValArray, SizeConst:=40)> Public WWW() As Char
    End Structure
#End Region

#Region "WELL_LUT"
    ''' <summary>
    ''' P0 to P5 are stored as six 10-character text fields, not Singles, so arithmetic on them
    ''' first needs a conversion from text. DISPLAY is the only number in the record.
    ''' </summary>
    Public Structure WLUT_DATA_50
        <VBFixedString(20), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValArray, SizeConst:=20)> Public TYPE() As Char
        ''' <summary>
        ''' The six P fields total 60 characters. With TYPE, DESC and REF, the record holds 240
        ''' characters of text and one Short.
        ''' </summary>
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
    ''' WLUT_DATA_51 is the String form with SPEC and WWW appended after REF. P0 to P5 remain text
    ''' here, so the same conversion is needed before any arithmetic.
    ''' </summary>
    Public Structure WLUT_DATA_51
        <VBFixedString(20)> Public TYPE As String
        <VBFixedString(10)> Public P0 As String
        <VBFixedString(10)> Public P1 As String
        <VBFixedString(10)> Public P2 As String
        <VBFixedString(10)> Public P3 As String
        <VBFixedString(10)> Public P4 As String
        <VBFixedString(10)> Public P5 As String
        Public DISPLAY As Short
        <VBFixedString(80)> Public DESC As String
        <VBFixedString(80)> Public REF As String
        <VBFixedString(40)> Public SPEC As String
        <VBFixedString(40)> Public WWW As String
    End Structure
#End Region

End Module
