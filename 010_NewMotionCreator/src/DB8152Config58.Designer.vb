Partial Friend Class DB8152Config58
    Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "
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
    Public WithEvents Card_Label As System.Windows.Forms.Label
    Public WithEvents grp_emg_logic As System.Windows.Forms.GroupBox
    Public WithEvents grp_emg_logic_0 As System.Windows.Forms.RadioButton
    Public WithEvents grp_emg_logic_1 As System.Windows.Forms.RadioButton
    Public WithEvents grp_ell_logic As System.Windows.Forms.GroupBox
    Public WithEvents grp_ell_logic_0 As System.Windows.Forms.RadioButton
    Public WithEvents grp_ell_logic_1 As System.Windows.Forms.RadioButton
    Public WithEvents grp_org_logic As System.Windows.Forms.GroupBox
    Public WithEvents grp_org_logic_0 As System.Windows.Forms.RadioButton
    Public WithEvents grp_org_logic_1 As System.Windows.Forms.RadioButton
    Public WithEvents grp_alm_logic As System.Windows.Forms.GroupBox
    Public WithEvents grp_alm_logic_0 As System.Windows.Forms.RadioButton
    Public WithEvents grp_alm_logic_1 As System.Windows.Forms.RadioButton
    Public WithEvents grp_inp_logic As System.Windows.Forms.GroupBox
    Public WithEvents grp_inp_logic_0 As System.Windows.Forms.RadioButton
    Public WithEvents grp_inp_logic_1 As System.Windows.Forms.RadioButton
    Public WithEvents grp_ez_logic As System.Windows.Forms.GroupBox
    Public WithEvents grp_ez_logic_0 As System.Windows.Forms.RadioButton
    Public WithEvents grp_ez_logic_1 As System.Windows.Forms.RadioButton
    Public WithEvents grp_erc_logic As System.Windows.Forms.GroupBox
    Public WithEvents grp_erc_logic_0 As System.Windows.Forms.RadioButton
    Public WithEvents grp_erc_logic_1 As System.Windows.Forms.RadioButton
    Public WithEvents lab_Slave_outmode As System.Windows.Forms.Label
    Public WithEvents cmb_Slave_outmode As System.Windows.Forms.ComboBox
    Public WithEvents lab_Master_Iptmode As System.Windows.Forms.Label
    Public WithEvents cmb_Master_Iptmode As System.Windows.Forms.ComboBox
    Public WithEvents lab_Slave_Iptmode As System.Windows.Forms.Label
    Public WithEvents cmb_Slave_Iptmode As System.Windows.Forms.ComboBox
    Public WithEvents Save_Config As System.Windows.Forms.Button
    Public WithEvents Close_Renamed As System.Windows.Forms.Button
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.Card_Label = New System.Windows.Forms.Label
        Me.grp_emg_logic = New System.Windows.Forms.GroupBox
        Me.grp_emg_logic_0 = New System.Windows.Forms.RadioButton
        Me.grp_emg_logic_1 = New System.Windows.Forms.RadioButton
        Me.grp_ell_logic = New System.Windows.Forms.GroupBox
        Me.grp_ell_logic_0 = New System.Windows.Forms.RadioButton
        Me.grp_ell_logic_1 = New System.Windows.Forms.RadioButton
        Me.grp_org_logic = New System.Windows.Forms.GroupBox
        Me.grp_org_logic_0 = New System.Windows.Forms.RadioButton
        Me.grp_org_logic_1 = New System.Windows.Forms.RadioButton
        Me.grp_alm_logic = New System.Windows.Forms.GroupBox
        Me.grp_alm_logic_0 = New System.Windows.Forms.RadioButton
        Me.grp_alm_logic_1 = New System.Windows.Forms.RadioButton
        Me.grp_inp_logic = New System.Windows.Forms.GroupBox
        Me.grp_inp_logic_0 = New System.Windows.Forms.RadioButton
        Me.grp_inp_logic_1 = New System.Windows.Forms.RadioButton
        Me.grp_ez_logic = New System.Windows.Forms.GroupBox
        Me.grp_ez_logic_0 = New System.Windows.Forms.RadioButton
        Me.grp_ez_logic_1 = New System.Windows.Forms.RadioButton
        Me.grp_erc_logic = New System.Windows.Forms.GroupBox
        Me.grp_erc_logic_0 = New System.Windows.Forms.RadioButton
        Me.grp_erc_logic_1 = New System.Windows.Forms.RadioButton
        Me.lab_Slave_outmode = New System.Windows.Forms.Label
        Me.cmb_Slave_outmode = New System.Windows.Forms.ComboBox
        Me.lab_Master_Iptmode = New System.Windows.Forms.Label
        Me.cmb_Master_Iptmode = New System.Windows.Forms.ComboBox
        Me.lab_Slave_Iptmode = New System.Windows.Forms.Label
        Me.cmb_Slave_Iptmode = New System.Windows.Forms.ComboBox
        Me.Save_Config = New System.Windows.Forms.Button
        Me.Close_Renamed = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'Card_Label
        '
        Me.Card_Label.Location = New System.Drawing.Point(8, 8)
        Me.Card_Label.Name = "Card_Label"
        Me.Card_Label.Size = New System.Drawing.Size(300, 20)
        Me.Card_Label.TabIndex = 0
        '
        'grp_emg_logic
        '
        Me.grp_emg_logic.Location = New System.Drawing.Point(8, 36)
        Me.grp_emg_logic.Name = "grp_emg_logic"
        Me.grp_emg_logic.Size = New System.Drawing.Size(174, 48)
        Me.grp_emg_logic.TabIndex = 1
        Me.grp_emg_logic.Text = "EMG Logic"
        Me.grp_emg_logic.Controls.Add(Me.grp_emg_logic_0)
        Me.grp_emg_logic.Controls.Add(Me.grp_emg_logic_1)
        '
        'grp_emg_logic_0
        '
        Me.grp_emg_logic_0.Location = New System.Drawing.Point(8, 20)
        Me.grp_emg_logic_0.Name = "grp_emg_logic_0"
        Me.grp_emg_logic_0.Size = New System.Drawing.Size(80, 20)
        Me.grp_emg_logic_0.TabIndex = 2
        Me.grp_emg_logic_0.Text = "Active Low"
        '
        'grp_emg_logic_1
        '
        Me.grp_emg_logic_1.Location = New System.Drawing.Point(88, 20)
        Me.grp_emg_logic_1.Name = "grp_emg_logic_1"
        Me.grp_emg_logic_1.Size = New System.Drawing.Size(80, 20)
        Me.grp_emg_logic_1.TabIndex = 3
        Me.grp_emg_logic_1.Text = "Active High"
        '
        'grp_ell_logic
        '
        Me.grp_ell_logic.Location = New System.Drawing.Point(190, 36)
        Me.grp_ell_logic.Name = "grp_ell_logic"
        Me.grp_ell_logic.Size = New System.Drawing.Size(174, 48)
        Me.grp_ell_logic.TabIndex = 4
        Me.grp_ell_logic.Text = "ELL Logic"
        Me.grp_ell_logic.Controls.Add(Me.grp_ell_logic_0)
        Me.grp_ell_logic.Controls.Add(Me.grp_ell_logic_1)
        '
        'grp_ell_logic_0
        '
        Me.grp_ell_logic_0.Location = New System.Drawing.Point(8, 20)
        Me.grp_ell_logic_0.Name = "grp_ell_logic_0"
        Me.grp_ell_logic_0.Size = New System.Drawing.Size(80, 20)
        Me.grp_ell_logic_0.TabIndex = 5
        Me.grp_ell_logic_0.Text = "Active Low"
        '
        'grp_ell_logic_1
        '
        Me.grp_ell_logic_1.Location = New System.Drawing.Point(88, 20)
        Me.grp_ell_logic_1.Name = "grp_ell_logic_1"
        Me.grp_ell_logic_1.Size = New System.Drawing.Size(80, 20)
        Me.grp_ell_logic_1.TabIndex = 6
        Me.grp_ell_logic_1.Text = "Active High"
        '
        'grp_org_logic
        '
        Me.grp_org_logic.Location = New System.Drawing.Point(372, 36)
        Me.grp_org_logic.Name = "grp_org_logic"
        Me.grp_org_logic.Size = New System.Drawing.Size(174, 48)
        Me.grp_org_logic.TabIndex = 7
        Me.grp_org_logic.Text = "ORG Logic"
        Me.grp_org_logic.Controls.Add(Me.grp_org_logic_0)
        Me.grp_org_logic.Controls.Add(Me.grp_org_logic_1)
        '
        'grp_org_logic_0
        '
        Me.grp_org_logic_0.Location = New System.Drawing.Point(8, 20)
        Me.grp_org_logic_0.Name = "grp_org_logic_0"
        Me.grp_org_logic_0.Size = New System.Drawing.Size(80, 20)
        Me.grp_org_logic_0.TabIndex = 8
        Me.grp_org_logic_0.Text = "Active Low"
        '
        'grp_org_logic_1
        '
        Me.grp_org_logic_1.Location = New System.Drawing.Point(88, 20)
        Me.grp_org_logic_1.Name = "grp_org_logic_1"
        Me.grp_org_logic_1.Size = New System.Drawing.Size(80, 20)
        Me.grp_org_logic_1.TabIndex = 9
        Me.grp_org_logic_1.Text = "Active High"
        '
        'grp_alm_logic
        '
        Me.grp_alm_logic.Location = New System.Drawing.Point(8, 92)
        Me.grp_alm_logic.Name = "grp_alm_logic"
        Me.grp_alm_logic.Size = New System.Drawing.Size(174, 48)
        Me.grp_alm_logic.TabIndex = 10
        Me.grp_alm_logic.Text = "ALM Logic"
        Me.grp_alm_logic.Controls.Add(Me.grp_alm_logic_0)
        Me.grp_alm_logic.Controls.Add(Me.grp_alm_logic_1)
        '
        'grp_alm_logic_0
        '
        Me.grp_alm_logic_0.Location = New System.Drawing.Point(8, 20)
        Me.grp_alm_logic_0.Name = "grp_alm_logic_0"
        Me.grp_alm_logic_0.Size = New System.Drawing.Size(80, 20)
        Me.grp_alm_logic_0.TabIndex = 11
        Me.grp_alm_logic_0.Text = "Active Low"
        '
        'grp_alm_logic_1
        '
        Me.grp_alm_logic_1.Location = New System.Drawing.Point(88, 20)
        Me.grp_alm_logic_1.Name = "grp_alm_logic_1"
        Me.grp_alm_logic_1.Size = New System.Drawing.Size(80, 20)
        Me.grp_alm_logic_1.TabIndex = 12
        Me.grp_alm_logic_1.Text = "Active High"
        '
        'grp_inp_logic
        '
        Me.grp_inp_logic.Location = New System.Drawing.Point(190, 92)
        Me.grp_inp_logic.Name = "grp_inp_logic"
        Me.grp_inp_logic.Size = New System.Drawing.Size(174, 48)
        Me.grp_inp_logic.TabIndex = 13
        Me.grp_inp_logic.Text = "INP Logic"
        Me.grp_inp_logic.Controls.Add(Me.grp_inp_logic_0)
        Me.grp_inp_logic.Controls.Add(Me.grp_inp_logic_1)
        '
        'grp_inp_logic_0
        '
        Me.grp_inp_logic_0.Location = New System.Drawing.Point(8, 20)
        Me.grp_inp_logic_0.Name = "grp_inp_logic_0"
        Me.grp_inp_logic_0.Size = New System.Drawing.Size(80, 20)
        Me.grp_inp_logic_0.TabIndex = 14
        Me.grp_inp_logic_0.Text = "Active Low"
        '
        'grp_inp_logic_1
        '
        Me.grp_inp_logic_1.Location = New System.Drawing.Point(88, 20)
        Me.grp_inp_logic_1.Name = "grp_inp_logic_1"
        Me.grp_inp_logic_1.Size = New System.Drawing.Size(80, 20)
        Me.grp_inp_logic_1.TabIndex = 15
        Me.grp_inp_logic_1.Text = "Active High"
        '
        'grp_ez_logic
        '
        Me.grp_ez_logic.Location = New System.Drawing.Point(372, 92)
        Me.grp_ez_logic.Name = "grp_ez_logic"
        Me.grp_ez_logic.Size = New System.Drawing.Size(174, 48)
        Me.grp_ez_logic.TabIndex = 16
        Me.grp_ez_logic.Text = "EZ Logic"
        Me.grp_ez_logic.Controls.Add(Me.grp_ez_logic_0)
        Me.grp_ez_logic.Controls.Add(Me.grp_ez_logic_1)
        '
        'grp_ez_logic_0
        '
        Me.grp_ez_logic_0.Location = New System.Drawing.Point(8, 20)
        Me.grp_ez_logic_0.Name = "grp_ez_logic_0"
        Me.grp_ez_logic_0.Size = New System.Drawing.Size(80, 20)
        Me.grp_ez_logic_0.TabIndex = 17
        Me.grp_ez_logic_0.Text = "Active Low"
        '
        'grp_ez_logic_1
        '
        Me.grp_ez_logic_1.Location = New System.Drawing.Point(88, 20)
        Me.grp_ez_logic_1.Name = "grp_ez_logic_1"
        Me.grp_ez_logic_1.Size = New System.Drawing.Size(80, 20)
        Me.grp_ez_logic_1.TabIndex = 18
        Me.grp_ez_logic_1.Text = "Active High"
        '
        'grp_erc_logic
        '
        Me.grp_erc_logic.Location = New System.Drawing.Point(8, 148)
        Me.grp_erc_logic.Name = "grp_erc_logic"
        Me.grp_erc_logic.Size = New System.Drawing.Size(174, 48)
        Me.grp_erc_logic.TabIndex = 19
        Me.grp_erc_logic.Text = "ERC Logic"
        Me.grp_erc_logic.Controls.Add(Me.grp_erc_logic_0)
        Me.grp_erc_logic.Controls.Add(Me.grp_erc_logic_1)
        '
        'grp_erc_logic_0
        '
        Me.grp_erc_logic_0.Location = New System.Drawing.Point(8, 20)
        Me.grp_erc_logic_0.Name = "grp_erc_logic_0"
        Me.grp_erc_logic_0.Size = New System.Drawing.Size(80, 20)
        Me.grp_erc_logic_0.TabIndex = 20
        Me.grp_erc_logic_0.Text = "Active Low"
        '
        'grp_erc_logic_1
        '
        Me.grp_erc_logic_1.Location = New System.Drawing.Point(88, 20)
        Me.grp_erc_logic_1.Name = "grp_erc_logic_1"
        Me.grp_erc_logic_1.Size = New System.Drawing.Size(80, 20)
        Me.grp_erc_logic_1.TabIndex = 21
        Me.grp_erc_logic_1.Text = "Active High"
        '
        'lab_Slave_outmode
        '
        Me.lab_Slave_outmode.Location = New System.Drawing.Point(8, 215)
        Me.lab_Slave_outmode.Name = "lab_Slave_outmode"
        Me.lab_Slave_outmode.Size = New System.Drawing.Size(160, 20)
        Me.lab_Slave_outmode.TabIndex = 22
        Me.lab_Slave_outmode.Text = "Slave pulse output mode"
        '
        'cmb_Slave_outmode
        '
        Me.cmb_Slave_outmode.Location = New System.Drawing.Point(172, 212)
        Me.cmb_Slave_outmode.Name = "cmb_Slave_outmode"
        Me.cmb_Slave_outmode.Size = New System.Drawing.Size(364, 20)
        Me.cmb_Slave_outmode.TabIndex = 23
        Me.cmb_Slave_outmode.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_Slave_outmode.Items.AddRange(New Object() {"OUT/DIR -- OUT is falling edge, DIR+ is high level", "OUT/DIR -- OUT is rising edge, DIR+ is high level", "OUT/DIR -- OUT is falling edge, DIR+ is low level", "OUT/DIR -- OUT is rising edge, DIR+ is low level", "CW/CCW Falling edge", "CW/CCW Rising edge", "A/B Phase Leading", "A/B Phase Lagging"})
        '
        'lab_Master_Iptmode
        '
        Me.lab_Master_Iptmode.Location = New System.Drawing.Point(8, 247)
        Me.lab_Master_Iptmode.Name = "lab_Master_Iptmode"
        Me.lab_Master_Iptmode.Size = New System.Drawing.Size(160, 20)
        Me.lab_Master_Iptmode.TabIndex = 24
        Me.lab_Master_Iptmode.Text = "Master pulse input mode"
        '
        'cmb_Master_Iptmode
        '
        Me.cmb_Master_Iptmode.Location = New System.Drawing.Point(172, 244)
        Me.cmb_Master_Iptmode.Name = "cmb_Master_Iptmode"
        Me.cmb_Master_Iptmode.Size = New System.Drawing.Size(364, 20)
        Me.cmb_Master_Iptmode.TabIndex = 25
        Me.cmb_Master_Iptmode.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_Master_Iptmode.Items.AddRange(New Object() {"1X A/B Phase", "2X A/B Phase", "4X A/B Phase", "CW / CCW"})
        '
        'lab_Slave_Iptmode
        '
        Me.lab_Slave_Iptmode.Location = New System.Drawing.Point(8, 279)
        Me.lab_Slave_Iptmode.Name = "lab_Slave_Iptmode"
        Me.lab_Slave_Iptmode.Size = New System.Drawing.Size(160, 20)
        Me.lab_Slave_Iptmode.TabIndex = 26
        Me.lab_Slave_Iptmode.Text = "Slave pulse input mode"
        '
        'cmb_Slave_Iptmode
        '
        Me.cmb_Slave_Iptmode.Location = New System.Drawing.Point(172, 276)
        Me.cmb_Slave_Iptmode.Name = "cmb_Slave_Iptmode"
        Me.cmb_Slave_Iptmode.Size = New System.Drawing.Size(364, 20)
        Me.cmb_Slave_Iptmode.TabIndex = 27
        Me.cmb_Slave_Iptmode.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_Slave_Iptmode.Items.AddRange(New Object() {"1X A/B Phase", "2X A/B Phase", "4X A/B Phase", "CW / CCW"})
        '
        'Save_Config
        '
        Me.Save_Config.BackColor = System.Drawing.SystemColors.Control
        Me.Save_Config.Cursor = System.Windows.Forms.Cursors.Default
        Me.Save_Config.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Save_Config.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Save_Config.Location = New System.Drawing.Point(300, 316)
        Me.Save_Config.Name = "Save_Config"
        Me.Save_Config.Size = New System.Drawing.Size(115, 39)
        Me.Save_Config.TabIndex = 28
        Me.Save_Config.Text = "Save Config"
        '
        'Close_Renamed
        '
        Me.Close_Renamed.BackColor = System.Drawing.SystemColors.Control
        Me.Close_Renamed.Cursor = System.Windows.Forms.Cursors.Default
        Me.Close_Renamed.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Close_Renamed.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Close_Renamed.Location = New System.Drawing.Point(421, 316)
        Me.Close_Renamed.Name = "Close_Renamed"
        Me.Close_Renamed.Size = New System.Drawing.Size(115, 39)
        Me.Close_Renamed.TabIndex = 29
        Me.Close_Renamed.Text = "Close"
        '
        'DB8152Config58
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 12)
        Me.ClientSize = New System.Drawing.Size(548, 366)
        Me.Controls.Add(Me.grp_emg_logic)
        Me.Controls.Add(Me.grp_ell_logic)
        Me.Controls.Add(Me.grp_org_logic)
        Me.Controls.Add(Me.grp_alm_logic)
        Me.Controls.Add(Me.grp_inp_logic)
        Me.Controls.Add(Me.grp_ez_logic)
        Me.Controls.Add(Me.grp_erc_logic)
        Me.Controls.Add(Me.lab_Slave_outmode)
        Me.Controls.Add(Me.cmb_Slave_outmode)
        Me.Controls.Add(Me.lab_Master_Iptmode)
        Me.Controls.Add(Me.cmb_Master_Iptmode)
        Me.Controls.Add(Me.lab_Slave_Iptmode)
        Me.Controls.Add(Me.cmb_Slave_Iptmode)
        Me.Controls.Add(Me.Save_Config)
        Me.Controls.Add(Me.Close_Renamed)
        Me.Controls.Add(Me.Card_Label)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "DB8152Config58"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "8158 DB8152 Configuration"
        Me.ResumeLayout(False)
    End Sub
#End Region
End Class
