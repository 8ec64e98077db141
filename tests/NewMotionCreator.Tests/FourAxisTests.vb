Option Strict Off
Option Explicit On

<Collection("Program")>
Public Class FourAxisTests
	Private ReadOnly P As ProgramFixture

	Public Sub New(ByVal fixture As ProgramFixture)
		P = fixture
	End Sub

	<Fact>
	Public Sub FourAxisGoUpMovesSlotThreeByTheTypedDistance()
		P.OpenNode("PCI-8158\Functions\4-Axes Operate")
		Dim start, pos As Double
		PCI_8158.B_8158_get_position(2, start)
		P.Run(Sub()
			      fouraxisoperate58a.Start_Velocity_3.Text = "100"
			      fouraxisoperate58a.Maximum_Velocity_3.Text = "20000"
			      fouraxisoperate58a.T_Acceleration_3.Text = "0.1"
			      fouraxisoperate58a.T_Deceleration_3.Text = "0.1"
			      fouraxisoperate58a.Distance3.Text = "1500"
			      fouraxisoperate58a.cmd_GO_UP_3.PerformClick()
		      End Sub)
		P.WaitFor(15000, Function() PCI_8158.B_8158_motion_done(2) = 0 AndAlso PCI_8158.B_8158_get_position(2, pos) = 0 AndAlso pos = start + 1500)
		Assert.Equal(start + 1500, pos)
		P.Run(Sub() fouraxisoperate58a.cmd_STOP_3.PerformClick())
	End Sub
End Class
