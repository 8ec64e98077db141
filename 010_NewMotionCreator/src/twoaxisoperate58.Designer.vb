Partial Class twoaxisoperate58
    Inherits System.Windows.Forms.Form

    Public WithEvents grp_SVON_logic_A_0 As System.Windows.Forms.RadioButton
    Public WithEvents Label54 As System.Windows.Forms.Label
    Public WithEvents GroupBox6 As System.Windows.Forms.GroupBox
    Public WithEvents grp_SVON_logic_B_1 As System.Windows.Forms.RadioButton
    Public WithEvents grp_SVON_logic_B_0 As System.Windows.Forms.RadioButton
    Public WithEvents _Frame5_0 As System.Windows.Forms.GroupBox
    Public WithEvents Repeat_Mode_ON_1 As System.Windows.Forms.RadioButton
    Public WithEvents Repeat_Mode_OFF_1 As System.Windows.Forms.RadioButton
    Public WithEvents DBoolean5 As AxADUILib.AxDBoolean
    Public WithEvents DBoolean8 As AxADUILib.AxDBoolean
    Public WithEvents DChart1 As AxDBGRAPHLib.AxDChart
End Class
