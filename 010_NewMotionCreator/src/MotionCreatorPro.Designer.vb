Option Strict Off
Option Explicit On

Partial Class MotionCreatorPro
	Inherits System.Windows.Forms.Form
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
	Friend WithEvents MainMenu1 As System.Windows.Forms.MainMenu
	Friend WithEvents MenuItem1 As System.Windows.Forms.MenuItem
	Public WithEvents Picture1 As System.Windows.Forms.PictureBox
	Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
	Friend WithEvents ToolBar1 As System.Windows.Forms.ToolBar
	Friend WithEvents btnResetForm As System.Windows.Forms.ToolBarButton
	Friend WithEvents OpenHelp As System.Windows.Forms.ToolBarButton
	Friend WithEvents ToolBarButton1 As System.Windows.Forms.ToolBarButton
	Friend WithEvents btnExit As System.Windows.Forms.ToolBarButton
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(MotionCreatorPro))
        Me.MainMenu1 = New System.Windows.Forms.MainMenu(Me.components)
        Me.MenuItem1 = New System.Windows.Forms.MenuItem
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.Picture1 = New System.Windows.Forms.PictureBox
        Me.ToolBar1 = New System.Windows.Forms.ToolBar
        Me.btnResetForm = New System.Windows.Forms.ToolBarButton
        Me.OpenHelp = New System.Windows.Forms.ToolBarButton
        Me.ToolBarButton1 = New System.Windows.Forms.ToolBarButton
        Me.btnExit = New System.Windows.Forms.ToolBarButton
        CType(Me.Picture1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'MainMenu1
        '
        Me.MainMenu1.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem1})
        '
        'MenuItem1
        '
        Me.MenuItem1.Index = 0
        Me.MenuItem1.Text = "Exit"
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList1.Images.SetKeyName(0, "")
        Me.ImageList1.Images.SetKeyName(1, "")
        Me.ImageList1.Images.SetKeyName(2, "")
        '
        'Picture1
        '
        Me.Picture1.BackColor = System.Drawing.SystemColors.Control
        Me.Picture1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Picture1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Picture1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Picture1.Image = CType(resources.GetObject("Picture1.Image"), System.Drawing.Image)
        Me.Picture1.Location = New System.Drawing.Point(904, 0)
        Me.Picture1.Name = "Picture1"
        Me.Picture1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Picture1.Size = New System.Drawing.Size(115, 33)
        Me.Picture1.TabIndex = 25
        Me.Picture1.TabStop = False
        '
        'ToolBar1
        '
        Me.ToolBar1.Buttons.AddRange(New System.Windows.Forms.ToolBarButton() {Me.btnResetForm, Me.OpenHelp, Me.ToolBarButton1, Me.btnExit})
        Me.ToolBar1.ButtonSize = New System.Drawing.Size(40, 30)
        Me.ToolBar1.DropDownArrows = True
        Me.ToolBar1.ImageList = Me.ImageList1
        Me.ToolBar1.Location = New System.Drawing.Point(0, 0)
        Me.ToolBar1.Name = "ToolBar1"
        Me.ToolBar1.ShowToolTips = True
        Me.ToolBar1.Size = New System.Drawing.Size(1016, 41)
        Me.ToolBar1.TabIndex = 27
        '
        'btnResetForm
        '
        Me.btnResetForm.ImageIndex = 2
        Me.btnResetForm.Name = "btnResetForm"
        Me.btnResetForm.Tag = "btnResetForm"
        Me.btnResetForm.Text = "reset"
        '
        'OpenHelp
        '
        Me.OpenHelp.ImageIndex = 0
        Me.OpenHelp.Name = "OpenHelp"
        Me.OpenHelp.Style = System.Windows.Forms.ToolBarButtonStyle.ToggleButton
        Me.OpenHelp.Tag = "OpenHelp"
        Me.OpenHelp.Text = "help"
        '
        'ToolBarButton1
        '
        Me.ToolBarButton1.Name = "ToolBarButton1"
        Me.ToolBarButton1.Style = System.Windows.Forms.ToolBarButtonStyle.Separator
        '
        'btnExit
        '
        Me.btnExit.ImageIndex = 1
        Me.btnExit.Name = "btnExit"
        Me.btnExit.Tag = "btnExit"
        Me.btnExit.Text = "exit"
        '
        'MotionCreatorPro
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(1016, 713)
        Me.Controls.Add(Me.Picture1)
        Me.Controls.Add(Me.ToolBar1)
        Me.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.IsMdiContainer = True
        Me.Menu = Me.MainMenu1
        Me.Name = "MotionCreatorPro"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "MotionCreatorPro Ver 1.42  (Screen Resolution : 1024 * 768)"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        CType(Me.Picture1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
