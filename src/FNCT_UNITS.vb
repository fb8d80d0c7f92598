''' <summary>
''' Maps a saved unit abbreviation to its current display name through one case-insensitive lookup,
''' with no shared state or required call order.
''' </summary>
Module FNCT_UNITS
    ''' <summary>
    ''' Pressure unit names as the "PUS" unit list shows them, for a saved file whose unit field is
    ''' empty. Pounds per square inch, absolute or not, stands in that list as "Psi".
    ''' </summary>
    Public Const UNIT_DB_LST_PSIA As String = "Psi"
    Public Const UNIT_DB_LST_LBLIN As String = "Psi"
    Public Function Convert_Legacy_Units(UNIT_STR As String) As String

        ' Seeding the result with the input means an unmatched string comes back in its original
        ' casing, because only the comparison key is upper-cased.
        Convert_Legacy_Units = UNIT_STR
        ' Matching is exact after upper-casing, so "ft" and "Ft" both give "Feet", but spaces are
        ' not trimmed and " ft" is returned unchanged.
        Select Case UCase(UNIT_STR)
            Case "METERS SQ" : Convert_Legacy_Units = "Metres sq"
            Case "CM", "CENTIMETERS" : Convert_Legacy_Units = "Centimetres"
            Case "MM", "MILLIMETERS" : Convert_Legacy_Units = "Millimetres"
            Case "FT" : Convert_Legacy_Units = "Feet"
            Case "IN" : Convert_Legacy_Units = "Inches"
            Case "KM", "KILOMETERS" : Convert_Legacy_Units = "Kilometres"
            ' A bare "m" upper-cases to "M" and is read as length here, while "MPH" and "MPS" have
            ' their own cases.
            Case "M", "METERS" : Convert_Legacy_Units = "Metres"
            Case "MI" : Convert_Legacy_Units = "Miles"
            Case "KWATT-HOURS" : Convert_Legacy_Units = "kWh"
            Case "MWATT-HOURS" : Convert_Legacy_Units = "MWh"
            Case "KJ/CF" : Convert_Legacy_Units = "kJoules/cf"
            Case "KJ/M3" : Convert_Legacy_Units = "kJoules/m3"
            Case "MJ/M3" : Convert_Legacy_Units = "MJoules/m3"
            Case "ATM" : Convert_Legacy_Units = "Atmosphere"
            Case "FT-WC" : Convert_Legacy_Units = "Feet H2O"
            Case "IN-WC" : Convert_Legacy_Units = "Inches H2O"
            Case "IN-HG" : Convert_Legacy_Units = "Inches Hg"
            Case "MBAR" : Convert_Legacy_Units = "Millibar"
            Case "PA" : Convert_Legacy_Units = "Pascals"
            ' These single letters are read only as temperature scales.
            Case "C" : Convert_Legacy_Units = "Celsius"
            Case "F" : Convert_Legacy_Units = "Fahrenheit"
            Case "K" : Convert_Legacy_Units = "Kelvin"
            Case "R" : Convert_Legacy_Units = "Rankine"
            Case "FT/SEC", "FPS" : Convert_Legacy_Units = "Feet/sec"
            Case "KMETERS/HR", "KMH" : Convert_Legacy_Units = "kMetres/hr"
            Case "METERS/SEC", "MPS" : Convert_Legacy_Units = "Metres/sec"
            Case "MPH" : Convert_Legacy_Units = "Miles/hr"
            Case "NEWTON/M" : Convert_Legacy_Units = "N/m"
            Case "KNEWTON/M" : Convert_Legacy_Units = "kN/m"
        End Select

    End Function
End Module
