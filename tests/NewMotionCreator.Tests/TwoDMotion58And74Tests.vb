Option Strict Off
Option Explicit On

<Collection("Program")>
Public Class TwoDMotion58And74Tests
	Private ReadOnly P As ProgramFixture

	Public Sub New(ByVal fixture As ProgramFixture)
		P = fixture
	End Sub

	''' <summary>Run held on the 8158 2D screen in linear relative mode: a short move (over before the next poll) is made once, not again while the key is down.</summary>
	<Fact>
	Public Sub TwoDMotion58RunHeldMovesOnceByTheTypedDistance()
		P.OpenNode("PCI-8158\Functions\2D-Motion")
		Dim startX, startY, x, y As Double
		P.WaitFor(10000, Function() PCI_8158.B_8158_motion_done(0) = 0 AndAlso PCI_8158.B_8158_motion_done(1) = 0)
		PCI_8158.B_8158_get_position(0, startX)
		PCI_8158.B_8158_get_position(1, startY)
		P.Run(Sub()
			      TwoDMotion58a.O_Mode0.Checked = True
			      TwoDMotion58a.T_MVel.Text = "100000"
			      TwoDMotion58a.T_Tacc.Text = "0.01"
			      TwoDMotion58a.T_Tdec.Text = "0.01"
			      TwoDMotion58a.Distance1.Text = "100"
			      TwoDMotion58a.Distance2.Text = "50"
			      ProgramFixture.Mouse(TwoDMotion58a.DBoolean1.Controls(0), MouseButtons.Left, 24, 19, "OnMouseDown")
		      End Sub)
		Threading.Thread.Sleep(1000)
		P.Run(Sub() ProgramFixture.Mouse(TwoDMotion58a.DBoolean1.Controls(0), MouseButtons.Left, 24, 19, "OnMouseUp"))
		P.WaitFor(5000, Function() PCI_8158.B_8158_motion_done(0) = 0 AndAlso PCI_8158.B_8158_motion_done(1) = 0)
		PCI_8158.B_8158_get_position(0, x)
		PCI_8158.B_8158_get_position(1, y)
		Assert.Equal({startX + 100, startY + 50}, {x, y})
	End Sub

	''' <summary>Continuous key jog on the 8174 2D screen: releasing D stops axis 0 even when another key was pressed while D was held.</summary>
	<Fact>
	Public Sub TwoDMotion74ReleasedJogKeyStopsAfterAnotherKey()
		P.OpenNode("PCI-8174\Functions\2D-Motion")
		Dim key = Sub(m As String, k As Keys) GetType(Control).GetMethod(m, Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(TwoDMotion74a, {New KeyEventArgs(k)})
		P.Run(Sub()
			      TwoDMotion74a.T_JogSVel.Text = "100"
			      TwoDMotion74a.T_JogMVel.Text = "5000"
			      TwoDMotion74a.T_JogTacc.Text = "0.1"
			      key("OnKeyDown", Keys.D)
		      End Sub)
		P.WaitFor(3000, Function() PCI_8174.B_8174_motion_done(0) <> 0)
		Assert.NotEqual(0, CInt(PCI_8174.B_8174_motion_done(0)))
		P.Run(Sub()
			      key("OnKeyDown", Keys.ShiftKey)
			      key("OnKeyUp", Keys.D)
			      key("OnKeyUp", Keys.ShiftKey)
		      End Sub)
		P.WaitFor(3000, Function() PCI_8174.B_8174_motion_done(0) = 0)
		Dim done = PCI_8174.B_8174_motion_done(0)
		PCI_8174.B_8174_sd_stop(0, 0.1)
		Assert.Equal(0, CInt(done))
	End Sub
End Class
