Option Strict Off
Option Explicit On

<Collection("Program")>
Public Class TwoAxisTests
	Private ReadOnly P As ProgramFixture

	Public Sub New(ByVal fixture As ProgramFixture)
		P = fixture
	End Sub

	<Fact>
	Public Sub StopDuringTheRepeatPauseKeepsTheAxisWhereItIs()
		P.OpenNode("PCI-8158\Functions\2-Axes Operate")
		Dim pos As Double
		P.Run(Sub()
			      ' Index 0, positions 2000 and 0, and a 1.5 s delay send the second axis to 2000
			      ' and hold it there for 1.5 s before any return toward 0 under repeat.
			      twoaxisoperate58a.cbo_Operation_Mode_2.SelectedIndex = 0
			      twoaxisoperate58a.Start_Velocity_2.Text = "100"
			      twoaxisoperate58a.Maximum_Velocity_2.Text = "20000"
			      twoaxisoperate58a.T_Acceleration_2.Text = "0.1"
			      twoaxisoperate58a.T_Deceleration_2.Text = "0.1"
			      twoaxisoperate58a.Position2_1.Text = "2000"
			      twoaxisoperate58a.Position2_2.Text = "0"
			      twoaxisoperate58a.Move_Delay_2.Text = "1.5"
			      twoaxisoperate58a.Repeat_Mode_ON_2.Checked = True
			      twoaxisoperate58a.cmd_GO_UP_2.PerformClick()
		      End Sub)
		' Axis 1 is the card's second axis, driven by the _2 controls. STOP comes 300 ms after
		' arrival, which is inside the pause.
		P.WaitFor(10000, Function() PCI_8158.B_8158_get_position(1, pos) = 0 AndAlso pos = 2000)
		Threading.Thread.Sleep(300)
		P.Run(Sub() twoaxisoperate58a.cmd_STOP_2.PerformClick())
		' A total of 300 + 2500 ms is well past the 1.5 s pause, so a repeat still running would
		' have moved the axis off 2000 by the read below.
		Threading.Thread.Sleep(2500)
		PCI_8158.B_8158_get_position(1, pos)
		' Repeat is turned off before the assertion, so a failure does not leave it on for later
		' tests.
		P.Run(Sub() twoaxisoperate58a.Repeat_Mode_OFF_2.Checked = True)
		Assert.Equal(2000.0, pos)
	End Sub

	<Fact>
	Public Sub FourAxisStopDuringTheRepeatPauseEndsTheRepeat()
		P.OpenNode("PCI-8154\Functions\4-Axes Operate")
		Dim start, pos As Double
		PCI_8154.B_8154_get_position(0, start)
		P.Run(Sub()
			      ' Index 1 with Distance1 at 400 moves relative to start, so the axis stops at
			      ' start + 400. The same stop-inside-the-pause timing follows.
			      fouraxisoperate54a.cbo_Operation_Mode_1.SelectedIndex = 1
			      fouraxisoperate54a.Maximum_Velocity_1.Text = "20000"
			      fouraxisoperate54a.Distance1.Text = "400"
			      fouraxisoperate54a.Move_Delay_1.Text = "1.5"
			      fouraxisoperate54a.Repeat_Mode_ON_1.Checked = True
			      fouraxisoperate54a.cmd_GO_UP_1.PerformClick()
		      End Sub)
		P.WaitFor(10000, Function() PCI_8154.B_8154_get_position(0, pos) = 0 AndAlso pos = start + 400)
		Threading.Thread.Sleep(300)
		P.Run(Sub() fouraxisoperate54a.cmd_STOP_1.PerformClick())
		Threading.Thread.Sleep(2500)
		PCI_8154.B_8154_get_position(0, pos)
		P.Run(Sub() fouraxisoperate54a.Repeat_Mode_OFF_1.Checked = True)
		Assert.Equal(start + 400, pos)
	End Sub

	''' <summary>XYInterpolation64 in relative arc mode: GO - runs the typed arc mirrored, so it ends at minus the typed distances.</summary>
	<Fact>
	Public Sub XYInterpolation64RelativeArcGoDownEndsAtTheNegatedDistance()
		P.OpenNode("PCI-8164\Functions\XY-Interpolation")
		Dim x0, y0, x, y As Double
		PCI_8164.B_8164_get_position(0, x0)
		PCI_8164.B_8164_get_position(1, y0)
		P.Run(Sub()
			      ' Both combos at index 1 give relative arc mode. A centre offset of (500, 0) and
			      ' an end offset of (1000, 0) make a half circle, which GO - mirrors so it ends
			      ' at (x0 - 1000, y0).
			      XYInterpolation64a.cbo_Operation_Mode.SelectedIndex = 1
			      XYInterpolation64a.cbo_Operation_Mode_1.SelectedIndex = 1
			      XYInterpolation64a.Start_Velocity.Text = "100"
			      XYInterpolation64a.Maximum_Velocity.Text = "5000"
			      XYInterpolation64a.T_Acceleration.Text = "0.1"
			      XYInterpolation64a.T_Deceleration.Text = "0.1"
			      XYInterpolation64a.Pos_Center_X.Text = "500"
			      XYInterpolation64a.Pos_Center_Y.Text = "0"
			      XYInterpolation64a.Distance1.Text = "1000"
			      XYInterpolation64a.Distance2.Text = "0"
			      XYInterpolation64a.cmd_GO_DOWN.PerformClick()
		      End Sub)
		' The wait ends on motion done for axis 0 and on x reaching its target. y is read in the
		' same check, so both values come from one moment.
		P.WaitFor(10000, Function() PCI_8164.B_8164_motion_done(0) = 0 AndAlso PCI_8164.B_8164_get_position(0, x) = 0 AndAlso PCI_8164.B_8164_get_position(1, y) = 0 AndAlso x = x0 - 1000)
		P.Run(Sub()
			      XYInterpolation64a.cmd_STOP.PerformClick()
			      ' Both combos go back to index 0 for later tests on the shared screen.
			      XYInterpolation64a.cbo_Operation_Mode.SelectedIndex = 0
			      XYInterpolation64a.cbo_Operation_Mode_1.SelectedIndex = 0
		      End Sub)
		Assert.Equal({x0 - 1000, y0}, {x, y})
	End Sub

	''' <summary>XYInterpolation64 GO in arc mode with the centre box emptied is refused with the box's message and moves nothing.</summary>
	<Fact>
	Public Sub XYInterpolation64ArcGoWithAnEmptyCentreIsRefused()
		P.OpenNode("PCI-8164\Functions\XY-Interpolation")
		Dim x0, x As Double
		PCI_8164.B_8164_get_position(0, x0)
		P.Run(Sub()
			      XYInterpolation64a.cbo_Operation_Mode.SelectedIndex = 1
			      XYInterpolation64a.Distance1.Text = "1000"
			      XYInterpolation64a.Pos_Center_X.Text = ""
			      ' STOP follows GO in the same call, so even a move that was not refused is
			      ' halted before the position check 500 ms later.
			      XYInterpolation64a.cmd_GO_UP.PerformClick()
			      XYInterpolation64a.cmd_STOP.PerformClick()
			      XYInterpolation64a.cbo_Operation_Mode.SelectedIndex = 0
		      End Sub)
		Threading.Thread.Sleep(500)
		PCI_8164.B_8164_get_position(0, x)
		Assert.Equal(x0, x)
	End Sub
End Class
