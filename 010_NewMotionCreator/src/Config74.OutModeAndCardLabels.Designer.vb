Partial Class Config74
    Inherits System.Windows.Forms.Form

    Public WithEvents grp_PLS_outmode_6 As System.Windows.Forms.RadioButton
    Public WithEvents grp_PLS_outmode_5 As System.Windows.Forms.RadioButton
    Public WithEvents grp_PLS_outmode_4 As System.Windows.Forms.RadioButton
    Public WithEvents grp_PLS_outmode_3 As System.Windows.Forms.RadioButton
    Public WithEvents grp_PLS_outmode_2 As System.Windows.Forms.RadioButton
    Public WithEvents grp_PLS_outmode_1 As System.Windows.Forms.RadioButton
    Public WithEvents grp_PLS_outmode_0 As System.Windows.Forms.RadioButton
    Public WithEvents Configurate_Card_Label As System.Windows.Forms.Label
    Public WithEvents Configurate_Axis_Label As System.Windows.Forms.Label
    Public WithEvents Label1 As System.Windows.Forms.Label
End Class
