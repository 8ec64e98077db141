Partial Class Config54
    Inherits System.Windows.Forms.Form

    Public WithEvents grp_PLS_outmode_0 As System.Windows.Forms.RadioButton
    Public WithEvents Configurate_Card_Label As System.Windows.Forms.Label
    Public WithEvents Configurate_Axis_Label As System.Windows.Forms.Label
    Public WithEvents Label1 As System.Windows.Forms.Label
    Public WithEvents DBoolean4 As AxADUILib.AxDBoolean
End Class
