Option Strict Off
Option Explicit On
''' <summary>
''' Lookup tables that turn a method code into the citation text shown for it; each function is a
''' Select Case whose unmatched codes fall to a fixed fallback string.
''' </summary>
Module FNCT_REF
	
	'  Constants for reference codes
	Public Const REF_NA As String = "Not Included In Calculation."
	''' <summary>
	''' Fallback texts: REF_NONE is for a code with no citation listed, and REF_NA is for a code
	''' whose method is not part of the calculation; the other generic texts cover derived or
	''' restricted methods.
	''' </summary>
	Public Const REF_NONE As String = "No Reference Available."
	Public Const REF_NONE_DERIVED As String = "Derived. No Reference Available."
	Public Const REF_DERIVED As String = "Derived. See the Calculation Reference for documentation."
    Public Const REF_ADD As String = "Additional restrictions may apply. See the Reference for details."

    ' Calculation Standard References

    Public Const REF_AGA_10 As String = "American Gas Association, Report No 10, Speed Of Sound, 2003."
    ''' <summary>
    ''' Citation strings shared by the lookups below (REF_GEH, REF_GEOP_M1, REF_GEOP_D1,
    ''' REF_GPSA_1998) and, being Public, by any other code in the project.
    ''' </summary>
    Public Const REF_AGA_3_92 As String = "American Gas Association, Report No 3, Orifice Metering of Natrual Gas, 3rd Ed, 1992."
    Public Const REF_AGA_3_13 As String = "American Gas Association, Report No 3, Orifice Metering of Natrual Gas, 4th Ed, 2013."
    Public Const REF_AGA_7 As String = "American Gas Association, Report No 7, Measurement of Natural Gas by Turbine Meters, 2006."
    ''' <summary>
    ''' These lower-case names hold the same kind of citation text as the upper-case ones; VB names
    ''' are case-insensitive, so they can be referenced in any casing.
    ''' </summary>
    Public Const ref_aga_8_17_1 As String = "American Gas Association, Report No 8 Part 1, 3rd Ed, 2017."
    Public Const ref_aga_8_17_2 As String = "American Gas Association, Report No 8 Part 2, 1st Ed, 2017."
    Public Const REF_API_1102 As String = "American Petroleum Institute, Steel Pipelines Crossing Railroads and Highways, API Recommended Practice 1102, Sixth Ed, 1993."
    Public Const REF_API_15LE As String = "American Petroleum Institute, Specification For Polyethylene Line Pipe, Specification 15LE, 2008."
    Public Const REF_B318 As String = "American Society of Mechanical Engineers, ASME B31.8-2007."
    Public Const REF_BLODGETT As String = "The James F Lincoln Arc Welding Foundation, Design Of Welded Structures, Blodgett, 1966."
    Public Const REF_CSA As String = "Canadian Standards Assocation, Oil And Gas Pipeline Systems, CSA Z662-19, 2019."
    Public Const REF_DELAVAL As String = "McGraw-Hill Book Company, De Laval Engineering Handbook, Third Ed, 1970."
    Public Const REF_DOT_2011 As String = "US Department of Transportation, Pipeline Safety Regulations, Part 192, June 2011."
    Public Const REF_DOT_2019 As String = "US Department of Transportation, Pipeline Safety Regulations, Part 192, October 2019."
    Public Const REF_DOT_2020 As String = "US Department of Transportation, Pipeline Safety Regulations, Part 192, July 2020."
    Public Const REF_GEH As String = "Industrial Press, Gas Engineers Handbook, 1965."
    Public Const REF_GEOP_D1 As String = "American Gas Association, GEOP Series, Book D-1, 1990."
    Public Const REF_GEOP_M1 As String = "American Gas Association, GEOP Series, Measurement, Book M-1, 1993."
    Public Const REF_GEOP_T2 As String = "American Gas Association, GEOP Series, Compressor Station Operations, Book T-2."
    Public Const REF_GPA_2172_09 As String = "Gas Processors Association, GPA Standard 2145-09, 2009."
    Public Const REF_GPC_COMP As String = "Gulf Publishing Company, Compressors Selection And Sizing, Brown, Second Ed, 1997."
    Public Const REF_GPSA_1998 As String = "Gas Processors Suppliers Association, Engineering Data Book, 1998."
    Public Const REF_GRI_PURGE As String = "Gas Research Institute, Pipeline Purging Principles and Practices Research, GRI-91/0104, 1997."
    Public Const REF_IGT_23 As String = "Institute Of Gas Technology, Research Bulletin 23, 1953."
    Public Const REF_PPI As String = "Plastics Pipe Institute, Handbook of Polyethylene Pipe, Second Edition, 2008."
    Public Const ref_iso_6976_16 As String = "International Standard ISO 6976, 3rd Ed, 2016."
    Public Const REF_ROT As String = "Gulf Publishing Company, Pipe Line Rules Of Thumb, McAllister, Fourth Ed, 1998."
    Public Const REF_AISC As String = "American Institute of Steel Construction, Manual of Steel Construction, 8th Ed, 1981."

    ' Other References

    Public Const REF_WIKI As String = "Wikipedia."
	
	''' <summary>
	''' EQ is only read despite being ByRef. Codes 0 and 11 are treated as not part of the
	''' calculation, while code 4 and any unlisted code, negatives included, give REF_NONE; codes 1
	''' and 6 share one citation.
	''' </summary>
	Public Function Get_Patm_Eq_Ref(ByRef EQ As Short) As String
		
		' PURPOSE: Find reference string for Atmospheric Pressure
        ' Calculation Equation.
		
		Select Case EQ
			
			Case 0, 11
				Get_Patm_Eq_Ref = REF_NA
				
			Case 1, 6
				Get_Patm_Eq_Ref = "International School Of Hydrocarbon Measurement, Pratical Methods, Report 4."
				
			Case 2
				Get_Patm_Eq_Ref = "Handbook Of Chemistry & Physics, 73rd Edition."
				
			Case 3
				Get_Patm_Eq_Ref = REF_GEOP_M1
				
			Case 4
				Get_Patm_Eq_Ref = REF_NONE
				
			Case 5
				Get_Patm_Eq_Ref = "National Oceanic And Atmospheric Administration (NOAA) - 1976."
				
			Case 7
				Get_Patm_Eq_Ref = "American Society Heating Refrigeration and Air Conditioning Engineers, 2009 ASHRAE Handbook, Fundementals."
				
			Case Else
				Get_Patm_Eq_Ref = REF_NONE
				
		End Select
		
	End Function
	
	''' <summary>
	''' Several codes map to one citation (1 to 3, 4 to 7, 12 and 13, 16 to 20). Gaps such as 9, 11
	''' and 15 and anything above 21 return REF_NONE, while 0 returns REF_NA.
	''' </summary>
	Public Function Get_Z_Eq_Ref(ByRef EQ As Short) As String
		
		' PURPOSE: Find reference string for Compressibility Factor
		' Calculation Equation.
		
		Select Case EQ
			Case 0
				Get_Z_Eq_Ref = REF_NA
			Case 4, 5, 6, 7
				Get_Z_Eq_Ref = "American Gas Association, Project NX-19, 1962."
			Case 1, 2, 3
                Get_Z_Eq_Ref = "American Gas Association, Report No.8, 1992."
            ' Code 8 reuses the shared REF_GPSA_1998 text, so editing that constant also changes
            ' the piping citations for codes 2, 4, 6, 7, 13, 14 and 34.
            Case 8
				Get_Z_Eq_Ref = REF_GPSA_1998
			Case 10
				Get_Z_Eq_Ref = "VDI-Verlag, High Accuracy Compressibility Calculation for Natural Gases..., 1989."
			Case 12, 13
				Get_Z_Eq_Ref = "Gas Processors Association, GPA Standard 2172-09, 2009."
            Case 14
                Get_Z_Eq_Ref = "American Gas Association, Report No.8 Part 2, 2017."
            ' A range test: every code from 16 through 20 inclusive gets the same text.
            Case 16 To 20
                Get_Z_Eq_Ref = "American Gas Association, Report No.8 Part 1, 2017."
            Case 21
                Get_Z_Eq_Ref = "International Standard, ISO 6976, 2016."
            Case Else
				Get_Z_Eq_Ref = REF_NONE
		End Select
		
	End Function
	
	''' <summary>
	''' Cases are listed out of numeric order, which has no effect because no code appears twice;
	''' any code not listed, including 0, returns REF_NONE.
	''' </summary>
	Public Function Get_Pipe_Eq_Ref(ByRef EQ As Short) As String
		
		' PURPOSE: Find reference string for Piping Equation.
		
		Select Case EQ
            Case 3, 8, 16
                Get_Pipe_Eq_Ref = REF_GEH
            Case 2, 4, 6, 7, 13, 14, 34
                Get_Pipe_Eq_Ref = REF_GPSA_1998
            Case 19, 27, 31
                Get_Pipe_Eq_Ref = "British Institute Of Gas Engineers, Standard IGE/TD/3."
            Case 1
                Get_Pipe_Eq_Ref = "Gas Age Magazine, May 1967, Gas Behavior In Distribution Systems."
            Case 32, 33
                Get_Pipe_Eq_Ref = "International Code Council, International Mechanical Code, 1996."
            Case 15, 18
                Get_Pipe_Eq_Ref = REF_GEOP_D1
            Case 37, 38
                Get_Pipe_Eq_Ref = "IAPMO, Uniform Mechanical Code / Uniform Plumbing Code, 2006."
            Case 17
                Get_Pipe_Eq_Ref = "Air Conditioning, Heating and Ventilating, Septmeber 1959."
            Case 20
                Get_Pipe_Eq_Ref = "Omega Flex Incorporated. Used By Permission"
            Case 60
                Get_Pipe_Eq_Ref = "Petroleum Science & Technology, 2011, A Gas Distribution Network Hydraulic Problem From Practice."
			Case Else
				Get_Pipe_Eq_Ref = REF_NONE
		End Select
		
	End Function
	
	''' <summary>
	''' Codes 10, 12 to 14, 17 and anything above 18 fall to REF_NONE; unlike the piping lookup,
	''' code 0 has its own citation here.
	''' </summary>
	Public Function Get_Reg_Eq_Ref(ByRef EQ As Short) As String
		
		' PURPOSE: Find reference for Regulator Sizing Equation.
		
		Select Case EQ
			' Select Case stops at the first matching case, so if a code were ever listed twice
			' the first listing would win.
			Case 18
				Get_Reg_Eq_Ref = "Bryan Donkin Gas Controls Limited, Gas Pressure Regulator Series 270 MK2, Technical Data, R.270.00.698."
			Case 0
				Get_Reg_Eq_Ref = "Fisher Controls, Catalog 10 - Sizing and Selection Data."
			Case 1
				Get_Reg_Eq_Ref = "Rockwell International, Bulletin Model 441-57S, R 1360 Rev 3."
			Case 2
				Get_Reg_Eq_Ref = "Equimeter Inc, R-1360 Rev 4."
			Case 3
				Get_Reg_Eq_Ref = "American Meter Company, TDB 9610.5, Axial Flow Valves Capacity Tables."
			Case 4
				Get_Reg_Eq_Ref = "American Meter Company, SB-8505.1."
			Case 5
				Get_Reg_Eq_Ref = "Instrument Society of America, ISA-S75.01-1985."
            Case 16
                Get_Reg_Eq_Ref = "Itron Gas, CL38 Regulator, Publication 101077SP-01, 2010."
			Case 7
				Get_Reg_Eq_Ref = "Mooney Controls, Sizing - Compressible Gases."
			Case 8
				Get_Reg_Eq_Ref = "Grove Model 80 Flexflo, SK-4-149, 02/1990."
			Case 6
				Get_Reg_Eq_Ref = "Grove Flow Control Systems, Model 900 TE, Bulletin 900 TE 1 R1, 08/1993."
			Case 11
				Get_Reg_Eq_Ref = "ISA Transactions Vol 3, No 4, The Development of a Universal Gas Sizing Equation For Control Valves, Buresh & Schuder, 10/1964."
            Case 15
                Get_Reg_Eq_Ref = "Mokveld Self Acting Regulators, 0112."
            Case 9
                ' Code 9 points to the device's own data rather than to a published equation.
                Get_Reg_Eq_Ref = "Capacity Based Calculation. See Device Data Reference."
            Case Else
                Get_Reg_Eq_Ref = REF_NONE
		End Select
		
	End Function
	
	''' <summary>
	''' Unlike the other lookups, this takes an index and reads the EQ member of element Index of
	''' RLF. An Index outside that array's bounds raises an exception instead of reaching Case Else.
	''' </summary>
	Public Function Get_Rlf_Eq_Ref(ByRef Index As Short) As String
		
		' PURPOSE: Find reference for Relief Sizing Equation.
		
		Select Case RLF(Index).EQ
			Case 0
				Get_Rlf_Eq_Ref = "Fisher Controls, Catalog 10 - Sizing and Selection Data."
			' Codes 1 and 2 share one citation; codes 4, 10, 11 and anything above 14 return
			' REF_NONE.
			Case 1, 2
				Get_Rlf_Eq_Ref = "Rockwell International, R 1450 Rev 3."
			Case 13
				Get_Rlf_Eq_Ref = "American Petroleum Institute, API-520."
			Case 3
				' The relief and regulator lookups give identical text for codes 0, 3, 5, 6, 7, 8
				' and 9. Each table holds its own copy, so editing one does not change the other.
				Get_Rlf_Eq_Ref = "American Meter Company, TDB 9610.5, Axial Flow Valves Capacity Tables."
			Case 12
				Get_Rlf_Eq_Ref = "American Society Of Mechanical Engineers, Boiler & Pressure Vessel Code."
			Case 7
				Get_Rlf_Eq_Ref = "Mooney Controls, Sizing - Compressible Gases."
			Case 8
				Get_Rlf_Eq_Ref = "Grove Model 80 Flexflo, SK-4-149, 02/1990."
			Case 6
				Get_Rlf_Eq_Ref = "Grove Flow Control Systems, Model 900 TE, Bulletin 900 TE 1 R1, 08/1993."
			Case 5
				Get_Rlf_Eq_Ref = "Instrument Society of America, ISA-S75.01-1985."
            Case 9
                Get_Rlf_Eq_Ref = "Capacity Based Calculation. See Device Data Reference."
            Case 14
                Get_Rlf_Eq_Ref = "Anderson Greenwood & Co, Catalog 90/9000-US.96, 03/1997."
            Case Else
				Get_Rlf_Eq_Ref = REF_NONE
		End Select
		
	End Function
	
	Public Function Get_Hyd_Eq_Ref(ByRef EQ As Short) As String
		
		' Starting from an empty string means every code other than 0 and 1 returns an empty
		' string, not REF_NONE as in the lookups above.
		Get_Hyd_Eq_Ref = ""
		
		Select Case EQ
			Case 0
				Get_Hyd_Eq_Ref = "Hydrocarbon Processing, July 1991, Estimate Possibility Of Hydrates."
				
			Case 1
				Get_Hyd_Eq_Ref = "Journal Of Canadian Petroleum Technology, May 2009, Volume 48, No. 5, Improved Correlations Predict Hydate Formation Pressures Or Temperatures For Systems With Or Without Inhibitors."
				
		End Select
		
	End Function
	
	Public Function Get_CP_Eq_Ref(ByRef EQ As Short) As String
		
		' Same empty-string fallback as the hydrate lookup: only code 0 has a citation.
		Get_CP_Eq_Ref = ""
		
		Select Case EQ
			Case 0
				Get_CP_Eq_Ref = "Gulf Publishing Company, Corrosion Control In The Oil And Gas Industry, Papavinasan, 2014."
				
		End Select
		
	End Function
	
	Public Function Get_Vlv_Eq_Ref(ByRef EQ As Short) As String
		
		' Codes start at 1 here; 0 and anything other than 1 or 2 return REF_NONE.
		Select Case EQ
			Case 1
				Get_Vlv_Eq_Ref = "Crane Co, Tech Pub No 410, Flow of Fluids Through Valves, Fittings, and Pipe."
			Case 2
				Get_Vlv_Eq_Ref = "Rockwell International, V-117-R3, Flow Characteristics of Rockwell Plug Valves."
			Case Else
				Get_Vlv_Eq_Ref = REF_NONE
		End Select
		
	End Function
	
End Module
