Partial Class Operate54
    Inherits System.Windows.Forms.Form

    Friend WithEvents Button1 As System.Windows.Forms.Button
    Public WithEvents txtint_factor As System.Windows.Forms.TextBox
    Public WithEvents labTimeOut_ms As System.Windows.Forms.Label
    Public WithEvents labError_INT As System.Windows.Forms.Label
    Public WithEvents labNormal_INT As System.Windows.Forms.Label
    Public WithEvents Text7 As System.Windows.Forms.TextBox
    Public WithEvents Label5 As System.Windows.Forms.Label
    Public WithEvents _Label1_10 As System.Windows.Forms.Label
    Public WithEvents Next_Axis As System.Windows.Forms.Button
    Public WithEvents Frame12 As System.Windows.Forms.GroupBox
    Public WithEvents Show_Vel As System.Windows.Forms.TextBox
    Public WithEvents CMD_Show_Vel As System.Windows.Forms.Button
    Public WithEvents _Label3_0 As System.Windows.Forms.Label
    Public WithEvents Timer1 As System.Windows.Forms.Timer
    Public WithEvents Operate_Axis_Label As System.Windows.Forms.Label
    Public WithEvents Frame3 As System.Windows.Forms.GroupBox
    Public WithEvents Text6 As System.Windows.Forms.TextBox
    Public WithEvents Set_Position_Bn As System.Windows.Forms.Button
    Public WithEvents Label8 As System.Windows.Forms.Label
    Public WithEvents Close_Renamed As System.Windows.Forms.Button
    Friend WithEvents BN_SetCurity_Code As System.Windows.Forms.Button
    Public WithEvents Next_Card As System.Windows.Forms.Button
    Public WithEvents DBoolean4 As AxADUILib.AxDBoolean
    Public WithEvents DBoolean1 As AxADUILib.AxDBoolean
    Public WithEvents Image1 As System.Windows.Forms.PictureBox
    Public WithEvents DBoolean3 As AxADUILib.AxDBoolean
    Public WithEvents DBoolean2 As AxADUILib.AxDBoolean
    Public WithEvents DI_B As AxADUILib.AxDBoolean
    Public WithEvents DO_B_Set As AxADUILib.AxDBoolean
    Public WithEvents INT_S As AxADUILib.AxDBoolean
    Public WithEvents INT_B As AxADUILib.AxDBoolean
    Public WithEvents INT_E As AxADUILib.AxDBoolean
End Class
