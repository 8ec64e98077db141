Option Strict Off
Option Explicit On

<Collection("Program")>
Public Class OperateTests
	Private ReadOnly P As ProgramFixture

	Public Sub New(ByVal fixture As ProgramFixture)
		P = fixture
	End Sub

	<Fact>
	Public Sub Operate54WithoutSpeedRangeInItsMCFileKeepsTheDefaultRange()
		IO.File.Delete(WinDir & "/8154MC.ini")
		P.OpenNode("PCI-8154\Functions\1-Axes Operate")
		Assert.Equal(100000.0, Operate54a.Speed_range(intChoiceAxisNo))
	End Sub

	<Fact>
	Public Sub Operate74HomeSearchOnTheSecondKeyRecordsANegativeDirection()
		P.OpenNode("PCI-8174\Functions\1-Axes Operate")
		Dim f = Operate74a
		Dim under = Sub(led As AxADUILib.AxDBoolean, caption As Control) ProgramFixture.Mouse(led.Controls(0), MouseButtons.Left, led.PointToClient(caption.PointToScreen(New Drawing.Point(caption.Width \ 2, 0))).X, led.Height \ 2)
		P.Run(Sub()
			      f.Maximum_Velocity.Text = "20000"
			      f.Check1.Checked = True
			      under(f.DBoolean1, f._Label2_0)
			      under(f.DBoolean2, f.Play_Key2)
		      End Sub)
		P.Run(Sub() Assert.Equal(-1, f.move_direction(intChoiceAxisNo)))
		P.Run(Sub() under(f.DBoolean2, f.Play_Key2))
	End Sub

	<Fact>
	Public Sub FourAxisOperate64OpenConfiguresTheThirdAndFourthAxisOfTheCardToo()
		PCI_8164.B_8164_set_servo(2, 1)
		PCI_8164.B_8164_set_servo(3, 1)
		P.OpenNode("PCI-8164\Functions\4-Axes Operate")
		Dim io2, io3 As Integer
		PCI_8164.B_8164_get_io_status(2, io2)
		PCI_8164.B_8164_get_io_status(3, io3)
		Assert.Equal({0, 0}, {io2 And &H2000, io3 And &H2000})
	End Sub
End Class
