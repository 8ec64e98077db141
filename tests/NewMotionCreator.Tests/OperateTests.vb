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
		' The MC file is deleted first, so opening the screen finds no speed range in it, and
		' Speed_range for the chosen axis must keep 100000.
		IO.File.Delete(WinDir & "/8154MC.ini")
		P.OpenNode("PCI-8154\Functions\1-Axes Operate")
		Assert.Equal(100000.0, Operate54a.Speed_range(intChoiceAxisNo))
	End Sub

	<Fact>
	Public Sub Operate74HomeSearchOnTheSecondKeyRecordsANegativeDirection()
		P.OpenNode("PCI-8174\Functions\1-Axes Operate")
		Dim f = Operate74a
		' This clicks the same point as ClickUnder (the middle of the caption's width, halfway
		' down the key) but has no Run of its own. That lets several clicks and typed values go in
		' one call on the program's thread.
		Dim under = Sub(led As AxADUILib.AxDBoolean, caption As Control) ProgramFixture.Mouse(led.Controls(0), MouseButtons.Left, led.PointToClient(caption.PointToScreen(New Drawing.Point(caption.Width \ 2, 0))).X, led.Height \ 2)
		P.Run(Sub()
			      f.Maximum_Velocity.Text = "20000"
			      f.Check1.Checked = True
			      under(f.DBoolean1, f._Label2_0)
			      under(f.DBoolean2, f.Play_Key2)
		      End Sub)
		' The second key, pressed under the home search mode, must leave move_direction at -1. The
		' key is then clicked again to let it up.
		P.Run(Sub() Assert.Equal(-1, f.move_direction(intChoiceAxisNo)))
		P.Run(Sub() under(f.DBoolean2, f.Play_Key2))
	End Sub

	<Fact>
	Public Sub FourAxisOperate64OpenConfiguresTheThirdAndFourthAxisOfTheCardToo()
		' Axes 2 and 3 are given set_servo 1 before the screen opens. The test then expects bit
		' &H2000 of both I/O statuses to read 0.
		PCI_8164.B_8164_set_servo(2, 1)
		PCI_8164.B_8164_set_servo(3, 1)
		P.OpenNode("PCI-8164\Functions\4-Axes Operate")
		Dim io2, io3 As Integer
		PCI_8164.B_8164_get_io_status(2, io2)
		PCI_8164.B_8164_get_io_status(3, io3)
		Assert.Equal({0, 0}, {io2 And &H2000, io3 And &H2000})
	End Sub

	<Theory, InlineData(44), InlineData(54), InlineData(58), InlineData(64)>
	Public Sub FourAxisOperateClosedDuringARepeatMoveLeavesTheAxisStopped(ByVal card As Integer)
		' For card 44 this gives node PCI-8144 and form fouraxisoperate44. Controls are looked up
		' by name, so one body serves all four forms.
		P.OpenNode("PCI-81" & card & "\Functions\4-Axes Operate")
		Dim f As Form = Nothing
		Dim typed = {"Distance4", "100000", "Start_Velocity_4", "1000", "Maximum_Velocity_4", "100000", "T_Acceleration_4", "0.01", "T_Deceleration_4", "0", "Move_Delay_4", "0"}
		P.Run(Sub()
			      f = System.Windows.Forms.Application.OpenForms("fouraxisoperate" & card)
			      For i = 0 To typed.Length - 1 Step 2
				      For Each c In f.Controls.Find(typed(i), True) : c.Text = typed(i + 1) : Next
			      Next
			      CType(f.Controls.Find("Repeat_Mode_ON_4", True)(0), RadioButton).Checked = True
			      CType(f.Controls.Find("cmd_GO_UP_4", True)(0), Button).PerformClick()
		      End Sub)
		' The form is closed 500 ms into a 100000-step repeat move. The command position of axis
		' 3, driven by the _4 controls, is sampled 200 ms and 500 ms after the close, and equal
		' samples mean nothing moved.
		Threading.Thread.Sleep(500)
		P.Run(Sub() f.Close())
		' The 8144 and 8164 return the command as an Integer and the 8154 and 8158 as a Double, so
		' each case reads into the matching variable. Case Else covers card 64.
		Dim position = Function() As Double
			               Dim d As Double, n As Integer
			               Select Case card
				               Case 44 : PCI_8144.B_8144_get_command(3, n) : Return n
				               Case 54 : PCI_8154.B_8154_get_command(3, d)
				               Case 58 : PCI_8158.B_8158_get_command(3, d)
				               Case Else : PCI_8164.B_8164_get_command(3, n) : Return n
			               End Select
			               Return d
		               End Function
		Threading.Thread.Sleep(200)
		Dim stopped = position()
		Threading.Thread.Sleep(300)
		Assert.Equal(stopped, position())
	End Sub
End Class
