Partial Class DB8152EcamTab58
    Inherits System.Windows.Forms.Form
#Region "Windows フォーム デザイナで生成されたコード "
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(DB8152EcamTab58))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.Close_Renamed = New System.Windows.Forms.Button
        Me.Set_Master_axis = New System.Windows.Forms.TextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.DXYGraph1 = New AxDBGRAPHLib.AxDXYGraph
        Me.Label1 = New System.Windows.Forms.Label
        Me.Set_Slave_axis = New System.Windows.Forms.TextBox
        Me.Button1 = New System.Windows.Forms.Button
        Me.Button2 = New System.Windows.Forms.Button
        Me.Label2 = New System.Windows.Forms.Label
        Me.Sets_Count = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.Ecam_Table_Slave1 = New System.Windows.Forms.TextBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.Ecam_Table_Master1 = New System.Windows.Forms.TextBox
        Me.Ecam_Table_no1 = New System.Windows.Forms.TextBox
        Me.Ecam_Table_no2 = New System.Windows.Forms.TextBox
        Me.Ecam_Table_Slave2 = New System.Windows.Forms.TextBox
        Me.Ecam_Table_Master2 = New System.Windows.Forms.TextBox
        Me.Ecam_Table_no3 = New System.Windows.Forms.TextBox
        Me.Ecam_Table_Slave3 = New System.Windows.Forms.TextBox
        Me.Ecam_Table_Master3 = New System.Windows.Forms.TextBox
        Me.Ecam_Table_no4 = New System.Windows.Forms.TextBox
        Me.Ecam_Table_Slave4 = New System.Windows.Forms.TextBox
        Me.Ecam_Table_Master4 = New System.Windows.Forms.TextBox
        Me.Ecam_Table_no5 = New System.Windows.Forms.TextBox
        Me.Ecam_Table_Slave5 = New System.Windows.Forms.TextBox
        Me.Ecam_Table_Master5 = New System.Windows.Forms.TextBox
        Me.Ecam_Table_no6 = New System.Windows.Forms.TextBox
        Me.Ecam_Table_Slave6 = New System.Windows.Forms.TextBox
        Me.Ecam_Table_Master6 = New System.Windows.Forms.TextBox
        Me.Ecam_Table_no28 = New System.Windows.Forms.TextBox
        Me.Ecam_Table_Slave28 = New System.Windows.Forms.TextBox
        Me.Ecam_Table_Master28 = New System.Windows.Forms.TextBox
        Me.Ecam_Table_no27 = New System.Windows.Forms.TextBox
        Me.Ecam_Table_Slave27 = New System.Windows.Forms.TextBox
        Me.Ecam_Table_Master27 = New System.Windows.Forms.TextBox
        Me.Ecam_Table_no26 = New System.Windows.Forms.TextBox
        Me.Ecam_Table_Slave26 = New System.Windows.Forms.TextBox
        Me.Ecam_Table_Master26 = New System.Windows.Forms.TextBox
        Me.Ecam_Table_no25 = New System.Windows.Forms.TextBox
        Me.Ecam_Table_Slave25 = New System.Windows.Forms.TextBox
        Me.Ecam_Table_Master25 = New System.Windows.Forms.TextBox
        Me.Ecam_Table_no24 = New System.Windows.Forms.TextBox
        Me.Ecam_Table_Slave24 = New System.Windows.Forms.TextBox
        Me.Ecam_Table_Master24 = New System.Windows.Forms.TextBox
        Me.Ecam_Table_no23 = New System.Windows.Forms.TextBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.Ecam_Table_Slave23 = New System.Windows.Forms.TextBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.Ecam_Table_Master23 = New System.Windows.Forms.TextBox
        Me.Ecam_Table_no50 = New System.Windows.Forms.TextBox
        Me.Ecam_Table_Slave50 = New System.Windows.Forms.TextBox
        Me.Ecam_Table_Master50 = New System.Windows.Forms.TextBox
        Me.Ecam_Table_no49 = New System.Windows.Forms.TextBox
        Me.Ecam_Table_Slave49 = New System.Windows.Forms.TextBox
        Me.Ecam_Table_Master49 = New System.Windows.Forms.TextBox
        Me.Ecam_Table_no48 = New System.Windows.Forms.TextBox
        Me.Ecam_Table_Slave48 = New System.Windows.Forms.TextBox
        Me.Ecam_Table_Master48 = New System.Windows.Forms.TextBox
        Me.Ecam_Table_no47 = New System.Windows.Forms.TextBox
        Me.Ecam_Table_Slave47 = New System.Windows.Forms.TextBox
        Me.Ecam_Table_Master47 = New System.Windows.Forms.TextBox
        Me.Ecam_Table_no46 = New System.Windows.Forms.TextBox
        Me.Ecam_Table_Slave46 = New System.Windows.Forms.TextBox
        Me.Ecam_Table_Master46 = New System.Windows.Forms.TextBox
        Me.Ecam_Table_no45 = New System.Windows.Forms.TextBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.Ecam_Table_Slave45 = New System.Windows.Forms.TextBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.Ecam_Table_Master45 = New System.Windows.Forms.TextBox
        Me.Ecam_Table_no72 = New System.Windows.Forms.TextBox
        Me.Ecam_Table_Slave72 = New System.Windows.Forms.TextBox
        Me.Ecam_Table_Master72 = New System.Windows.Forms.TextBox
        Me.Ecam_Table_no71 = New System.Windows.Forms.TextBox
        Me.Ecam_Table_Slave71 = New System.Windows.Forms.TextBox
        Me.Ecam_Table_Master71 = New System.Windows.Forms.TextBox
        Me.Ecam_Table_no70 = New System.Windows.Forms.TextBox
        Me.Ecam_Table_Slave70 = New System.Windows.Forms.TextBox
        Me.Ecam_Table_Master70 = New System.Windows.Forms.TextBox
        Me.Ecam_Table_no69 = New System.Windows.Forms.TextBox
        Me.Ecam_Table_Slave69 = New System.Windows.Forms.TextBox
        Me.Ecam_Table_Master69 = New System.Windows.Forms.TextBox
        Me.Ecam_Table_no68 = New System.Windows.Forms.TextBox
        Me.Ecam_Table_Slave68 = New System.Windows.Forms.TextBox
        Me.Ecam_Table_Master68 = New System.Windows.Forms.TextBox
        Me.Ecam_Table_no67 = New System.Windows.Forms.TextBox
        Me.Label10 = New System.Windows.Forms.Label
        Me.Ecam_Table_Slave67 = New System.Windows.Forms.TextBox
        Me.Label11 = New System.Windows.Forms.Label
        Me.Ecam_Table_Master67 = New System.Windows.Forms.TextBox
        Me.Ecam_Table_no94 = New System.Windows.Forms.TextBox
        Me.Ecam_Table_Slave94 = New System.Windows.Forms.TextBox
        Me.Ecam_Table_Master94 = New System.Windows.Forms.TextBox
        Me.Ecam_Table_no93 = New System.Windows.Forms.TextBox
        Me.Ecam_Table_Slave93 = New System.Windows.Forms.TextBox
        Me.Ecam_Table_Master93 = New System.Windows.Forms.TextBox
        Me.Ecam_Table_no92 = New System.Windows.Forms.TextBox
        Me.Ecam_Table_Slave92 = New System.Windows.Forms.TextBox
        Me.Ecam_Table_Master92 = New System.Windows.Forms.TextBox
        Me.Ecam_Table_no91 = New System.Windows.Forms.TextBox
        Me.Ecam_Table_Slave91 = New System.Windows.Forms.TextBox
        Me.Ecam_Table_Master91 = New System.Windows.Forms.TextBox
        Me.Ecam_Table_no90 = New System.Windows.Forms.TextBox
        Me.Ecam_Table_Slave90 = New System.Windows.Forms.TextBox
        Me.Ecam_Table_Master90 = New System.Windows.Forms.TextBox
        Me.Ecam_Table_no89 = New System.Windows.Forms.TextBox
        Me.Label12 = New System.Windows.Forms.Label
        Me.Ecam_Table_Slave89 = New System.Windows.Forms.TextBox
        Me.Label13 = New System.Windows.Forms.Label
        Me.Ecam_Table_Master89 = New System.Windows.Forms.TextBox
        Me.Ecam_Table_no116 = New System.Windows.Forms.TextBox
        Me.Ecam_Table_Slave116 = New System.Windows.Forms.TextBox
        Me.Ecam_Table_Master116 = New System.Windows.Forms.TextBox
        Me.Ecam_Table_no115 = New System.Windows.Forms.TextBox
        Me.Ecam_Table_Slave115 = New System.Windows.Forms.TextBox
        Me.Ecam_Table_Master115 = New System.Windows.Forms.TextBox
        Me.Ecam_Table_no114 = New System.Windows.Forms.TextBox
        Me.Ecam_Table_Slave114 = New System.Windows.Forms.TextBox
        Me.Ecam_Table_Master114 = New System.Windows.Forms.TextBox
        Me.Ecam_Table_no113 = New System.Windows.Forms.TextBox
        Me.Ecam_Table_Slave113 = New System.Windows.Forms.TextBox
        Me.Ecam_Table_Master113 = New System.Windows.Forms.TextBox
        Me.Ecam_Table_no112 = New System.Windows.Forms.TextBox
        Me.Ecam_Table_Slave112 = New System.Windows.Forms.TextBox
        Me.Ecam_Table_Master112 = New System.Windows.Forms.TextBox
        Me.Ecam_Table_no111 = New System.Windows.Forms.TextBox
        Me.Label14 = New System.Windows.Forms.Label
        Me.Ecam_Table_Slave111 = New System.Windows.Forms.TextBox
        Me.Label15 = New System.Windows.Forms.Label
        Me.Ecam_Table_Master111 = New System.Windows.Forms.TextBox
        Me.Ecam_Table_no122 = New System.Windows.Forms.TextBox
        Me.Ecam_Table_Slave122 = New System.Windows.Forms.TextBox
        Me.Ecam_Table_Master122 = New System.Windows.Forms.TextBox
        Me.Ecam_Table_no121 = New System.Windows.Forms.TextBox
        Me.Ecam_Table_Slave121 = New System.Windows.Forms.TextBox
        Me.Ecam_Table_Master121 = New System.Windows.Forms.TextBox
        Me.Ecam_Table_no120 = New System.Windows.Forms.TextBox
        Me.Ecam_Table_Slave120 = New System.Windows.Forms.TextBox
        Me.Ecam_Table_Master120 = New System.Windows.Forms.TextBox
        Me.Ecam_Table_no119 = New System.Windows.Forms.TextBox
        Me.Ecam_Table_Slave119 = New System.Windows.Forms.TextBox
        Me.Ecam_Table_Master119 = New System.Windows.Forms.TextBox
        Me.Ecam_Table_no118 = New System.Windows.Forms.TextBox
        Me.Ecam_Table_Slave118 = New System.Windows.Forms.TextBox
        Me.Ecam_Table_Master118 = New System.Windows.Forms.TextBox
        Me.Ecam_Table_no117 = New System.Windows.Forms.TextBox
        Me.Ecam_Table_Slave117 = New System.Windows.Forms.TextBox
        Me.Ecam_Table_Master117 = New System.Windows.Forms.TextBox
        Me.Ecam_Table_no100 = New System.Windows.Forms.TextBox
        Me.Ecam_Table_Slave100 = New System.Windows.Forms.TextBox
        Me.Ecam_Table_Master100 = New System.Windows.Forms.TextBox
        Me.Ecam_Table_no99 = New System.Windows.Forms.TextBox
        Me.Ecam_Table_Slave99 = New System.Windows.Forms.TextBox
        Me.Ecam_Table_Master99 = New System.Windows.Forms.TextBox
        Me.Ecam_Table_no98 = New System.Windows.Forms.TextBox
        Me.Ecam_Table_Slave98 = New System.Windows.Forms.TextBox
        Me.Ecam_Table_Master98 = New System.Windows.Forms.TextBox
        Me.Ecam_Table_no97 = New System.Windows.Forms.TextBox
        Me.Ecam_Table_Slave97 = New System.Windows.Forms.TextBox
        Me.Ecam_Table_Master97 = New System.Windows.Forms.TextBox
        Me.Ecam_Table_no96 = New System.Windows.Forms.TextBox
        Me.Ecam_Table_Slave96 = New System.Windows.Forms.TextBox
        Me.Ecam_Table_Master96 = New System.Windows.Forms.TextBox
        Me.Ecam_Table_no95 = New System.Windows.Forms.TextBox
        Me.Ecam_Table_Slave95 = New System.Windows.Forms.TextBox
        Me.Ecam_Table_Master95 = New System.Windows.Forms.TextBox
        Me.Ecam_Table_no78 = New System.Windows.Forms.TextBox
        Me.Ecam_Table_Slave78 = New System.Windows.Forms.TextBox
        Me.Ecam_Table_Master78 = New System.Windows.Forms.TextBox
        Me.Ecam_Table_no77 = New System.Windows.Forms.TextBox
        Me.Ecam_Table_Slave77 = New System.Windows.Forms.TextBox
        Me.Ecam_Table_Master77 = New System.Windows.Forms.TextBox
        Me.Ecam_Table_no76 = New System.Windows.Forms.TextBox
        Me.Ecam_Table_Slave76 = New System.Windows.Forms.TextBox
        Me.Ecam_Table_Master76 = New System.Windows.Forms.TextBox
        Me.Ecam_Table_no75 = New System.Windows.Forms.TextBox
        Me.Ecam_Table_Slave75 = New System.Windows.Forms.TextBox
        Me.Ecam_Table_Master75 = New System.Windows.Forms.TextBox
        Me.Ecam_Table_no74 = New System.Windows.Forms.TextBox
        Me.Ecam_Table_Slave74 = New System.Windows.Forms.TextBox
        Me.Ecam_Table_Master74 = New System.Windows.Forms.TextBox
        Me.Ecam_Table_no73 = New System.Windows.Forms.TextBox
        Me.Ecam_Table_Slave73 = New System.Windows.Forms.TextBox
        Me.Ecam_Table_Master73 = New System.Windows.Forms.TextBox
        Me.Ecam_Table_no56 = New System.Windows.Forms.TextBox
        Me.Ecam_Table_Slave56 = New System.Windows.Forms.TextBox
        Me.Ecam_Table_Master56 = New System.Windows.Forms.TextBox
        Me.Ecam_Table_no55 = New System.Windows.Forms.TextBox
        Me.Ecam_Table_Slave55 = New System.Windows.Forms.TextBox
        Me.Ecam_Table_Master55 = New System.Windows.Forms.TextBox
        Me.Ecam_Table_no54 = New System.Windows.Forms.TextBox
        Me.Ecam_Table_Slave54 = New System.Windows.Forms.TextBox
        Me.Ecam_Table_Master54 = New System.Windows.Forms.TextBox
        Me.Ecam_Table_no53 = New System.Windows.Forms.TextBox
        Me.Ecam_Table_Slave53 = New System.Windows.Forms.TextBox
        Me.Ecam_Table_Master53 = New System.Windows.Forms.TextBox
        Me.Ecam_Table_no52 = New System.Windows.Forms.TextBox
        Me.Ecam_Table_Slave52 = New System.Windows.Forms.TextBox
        Me.Ecam_Table_Master52 = New System.Windows.Forms.TextBox
        Me.Ecam_Table_no51 = New System.Windows.Forms.TextBox
        Me.Ecam_Table_Slave51 = New System.Windows.Forms.TextBox
        Me.Ecam_Table_Master51 = New System.Windows.Forms.TextBox
        Me.Ecam_Table_no34 = New System.Windows.Forms.TextBox
        Me.Ecam_Table_Slave34 = New System.Windows.Forms.TextBox
        Me.Ecam_Table_Master34 = New System.Windows.Forms.TextBox
        Me.Ecam_Table_no33 = New System.Windows.Forms.TextBox
        Me.Ecam_Table_Slave33 = New System.Windows.Forms.TextBox
        Me.Ecam_Table_Master33 = New System.Windows.Forms.TextBox
        Me.Ecam_Table_no32 = New System.Windows.Forms.TextBox
        Me.Ecam_Table_Slave32 = New System.Windows.Forms.TextBox
        Me.Ecam_Table_Master32 = New System.Windows.Forms.TextBox
        Me.Ecam_Table_no31 = New System.Windows.Forms.TextBox
        Me.Ecam_Table_Slave31 = New System.Windows.Forms.TextBox
        Me.Ecam_Table_Master31 = New System.Windows.Forms.TextBox
        Me.Ecam_Table_no30 = New System.Windows.Forms.TextBox
        Me.Ecam_Table_Slave30 = New System.Windows.Forms.TextBox
        Me.Ecam_Table_Master30 = New System.Windows.Forms.TextBox
        Me.Ecam_Table_no29 = New System.Windows.Forms.TextBox
        Me.Ecam_Table_Slave29 = New System.Windows.Forms.TextBox
        Me.Ecam_Table_Master29 = New System.Windows.Forms.TextBox
        Me.Ecam_Table_no12 = New System.Windows.Forms.TextBox
        Me.Ecam_Table_Slave12 = New System.Windows.Forms.TextBox
        Me.Ecam_Table_Master12 = New System.Windows.Forms.TextBox
        Me.Ecam_Table_no11 = New System.Windows.Forms.TextBox
        Me.Ecam_Table_Slave11 = New System.Windows.Forms.TextBox
        Me.Ecam_Table_Master11 = New System.Windows.Forms.TextBox
        Me.Ecam_Table_no10 = New System.Windows.Forms.TextBox
        Me.Ecam_Table_Slave10 = New System.Windows.Forms.TextBox
        Me.Ecam_Table_Master10 = New System.Windows.Forms.TextBox
        Me.Ecam_Table_no9 = New System.Windows.Forms.TextBox
        Me.Ecam_Table_Slave9 = New System.Windows.Forms.TextBox
        Me.Ecam_Table_Master9 = New System.Windows.Forms.TextBox
        Me.Ecam_Table_no8 = New System.Windows.Forms.TextBox
        Me.Ecam_Table_Slave8 = New System.Windows.Forms.TextBox
        Me.Ecam_Table_Master8 = New System.Windows.Forms.TextBox
        Me.Ecam_Table_no7 = New System.Windows.Forms.TextBox
        Me.Ecam_Table_Slave7 = New System.Windows.Forms.TextBox
        Me.Ecam_Table_Master7 = New System.Windows.Forms.TextBox
        Me.Ecam_Table_no128 = New System.Windows.Forms.TextBox
        Me.Ecam_Table_Slave128 = New System.Windows.Forms.TextBox
        Me.Ecam_Table_Master128 = New System.Windows.Forms.TextBox
        Me.Ecam_Table_no127 = New System.Windows.Forms.TextBox
        Me.Ecam_Table_Slave127 = New System.Windows.Forms.TextBox
        Me.Ecam_Table_Master127 = New System.Windows.Forms.TextBox
        Me.Ecam_Table_no110 = New System.Windows.Forms.TextBox
        Me.Ecam_Table_Slave110 = New System.Windows.Forms.TextBox
        Me.Ecam_Table_Master110 = New System.Windows.Forms.TextBox
        Me.Ecam_Table_no109 = New System.Windows.Forms.TextBox
        Me.Ecam_Table_Slave109 = New System.Windows.Forms.TextBox
        Me.Ecam_Table_Master109 = New System.Windows.Forms.TextBox
        Me.Ecam_Table_no108 = New System.Windows.Forms.TextBox
        Me.Ecam_Table_Slave108 = New System.Windows.Forms.TextBox
        Me.Ecam_Table_Master108 = New System.Windows.Forms.TextBox
        Me.Ecam_Table_no107 = New System.Windows.Forms.TextBox
        Me.Ecam_Table_Slave107 = New System.Windows.Forms.TextBox
        Me.Ecam_Table_Master107 = New System.Windows.Forms.TextBox
        Me.Ecam_Table_no106 = New System.Windows.Forms.TextBox
        Me.Ecam_Table_Slave106 = New System.Windows.Forms.TextBox
        Me.Ecam_Table_Master106 = New System.Windows.Forms.TextBox
        Me.Ecam_Table_no105 = New System.Windows.Forms.TextBox
        Me.Ecam_Table_Slave105 = New System.Windows.Forms.TextBox
        Me.Ecam_Table_Master105 = New System.Windows.Forms.TextBox
        Me.Ecam_Table_no88 = New System.Windows.Forms.TextBox
        Me.Ecam_Table_Slave88 = New System.Windows.Forms.TextBox
        Me.Ecam_Table_Master88 = New System.Windows.Forms.TextBox
        Me.Ecam_Table_no87 = New System.Windows.Forms.TextBox
        Me.Ecam_Table_Slave87 = New System.Windows.Forms.TextBox
        Me.Ecam_Table_Master87 = New System.Windows.Forms.TextBox
        Me.Ecam_Table_no86 = New System.Windows.Forms.TextBox
        Me.Ecam_Table_Slave86 = New System.Windows.Forms.TextBox
        Me.Ecam_Table_Master86 = New System.Windows.Forms.TextBox
        Me.Ecam_Table_no85 = New System.Windows.Forms.TextBox
        Me.Ecam_Table_Slave85 = New System.Windows.Forms.TextBox
        Me.Ecam_Table_Master85 = New System.Windows.Forms.TextBox
        Me.Ecam_Table_no84 = New System.Windows.Forms.TextBox
        Me.Ecam_Table_Slave84 = New System.Windows.Forms.TextBox
        Me.Ecam_Table_Master84 = New System.Windows.Forms.TextBox
        Me.Ecam_Table_no83 = New System.Windows.Forms.TextBox
        Me.Ecam_Table_Slave83 = New System.Windows.Forms.TextBox
        Me.Ecam_Table_Master83 = New System.Windows.Forms.TextBox
        Me.Ecam_Table_no66 = New System.Windows.Forms.TextBox
        Me.Ecam_Table_Slave66 = New System.Windows.Forms.TextBox
        Me.Ecam_Table_Master66 = New System.Windows.Forms.TextBox
        Me.Ecam_Table_no65 = New System.Windows.Forms.TextBox
        Me.Ecam_Table_Slave65 = New System.Windows.Forms.TextBox
        Me.Ecam_Table_Master65 = New System.Windows.Forms.TextBox
        Me.Ecam_Table_no64 = New System.Windows.Forms.TextBox
        Me.Ecam_Table_Slave64 = New System.Windows.Forms.TextBox
        Me.Ecam_Table_Master64 = New System.Windows.Forms.TextBox
        Me.Ecam_Table_no63 = New System.Windows.Forms.TextBox
        Me.Ecam_Table_Slave63 = New System.Windows.Forms.TextBox
        Me.Ecam_Table_Master63 = New System.Windows.Forms.TextBox
        Me.Ecam_Table_no62 = New System.Windows.Forms.TextBox
        Me.Ecam_Table_Slave62 = New System.Windows.Forms.TextBox
        Me.Ecam_Table_Master62 = New System.Windows.Forms.TextBox
        Me.Ecam_Table_no61 = New System.Windows.Forms.TextBox
        Me.Ecam_Table_Slave61 = New System.Windows.Forms.TextBox
        Me.Ecam_Table_Master61 = New System.Windows.Forms.TextBox
        Me.Ecam_Table_no44 = New System.Windows.Forms.TextBox
        Me.Ecam_Table_Slave44 = New System.Windows.Forms.TextBox
        Me.Ecam_Table_Master44 = New System.Windows.Forms.TextBox
        Me.Ecam_Table_no43 = New System.Windows.Forms.TextBox
        Me.Ecam_Table_Slave43 = New System.Windows.Forms.TextBox
        Me.Ecam_Table_Master43 = New System.Windows.Forms.TextBox
        Me.Ecam_Table_no42 = New System.Windows.Forms.TextBox
        Me.Ecam_Table_Slave42 = New System.Windows.Forms.TextBox
        Me.Ecam_Table_Master42 = New System.Windows.Forms.TextBox
        Me.Ecam_Table_no41 = New System.Windows.Forms.TextBox
        Me.Ecam_Table_Slave41 = New System.Windows.Forms.TextBox
        Me.Ecam_Table_Master41 = New System.Windows.Forms.TextBox
        Me.Ecam_Table_no40 = New System.Windows.Forms.TextBox
        Me.Ecam_Table_Slave40 = New System.Windows.Forms.TextBox
        Me.Ecam_Table_Master40 = New System.Windows.Forms.TextBox
        Me.Ecam_Table_no39 = New System.Windows.Forms.TextBox
        Me.Ecam_Table_Slave39 = New System.Windows.Forms.TextBox
        Me.Ecam_Table_Master39 = New System.Windows.Forms.TextBox
        Me.Ecam_Table_no22 = New System.Windows.Forms.TextBox
        Me.Ecam_Table_Slave22 = New System.Windows.Forms.TextBox
        Me.Ecam_Table_Master22 = New System.Windows.Forms.TextBox
        Me.Ecam_Table_no21 = New System.Windows.Forms.TextBox
        Me.Ecam_Table_Slave21 = New System.Windows.Forms.TextBox
        Me.Ecam_Table_Master21 = New System.Windows.Forms.TextBox
        Me.Ecam_Table_no20 = New System.Windows.Forms.TextBox
        Me.Ecam_Table_Slave20 = New System.Windows.Forms.TextBox
        Me.Ecam_Table_Master20 = New System.Windows.Forms.TextBox
        Me.Ecam_Table_no19 = New System.Windows.Forms.TextBox
        Me.Ecam_Table_Slave19 = New System.Windows.Forms.TextBox
        Me.Ecam_Table_Master19 = New System.Windows.Forms.TextBox
        Me.Ecam_Table_no18 = New System.Windows.Forms.TextBox
        Me.Ecam_Table_Slave18 = New System.Windows.Forms.TextBox
        Me.Ecam_Table_Master18 = New System.Windows.Forms.TextBox
        Me.Ecam_Table_no17 = New System.Windows.Forms.TextBox
        Me.Ecam_Table_Slave17 = New System.Windows.Forms.TextBox
        Me.Ecam_Table_Master17 = New System.Windows.Forms.TextBox
        Me.Ecam_Table_no126 = New System.Windows.Forms.TextBox
        Me.Ecam_Table_Slave126 = New System.Windows.Forms.TextBox
        Me.Ecam_Table_Master126 = New System.Windows.Forms.TextBox
        Me.Ecam_Table_no125 = New System.Windows.Forms.TextBox
        Me.Ecam_Table_Slave125 = New System.Windows.Forms.TextBox
        Me.Ecam_Table_Master125 = New System.Windows.Forms.TextBox
        Me.Ecam_Table_no124 = New System.Windows.Forms.TextBox
        Me.Ecam_Table_Slave124 = New System.Windows.Forms.TextBox
        Me.Ecam_Table_Master124 = New System.Windows.Forms.TextBox
        Me.Ecam_Table_no123 = New System.Windows.Forms.TextBox
        Me.Ecam_Table_Slave123 = New System.Windows.Forms.TextBox
        Me.Ecam_Table_Master123 = New System.Windows.Forms.TextBox
        Me.Ecam_Table_no104 = New System.Windows.Forms.TextBox
        Me.Ecam_Table_Slave104 = New System.Windows.Forms.TextBox
        Me.Ecam_Table_Master104 = New System.Windows.Forms.TextBox
        Me.Ecam_Table_no103 = New System.Windows.Forms.TextBox
        Me.Ecam_Table_Slave103 = New System.Windows.Forms.TextBox
        Me.Ecam_Table_Master103 = New System.Windows.Forms.TextBox
        Me.Ecam_Table_no102 = New System.Windows.Forms.TextBox
        Me.Ecam_Table_Slave102 = New System.Windows.Forms.TextBox
        Me.Ecam_Table_Master102 = New System.Windows.Forms.TextBox
        Me.Ecam_Table_no101 = New System.Windows.Forms.TextBox
        Me.Ecam_Table_Slave101 = New System.Windows.Forms.TextBox
        Me.Ecam_Table_Master101 = New System.Windows.Forms.TextBox
        Me.Ecam_Table_no82 = New System.Windows.Forms.TextBox
        Me.Ecam_Table_Slave82 = New System.Windows.Forms.TextBox
        Me.Ecam_Table_Master82 = New System.Windows.Forms.TextBox
        Me.Ecam_Table_no81 = New System.Windows.Forms.TextBox
        Me.Ecam_Table_Slave81 = New System.Windows.Forms.TextBox
        Me.Ecam_Table_Master81 = New System.Windows.Forms.TextBox
        Me.Ecam_Table_no80 = New System.Windows.Forms.TextBox
        Me.Ecam_Table_Slave80 = New System.Windows.Forms.TextBox
        Me.Ecam_Table_Master80 = New System.Windows.Forms.TextBox
        Me.Ecam_Table_no79 = New System.Windows.Forms.TextBox
        Me.Ecam_Table_Slave79 = New System.Windows.Forms.TextBox
        Me.Ecam_Table_Master79 = New System.Windows.Forms.TextBox
        Me.Ecam_Table_no60 = New System.Windows.Forms.TextBox
        Me.Ecam_Table_Slave60 = New System.Windows.Forms.TextBox
        Me.Ecam_Table_Master60 = New System.Windows.Forms.TextBox
        Me.Ecam_Table_no59 = New System.Windows.Forms.TextBox
        Me.Ecam_Table_Slave59 = New System.Windows.Forms.TextBox
        Me.Ecam_Table_Master59 = New System.Windows.Forms.TextBox
        Me.Ecam_Table_no58 = New System.Windows.Forms.TextBox
        Me.Ecam_Table_Slave58 = New System.Windows.Forms.TextBox
        Me.Ecam_Table_Master58 = New System.Windows.Forms.TextBox
        Me.Ecam_Table_no57 = New System.Windows.Forms.TextBox
        Me.Ecam_Table_Slave57 = New System.Windows.Forms.TextBox
        Me.Ecam_Table_Master57 = New System.Windows.Forms.TextBox
        Me.Ecam_Table_no38 = New System.Windows.Forms.TextBox
        Me.Ecam_Table_Slave38 = New System.Windows.Forms.TextBox
        Me.Ecam_Table_Master38 = New System.Windows.Forms.TextBox
        Me.Ecam_Table_no37 = New System.Windows.Forms.TextBox
        Me.Ecam_Table_Slave37 = New System.Windows.Forms.TextBox
        Me.Ecam_Table_Master37 = New System.Windows.Forms.TextBox
        Me.Ecam_Table_no36 = New System.Windows.Forms.TextBox
        Me.Ecam_Table_Slave36 = New System.Windows.Forms.TextBox
        Me.Ecam_Table_Master36 = New System.Windows.Forms.TextBox
        Me.Ecam_Table_no35 = New System.Windows.Forms.TextBox
        Me.Ecam_Table_Slave35 = New System.Windows.Forms.TextBox
        Me.Ecam_Table_Master35 = New System.Windows.Forms.TextBox
        Me.Ecam_Table_no16 = New System.Windows.Forms.TextBox
        Me.Ecam_Table_Slave16 = New System.Windows.Forms.TextBox
        Me.Ecam_Table_Master16 = New System.Windows.Forms.TextBox
        Me.Ecam_Table_no15 = New System.Windows.Forms.TextBox
        Me.Ecam_Table_Slave15 = New System.Windows.Forms.TextBox
        Me.Ecam_Table_Master15 = New System.Windows.Forms.TextBox
        Me.Ecam_Table_no14 = New System.Windows.Forms.TextBox
        Me.Ecam_Table_Slave14 = New System.Windows.Forms.TextBox
        Me.Ecam_Table_Master14 = New System.Windows.Forms.TextBox
        Me.Ecam_Table_no13 = New System.Windows.Forms.TextBox
        Me.Ecam_Table_Slave13 = New System.Windows.Forms.TextBox
        Me.Ecam_Table_Master13 = New System.Windows.Forms.TextBox
        Me.Label16 = New System.Windows.Forms.Label
        Me.Label17 = New System.Windows.Forms.Label
        Me.Btn_Set = New System.Windows.Forms.Button
        Me.Btn_Default = New System.Windows.Forms.Button
        Me.Btn_Load_files = New System.Windows.Forms.Button
        Me.Btn_Save_files = New System.Windows.Forms.Button
        Me.txtFileName = New System.Windows.Forms.TextBox
        CType(Me.DXYGraph1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Close_Renamed
        '
        Me.Close_Renamed.BackColor = System.Drawing.SystemColors.Control
        Me.Close_Renamed.Cursor = System.Windows.Forms.Cursors.Default
        Me.Close_Renamed.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Close_Renamed.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Close_Renamed.Location = New System.Drawing.Point(824, 616)
        Me.Close_Renamed.Name = "Close_Renamed"
        Me.Close_Renamed.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Close_Renamed.Size = New System.Drawing.Size(115, 39)
        Me.Close_Renamed.TabIndex = 13
        Me.Close_Renamed.Text = "Close"
        '
        'Set_Master_axis
        '
        Me.Set_Master_axis.AcceptsReturn = True
        Me.Set_Master_axis.AutoSize = False
        Me.Set_Master_axis.BackColor = System.Drawing.SystemColors.Window
        Me.Set_Master_axis.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Set_Master_axis.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Set_Master_axis.Location = New System.Drawing.Point(704, 32)
        Me.Set_Master_axis.MaxLength = 0
        Me.Set_Master_axis.Name = "Set_Master_axis"
        Me.Set_Master_axis.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Set_Master_axis.Size = New System.Drawing.Size(56, 22)
        Me.Set_Master_axis.TabIndex = 18
        Me.Set_Master_axis.Text = "180"
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.SystemColors.Control
        Me.Label4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label4.Enabled = False
        Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label4.Location = New System.Drawing.Point(704, 8)
        Me.Label4.Name = "Label4"
        Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label4.Size = New System.Drawing.Size(64, 20)
        Me.Label4.TabIndex = 19
        Me.Label4.Text = "Master axis"
        '
        'DXYGraph1
        '
        Me.DXYGraph1.Enabled = True
        Me.DXYGraph1.Location = New System.Drawing.Point(8, 8)
        Me.DXYGraph1.Name = "DXYGraph1"
        Me.DXYGraph1.OcxState = CType(resources.GetObject("DXYGraph1.OcxState"), System.Windows.Forms.AxHost.State)
        Me.DXYGraph1.Size = New System.Drawing.Size(664, 168)
        Me.DXYGraph1.TabIndex = 138
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.SystemColors.Control
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.Enabled = False
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(768, 8)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1.Size = New System.Drawing.Size(56, 20)
        Me.Label1.TabIndex = 140
        Me.Label1.Text = "Slave axis"
        '
        'Set_Slave_axis
        '
        Me.Set_Slave_axis.AcceptsReturn = True
        Me.Set_Slave_axis.AutoSize = False
        Me.Set_Slave_axis.BackColor = System.Drawing.SystemColors.Window
        Me.Set_Slave_axis.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Set_Slave_axis.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Set_Slave_axis.Location = New System.Drawing.Point(768, 32)
        Me.Set_Slave_axis.MaxLength = 0
        Me.Set_Slave_axis.Name = "Set_Slave_axis"
        Me.Set_Slave_axis.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Set_Slave_axis.Size = New System.Drawing.Size(48, 22)
        Me.Set_Slave_axis.TabIndex = 139
        Me.Set_Slave_axis.Text = "60000"
        '
        'Button1
        '
        Me.Button1.BackColor = System.Drawing.SystemColors.Control
        Me.Button1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Button1.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Button1.Location = New System.Drawing.Point(824, 8)
        Me.Button1.Name = "Button1"
        Me.Button1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Button1.Size = New System.Drawing.Size(115, 32)
        Me.Button1.TabIndex = 141
        Me.Button1.Text = "ADD"
        '
        'Button2
        '
        Me.Button2.BackColor = System.Drawing.SystemColors.Control
        Me.Button2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Button2.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Button2.Location = New System.Drawing.Point(824, 48)
        Me.Button2.Name = "Button2"
        Me.Button2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Button2.Size = New System.Drawing.Size(115, 32)
        Me.Button2.TabIndex = 142
        Me.Button2.Text = "DEL"
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.SystemColors.Control
        Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label2.Enabled = False
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(704, 64)
        Me.Label2.Name = "Label2"
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label2.Size = New System.Drawing.Size(56, 20)
        Me.Label2.TabIndex = 145
        Me.Label2.Text = "Sets Count"
        '
        'Sets_Count
        '
        Me.Sets_Count.AcceptsReturn = True
        Me.Sets_Count.AutoSize = False
        Me.Sets_Count.BackColor = System.Drawing.SystemColors.Window
        Me.Sets_Count.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Sets_Count.Enabled = False
        Me.Sets_Count.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Sets_Count.Location = New System.Drawing.Point(760, 64)
        Me.Sets_Count.MaxLength = 0
        Me.Sets_Count.Name = "Sets_Count"
        Me.Sets_Count.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Sets_Count.Size = New System.Drawing.Size(56, 22)
        Me.Sets_Count.TabIndex = 144
        Me.Sets_Count.Text = "7"
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.SystemColors.Control
        Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label3.Enabled = False
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Location = New System.Drawing.Point(88, 184)
        Me.Label3.Name = "Label3"
        Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label3.Size = New System.Drawing.Size(32, 16)
        Me.Label3.TabIndex = 149
        Me.Label3.Text = "Slave"
        '
        'Ecam_Table_Slave1
        '
        Me.Ecam_Table_Slave1.AcceptsReturn = True
        Me.Ecam_Table_Slave1.AutoSize = False
        Me.Ecam_Table_Slave1.BackColor = System.Drawing.SystemColors.Window
        Me.Ecam_Table_Slave1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Ecam_Table_Slave1.Enabled = False
        Me.Ecam_Table_Slave1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Ecam_Table_Slave1.Location = New System.Drawing.Point(80, 200)
        Me.Ecam_Table_Slave1.MaxLength = 0
        Me.Ecam_Table_Slave1.Name = "Ecam_Table_Slave1"
        Me.Ecam_Table_Slave1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Ecam_Table_Slave1.Size = New System.Drawing.Size(48, 22)
        Me.Ecam_Table_Slave1.TabIndex = 148
        Me.Ecam_Table_Slave1.Text = "20000"
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.SystemColors.Control
        Me.Label5.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label5.Enabled = False
        Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label5.Location = New System.Drawing.Point(32, 184)
        Me.Label5.Name = "Label5"
        Me.Label5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label5.Size = New System.Drawing.Size(40, 16)
        Me.Label5.TabIndex = 147
        Me.Label5.Text = "Master"
        '
        'Ecam_Table_Master1
        '
        Me.Ecam_Table_Master1.AcceptsReturn = True
        Me.Ecam_Table_Master1.AutoSize = False
        Me.Ecam_Table_Master1.BackColor = System.Drawing.SystemColors.Window
        Me.Ecam_Table_Master1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Ecam_Table_Master1.Enabled = False
        Me.Ecam_Table_Master1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Ecam_Table_Master1.Location = New System.Drawing.Point(32, 200)
        Me.Ecam_Table_Master1.MaxLength = 0
        Me.Ecam_Table_Master1.Name = "Ecam_Table_Master1"
        Me.Ecam_Table_Master1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Ecam_Table_Master1.Size = New System.Drawing.Size(48, 22)
        Me.Ecam_Table_Master1.TabIndex = 146
        Me.Ecam_Table_Master1.Text = "360"
        '
        'Ecam_Table_no1
        '
        Me.Ecam_Table_no1.AcceptsReturn = True
        Me.Ecam_Table_no1.AutoSize = False
        Me.Ecam_Table_no1.BackColor = System.Drawing.SystemColors.Window
        Me.Ecam_Table_no1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Ecam_Table_no1.Enabled = False
        Me.Ecam_Table_no1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Ecam_Table_no1.Location = New System.Drawing.Point(8, 200)
        Me.Ecam_Table_no1.MaxLength = 0
        Me.Ecam_Table_no1.Name = "Ecam_Table_no1"
        Me.Ecam_Table_no1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Ecam_Table_no1.Size = New System.Drawing.Size(24, 22)
        Me.Ecam_Table_no1.TabIndex = 162
        Me.Ecam_Table_no1.Text = "1"
        '
        'Ecam_Table_no2
        '
        Me.Ecam_Table_no2.AcceptsReturn = True
        Me.Ecam_Table_no2.AutoSize = False
        Me.Ecam_Table_no2.BackColor = System.Drawing.SystemColors.Window
        Me.Ecam_Table_no2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Ecam_Table_no2.Enabled = False
        Me.Ecam_Table_no2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Ecam_Table_no2.Location = New System.Drawing.Point(8, 224)
        Me.Ecam_Table_no2.MaxLength = 0
        Me.Ecam_Table_no2.Name = "Ecam_Table_no2"
        Me.Ecam_Table_no2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Ecam_Table_no2.Size = New System.Drawing.Size(24, 22)
        Me.Ecam_Table_no2.TabIndex = 174
        Me.Ecam_Table_no2.Text = "2"
        '
        'Ecam_Table_Slave2
        '
        Me.Ecam_Table_Slave2.AcceptsReturn = True
        Me.Ecam_Table_Slave2.AutoSize = False
        Me.Ecam_Table_Slave2.BackColor = System.Drawing.SystemColors.Window
        Me.Ecam_Table_Slave2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Ecam_Table_Slave2.Enabled = False
        Me.Ecam_Table_Slave2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Ecam_Table_Slave2.Location = New System.Drawing.Point(80, 224)
        Me.Ecam_Table_Slave2.MaxLength = 0
        Me.Ecam_Table_Slave2.Name = "Ecam_Table_Slave2"
        Me.Ecam_Table_Slave2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Ecam_Table_Slave2.Size = New System.Drawing.Size(48, 22)
        Me.Ecam_Table_Slave2.TabIndex = 167
        Me.Ecam_Table_Slave2.Text = "38000"
        '
        'Ecam_Table_Master2
        '
        Me.Ecam_Table_Master2.AcceptsReturn = True
        Me.Ecam_Table_Master2.AutoSize = False
        Me.Ecam_Table_Master2.BackColor = System.Drawing.SystemColors.Window
        Me.Ecam_Table_Master2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Ecam_Table_Master2.Enabled = False
        Me.Ecam_Table_Master2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Ecam_Table_Master2.Location = New System.Drawing.Point(32, 224)
        Me.Ecam_Table_Master2.MaxLength = 0
        Me.Ecam_Table_Master2.Name = "Ecam_Table_Master2"
        Me.Ecam_Table_Master2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Ecam_Table_Master2.Size = New System.Drawing.Size(48, 22)
        Me.Ecam_Table_Master2.TabIndex = 166
        Me.Ecam_Table_Master2.Text = "90"
        '
        'Ecam_Table_no3
        '
        Me.Ecam_Table_no3.AcceptsReturn = True
        Me.Ecam_Table_no3.AutoSize = False
        Me.Ecam_Table_no3.BackColor = System.Drawing.SystemColors.Window
        Me.Ecam_Table_no3.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Ecam_Table_no3.Enabled = False
        Me.Ecam_Table_no3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Ecam_Table_no3.Location = New System.Drawing.Point(8, 248)
        Me.Ecam_Table_no3.MaxLength = 0
        Me.Ecam_Table_no3.Name = "Ecam_Table_no3"
        Me.Ecam_Table_no3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Ecam_Table_no3.Size = New System.Drawing.Size(24, 22)
        Me.Ecam_Table_no3.TabIndex = 186
        Me.Ecam_Table_no3.Text = "3"
        '
        'Ecam_Table_Slave3
        '
        Me.Ecam_Table_Slave3.AcceptsReturn = True
        Me.Ecam_Table_Slave3.AutoSize = False
        Me.Ecam_Table_Slave3.BackColor = System.Drawing.SystemColors.Window
        Me.Ecam_Table_Slave3.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Ecam_Table_Slave3.Enabled = False
        Me.Ecam_Table_Slave3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Ecam_Table_Slave3.Location = New System.Drawing.Point(80, 248)
        Me.Ecam_Table_Slave3.MaxLength = 0
        Me.Ecam_Table_Slave3.Name = "Ecam_Table_Slave3"
        Me.Ecam_Table_Slave3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Ecam_Table_Slave3.Size = New System.Drawing.Size(48, 22)
        Me.Ecam_Table_Slave3.TabIndex = 179
        Me.Ecam_Table_Slave3.Text = "46500"
        '
        'Ecam_Table_Master3
        '
        Me.Ecam_Table_Master3.AcceptsReturn = True
        Me.Ecam_Table_Master3.AutoSize = False
        Me.Ecam_Table_Master3.BackColor = System.Drawing.SystemColors.Window
        Me.Ecam_Table_Master3.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Ecam_Table_Master3.Enabled = False
        Me.Ecam_Table_Master3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Ecam_Table_Master3.Location = New System.Drawing.Point(32, 248)
        Me.Ecam_Table_Master3.MaxLength = 0
        Me.Ecam_Table_Master3.Name = "Ecam_Table_Master3"
        Me.Ecam_Table_Master3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Ecam_Table_Master3.Size = New System.Drawing.Size(48, 22)
        Me.Ecam_Table_Master3.TabIndex = 178
        Me.Ecam_Table_Master3.Text = "100"
        '
        'Ecam_Table_no4
        '
        Me.Ecam_Table_no4.AcceptsReturn = True
        Me.Ecam_Table_no4.AutoSize = False
        Me.Ecam_Table_no4.BackColor = System.Drawing.SystemColors.Window
        Me.Ecam_Table_no4.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Ecam_Table_no4.Enabled = False
        Me.Ecam_Table_no4.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Ecam_Table_no4.Location = New System.Drawing.Point(8, 272)
        Me.Ecam_Table_no4.MaxLength = 0
        Me.Ecam_Table_no4.Name = "Ecam_Table_no4"
        Me.Ecam_Table_no4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Ecam_Table_no4.Size = New System.Drawing.Size(24, 22)
        Me.Ecam_Table_no4.TabIndex = 198
        Me.Ecam_Table_no4.Text = "4"
        '
        'Ecam_Table_Slave4
        '
        Me.Ecam_Table_Slave4.AcceptsReturn = True
        Me.Ecam_Table_Slave4.AutoSize = False
        Me.Ecam_Table_Slave4.BackColor = System.Drawing.SystemColors.Window
        Me.Ecam_Table_Slave4.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Ecam_Table_Slave4.Enabled = False
        Me.Ecam_Table_Slave4.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Ecam_Table_Slave4.Location = New System.Drawing.Point(80, 272)
        Me.Ecam_Table_Slave4.MaxLength = 0
        Me.Ecam_Table_Slave4.Name = "Ecam_Table_Slave4"
        Me.Ecam_Table_Slave4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Ecam_Table_Slave4.Size = New System.Drawing.Size(48, 22)
        Me.Ecam_Table_Slave4.TabIndex = 191
        Me.Ecam_Table_Slave4.Text = "51300"
        '
        'Ecam_Table_Master4
        '
        Me.Ecam_Table_Master4.AcceptsReturn = True
        Me.Ecam_Table_Master4.AutoSize = False
        Me.Ecam_Table_Master4.BackColor = System.Drawing.SystemColors.Window
        Me.Ecam_Table_Master4.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Ecam_Table_Master4.Enabled = False
        Me.Ecam_Table_Master4.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Ecam_Table_Master4.Location = New System.Drawing.Point(32, 272)
        Me.Ecam_Table_Master4.MaxLength = 0
        Me.Ecam_Table_Master4.Name = "Ecam_Table_Master4"
        Me.Ecam_Table_Master4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Ecam_Table_Master4.Size = New System.Drawing.Size(48, 22)
        Me.Ecam_Table_Master4.TabIndex = 190
        Me.Ecam_Table_Master4.Text = "150"
        '
        'Ecam_Table_no5
        '
        Me.Ecam_Table_no5.AcceptsReturn = True
        Me.Ecam_Table_no5.AutoSize = False
        Me.Ecam_Table_no5.BackColor = System.Drawing.SystemColors.Window
        Me.Ecam_Table_no5.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Ecam_Table_no5.Enabled = False
        Me.Ecam_Table_no5.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Ecam_Table_no5.Location = New System.Drawing.Point(8, 296)
        Me.Ecam_Table_no5.MaxLength = 0
        Me.Ecam_Table_no5.Name = "Ecam_Table_no5"
        Me.Ecam_Table_no5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Ecam_Table_no5.Size = New System.Drawing.Size(24, 22)
        Me.Ecam_Table_no5.TabIndex = 210
        Me.Ecam_Table_no5.Text = "5"
        '
        'Ecam_Table_Slave5
        '
        Me.Ecam_Table_Slave5.AcceptsReturn = True
        Me.Ecam_Table_Slave5.AutoSize = False
        Me.Ecam_Table_Slave5.BackColor = System.Drawing.SystemColors.Window
        Me.Ecam_Table_Slave5.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Ecam_Table_Slave5.Enabled = False
        Me.Ecam_Table_Slave5.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Ecam_Table_Slave5.Location = New System.Drawing.Point(80, 296)
        Me.Ecam_Table_Slave5.MaxLength = 0
        Me.Ecam_Table_Slave5.Name = "Ecam_Table_Slave5"
        Me.Ecam_Table_Slave5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Ecam_Table_Slave5.Size = New System.Drawing.Size(48, 22)
        Me.Ecam_Table_Slave5.TabIndex = 203
        Me.Ecam_Table_Slave5.Text = "51300"
        '
        'Ecam_Table_Master5
        '
        Me.Ecam_Table_Master5.AcceptsReturn = True
        Me.Ecam_Table_Master5.AutoSize = False
        Me.Ecam_Table_Master5.BackColor = System.Drawing.SystemColors.Window
        Me.Ecam_Table_Master5.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Ecam_Table_Master5.Enabled = False
        Me.Ecam_Table_Master5.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Ecam_Table_Master5.Location = New System.Drawing.Point(32, 296)
        Me.Ecam_Table_Master5.MaxLength = 0
        Me.Ecam_Table_Master5.Name = "Ecam_Table_Master5"
        Me.Ecam_Table_Master5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Ecam_Table_Master5.Size = New System.Drawing.Size(48, 22)
        Me.Ecam_Table_Master5.TabIndex = 202
        Me.Ecam_Table_Master5.Text = "290"
        '
        'Ecam_Table_no6
        '
        Me.Ecam_Table_no6.AcceptsReturn = True
        Me.Ecam_Table_no6.AutoSize = False
        Me.Ecam_Table_no6.BackColor = System.Drawing.SystemColors.Window
        Me.Ecam_Table_no6.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Ecam_Table_no6.Enabled = False
        Me.Ecam_Table_no6.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Ecam_Table_no6.Location = New System.Drawing.Point(8, 320)
        Me.Ecam_Table_no6.MaxLength = 0
        Me.Ecam_Table_no6.Name = "Ecam_Table_no6"
        Me.Ecam_Table_no6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Ecam_Table_no6.Size = New System.Drawing.Size(24, 22)
        Me.Ecam_Table_no6.TabIndex = 222
        Me.Ecam_Table_no6.Text = "6"
        '
        'Ecam_Table_Slave6
        '
        Me.Ecam_Table_Slave6.AcceptsReturn = True
        Me.Ecam_Table_Slave6.AutoSize = False
        Me.Ecam_Table_Slave6.BackColor = System.Drawing.SystemColors.Window
        Me.Ecam_Table_Slave6.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Ecam_Table_Slave6.Enabled = False
        Me.Ecam_Table_Slave6.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Ecam_Table_Slave6.Location = New System.Drawing.Point(80, 320)
        Me.Ecam_Table_Slave6.MaxLength = 0
        Me.Ecam_Table_Slave6.Name = "Ecam_Table_Slave6"
        Me.Ecam_Table_Slave6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Ecam_Table_Slave6.Size = New System.Drawing.Size(48, 22)
        Me.Ecam_Table_Slave6.TabIndex = 215
        Me.Ecam_Table_Slave6.Text = "49200"
        '
        'Ecam_Table_Master6
        '
        Me.Ecam_Table_Master6.AcceptsReturn = True
        Me.Ecam_Table_Master6.AutoSize = False
        Me.Ecam_Table_Master6.BackColor = System.Drawing.SystemColors.Window
        Me.Ecam_Table_Master6.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Ecam_Table_Master6.Enabled = False
        Me.Ecam_Table_Master6.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Ecam_Table_Master6.Location = New System.Drawing.Point(32, 320)
        Me.Ecam_Table_Master6.MaxLength = 0
        Me.Ecam_Table_Master6.Name = "Ecam_Table_Master6"
        Me.Ecam_Table_Master6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Ecam_Table_Master6.Size = New System.Drawing.Size(48, 22)
        Me.Ecam_Table_Master6.TabIndex = 214
        Me.Ecam_Table_Master6.Text = "300"
        '
        'Ecam_Table_no28
        '
        Me.Ecam_Table_no28.AcceptsReturn = True
        Me.Ecam_Table_no28.AutoSize = False
        Me.Ecam_Table_no28.BackColor = System.Drawing.SystemColors.Window
        Me.Ecam_Table_no28.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Ecam_Table_no28.Enabled = False
        Me.Ecam_Table_no28.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Ecam_Table_no28.Location = New System.Drawing.Point(144, 392)
        Me.Ecam_Table_no28.MaxLength = 0
        Me.Ecam_Table_no28.Name = "Ecam_Table_no28"
        Me.Ecam_Table_no28.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Ecam_Table_no28.Size = New System.Drawing.Size(24, 22)
        Me.Ecam_Table_no28.TabIndex = 242
        Me.Ecam_Table_no28.Text = "28"
        '
        'Ecam_Table_Slave28
        '
        Me.Ecam_Table_Slave28.AcceptsReturn = True
        Me.Ecam_Table_Slave28.AutoSize = False
        Me.Ecam_Table_Slave28.BackColor = System.Drawing.SystemColors.Window
        Me.Ecam_Table_Slave28.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Ecam_Table_Slave28.Enabled = False
        Me.Ecam_Table_Slave28.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Ecam_Table_Slave28.Location = New System.Drawing.Point(216, 392)
        Me.Ecam_Table_Slave28.MaxLength = 0
        Me.Ecam_Table_Slave28.Name = "Ecam_Table_Slave28"
        Me.Ecam_Table_Slave28.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Ecam_Table_Slave28.Size = New System.Drawing.Size(48, 22)
        Me.Ecam_Table_Slave28.TabIndex = 241
        Me.Ecam_Table_Slave28.Text = ""
        '
        'Ecam_Table_Master28
        '
        Me.Ecam_Table_Master28.AcceptsReturn = True
        Me.Ecam_Table_Master28.AutoSize = False
        Me.Ecam_Table_Master28.BackColor = System.Drawing.SystemColors.Window
        Me.Ecam_Table_Master28.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Ecam_Table_Master28.Enabled = False
        Me.Ecam_Table_Master28.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Ecam_Table_Master28.Location = New System.Drawing.Point(168, 392)
        Me.Ecam_Table_Master28.MaxLength = 0
        Me.Ecam_Table_Master28.Name = "Ecam_Table_Master28"
        Me.Ecam_Table_Master28.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Ecam_Table_Master28.Size = New System.Drawing.Size(48, 22)
        Me.Ecam_Table_Master28.TabIndex = 240
        Me.Ecam_Table_Master28.Text = ""
        '
        'Ecam_Table_no27
        '
        Me.Ecam_Table_no27.AcceptsReturn = True
        Me.Ecam_Table_no27.AutoSize = False
        Me.Ecam_Table_no27.BackColor = System.Drawing.SystemColors.Window
        Me.Ecam_Table_no27.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Ecam_Table_no27.Enabled = False
        Me.Ecam_Table_no27.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Ecam_Table_no27.Location = New System.Drawing.Point(144, 368)
        Me.Ecam_Table_no27.MaxLength = 0
        Me.Ecam_Table_no27.Name = "Ecam_Table_no27"
        Me.Ecam_Table_no27.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Ecam_Table_no27.Size = New System.Drawing.Size(24, 22)
        Me.Ecam_Table_no27.TabIndex = 239
        Me.Ecam_Table_no27.Text = "27"
        '
        'Ecam_Table_Slave27
        '
        Me.Ecam_Table_Slave27.AcceptsReturn = True
        Me.Ecam_Table_Slave27.AutoSize = False
        Me.Ecam_Table_Slave27.BackColor = System.Drawing.SystemColors.Window
        Me.Ecam_Table_Slave27.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Ecam_Table_Slave27.Enabled = False
        Me.Ecam_Table_Slave27.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Ecam_Table_Slave27.Location = New System.Drawing.Point(216, 368)
        Me.Ecam_Table_Slave27.MaxLength = 0
        Me.Ecam_Table_Slave27.Name = "Ecam_Table_Slave27"
        Me.Ecam_Table_Slave27.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Ecam_Table_Slave27.Size = New System.Drawing.Size(48, 22)
        Me.Ecam_Table_Slave27.TabIndex = 238
        Me.Ecam_Table_Slave27.Text = ""
        '
        'Ecam_Table_Master27
        '
        Me.Ecam_Table_Master27.AcceptsReturn = True
        Me.Ecam_Table_Master27.AutoSize = False
        Me.Ecam_Table_Master27.BackColor = System.Drawing.SystemColors.Window
        Me.Ecam_Table_Master27.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Ecam_Table_Master27.Enabled = False
        Me.Ecam_Table_Master27.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Ecam_Table_Master27.Location = New System.Drawing.Point(168, 368)
        Me.Ecam_Table_Master27.MaxLength = 0
        Me.Ecam_Table_Master27.Name = "Ecam_Table_Master27"
        Me.Ecam_Table_Master27.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Ecam_Table_Master27.Size = New System.Drawing.Size(48, 22)
        Me.Ecam_Table_Master27.TabIndex = 237
        Me.Ecam_Table_Master27.Text = ""
        '
        'Ecam_Table_no26
        '
        Me.Ecam_Table_no26.AcceptsReturn = True
        Me.Ecam_Table_no26.AutoSize = False
        Me.Ecam_Table_no26.BackColor = System.Drawing.SystemColors.Window
        Me.Ecam_Table_no26.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Ecam_Table_no26.Enabled = False
        Me.Ecam_Table_no26.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Ecam_Table_no26.Location = New System.Drawing.Point(144, 344)
        Me.Ecam_Table_no26.MaxLength = 0
        Me.Ecam_Table_no26.Name = "Ecam_Table_no26"
        Me.Ecam_Table_no26.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Ecam_Table_no26.Size = New System.Drawing.Size(24, 22)
        Me.Ecam_Table_no26.TabIndex = 236
        Me.Ecam_Table_no26.Text = "26"
        '
        'Ecam_Table_Slave26
        '
        Me.Ecam_Table_Slave26.AcceptsReturn = True
        Me.Ecam_Table_Slave26.AutoSize = False
        Me.Ecam_Table_Slave26.BackColor = System.Drawing.SystemColors.Window
        Me.Ecam_Table_Slave26.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Ecam_Table_Slave26.Enabled = False
        Me.Ecam_Table_Slave26.ForeColor = System.Drawing.SystemColors.WindowText
        InitializeComponentPart2()
        InitializeComponentPart3()
        InitializeComponentPart4()
        InitializeComponentPart5()
        InitializeComponentPart6()
        InitializeComponentPart7()
        InitializeComponentPart8()
    End Sub
#End Region
End Class
