Partial Friend Class DB8152CompTab58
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
    Public WithEvents lab_cmp_enable As System.Windows.Forms.Label
    Public WithEvents lab_rcmpa As System.Windows.Forms.Label
    Public WithEvents lab_rcmpamode As System.Windows.Forms.Label
    Public WithEvents lab_rcmpb As System.Windows.Forms.Label
    Public WithEvents lab_rcmpbmode As System.Windows.Forms.Label
    Public WithEvents lab_cmp_logic As System.Windows.Forms.Label
    Public WithEvents lab_CMP0 As System.Windows.Forms.Label
    Public WithEvents cmp_enable0 As System.Windows.Forms.CheckBox
    Public WithEvents rcmpa0 As System.Windows.Forms.TextBox
    Public WithEvents rcmpamode0 As System.Windows.Forms.TextBox
    Public WithEvents rcmpb0 As System.Windows.Forms.TextBox
    Public WithEvents rcmpbmode0 As System.Windows.Forms.TextBox
    Public WithEvents cmp_logic0 As System.Windows.Forms.CheckBox
    Public WithEvents lab_CMP1 As System.Windows.Forms.Label
    Public WithEvents cmp_enable1 As System.Windows.Forms.CheckBox
    Public WithEvents rcmpa1 As System.Windows.Forms.TextBox
    Public WithEvents rcmpamode1 As System.Windows.Forms.TextBox
    Public WithEvents rcmpb1 As System.Windows.Forms.TextBox
    Public WithEvents rcmpbmode1 As System.Windows.Forms.TextBox
    Public WithEvents cmp_logic1 As System.Windows.Forms.CheckBox
    Public WithEvents lab_CMP2 As System.Windows.Forms.Label
    Public WithEvents cmp_enable2 As System.Windows.Forms.CheckBox
    Public WithEvents rcmpa2 As System.Windows.Forms.TextBox
    Public WithEvents rcmpamode2 As System.Windows.Forms.TextBox
    Public WithEvents rcmpb2 As System.Windows.Forms.TextBox
    Public WithEvents rcmpbmode2 As System.Windows.Forms.TextBox
    Public WithEvents cmp_logic2 As System.Windows.Forms.CheckBox
    Public WithEvents lab_CMP3 As System.Windows.Forms.Label
    Public WithEvents cmp_enable3 As System.Windows.Forms.CheckBox
    Public WithEvents rcmpa3 As System.Windows.Forms.TextBox
    Public WithEvents rcmpamode3 As System.Windows.Forms.TextBox
    Public WithEvents rcmpb3 As System.Windows.Forms.TextBox
    Public WithEvents rcmpbmode3 As System.Windows.Forms.TextBox
    Public WithEvents cmp_logic3 As System.Windows.Forms.CheckBox
    Public WithEvents lab_CMP4 As System.Windows.Forms.Label
    Public WithEvents cmp_enable4 As System.Windows.Forms.CheckBox
    Public WithEvents rcmpa4 As System.Windows.Forms.TextBox
    Public WithEvents rcmpamode4 As System.Windows.Forms.TextBox
    Public WithEvents rcmpb4 As System.Windows.Forms.TextBox
    Public WithEvents rcmpbmode4 As System.Windows.Forms.TextBox
    Public WithEvents cmp_logic4 As System.Windows.Forms.CheckBox
    Public WithEvents lab_CMP5 As System.Windows.Forms.Label
    Public WithEvents cmp_enable5 As System.Windows.Forms.CheckBox
    Public WithEvents rcmpa5 As System.Windows.Forms.TextBox
    Public WithEvents rcmpamode5 As System.Windows.Forms.TextBox
    Public WithEvents rcmpb5 As System.Windows.Forms.TextBox
    Public WithEvents rcmpbmode5 As System.Windows.Forms.TextBox
    Public WithEvents cmp_logic5 As System.Windows.Forms.CheckBox
    Public WithEvents lab_CMP6 As System.Windows.Forms.Label
    Public WithEvents cmp_enable6 As System.Windows.Forms.CheckBox
    Public WithEvents rcmpa6 As System.Windows.Forms.TextBox
    Public WithEvents rcmpamode6 As System.Windows.Forms.TextBox
    Public WithEvents rcmpb6 As System.Windows.Forms.TextBox
    Public WithEvents rcmpbmode6 As System.Windows.Forms.TextBox
    Public WithEvents cmp_logic6 As System.Windows.Forms.CheckBox
    Public WithEvents lab_CMP7 As System.Windows.Forms.Label
    Public WithEvents cmp_enable7 As System.Windows.Forms.CheckBox
    Public WithEvents rcmpa7 As System.Windows.Forms.TextBox
    Public WithEvents rcmpamode7 As System.Windows.Forms.TextBox
    Public WithEvents rcmpb7 As System.Windows.Forms.TextBox
    Public WithEvents rcmpbmode7 As System.Windows.Forms.TextBox
    Public WithEvents cmp_logic7 As System.Windows.Forms.CheckBox
    Public WithEvents Save_Config As System.Windows.Forms.Button
    Public WithEvents Close_Renamed As System.Windows.Forms.Button
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.Card_Label = New System.Windows.Forms.Label
        Me.lab_cmp_enable = New System.Windows.Forms.Label
        Me.lab_rcmpa = New System.Windows.Forms.Label
        Me.lab_rcmpamode = New System.Windows.Forms.Label
        Me.lab_rcmpb = New System.Windows.Forms.Label
        Me.lab_rcmpbmode = New System.Windows.Forms.Label
        Me.lab_cmp_logic = New System.Windows.Forms.Label
        Me.lab_CMP0 = New System.Windows.Forms.Label
        Me.cmp_enable0 = New System.Windows.Forms.CheckBox
        Me.rcmpa0 = New System.Windows.Forms.TextBox
        Me.rcmpamode0 = New System.Windows.Forms.TextBox
        Me.rcmpb0 = New System.Windows.Forms.TextBox
        Me.rcmpbmode0 = New System.Windows.Forms.TextBox
        Me.cmp_logic0 = New System.Windows.Forms.CheckBox
        Me.lab_CMP1 = New System.Windows.Forms.Label
        Me.cmp_enable1 = New System.Windows.Forms.CheckBox
        Me.rcmpa1 = New System.Windows.Forms.TextBox
        Me.rcmpamode1 = New System.Windows.Forms.TextBox
        Me.rcmpb1 = New System.Windows.Forms.TextBox
        Me.rcmpbmode1 = New System.Windows.Forms.TextBox
        Me.cmp_logic1 = New System.Windows.Forms.CheckBox
        Me.lab_CMP2 = New System.Windows.Forms.Label
        Me.cmp_enable2 = New System.Windows.Forms.CheckBox
        Me.rcmpa2 = New System.Windows.Forms.TextBox
        Me.rcmpamode2 = New System.Windows.Forms.TextBox
        Me.rcmpb2 = New System.Windows.Forms.TextBox
        Me.rcmpbmode2 = New System.Windows.Forms.TextBox
        Me.cmp_logic2 = New System.Windows.Forms.CheckBox
        Me.lab_CMP3 = New System.Windows.Forms.Label
        Me.cmp_enable3 = New System.Windows.Forms.CheckBox
        Me.rcmpa3 = New System.Windows.Forms.TextBox
        Me.rcmpamode3 = New System.Windows.Forms.TextBox
        Me.rcmpb3 = New System.Windows.Forms.TextBox
        Me.rcmpbmode3 = New System.Windows.Forms.TextBox
        Me.cmp_logic3 = New System.Windows.Forms.CheckBox
        Me.lab_CMP4 = New System.Windows.Forms.Label
        Me.cmp_enable4 = New System.Windows.Forms.CheckBox
        Me.rcmpa4 = New System.Windows.Forms.TextBox
        Me.rcmpamode4 = New System.Windows.Forms.TextBox
        Me.rcmpb4 = New System.Windows.Forms.TextBox
        Me.rcmpbmode4 = New System.Windows.Forms.TextBox
        Me.cmp_logic4 = New System.Windows.Forms.CheckBox
        Me.lab_CMP5 = New System.Windows.Forms.Label
        Me.cmp_enable5 = New System.Windows.Forms.CheckBox
        Me.rcmpa5 = New System.Windows.Forms.TextBox
        Me.rcmpamode5 = New System.Windows.Forms.TextBox
        Me.rcmpb5 = New System.Windows.Forms.TextBox
        Me.rcmpbmode5 = New System.Windows.Forms.TextBox
        Me.cmp_logic5 = New System.Windows.Forms.CheckBox
        Me.lab_CMP6 = New System.Windows.Forms.Label
        Me.cmp_enable6 = New System.Windows.Forms.CheckBox
        Me.rcmpa6 = New System.Windows.Forms.TextBox
        Me.rcmpamode6 = New System.Windows.Forms.TextBox
        Me.rcmpb6 = New System.Windows.Forms.TextBox
        Me.rcmpbmode6 = New System.Windows.Forms.TextBox
        Me.cmp_logic6 = New System.Windows.Forms.CheckBox
        Me.lab_CMP7 = New System.Windows.Forms.Label
        Me.cmp_enable7 = New System.Windows.Forms.CheckBox
        Me.rcmpa7 = New System.Windows.Forms.TextBox
        Me.rcmpamode7 = New System.Windows.Forms.TextBox
        Me.rcmpb7 = New System.Windows.Forms.TextBox
        Me.rcmpbmode7 = New System.Windows.Forms.TextBox
        Me.cmp_logic7 = New System.Windows.Forms.CheckBox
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
        'lab_cmp_enable
        '
        Me.lab_cmp_enable.Location = New System.Drawing.Point(64, 32)
        Me.lab_cmp_enable.Name = "lab_cmp_enable"
        Me.lab_cmp_enable.Size = New System.Drawing.Size(70, 20)
        Me.lab_cmp_enable.TabIndex = 1
        Me.lab_cmp_enable.Text = "Enable"
        '
        'lab_rcmpa
        '
        Me.lab_rcmpa.Location = New System.Drawing.Point(140, 32)
        Me.lab_rcmpa.Name = "lab_rcmpa"
        Me.lab_rcmpa.Size = New System.Drawing.Size(88, 20)
        Me.lab_rcmpa.TabIndex = 2
        Me.lab_rcmpa.Text = "Compare A"
        '
        'lab_rcmpamode
        '
        Me.lab_rcmpamode.Location = New System.Drawing.Point(236, 32)
        Me.lab_rcmpamode.Name = "lab_rcmpamode"
        Me.lab_rcmpamode.Size = New System.Drawing.Size(70, 20)
        Me.lab_rcmpamode.TabIndex = 3
        Me.lab_rcmpamode.Text = "A mode"
        '
        'lab_rcmpb
        '
        Me.lab_rcmpb.Location = New System.Drawing.Point(312, 32)
        Me.lab_rcmpb.Name = "lab_rcmpb"
        Me.lab_rcmpb.Size = New System.Drawing.Size(88, 20)
        Me.lab_rcmpb.TabIndex = 4
        Me.lab_rcmpb.Text = "Compare B"
        '
        'lab_rcmpbmode
        '
        Me.lab_rcmpbmode.Location = New System.Drawing.Point(408, 32)
        Me.lab_rcmpbmode.Name = "lab_rcmpbmode"
        Me.lab_rcmpbmode.Size = New System.Drawing.Size(70, 20)
        Me.lab_rcmpbmode.TabIndex = 5
        Me.lab_rcmpbmode.Text = "B mode"
        '
        'lab_cmp_logic
        '
        Me.lab_cmp_logic.Location = New System.Drawing.Point(484, 32)
        Me.lab_cmp_logic.Name = "lab_cmp_logic"
        Me.lab_cmp_logic.Size = New System.Drawing.Size(90, 20)
        Me.lab_cmp_logic.TabIndex = 6
        Me.lab_cmp_logic.Text = "Logic"
        '
        'lab_CMP0
        '
        Me.lab_CMP0.Location = New System.Drawing.Point(8, 59)
        Me.lab_CMP0.Name = "lab_CMP0"
        Me.lab_CMP0.Size = New System.Drawing.Size(52, 20)
        Me.lab_CMP0.TabIndex = 7
        Me.lab_CMP0.Text = "CMP0"
        '
        'cmp_enable0
        '
        Me.cmp_enable0.Location = New System.Drawing.Point(64, 56)
        Me.cmp_enable0.Name = "cmp_enable0"
        Me.cmp_enable0.Size = New System.Drawing.Size(70, 22)
        Me.cmp_enable0.TabIndex = 8
        '
        'rcmpa0
        '
        Me.rcmpa0.Location = New System.Drawing.Point(140, 56)
        Me.rcmpa0.Name = "rcmpa0"
        Me.rcmpa0.Size = New System.Drawing.Size(88, 22)
        Me.rcmpa0.TabIndex = 9
        '
        'rcmpamode0
        '
        Me.rcmpamode0.Location = New System.Drawing.Point(236, 56)
        Me.rcmpamode0.Name = "rcmpamode0"
        Me.rcmpamode0.Size = New System.Drawing.Size(70, 22)
        Me.rcmpamode0.TabIndex = 10
        '
        'rcmpb0
        '
        Me.rcmpb0.Location = New System.Drawing.Point(312, 56)
        Me.rcmpb0.Name = "rcmpb0"
        Me.rcmpb0.Size = New System.Drawing.Size(88, 22)
        Me.rcmpb0.TabIndex = 11
        '
        'rcmpbmode0
        '
        Me.rcmpbmode0.Location = New System.Drawing.Point(408, 56)
        Me.rcmpbmode0.Name = "rcmpbmode0"
        Me.rcmpbmode0.Size = New System.Drawing.Size(70, 22)
        Me.rcmpbmode0.TabIndex = 12
        '
        'cmp_logic0
        '
        Me.cmp_logic0.Location = New System.Drawing.Point(484, 56)
        Me.cmp_logic0.Name = "cmp_logic0"
        Me.cmp_logic0.Size = New System.Drawing.Size(90, 22)
        Me.cmp_logic0.TabIndex = 13
        Me.cmp_logic0.Text = "Active High"
        '
        'lab_CMP1
        '
        Me.lab_CMP1.Location = New System.Drawing.Point(8, 87)
        Me.lab_CMP1.Name = "lab_CMP1"
        Me.lab_CMP1.Size = New System.Drawing.Size(52, 20)
        Me.lab_CMP1.TabIndex = 14
        Me.lab_CMP1.Text = "CMP1"
        '
        'cmp_enable1
        '
        Me.cmp_enable1.Location = New System.Drawing.Point(64, 84)
        Me.cmp_enable1.Name = "cmp_enable1"
        Me.cmp_enable1.Size = New System.Drawing.Size(70, 22)
        Me.cmp_enable1.TabIndex = 15
        '
        'rcmpa1
        '
        Me.rcmpa1.Location = New System.Drawing.Point(140, 84)
        Me.rcmpa1.Name = "rcmpa1"
        Me.rcmpa1.Size = New System.Drawing.Size(88, 22)
        Me.rcmpa1.TabIndex = 16
        '
        'rcmpamode1
        '
        Me.rcmpamode1.Location = New System.Drawing.Point(236, 84)
        Me.rcmpamode1.Name = "rcmpamode1"
        Me.rcmpamode1.Size = New System.Drawing.Size(70, 22)
        Me.rcmpamode1.TabIndex = 17
        '
        'rcmpb1
        '
        Me.rcmpb1.Location = New System.Drawing.Point(312, 84)
        Me.rcmpb1.Name = "rcmpb1"
        Me.rcmpb1.Size = New System.Drawing.Size(88, 22)
        Me.rcmpb1.TabIndex = 18
        '
        'rcmpbmode1
        '
        Me.rcmpbmode1.Location = New System.Drawing.Point(408, 84)
        Me.rcmpbmode1.Name = "rcmpbmode1"
        Me.rcmpbmode1.Size = New System.Drawing.Size(70, 22)
        Me.rcmpbmode1.TabIndex = 19
        '
        'cmp_logic1
        '
        Me.cmp_logic1.Location = New System.Drawing.Point(484, 84)
        Me.cmp_logic1.Name = "cmp_logic1"
        Me.cmp_logic1.Size = New System.Drawing.Size(90, 22)
        Me.cmp_logic1.TabIndex = 20
        Me.cmp_logic1.Text = "Active High"
        '
        'lab_CMP2
        '
        Me.lab_CMP2.Location = New System.Drawing.Point(8, 115)
        Me.lab_CMP2.Name = "lab_CMP2"
        Me.lab_CMP2.Size = New System.Drawing.Size(52, 20)
        Me.lab_CMP2.TabIndex = 21
        Me.lab_CMP2.Text = "CMP2"
        '
        'cmp_enable2
        '
        Me.cmp_enable2.Location = New System.Drawing.Point(64, 112)
        Me.cmp_enable2.Name = "cmp_enable2"
        Me.cmp_enable2.Size = New System.Drawing.Size(70, 22)
        Me.cmp_enable2.TabIndex = 22
        '
        'rcmpa2
        '
        Me.rcmpa2.Location = New System.Drawing.Point(140, 112)
        Me.rcmpa2.Name = "rcmpa2"
        Me.rcmpa2.Size = New System.Drawing.Size(88, 22)
        Me.rcmpa2.TabIndex = 23
        '
        'rcmpamode2
        '
        Me.rcmpamode2.Location = New System.Drawing.Point(236, 112)
        Me.rcmpamode2.Name = "rcmpamode2"
        Me.rcmpamode2.Size = New System.Drawing.Size(70, 22)
        Me.rcmpamode2.TabIndex = 24
        '
        'rcmpb2
        '
        Me.rcmpb2.Location = New System.Drawing.Point(312, 112)
        Me.rcmpb2.Name = "rcmpb2"
        Me.rcmpb2.Size = New System.Drawing.Size(88, 22)
        Me.rcmpb2.TabIndex = 25
        '
        'rcmpbmode2
        '
        Me.rcmpbmode2.Location = New System.Drawing.Point(408, 112)
        Me.rcmpbmode2.Name = "rcmpbmode2"
        Me.rcmpbmode2.Size = New System.Drawing.Size(70, 22)
        Me.rcmpbmode2.TabIndex = 26
        '
        'cmp_logic2
        '
        Me.cmp_logic2.Location = New System.Drawing.Point(484, 112)
        Me.cmp_logic2.Name = "cmp_logic2"
        Me.cmp_logic2.Size = New System.Drawing.Size(90, 22)
        Me.cmp_logic2.TabIndex = 27
        Me.cmp_logic2.Text = "Active High"
        '
        'lab_CMP3
        '
        Me.lab_CMP3.Location = New System.Drawing.Point(8, 143)
        Me.lab_CMP3.Name = "lab_CMP3"
        Me.lab_CMP3.Size = New System.Drawing.Size(52, 20)
        Me.lab_CMP3.TabIndex = 28
        Me.lab_CMP3.Text = "CMP3"
        '
        'cmp_enable3
        '
        Me.cmp_enable3.Location = New System.Drawing.Point(64, 140)
        Me.cmp_enable3.Name = "cmp_enable3"
        Me.cmp_enable3.Size = New System.Drawing.Size(70, 22)
        Me.cmp_enable3.TabIndex = 29
        '
        'rcmpa3
        '
        Me.rcmpa3.Location = New System.Drawing.Point(140, 140)
        Me.rcmpa3.Name = "rcmpa3"
        Me.rcmpa3.Size = New System.Drawing.Size(88, 22)
        Me.rcmpa3.TabIndex = 30
        '
        'rcmpamode3
        '
        Me.rcmpamode3.Location = New System.Drawing.Point(236, 140)
        Me.rcmpamode3.Name = "rcmpamode3"
        Me.rcmpamode3.Size = New System.Drawing.Size(70, 22)
        Me.rcmpamode3.TabIndex = 31
        '
        'rcmpb3
        '
        Me.rcmpb3.Location = New System.Drawing.Point(312, 140)
        Me.rcmpb3.Name = "rcmpb3"
        Me.rcmpb3.Size = New System.Drawing.Size(88, 22)
        Me.rcmpb3.TabIndex = 32
        '
        'rcmpbmode3
        '
        Me.rcmpbmode3.Location = New System.Drawing.Point(408, 140)
        Me.rcmpbmode3.Name = "rcmpbmode3"
        Me.rcmpbmode3.Size = New System.Drawing.Size(70, 22)
        Me.rcmpbmode3.TabIndex = 33
        '
        'cmp_logic3
        '
        Me.cmp_logic3.Location = New System.Drawing.Point(484, 140)
        Me.cmp_logic3.Name = "cmp_logic3"
        Me.cmp_logic3.Size = New System.Drawing.Size(90, 22)
        Me.cmp_logic3.TabIndex = 34
        Me.cmp_logic3.Text = "Active High"
        '
        'lab_CMP4
        '
        Me.lab_CMP4.Location = New System.Drawing.Point(8, 171)
        Me.lab_CMP4.Name = "lab_CMP4"
        Me.lab_CMP4.Size = New System.Drawing.Size(52, 20)
        Me.lab_CMP4.TabIndex = 35
        Me.lab_CMP4.Text = "CMP4"
        '
        'cmp_enable4
        '
        Me.cmp_enable4.Location = New System.Drawing.Point(64, 168)
        Me.cmp_enable4.Name = "cmp_enable4"
        Me.cmp_enable4.Size = New System.Drawing.Size(70, 22)
        Me.cmp_enable4.TabIndex = 36
        '
        'rcmpa4
        '
        Me.rcmpa4.Location = New System.Drawing.Point(140, 168)
        Me.rcmpa4.Name = "rcmpa4"
        Me.rcmpa4.Size = New System.Drawing.Size(88, 22)
        Me.rcmpa4.TabIndex = 37
        '
        'rcmpamode4
        '
        Me.rcmpamode4.Location = New System.Drawing.Point(236, 168)
        Me.rcmpamode4.Name = "rcmpamode4"
        Me.rcmpamode4.Size = New System.Drawing.Size(70, 22)
        Me.rcmpamode4.TabIndex = 38
        '
        'rcmpb4
        '
        Me.rcmpb4.Location = New System.Drawing.Point(312, 168)
        Me.rcmpb4.Name = "rcmpb4"
        Me.rcmpb4.Size = New System.Drawing.Size(88, 22)
        Me.rcmpb4.TabIndex = 39
        '
        'rcmpbmode4
        '
        Me.rcmpbmode4.Location = New System.Drawing.Point(408, 168)
        Me.rcmpbmode4.Name = "rcmpbmode4"
        Me.rcmpbmode4.Size = New System.Drawing.Size(70, 22)
        Me.rcmpbmode4.TabIndex = 40
        '
        'cmp_logic4
        '
        Me.cmp_logic4.Location = New System.Drawing.Point(484, 168)
        Me.cmp_logic4.Name = "cmp_logic4"
        Me.cmp_logic4.Size = New System.Drawing.Size(90, 22)
        Me.cmp_logic4.TabIndex = 41
        Me.cmp_logic4.Text = "Active High"
        '
        'lab_CMP5
        '
        Me.lab_CMP5.Location = New System.Drawing.Point(8, 199)
        Me.lab_CMP5.Name = "lab_CMP5"
        Me.lab_CMP5.Size = New System.Drawing.Size(52, 20)
        Me.lab_CMP5.TabIndex = 42
        Me.lab_CMP5.Text = "CMP5"
        '
        'cmp_enable5
        '
        Me.cmp_enable5.Location = New System.Drawing.Point(64, 196)
        Me.cmp_enable5.Name = "cmp_enable5"
        Me.cmp_enable5.Size = New System.Drawing.Size(70, 22)
        Me.cmp_enable5.TabIndex = 43
        '
        'rcmpa5
        '
        Me.rcmpa5.Location = New System.Drawing.Point(140, 196)
        Me.rcmpa5.Name = "rcmpa5"
        Me.rcmpa5.Size = New System.Drawing.Size(88, 22)
        Me.rcmpa5.TabIndex = 44
        '
        'rcmpamode5
        '
        Me.rcmpamode5.Location = New System.Drawing.Point(236, 196)
        Me.rcmpamode5.Name = "rcmpamode5"
        Me.rcmpamode5.Size = New System.Drawing.Size(70, 22)
        Me.rcmpamode5.TabIndex = 45
        '
        'rcmpb5
        '
        Me.rcmpb5.Location = New System.Drawing.Point(312, 196)
        Me.rcmpb5.Name = "rcmpb5"
        Me.rcmpb5.Size = New System.Drawing.Size(88, 22)
        Me.rcmpb5.TabIndex = 46
        '
        'rcmpbmode5
        '
        Me.rcmpbmode5.Location = New System.Drawing.Point(408, 196)
        Me.rcmpbmode5.Name = "rcmpbmode5"
        Me.rcmpbmode5.Size = New System.Drawing.Size(70, 22)
        Me.rcmpbmode5.TabIndex = 47
        '
        'cmp_logic5
        '
        Me.cmp_logic5.Location = New System.Drawing.Point(484, 196)
        Me.cmp_logic5.Name = "cmp_logic5"
        Me.cmp_logic5.Size = New System.Drawing.Size(90, 22)
        Me.cmp_logic5.TabIndex = 48
        Me.cmp_logic5.Text = "Active High"
        '
        'lab_CMP6
        '
        Me.lab_CMP6.Location = New System.Drawing.Point(8, 227)
        Me.lab_CMP6.Name = "lab_CMP6"
        Me.lab_CMP6.Size = New System.Drawing.Size(52, 20)
        Me.lab_CMP6.TabIndex = 49
        Me.lab_CMP6.Text = "CMP6"
        '
        'cmp_enable6
        '
        Me.cmp_enable6.Location = New System.Drawing.Point(64, 224)
        Me.cmp_enable6.Name = "cmp_enable6"
        Me.cmp_enable6.Size = New System.Drawing.Size(70, 22)
        Me.cmp_enable6.TabIndex = 50
        '
        'rcmpa6
        '
        Me.rcmpa6.Location = New System.Drawing.Point(140, 224)
        Me.rcmpa6.Name = "rcmpa6"
        Me.rcmpa6.Size = New System.Drawing.Size(88, 22)
        Me.rcmpa6.TabIndex = 51
        '
        'rcmpamode6
        '
        Me.rcmpamode6.Location = New System.Drawing.Point(236, 224)
        Me.rcmpamode6.Name = "rcmpamode6"
        Me.rcmpamode6.Size = New System.Drawing.Size(70, 22)
        Me.rcmpamode6.TabIndex = 52
        '
        'rcmpb6
        '
        Me.rcmpb6.Location = New System.Drawing.Point(312, 224)
        Me.rcmpb6.Name = "rcmpb6"
        Me.rcmpb6.Size = New System.Drawing.Size(88, 22)
        Me.rcmpb6.TabIndex = 53
        '
        'rcmpbmode6
        '
        Me.rcmpbmode6.Location = New System.Drawing.Point(408, 224)
        Me.rcmpbmode6.Name = "rcmpbmode6"
        Me.rcmpbmode6.Size = New System.Drawing.Size(70, 22)
        Me.rcmpbmode6.TabIndex = 54
        '
        'cmp_logic6
        '
        Me.cmp_logic6.Location = New System.Drawing.Point(484, 224)
        Me.cmp_logic6.Name = "cmp_logic6"
        Me.cmp_logic6.Size = New System.Drawing.Size(90, 22)
        Me.cmp_logic6.TabIndex = 55
        Me.cmp_logic6.Text = "Active High"
        '
        'lab_CMP7
        '
        Me.lab_CMP7.Location = New System.Drawing.Point(8, 255)
        Me.lab_CMP7.Name = "lab_CMP7"
        Me.lab_CMP7.Size = New System.Drawing.Size(52, 20)
        Me.lab_CMP7.TabIndex = 56
        Me.lab_CMP7.Text = "CMP7"
        '
        'cmp_enable7
        '
        Me.cmp_enable7.Location = New System.Drawing.Point(64, 252)
        Me.cmp_enable7.Name = "cmp_enable7"
        Me.cmp_enable7.Size = New System.Drawing.Size(70, 22)
        Me.cmp_enable7.TabIndex = 57
        '
        'rcmpa7
        '
        Me.rcmpa7.Location = New System.Drawing.Point(140, 252)
        Me.rcmpa7.Name = "rcmpa7"
        Me.rcmpa7.Size = New System.Drawing.Size(88, 22)
        Me.rcmpa7.TabIndex = 58
        '
        'rcmpamode7
        '
        Me.rcmpamode7.Location = New System.Drawing.Point(236, 252)
        Me.rcmpamode7.Name = "rcmpamode7"
        Me.rcmpamode7.Size = New System.Drawing.Size(70, 22)
        Me.rcmpamode7.TabIndex = 59
        '
        'rcmpb7
        '
        Me.rcmpb7.Location = New System.Drawing.Point(312, 252)
        Me.rcmpb7.Name = "rcmpb7"
        Me.rcmpb7.Size = New System.Drawing.Size(88, 22)
        Me.rcmpb7.TabIndex = 60
        '
        'rcmpbmode7
        '
        Me.rcmpbmode7.Location = New System.Drawing.Point(408, 252)
        Me.rcmpbmode7.Name = "rcmpbmode7"
        Me.rcmpbmode7.Size = New System.Drawing.Size(70, 22)
        Me.rcmpbmode7.TabIndex = 61
        '
        'cmp_logic7
        '
        Me.cmp_logic7.Location = New System.Drawing.Point(484, 252)
        Me.cmp_logic7.Name = "cmp_logic7"
        Me.cmp_logic7.Size = New System.Drawing.Size(90, 22)
        Me.cmp_logic7.TabIndex = 62
        Me.cmp_logic7.Text = "Active High"
        '
        'Save_Config
        '
        Me.Save_Config.BackColor = System.Drawing.SystemColors.Control
        Me.Save_Config.Cursor = System.Windows.Forms.Cursors.Default
        Me.Save_Config.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Save_Config.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Save_Config.Location = New System.Drawing.Point(338, 288)
        Me.Save_Config.Name = "Save_Config"
        Me.Save_Config.Size = New System.Drawing.Size(115, 39)
        Me.Save_Config.TabIndex = 63
        Me.Save_Config.Text = "Save Config"
        '
        'Close_Renamed
        '
        Me.Close_Renamed.BackColor = System.Drawing.SystemColors.Control
        Me.Close_Renamed.Cursor = System.Windows.Forms.Cursors.Default
        Me.Close_Renamed.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Close_Renamed.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Close_Renamed.Location = New System.Drawing.Point(459, 288)
        Me.Close_Renamed.Name = "Close_Renamed"
        Me.Close_Renamed.Size = New System.Drawing.Size(115, 39)
        Me.Close_Renamed.TabIndex = 64
        Me.Close_Renamed.Text = "Close"
        '
        'DB8152CompTab58
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 12)
        Me.ClientSize = New System.Drawing.Size(586, 338)
        Me.Controls.Add(Me.Card_Label)
        Me.Controls.Add(Me.lab_cmp_enable)
        Me.Controls.Add(Me.lab_rcmpa)
        Me.Controls.Add(Me.lab_rcmpamode)
        Me.Controls.Add(Me.lab_rcmpb)
        Me.Controls.Add(Me.lab_rcmpbmode)
        Me.Controls.Add(Me.lab_cmp_logic)
        Me.Controls.Add(Me.lab_CMP0)
        Me.Controls.Add(Me.cmp_enable0)
        Me.Controls.Add(Me.rcmpa0)
        Me.Controls.Add(Me.rcmpamode0)
        Me.Controls.Add(Me.rcmpb0)
        Me.Controls.Add(Me.rcmpbmode0)
        Me.Controls.Add(Me.cmp_logic0)
        Me.Controls.Add(Me.lab_CMP1)
        Me.Controls.Add(Me.cmp_enable1)
        Me.Controls.Add(Me.rcmpa1)
        Me.Controls.Add(Me.rcmpamode1)
        Me.Controls.Add(Me.rcmpb1)
        Me.Controls.Add(Me.rcmpbmode1)
        Me.Controls.Add(Me.cmp_logic1)
        Me.Controls.Add(Me.lab_CMP2)
        Me.Controls.Add(Me.cmp_enable2)
        Me.Controls.Add(Me.rcmpa2)
        Me.Controls.Add(Me.rcmpamode2)
        Me.Controls.Add(Me.rcmpb2)
        Me.Controls.Add(Me.rcmpbmode2)
        Me.Controls.Add(Me.cmp_logic2)
        Me.Controls.Add(Me.lab_CMP3)
        Me.Controls.Add(Me.cmp_enable3)
        Me.Controls.Add(Me.rcmpa3)
        Me.Controls.Add(Me.rcmpamode3)
        Me.Controls.Add(Me.rcmpb3)
        Me.Controls.Add(Me.rcmpbmode3)
        Me.Controls.Add(Me.cmp_logic3)
        Me.Controls.Add(Me.lab_CMP4)
        Me.Controls.Add(Me.cmp_enable4)
        Me.Controls.Add(Me.rcmpa4)
        Me.Controls.Add(Me.rcmpamode4)
        Me.Controls.Add(Me.rcmpb4)
        Me.Controls.Add(Me.rcmpbmode4)
        Me.Controls.Add(Me.cmp_logic4)
        Me.Controls.Add(Me.lab_CMP5)
        Me.Controls.Add(Me.cmp_enable5)
        Me.Controls.Add(Me.rcmpa5)
        Me.Controls.Add(Me.rcmpamode5)
        Me.Controls.Add(Me.rcmpb5)
        Me.Controls.Add(Me.rcmpbmode5)
        Me.Controls.Add(Me.cmp_logic5)
        Me.Controls.Add(Me.lab_CMP6)
        Me.Controls.Add(Me.cmp_enable6)
        Me.Controls.Add(Me.rcmpa6)
        Me.Controls.Add(Me.rcmpamode6)
        Me.Controls.Add(Me.rcmpb6)
        Me.Controls.Add(Me.rcmpbmode6)
        Me.Controls.Add(Me.cmp_logic6)
        Me.Controls.Add(Me.lab_CMP7)
        Me.Controls.Add(Me.cmp_enable7)
        Me.Controls.Add(Me.rcmpa7)
        Me.Controls.Add(Me.rcmpamode7)
        Me.Controls.Add(Me.rcmpb7)
        Me.Controls.Add(Me.rcmpbmode7)
        Me.Controls.Add(Me.cmp_logic7)
        Me.Controls.Add(Me.Save_Config)
        Me.Controls.Add(Me.Close_Renamed)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "DB8152CompTab58"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "8158 DB8152 Compare Table setup"
        Me.ResumeLayout(False)
    End Sub
#End Region
End Class
