''' <summary>
''' Groups Short values into small value types with two, three, four or eight numbered fields. There
''' are no methods, constructors or checks, so any Short from -32768 to 32767 is stored as given and
''' a new instance holds zero in every field.
''' </summary>
Public Structure sAxisArray

    Public AxisArray1 As Short
    Public AxisArray2 As Short

End Structure
''' <summary>
''' This has the same two Short fields as sAxisArray but is a separate type, so one cannot be
''' assigned to the other without copying each field.
''' </summary>
Public Structure sAxisArray2

    Public AxisArray1 As Short
    Public AxisArray2 As Short

End Structure
Public Structure sAxisArray3

    Public AxisArray1 As Short
    Public AxisArray2 As Short
    Public AxisArray3 As Short

End Structure
Public Structure sAxisArray4

    Public AxisArray1 As Short
    Public AxisArray2 As Short
    Public AxisArray3 As Short
    Public AxisArray4 As Short

End Structure
''' <summary>
''' This matches sAxisArray4 field for field, as does sAxisArray74, but each is its own type.
''' </summary>
Public Structure sAxisArray54

    Public AxisArray1 As Short
    Public AxisArray2 As Short
    Public AxisArray3 As Short
    Public AxisArray4 As Short

End Structure
Public Structure sAxisArray74

    Public AxisArray1 As Short
    Public AxisArray2 As Short
    Public AxisArray3 As Short
    Public AxisArray4 As Short

End Structure
Public Structure sAxisArray8

    Public AxisArray1 As Short
    Public AxisArray2 As Short
    Public AxisArray3 As Short
    Public AxisArray4 As Short
    Public AxisArray5 As Short
    Public AxisArray6 As Short
    Public AxisArray7 As Short
    Public AxisArray8 As Short

End Structure
