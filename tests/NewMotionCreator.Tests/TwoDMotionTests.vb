Option Strict Off
Option Explicit On

''' <summary>
''' Being in the "Program" collection, these tests share one fixture and are not run in parallel
''' with each other, so screens and axis positions carry over from test to test.
''' </summary>
<Collection("Program")>
Public Class TwoDMotionTests
	Private ReadOnly P As ProgramFixture

	''' <summary>
	''' xUnit passes the collection's shared fixture; each test therefore reads start positions
	''' rather than assuming the axes sit at zero.
	''' </summary>
	Public Sub New(ByVal fixture As ProgramFixture)
		P = fixture
	End Sub

	''' <summary>The 8132 2D screen drives the pair checked on it (Z-U, axes 2 and 3, as it opens) through the 8134 binding.</summary>
	<Fact>
	Public Sub TwoDMotion32RunInLinearModeReachesTheTypedTarget()
		P.OpenNode("PCI-8132\Functions\2D-Motion")
		Dim startX, startY, x, y As Double
		' The later targets are start-relative, so a test that runs first and leaves axes 2 and 3
		' elsewhere does not break this one.
		Pci_8134.get_position(2, startX)
		Pci_8134.get_position(3, startY)
		P.Run(Sub()
			      TwoDMotion32a.O_Mode0.Checked = True
			      TwoDMotion32a.T_MVel.Text = "5000"
			      TwoDMotion32a.T_CmdX.Text = CStr(startX + 300)
			      TwoDMotion32a.T_CmdY.Text = CStr(startY - 200)
			      ' Called without an event name, unlike the jog tests, which send OnMouseDown and
			      ' OnMouseUp separately.
			      ProgramFixture.Mouse(TwoDMotion32a.DBoolean1.Controls(0), MouseButtons.Left, 24, 19)
		      End Sub)
		' The check re-reads x and y on each poll, and get_position returning 0 is taken as a good
		' read; with startX 1000 and startY 400, it passes only at 1300 and 200. A nonzero
		' motion_done counts as stopped for this binding.
		P.WaitFor(10000, Function() Pci_8134.motion_done(2) <> 0 AndAlso Pci_8134.get_position(2, x) = 0 AndAlso Pci_8134.get_position(3, y) = 0 AndAlso x = startX + 300 AndAlso y = startY - 200)
		Assert.Equal({startX + 300, startY - 200}, {x, y})
	End Sub

	''' <summary>Incremental jog on the 8132 2D screen: X+ held steps X (axis 2) once by the typed step, from where it stood.</summary>
	<Fact>
	Public Sub TwoDMotion32IncrementalJogStepsXByTheTypedStep()
		P.OpenNode("PCI-8132\Functions\2D-Motion")
		Dim startX, x As Double
		' The start is read only once axis 2 is still, so the step is measured from a fixed point.
		P.WaitFor(10000, Function() Pci_8134.motion_done(2) <> 0)
		Pci_8134.get_position(2, startX)
		P.Run(Sub()
			      TwoDMotion32a.O_Mode2.Checked = True
			      TwoDMotion32a.B_IJog.Checked = True
			      TwoDMotion32a.T_Step.Text = "2000"
			      ProgramFixture.Mouse(TwoDMotion32a.C_XF, MouseButtons.Left, 5, 5, "OnMouseDown")
		      End Sub)
		' The button is held until axis 2 reports moving (motion_done 0), so the release cannot
		' come before the step starts.
		P.WaitFor(2000, Function() Pci_8134.motion_done(2) = 0)
		P.Run(Sub() ProgramFixture.Mouse(TwoDMotion32a.C_XF, MouseButtons.Left, 5, 5, "OnMouseUp"))
		' Starting at 500, a single step of 2000 must end at 2500; a repeated step would overshoot
		' and time out.
		P.WaitFor(10000, Function() Pci_8134.motion_done(2) <> 0 AndAlso Pci_8134.get_position(2, x) = 0 AndAlso x = startX + 2000)
		Assert.Equal(startX + 2000, x)
	End Sub

	''' <summary>XYInterpolation64, opened after another 8164 screen, moves axes 0 and 1 in a line to the typed (absolute) target.</summary>
	<Fact>
	Public Sub XYInterpolation64LinearGoReachesTheTypedTarget()
		P.OpenNode("PCI-8164\Functions\1-Axes Operate")
		' Opening another 8164 screen first checks that this screen still works when it is not the
		' first one opened.
		P.OpenNode("PCI-8164\Functions\XY-Interpolation")
		Dim x, y As Double
		P.Run(Sub()
			      XYInterpolation64a.Start_Velocity.Text = "100"
			      XYInterpolation64a.Maximum_Velocity.Text = "5000"
			      XYInterpolation64a.T_Acceleration.Text = "0.1"
			      XYInterpolation64a.T_Deceleration.Text = "0.1"
			      XYInterpolation64a.Distance1.Text = "1200"
			      XYInterpolation64a.Distance2.Text = "-800"
			      XYInterpolation64a.cmd_GO_UP.PerformClick()
		      End Sub)
		' For the 8164 and 8102 calls, a motion_done of 0 is the stopped state, the reverse of the
		' 8134 test above. The targets are fixed, whatever the start.
		P.WaitFor(10000, Function() PCI_8164.B_8164_motion_done(0) = 0 AndAlso PCI_8164.B_8164_get_position(0, x) = 0 AndAlso PCI_8164.B_8164_get_position(1, y) = 0 AndAlso x = 1200 AndAlso y = -800)
		P.Run(Sub() XYInterpolation64a.cmd_STOP.PerformClick())
		' The .0 literals make the expected array Double, so it compares with {x, y}.
		Assert.Equal({1200.0, -800.0}, {x, y})
	End Sub

	''' <summary>On the 8102 2D screen Run, held for a second, starts the typed relative line move once, however soon it ends.</summary>
	<Fact>
	Public Sub TwoDMotion02RunHeldStartsOneRelativeMove()
		P.OpenNode("PCI-8102\Functions\2D-Motion")
		Dim startX, startY, x, y As Double
		P.WaitFor(10000, Function() _8102_Compare_Triggerx64.HSL_Motion.B_8102_motion_done(0) = 0 AndAlso _8102_Compare_Triggerx64.HSL_Motion.B_8102_motion_done(1) = 0)
		_8102_Compare_Triggerx64.HSL_Motion.B_8102_get_position(0, startX)
		_8102_Compare_Triggerx64.HSL_Motion.B_8102_get_position(1, startY)
		P.Run(Sub()
			      TwoDMotion02a.O_Mode0.Checked = True
			      TwoDMotion02a.cbo_Operation_Mode.SelectedIndex = 1
			      TwoDMotion02a.T_MVel.Text = "100000"
			      TwoDMotion02a.Distance1.Text = "100"
			      TwoDMotion02a.Distance2.Text = "50"
			      ProgramFixture.Mouse(TwoDMotion02a.DBoolean1.Controls(0), MouseButtons.Left, 24, 19, "OnMouseDown")
		      End Sub)
		' The hold lasts well past the end of a 100-count move at 100000, so a handler that
		' restarted moves while held would be seen.
		Threading.Thread.Sleep(1200)
		P.Run(Sub() ProgramFixture.Mouse(TwoDMotion02a.DBoolean1.Controls(0), MouseButtons.Left, 24, 19, "OnMouseUp"))
		' This gives any move begun by the release time to start before the done check.
		Threading.Thread.Sleep(500)
		P.WaitFor(10000, Function() _8102_Compare_Triggerx64.HSL_Motion.B_8102_motion_done(0) = 0 AndAlso _8102_Compare_Triggerx64.HSL_Motion.B_8102_motion_done(1) = 0)
		_8102_Compare_Triggerx64.HSL_Motion.B_8102_get_position(0, x)
		_8102_Compare_Triggerx64.HSL_Motion.B_8102_get_position(1, y)
		' With both starts at 0, one move ends at (100, 50); a second start would give (200, 100).
		Assert.Equal({startX + 100, startY + 50}, {x, y})
	End Sub

	''' <summary>Emptying the jog max-velocity box of the 8102 2D screen, to type a new value, leaves the screen jogging X.</summary>
	<Fact>
	Public Sub TwoDMotion02JogsAfterTheJogVelocityBoxWasEmptied()
		P.OpenNode("PCI-8102\Functions\2D-Motion")
		Dim startX, x As Double
		P.WaitFor(10000, Function() _8102_Compare_Triggerx64.HSL_Motion.B_8102_motion_done(0) = 0 AndAlso _8102_Compare_Triggerx64.HSL_Motion.B_8102_motion_done(1) = 0)
		_8102_Compare_Triggerx64.HSL_Motion.B_8102_get_position(0, startX)
		P.Run(Sub()
			      TwoDMotion02a.O_Mode2.Checked = True
			      TwoDMotion02a.B_IJog.Checked = True
			      TwoDMotion02a.T_Step.Text = "300"
			      TwoDMotion02a.T_JogMVel.Text = ""
		      End Sub)
		' This lets the screen handle the emptied box before the new value is typed.
		Threading.Thread.Sleep(400)
		P.Run(Sub()
			      TwoDMotion02a.T_JogMVel.Text = "1000"
			      ProgramFixture.Mouse(TwoDMotion02a.C_XF, MouseButtons.Left, 5, 5, "OnMouseDown")
		      End Sub)
		Threading.Thread.Sleep(300)
		P.Run(Sub() ProgramFixture.Mouse(TwoDMotion02a.C_XF, MouseButtons.Left, 5, 5, "OnMouseUp"))
		' Only the direction is checked, not the exact step.
		P.WaitFor(10000, Function() _8102_Compare_Triggerx64.HSL_Motion.B_8102_motion_done(0) = 0 AndAlso _8102_Compare_Triggerx64.HSL_Motion.B_8102_get_position(0, x) = 0 AndAlso x > startX)
		Assert.True(x > startX)
	End Sub

	''' <summary>GO of the 8102 XY screen in arc mode with the centre box emptied is refused with the box's message and moves nothing; the screen's keys come back.</summary>
	<Fact>
	Public Sub XYInterpolation02ArcGoWithAnEmptyCentreIsRefused()
		P.OpenNode("PCI-8102\Functions\XY-Interpolation")
		Dim startX, x As Double
		P.WaitFor(10000, Function() _8102_Compare_Triggerx64.HSL_Motion.B_8102_motion_done(0) = 0 AndAlso _8102_Compare_Triggerx64.HSL_Motion.B_8102_motion_done(1) = 0)
		_8102_Compare_Triggerx64.HSL_Motion.B_8102_get_position(0, startX)
		P.Run(Sub()
			      XYInterpolation02a.cbo_Operation_Mode.SelectedIndex = 1
			      XYInterpolation02a.Distance1.Text = "100"
			      XYInterpolation02a.Pos_Center_X.Text = ""
			      XYInterpolation02a.cmd_GO_UP.PerformClick()
		      End Sub)
		' The re-enabled GO button marks the end of the refused attempt; the position is read
		' right after.
		P.WaitFor(3000, Function() XYInterpolation02a.cmd_GO_UP.Enabled)
		_8102_Compare_Triggerx64.HSL_Motion.B_8102_get_position(0, x)
		Assert.Equal(startX, x)
		' Enabled is read on the UI thread through Invoke; CBool converts the returned Object.
		Assert.True(CBool(P.Main.Invoke(Function() XYInterpolation02a.cmd_GO_UP.Enabled)))
	End Sub
End Class
