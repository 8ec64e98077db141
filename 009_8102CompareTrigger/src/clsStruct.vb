''' <summary>
''' Nine plain value structures, each bundling two fields numbered 1 and 2 so that paired settings
''' travel together; they hold data only, with no methods or call order.
''' </summary>
Public Structure sAxisArray
    ''' <summary>
    ''' These are the only Short fields; every later pair is Double.
    ''' </summary>
    Public AxisArray1 As Short
    Public AxisArray2 As Short
End Structure

Public Structure sPosA
    Public PosA1 As Double
    Public PosA2 As Double
End Structure

Public Structure sMaxVelA
    Public MaxVelA1 As Double
    Public MaxVelA2 As Double
End Structure

Public Structure sTaccA
    Public TaccA1 As Double
    Public TaccA2 As Double
End Structure

Public Structure sTdecA
    Public TdecA1 As Double
    Public TdecA2 As Double
End Structure

Public Structure sStrVelA
    Public StrVelA1 As Double
    Public StrVelA2 As Double
End Structure

Public Structure sDistA
    Public DistA1 As Double
    Public DistA2 As Double
End Structure

Public Structure sSVdecA
    Public SVdecA1 As Double
    Public SVdecA2 As Double
End Structure

''' <summary>
''' Structures are value types, so assigning one copies both fields and editing the copy leaves the
''' original unchanged.
''' </summary>
Public Structure sSVaccA
    Public SVaccA1 As Double
    Public SVaccA2 As Double
End Structure
