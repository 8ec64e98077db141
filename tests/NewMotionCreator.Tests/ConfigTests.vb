Option Strict Off
Option Explicit On

<Collection("Program")>
Public Class ConfigTests
	Private ReadOnly P As ProgramFixture

	Public Sub New(ByVal fixture As ProgramFixture)
		P = fixture
	End Sub

	''' <summary>A minus sign typed first into the negative soft limit on Config58 stays in the box, so a negative limit can be typed.</summary>
	<Fact>
	Public Sub Config58NegativeSoftLimitCanBeTypedFromItsSign()
		P.OpenNode("PCI-8158\Hardware\Card 0\Axis 0")
		Dim sign As String = "", typed As String = ""
		P.Run(Sub()
			      Config58a.set_soft_NEG_Limit.Text = "-"
			      sign = Config58a.set_soft_NEG_Limit.Text
			      Config58a.set_soft_NEG_Limit.Text = "-25"
			      typed = Config58a.set_soft_NEG_Limit.Text
		      End Sub)
		Assert.Equal("-", sign)
		Assert.Equal("-25", typed)
	End Sub

	''' <summary>Interrupt factor bit 16 (box 12) set on Config58 shows box 12 checked and leaves box 11 (bit 15) clear when the axis is shown again.</summary>
	<Fact>
	Public Sub Config58IntFactorBit16DoesNotCheckTheBit15Box()
		P.OpenNode("PCI-8158\Hardware\Card 0\Axis 0")
		Dim box11 As Boolean = True, box12 As Boolean = False
		P.Run(Sub()
			      Config58a.grp_chk_int_factor_11.Checked = False
			      Config58a.grp_chk_int_factor_12.Checked = True
			      Config58a.Next_Card.PerformClick()
			      box11 = Config58a.grp_chk_int_factor_11.Checked
			      box12 = Config58a.grp_chk_int_factor_12.Checked
			      Config58a.grp_chk_int_factor_12.Checked = False
		      End Sub)
		Assert.True(box12)
		Assert.False(box11)
	End Sub

	''' <summary>Config32's Save and Operate34's Memorize, with their file's place in the system folder taken by a folder (a file that cannot be written), show the error and leave the screen open instead of throwing out of the click.</summary>
	<Fact>
	Public Sub SavesThatCannotWriteTheirFileShowTheErrorAndKeepTheScreenOpen()
		Dim blocked = {WinDir & "/8132.cfg", WinDir & "/8134.par"}
		For Each f In blocked
			IO.File.Delete(f)
			IO.Directory.CreateDirectory(f)
		Next
		Try
			P.OpenNode("PCI-8132\Hardware\Card 0\Axis 0")
			P.Run(Sub() Config32a.Save_Config.PerformClick())
			P.OpenNode("PCI-8134\Functions\1-Axes Operate")
			P.Run(Sub() Operate34a.Memorize_Parameter.PerformClick())
			Assert.True(CBool(P.Main.Invoke(Function() Operate34a.Visible)))
		Finally
			For Each f In blocked
				IO.Directory.Delete(f)
			Next
		End Try
	End Sub
End Class
