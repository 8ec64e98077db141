Partial Class twoaxisoperate54
    Inherits System.Windows.Forms.Form

    Public WithEvents Label38 As System.Windows.Forms.Label
    Public WithEvents Label39 As System.Windows.Forms.Label
    Public WithEvents cbo_Operation_Mode_1 As System.Windows.Forms.ComboBox
    Public WithEvents Distance1 As System.Windows.Forms.TextBox
    Public WithEvents Label29 As System.Windows.Forms.Label
    Public WithEvents T_Deceleration_1 As System.Windows.Forms.TextBox
    Public WithEvents T_Acceleration_1 As System.Windows.Forms.TextBox
    Public WithEvents Maximum_Velocity_1 As System.Windows.Forms.TextBox
    Public WithEvents Start_Velocity_1 As System.Windows.Forms.TextBox
    Public WithEvents Label33 As System.Windows.Forms.Label
    Public WithEvents Label34 As System.Windows.Forms.Label
    Public WithEvents _Label25_2 As System.Windows.Forms.Label
    Public WithEvents Label35 As System.Windows.Forms.Label

End Class
