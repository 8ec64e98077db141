' Nine small value types, each holding one pair of fields numbered 1 and 2, so each two-element
' set of axis numbers, positions, distances, velocities or timings is stored or passed as one
' value.
Option Strict Off
Option Explicit On
Imports Microsoft.Win32.Registry
Imports System.Environment
' New Type sAxisArray, sPosA, sDistA, sStrVelA, sMaxVelA, sTaccA, sTdecA, sSVaccA, sSVdecA
Public Structure sAxisArray
    ''' <summary>
    ''' Int16 limits each entry to 16-bit signed integers, -32768 to 32767, unlike the Double fields
    ''' elsewhere.
    ''' </summary>
    Dim AxisArray1 As System.Int16
    Dim AxisArray2 As System.Int16
End Structure
Public Structure sPosA
    ''' <summary>
    ''' No units or range checks apply; the suffix number alone pairs matching entries across
    ''' structures.
    ''' </summary>
    Dim PosA1 As Double
    Dim PosA2 As Double
End Structure
Public Structure sDistA
    Dim DistA1 As Double
    Dim DistA2 As Double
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
