Partial Class Velocity02
#Region "Windows 窗体设计器生成的代码 "
	Inherits System.Windows.Forms.Form

	'Form 重写 Dispose，以清理组件列表。
	Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
		If Disposing Then
			If Not components Is Nothing Then
				components.Dispose()
			End If
		End If
		MyBase.Dispose(Disposing)
	End Sub

	Private components As System.ComponentModel.IContainer
	Public ToolTip1 As System.Windows.Forms.ToolTip
	Public WithEvents Timer1 As System.Windows.Forms.Timer
	Friend WithEvents AxDChart1 As AxDBGRAPHLib.AxDChart
	'注意: 以下过程是 Windows 窗体设计器所必需的
	'可以使用 Windows 窗体设计器修改它。  不要使用代码编辑器修改它。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(Velocity02))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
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
        Me.AxDChart1.Location = New System.Drawing.Point(8, 8)
        Me.AxDChart1.Name = "AxDChart1"
        Me.AxDChart1.OcxState = CType(resources.GetObject("AxDChart1.OcxState"), System.Windows.Forms.AxHost.State)
        Me.AxDChart1.Size = New System.Drawing.Size(456, 312)
        Me.AxDChart1.TabIndex = 0
        '
        'Velocity02
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 15)
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(474, 328)
        Me.Controls.Add(Me.AxDChart1)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Location = New System.Drawing.Point(3, 22)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Velocity02"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "8102 Velocity"
        Me.TopMost = True
        CType(Me.AxDChart1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
#End Region 
End Class
