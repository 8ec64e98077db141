<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class SpeedProfile74b
#Region "Windows Form Designer generated code "
#Region "Windows Form Designer generated code "
    <System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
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
    <System.Diagnostics.DebuggerNonUserCode()> Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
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
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    Friend WithEvents ScrollXMax As System.Windows.Forms.HScrollBar
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents ScrollXMin As System.Windows.Forms.HScrollBar
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents txtTx As System.Windows.Forms.TextBox
    Friend WithEvents txtVmin As System.Windows.Forms.TextBox
    Friend WithEvents txtVmax As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents ScrollYMax As System.Windows.Forms.HScrollBar
    Friend WithEvents ScrollYMin As System.Windows.Forms.HScrollBar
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
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents txtMode As System.Windows.Forms.TextBox
    Friend WithEvents txtDistance As System.Windows.Forms.TextBox
    Friend WithEvents txtTdec As System.Windows.Forms.TextBox
    Friend WithEvents txtTacc As System.Windows.Forms.TextBox
    Friend WithEvents txtVSvdec As System.Windows.Forms.TextBox
    Friend WithEvents txtVSvacc As System.Windows.Forms.TextBox
    Friend WithEvents txt_P_1 As System.Windows.Forms.TextBox
    Friend WithEvents txt_P_0 As System.Windows.Forms.TextBox
    Friend WithEvents AxDXYGraph1 As AxDBGRAPHLib.AxDXYGraph
    Friend WithEvents labMode As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents MaxY As System.Windows.Forms.Label
    Friend WithEvents MaxX As System.Windows.Forms.Label
    Dim Pstart(1) As Double
    Dim Pend(1) As Double
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(SpeedProfile74b))
        Me.ScrollXMax = New System.Windows.Forms.HScrollBar
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label25 = New System.Windows.Forms.Label
        Me.Label24 = New System.Windows.Forms.Label
        Me.ScrollXMin = New System.Windows.Forms.HScrollBar
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.Label23 = New System.Windows.Forms.Label
        Me.Label22 = New System.Windows.Forms.Label
        Me.txtTx = New System.Windows.Forms.TextBox
        Me.txtVmin = New System.Windows.Forms.TextBox
        Me.txtVmax = New System.Windows.Forms.TextBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.ScrollYMax = New System.Windows.Forms.HScrollBar
        Me.ScrollYMin = New System.Windows.Forms.HScrollBar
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
        Me.Label12 = New System.Windows.Forms.Label
        Me.txtMode = New System.Windows.Forms.TextBox
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.txtDistance = New System.Windows.Forms.TextBox
        Me.txtTdec = New System.Windows.Forms.TextBox
        Me.txtTacc = New System.Windows.Forms.TextBox
        Me.txtVSvdec = New System.Windows.Forms.TextBox
        Me.txtVSvacc = New System.Windows.Forms.TextBox
        Me.txt_P_1 = New System.Windows.Forms.TextBox
        Me.txt_P_0 = New System.Windows.Forms.TextBox
        Me.AxDXYGraph1 = New AxDBGRAPHLib.AxDXYGraph
        Me.labMode = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.MaxY = New System.Windows.Forms.Label
        Me.MaxX = New System.Windows.Forms.Label
        Me.GroupBox1.SuspendLayout()
        CType(Me.AxDXYGraph1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ScrollXMax
        '
        Me.ScrollXMax.LargeChange = 1
        Me.ScrollXMax.Location = New System.Drawing.Point(93, 388)
        Me.ScrollXMax.Name = "ScrollXMax"
        Me.ScrollXMax.Size = New System.Drawing.Size(112, 24)
        Me.ScrollXMax.TabIndex = 101
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(93, 12)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(48, 23)
        Me.Label1.TabIndex = 75
        Me.Label1.Text = "X:"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label1.Visible = False
        '
        'Label25
        '
        Me.Label25.Font = New System.Drawing.Font("新細明體", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.Label25.Location = New System.Drawing.Point(253, 396)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(64, 16)
        Me.Label25.TabIndex = 106
        Me.Label25.Text = "Y-Max"
        '
        'Label24
        '
        Me.Label24.Font = New System.Drawing.Font("新細明體", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.Label24.Location = New System.Drawing.Point(253, 364)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(64, 16)
        Me.Label24.TabIndex = 105
        Me.Label24.Text = "Y-Min"
        '
        'ScrollXMin
        '
        Me.ScrollXMin.LargeChange = 1
        Me.ScrollXMin.Location = New System.Drawing.Point(93, 356)
        Me.ScrollXMin.Name = "ScrollXMin"
        Me.ScrollXMin.Size = New System.Drawing.Size(112, 24)
        Me.ScrollXMin.TabIndex = 102
        '
        'Label23
        '
        Me.Label23.Font = New System.Drawing.Font("新細明體", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.Label23.Location = New System.Drawing.Point(45, 396)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(48, 16)
        Me.Label23.TabIndex = 104
        Me.Label23.Text = "X-Max"
        '
        'Label22
        '
        Me.Label22.Font = New System.Drawing.Font("新細明體", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.Label22.Location = New System.Drawing.Point(45, 364)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(64, 16)
        Me.Label22.TabIndex = 103
        Me.Label22.Text = "X-Min"
        '
        'txtTx
        '
        Me.txtTx.Location = New System.Drawing.Point(541, 236)
        Me.txtTx.Name = "txtTx"
        Me.txtTx.ReadOnly = True
        Me.txtTx.Size = New System.Drawing.Size(80, 22)
        Me.txtTx.TabIndex = 98
        Me.txtTx.Text = "0"
        '
        'txtVmin
        '
        Me.txtVmin.Location = New System.Drawing.Point(541, 108)
        Me.txtVmin.Name = "txtVmin"
        Me.txtVmin.ReadOnly = True
        Me.txtVmin.Size = New System.Drawing.Size(80, 22)
        Me.txtVmin.TabIndex = 78
        Me.txtVmin.Text = "0"
        '
        'txtVmax
        '
        Me.txtVmax.Location = New System.Drawing.Point(541, 76)
        Me.txtVmax.Name = "txtVmax"
        Me.txtVmax.ReadOnly = True
        Me.txtVmax.Size = New System.Drawing.Size(80, 22)
        Me.txtVmax.TabIndex = 77
        Me.txtVmax.Text = "0"
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(493, 172)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(48, 23)
        Me.Label5.TabIndex = 84
        Me.Label5.Text = "VSvdec:"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(493, 140)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(48, 23)
        Me.Label6.TabIndex = 83
        Me.Label6.Text = "VSvacc:"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(493, 108)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(48, 23)
        Me.Label3.TabIndex = 80
        Me.Label3.Text = "Vmin:"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(493, 76)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(48, 23)
        Me.Label4.TabIndex = 79
        Me.Label4.Text = "Vmax:"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(229, 12)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(48, 23)
        Me.Label2.TabIndex = 76
        Me.Label2.Text = "Y:"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label2.Visible = False
        '
        'ScrollYMax
        '
        Me.ScrollYMax.LargeChange = 1
        Me.ScrollYMax.Location = New System.Drawing.Point(301, 388)
        Me.ScrollYMax.Name = "ScrollYMax"
        Me.ScrollYMax.Size = New System.Drawing.Size(112, 24)
        Me.ScrollYMax.TabIndex = 108
        '
        'ScrollYMin
        '
        Me.ScrollYMin.LargeChange = 1
        Me.ScrollYMin.Location = New System.Drawing.Point(301, 356)
        Me.ScrollYMin.Name = "ScrollYMin"
        Me.ScrollYMin.Size = New System.Drawing.Size(112, 24)
        Me.ScrollYMin.TabIndex = 107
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
        Me.GroupBox1.Location = New System.Drawing.Point(629, 4)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(136, 328)
        Me.GroupBox1.TabIndex = 100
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
        'Label12
        '
        Me.Label12.Location = New System.Drawing.Point(493, 236)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(48, 23)
        Me.Label12.TabIndex = 99
        Me.Label12.Text = "Tx:"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtMode
        '
        Me.txtMode.Location = New System.Drawing.Point(541, 36)
        Me.txtMode.Name = "txtMode"
        Me.txtMode.ReadOnly = True
        Me.txtMode.Size = New System.Drawing.Size(80, 22)
        Me.txtMode.TabIndex = 95
        Me.txtMode.Text = ""
        '
        'txtDistance
        '
        Me.txtDistance.Location = New System.Drawing.Point(541, 300)
        Me.txtDistance.Name = "txtDistance"
        Me.txtDistance.ReadOnly = True
        Me.txtDistance.Size = New System.Drawing.Size(80, 22)
        Me.txtDistance.TabIndex = 93
        Me.txtDistance.Text = "0"
        '
        'txtTdec
        '
        Me.txtTdec.Location = New System.Drawing.Point(541, 268)
        Me.txtTdec.Name = "txtTdec"
        Me.txtTdec.ReadOnly = True
        Me.txtTdec.Size = New System.Drawing.Size(80, 22)
        Me.txtTdec.TabIndex = 86
        Me.txtTdec.Text = "0"
        '
        'txtTacc
        '
        Me.txtTacc.Location = New System.Drawing.Point(541, 204)
        Me.txtTacc.Name = "txtTacc"
        Me.txtTacc.ReadOnly = True
        Me.txtTacc.Size = New System.Drawing.Size(80, 22)
        Me.txtTacc.TabIndex = 85
        Me.txtTacc.Text = "0"
        '
        'txtVSvdec
        '
        Me.txtVSvdec.Location = New System.Drawing.Point(541, 172)
        Me.txtVSvdec.Name = "txtVSvdec"
        Me.txtVSvdec.ReadOnly = True
        Me.txtVSvdec.Size = New System.Drawing.Size(80, 22)
        Me.txtVSvdec.TabIndex = 82
        Me.txtVSvdec.Text = "0"
        '
        'txtVSvacc
        '
        Me.txtVSvacc.Location = New System.Drawing.Point(541, 140)
        Me.txtVSvacc.Name = "txtVSvacc"
        Me.txtVSvacc.ReadOnly = True
        Me.txtVSvacc.Size = New System.Drawing.Size(80, 22)
        Me.txtVSvacc.TabIndex = 81
        Me.txtVSvacc.Text = "0"
        '
        'txt_P_1
        '
        Me.txt_P_1.Location = New System.Drawing.Point(277, 12)
        Me.txt_P_1.Name = "txt_P_1"
        Me.txt_P_1.ReadOnly = True
        Me.txt_P_1.Size = New System.Drawing.Size(80, 22)
        Me.txt_P_1.TabIndex = 74
        Me.txt_P_1.Text = "0"
        Me.txt_P_1.Visible = False
        '
        'txt_P_0
        '
        Me.txt_P_0.Location = New System.Drawing.Point(141, 12)
        Me.txt_P_0.Name = "txt_P_0"
        Me.txt_P_0.ReadOnly = True
        Me.txt_P_0.Size = New System.Drawing.Size(80, 22)
        Me.txt_P_0.TabIndex = 73
        Me.txt_P_0.Text = "0"
        Me.txt_P_0.Visible = False
        '
        'AxDXYGraph1
        '
        Me.AxDXYGraph1.Enabled = True
        Me.AxDXYGraph1.Location = New System.Drawing.Point(5, 36)
        Me.AxDXYGraph1.Name = "AxDXYGraph1"
        Me.AxDXYGraph1.OcxState = CType(resources.GetObject("AxDXYGraph1.OcxState"), System.Windows.Forms.AxHost.State)
        Me.AxDXYGraph1.Size = New System.Drawing.Size(480, 312)
        Me.AxDXYGraph1.TabIndex = 97
        '
        'labMode
        '
        Me.labMode.Location = New System.Drawing.Point(493, 36)
        Me.labMode.Name = "labMode"
        Me.labMode.Size = New System.Drawing.Size(48, 23)
        Me.labMode.TabIndex = 96
        Me.labMode.Text = "Mode:"
        Me.labMode.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label11
        '
        Me.Label11.Location = New System.Drawing.Point(493, 300)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(48, 23)
        Me.Label11.TabIndex = 94
        Me.Label11.Text = "Distance:"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label10
        '
        Me.Label10.Location = New System.Drawing.Point(485, 324)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(24, 16)
        Me.Label10.TabIndex = 92
        Me.Label10.Text = "Sec"
        '
        'Label9
        '
        Me.Label9.Location = New System.Drawing.Point(13, 12)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(24, 16)
        Me.Label9.TabIndex = 91
        Me.Label9.Text = "PPS"
        '
        'Label7
        '
        Me.Label7.Location = New System.Drawing.Point(493, 268)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(48, 23)
        Me.Label7.TabIndex = 88
        Me.Label7.Text = "Tdec:"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label8
        '
        Me.Label8.Location = New System.Drawing.Point(493, 204)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(48, 23)
        Me.Label8.TabIndex = 87
        Me.Label8.Text = "Tacc:"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'MaxY
        '
        Me.MaxY.Location = New System.Drawing.Point(45, 12)
        Me.MaxY.Name = "MaxY"
        Me.MaxY.Size = New System.Drawing.Size(40, 16)
        Me.MaxY.TabIndex = 89
        Me.MaxY.Text = "1000"
        Me.MaxY.Visible = False
        '
        'MaxX
        '
        Me.MaxX.Location = New System.Drawing.Point(485, 340)
        Me.MaxX.Name = "MaxX"
        Me.MaxX.Size = New System.Drawing.Size(40, 16)
        Me.MaxX.TabIndex = 90
        Me.MaxX.Text = "1000"
        '
        'SpeedProfile74b
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 15)
        Me.ClientSize = New System.Drawing.Size(770, 416)
        Me.Controls.Add(Me.Label25)
        Me.Controls.Add(Me.Label24)
        Me.Controls.Add(Me.ScrollXMin)
        Me.Controls.Add(Me.Label23)
        Me.Controls.Add(Me.Label22)
        Me.Controls.Add(Me.txtTx)
        Me.Controls.Add(Me.txtVmin)
        Me.Controls.Add(Me.txtVmax)
        Me.Controls.Add(Me.txtMode)
        Me.Controls.Add(Me.txtDistance)
        Me.Controls.Add(Me.txtTdec)
        Me.Controls.Add(Me.txtTacc)
        Me.Controls.Add(Me.txtVSvdec)
        Me.Controls.Add(Me.txtVSvacc)
        Me.Controls.Add(Me.txt_P_1)
        Me.Controls.Add(Me.txt_P_0)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.ScrollYMax)
        Me.Controls.Add(Me.ScrollYMin)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.AxDXYGraph1)
        Me.Controls.Add(Me.labMode)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.MaxY)
        Me.Controls.Add(Me.MaxX)
        Me.Controls.Add(Me.ScrollXMax)
        Me.Controls.Add(Me.Label1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Location = New System.Drawing.Point(3, 22)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "SpeedProfile74b"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "8174 Speed_Profile"
        Me.TopMost = True
        CType(Me.AxDXYGraph1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
#End Region
#Region "Upgrade Support "
    Private Shared m_vb6FormDefInstance As SpeedProfile74b
    Private Shared m_InitializingDefInstance As Boolean
    Public Shared Property DefInstance() As SpeedProfile74b
        Get
            If m_vb6FormDefInstance Is Nothing OrElse m_vb6FormDefInstance.IsDisposed Then
                m_InitializingDefInstance = True
                m_vb6FormDefInstance = New SpeedProfile74b()
                m_InitializingDefInstance = False
            End If
            DefInstance = m_vb6FormDefInstance
        End Get
        Set(ByVal Value As SpeedProfile74b)
            m_vb6FormDefInstance = Value
        End Set
    End Property
#End Region
#End Region

End Class
