Partial Friend Class DB8152Operate58
    Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "
    Public WithEvents _Label3_1 As System.Windows.Forms.Label
    Public WithEvents Frame2 As System.Windows.Forms.GroupBox
    Public WithEvents _Label2_8 As System.Windows.Forms.Label
    Public WithEvents _Label2_7 As System.Windows.Forms.Label
    Public WithEvents _Label2_6 As System.Windows.Forms.Label
    Public WithEvents _Frame6_1 As System.Windows.Forms.GroupBox
    Public WithEvents DBoolean2 As AxADUILib.AxDBoolean
    Public WithEvents Image1 As System.Windows.Forms.PictureBox
    Public WithEvents Play_Key2 As System.Windows.Forms.Label
    Public WithEvents Play_Key1 As System.Windows.Forms.Label
    Public WithEvents DBoolean3 As AxADUILib.AxDBoolean
    Public WithEvents DBoolean1 As AxADUILib.AxDBoolean
    Public WithEvents Distance As System.Windows.Forms.TextBox
    Public WithEvents Label20 As System.Windows.Forms.Label
    Public WithEvents Label18 As System.Windows.Forms.Label
    Public WithEvents Label16 As System.Windows.Forms.Label
    Public WithEvents Label15 As System.Windows.Forms.Label
    Public WithEvents Operate_Card_Label As System.Windows.Forms.Label
    Public WithEvents _Frame5_1 As System.Windows.Forms.GroupBox
    Public WithEvents labTimeOut_ms As System.Windows.Forms.Label
    Public WithEvents INT_S As AxADUILib.AxDBoolean
    Public WithEvents INT_B As AxADUILib.AxDBoolean
    Public WithEvents INT_E As AxADUILib.AxDBoolean
    Public WithEvents _Label1_10 As System.Windows.Forms.Label
    Public WithEvents Timer1 As System.Windows.Forms.Timer
    Public WithEvents Frame3 As System.Windows.Forms.GroupBox
    Public WithEvents Next_Card As System.Windows.Forms.Button
    Public WithEvents Label1 As System.Windows.Forms.Label
    Public WithEvents Label11 As System.Windows.Forms.Label
    Public WithEvents Label12 As System.Windows.Forms.Label
    Public WithEvents Label13 As System.Windows.Forms.Label
    Public WithEvents Label14 As System.Windows.Forms.Label
    Public WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Public WithEvents Label21 As System.Windows.Forms.Label
    Public WithEvents Label22 As System.Windows.Forms.Label
    Public WithEvents Label8 As System.Windows.Forms.Label
    Public WithEvents Label17 As System.Windows.Forms.Label
    Public WithEvents Label19 As System.Windows.Forms.Label
    Public WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Public WithEvents DChart1 As AxDBGRAPHLib.AxDChart
    Public WithEvents Label27 As System.Windows.Forms.Label
    Public WithEvents Set_ECAM_Tab_Bn As System.Windows.Forms.Button
    Public WithEvents Velocity As System.Windows.Forms.TextBox
    Public WithEvents Set_Slave_Comm_Bn As System.Windows.Forms.Button
    Public WithEvents Set_Slave_Position_Bn As System.Windows.Forms.Button
    Public WithEvents Set_Slave_Comm As System.Windows.Forms.TextBox
    Public WithEvents Set_Slave_Position As System.Windows.Forms.TextBox
    Public WithEvents Set_Master_Position As System.Windows.Forms.TextBox
    Public WithEvents Set_Master_Position_Bn As System.Windows.Forms.Button
    Public WithEvents SRST_Point As System.Windows.Forms.TextBox
    Public WithEvents Set_Comp_data_Bn As System.Windows.Forms.Button
    Public WithEvents grp_Erc_logic As System.Windows.Forms.GroupBox
    Public WithEvents grp_Erc_logic_1 As System.Windows.Forms.RadioButton
    Public WithEvents grp_Erc_logic_0 As System.Windows.Forms.RadioButton
    Public WithEvents Int_timeout As System.Windows.Forms.TextBox
    Public WithEvents txtint_factor4 As System.Windows.Forms.TextBox
    Public WithEvents txtint_factor3 As System.Windows.Forms.TextBox
    Public WithEvents txtint_factor2 As System.Windows.Forms.TextBox
    Friend WithEvents Int_Stop_Bn As System.Windows.Forms.Button
    Friend WithEvents Int_Start_Bn As System.Windows.Forms.Button
    Public WithEvents txtint_factor1 As System.Windows.Forms.TextBox
    Public WithEvents Get_Slave_Comm As System.Windows.Forms.TextBox
#End Region 
    Public Sub New()
        MyBase.New()
        If m_vb6FormDefInstance Is Nothing Then
            If m_InitializingDefInstance Then
                m_vb6FormDefInstance = Me
            Else
                Try
                    'For the start-up form, the first instance created is the default instance.
                    If System.Reflection.Assembly.GetExecutingAssembly.EntryPoint.DeclaringType Is Me.GetType Then
                        m_vb6FormDefInstance = Me
                    End If
                Catch
                End Try
            End If
        End If
        'This call is required by the Windows Form Designer.
        InitializeComponent()
    End Sub
    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
        If Disposing Then
            If Not components Is Nothing Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(Disposing)
    End Sub
    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer
    Public WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Public WithEvents Frame9 As System.Windows.Forms.GroupBox
    Public WithEvents Label7 As System.Windows.Forms.Label
    Public WithEvents Label6 As System.Windows.Forms.Label
    Public WithEvents Label4 As System.Windows.Forms.Label
    Public WithEvents Label3 As System.Windows.Forms.Label
    Public WithEvents Label2 As System.Windows.Forms.Label
    Public WithEvents _Label1_0 As System.Windows.Forms.Label
    Public WithEvents _Label1_1 As System.Windows.Forms.Label
    Public WithEvents _Label1_2 As System.Windows.Forms.Label
    Public WithEvents _Label1_3 As System.Windows.Forms.Label
    Public WithEvents _Label1_4 As System.Windows.Forms.Label
    Public WithEvents _Label1_5 As System.Windows.Forms.Label
    Public WithEvents _Label1_6 As System.Windows.Forms.Label
    Public WithEvents _Label1_7 As System.Windows.Forms.Label
    Public WithEvents _Label1_8 As System.Windows.Forms.Label
    Public WithEvents _Label1_9 As System.Windows.Forms.Label
End Class
