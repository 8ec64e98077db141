' Declares the designer half of a Windows Forms configuration dialog: its buttons, radio-button
' groups and tooltip, plus public arrays that hold one configuration value per index. The
' constructor records a shared default instance in the style of VB6 forms before building the
' controls. The class is partial, so other members are defined in its other declarations.
Option Strict Off
Option Explicit On
Partial Friend Class Config34
	Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
		MyBase.New()
		' Only the first instance can become the default; later instances leave the shared field
		' as it is.
		If m_vb6FormDefInstance Is Nothing Then
			' When the shared initializing flag is set, the instance under construction becomes
			' the default directly.
			If m_InitializingDefInstance Then
				m_vb6FormDefInstance = Me
			Else
				Try
					'For the start-up form, the first instance created is the default instance.
					If System.Reflection.Assembly.GetExecutingAssembly.EntryPoint.DeclaringType Is Me.GetType Then
						m_vb6FormDefInstance = Me
					End If
				Catch e As System.Exception
				End Try
			End If
		End If
		'This call is required by the Windows Form Designer.
		InitializeComponent()
	End Sub
	'Form overrides dispose to clean up the component list.
	<System.Diagnostics.DebuggerNonUserCode()> Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
		' Child components are released only on explicit disposal; the base class is disposed in
		' either case.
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
    Public WithEvents Close_Renamed As System.Windows.Forms.Button
    Public WithEvents Load_Default As System.Windows.Forms.Button
    Public WithEvents Save_Config As System.Windows.Forms.Button
    Public WithEvents Next_Axis As System.Windows.Forms.Button
    Public WithEvents Next_Card As System.Windows.Forms.Button
    Public WithEvents HM_ORG As System.Windows.Forms.RadioButton
    Public WithEvents HM_ORG_IHS As System.Windows.Forms.RadioButton
    Public WithEvents HM_ORG_ILS As System.Windows.Forms.RadioButton
    Public WithEvents Frame20 As System.Windows.Forms.GroupBox
    Public WithEvents MPIM_4X_AB_Phase_Mode As System.Windows.Forms.RadioButton
    Public WithEvents MPIM_2X_AB_Phase_Mode As System.Windows.Forms.RadioButton
    Public WithEvents MPIM_1X_AB_Phase_Mode As System.Windows.Forms.RadioButton
    Public WithEvents MPIM_CWCCW_Mode As System.Windows.Forms.RadioButton
    Public WithEvents Frame21 As System.Windows.Forms.GroupBox
    Public WithEvents INP_Disable As System.Windows.Forms.RadioButton
    Public WithEvents INP_Enable As System.Windows.Forms.RadioButton
    Public WithEvents Frame14 As System.Windows.Forms.GroupBox
#End Region 

    ''' <summary>
    ''' Shared across all instances and checked in the constructor.
    ''' </summary>
    Private Shared m_vb6FormDefInstance As Config34
    Private Shared m_InitializingDefInstance As Boolean

    ''' <summary>
    ''' Declared with upper bound 48, this array and each one below holds 49 slots, indexed 0 to 48.
    ''' </summary>
    Public PLS_outmode_340(48) As Byte
    Public PLS_iptmode_340(48) As Byte
    Public CNT_src_340(48) As Byte
    Public HOME_mode_340(48) As Byte
    Public ORG_logic_340(48) As Byte
    Public ORG_Latch_340(48) As Byte
    Public EZ_logic_340(48) As Byte
    Public SD_logic_340(48) As Byte
    Public SD_Enable_340(48) As Byte
    Public INP_logic_340(48) As Byte
    Public INP_Enable_340(48) As Byte
    Public ALM_logic_340(48) As Byte
    Public ALM_mode_340(48) As Byte
    Public MANU_iptmode_340(48) As Byte
    Public OP_mode_340(48) As Byte
    ''' <summary>
    ''' Uses Integer slots rather than Byte, so its values may exceed 255.
    ''' </summary>
    Public INT_factor_340(48) As Integer
    Public SCALING_factor_ratio_340(48) As Double '341-8168新增

    Dim m_IsInitializing As Boolean = False
End Class
