Partial Class Config74
#Region "Windows Form 設計工具產生的程式碼 "
    Inherits System.Windows.Forms.Form

    Private components As System.ComponentModel.IContainer
    Public WithEvents Frame9 As System.Windows.Forms.GroupBox
    Public WithEvents Label7 As System.Windows.Forms.Label
    Public WithEvents Label6 As System.Windows.Forms.Label
    Public WithEvents Label4 As System.Windows.Forms.Label
    Public WithEvents Label5 As System.Windows.Forms.Label
    Public WithEvents Label8 As System.Windows.Forms.Label
    Public WithEvents DBoolean4 As AxADUILib.AxDBoolean
    Public WithEvents _Label1_0 As System.Windows.Forms.Label
    Public WithEvents _Label1_1 As System.Windows.Forms.Label
    Public WithEvents _Label1_2 As System.Windows.Forms.Label
    Public WithEvents _Label1_3 As System.Windows.Forms.Label
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents IO_Config_1 As System.Windows.Forms.TabPage
    Friend WithEvents grp_erc_mode As System.Windows.Forms.GroupBox
    Friend WithEvents IO_Config_2 As System.Windows.Forms.TabPage
    Friend WithEvents INT_Config As System.Windows.Forms.TabPage

    Private Shared m_vb6FormDefInstance As Config74
    Private Shared m_InitializingDefInstance As Boolean
    Private bolInRWData As Boolean = False
    Private alm_logic(64) As Integer
    Private alm_mode(64) As Integer
    Private inp_logic(64) As Integer
    Private inp_enable(64) As Integer
    Private SVON_logic(64) As Integer
    Private LIMIT_Logic(64) As Integer
    Private org_logic(64) As Integer
    Private ez_logic(64) As Integer
    Private ez_count(64) As Integer
    Private Home_mode(64) As Integer
    Private ERC_Out(64) As Integer
    Private ltc_logic(64) As Integer
    Private ltc_src(64) As Integer
    Private pcs_logic(64) As Integer
    Private erc_logic(64) As Integer
    Private erc_mode(64) As Integer
    Private ERC_Pulse_Width(64) As Integer
    Private sd_logic(64) As Integer
    Private sd_enable(64) As Integer
    Private sd_mode(64) As Integer
    Private sd_latch(64) As Integer
    Private PLS_outmode(64) As Integer
    Private Feedback_Src(64) As Integer
    Private PLS_Iptmode(64) As Integer
    Private PLS_logic(64) As Integer
    Private move_ratio(64) As Double
    Private INT_enable(64) As Integer
    Private int_factor(64) As Integer
    Private Soft_Limit_enable(64) As Integer
    Private Soft_Limit_mode(64) As Integer
    Private Soft_Limit_value_P(64) As Double
    Private Soft_Limit_value_N(64) As Double
    Private gpio_logic(64) As Integer
    Private Limit_mode(64) As Integer
    Private PLUS_Limit(64) As Double
    Private NEG_Limit(64) As Double
    Private FA_Speed(64) As Double
    Private Speed_range(64) As Double
    Private PIN23(64) As Integer
    Private check1_flag As Integer
    Private m_IsInitializing As Boolean = False

    Public Sub New()
        MyBase.New()
        If m_vb6FormDefInstance Is Nothing Then
            If m_InitializingDefInstance Then
                m_vb6FormDefInstance = Me
            Else
                Try
                    If System.Reflection.Assembly.GetExecutingAssembly.EntryPoint.DeclaringType Is Me.GetType Then
                        m_vb6FormDefInstance = Me
                    End If
                Catch
                End Try
            End If
        End If
        InitializeComponent()
    End Sub

    'Form 覆寫 Dispose 以清除元件清單。
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not components Is Nothing Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub
#End Region
End Class
