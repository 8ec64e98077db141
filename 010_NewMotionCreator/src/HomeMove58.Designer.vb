Partial Class HomeMove58
#Region "Windows Form Designer generated code "
    Private components As System.ComponentModel.IContainer

    Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
        If Disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(Disposing)
    End Sub

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(HomeMove58))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(components)
        Me.Text3 = New System.Windows.Forms.TextBox
        Me.grp_ERC_output = New System.Windows.Forms.GroupBox
        Me.grp_ERC_output_0 = New System.Windows.Forms.RadioButton
        Me.grp_ERC_output_1 = New System.Windows.Forms.RadioButton
        Me.Close_Renamed = New System.Windows.Forms.Button
        Me.Frame2 = New System.Windows.Forms.GroupBox
        Me.DBoolean1 = New AxADUILib.AxDBoolean
        Me.Frame1 = New System.Windows.Forms.GroupBox
        Me.Image1 = New System.Windows.Forms.PictureBox
        Me._Label1_0 = New System.Windows.Forms.Label
        Me.Frame4 = New System.Windows.Forms.GroupBox
        Me.Text1 = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.Label4 = New System.Windows.Forms.Label
        Me.grp_ERC_output.SuspendLayout()
        Me.Frame2.SuspendLayout()
        CType(Me.DBoolean1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Frame1.SuspendLayout()
        Me.Frame4.SuspendLayout()
        Me.SuspendLayout()
        '
        'Text3
        '
        Me.Text3.AcceptsReturn = True
        Me.Text3.AutoSize = False
        Me.Text3.BackColor = System.Drawing.SystemColors.Window
        Me.Text3.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Text3.Enabled = False
        Me.Text3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Text3.Location = New System.Drawing.Point(123, 576)
        Me.Text3.MaxLength = 0
        Me.Text3.Name = "Text3"
        Me.Text3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Text3.Size = New System.Drawing.Size(73, 22)
        Me.Text3.TabIndex = 18
        Me.Text3.Text = "10000"
        Me.Text3.Visible = False
        '
        'grp_ERC_output
        '
        Me.grp_ERC_output.BackColor = System.Drawing.SystemColors.Control
        Me.grp_ERC_output.Controls.Add(Me.grp_ERC_output_0)
        Me.grp_ERC_output.Controls.Add(Me.grp_ERC_output_1)
        Me.grp_ERC_output.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grp_ERC_output.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.grp_ERC_output.Location = New System.Drawing.Point(7, 6)
        Me.grp_ERC_output.Name = "grp_ERC_output"
        Me.grp_ERC_output.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.grp_ERC_output.Size = New System.Drawing.Size(260, 50)
        Me.grp_ERC_output.TabIndex = 15
        Me.grp_ERC_output.TabStop = False
        Me.grp_ERC_output.Text = "ERC Output"
        '
        'grp_ERC_output_0
        '
        Me.grp_ERC_output_0.BackColor = System.Drawing.SystemColors.Control
        Me.grp_ERC_output_0.Cursor = System.Windows.Forms.Cursors.Default
        Me.grp_ERC_output_0.Font = New System.Drawing.Font("Times New Roman", 9.0!)
        Me.grp_ERC_output_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.grp_ERC_output_0.Location = New System.Drawing.Point(160, 21)
        Me.grp_ERC_output_0.Name = "grp_ERC_output_0"
        Me.grp_ERC_output_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.grp_ERC_output_0.Size = New System.Drawing.Size(80, 18)
        Me.grp_ERC_output_0.TabIndex = 6
        Me.grp_ERC_output_0.TabStop = True
        Me.grp_ERC_output_0.Text = "Not Output"
        '
        'grp_ERC_output_1
        '
        Me.grp_ERC_output_1.BackColor = System.Drawing.SystemColors.Control
        Me.grp_ERC_output_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.grp_ERC_output_1.Font = New System.Drawing.Font("Times New Roman", 9.0!)
        Me.grp_ERC_output_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.grp_ERC_output_1.Location = New System.Drawing.Point(9, 21)
        Me.grp_ERC_output_1.Name = "grp_ERC_output_1"
        Me.grp_ERC_output_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.grp_ERC_output_1.Size = New System.Drawing.Size(135, 18)
        Me.grp_ERC_output_1.TabIndex = 5
        Me.grp_ERC_output_1.TabStop = True
        Me.grp_ERC_output_1.Text = "Output when finished"
        '
        'Close_Renamed
        '
        Me.Close_Renamed.BackColor = System.Drawing.SystemColors.Control
        Me.Close_Renamed.Cursor = System.Windows.Forms.Cursors.Default
        Me.Close_Renamed.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Close_Renamed.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Close_Renamed.Location = New System.Drawing.Point(363, 567)
        Me.Close_Renamed.Name = "Close_Renamed"
        Me.Close_Renamed.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Close_Renamed.Size = New System.Drawing.Size(115, 39)
        Me.Close_Renamed.TabIndex = 13
        Me.Close_Renamed.Text = "Close"
        '
        'Frame2
        '
        Me.Frame2.BackColor = System.Drawing.SystemColors.Control
        Me.Frame2.Controls.Add(Me.DBoolean1)
        Me.Frame2.Controls.Add(Me.Frame1)
        Me.Frame2.Controls.Add(Me._Label1_0)
        Me.Frame2.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.Frame2.Location = New System.Drawing.Point(9, 62)
        Me.Frame2.Name = "Frame2"
        Me.Frame2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame2.Size = New System.Drawing.Size(498, 499)
        Me.Frame2.TabIndex = 16
        Me.Frame2.TabStop = False
        Me.Frame2.Text = "Mode"
        '
        'DBoolean1
        '
        Me.DBoolean1.ContainingControl = Me
        Me.DBoolean1.Enabled = True
        Me.DBoolean1.Location = New System.Drawing.Point(16, 24)
        Me.DBoolean1.Name = "DBoolean1"
        Me.DBoolean1.OcxState = CType(resources.GetObject("DBoolean1.OcxState"), System.Windows.Forms.AxHost.State)
        Me.DBoolean1.Size = New System.Drawing.Size(473, 24)
        Me.DBoolean1.TabIndex = 11
        '
        'Frame1
        '
        Me.Frame1.BackColor = System.Drawing.SystemColors.Control
        Me.Frame1.Controls.Add(Me.Image1)
        Me.Frame1.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame1.Location = New System.Drawing.Point(8, 78)
        Me.Frame1.Name = "Frame1"
        Me.Frame1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame1.Size = New System.Drawing.Size(480, 410)
        Me.Frame1.TabIndex = 9
        Me.Frame1.TabStop = False
        Me.Frame1.Text = "Figure"
        '
        'Image1
        '
        Me.Image1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Image1.Image = CType(resources.GetObject("Image1.Image"), System.Drawing.Image)
        Me.Image1.Location = New System.Drawing.Point(10, 20)
        Me.Image1.Name = "Image1"
        Me.Image1.Size = New System.Drawing.Size(460, 370)
        Me.Image1.TabIndex = 1
        Me.Image1.TabStop = False
        '
        '_Label1_0
        '
        Me._Label1_0.BackColor = System.Drawing.SystemColors.Control
        Me._Label1_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label1_0.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._Label1_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Label1_0.Location = New System.Drawing.Point(10, 58)
        Me._Label1_0.Name = "_Label1_0"
        Me._Label1_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label1_0.Size = New System.Drawing.Size(480, 18)
        Me._Label1_0.TabIndex = 8
        Me._Label1_0.Text = "0       1       2       3       4        5       6       7        8       " & _
            "9      10     11      12"
        Me._Label1_0.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Frame4
        '
        Me.Frame4.BackColor = System.Drawing.SystemColors.Control
        Me.Frame4.Controls.Add(Me.Text1)
        Me.Frame4.Controls.Add(Me.Label3)
        Me.Frame4.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.Frame4.Location = New System.Drawing.Point(283, 6)
        Me.Frame4.Name = "Frame4"
        Me.Frame4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame4.Size = New System.Drawing.Size(165, 50)
        Me.Frame4.TabIndex = 14
        Me.Frame4.TabStop = False
        Me.Frame4.Text = "EZ Count"
        '
        'Text1
        '
        Me.Text1.AcceptsReturn = True
        Me.Text1.AutoSize = False
        Me.Text1.BackColor = System.Drawing.SystemColors.Window
        Me.Text1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Text1.Font = New System.Drawing.Font("Times New Roman", 9.0!)
        Me.Text1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Text1.Location = New System.Drawing.Point(74, 21)
        Me.Text1.MaxLength = 0
        Me.Text1.Name = "Text1"
        Me.Text1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Text1.Size = New System.Drawing.Size(73, 22)
        Me.Text1.TabIndex = 2
        Me.Text1.Text = "Text1"
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.SystemColors.Control
        Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label3.Font = New System.Drawing.Font("Times New Roman", 9.0!)
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Location = New System.Drawing.Point(26, 23)
        Me.Label3.Name = "Label3"
        Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label3.Size = New System.Drawing.Size(46, 19)
        Me.Label3.TabIndex = 3
        Me.Label3.Text = "Count = "
        '
        'Timer1
        '
        Me.Timer1.Enabled = True
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.SystemColors.Control
        Me.Label4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label4.Enabled = False
        Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label4.Location = New System.Drawing.Point(27, 576)
        Me.Label4.Name = "Label4"
        Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label4.Size = New System.Drawing.Size(80, 20)
        Me.Label4.TabIndex = 19
        Me.Label4.Text = "ORG Distance"
        Me.Label4.Visible = False
        '
        'HomeMove58
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 15)
        Me.ClientSize = New System.Drawing.Size(515, 612)
        Me.Controls.Add(Me.Close_Renamed)
        Me.Controls.Add(Me.Frame2)
        Me.Controls.Add(Me.Frame4)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Text3)
        Me.Controls.Add(Me.grp_ERC_output)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Location = New System.Drawing.Point(3, 22)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "HomeMove58"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "8158 Home Move Configuration"
        Me.grp_ERC_output.ResumeLayout(False)
        Me.Frame2.ResumeLayout(False)
        CType(Me.DBoolean1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Frame1.ResumeLayout(False)
        Me.Frame4.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Public WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Public WithEvents Text3 As System.Windows.Forms.TextBox
    Public WithEvents grp_ERC_output As System.Windows.Forms.GroupBox
    Public WithEvents grp_ERC_output_0 As System.Windows.Forms.RadioButton
    Public WithEvents grp_ERC_output_1 As System.Windows.Forms.RadioButton
    Public WithEvents Close_Renamed As System.Windows.Forms.Button
    Public WithEvents Frame2 As System.Windows.Forms.GroupBox
    Public WithEvents Frame1 As System.Windows.Forms.GroupBox
    Public WithEvents _Label1_0 As System.Windows.Forms.Label
    Public WithEvents Frame4 As System.Windows.Forms.GroupBox
    Public WithEvents Text1 As System.Windows.Forms.TextBox
    Public WithEvents Label3 As System.Windows.Forms.Label
    Public WithEvents Timer1 As System.Windows.Forms.Timer
    Public WithEvents Label4 As System.Windows.Forms.Label
    Public WithEvents Image1 As System.Windows.Forms.PictureBox
    Public WithEvents DBoolean1 As AxADUILib.AxDBoolean
#End Region
End Class
