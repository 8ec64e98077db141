Option Strict Off
Option Explicit On
''' <summary>
''' The card picture window that the tree opens for a model, Hardware, Functions or Card node. No
''' picture of the cards ships with the program, so the picture box stays blank under the card name.
''' </summary>
Friend Class frmPic
	Inherits System.Windows.Forms.Form
	Public WithEvents Picture1 As System.Windows.Forms.PictureBox
	Public WithEvents Label1 As System.Windows.Forms.Label
	Private CardName As String

	Public Sub New(ByVal strCardName As String)
		MyBase.New()
		CardName = strCardName
		Me.Picture1 = New System.Windows.Forms.PictureBox
		Me.Label1 = New System.Windows.Forms.Label
		Me.Label1.Dock = System.Windows.Forms.DockStyle.Top
		Me.Label1.Text = strCardName
		Me.Picture1.Dock = System.Windows.Forms.DockStyle.Fill
		Me.Picture1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
		Me.Controls.Add(Me.Picture1)
		Me.Controls.Add(Me.Label1)
		Me.Text = strCardName
		Me.ClientSize = New System.Drawing.Size(752, 616)
		' The tree sets Location before Show, as for the other screens.
		Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
	End Sub

	Private Sub frmPic_Closed(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Closed
		Select Case CardName
			Case "PCI-8132" : bolfrmPic32a = False
			Case "PCI-8134" : bolfrmPic34a = False
			Case "PCI-8102" : bolfrmPic02a = False
			Case "PCI-8144" : bolfrmPic44a = False
			Case "PCI-8164" : bolfrmPic64a = False
			Case "PCI-8158" : bolfrmPic58a = False
			Case "PCI-8154" : bolfrmPic54a = False
			Case "PCI-8174" : bolfrmPic74a = False
		End Select
	End Sub
End Class

Friend Class frmPic32
	Inherits frmPic
	Public Sub New()
		MyBase.New("PCI-8132")
	End Sub
End Class

Friend Class frmPic34
	Inherits frmPic
	Public Sub New()
		MyBase.New("PCI-8134")
	End Sub
End Class

Friend Class frmPic02
	Inherits frmPic
	Public Sub New()
		MyBase.New("PCI-8102")
	End Sub
End Class

Friend Class frmPic44
	Inherits frmPic
	Public Sub New()
		MyBase.New("PCI-8144")
	End Sub
End Class

Friend Class frmPic64
	Inherits frmPic
	Public Sub New()
		MyBase.New("PCI-8164")
	End Sub
End Class

Friend Class frmPic58
	Inherits frmPic
	Public Sub New()
		MyBase.New("PCI-8158")
	End Sub
End Class

Friend Class frmPic54
	Inherits frmPic
	Public Sub New()
		MyBase.New("PCI-8154")
	End Sub
End Class

Friend Class frmPic74
	Inherits frmPic
	Public Sub New()
		MyBase.New("PCI-8174")
	End Sub
End Class
