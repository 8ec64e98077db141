' Declares nine structures that each hold a pair of values in fields numbered 1 and 2. All of them
' hold Double values except sAxisArray, which holds Short values.
Option Strict Off
Option Explicit On
Public Structure sPosA
    Dim PosA1 As Double
    Dim PosA2 As Double
End Structure
''' <summary>
''' Because Option Strict is Off, callers can assign Integer or Double values to these Short fields
''' without a cast, and the conversion is checked at run time.
''' </summary>
Public Structure sAxisArray
    Dim AxisArray1 As Short
    Dim AxisArray2 As Short
End Structure
Public Structure sStrVelA
    Dim StrVelA1 As Double
    Dim StrVelA2 As Double
End Structure
Public Structure sMaxVelA
    Dim MaxVelA1 As Double
    Dim MaxVelA2 As Double
End Structure
Public Structure sTaccA
    Dim TaccA1 As Double
    Dim TaccA2 As Double
End Structure
Public Structure sTdecA
    Dim TdecA1 As Double
    Dim TdecA2 As Double
End Structure
Public Structure sSVaccA
    Dim SVaccA1 As Double
    Dim SVaccA2 As Double
End Structure
Public Structure sSVdecA
    Dim SVdecA1 As Double
    Dim SVdecA2 As Double
End Structure
Public Structure sDistA
    Dim DistA1 As Double
    Dim DistA2 As Double
End Structure
