' Declares two-field value types whose sequential layout fixes field order in memory, so each can
' be marshaled as one block through platform interop.
Option Explicit On
Option Strict On

Imports System.Runtime.InteropServices

''' <summary>
''' Two 16-bit Short fields give a 4-byte structure, and swapping their declaration order would swap
''' which slot receives each value.
''' </summary>
<StructLayout(LayoutKind.Sequential)> _
Public Structure sAxisArray
	Public AxisArray1 As Short
	Public AxisArray2 As Short
End Structure
''' <summary>
''' Each Double-pair structure is 16 bytes with no padding, since both fields share 8-byte
''' alignment.
''' </summary>
<StructLayout(LayoutKind.Sequential)> _
Public Structure sPosA
	Public PosA1 As Double
	Public PosA2 As Double
End Structure
<StructLayout(LayoutKind.Sequential)> _
Public Structure sDistA
	Public DistA1 As Double
	Public DistA2 As Double
End Structure
<StructLayout(LayoutKind.Sequential)> _
Public Structure sMaxVelA
	Public MaxVelA1 As Double
	Public MaxVelA2 As Double
End Structure
<StructLayout(LayoutKind.Sequential)> _
Public Structure sStrVelA
	Public StrVelA1 As Double
	Public StrVelA2 As Double
End Structure
<StructLayout(LayoutKind.Sequential)> _
Public Structure sTaccA
	Public TaccA1 As Double
	Public TaccA2 As Double
End Structure
<StructLayout(LayoutKind.Sequential)> _
Public Structure sTdecA
	Public TdecA1 As Double
	Public TdecA2 As Double
End Structure
<StructLayout(LayoutKind.Sequential)> _
Public Structure sSVaccA
	Public SVaccA1 As Double
	Public SVaccA2 As Double
End Structure
<StructLayout(LayoutKind.Sequential)> _
Public Structure sSVdecA
	Public SVdecA1 As Double
	Public SVdecA2 As Double
End Structure
