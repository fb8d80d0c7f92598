Module FNCT_SHARED

    '********************************************************************************************
    '*** FORM SHARED VARIABLES ******************************************************************
    '********************************************************************************************
    Public SHARED_PIPE_DATA As SHARE_PIPE_DATA_TYPE
    ''' <summary>
    ''' Together with SHARED_PIPE_DATA above, these module-level records hold one copy of each kind
    ''' of data for the whole application. A value stored by one form can be read by any other form
    ''' until something overwrites it.
    ''' </summary>
    Public SHARED_STA_DATA As SHARE_STA_DATA_TYPE
    Public SHARED_METER_DATA As SHARE_METER_DATA_TYPE
    Public SHARED_METER_VOLUME_DATA As SHARE_METER_VOLUME_DATA_TYPE
    Public SHARED_GP_DATA As SHARE_GP_DATA_TYPE
    Public SHARED_FORMNO As Short       'form number of the active shared form
    Public SHARED_FORM As Form          'form object of the active shared form

    ''' <summary>
    ''' Holds pipe entries as the text shown on the form, and each *US field carries the unit of its
    ''' value; EQ and PA_METHOD are kept as numbers. Show_Shared labels DUS as diameter units, EQ as
    ''' the pipe flow equation and VENTS as the vent count.
    ''' </summary>
    Structure SHARE_PIPE_DATA_TYPE
        Dim CODE As String
        Dim THICK As String
        Dim DUS As String
        Dim R As String
        Dim RUS As String
        Dim P_EFF As String
        Dim V_EFF As String
        Dim EUS As String
        Dim EQ As Short
        Dim EQ_Z As String
        Dim TYPE As String
        Dim L As String
        Dim LUS As String
        Dim MOE As String
        Dim MUS As String
        Dim P1 As String
        Dim P2 As String
        Dim HOOP As String
        Dim HUS As String
        Dim PUS As String
        Dim Q As String
        Dim QUS As String
        Dim SMYS As String
        Dim SUS As String
        Dim PSMYS As String
        Dim T1 As String
        Dim T2 As String
        Dim TUS As String
        Dim TIME As String
        Dim TIMEUS As String
        Dim VOLUS As String
        Dim VELMAX As String
        Dim VELUS As String
        Dim WT_LUS As String '*** LINEPACK
        Dim MTRL_WT As String '*** LINEPACK
        Dim MTRL_WT_US As String '*** LINEPACK
        Dim DENSITY_WT_US As String '*** LINEPACK
        Dim SIZE_GROUP As String
        Dim Z1 As String
        Dim Z2 As String
        Dim ZUS As String
        Dim PA_METHOD As Short  '*** ATMOSPHERIC PRESSURE CALC METHOD CHOICE
        Dim VENTS As String
        ''' <summary>
        ''' VBFixedArray(10) gives bounds 0 to 10 only after Initialize allocates the array.
        ''' Show_Shared reads element 0 as the item count and elements 1 through that count as the
        ''' items.
        ''' </summary>
        <VBFixedArray(10)> Dim COMP_0() As String       'component array
        <VBFixedArray(10)> Dim COMP_1() As String       'component array
        <VBFixedArray(10)> Dim COMP_2() As String       'component array
        <VBFixedArray(10)> Dim COMP_3() As String       'component array

        '********************************************************************
        '* MUST BE CALLED FROM THE FORM WHEN USING ARRAY !!!!!!!!!!!!!!!!!!!!
        '********************************************************************
        Public Sub Initialize()
            ' ReDim without Preserve creates 11 new empty slots and throws away anything already
            ' stored, so call it once before the first write, not before each read.
            ReDim COMP_0(10)
            ReDim COMP_1(10)
            ReDim COMP_2(10)
            ReDim COMP_3(10)
        End Sub
    End Structure

    ''' <summary>
    ''' Holds station entries for the upstream, internal, downstream, stack and outlet sections,
    ''' mostly as text with separate unit fields; STA_TYPE and PA_METHOD are numbers. Like the pipe
    ''' record, its five component arrays stay Nothing until its own Initialize is called.
    ''' </summary>
    Structure SHARE_STA_DATA_TYPE
        Dim STA_TYPE As Short
        Dim STA_ID As String
        Dim STA_DESC As String
        Dim DISTRICT_ID As String
        Dim LEGAL As String
        Dim LOCATION As String
        Dim CK_DATE As String
        Dim CK_NAME As String
        Dim NEXT_DATE As String

        'UPSTREAM PIPE
        <VBFixedArray(10)> Dim COMP_UP() As String
        Dim E_UP As String
        Dim EUS As String
        Dim EQ_UP As String
        Dim P1_MAX As String
        Dim P1_MIN As String
        Dim PUS As String
        Dim Z1 As String
        Dim ZUS As String
        Dim PA_METHOD As Short
        Dim T1 As String
        Dim TUS As String
        Dim VELUS As String

        'UPSTREAM DEVICES
        Dim DEV_CODE_UP As String
        Dim SET_P_UP As String
        Dim SET_PUS_UP As String

        '-------------------------------------------

        'INTERNAL PIPE
        <VBFixedArray(10)> Dim COMP_INT() As String
        Dim E_INT As String
        Dim EQ_INT As String

        'INTERNAL DEVICES
        Dim DEV_CODE_DN As String
        Dim DEV_DN_AUS As String
        Dim DEV_DN_BUILD_UP As String
        Dim DEV_DN_CNT As String

        'DOWNSTREAM DEVICES
        Dim SET_P_DN As String
        Dim SET_PUS_DN As String

        'DOWNSTREAM PIP
        <VBFixedArray(10)> Dim COMP_DN() As String
        Dim E_DN As String
        Dim EQ_DN As String

        'STACK
        <VBFixedArray(10)> Dim COMP_STK() As String
        Dim E_STK As String
        Dim EQ_STK As String
        Dim P_STK As String

        'OUTLET
        <VBFixedArray(10)> Dim COMP_OUT() As String
        Dim Q_MAX As String
        Dim Q_MIN As String
        Dim QUS As String
        Dim MAOP_UP As String
        Dim MAOP_INT As String
        Dim MAOP_DN As String
        Dim MAOP_OUT As String

        ''' <summary>
        ''' Allocates all five component arrays with bounds 0 to 10. Without this call, indexing any
        ''' COMP_* field throws, because array fields in a structure start as Nothing.
        ''' </summary>
        Public Sub Initialize()
            ReDim COMP_UP(10)
            ReDim COMP_INT(10)
            ReDim COMP_DN(10)
            ReDim COMP_STK(10)
            ReDim COMP_OUT(10)
        End Sub
    End Structure
    ''' <summary>
    ''' Holds the average pressure, average temperature and elevation with their units, plus the
    ''' atmospheric pressure method. It has no arrays, so it needs no Initialize.
    ''' </summary>
    Structure SHARE_GP_DATA_TYPE
        Dim EQ_Z As String      '*** ZEDERBAUM REVISION BASE PROPERTY CALC METHOD
        Dim PAVE As String
        Dim PUS As String
        Dim TAVE As String
        Dim TUS As String
        Dim ELEV As String
        Dim LUS As String
        Dim PA_METHOD As Short '*** ATMOSPHERIC PRESSURE CALC METHOD CHOICE
    End Structure

    ''' <summary>
    ''' Holds meter entries as text with unit fields; TYPE, PA_METHOD and Z_METHOD are numbers. It
    ''' has no arrays, so the record can be used as declared.
    ''' </summary>
    Structure SHARE_METER_DATA_TYPE
        Dim TYPE As Short
        Dim CODE As String
        Dim ORF As String
        Dim DUS As String
        Dim Q As String
        Dim QUS As String
        Dim DP As String
        Dim DPUS As String
        Dim P As String
        Dim SP As String
        Dim PUS As String
        Dim Z As String
        Dim ZUS As String
        Dim PA_METHOD As Short
        Dim TF As String
        Dim TUS As String
        Dim ZB As String
        Dim ZF As String
        Dim Z_METHOD As Short
        Dim MF As String
        Dim TR_ORF As String
        Dim TR_TUBE As String
        Dim TR_US As String
        Dim X_ORF As String
        Dim X_TUBE As String
        Dim X_US As String
        Dim VEL As String
        Dim VELUS As String
    End Structure

    ''' <summary>
    ''' Holds volume entries in the same text-plus-units style; PA_METHOD and Z_METHOD are numbers,
    ''' and there are no arrays to initialize.
    ''' </summary>
    Structure SHARE_METER_VOLUME_DATA_TYPE
        Dim PB As String
        Dim PB1 As String
        Dim PUS As String
        Dim PUS1 As String
        Dim TB As String
        Dim TB1 As String
        Dim TUS As String
        Dim TUS1 As String
        Dim QB As String
        Dim QB1 As String
        Dim QUS As String
        Dim QUS1 As String
        Dim PF As String
        Dim PFUS As String
        Dim TF As String
        Dim TFUS As String
        Dim QF As String
        Dim QFUS As String
        Dim Z As String
        Dim ZUS As String
        Dim PA_METHOD As Short
        Dim ZB As String
        Dim ZF As String
        Dim Z_METHOD As Short
    End Structure

    ''' <summary>
    ''' Ck_Shared_Form results: no other form of the style open, or this form the active shared one.
    ''' </summary>
    Public Enum SHARED_DATA As Short
        NONE = 0
        THIS_FORM = 2
    End Enum

    ''' <summary>
    ''' Returns 2 when FORMNO is already the active shared form. Otherwise it returns 1 when another
    ''' open form in APPFORM slots 1 to 150 has the same STYLE, and 0 when none does. The search
    ''' stops at the first match, so that path never goes above 1. Example: forms 3 and 7 are open
    ''' with equal STYLE and SHARED_FORMNO is 5; Ck_Shared_Form(3) finds slot 7 and returns 1.
    ''' FORMNO must be a valid APPFORM index, because its STYLE is read before any check.
    ''' </summary>
    Function Ck_Shared_Form(ByRef FORMNO As Short) As Short
        Dim J As Short, USE_CNT As Short, STYLE As Short

        USE_CNT = 0
        STYLE = APPFORM(FORMNO).STYLE

        ' Checked first, so the active form reports 2 without a scan and stays distinct from the 1
        ' that means another matching form is open.
        If SHARED_FORMNO = FORMNO Then
            USE_CNT = 2
            Return USE_CNT
        End If

        '*** IS THERE ANOTHER SHARED FORM OF THE SAME STYLE OPEN ? ***
        For J = 1 To 150
            If FORMNO <> J Then
                If APPFORM(J).OPEN Then
                    If APPFORM(J).STYLE = STYLE Then
                        USE_CNT = USE_CNT + 1
                        Exit For
                    End If
                End If
            End If
        Next J

        Return USE_CNT

    End Function

    ''' <summary>
    ''' Names for Ck_Shared_Form's answers that a calculator's first Paint selects on: NONE (0)
    ''' when no other open form shares its style, SAME (2) when it is already the shared form.
    ''' </summary>
    Enum SHARE_FORMNO As Short
        NONE = 0
        SAME = 2
    End Enum

    Sub Clear_Share(ByRef STYLE As Short)
        Dim J As Short
    End Sub

    'This version just checks controls name
    Sub Set_Shared_Form(ByRef FRM As Form)
        ' Copies values from SHARED_FORM into FRM by control position: the control at index J on
        ' FRM receives the value of index J on SHARED_FORM. The kind of copy is chosen by the
        ' uppercased name of the source control, so both forms must list their controls in the
        ' same order. SHARED_FORM must be set first, because its Controls.Count is read before the
        ' error trap starts.
        Dim I As Short, J As Short
        Dim SHARE_CONTROL_TYPE As Object

        For J = 0 To SHARED_FORM.Controls.Count - 1
            'ignore any objects that dont exist on this form
            On Error Resume Next
            SHARE_CONTROL_TYPE = UCase(SHARED_FORM.Controls(J).Name)

            Select Case SHARE_CONTROL_TYPE
                ' DAT and DAT_LST controls, like UNITS below, take the source Text directly.
                Case "DAT", "DAT_LST"
                    FRM.Controls(J).Text = SHARED_FORM.Controls(J).Text
                Case "LST", "UNIT_LST"
                    ' List controls are handed to Set_List with the source Text instead of having
                    ' Text assigned.
                    Call Set_List(FRM.Controls(J), SHARED_FORM.Controls(J).Text)
                Case "UNITS"
                    FRM.Controls(J).Text = SHARED_FORM.Controls(J).Text
                Case "CK"
                    ' Check boxes are reached late-bound through CObj, so VALUE can be copied
                    ' whatever the control's declared type.
                    CObj(FRM.Controls(J)).VALUE = CObj(SHARED_FORM.Controls(J)).VALUE
                ' CALC controls are matched, but nothing is copied for them.
                Case "CALC"
                Case "CK_LST"
                    ' Copies the selected state item by item over the source's ListCount. If FRM's
                    ' list is shorter, the extra assignments fail and the error trap skips them.
                    For I = 0 To CObj(SHARED_FORM.Controls(J)).ListCount - 1
                        CObj(FRM.Controls(J)).Selected(I) = CObj(SHARED_FORM.Controls(J)).Selected(I)
                    Next I
                Case "TB"
                    ' Copies the TAB property, late-bound in the same way as the check boxes.
                    CObj(FRM.Controls(J)).TAB = CObj(SHARED_FORM.Controls(J)).TAB
            End Select
            On Error GoTo 0
        Next J

    End Sub
    ''' <summary>
    ''' Builds a readable dump of the shared data for STYLE, shows it in a message box and returns
    ''' the same text. Only STYLE 0, the pipe record, builds any lines, so any other style shows and
    ''' returns an empty string. Each line ends with vbCr alone, whatever the variable name CRLF
    ''' says.
    ''' </summary>
    Function Show_Shared(ByRef STYLE As Short) As String
        Dim D_STR As String
        Dim CRLF As String
        Dim J As Short

        D_STR = ""
        CRLF = vbCr
        Dim short_type As Short
        '------------------------------
        '--- Begin Pipe Share Data ----
        '------------------------------
        short_type = STYLE
        Select Case short_type
            Case 0
                With SHARED_PIPE_DATA

                    D_STR = "Code = " & .CODE & CRLF
                    D_STR = D_STR & "Thickness = " & .THICK & CRLF
                    D_STR = D_STR & "Diameter Units = " & .DUS & CRLF
                    ' EQ and PA_METHOD are numeric fields, so CInt and Format turn them into text
                    ' before they are joined.
                    D_STR = D_STR & "Pipe Flow Equation = " & CInt(.EQ) & CRLF
                    D_STR = D_STR & "Length = " & .L & CRLF
                    D_STR = D_STR & "Length Units = " & .LUS & CRLF
                    D_STR = D_STR & "Pipe Efficiency = " & .P_EFF & CRLF
                    D_STR = D_STR & "Vent Efficiency = " & .V_EFF & CRLF
                    D_STR = D_STR & "Efficiency Units = " & .EUS & CRLF
                    D_STR = D_STR & "Roughness = " & .R & CRLF
                    D_STR = D_STR & "Roughness Units = " & .RUS & CRLF
                    D_STR = D_STR & "Flow Rate = " & .Q & CRLF
                    D_STR = D_STR & "Flow Rate Units = " & .QUS & CRLF
                    D_STR = D_STR & "Inlet Pressure = " & .P1 & CRLF
                    D_STR = D_STR & "Outlet Pressure = " & .P2 & CRLF
                    D_STR = D_STR & "Pressure Units = " & .PUS & CRLF
                    D_STR = D_STR & "Inlet Elevation = " & .Z1 & CRLF
                    D_STR = D_STR & "Outlet Elevation = " & .Z2 & CRLF
                    D_STR = D_STR & "Elevation Units = " & .ZUS & CRLF
                    D_STR = D_STR & "Atmospheric Pressure Method = " & Format(.PA_METHOD) & CRLF
                    D_STR = D_STR & "Inlet Temperature = " & .T1 & CRLF
                    D_STR = D_STR & "Outlet Temperature = " & .T2 & CRLF
                    D_STR = D_STR & "Temperaturen Units = " & .TUS & CRLF
                    D_STR = D_STR & "Maximum Velocity = " & .VELMAX & CRLF
                    D_STR = D_STR & "Velocity Units = " & .VELUS & CRLF
                    D_STR = D_STR & "Vent Count = " & .VENTS & CRLF
                    D_STR = D_STR & "Sizing Group = " & .SIZE_GROUP & CRLF & CRLF
                    ' Each component array is printed as its count from element 0, followed by
                    ' that many items. For example, COMP_0(0) = "2" prints COMP_0(1) and
                    ' COMP_0(2). The arrays must already be initialized, or reading element 0
                    ' throws.
                    D_STR = D_STR & "Component List Count (0) = " & .COMP_0(0) & CRLF
                    For J = 1 To Val(.COMP_0(0))
                        D_STR = D_STR & "Component List Items (0) = " & .COMP_0(J) & CRLF
                    Next
                    D_STR = D_STR & CRLF
                    D_STR = D_STR & "Component List Count (1) = " & .COMP_1(0) & CRLF
                    For J = 1 To Val(.COMP_1(0))
                        D_STR = D_STR & "Component List Items (1) = " & .COMP_1(J) & CRLF
                    Next
                    D_STR = D_STR & CRLF
                    D_STR = D_STR & "Component List Count (2) = " & .COMP_2(0) & CRLF
                    For J = 1 To Val(.COMP_2(0))
                        D_STR = D_STR & "Component List Items (2) = " & .COMP_2(J) & CRLF
                    Next
                    D_STR = D_STR & CRLF
                    D_STR = D_STR & "Component List Count (3) = " & .COMP_3(0) & CRLF
                    For J = 1 To Val(.COMP_3(0))
                        D_STR = D_STR & "Component List Items (3) = " & .COMP_3(J) & CRLF
                    Next
                    D_STR = D_STR & CRLF

                End With
            Case Else
        End Select

        ' Shows the box modally, so the caller continues only after it is closed.
        MsgBox(D_STR)

        Return D_STR

    End Function

End Module
