' Defines a Windows Forms dialog, Config32, which on construction can record itself as a shared
' default instance and then builds its controls through the designer call. The designer fields
' expose check boxes, radio buttons, text boxes and group boxes publicly, with event wiring
' through WithEvents. The class also holds a set of public per-index arrays of bytes, integers and
' doubles, each sized for indices 0 through 24.
Option Strict Off
Option Explicit On

#Region "Imports"

Imports System.Drawing.Text
Imports System.Math
Imports System.Int32
Imports System.Threading
Imports MotionCreatorPro.Mechatrolink

#End Region

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Friend Class Config32
	Inherits System.Windows.Forms.Form

#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
		MyBase.New()
		' Only the first qualifying instance becomes the default: while m_InitializingDefInstance
		' is True any instance qualifies, otherwise only one whose type is the class declaring the
		' entry point.
		If m_vb6FormDefInstance Is Nothing Then
			If m_InitializingDefInstance Then
				m_vb6FormDefInstance = Me
			Else
				' Exceptions are swallowed here, so if the entry-point lookup fails (for example
				' Assembly.EntryPoint is Nothing when loaded from a library), the default instance
				' simply stays unset.
				Try
					'For the start-up form, the first instance created is the default instance.
					If System.Reflection.Assembly.GetExecutingAssembly.EntryPoint.DeclaringType Is Me.GetType Then
						m_vb6FormDefInstance = Me
					End If
				Catch
				End Try
			End If
		End If
		'This call is required by the Windows Form Designer.
		InitializeComponent()
	End Sub
	'Form overrides dispose to clean up the component list.
	<System.Diagnostics.DebuggerNonUserCode()> Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
		' Owned components are released only on an explicit Dispose, not during finalization,
		' while the base form is disposed in both cases.
		If Disposing Then
			If Not components Is Nothing Then
				components.Dispose()
			End If
		End If
		MyBase.Dispose(Disposing)
	End Sub
	'Required by the Windows Form Designer
	Private components As System.ComponentModel.IContainer
	Public ToolTip1 As System.Windows.Forms.ToolTip
	Public WithEvents Next_Card As System.Windows.Forms.Button
	Public WithEvents INT_Factor_RDY As System.Windows.Forms.CheckBox
	Public WithEvents INT_Factor_OMF As System.Windows.Forms.CheckBox
	Public WithEvents INT_Factor_HMF As System.Windows.Forms.CheckBox
	Public WithEvents INT_Factor_ALM As System.Windows.Forms.CheckBox
	Public WithEvents INT_Factor_IEL As System.Windows.Forms.CheckBox
	Public WithEvents Frame22 As System.Windows.Forms.GroupBox
	Public WithEvents PIM_CWCCW_Mode As System.Windows.Forms.RadioButton
	Public WithEvents PIM_1X_Phase_Mode As System.Windows.Forms.RadioButton
	Public WithEvents PIM_2X_Phase_Mode As System.Windows.Forms.RadioButton
	Public WithEvents PIM_4x_Phase_Mode As System.Windows.Forms.RadioButton
	Public WithEvents Label4 As System.Windows.Forms.Label
	Public WithEvents Frame4 As System.Windows.Forms.GroupBox
	Public WithEvents Scaling_Factor As System.Windows.Forms.TextBox
	Public WithEvents PIA_Disable As System.Windows.Forms.RadioButton
	Public WithEvents PIA_Enable As System.Windows.Forms.RadioButton
	Public WithEvents Label3 As System.Windows.Forms.Label
	Public WithEvents Frame3 As System.Windows.Forms.GroupBox
	Public WithEvents POM_CWCCW_Mode As System.Windows.Forms.RadioButton
#End Region

#Region "Delcarations and Initializations"

    ''' <summary>
    ''' An upper bound of 24 gives 25 elements, indices 0 to 24, each starting at zero.
    ''' </summary>
    Public PLS_outmode_320(24) As Byte
    Public PLS_iptmode_320(24) As Byte
    Public CNT_src_320(24) As Byte
    Public HOME_mode_320(24) As Byte
    Public ORG_logic_320(24) As Byte
    Public ORG_Latch_320(24) As Byte

    Public EZ_logic_320(24) As Byte
    Public SD_logic_320(24) As Byte
    Public SD_Enable_320(24) As Byte
    Public INP_logic_320(24) As Byte
    Public INP_Enable_320(24) As Byte
    Public ALM_logic_320(24) As Byte
    Public ALM_mode_320(24) As Byte

    Public MANU_iptmode_320(24) As Byte
    Public OP_mode_320(24) As Byte
    ''' <summary>
    ''' Unlike the byte arrays above, this one stores Int32 values.
    ''' </summary>
    Public INT_factor_320(24) As Int32

    Public SCALING_factor_ratio_320(24) As Double

#End Region

#Region "Global Variables"
    Private m_IsInitializing As Boolean = False
#End Region

#Region "Properties"

    ''' <summary>
    ''' Shared by all Config32 instances and written only by the constructor above.
    ''' </summary>
    Private Shared m_vb6FormDefInstance As Config32
    Private Shared m_InitializingDefInstance As Boolean

#End Region

End Class
