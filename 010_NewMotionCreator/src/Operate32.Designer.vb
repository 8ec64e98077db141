Option Strict Off
Option Explicit On
Partial Class Operate32
    Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "
    Public WithEvents Clear_INT As System.Windows.Forms.Button
    Public WithEvents Label9 As System.Windows.Forms.Label
    Public WithEvents In_Position_Label As System.Windows.Forms.Label
    Public WithEvents Label10 As System.Windows.Forms.Label
    Public WithEvents Label11 As System.Windows.Forms.Label
    Public WithEvents In_Motion_Label As System.Windows.Forms.Label
    Public WithEvents Label12 As System.Windows.Forms.Label
    Public WithEvents Motion_Done_Status As System.Windows.Forms.Label
    Public WithEvents Label13 As System.Windows.Forms.Label
    Public WithEvents Int_Occur_Lab As System.Windows.Forms.Label
    Public WithEvents Label14 As System.Windows.Forms.Label
    Public WithEvents Int_Status As System.Windows.Forms.Label
    Public WithEvents Frame3 As System.Windows.Forms.GroupBox
    Public WithEvents Position1 As System.Windows.Forms.TextBox
    Public WithEvents Distance As System.Windows.Forms.TextBox
    Public WithEvents Position2 As System.Windows.Forms.TextBox
    Public WithEvents Repeat_Mode_OFF As System.Windows.Forms.RadioButton
    Public WithEvents Repeat_Mode_ON As System.Windows.Forms.RadioButton
    Public WithEvents Frame5 As System.Windows.Forms.GroupBox
    Public WithEvents Vel_S_Curve As System.Windows.Forms.RadioButton
    Public WithEvents Vel_T_Curve As System.Windows.Forms.RadioButton
    Public WithEvents Frame10 As System.Windows.Forms.GroupBox
    Public WithEvents DBoolean1 As AxADUILib.AxDBoolean
    Public WithEvents Label15 As System.Windows.Forms.Label
    Public WithEvents Label16 As System.Windows.Forms.Label
    Public WithEvents Label17 As System.Windows.Forms.Label
    Public WithEvents Label18 As System.Windows.Forms.Label
    Public WithEvents Label19 As System.Windows.Forms.Label
    Public WithEvents Label20 As System.Windows.Forms.Label
    Public WithEvents Label21 As System.Windows.Forms.Label
    Public WithEvents Label22 As System.Windows.Forms.Label
    Public WithEvents Frame4 As System.Windows.Forms.GroupBox
    Public WithEvents SVON_High As System.Windows.Forms.RadioButton
    Public WithEvents SVON_Low As System.Windows.Forms.RadioButton
    Public WithEvents Label23 As System.Windows.Forms.Label
    Public WithEvents Frame7 As System.Windows.Forms.GroupBox
    Public WithEvents DBoolean2 As AxADUILib.AxDBoolean
    Public WithEvents DBoolean3 As AxADUILib.AxDBoolean
    Public WithEvents Play_Key1 As System.Windows.Forms.Label
    Public WithEvents Play_Key2 As System.Windows.Forms.Label
    Public WithEvents Frame6 As System.Windows.Forms.GroupBox
    Public WithEvents Start_Velocity As System.Windows.Forms.TextBox
    Public WithEvents Maximum_Velocity As System.Windows.Forms.TextBox
    Public WithEvents Acceleration As System.Windows.Forms.TextBox
    Public WithEvents Move_Delay As System.Windows.Forms.TextBox
    Public WithEvents Deceleration As System.Windows.Forms.TextBox
    Public WithEvents S_Deceleration As System.Windows.Forms.TextBox
    Public WithEvents S_Acceleration As System.Windows.Forms.TextBox
    Public WithEvents Label24 As System.Windows.Forms.Label
    Public WithEvents Label25 As System.Windows.Forms.Label
    Public WithEvents Accel_Label As System.Windows.Forms.Label
    Public WithEvents Label27 As System.Windows.Forms.Label
    Public WithEvents Decel_Label As System.Windows.Forms.Label
    Public WithEvents S_Decel_Label As System.Windows.Forms.Label
    Public WithEvents S_Accel_Label As System.Windows.Forms.Label
    Public WithEvents Frame8 As System.Windows.Forms.GroupBox
#End Region 
End Class
