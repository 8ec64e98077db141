Partial Friend Class fouraxisoperate34
    Inherits System.Windows.Forms.Form

    Public WithEvents Label87 As System.Windows.Forms.Label
    Public WithEvents Label88 As System.Windows.Forms.Label
    Public WithEvents Label89 As System.Windows.Forms.Label
    Public WithEvents Label90 As System.Windows.Forms.Label
    Public WithEvents GroupBox14 As System.Windows.Forms.GroupBox
    Public WithEvents grp_SVON_logic_D_1 As System.Windows.Forms.RadioButton
    Public WithEvents grp_SVON_logic_D_0 As System.Windows.Forms.RadioButton
    Public WithEvents GroupBox15 As System.Windows.Forms.GroupBox
    Public WithEvents Repeat_Mode_ON_4 As System.Windows.Forms.RadioButton
    Public WithEvents Repeat_Mode_OFF_4 As System.Windows.Forms.RadioButton
    Public WithEvents GroupBox16 As System.Windows.Forms.GroupBox
    Public WithEvents Vel_S_Curve_4 As System.Windows.Forms.RadioButton
    Public WithEvents Vel_T_Curve_4 As System.Windows.Forms.RadioButton
    Public WithEvents IO_Status_INP4 As System.Windows.Forms.PictureBox
    Public WithEvents IO_Status_ALM4 As System.Windows.Forms.PictureBox
    Public WithEvents IO_Status_SVON4 As System.Windows.Forms.PictureBox
    Public WithEvents IO_Status_RDY4 As System.Windows.Forms.PictureBox
    Public WithEvents Button3 As System.Windows.Forms.Button
    Public WithEvents Button4 As System.Windows.Forms.Button
    Public WithEvents Frame22 As System.Windows.Forms.GroupBox
    Public WithEvents Frame20 As System.Windows.Forms.GroupBox
End Class
