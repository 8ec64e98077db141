Option Strict Off
Option Explicit On

''' <summary>The LED keys do what the caption above them says: a click lands under the caption, as a user's does.</summary>
<Collection("Program")>
Public Class LedButtonTests
	Private ReadOnly P As ProgramFixture

	Public Sub New(ByVal fixture As ProgramFixture)
		P = fixture
	End Sub

	<Fact>
	Public Sub Operate32AbsoluteModeThenMoveToPosition1ReachesPosition1()
		P.OpenNode("PCI-8132\Functions\1-Axes Operate")
		Dim pos As Double
		PCI_8132.B_8132_get_position(0, pos)
		' The target comes from the card's own position: with pos 0, Position1 becomes 1500 and
		' Position2 becomes -1500, so ending at the target shows the move used Position1 and not
		' Position2.
		Dim target = pos + 1500
		P.Run(Sub()
			      Operate32a.Position1.Text = CStr(target)
			      Operate32a.Position2.Text = CStr(pos - 1500)
			      Operate32a.Start_Velocity.Text = "100"
			      Operate32a.Maximum_Velocity.Text = "20000"
			      Operate32a.Acceleration.Text = "0.1"
			      Operate32a.Deceleration.Text = "0.1"
		      End Sub)
		' This clicks the mode key under Label15, which the test name takes as absolute mode, and
		' then the run key under Play_Key1. Each ClickUnder is its own synchronous Run, so the
		' first click is fully handled before the second.
		P.ClickUnder(Operate32a.DBoolean1, Operate32a.Label15)
		P.ClickUnder(Operate32a.DBoolean2, Operate32a.Play_Key1)
		' WaitFor gives up after 15 s without failing, so the assertion below does the checking,
		' with pos holding the last value read.
		P.WaitFor(15000, Function() PCI_8132.B_8132_get_position(0, pos) = 0 AndAlso pos = target)
		Assert.Equal(target, pos)
	End Sub

	<Fact>
	Public Sub DB8152Operate58RunModeReturnsToEcamAndForwardThenBackwardMovesTheSlaveThereAndBack()
		P.OpenNode("PCI-8158\Functions\DB8152-ECAM")
		Dim f = DB8152Operate58a
		P.ClickUnder(f.DBoolean6, f.Label21)
		' The keys are clicked under Label21, then Label22, then Label21 again. The group checks
		' after each step show the screen switching to the ECAM group and back to slave motion.
		P.ClickUnder(f.DBoolean6, f.Label22)
		P.Run(Sub() Assert.True(f.GroupECAM.Enabled AndAlso Not f.GroupSlave_Motion.Enabled))
		P.ClickUnder(f.DBoolean6, f.Label21)
		P.Run(Sub() Assert.True(f.GroupSlave_Motion.Enabled AndAlso Not f.GroupECAM.Enabled))
		P.ClickUnder(f.DBoolean1, f.Label16)
		Dim card = CShort(intChoiceCardNo), start, pos As Integer
		PCI_8158.B_8158_db52_get_slave_position(card, start)
		P.Run(Sub()
			      f.Distance.Text = "2000"
			      f.Velocity.Text = "5000"
		      End Sub)
		P.ClickUnder(f.DBoolean2, f.Play_Key1)
		P.WaitFor(15000, Function() PCI_8158.B_8158_db52_get_slave_position(card, pos) = 0 AndAlso pos = start + 2000)
		Assert.Equal(start + 2000, pos)
		' Each run key is clicked a second time once its move has ended, so both keys are up again
		' for later tests on the shared program.
		P.ClickUnder(f.DBoolean2, f.Play_Key1)
		P.ClickUnder(f.DBoolean2, f.Play_Key2)
		P.WaitFor(15000, Function() PCI_8158.B_8158_db52_get_slave_position(card, pos) = 0 AndAlso pos = start)
		Assert.Equal(start, pos)
		P.ClickUnder(f.DBoolean2, f.Play_Key2)
	End Sub
End Class
