Partial Class Velocity54
#Region "Windows Form Designer generated code "
	'Form overrides dispose to clean up the component list.
	Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
		If disposing Then
			If Not components Is Nothing Then
				components.Dispose()
			End If
		End If
		MyBase.Dispose(disposing)
	End Sub
	Private components As System.ComponentModel.IContainer
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container
		Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(Velocity54))
		Me.Timer1 = New System.Windows.Forms.Timer(components)
		Me.ToolTip1 = New System.Windows.Forms.ToolTip(components)
		Me.AxDChart1 = New AxDBGRAPHLib.AxDChart
		CType(Me.AxDChart1, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.SuspendLayout()
		'
		'Timer1
		'
		Me.Timer1.Enabled = True
		'
		'AxDChart1
		'
		Me.AxDChart1.Enabled = True
		Me.AxDChart1.Location = New System.Drawing.Point(9, 8)
		Me.AxDChart1.Name = "AxDChart1"
		Me.AxDChart1.OcxState = CType(resources.GetObject("AxDChart1.OcxState"), System.Windows.Forms.AxHost.State)
		Me.AxDChart1.Size = New System.Drawing.Size(456, 312)
		Me.AxDChart1.TabIndex = 1
		'
		'Velocity54
		'
		Me.AutoScaleBaseSize = New System.Drawing.Size(5, 15)
		Me.ClientSize = New System.Drawing.Size(474, 328)
		Me.Controls.Add(AxDChart1)
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
		Me.Location = New System.Drawing.Point(3, 22)
		Me.MaximizeBox = False
		Me.MinimizeBox = False
		Me.Name = "Velocity54"
		Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
		Me.Text = "8154 Velocity"
		Me.TopMost = True
		CType(Me.AxDChart1, System.ComponentModel.ISupportInitialize).EndInit()
		Me.ResumeLayout(False)

	End Sub
	Public WithEvents Timer1 As System.Windows.Forms.Timer
	Public WithEvents ToolTip1 As System.Windows.Forms.ToolTip
	Friend WithEvents AxDChart1 As AxDBGRAPHLib.AxDChart
#End Region 
End Class
