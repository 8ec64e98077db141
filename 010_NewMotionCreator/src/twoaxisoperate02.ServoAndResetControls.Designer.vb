Partial Class twoaxisoperate02
    Inherits System.Windows.Forms.Form

    Public WithEvents Button2 As System.Windows.Forms.Button
    Public WithEvents Button1 As System.Windows.Forms.Button
    Public WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Public WithEvents Label54 As System.Windows.Forms.Label
    Public WithEvents GroupBox6 As System.Windows.Forms.GroupBox
    Public WithEvents grp_SVON_logic_A_1 As System.Windows.Forms.RadioButton
    Public WithEvents grp_SVON_logic_A_0 As System.Windows.Forms.RadioButton
    Public WithEvents grp_SVON_logic_B_1 As System.Windows.Forms.RadioButton
    Public WithEvents grp_SVON_logic_B_0 As System.Windows.Forms.RadioButton
    Public WithEvents DBoolean5 As AxADUILib.AxDBoolean
    Public WithEvents DBoolean8 As AxADUILib.AxDBoolean
End Class
