Option Strict Off
Option Explicit On

<Collection("Program")>
Public Class DialogTests
	Private ReadOnly P As ProgramFixture

	Public Sub New(ByVal fixture As ProgramFixture)
		P = fixture
	End Sub

	''' <summary>Home Mode on Operate02 opens HomeMove02 (its Load shows the mode's picture); Home Move+ then takes axis 0 to 0.</summary>
	<Fact>
	Public Sub HomeMove02FromOperate02HomeModeEndsAHomeMoveAtZero()
		P.OpenNode("PCI-8102\Functions\1-Axes Operate")
		Dim pos As Double = -1, before As Double = -1, playKey As String = ""
		P.Run(Sub()
			      Operate02a.Start_Velocity.Text = "100"
			      Operate02a.Maximum_Velocity.Text = "5000"
			      Operate02a.T_Acceleration.Text = "0.1"
			      Operate02a.Text6.Text = "1500"
			      Operate02a.Set_Position_Bn.PerformClick()
			      _8102_Compare_Triggerx64.HSL_Motion.B_8102_get_position(0, before)
			      ' Home Mode (button 0, at the right): HomeMove02 opens as a dialog, which the fixture closes with OK.
			      ProgramFixture.Mouse(Operate02a.DBoolean1.Controls(0), MouseButtons.Left, 280, 19)
			      playKey = Operate02a.Play_Key1.Text
			      ProgramFixture.Mouse(Operate02a.DBoolean2.Controls(0), MouseButtons.Left, 45, 24)
		      End Sub)
		P.WaitFor(10000, Function() _8102_Compare_Triggerx64.HSL_Motion.B_8102_get_position(0, pos) = 0 AndAlso pos = 0)
		P.Run(Sub()
			      ProgramFixture.Mouse(Operate02a.DBoolean2.Controls(0), MouseButtons.Left, 45, 24)
			      ProgramFixture.Mouse(Operate02a.DBoolean1.Controls(0), MouseButtons.Left, 30, 19)
		      End Sub)
		Assert.Equal(1500.0, before)
		Assert.Equal("Home Move+", playKey)
		Assert.Equal(0.0, pos)
	End Sub

	''' <summary>The help window, opened from the toolbar, shows at the bottom where reset puts it, with the help of the setting right-clicked on Config58.</summary>
	<Fact>
	Public Sub RightClickOnAConfigSettingPutsItsHelpInTheHelpWindow()
		P.OpenNode("PCI-8158\Hardware\Card 0\Axis 0")
		Dim where As Drawing.Point, text As String = ""
		Dim help As Action = Sub()
			                     Dim b = P.Main.ToolBar1.Buttons.Cast(Of ToolBarButton)().First(Function(x) CStr(x.Tag) = "OpenHelp")
			                     b.Pushed = Not b.Pushed
			                     GetType(ToolBar).GetMethod("OnButtonClick", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(P.Main.ToolBar1, {New ToolBarButtonClickEventArgs(b)})
		                     End Sub
		P.Run(Sub()
			      help()
			      ProgramFixture.Mouse(Config58a.grp_alm_logic_1, MouseButtons.Right, 5, 5)
			      where = frmhelpa.Location
			      text = frmhelpa.TextBox1.Text
			      help()
		      End Sub)
		Assert.Equal(New Drawing.Point(0, 510), where)
		Assert.StartsWith("alm_logic(intChoiceAxisNo) = 1", text)
	End Sub
End Class
