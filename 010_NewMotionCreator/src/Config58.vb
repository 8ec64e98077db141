' Declares the controls of a Windows Forms dialog: a tab control whose page holds group boxes of
' radio buttons, with two choices for hardware limit mode and for ERC logic, four for ERC mode,
' seven for ERC pulse width and two pulse output modes, plus labels, a tooltip and a timer.
' Because most fields are declared WithEvents, other parts of this partial class can attach
' handlers to them with Handles clauses. Two shared fields hold state common to every Config58,
' and one integer field holds state per form.
Partial Friend Class Config58
	Inherits System.Windows.Forms.Form

	'Required by the Windows Form Designer
	Private components As System.ComponentModel.IContainer

	''' <summary>
	''' Not declared WithEvents, so no Handles clause can bind to this tooltip's events; handlers
	''' would have to be attached with AddHandler.
	''' </summary>
	Public ToolTip1 As System.Windows.Forms.ToolTip
    ''' <summary>
    ''' Assigning a new control to any WithEvents field moves its Handles-bound handlers from the
    ''' old control to the new one.
    ''' </summary>
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents INT_Config As System.Windows.Forms.TabPage
    Friend WithEvents Set_gpio_input_logic As System.Windows.Forms.GroupBox
    Friend WithEvents grp_gpio_logic As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents grp_PLS_outmode_6 As System.Windows.Forms.RadioButton
    Friend WithEvents grp_PLS_outmode_7 As System.Windows.Forms.RadioButton
    Friend WithEvents Frame9 As System.Windows.Forms.GroupBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    ''' <summary>
    ''' Ten indexed labels, numbered 0 through 9.
    ''' </summary>
    Friend WithEvents _Label1_0 As System.Windows.Forms.Label
    Friend WithEvents _Label1_1 As System.Windows.Forms.Label
    Friend WithEvents _Label1_2 As System.Windows.Forms.Label
    Friend WithEvents _Label1_3 As System.Windows.Forms.Label
    Friend WithEvents _Label1_4 As System.Windows.Forms.Label
    Friend WithEvents _Label1_5 As System.Windows.Forms.Label
    Friend WithEvents _Label1_6 As System.Windows.Forms.Label
    Friend WithEvents _Label1_7 As System.Windows.Forms.Label
    Friend WithEvents _Label1_8 As System.Windows.Forms.Label
    Friend WithEvents _Label1_9 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    ''' <summary>
    ''' WithEvents lets a Tick handler bind through Handles.
    ''' </summary>
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents grp_Hardware_EL_Mode As System.Windows.Forms.GroupBox
    Friend WithEvents set_Hardware_Limit_mode_1 As System.Windows.Forms.RadioButton
    Friend WithEvents set_Hardware_Limit_mode_0 As System.Windows.Forms.RadioButton
    Friend WithEvents grp_ERC_Pulse_Width As System.Windows.Forms.GroupBox
    Friend WithEvents grp_ERC_Pulse_Width_6 As System.Windows.Forms.RadioButton
    Friend WithEvents grp_ERC_Pulse_Width_5 As System.Windows.Forms.RadioButton
    Friend WithEvents grp_ERC_Pulse_Width_4 As System.Windows.Forms.RadioButton
    Friend WithEvents grp_ERC_Pulse_Width_3 As System.Windows.Forms.RadioButton
    Friend WithEvents grp_ERC_Pulse_Width_2 As System.Windows.Forms.RadioButton
    Friend WithEvents grp_ERC_Pulse_Width_1 As System.Windows.Forms.RadioButton
    Friend WithEvents grp_ERC_Pulse_Width_0 As System.Windows.Forms.RadioButton
    Friend WithEvents grp_erc_logic As System.Windows.Forms.GroupBox
    Friend WithEvents grp_erc_logic_1 As System.Windows.Forms.RadioButton
    Friend WithEvents grp_erc_logic_0 As System.Windows.Forms.RadioButton
    Friend WithEvents grp_erc_mode As System.Windows.Forms.GroupBox
    Friend WithEvents grp_erc_mode_0 As System.Windows.Forms.RadioButton
    Friend WithEvents grp_erc_mode_1 As System.Windows.Forms.RadioButton
    Friend WithEvents grp_erc_mode_2 As System.Windows.Forms.RadioButton
    Friend WithEvents grp_erc_mode_3 As System.Windows.Forms.RadioButton

#Region "Upgrade Support "
    ''' <summary>
    ''' Shared, so every Config58 sees the same reference; it starts as Nothing.
    ''' </summary>
    Private Shared m_vb6FormDefInstance As Config58
    ''' <summary>
    ''' Shared Boolean; it starts as False.
    ''' </summary>
    Private Shared m_InitializingDefInstance As Boolean
#End Region

    ''' <summary>
    ''' Per-instance Integer; it starts at 0.
    ''' </summary>
    Private check1_flag As Integer
End Class
