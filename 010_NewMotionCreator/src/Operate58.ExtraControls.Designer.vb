Partial Class Operate58
    Inherits System.Windows.Forms.Form

    Public WithEvents grp_Single_axis_move_profile_1 As System.Windows.Forms.RadioButton
    Public WithEvents grp_Single_axis_move_profile_0 As System.Windows.Forms.RadioButton
    Public WithEvents grp_SVON_logic As System.Windows.Forms.GroupBox
    Public WithEvents grp_SVON_logic_1 As System.Windows.Forms.RadioButton
    Public WithEvents grp_SVON_logic_0 As System.Windows.Forms.RadioButton
    Public WithEvents Start_Velocity As System.Windows.Forms.TextBox
    Public WithEvents DBoolean1 As AxADUILib.AxDBoolean
    Public WithEvents DBoolean2 As AxADUILib.AxDBoolean
    Public WithEvents CMD_Speed_Profile As System.Windows.Forms.Button
    Public WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Public WithEvents Set_FA_Speed As System.Windows.Forms.TextBox
    Public WithEvents Label1 As System.Windows.Forms.Label
        Public WithEvents Label2 As System.Windows.Forms.Label
        Public WithEvents Label3 As System.Windows.Forms.Label
        Public WithEvents Label4 As System.Windows.Forms.Label
    Public WithEvents Label6 As System.Windows.Forms.Label
    Public WithEvents Label7 As System.Windows.Forms.Label
        Public WithEvents GroupBox1 As System.Windows.Forms.GroupBox
        Public WithEvents DI_B As AxADUILib.AxDBoolean
        Public WithEvents DO_B_Set As AxADUILib.AxDBoolean
        Public WithEvents Label9 As System.Windows.Forms.Label
        Public WithEvents Label10 As System.Windows.Forms.Label
        Public WithEvents _Frame5_1 As System.Windows.Forms.GroupBox
        Public WithEvents labError_INT As System.Windows.Forms.Label
    Public WithEvents labNormal_INT As System.Windows.Forms.Label
        Public WithEvents labTimeOut_ms As System.Windows.Forms.Label
    Public WithEvents INT_B As AxADUILib.AxDBoolean
    Public WithEvents INT_S As AxADUILib.AxDBoolean
    Public WithEvents INT_E As AxADUILib.AxDBoolean
    Public WithEvents txtint_factor As System.Windows.Forms.TextBox
    Friend WithEvents Button1 As System.Windows.Forms.Button
        Friend WithEvents BN_SetCurity_Code As System.Windows.Forms.Button
    End Class
