Partial Friend Class Config44
    Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "
    Public WithEvents grp_PulseLogic_1 As System.Windows.Forms.RadioButton
    Public WithEvents grp_PulseLogic_0 As System.Windows.Forms.RadioButton
#End Region
End Class
