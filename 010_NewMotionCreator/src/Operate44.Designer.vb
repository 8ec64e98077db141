Partial Class Operate44
    Inherits System.Windows.Forms.Form

    Public WithEvents Set_Command_Position As System.Windows.Forms.TextBox
    Public WithEvents Get_Command_Position As System.Windows.Forms.TextBox
    Public WithEvents CMD_Speed_Profile As System.Windows.Forms.Button
End Class
