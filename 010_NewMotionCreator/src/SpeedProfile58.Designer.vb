<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class SpeedProfile58
	Inherits System.Windows.Forms.Form

#Region "Windows Form Designer generated code "
	Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
		If Disposing AndAlso Not components Is Nothing Then
			components.Dispose()
		End If
		MyBase.Dispose(Disposing)
	End Sub

	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container
		Me.ToolTip1 = New System.Windows.Forms.ToolTip(components)
		Me.txt_P_0 = New System.Windows.Forms.TextBox
		Me.txt_P_1 = New System.Windows.Forms.TextBox
		Me.Timer1 = New System.Windows.Forms.Timer(components)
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
		Me.MaxY = New System.Windows.Forms.Label
		Me.MaxX = New System.Windows.Forms.Label
		Me.Label9 = New System.Windows.Forms.Label
		Me.Label10 = New System.Windows.Forms.Label
		Me.Label11 = New System.Windows.Forms.Label
		Me.txtDistance = New System.Windows.Forms.TextBox
		Me.labMode = New System.Windows.Forms.Label
		Me.txtMode = New System.Windows.Forms.TextBox
		Me.SuspendLayout()
		'
		'txt_P_0
		'
		Me.txt_P_0.Location = New System.Drawing.Point(888, 296)
		Me.txt_P_0.Name = "txt_P_0"
		Me.txt_P_0.Size = New System.Drawing.Size(80, 22)
		Me.txt_P_0.TabIndex = 13
		Me.txt_P_0.Text = "0"
		'
		'txt_P_1
		'
		Me.txt_P_1.Location = New System.Drawing.Point(888, 328)
		Me.txt_P_1.Name = "txt_P_1"
		Me.txt_P_1.Size = New System.Drawing.Size(80, 22)
		Me.txt_P_1.TabIndex = 14
		Me.txt_P_1.Text = "0"
		'
		'Timer1
		'
		Me.Timer1.Enabled = True
		'
		'Label1
		'
		Me.Label1.Location = New System.Drawing.Point(840, 296)
		Me.Label1.Name = "Label1"
		Me.Label1.Size = New System.Drawing.Size(48, 23)
		Me.Label1.TabIndex = 15
		Me.Label1.Text = "X:"
		Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
		'
		'Label2
		'
		Me.Label2.Location = New System.Drawing.Point(840, 328)
		Me.Label2.Name = "Label2"
		Me.Label2.Size = New System.Drawing.Size(48, 23)
		Me.Label2.TabIndex = 16
		Me.Label2.Text = "Y:"
		Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
		'
		'Label3
		'
		Me.Label3.Location = New System.Drawing.Point(840, 88)
		Me.Label3.Name = "Label3"
		Me.Label3.Size = New System.Drawing.Size(48, 23)
		Me.Label3.TabIndex = 20
		Me.Label3.Text = "Vmin:"
		Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
		'
		'Label4
		'
		Me.Label4.Location = New System.Drawing.Point(840, 56)
		Me.Label4.Name = "Label4"
		Me.Label4.Size = New System.Drawing.Size(48, 23)
		Me.Label4.TabIndex = 19
		Me.Label4.Text = "Vmax:"
		Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
		'
		'txtVmin
		'
		Me.txtVmin.Location = New System.Drawing.Point(888, 88)
		Me.txtVmin.Name = "txtVmin"
		Me.txtVmin.Size = New System.Drawing.Size(80, 22)
		Me.txtVmin.TabIndex = 18
		Me.txtVmin.Text = "0"
		'
		'txtVmax
		'
		Me.txtVmax.Location = New System.Drawing.Point(888, 56)
		Me.txtVmax.Name = "txtVmax"
		Me.txtVmax.Size = New System.Drawing.Size(80, 22)
		Me.txtVmax.TabIndex = 17
		Me.txtVmax.Text = "0"
		'
		'Label5
		'
		Me.Label5.Location = New System.Drawing.Point(840, 152)
		Me.Label5.Name = "Label5"
		Me.Label5.Size = New System.Drawing.Size(48, 23)
		Me.Label5.TabIndex = 24
		Me.Label5.Text = "VSvdec:"
		Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
		'
		'Label6
		'
		Me.Label6.Location = New System.Drawing.Point(840, 120)
		Me.Label6.Name = "Label6"
		Me.Label6.Size = New System.Drawing.Size(48, 23)
		Me.Label6.TabIndex = 23
		Me.Label6.Text = "VSvacc:"
		Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
		'
		'txtVSvdec
		'
		Me.txtVSvdec.Location = New System.Drawing.Point(888, 152)
		Me.txtVSvdec.Name = "txtVSvdec"
		Me.txtVSvdec.Size = New System.Drawing.Size(80, 22)
		Me.txtVSvdec.TabIndex = 22
		Me.txtVSvdec.Text = "0"
		'
		'txtVSvacc
		'
		Me.txtVSvacc.Location = New System.Drawing.Point(888, 120)
		Me.txtVSvacc.Name = "txtVSvacc"
		Me.txtVSvacc.Size = New System.Drawing.Size(80, 22)
		Me.txtVSvacc.TabIndex = 21
		Me.txtVSvacc.Text = "0"
		'
		'Label7
		'
		Me.Label7.Location = New System.Drawing.Point(840, 216)
		Me.Label7.Name = "Label7"
		Me.Label7.Size = New System.Drawing.Size(48, 23)
		Me.Label7.TabIndex = 28
		Me.Label7.Text = "Tdec:"
		Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
		'
		'Label8
		'
		Me.Label8.Location = New System.Drawing.Point(840, 184)
		Me.Label8.Name = "Label8"
		Me.Label8.Size = New System.Drawing.Size(48, 23)
		Me.Label8.TabIndex = 27
		Me.Label8.Text = "Tacc:"
		Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
		'
		'txtTdec
		'
		Me.txtTdec.Location = New System.Drawing.Point(888, 216)
		Me.txtTdec.Name = "txtTdec"
		Me.txtTdec.Size = New System.Drawing.Size(80, 22)
		Me.txtTdec.TabIndex = 26
		Me.txtTdec.Text = "0"
		'
		'txtTacc
		'
		Me.txtTacc.Location = New System.Drawing.Point(888, 184)
		Me.txtTacc.Name = "txtTacc"
		Me.txtTacc.Size = New System.Drawing.Size(80, 22)
		Me.txtTacc.TabIndex = 25
		Me.txtTacc.Text = "0"
		'
		'MaxY
		'
		Me.MaxY.Location = New System.Drawing.Point(8, 16)
		Me.MaxY.Name = "MaxY"
		Me.MaxY.Size = New System.Drawing.Size(40, 16)
		Me.MaxY.TabIndex = 29
		Me.MaxY.Text = "1000"
		'
		'MaxX
		'
		Me.MaxX.Location = New System.Drawing.Point(768, 528)
		Me.MaxX.Name = "MaxX"
		Me.MaxX.Size = New System.Drawing.Size(40, 16)
		Me.MaxX.TabIndex = 30
		Me.MaxX.Text = "1000"
		'
		'Label9
		'
		Me.Label9.Location = New System.Drawing.Point(8, 32)
		Me.Label9.Name = "Label9"
		Me.Label9.Size = New System.Drawing.Size(24, 16)
		Me.Label9.TabIndex = 31
		Me.Label9.Text = "PPS"
		'
		'Label10
		'
		Me.Label10.Location = New System.Drawing.Point(776, 544)
		Me.Label10.Name = "Label10"
		Me.Label10.Size = New System.Drawing.Size(24, 16)
		Me.Label10.TabIndex = 32
		Me.Label10.Text = "Sec"
		'
		'Label11
		'
		Me.Label11.Location = New System.Drawing.Point(840, 248)
		Me.Label11.Name = "Label11"
		Me.Label11.Size = New System.Drawing.Size(48, 23)
		Me.Label11.TabIndex = 34
		Me.Label11.Text = "Distance:"
		Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
		'
		'txtDistance
		'
		Me.txtDistance.Location = New System.Drawing.Point(888, 248)
		Me.txtDistance.Name = "txtDistance"
		Me.txtDistance.Size = New System.Drawing.Size(80, 22)
		Me.txtDistance.TabIndex = 33
		Me.txtDistance.Text = "0"
		'
		'labMode
		'
		Me.labMode.Location = New System.Drawing.Point(840, 16)
		Me.labMode.Name = "labMode"
		Me.labMode.Size = New System.Drawing.Size(48, 23)
		Me.labMode.TabIndex = 36
		Me.labMode.Text = "Mode:"
		Me.labMode.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
		'
		'txtMode
		'
		Me.txtMode.Location = New System.Drawing.Point(888, 16)
		Me.txtMode.Name = "txtMode"
		Me.txtMode.Size = New System.Drawing.Size(80, 22)
		Me.txtMode.TabIndex = 35
		Me.txtMode.Text = ""
		'
		'SpeedProfile58
		'
		Me.AutoScaleBaseSize = New System.Drawing.Size(5, 15)
		Me.BackColor = System.Drawing.SystemColors.Control
		Me.ClientSize = New System.Drawing.Size(994, 568)
		Me.Controls.Add(Me.labMode)
		Me.Controls.Add(Me.txtMode)
		Me.Controls.Add(Me.Label11)
		Me.Controls.Add(Me.txtDistance)
		Me.Controls.Add(Me.Label10)
		Me.Controls.Add(Me.Label9)
		Me.Controls.Add(Me.Label7)
		Me.Controls.Add(Me.Label8)
		Me.Controls.Add(Me.txtTdec)
		Me.Controls.Add(Me.txtTacc)
		Me.Controls.Add(Me.Label5)
		Me.Controls.Add(Me.Label6)
		Me.Controls.Add(Me.txtVSvdec)
		Me.Controls.Add(Me.txtVSvacc)
		Me.Controls.Add(Me.Label3)
		Me.Controls.Add(Me.Label4)
		Me.Controls.Add(Me.txtVmin)
		Me.Controls.Add(Me.txtVmax)
		Me.Controls.Add(Me.Label2)
		Me.Controls.Add(Me.Label1)
		Me.Controls.Add(Me.txt_P_1)
		Me.Controls.Add(Me.txt_P_0)
		Me.Controls.Add(Me.MaxY)
		Me.Controls.Add(Me.MaxX)
		Me.Cursor = System.Windows.Forms.Cursors.Default
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
		Me.Location = New System.Drawing.Point(3, 22)
		Me.MaximizeBox = False
		Me.MinimizeBox = False
		Me.Name = "SpeedProfile58"
		Me.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
		Me.Text = "8158 Speed_Profile"
		Me.TopMost = True
		Me.ResumeLayout(False)

	End Sub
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
	Friend WithEvents MaxY As System.Windows.Forms.Label
	Friend WithEvents MaxX As System.Windows.Forms.Label
	Friend WithEvents Label9 As System.Windows.Forms.Label
	Friend WithEvents Label10 As System.Windows.Forms.Label
	Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents txtDistance As System.Windows.Forms.TextBox
    Friend WithEvents labMode As System.Windows.Forms.Label
    Friend WithEvents txtMode As System.Windows.Forms.TextBox
#End Region 
End Class
