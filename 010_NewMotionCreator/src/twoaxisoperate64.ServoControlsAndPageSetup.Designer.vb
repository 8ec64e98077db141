Partial Class twoaxisoperate64
    Inherits System.Windows.Forms.Form

    Public WithEvents grp_SVON_logic_A_0 As System.Windows.Forms.RadioButton
    Public WithEvents Label54 As System.Windows.Forms.Label
    Public WithEvents GroupBox6 As System.Windows.Forms.GroupBox
    Public WithEvents grp_SVON_logic_B_1 As System.Windows.Forms.RadioButton
    Public WithEvents grp_SVON_logic_B_0 As System.Windows.Forms.RadioButton
    Friend WithEvents PageSetupDialog1 As System.Windows.Forms.PageSetupDialog
End Class
