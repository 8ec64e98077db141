Option Strict Off
Option Explicit On
Partial Friend Class TwoDMotion54
	Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Public WithEvents fields let other code reach these controls directly and let Handles
    ''' clauses in any part of this Partial class bind their events. Assigning a new instance to a
    ''' field moves those handlers to the new control.
    ''' </summary>
    Public WithEvents C_Clear As System.Windows.Forms.Button
    Public WithEvents T_CurX As System.Windows.Forms.TextBox
    Public WithEvents T_CurY As System.Windows.Forms.TextBox
    Public WithEvents Label3 As System.Windows.Forms.Label
    Public WithEvents Label4 As System.Windows.Forms.Label
    Public WithEvents Frm_Jog_Command As System.Windows.Forms.GroupBox
    Public WithEvents C_XFYB As System.Windows.Forms.Button
    Public WithEvents C_XBYB As System.Windows.Forms.Button
    Public WithEvents C_XBYF As System.Windows.Forms.Button
    Public WithEvents C_XFYF As System.Windows.Forms.Button
    Public WithEvents C_YF As System.Windows.Forms.Button
    Public WithEvents C_YB As System.Windows.Forms.Button
    Public WithEvents C_XB As System.Windows.Forms.Button
    Public WithEvents C_XF As System.Windows.Forms.Button
    ''' <summary>
    ''' A Windows Forms Timer raises Tick on the UI thread, so its handler can update the position
    ''' boxes without Invoke. A slow handler blocks jogging and redrawing while it runs.
    ''' </summary>
    Public WithEvents Timer1 As System.Windows.Forms.Timer
    Public WithEvents Close_Renamed As System.Windows.Forms.Button
    ''' <summary>
    ''' Controls on a tab page that isn't selected still exist and keep their values. Code can read
    ''' them whichever tab is showing.
    ''' </summary>
    Public WithEvents SSTab1 As System.Windows.Forms.TabControl
    Public WithEvents _SSTab1_TabPage0 As System.Windows.Forms.TabPage
    Public WithEvents Frm_Operation_Mode As System.Windows.Forms.GroupBox
    Public WithEvents cbo_Operation_Mode As System.Windows.Forms.ComboBox
    Public WithEvents Frm_Vel_Profile As System.Windows.Forms.GroupBox
    Public WithEvents Vel_S_Curve As System.Windows.Forms.RadioButton
    Public WithEvents Vel_T_Curve As System.Windows.Forms.RadioButton
    Public WithEvents Frm_DIR As System.Windows.Forms.GroupBox
    Public WithEvents DIR_CCW As System.Windows.Forms.RadioButton
    Public WithEvents DIR_CW As System.Windows.Forms.RadioButton
    Public WithEvents Frm_Pos_Dist As System.Windows.Forms.GroupBox
    Public WithEvents Pos_Center_X As System.Windows.Forms.TextBox
    Public WithEvents Pos_Center_Y As System.Windows.Forms.TextBox
    Public WithEvents labPos_Center_X As System.Windows.Forms.TextBox
    Public WithEvents labPos_Center_Y As System.Windows.Forms.TextBox
    Public WithEvents Frm_Interpolation_Parameters As System.Windows.Forms.GroupBox
    Public WithEvents S_Sdec As System.Windows.Forms.TextBox
    Public WithEvents Label24 As System.Windows.Forms.Label
    Public WithEvents S_Sacc As System.Windows.Forms.TextBox
    Public WithEvents Label25 As System.Windows.Forms.Label
    Public WithEvents T_Tdec As System.Windows.Forms.TextBox
    Public WithEvents Label23 As System.Windows.Forms.Label
    Public WithEvents T_SVel As System.Windows.Forms.TextBox
    Public WithEvents T_MVel As System.Windows.Forms.TextBox
    Public WithEvents T_Tacc As System.Windows.Forms.TextBox
    Public WithEvents Label14 As System.Windows.Forms.Label
    Public WithEvents Label13 As System.Windows.Forms.Label
    Public WithEvents Label11 As System.Windows.Forms.Label
    Public WithEvents Frm_Jog_Setting As System.Windows.Forms.GroupBox
    Public WithEvents T_JogSVel As System.Windows.Forms.TextBox
    Public WithEvents T_JogMVel As System.Windows.Forms.TextBox
    Public WithEvents T_JogTacc As System.Windows.Forms.TextBox
    Public WithEvents Label7 As System.Windows.Forms.Label
    Public WithEvents Label8 As System.Windows.Forms.Label
    Public WithEvents Label9 As System.Windows.Forms.Label
End Class
