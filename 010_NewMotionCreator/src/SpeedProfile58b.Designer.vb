Partial Class SpeedProfile58b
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
	Public ToolTip1 As System.Windows.Forms.ToolTip
	Friend WithEvents txt_P_0 As System.Windows.Forms.TextBox
	Friend WithEvents txt_P_1 As System.Windows.Forms.TextBox
	Friend WithEvents Timer1 As System.Windows.Forms.Timer
	Friend WithEvents Label1 As System.Windows.Forms.Label
	Friend WithEvents Label2 As System.Windows.Forms.Label
	Friend WithEvents Label3 As System.Windows.Forms.Label
	Friend WithEvents Label4 As System.Windows.Forms.Label
	Friend WithEvents Label5 As System.Windows.Forms.Label
	Friend WithEvents Label6 As System.Windows.Forms.Label
	Friend WithEvents Label7 As System.Windows.Forms.Label
	Friend WithEvents Label8 As System.Windows.Forms.Label
	Friend WithEvents txtVmax As System.Windows.Forms.TextBox
	Friend WithEvents txtVmin As System.Windows.Forms.TextBox
	Friend WithEvents txtVSvacc As System.Windows.Forms.TextBox
	Friend WithEvents txtVSvdec As System.Windows.Forms.TextBox
	Friend WithEvents txtTacc As System.Windows.Forms.TextBox
	Friend WithEvents txtTdec As System.Windows.Forms.TextBox
	Friend WithEvents MaxX As System.Windows.Forms.Label
	Friend WithEvents Label10 As System.Windows.Forms.Label
	Friend WithEvents Label11 As System.Windows.Forms.Label
	Friend WithEvents txtDistance As System.Windows.Forms.TextBox
	Friend WithEvents labMode As System.Windows.Forms.Label
	Friend WithEvents txtMode As System.Windows.Forms.TextBox
	Friend WithEvents AxDXYGraph1 As AxDBGRAPHLib.AxDXYGraph
	Friend WithEvents Label9 As System.Windows.Forms.Label
	Friend WithEvents MaxY As System.Windows.Forms.Label
	Friend WithEvents Label12 As System.Windows.Forms.Label
	Friend WithEvents txtTx As System.Windows.Forms.TextBox
	Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
	Friend WithEvents Label20 As System.Windows.Forms.Label
	Friend WithEvents Label19 As System.Windows.Forms.Label
	Friend WithEvents Label18 As System.Windows.Forms.Label
	Friend WithEvents Label17 As System.Windows.Forms.Label
	Friend WithEvents Label16 As System.Windows.Forms.Label
	Friend WithEvents Label15 As System.Windows.Forms.Label
	Friend WithEvents Label14 As System.Windows.Forms.Label
	Friend WithEvents Button1 As System.Windows.Forms.Button
	Friend WithEvents WDistance As System.Windows.Forms.TextBox
	Friend WithEvents WTdec As System.Windows.Forms.TextBox
	Friend WithEvents WTacc As System.Windows.Forms.TextBox
	Friend WithEvents WVSvdec As System.Windows.Forms.TextBox
	Friend WithEvents WVSvacc As System.Windows.Forms.TextBox
	Friend WithEvents WVmin As System.Windows.Forms.TextBox
	Friend WithEvents WVmax As System.Windows.Forms.TextBox
	Friend WithEvents ScrollYMax As System.Windows.Forms.HScrollBar
	Friend WithEvents ScrollYMin As System.Windows.Forms.HScrollBar
	Friend WithEvents Label25 As System.Windows.Forms.Label
	Friend WithEvents Label24 As System.Windows.Forms.Label
	Friend WithEvents ScrollXMin As System.Windows.Forms.HScrollBar
	Friend WithEvents Label23 As System.Windows.Forms.Label
	Friend WithEvents Label22 As System.Windows.Forms.Label
	Friend WithEvents ScrollXMax As System.Windows.Forms.HScrollBar

	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container
		Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(SpeedProfile58b))
		Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
		Me.txt_P_0 = New System.Windows.Forms.TextBox
		Me.txt_P_1 = New System.Windows.Forms.TextBox
		Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
		Me.Label1 = New System.Windows.Forms.Label
		Me.Label2 = New System.Windows.Forms.Label
		Me.Label3 = New System.Windows.Forms.Label
		Me.Label4 = New System.Windows.Forms.Label
		Me.txtVmin = New System.Windows.Forms.TextBox
		Me.txtVmax = New System.Windows.Forms.TextBox
		Me.Label5 = New System.Windows.Forms.Label
		Me.Label6 = New System.Windows.Forms.Label
		Me.txtVSvdec = New System.Windows.Forms.TextBox
		Me.txtVSvacc = New System.Windows.Forms.TextBox
		Me.Label7 = New System.Windows.Forms.Label
		Me.Label8 = New System.Windows.Forms.Label
		Me.txtTdec = New System.Windows.Forms.TextBox
		Me.txtTacc = New System.Windows.Forms.TextBox
		Me.MaxX = New System.Windows.Forms.Label
		Me.Label10 = New System.Windows.Forms.Label
		Me.Label11 = New System.Windows.Forms.Label
		Me.txtDistance = New System.Windows.Forms.TextBox
		Me.labMode = New System.Windows.Forms.Label
		Me.txtMode = New System.Windows.Forms.TextBox
		Me.AxDXYGraph1 = New AxDBGRAPHLib.AxDXYGraph
		Me.Label9 = New System.Windows.Forms.Label
		Me.MaxY = New System.Windows.Forms.Label
		Me.Label12 = New System.Windows.Forms.Label
		Me.txtTx = New System.Windows.Forms.TextBox
		Me.GroupBox1 = New System.Windows.Forms.GroupBox
		Me.Label20 = New System.Windows.Forms.Label
		Me.Label19 = New System.Windows.Forms.Label
		Me.Label18 = New System.Windows.Forms.Label
		Me.Label17 = New System.Windows.Forms.Label
		Me.Label16 = New System.Windows.Forms.Label
		Me.Label15 = New System.Windows.Forms.Label
		Me.Label14 = New System.Windows.Forms.Label
		Me.Button1 = New System.Windows.Forms.Button
		Me.WDistance = New System.Windows.Forms.TextBox
		Me.WTdec = New System.Windows.Forms.TextBox
		Me.WTacc = New System.Windows.Forms.TextBox
		Me.WVSvdec = New System.Windows.Forms.TextBox
		Me.WVSvacc = New System.Windows.Forms.TextBox
		Me.WVmin = New System.Windows.Forms.TextBox
		Me.WVmax = New System.Windows.Forms.TextBox
		Me.ScrollYMax = New System.Windows.Forms.HScrollBar
		Me.ScrollYMin = New System.Windows.Forms.HScrollBar
		Me.Label25 = New System.Windows.Forms.Label
		Me.Label24 = New System.Windows.Forms.Label
		Me.ScrollXMin = New System.Windows.Forms.HScrollBar
		Me.Label23 = New System.Windows.Forms.Label
		Me.Label22 = New System.Windows.Forms.Label
		Me.ScrollXMax = New System.Windows.Forms.HScrollBar
		CType(Me.AxDXYGraph1, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.GroupBox1.SuspendLayout()
		Me.SuspendLayout()
		'
		'txt_P_0
		'
		Me.txt_P_0.Location = New System.Drawing.Point(144, 8)
		Me.txt_P_0.Name = "txt_P_0"
		Me.txt_P_0.ReadOnly = True
		Me.txt_P_0.Size = New System.Drawing.Size(80, 22)
		Me.txt_P_0.TabIndex = 13
		Me.txt_P_0.Text = "0"
		Me.txt_P_0.Visible = False
		'
		'txt_P_1
		'
		Me.txt_P_1.Location = New System.Drawing.Point(280, 8)
		Me.txt_P_1.Name = "txt_P_1"
		Me.txt_P_1.ReadOnly = True
		Me.txt_P_1.Size = New System.Drawing.Size(80, 22)
		Me.txt_P_1.TabIndex = 14
		Me.txt_P_1.Text = "0"
		Me.txt_P_1.Visible = False
		'
		'Label1
		'
		Me.Label1.Location = New System.Drawing.Point(96, 8)
		Me.Label1.Name = "Label1"
		Me.Label1.Size = New System.Drawing.Size(48, 23)
		Me.Label1.TabIndex = 15
		Me.Label1.Text = "X:"
		Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
		Me.Label1.Visible = False
		'
		'Label2
		'
		Me.Label2.Location = New System.Drawing.Point(232, 8)
		Me.Label2.Name = "Label2"
		Me.Label2.Size = New System.Drawing.Size(48, 23)
		Me.Label2.TabIndex = 16
		Me.Label2.Text = "Y:"
		Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
		Me.Label2.Visible = False
		'
		'Label3
		'
		Me.Label3.Location = New System.Drawing.Point(496, 104)
		Me.Label3.Name = "Label3"
		Me.Label3.Size = New System.Drawing.Size(48, 23)
		Me.Label3.TabIndex = 20
		Me.Label3.Text = "Vmin:"
		Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
		'
		'Label4
		'
		Me.Label4.Location = New System.Drawing.Point(496, 72)
		Me.Label4.Name = "Label4"
		Me.Label4.Size = New System.Drawing.Size(48, 23)
		Me.Label4.TabIndex = 19
		Me.Label4.Text = "Vmax:"
		Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
		'
		'txtVmin
		'
		Me.txtVmin.Location = New System.Drawing.Point(544, 104)
		Me.txtVmin.Name = "txtVmin"
		Me.txtVmin.ReadOnly = True
		Me.txtVmin.Size = New System.Drawing.Size(80, 22)
		Me.txtVmin.TabIndex = 18
		Me.txtVmin.Text = "0"
		'
		'txtVmax
		'
		Me.txtVmax.Location = New System.Drawing.Point(544, 72)
		Me.txtVmax.Name = "txtVmax"
		Me.txtVmax.ReadOnly = True
		Me.txtVmax.Size = New System.Drawing.Size(80, 22)
		Me.txtVmax.TabIndex = 17
		Me.txtVmax.Text = "0"
		'
		'Label5
		'
		Me.Label5.Location = New System.Drawing.Point(496, 168)
		Me.Label5.Name = "Label5"
		Me.Label5.Size = New System.Drawing.Size(48, 23)
		Me.Label5.TabIndex = 24
		Me.Label5.Text = "VSvdec:"
		Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
		'
		'Label6
		'
		Me.Label6.Location = New System.Drawing.Point(496, 136)
		Me.Label6.Name = "Label6"
		Me.Label6.Size = New System.Drawing.Size(48, 23)
		Me.Label6.TabIndex = 23
		Me.Label6.Text = "VSvacc:"
		Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
		'
		'txtVSvdec
		'
		Me.txtVSvdec.Location = New System.Drawing.Point(544, 168)
		Me.txtVSvdec.Name = "txtVSvdec"
		Me.txtVSvdec.ReadOnly = True
		Me.txtVSvdec.Size = New System.Drawing.Size(80, 22)
		Me.txtVSvdec.TabIndex = 22
		Me.txtVSvdec.Text = "0"
		'
		'txtVSvacc
		'
		Me.txtVSvacc.Location = New System.Drawing.Point(544, 136)
		Me.txtVSvacc.Name = "txtVSvacc"
		Me.txtVSvacc.ReadOnly = True
		Me.txtVSvacc.Size = New System.Drawing.Size(80, 22)
		Me.txtVSvacc.TabIndex = 21
		Me.txtVSvacc.Text = "0"
		'
		'Label7
		'
		Me.Label7.Location = New System.Drawing.Point(496, 264)
		Me.Label7.Name = "Label7"
		Me.Label7.Size = New System.Drawing.Size(48, 23)
		Me.Label7.TabIndex = 28
		Me.Label7.Text = "Tdec:"
		Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
		'
		'Label8
		'
		Me.Label8.Location = New System.Drawing.Point(496, 200)
		Me.Label8.Name = "Label8"
		Me.Label8.Size = New System.Drawing.Size(48, 23)
		Me.Label8.TabIndex = 27
		Me.Label8.Text = "Tacc:"
		Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
		'
		'txtTdec
		'
		Me.txtTdec.Location = New System.Drawing.Point(544, 264)
		Me.txtTdec.Name = "txtTdec"
		Me.txtTdec.ReadOnly = True
		Me.txtTdec.Size = New System.Drawing.Size(80, 22)
		Me.txtTdec.TabIndex = 26
		Me.txtTdec.Text = "0"
		'
		'txtTacc
		'
		Me.txtTacc.Location = New System.Drawing.Point(544, 200)
		Me.txtTacc.Name = "txtTacc"
		Me.txtTacc.ReadOnly = True
		Me.txtTacc.Size = New System.Drawing.Size(80, 22)
		Me.txtTacc.TabIndex = 25
		Me.txtTacc.Text = "0"
		'
		'MaxX
		'
		Me.MaxX.Location = New System.Drawing.Point(488, 336)
		Me.MaxX.Name = "MaxX"
		Me.MaxX.Size = New System.Drawing.Size(40, 16)
		Me.MaxX.TabIndex = 30
		Me.MaxX.Text = "1000"
		'
		'Label10
		'
		Me.Label10.Location = New System.Drawing.Point(488, 320)
		Me.Label10.Name = "Label10"
		Me.Label10.Size = New System.Drawing.Size(24, 16)
		Me.Label10.TabIndex = 32
		Me.Label10.Text = "Sec"
		'
		'Label11
		'
		Me.Label11.Location = New System.Drawing.Point(496, 296)
		Me.Label11.Name = "Label11"
		Me.Label11.Size = New System.Drawing.Size(48, 23)
		Me.Label11.TabIndex = 34
		Me.Label11.Text = "Distance:"
		Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
		'
		'txtDistance
		'
		Me.txtDistance.Location = New System.Drawing.Point(544, 296)
		Me.txtDistance.Name = "txtDistance"
		Me.txtDistance.ReadOnly = True
		Me.txtDistance.Size = New System.Drawing.Size(80, 22)
		Me.txtDistance.TabIndex = 33
		Me.txtDistance.Text = "0"
		'
		'labMode
		'
		Me.labMode.Location = New System.Drawing.Point(496, 32)
		Me.labMode.Name = "labMode"
		Me.labMode.Size = New System.Drawing.Size(48, 23)
		Me.labMode.TabIndex = 36
		Me.labMode.Text = "Mode:"
		Me.labMode.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
		'
		'txtMode
		'
		Me.txtMode.Location = New System.Drawing.Point(544, 32)
		Me.txtMode.Name = "txtMode"
		Me.txtMode.ReadOnly = True
		Me.txtMode.Size = New System.Drawing.Size(80, 22)
		Me.txtMode.TabIndex = 35
		Me.txtMode.Text = ""
		'
		'AxDXYGraph1
		'
		Me.AxDXYGraph1.Enabled = True
		Me.AxDXYGraph1.Location = New System.Drawing.Point(8, 32)
		Me.AxDXYGraph1.Name = "AxDXYGraph1"
		Me.AxDXYGraph1.OcxState = CType(resources.GetObject("AxDXYGraph1.OcxState"), System.Windows.Forms.AxHost.State)
		Me.AxDXYGraph1.Size = New System.Drawing.Size(480, 312)
		Me.AxDXYGraph1.TabIndex = 37
		'
		'Label9
		'
		Me.Label9.Location = New System.Drawing.Point(16, 8)
		Me.Label9.Name = "Label9"
		Me.Label9.Size = New System.Drawing.Size(24, 16)
		Me.Label9.TabIndex = 31
		Me.Label9.Text = "PPS"
		'
		'MaxY
		'
		Me.MaxY.Location = New System.Drawing.Point(48, 8)
		Me.MaxY.Name = "MaxY"
		Me.MaxY.Size = New System.Drawing.Size(40, 16)
		Me.MaxY.TabIndex = 29
		Me.MaxY.Text = "1000"
		Me.MaxY.Visible = False
		'
		'Label12
		'
		Me.Label12.Location = New System.Drawing.Point(496, 232)
		Me.Label12.Name = "Label12"
		Me.Label12.Size = New System.Drawing.Size(48, 23)
		Me.Label12.TabIndex = 39
		Me.Label12.Text = "Tx:"
		Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
		'
		'txtTx
		'
		Me.txtTx.Location = New System.Drawing.Point(544, 232)
		Me.txtTx.Name = "txtTx"
		Me.txtTx.ReadOnly = True
		Me.txtTx.Size = New System.Drawing.Size(80, 22)
		Me.txtTx.TabIndex = 38
		Me.txtTx.Text = "0"
		'
		'GroupBox1
		'
		Me.GroupBox1.Controls.Add(Me.Label20)
		Me.GroupBox1.Controls.Add(Me.Label19)
		Me.GroupBox1.Controls.Add(Me.Label18)
		Me.GroupBox1.Controls.Add(Me.Label17)
		Me.GroupBox1.Controls.Add(Me.Label16)
		Me.GroupBox1.Controls.Add(Me.Label15)
		Me.GroupBox1.Controls.Add(Me.Label14)
		Me.GroupBox1.Controls.Add(Me.Button1)
		Me.GroupBox1.Controls.Add(Me.WDistance)
		Me.GroupBox1.Controls.Add(Me.WTdec)
		Me.GroupBox1.Controls.Add(Me.WTacc)
		Me.GroupBox1.Controls.Add(Me.WVSvdec)
		Me.GroupBox1.Controls.Add(Me.WVSvacc)
		Me.GroupBox1.Controls.Add(Me.WVmin)
		Me.GroupBox1.Controls.Add(Me.WVmax)
		Me.GroupBox1.Font = New System.Drawing.Font("新細明體", 12.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(136, Byte))
		Me.GroupBox1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.GroupBox1.Location = New System.Drawing.Point(632, 0)
		Me.GroupBox1.Name = "GroupBox1"
		Me.GroupBox1.Size = New System.Drawing.Size(136, 328)
		Me.GroupBox1.TabIndex = 51
		Me.GroupBox1.TabStop = False
		Me.GroupBox1.Text = "Parameter"
		'
		'Label20
		'
		Me.Label20.Location = New System.Drawing.Point(8, 296)
		Me.Label20.Name = "Label20"
		Me.Label20.Size = New System.Drawing.Size(32, 23)
		Me.Label20.TabIndex = 63
		Me.Label20.Text = "Dis:"
		Me.Label20.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
		'
		'Label19
		'
		Me.Label19.Location = New System.Drawing.Point(8, 264)
		Me.Label19.Name = "Label19"
		Me.Label19.Size = New System.Drawing.Size(48, 23)
		Me.Label19.TabIndex = 62
		Me.Label19.Text = "Tdec:"
		Me.Label19.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
		'
		'Label18
		'
		Me.Label18.Location = New System.Drawing.Point(8, 200)
		Me.Label18.Name = "Label18"
		Me.Label18.Size = New System.Drawing.Size(48, 23)
		Me.Label18.TabIndex = 61
		Me.Label18.Text = "Tacc:"
		Me.Label18.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
		'
		'Label17
		'
		Me.Label17.Location = New System.Drawing.Point(8, 168)
		Me.Label17.Name = "Label17"
		Me.Label17.Size = New System.Drawing.Size(48, 23)
		Me.Label17.TabIndex = 60
		Me.Label17.Text = "Tsdec:"
		Me.Label17.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
		'
		'Label16
		'
		Me.Label16.Location = New System.Drawing.Point(8, 136)
		Me.Label16.Name = "Label16"
		Me.Label16.Size = New System.Drawing.Size(48, 23)
		Me.Label16.TabIndex = 59
		Me.Label16.Text = "Tsacc:"
		Me.Label16.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
		'
		'Label15
		'
		Me.Label15.Location = New System.Drawing.Point(8, 104)
		Me.Label15.Name = "Label15"
		Me.Label15.Size = New System.Drawing.Size(48, 23)
		Me.Label15.TabIndex = 58
		Me.Label15.Text = "Vmin:"
		Me.Label15.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
		'
		'Label14
		'
		Me.Label14.Location = New System.Drawing.Point(8, 72)
		Me.Label14.Name = "Label14"
		Me.Label14.Size = New System.Drawing.Size(48, 23)
		Me.Label14.TabIndex = 57
		Me.Label14.Text = "Vmax:"
		Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
		'
		'Button1
		'
		Me.Button1.Location = New System.Drawing.Point(16, 24)
		Me.Button1.Name = "Button1"
		Me.Button1.Size = New System.Drawing.Size(96, 32)
		Me.Button1.TabIndex = 56
		Me.Button1.Text = "Run"
		'
		'WDistance
		'
		Me.WDistance.Font = New System.Drawing.Font("新細明體", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
		Me.WDistance.Location = New System.Drawing.Point(64, 296)
		Me.WDistance.Name = "WDistance"
		Me.WDistance.Size = New System.Drawing.Size(64, 22)
		Me.WDistance.TabIndex = 55
		Me.WDistance.Text = "0"
		'
		'WTdec
		'
		Me.WTdec.Font = New System.Drawing.Font("新細明體", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
		Me.WTdec.Location = New System.Drawing.Point(64, 264)
		Me.WTdec.Name = "WTdec"
		Me.WTdec.Size = New System.Drawing.Size(64, 22)
		Me.WTdec.TabIndex = 54
		Me.WTdec.Text = "0"
		'
		'WTacc
		'
		Me.WTacc.Font = New System.Drawing.Font("新細明體", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
		Me.WTacc.Location = New System.Drawing.Point(64, 200)
		Me.WTacc.Name = "WTacc"
		Me.WTacc.Size = New System.Drawing.Size(64, 22)
		Me.WTacc.TabIndex = 53
		Me.WTacc.Text = "0"
		'
		'WVSvdec
		'
		Me.WVSvdec.Font = New System.Drawing.Font("新細明體", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
		Me.WVSvdec.Location = New System.Drawing.Point(64, 168)
		Me.WVSvdec.Name = "WVSvdec"
		Me.WVSvdec.Size = New System.Drawing.Size(64, 22)
		Me.WVSvdec.TabIndex = 52
		Me.WVSvdec.Text = "0"
		'
		'WVSvacc
		'
		Me.WVSvacc.Font = New System.Drawing.Font("新細明體", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
		Me.WVSvacc.Location = New System.Drawing.Point(64, 136)
		Me.WVSvacc.Name = "WVSvacc"
		Me.WVSvacc.Size = New System.Drawing.Size(64, 22)
		Me.WVSvacc.TabIndex = 51
		Me.WVSvacc.Text = "0"
		'
		'WVmin
		'
		Me.WVmin.Font = New System.Drawing.Font("新細明體", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
		Me.WVmin.Location = New System.Drawing.Point(64, 104)
		Me.WVmin.Name = "WVmin"
		Me.WVmin.Size = New System.Drawing.Size(64, 22)
		Me.WVmin.TabIndex = 50
		Me.WVmin.Text = "0"
		'
		'WVmax
		'
		Me.WVmax.Font = New System.Drawing.Font("新細明體", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
		Me.WVmax.Location = New System.Drawing.Point(64, 72)
		Me.WVmax.Name = "WVmax"
		Me.WVmax.Size = New System.Drawing.Size(64, 22)
		Me.WVmax.TabIndex = 49
		Me.WVmax.Text = "0"
		'
		'ScrollYMax
		'
		Me.ScrollYMax.LargeChange = 1
		Me.ScrollYMax.Location = New System.Drawing.Point(304, 384)
		Me.ScrollYMax.Name = "ScrollYMax"
		Me.ScrollYMax.Size = New System.Drawing.Size(112, 24)
		Me.ScrollYMax.TabIndex = 72
		'
		'ScrollYMin
		'
		Me.ScrollYMin.LargeChange = 1
		Me.ScrollYMin.Location = New System.Drawing.Point(304, 352)
		Me.ScrollYMin.Name = "ScrollYMin"
		Me.ScrollYMin.Size = New System.Drawing.Size(112, 24)
		Me.ScrollYMin.TabIndex = 71
		'
		'Label25
		'
		Me.Label25.Font = New System.Drawing.Font("新細明體", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
		Me.Label25.Location = New System.Drawing.Point(256, 392)
		Me.Label25.Name = "Label25"
		Me.Label25.Size = New System.Drawing.Size(64, 16)
		Me.Label25.TabIndex = 70
		Me.Label25.Text = "Y-Max"
		'
		'Label24
		'
		Me.Label24.Font = New System.Drawing.Font("新細明體", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
		Me.Label24.Location = New System.Drawing.Point(256, 360)
		Me.Label24.Name = "Label24"
		Me.Label24.Size = New System.Drawing.Size(64, 16)
		Me.Label24.TabIndex = 69
		Me.Label24.Text = "Y-Min"
		'
		'ScrollXMin
		'
		Me.ScrollXMin.LargeChange = 1
		Me.ScrollXMin.Location = New System.Drawing.Point(96, 352)
		Me.ScrollXMin.Name = "ScrollXMin"
		Me.ScrollXMin.Size = New System.Drawing.Size(112, 24)
		Me.ScrollXMin.TabIndex = 66
		'
		'Label23
		'
		Me.Label23.Font = New System.Drawing.Font("新細明體", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
		Me.Label23.Location = New System.Drawing.Point(48, 392)
		Me.Label23.Name = "Label23"
		Me.Label23.Size = New System.Drawing.Size(48, 16)
		Me.Label23.TabIndex = 68
		Me.Label23.Text = "X-Max"
		'
		'Label22
		'
		Me.Label22.Font = New System.Drawing.Font("新細明體", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
		Me.Label22.Location = New System.Drawing.Point(48, 360)
		Me.Label22.Name = "Label22"
		Me.Label22.Size = New System.Drawing.Size(64, 16)
		Me.Label22.TabIndex = 67
		Me.Label22.Text = "X-Min"
		'
		'ScrollXMax
		'
		Me.ScrollXMax.LargeChange = 1
		Me.ScrollXMax.Location = New System.Drawing.Point(96, 384)
		Me.ScrollXMax.Name = "ScrollXMax"
		Me.ScrollXMax.Size = New System.Drawing.Size(112, 24)
		Me.ScrollXMax.TabIndex = 65
		'
		'SpeedProfile58b
		'
		Me.AutoScaleBaseSize = New System.Drawing.Size(5, 15)
		Me.BackColor = System.Drawing.SystemColors.Control
		Me.ClientSize = New System.Drawing.Size(770, 416)
		Me.Controls.Add(Me.ScrollYMax)
		Me.Controls.Add(Me.ScrollYMin)
		Me.Controls.Add(Me.Label25)
		Me.Controls.Add(Me.Label24)
		Me.Controls.Add(Me.ScrollXMin)
		Me.Controls.Add(Me.Label23)
		Me.Controls.Add(Me.Label22)
		Me.Controls.Add(Me.ScrollXMax)
		Me.Controls.Add(Me.GroupBox1)
		Me.Controls.Add(Me.Label12)
		Me.Controls.Add(Me.txtTx)
		Me.Controls.Add(Me.txtMode)
		Me.Controls.Add(Me.txtDistance)
		Me.Controls.Add(Me.txtTdec)
		Me.Controls.Add(Me.txtTacc)
		Me.Controls.Add(Me.txtVSvdec)
		Me.Controls.Add(Me.txtVSvacc)
		Me.Controls.Add(Me.txtVmin)
		Me.Controls.Add(Me.txtVmax)
		Me.Controls.Add(Me.txt_P_1)
		Me.Controls.Add(Me.txt_P_0)
		Me.Controls.Add(Me.AxDXYGraph1)
		Me.Controls.Add(Me.labMode)
		Me.Controls.Add(Me.Label11)
		Me.Controls.Add(Me.Label10)
		Me.Controls.Add(Me.Label9)
		Me.Controls.Add(Me.Label7)
		Me.Controls.Add(Me.Label8)
		Me.Controls.Add(Me.Label5)
		Me.Controls.Add(Me.Label6)
		Me.Controls.Add(Me.Label3)
		Me.Controls.Add(Me.Label4)
		Me.Controls.Add(Me.Label2)
		Me.Controls.Add(Me.Label1)
		Me.Controls.Add(Me.MaxY)
		Me.Controls.Add(Me.MaxX)
		Me.Cursor = System.Windows.Forms.Cursors.Default
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
		Me.Location = New System.Drawing.Point(3, 22)
		Me.MaximizeBox = False
		Me.MinimizeBox = False
		Me.Name = "SpeedProfile58b"
		Me.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
		Me.Text = "8158 Speed_Profile"
		Me.TopMost = True
		CType(Me.AxDXYGraph1, System.ComponentModel.ISupportInitialize).EndInit()
		Me.GroupBox1.ResumeLayout(False)
		Me.ResumeLayout(False)

	End Sub
#End Region 
End Class
