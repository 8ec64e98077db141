Partial Class Config32
    Inherits System.Windows.Forms.Form

    Public WithEvents HM_ORG As System.Windows.Forms.RadioButton
    Public WithEvents Frame20 As System.Windows.Forms.GroupBox
    Public WithEvents Next_Axis As System.Windows.Forms.Button
    Public WithEvents Save_Config As System.Windows.Forms.Button
    Public WithEvents Load_Default As System.Windows.Forms.Button
    Public WithEvents Close_Renamed As System.Windows.Forms.Button
    Public WithEvents Label1 As System.Windows.Forms.Label
    Public WithEvents Configurate_Axis_Label As System.Windows.Forms.Label
    Public WithEvents Configurate_Card_Label As System.Windows.Forms.Label
    Public WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Public WithEvents IO_Status_PEL As System.Windows.Forms.PictureBox
    Public WithEvents IO_Status_MEL As System.Windows.Forms.PictureBox
    Public WithEvents IO_Status_PSD As System.Windows.Forms.PictureBox
    Public WithEvents IO_Status_MSD As System.Windows.Forms.PictureBox
    Public WithEvents IO_Status_ORG As System.Windows.Forms.PictureBox
    Public WithEvents IO_Status_EZ As System.Windows.Forms.PictureBox
    Public WithEvents IO_Status_ALM As System.Windows.Forms.PictureBox
    Public WithEvents IO_Status_SVON As System.Windows.Forms.PictureBox
    Public WithEvents IO_Status_RDY As System.Windows.Forms.PictureBox
    Public WithEvents IO_Status_INP As System.Windows.Forms.PictureBox
    Public WithEvents Label28 As System.Windows.Forms.Label
    Public WithEvents Label29 As System.Windows.Forms.Label
    Public WithEvents Label30 As System.Windows.Forms.Label
    Public WithEvents Label32 As System.Windows.Forms.Label
    Public WithEvents Label33 As System.Windows.Forms.Label
    Public WithEvents Label34 As System.Windows.Forms.Label
    Public WithEvents Label35 As System.Windows.Forms.Label
    Public WithEvents Label36 As System.Windows.Forms.Label
    Public WithEvents Label37 As System.Windows.Forms.Label
    Public WithEvents Label40 As System.Windows.Forms.Label
    Public WithEvents Timer1 As System.Windows.Forms.Timer
End Class
