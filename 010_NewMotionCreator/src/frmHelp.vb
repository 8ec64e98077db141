Option Strict Off
Option Explicit On
''' <summary>
''' The help strip along the bottom of the main window. The screens write the calls behind the
''' control under the mouse into TextBox1 (txtfrmhelp); the toolbar's help button shows and hides it.
''' </summary>
Friend Class frmHelp
	Inherits System.Windows.Forms.Form
	Public WithEvents TextBox1 As System.Windows.Forms.TextBox

	Public Sub New()
		MyBase.New()
		Me.TextBox1 = New System.Windows.Forms.TextBox
		Me.TextBox1.Multiline = True
		Me.TextBox1.ReadOnly = True
		Me.TextBox1.ScrollBars = System.Windows.Forms.ScrollBars.Both
		Me.TextBox1.WordWrap = False
		Me.TextBox1.Font = New System.Drawing.Font("Courier New", 9.0!)
		Me.TextBox1.Dock = System.Windows.Forms.DockStyle.Fill
		Me.Controls.Add(Me.TextBox1)
		Me.Text = "Help"
		' Opens where the main window's reset places it: the strip along the bottom, y = 510 to 650.
		Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
		Me.Location = New System.Drawing.Point(0, 510)
		Me.Size = New System.Drawing.Size(1020, 140)
	End Sub
End Class
