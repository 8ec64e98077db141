Option Strict Off
Option Explicit On

''' <summary>The Show Speed_Profile dialogs opened from the single-axis Operate screens, in relative mode.</summary>
<Collection("Program")>
Public Class SpeedProfileTests
	Private ReadOnly P As ProgramFixture

	Public Sub New(ByVal fixture As ProgramFixture)
		P = fixture
	End Sub

	<Fact>
	Public Sub Profile32bTimeAxisReachesTheEndOfAMoveOfMoreThan40s()
		P.OpenNode("PCI-8132\Functions\1-Axes Operate")
		P.Run(Sub()
			      Operate32a.Start_Velocity.Text = "100"
			      Operate32a.Maximum_Velocity.Text = "20000"
			      Operate32a.Acceleration.Text = "0.1"
			      Operate32a.Deceleration.Text = "0.1"
			      ' At 20000, a distance of 1006000 needs 50.3 s at full speed alone. So Tacc + Tx
			      ' + Tdec is over 40 s, and the time axis MaxX must reach that total.
			      Operate32a.Distance.Text = "1006000"
		      End Sub)
		' Relative mode is picked under Label16, and the same key is clicked again in Finally, so
		' the shared program is left as found even when an assertion fails.
		P.ClickUnder(Operate32a.DBoolean1, Operate32a.Label16)
		Try
			P.Run(Sub()
				      Operate32a.CMD_Speed_Profile.PerformClick()
				      Dim f = SpeedProfile32b.DefInstance
				      Dim total = CDbl(f.txtTacc.Text) + CDbl(f.txtTx.Text) + CDbl(f.txtTdec.Text)
				      Assert.True(total > 40)
				      Assert.True(CDbl(f.MaxX.Text) >= total, f.MaxX.Text & " < " & total)
				      Operate32a.CMD_Speed_Profile.PerformClick()
			      End Sub)
		Finally
			P.ClickUnder(Operate32a.DBoolean1, Operate32a.Label16)
		End Try
	End Sub

	<Fact>
	Public Sub Profile64bOpensWhenASpeedBoxIsBlank()
		P.OpenNode("PCI-8164\Functions\1-Axes Operate")
		P.Run(Sub()
			      Operate64a.Start_Velocity.Text = "100"
			      ' An empty Maximum_Velocity is the case under test, and Finally puts 5000 back.
			      Operate64a.Maximum_Velocity.Text = ""
			      Operate64a.Distance.Text = "1000"
		      End Sub)
		P.ClickUnder(Operate64a.DBoolean1, Operate64a.Label16)
		Try
			P.Run(Sub()
				      Operate64a.CMD_Speed_Profile.PerformClick()
				      ' Visible is read right after the click, so it shows the dialog opened
				      ' rather than the click failing on the blank box.
				      Assert.True(SpeedProfile64b.DefInstance.Visible)
				      Operate64a.CMD_Speed_Profile.PerformClick()
			      End Sub)
		Finally
			P.ClickUnder(Operate64a.DBoolean1, Operate64a.Label16)
			P.Run(Sub() Operate64a.Maximum_Velocity.Text = "5000")
		End Try
	End Sub
End Class
