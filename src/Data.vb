''' <summary>
''' Shared readiness flags for the ten property tables, plus the two messages shown when a table is
''' out of date. These are module-level fields, so every routine in the program reads and writes the
''' same copy.
''' </summary>
Module DATA_PROP
''' <summary>
''' Both texts begin with a space. They differ only in whether the user is told to import before
''' continuing or to import now.
''' </summary>
Public Const LUT_VER_MSG As String = " Property Table Version Is Not Current. Import It Before Continuing."
Public Const LUT_VER_ERR As String = " Property Table Version Is Not Current. Import It Now."

''' <summary>
''' One flag per table, in the order P, F, W, V, RV, R, M, E, A, C. This matches the record
''' structures below. As Short module fields they hold 0 when the program starts, until code sets
''' them.
''' </summary>
Public PLUT_OK As Short
Public FLUT_OK As Short
Public WLUT_OK As Short
Public VLUT_OK As Short
Public RVLUT_OK As Short
Public RLUT_OK As Short
Public MLUT_OK As Short
Public ELUT_OK As Short
Public ALUT_OK As Short
Public CLUT_OK As Short
End Module

''' <summary>
''' Older table layouts. Each structure is read and written as one fixed-size record, so field
''' order, field types and every VBFixedString length together define the file format. Changing any
''' of them shifts every later field, and existing files then read into the wrong fields.
''' </summary>
Module DATA_PROP_GC40
''' <summary>
''' With fixed strings stored at one byte per character, a record is 20 + 1 + 8×4 + 10 = 63 bytes.
''' EQ is a Byte here, so it holds 0 to 255. The current RLUT_DATA widens its equation codes to
''' Short and has a 30-character TYPE, so an old 20-character TYPE always fits.
''' </summary>
Public Structure RLUT_DATA_40
    <VBFixedString(20)> Public TYPE As String 'TYPE
    Public EQ As Byte 'FLOW EQUATION
    Public CG_W As Single 'CV GAS
    Public CG_C As Single 'CV CRITICAL
    Public P1 As Single 'PRESSURE DROP CONSTANT 1
    Public P2 As Single 'PRESSURE DROP CONSTANT 2
    Public DP As Single 'DIFFERENCE PRESSURE POINT TO CHANGE EQ
    Public PI_MAX As Single 'MAX INLET PRESSURE
    Public PO_MAX As Single 'MAX OUTLET PRESSUEE
    Public PO_MIN As Single 'MIN OUTLET PRESSURE
    ''' <summary>
    ''' Fixed strings are padded with spaces to their length when written and come back padded when
    ''' read. A 3-character unit name returns with 7 trailing spaces, so trim it before comparing it
    ''' with a literal.
    ''' </summary>
    <VBFixedString(10)> Public PUS As String 'PRESSURE UNITS
End Structure
''' <summary>
''' 20 + 1 + 4 + 10 + 4 + 6×4 + 10 = 73 bytes per record. The area units string sits between A and
''' CV, so reading with any other field order misaligns everything after A.
''' </summary>
Public Structure RVLUT_DATA_40
    <VBFixedString(20)> Public TYPE As String 'RELIEF VALVE
    Public EQ As Byte 'FLOW EQUATION
    Public A As Single 'ORIFICE AREA
    <VBFixedString(10)> Public AUS As String 'ORIFICE AREA UNITS
    Public CV As Single 'COEFFICIENT

    Public P1 As Single 'PRESSURE DROP CONSTANT 1
    Public PI_MAX As Single 'MAX INLET PRESSURE
    Public PO_MAX As Single 'MAX OUTLET PRESSUEE
    Public PO_MIN As Single 'MIN OUTLET PRESSURE
    Public DP_MIN As Single 'MINIMUM DIFF PRESSURE
    Public DP_RESET As Single 'DIFFERENCE PRESSURE TO RESET VALVE
    <VBFixedString(10)> Public PUS As String 'PRESSURE UNITS
End Structure
''' <summary>
''' 15 + 1 + 4 + 10 + 4 + 4 + 4 + 10 = 52 bytes. The current VLUT_DATA keeps the 15-character TYPE,
''' widens EQ to Short and renames PI_MAX to P_MAX.
''' </summary>
Public Structure VLUT_DATA_40
    <VBFixedString(15)> Public TYPE As String 'TYPE
    Public EQ As Byte 'FLOW EQUATION
    Public D As Single 'DIAMETER
    <VBFixedString(10)> Public DUS As String 'DIAMETER UNITS
    Public CV As Single 'COEFICIENT
    Public P1 As Single 'INPUT PRESSURE
    Public PI_MAX As Single 'MAX OPT PRES DROP
    <VBFixedString(10)> Public PUS As String 'PRESSURE UNITS
End Structure
''' <summary>
''' 15 + 4 + 10 + 4 + 10 + 4 = 47 bytes. Diameter and length each carry their own units string,
''' while roughness has none.
''' </summary>
Public Structure FLUT_DATA_40
    <VBFixedString(15)> Public TYPE As String 'TYPE
    Public D As Single 'DIAMETER
    <VBFixedString(10)> Public DUS As String 'DIAMETER UNITS
    Public L As Single 'LENGTH
    <VBFixedString(10)> Public LUS As String 'LENGTH UNITS
    Public R As Single 'ROUGHNESS
End Structure
''' <summary>
''' 15 + 4×4 + 10 = 41 bytes, with one UNITS string shared by all four dimensions. OD, T and ID are
''' stored independently, so nothing here keeps ID equal to OD − 2T. For example, OD 2.375 with T
''' 0.154 implies 2.067, but any ID can be stored.
''' </summary>
Public Structure PLUT_DATA_40
    <VBFixedString(15)> Public TYPE As String 'TYPE
    Public OD As Single 'OD
    Public T As Single 'WALL THICK
    Public ID As Single 'ID
    Public R As Single 'ROUGHNESS
    <VBFixedString(10)> Public UNITS As String 'UNITS
End Structure
End Module

''' <summary>
''' Current table layouts. Most records end with a DISPLAY flag and the same DESC, REF, SPEC and WWW
''' block: 80 + 80 + 40 + 40 = 240 characters of fixed strings per record.
''' </summary>
Module DATA_PROP_GC60
''' <summary>
''' Unlike its siblings it has no WWW field and places DISPLAY between REF and SPEC. It also puts
''' the diffusivity fields after SPEC, so its tail does not match the common trailer order.
''' </summary>
Public Structure ALUT_DATA
    <VBFixedString(20)> Public TYPE As String 'LOOKUP ID
    <VBFixedString(20)> Public MAKE As String 'MAKE
    <VBFixedString(20)> Public MTRL As String 'MATERIAL
    Public WT As Single 'WEIGHT
    <VBFixedString(15)> Public WTUS As String
    Public D As Single 'DIAMETER
    <VBFixedString(10)> Public DUS As String
    Public L As Single 'LENGTH
    <VBFixedString(10)> Public LUS As String
    Public I As Single 'INERTIA
    Public EFF As Single 'EFFICIENCY
    <VBFixedString(10)> Public IUS As String
    Public PKG As Short
    Public VDP As Single 'VDP COEFFICIENT

    <VBFixedString(80)> Public DESC As String 'DESCRIPTION
    <VBFixedString(80)> Public REF As String 'REFERENCE
    Public DISPLAY As Short 'DISPLAY
    <VBFixedString(40)> Public SPEC As String 'SPECIES
    Public D_RATE As Single 'HYDROGEN DIFFUSIVITY RATE
    <VBFixedString(10)> Public RTUS As String 'HYDROGEN DIFFUSIVITY RATE UNITS
    Public R As Single 'MAX HYDROGEN RADIUS
    <VBFixedString(10)> Public RUS As String 'MAX HYDROGEN RADIUS UNITS
End Structure
''' <summary>
''' EQ is a 10-character string here, not a numeric code as in the other tables, so the equation
''' type is held as text. A longer name is cut to 10 characters when the record is written.
''' </summary>
Public Structure CLUT_DATA
    <VBFixedString(20)> Public TYPE As String 'EQUIPMENT TYPE
    <VBFixedString(10)> Public EQ As String 'FUEL EQUATION TYPE

    Public P1 As Single 'FUEL OR POWER COEFFICIENT 1
    Public P2 As Single 'FUEL OR POWER COEFFICIENT 2
    Public P3 As Single 'FUEL OR POWER COEFFICIENT 3
    Public FUEL As Single 'FUEL VALUE
    Public POWER As Single 'POWER VALUE
    <VBFixedString(10)> Public F_UNITS As String 'FUEL UNITS
    <VBFixedString(10)> Public P_UNITS As String 'POWER UNITS
    Public DISPLAY As Short

    <VBFixedString(80)> Public DESC As String 'DESCRIPTION
    <VBFixedString(80)> Public REF As String 'REFERENCE
    <VBFixedString(40)> Public TABLE As String 'TABLE
    <VBFixedString(40)> Public SPEC As String 'SPECIES
    <VBFixedString(40)> Public WWW As String
End Structure
''' <summary>
''' DATA_TABLE is the longest fixed string in these layouts at 256 characters. Text beyond that is
''' dropped when the record is written.
''' </summary>
Public Structure ELUT_DATA
    <VBFixedString(20)> Public TYPE As String 'TYPE
    <VBFixedString(20)> Public MAKE As String 'MAKE
    <VBFixedString(20)> Public MODEL As String 'MODEL
    <VBFixedString(20)> Public SIZE As String 'SIZE
    Public EQ_D As Single 'EQUIV DIAM
    <VBFixedString(10)> Public DUS As String 'EQUIV DIAM UNITS
    Public EQ_L As Single 'EQUIV LENGTH
    <VBFixedString(10)> Public LUS As String 'EQUIV LENGTH UNITS
    Public Q As Single 'FLOW
    <VBFixedString(10)> Public QUS As String 'FLOW UNITS
    Public PMAX As Single 'FAN PRESSURE
    <VBFixedString(10)> Public PUS As String 'FAN PRESSURE UNITS
    <VBFixedString(256)> Public DATA_TABLE As String 'DATA TABLE

    Public DISPLAY As Short

    <VBFixedString(80)> Public DESC As String 'DESCRIPTION
    <VBFixedString(80)> Public REF As String 'REFERENCE
    <VBFixedString(40)> Public SPEC As String 'SPECIES
    <VBFixedString(40)> Public WWW As String
End Structure
''' <summary>
''' TYPE grows from 15 to 30 characters compared with FLUT_DATA_40. DUS and LUS give units for EQ_D
''' and EQ_L, while EQ_R and EQ_E have no units field.
''' </summary>
Public Structure FLUT_DATA
    <VBFixedString(30)> Public TYPE As String 'TYPE
    Public EQ_L As Single 'LENGTH
    Public EQ_D As Single 'DIAMETER
    Public EQ_R As Single 'PIPE ROUGHNESS
    Public EQ_E As Single 'PIPE ROUGHNESS EFFICIENCY
    <VBFixedString(10)> Public DUS As String 'DIAMETER UNITS

    <VBFixedString(10)> Public LUS As String 'LENGTH UNITS
    <VBFixedString(20)> Public MTRL As String 'MATERIAL
    <VBFixedString(20)> Public FTG_TYPE As String 'FITTING TYPE
    <VBFixedString(20)> Public SIZE As String 'SIZE
    <VBFixedString(20)> Public SIZE_TYPE As String 'SIZE TYPE
    Public SIZE_GROUP As Short 'SIZE GROUP

    Public PIPE_MIN As Single 'MIN PIPE DIAMMETER
    Public PIPE_MAX As Single 'MAX PIPE DIAMMETER

    Public DISPLAY As Short

    <VBFixedString(80)> Public DESC As String 'DESCRIPTION
    <VBFixedString(80)> Public REF As String 'REFERENCE
    <VBFixedString(40)> Public SPEC As String 'SPECIES
    <VBFixedString(40)> Public WWW As String
End Structure
''' <summary>
''' The largest record here. ID, VEL_MAX and VEL_US follow WWW, so the common DESC to WWW block is
''' not at the end of this record. New fields must go after VEL_US to keep older files readable.
''' </summary>
Public Structure MLUT_DATA
    <VBFixedString(20)> Public TYPE As String 'TYPE
    <VBFixedString(20)> Public MAKE As String 'MAKE
    <VBFixedString(20)> Public MODEL As String 'MODEL
    Public STYLE As Short 'STYLE
    <VBFixedString(10)> Public SIZE As String 'SIZE CLASS
    <VBFixedString(10)> Public SIZEUS As String 'SIZE UNITS
    Public METER_FACTOR As Single 'METER FACTOR
    <VBFixedString(10)> Public METER_FACTOR_US As String 'METER FACTOR UNITS
    Public Q_MIN As Single 'Q MIN
    Public Q_MAX As Single 'Q MAX
    <VBFixedString(10)> Public QUS As String 'Q UNITS
    Public H As Single 'MAX HEAD
    Public HF As Single 'MAX ADDER (ft of H2o)
    Public HMAX As Single 'MAX HEAD (ft of H2O)
    <VBFixedString(10)> Public HUS As String 'H UNITS
    Public PF As Single 'POWER FACTOR
    Public PMAX As Single 'P MAX
    <VBFixedString(10)> Public PUS As String 'PRESSURE UNITS
    Public TF As Single 'TORQUE FACTOR
    <VBFixedString(10)> Public TUS As String 'TORQUE UNITS
    Public ZF As Single 'EQUIVALENT HEAD FRICTION FACTOR
    Public SG As Single 'SPECIFIC GRAVITY
    Public PATM As Single 'ATMOSPHERIC PRESSURE
    Public PB As Single 'BASE PRESSURE (GAS)
    <VBFixedString(10)> Public PBUS As String
    Public TB As Single 'BASE TEMPERATURE (GAS)
    <VBFixedString(10)> Public TBUS As String

    Public DISPLAY As Short

    <VBFixedString(80)> Public DESC As String 'DESCRIPTION
    <VBFixedString(80)> Public REF As String 'REFERENCE
    <VBFixedString(40)> Public TABLE As String 'TABLE
    <VBFixedString(40)> Public SPEC As String 'SPECIES
    <VBFixedString(40)> Public WWW As String

    Public ID As Single 'IMPELLER DIFF
    Public VEL_MAX As Single 'MAX IMPELLER TIP VELOCITY
    <VBFixedString(10)> Public VEL_US As String 'MAX IMPELLER TIP VELOCITY UNIT
End Structure
''' <summary>
''' The only structure with an initializer. A new PLUT_DATA, like any structure, starts with Nothing
''' in every String field and zero in every number; Init turns the strings into empty strings.
''' </summary>
Public Structure PLUT_DATA
    <VBFixedString(20)> Public TYPE As String 'TYPE
    <VBFixedString(20)> Public MTRL As String 'MATERIAL
    <VBFixedString(10)> Public SIZE As String 'SIZE
    Public DISPLAY As Short

    Public T As Single 'WALL THICK
    Public OD As Single 'OD
    Public ID As Single 'ID
    Public R As Single 'ROUGHNESS
    Public E As Single 'WELD EFFICIENCY
    Public DU As Single 'DENSITY
    <VBFixedString(10)> Public DUS As String
    Public COST As Single 'MEAN AVG COST ($/#)
    Public OPTI As Short 'SELECT PRIORITY
    Public GROUP As Short 'Class Group
    Public SMYS As Single 'STRESS 
    <VBFixedString(10)> Public SUS As String

    <VBFixedString(80)> Public DESC As String 'DESCRIPTION
    <VBFixedString(80)> Public REF As String 'REFERENCE
    <VBFixedString(40)> Public SPEC As String 'SPECIES
    <VBFixedString(40)> Public WWW As String

    ''' <summary>
    ''' Resets every field so one variable can be reused for a fresh record. Strings become ""
    ''' rather than Nothing, so .NET string methods called on an untouched record do not meet
    ''' Nothing. The fixed lengths apply only on write, where the empty strings are padded to
    ''' spaces. Any field added to the structure needs a matching line here, or it keeps its
    ''' previous value across resets.
    ''' </summary>
    Public Sub Init()
        TYPE = ""
        MTRL = ""
        SIZE = ""
        DISPLAY = 0

        T = 0
        OD = 0
        ID = 0
        R = 0
        E = 0
        DU = 0
        DUS = ""
        COST = 0
        OPTI = 0
        GROUP = 0
        SMYS = 0
        SUS = ""

        DESC = ""
        REF = ""
        SPEC = ""
        WWW = ""
    End Sub
End Structure
''' <summary>
''' Holds two equation sets of the same shape, one with suffix _C and one with _F. Each set has a
''' Short equation code, five Single values and a 40-character table name. Keep both sets alike
''' field for field when changing either one.
''' </summary>
Public Structure RLUT_DATA
    <VBFixedString(30)> Public TYPE As String 'TYPE
    <VBFixedString(20)> Public MAKE As String 'MAKE
    <VBFixedString(20)> Public MODEL As String 'MODEL
    <VBFixedString(10)> Public BODY As String 'BODY
    <VBFixedString(10)> Public ORIFICE As String 'ORIFICE
    Public D As Single 'DIAMETER
    <VBFixedString(10)> Public DUS As String 'DIAMETER UNITS
    Public EQ_C As Short 'EQUATION TYPE
    Public CG_C As Single 'VALUE1
    Public P1_C As Single 'VALUE2
    Public P2_C As Single 'VALUE3
    Public P3_C As Single
    Public P4_C As Single
    <VBFixedString(40)> Public TABLE_C As String 'str

    Public EQ_F As Short 'EQUATION TYPE
    Public CG_F As Single 'VALUE1
    Public P1_F As Single 'VALUE2
    Public P2_F As Single 'VALUE3
    Public P3_F As Single
    Public P4_F As Single
    <VBFixedString(40)> Public TABLE_F As String 'str

    Public DP As Single 'minvdiff
    Public PI_MAX As Single 'MAX INLET PRESSURE
    Public PO_MAX As Single 'MAX OUTLET PRESSUEE
    Public PO_MIN As Single 'MIN OUTLET PRESSURE
    <VBFixedString(10)> Public PUS As String 'PRESSURE UNITS
    Public DISPLAY As Short

    <VBFixedString(80)> Public DESC As String 'DESCRIPTION
    <VBFixedString(80)> Public REF As String 'REFERENCE
    <VBFixedString(40)> Public SPEC As String 'SPECIES
    <VBFixedString(40)> Public WWW As String
End Structure
''' <summary>
''' Compared with RVLUT_DATA_40 it adds make, model, body, inlet and outlet diameters, P2 to P4 and
''' the trailer. EQ widens from Byte to Short, so old codes 0 to 255 carry over unchanged.
''' </summary>
Public Structure RVLUT_DATA
    <VBFixedString(20)> Public TYPE As String 'TYPE
    <VBFixedString(20)> Public MAKE As String 'MAKE
    <VBFixedString(20)> Public MODEL As String 'MODEL
    <VBFixedString(10)> Public BODY As String 'BODY
    Public D_IN As Single 'DIAMETER IN
    Public D_OUT As Single 'DIAMETER OUT
    <VBFixedString(10)> Public ORIFICE As String 'ORIFICE TYPE
    Public A As Single 'ORIFICE AREA
    <VBFixedString(10)> Public AUS As String
    Public EQ As Short 'EQUATION TYPE
    Public CV As Single 'VALUE1
    Public P1 As Single 'VALUE2
    Public P2 As Single 'VALUE3
    Public P3 As Single
    Public P4 As Single
    Public PI_MAX As Single 'MAX INLET PRESSURE
    Public PO_MAX As Single 'MAX OUTLET PRESSURE
    Public PO_MIN As Single 'MIN OUTLET PRESSURE
    Public DP_MIN As Single 'MIN DIFFERENCE PRESSURE
    Public DP_RESET As Single 'DIFFERENCE PRESSURE RESET
    <VBFixedString(10)> Public PUS As String
    Public DISPLAY As Short

    <VBFixedString(80)> Public DESC As String 'DESCRIPTION
    <VBFixedString(80)> Public REF As String 'REFERENCE
    <VBFixedString(40)> Public TABLE As String 'TABLE
    <VBFixedString(40)> Public SPEC As String 'SPECIES
    <VBFixedString(40)> Public WWW As String
End Structure
''' <summary>
''' Apart from the renamed P_MAX and the Short EQ, the numeric fields keep the order of
''' VLUT_DATA_40, so converting an old record is a field-by-field copy.
''' </summary>
Public Structure VLUT_DATA
    <VBFixedString(15)> Public TYPE As String 'TYPE
    Public EQ As Short 'EQUATION TYPE
    Public D As Single 'DIAMETER
    <VBFixedString(10)> Public DUS As String
    Public CV As Single 'VALUE1
    Public P1 As Single 'VALUE2
    Public P_MAX As Single 'Max inlet pressure
    <VBFixedString(10)> Public PUS As String
    Public DISPLAY As Short

    <VBFixedString(80)> Public DESC As String 'DESCRIPTION
    <VBFixedString(80)> Public REF As String 'REFERENCE
    <VBFixedString(40)> Public SPEC As String 'SPECIES
    <VBFixedString(40)> Public WWW As String
End Structure
''' <summary>
''' The smallest current record: a 20-character TYPE, two Single values C and E, a DISPLAY flag and
''' the common 240-character text block.
''' </summary>
Public Structure WLUT_DATA
    <VBFixedString(20)> Public TYPE As String 'TYPE
    <VBFixedString(10)> Public C As Single
    <VBFixedString(10)> Public E As Single
    Public DISPLAY As Short

    <VBFixedString(80)> Public DESC As String 'DESCRIPTION
    <VBFixedString(80)> Public REF As String 'REFERENCE
    <VBFixedString(40)> Public SPEC As String 'SPECIES
    <VBFixedString(40)> Public WWW As String
End Structure
End Module
