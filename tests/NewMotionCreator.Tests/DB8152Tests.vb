Option Strict Off
Option Explicit On

''' <summary>The DB8152 ECAM screens of the 8158 and 8154, used as a user does.</summary>
<Collection("Program")>
Public Class DB8152Tests
	Private ReadOnly P As ProgramFixture

	Public Sub New(ByVal fixture As ProgramFixture)
		P = fixture
	End Sub

	''' <summary>A saved cam table with two repeated masters loads as its three distinct points, entry 0 (the span) first.</summary>
	<Fact>
	Public Sub EcamTab58LoadDropsOnlyTheRepeatedMasters()
		P.OpenNode("PCI-8158\Functions\DB8152-ECAM")
		Dim file = IO.Path.GetTempFileName()
		IO.File.WriteAllLines(file, {"5", "360", "100", "100", "10", "100", "20", "200", "30", "200", "40"})
		Dim masters As New List(Of Integer)
		P.Run(Sub()
			      Dim tab As New DB8152EcamTab58
			      tab.Show()
			      tab.txtFileName.Text = file
			      tab.Btn_Load_files.PerformClick()
			      tab.Close()
			      For i = 0 To DB8152Operate58a.DB8152_Ecam_Table_Count(intChoiceCardNo) - 1
				      masters.Add(DB8152Operate58a.DB8152_Ecam_Table_Master(intChoiceCardNo, i))
			      Next
		      End Sub)
		IO.File.Delete(file)
		Assert.Equal({360, 100, 200}, masters)
	End Sub

	''' <summary>A move pressed with a velocity the card cannot take leaves the move keys working: the next forward move runs.</summary>
	<Fact>
	Public Sub Operate54MoveKeysStillMoveAfterAVelocityTooLarge()
		P.OpenNode("PCI-8154\Functions\DB8152-ECAM")
		Dim f = DB8152Operate54a
		Dim key As Action(Of Integer) = Sub(x) P.Run(Sub() ProgramFixture.Mouse(f.DBoolean2.Controls(0), MouseButtons.Left, x, f.DBoolean2.Height \ 2))
		P.Run(Sub()
			      ProgramFixture.Mouse(f.DBoolean6.Controls(0), MouseButtons.Left, 92, f.DBoolean6.Height \ 2)
			      ProgramFixture.Mouse(f.DBoolean1.Controls(0), MouseButtons.Left, 88, f.DBoolean1.Height \ 2)
			      f.Distance.Text = "2000"
			      f.Velocity.Text = "3000000000"
		      End Sub)
		key(40)
		Dim card = CShort(intChoiceCardNo), start, pos As Integer
		PCI_8154.B_8154_db52_get_slave_position(card, start)
		P.Run(Sub() f.Velocity.Text = "5000")
		key(40)
		P.WaitFor(15000, Function() PCI_8154.B_8154_db52_get_slave_position(card, pos) = 0 AndAlso pos = start + 2000)
		key(40)
		Assert.Equal(start + 2000, pos)
	End Sub

	''' <summary>A pair added on the 8154 cam table joins it; a master or slave past the Integer range is refused with a message and leaves the table as it was.</summary>
	<Fact>
	Public Sub EcamTab54AddTakesAPairAndRefusesNumbersPastTheIntegerRange()
		P.OpenNode("PCI-8154\Functions\DB8152-ECAM")
		Dim counts As New List(Of Integer)
		P.Run(Sub()
			      Dim tab As New DB8152EcamTab54
			      tab.Show()
			      counts.Add(DB8152Operate54a.DB8152_Ecam_Table_Count(intChoiceCardNo))
			      For Each pair In {({"12345", "50"}), ({"1e10", "50"}), ({"12000", "99999999999"})}
				      tab.Set_Master_axis.Text = pair(0)
				      tab.Set_Slave_axis.Text = pair(1)
				      tab.Button1.PerformClick()
				      counts.Add(DB8152Operate54a.DB8152_Ecam_Table_Count(intChoiceCardNo))
			      Next
			      tab.Close()
		      End Sub)
		Assert.Equal({counts(0), counts(0) + 1, counts(0) + 1, counts(0) + 1}, counts)
	End Sub
End Class
