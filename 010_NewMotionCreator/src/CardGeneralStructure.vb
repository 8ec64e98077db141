''' <summary>
''' Holds Double values in value types, one family per name prefix: Dist, MaxVel, Pos, SVacc, SVdec,
''' StrVel, Tacc and Tdec. Each family comes in a two-field form, a four-field form, the 54 and 74
''' variants that repeat the four-field layout, and an eight-field form. These use the same suffixes
''' as the sAxisArray family except its three-field form. The types carry no logic: fields are set
''' and read by name, assignment copies the whole structure, and a new instance holds 0.0 in every
''' field.
''' </summary>
Public Structure sDistA

    Public DistA1 As Double
    Public DistA2 As Double

End Structure
''' <summary>
''' Four Doubles take 32 bytes under the default sequential layout, with DistA1 at offset 0 and
''' DistA4 at offset 24.
''' </summary>
Public Structure sDistA4

    Public DistA1 As Double
    Public DistA2 As Double
    Public DistA3 As Double
    Public DistA4 As Double

End Structure
''' <summary>
''' This is the same as sDistA4 field for field but a distinct type, so using one where the other is
''' expected needs an explicit copy of DistA1 through DistA4.
''' </summary>
Public Structure sDistA54

    Public DistA1 As Double
    Public DistA2 As Double
    Public DistA3 As Double
    Public DistA4 As Double

End Structure
Public Structure sDistA74

    Public DistA1 As Double
    Public DistA2 As Double
    Public DistA3 As Double
    Public DistA4 As Double

End Structure
''' <summary>
''' In the eight-field form, field n sits at byte 8 × (n − 1), so DistA5 starts at 32 and the whole
''' structure is 64 bytes.
''' </summary>
Public Structure sDistA8

    Public DistA1 As Double
    Public DistA2 As Double
    Public DistA3 As Double
    Public DistA4 As Double
    Public DistA5 As Double
    Public DistA6 As Double
    Public DistA7 As Double
    Public DistA8 As Double

End Structure
''' <summary>
''' Nothing here checks range, so a negative, infinite or NaN value is stored unchanged, and any
''' limit must be enforced by whatever code fills these fields.
''' </summary>
Public Structure sMaxVelA

    Public MaxVelA1 As Double
    Public MaxVelA2 As Double

End Structure
Public Structure sMaxVelA4

    Public MaxVelA1 As Double
    Public MaxVelA2 As Double
    Public MaxVelA3 As Double
    Public MaxVelA4 As Double

End Structure
Public Structure sMaxVelA54

    Public MaxVelA1 As Double
    Public MaxVelA2 As Double
    Public MaxVelA3 As Double
    Public MaxVelA4 As Double

End Structure
Public Structure sMaxVelA74

    Public MaxVelA1 As Double
    Public MaxVelA2 As Double
    Public MaxVelA3 As Double
    Public MaxVelA4 As Double

End Structure
Public Structure sMaxVelA8

    Public MaxVelA1 As Double
    Public MaxVelA2 As Double
    Public MaxVelA3 As Double
    Public MaxVelA4 As Double
    Public MaxVelA5 As Double
    Public MaxVelA6 As Double
    Public MaxVelA7 As Double
    Public MaxVelA8 As Double

End Structure
''' <summary>
''' The two-field form is 16 bytes, and passing it ByVal duplicates both PosA1 and PosA2, so changes
''' made to the parameter copy do not reach the caller's instance.
''' </summary>
Public Structure sPosA

    Public PosA1 As Double
    Public PosA2 As Double

End Structure
Public Structure sPosA4

    Public PosA1 As Double
    Public PosA2 As Double
    Public PosA3 As Double
    Public PosA4 As Double

End Structure
Public Structure sPosA54

    Public PosA1 As Double
    Public PosA2 As Double
    Public PosA3 As Double
    Public PosA4 As Double

End Structure
Public Structure sPosA74

    Public PosA1 As Double
    Public PosA2 As Double
    Public PosA3 As Double
    Public PosA4 As Double

End Structure
Public Structure sPosA8

    Public PosA1 As Double
    Public PosA2 As Double
    Public PosA3 As Double
    Public PosA4 As Double
    Public PosA5 As Double
    Public PosA6 As Double
    Public PosA7 As Double
    Public PosA8 As Double

End Structure
''' <summary>
''' The numbering 1 through 8 has no array behind it, so there is no indexer, and code that picks a
''' slot at run time has to branch to the matching field name.
''' </summary>
Public Structure sSVaccA

    Public SVaccA1 As Double
    Public SVaccA2 As Double

End Structure
Public Structure sSVaccA4

    Public SVaccA1 As Double
    Public SVaccA2 As Double
    Public SVaccA3 As Double
    Public SVaccA4 As Double

End Structure
Public Structure sSVaccA54

    Public SVaccA1 As Double
    Public SVaccA2 As Double
    Public SVaccA3 As Double
    Public SVaccA4 As Double

End Structure
Public Structure sSVaccA74

    Public SVaccA1 As Double
    Public SVaccA2 As Double
    Public SVaccA3 As Double
    Public SVaccA4 As Double

End Structure
Public Structure sSVaccA8

    Public SVaccA1 As Double
    Public SVaccA2 As Double
    Public SVaccA3 As Double
    Public SVaccA4 As Double
    Public SVaccA5 As Double
    Public SVaccA6 As Double
    Public SVaccA7 As Double
    Public SVaccA8 As Double

End Structure
''' <summary>
''' These types have the same shape as the SVacc types but are unrelated to them, so an sSVaccA4
''' value cannot stand in for an sSVdecA4.
''' </summary>
Public Structure sSVdecA

    Public SVdecA1 As Double
    Public SVdecA2 As Double

End Structure
Public Structure sSVdecA4

    Public SVdecA1 As Double
    Public SVdecA2 As Double
    Public SVdecA3 As Double
    Public SVdecA4 As Double

End Structure
Public Structure sSVdecA54

    Public SVdecA1 As Double
    Public SVdecA2 As Double
    Public SVdecA3 As Double
    Public SVdecA4 As Double

End Structure
Public Structure sSVdecA74

    Public SVdecA1 As Double
    Public SVdecA2 As Double
    Public SVdecA3 As Double
    Public SVdecA4 As Double

End Structure
Public Structure sSVdecA8

    Public SVdecA1 As Double
    Public SVdecA2 As Double
    Public SVdecA3 As Double
    Public SVdecA4 As Double
    Public SVdecA5 As Double
    Public SVdecA6 As Double
    Public SVdecA7 As Double
    Public SVdecA8 As Double

End Structure
''' <summary>
''' As with the other two-field forms, only slots 1 and 2 exist here, so a value meant for slot 3 or
''' above needs one of the wider StrVel types.
''' </summary>
Public Structure sStrVelA

    Public StrVelA1 As Double
    Public StrVelA2 As Double

End Structure
Public Structure sStrVelA4

    Public StrVelA1 As Double
    Public StrVelA2 As Double
    Public StrVelA3 As Double
    Public StrVelA4 As Double

End Structure
Public Structure sStrVelA54

    Public StrVelA1 As Double
    Public StrVelA2 As Double
    Public StrVelA3 As Double
    Public StrVelA4 As Double

End Structure
Public Structure sStrVelA74

    Public StrVelA1 As Double
    Public StrVelA2 As Double
    Public StrVelA3 As Double
    Public StrVelA4 As Double

End Structure
Public Structure sStrVelA8

    Public StrVelA1 As Double
    Public StrVelA2 As Double
    Public StrVelA3 As Double
    Public StrVelA4 As Double
    Public StrVelA5 As Double
    Public StrVelA6 As Double
    Public StrVelA7 As Double
    Public StrVelA8 As Double

End Structure
''' <summary>
''' The Tacc types repeat the same five widths, so a change to the field count of one family leaves
''' the others unchanged unless they are edited too.
''' </summary>
Public Structure sTaccA

    Public TaccA1 As Double
    Public TaccA2 As Double

End Structure
Public Structure sTaccA4

    Public TaccA1 As Double
    Public TaccA2 As Double
    Public TaccA3 As Double
    Public TaccA4 As Double

End Structure
Public Structure sTaccA54

    Public TaccA1 As Double
    Public TaccA2 As Double
    Public TaccA3 As Double
    Public TaccA4 As Double

End Structure
Public Structure sTaccA74

    Public TaccA1 As Double
    Public TaccA2 As Double
    Public TaccA3 As Double
    Public TaccA4 As Double

End Structure
Public Structure sTaccA8

    Public TaccA1 As Double
    Public TaccA2 As Double
    Public TaccA3 As Double
    Public TaccA4 As Double
    Public TaccA5 As Double
    Public TaccA6 As Double
    Public TaccA7 As Double
    Public TaccA8 As Double

End Structure
Public Structure sTdecA

    Public TdecA1 As Double
    Public TdecA2 As Double

End Structure
Public Structure sTdecA4

    Public TdecA1 As Double
    Public TdecA2 As Double
    Public TdecA3 As Double
    Public TdecA4 As Double

End Structure
Public Structure sTdecA54

    Public TdecA1 As Double
    Public TdecA2 As Double
    Public TdecA3 As Double
    Public TdecA4 As Double

End Structure
Public Structure sTdecA74

    Public TdecA1 As Double
    Public TdecA2 As Double
    Public TdecA3 As Double
    Public TdecA4 As Double

End Structure
''' <summary>
''' In the largest Tdec form, a declared but unassigned instance already holds eight 0.0 values, so
''' unset slots read as zero rather than raising an error.
''' </summary>
Public Structure sTdecA8

    Public TdecA1 As Double
    Public TdecA2 As Double
    Public TdecA3 As Double
    Public TdecA4 As Double
    Public TdecA5 As Double
    Public TdecA6 As Double
    Public TdecA7 As Double
    Public TdecA8 As Double

End Structure
