Partial Class DB8152Operate54
    Inherits System.Windows.Forms.Form

    Public WithEvents Get_Slave_Position As System.Windows.Forms.TextBox
	Public WithEvents Get_Master_Position As System.Windows.Forms.TextBox
    Public WithEvents DBoolean5 As AxADUILib.AxDBoolean
    Public WithEvents DBoolean6 As AxADUILib.AxDBoolean
    Public WithEvents chk_int1 As System.Windows.Forms.CheckBox
	Public WithEvents chk_int2 As System.Windows.Forms.CheckBox
	Public WithEvents chk_int3 As System.Windows.Forms.CheckBox
	Public WithEvents chk_int4 As System.Windows.Forms.CheckBox
    Public WithEvents chk_err As System.Windows.Forms.CheckBox
    Public WithEvents Setup_Config As System.Windows.Forms.Button
    Public WithEvents chk_pulsecontinuous54 As System.Windows.Forms.CheckBox
    Public WithEvents GroupSlave_Motion As System.Windows.Forms.GroupBox
    Public WithEvents GroupECAM As System.Windows.Forms.GroupBox
    Public WithEvents Line2 As System.Windows.Forms.Label
    Public WithEvents Line1 As System.Windows.Forms.Label
	Public WithEvents Label5 As System.Windows.Forms.Label
	Public WithEvents Label9 As System.Windows.Forms.Label
    Public WithEvents Label10 As System.Windows.Forms.Label
End Class
