Option Strict Off
Option Explicit On

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Starts the program once, as My.Application does (Application.Run of MotionCreatorPro on a
''' thread of its own), with the card and kernel32 stand-ins beside the test assembly. The start
''' asks for the card numbering of 8144, 8158, 8154 and 8102; each dialog is answered with its
''' default, as a user pressing Enter would.
''' </summary>
Public Class ProgramFixture
	Implements IDisposable
	Public Main As MotionCreatorPro
	Private WithEvents Answer As Timer
	Private ReadOnly Started As New Threading.ManualResetEvent(False)

	Public Sub New()
		Dim ui As New Threading.Thread(
			Sub()
				Answer = New Timer With {.Interval = 100}
				Answer.Start()
				Main = New MotionCreatorPro
				AddHandler Main.Shown, Sub() Started.Set()
				System.Windows.Forms.Application.Run(Main)
			End Sub)
		ui.SetApartmentState(Threading.ApartmentState.STA)
		ui.IsBackground = True
		ui.Start()
		Assert.True(Started.WaitOne(60000))
	End Sub

	Private Sub Answer_Tick(sender As Object, e As EventArgs) Handles Answer.Tick
		For Each f As Form In System.Windows.Forms.Application.OpenForms
			If f.Modal Then f.DialogResult = DialogResult.OK : Exit For
		Next
	End Sub

	''' <summary>Runs an action on the program's own thread, as its events do.</summary>
	Public Sub Run(ByVal action As Action)
		Main.Invoke(action)
	End Sub

	''' <summary>Waits until the condition, checked on the program's thread, holds or the time is up.</summary>
	Public Sub WaitFor(ByVal ms As Integer, ByVal until As Func(Of Boolean))
		Dim t0 = Now
		Do While (Now - t0).TotalMilliseconds < ms
			If CBool(Main.Invoke(until)) Then Exit Do
			Threading.Thread.Sleep(50)
		Loop
	End Sub

	''' <summary>Selects the tree node with this path below "FENVEVIA\Motion\", as a click would.</summary>
	Public Sub OpenNode(ByVal path As String)
		Run(Sub()
			    Dim node As TreeNode = Nothing
			    Dim find As Action(Of TreeNodeCollection) = Sub(c)
				                                                 For Each n As TreeNode In c
					                                                 If n.FullPath = "FENVEVIA\Motion\" & path Then node = n
					                                                 find(n.Nodes)
				                                                 Next
			                                                 End Sub
			    find(frmTreeView0.TreeView1.Nodes)
			    frmTreeView0.TreeView1.SelectedNode = node
		    End Sub)
		Threading.Thread.Sleep(500)
	End Sub

	''' <summary>Mouse down and up at x,y on a control, as the mouse gives them (on an LED key: its stand-in, Controls(0)); with events named, only those ("OnMouseDown" alone holds the button).</summary>
	Public Shared Sub Mouse(ByVal c As Control, ByVal button As MouseButtons, ByVal x As Integer, ByVal y As Integer, ParamArray ByVal events() As String)
		For Each m In If(events.Length > 0, events, {"OnMouseDown", "OnMouseUp"})
			GetType(Control).GetMethod(m, Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(c, {New MouseEventArgs(button, 1, x, y, 0)})
		Next
	End Sub

	''' <summary>Clicks the LED key at the middle of the caption label's width, halfway down the key.</summary>
	Public Sub ClickUnder(ByVal led As AxADUILib.AxDBoolean, ByVal caption As Control)
		Run(Sub()
			    Dim x = led.PointToClient(caption.PointToScreen(New Drawing.Point(caption.Width \ 2, 0))).X
			    Mouse(led.Controls(0), MouseButtons.Left, x, led.Height \ 2)
		    End Sub)
	End Sub

	Public Sub Dispose() Implements IDisposable.Dispose
		Run(Sub() Main.Close())
	End Sub
End Class

''' <summary>Every test class runs against the one started program: mark it <Collection("Program")>.</summary>
<CollectionDefinition("Program")>
Public Class ProgramCollection
	Implements ICollectionFixture(Of ProgramFixture)
End Class

<Collection("Program")>
Public Class ProgramTests
	Private ReadOnly P As ProgramFixture

	Public Sub New(ByVal fixture As ProgramFixture)
		P = fixture
	End Sub

	<Fact>
	Public Sub StartFindsOneCardOfEachType()
		Dim totals = {Total_CARDS_PCI_8132, Total_CARDS_PCI_8134, Total_CARDS_PCI_8102, Total_CARDS_PCI_8144,
		              Total_CARDS_PCI_8158, Total_CARDS_PCI_8154, Total_CARDS_PCI_8164, Total_CARDS_PCI_8174}
		Assert.Equal({1, 1, 1, 1, 1, 1, 1, 1}, totals)
		For Each status In {CARDS_PCI_8132_Status, CARDS_PCI_8134_Status, CARDS_PCI_8102_Status, CARDS_PCI_8144_Status,
		                    CARDS_PCI_8158_Status, CARDS_PCI_8154_Status, CARDS_PCI_8164_Status, CARDS_PCI_8174_Status}
			Assert.True(status(0))
			Assert.False(status(1))
		Next
	End Sub

	<Fact>
	Public Sub CardStatusReadsABitMaskOrACount()
		Dim present(16) As Boolean, max As Integer
		Assert.Equal(2, CARDS_Status(&H5, max, present))
		Assert.Equal({True, False, True, False}, present.Take(4).ToArray())
		Assert.Equal(3, max)
		Assert.Equal(3, CARDS_Status_Old(3, max, present))
		Assert.Equal({True, True, True, False}, present.Take(4).ToArray())
	End Sub

	<Fact>
	Public Sub TreeListsEachCardWithItsAxesAndScreens()
		Dim motion = frmTreeView0.TreeView1.Nodes(0).Nodes(0)
		Dim models = motion.Nodes.Cast(Of TreeNode).Select(Function(n) n.Text).ToArray()
		Assert.Equal({"PCI-8132", "PCI-8134", "PCI-8102", "PCI-8144", "PCI-8158", "PCI-8154", "PCI-8164", "PCI-8174"}, models)
		Dim m8158 = motion.Nodes(4)
		Dim card = m8158.Nodes(0).Nodes(0)
		Assert.Equal("Card 0", card.Text)
		Assert.Equal(8, card.Nodes.Count)
		Assert.Equal("Axis 7", card.Nodes(7).Text)
		Dim screens = m8158.Nodes(1).Nodes.Cast(Of TreeNode).Select(Function(n) n.Text).ToArray()
		Assert.Contains("4-Axes Operate", screens)
		Assert.Contains("DB8152-ECAM", screens)
	End Sub

	<Fact>
	Public Sub ChoosingAScreenInTheTreeOpensIt()
		P.OpenNode("PCI-8154\Functions\DB8152-ECAM")
		Assert.True(bolDB8152Operate54a)
		P.Run(Sub() Assert.True(DB8152Operate54a.Visible))
		P.OpenNode("PCI-8132\Hardware\Card 0\Axis 1")
		Assert.False(bolDB8152Operate54a)
		P.Run(Sub() Assert.True(Config32a.Visible))
		Assert.Equal(1, intChoiceAxisNo)
	End Sub

	<Fact>
	Public Sub Config02SaveWritesThe8102Settings()
		IO.File.Delete(WinDir & "/8102.ini")
		IO.File.Delete(WinDir & "/8102MC.ini")
		P.OpenNode("PCI-8102\Hardware\Card 0\Axis 0")
		P.Run(Sub()
			      Config02a.grp_ERC_Pulse_Width_5.PerformClick()
			      Config02a.Save_Config.PerformClick()
		      End Sub)
		Dim ini = IO.File.ReadAllText(WinDir & "/8102.ini")
		Assert.Contains("MOTIONCREATOR_Ver=" & MOTIONCREATOR_Ver, ini)
		Assert.Matches("\[Axis0\][^\[]*ERC_Pulse_Width=5", ini)
		Assert.True(IO.File.Exists(WinDir & "/8102MC.ini"))
	End Sub

	<Theory, InlineData(3), InlineData(4)>
	Public Sub FourAxisGoUpMovesTheSlotsAxisOfThe8158(ByVal slot As Integer)
		P.OpenNode("PCI-8158\Functions\4-Axes Operate")
		Dim start, pos As Double
		PCI_8158.B_8158_get_position(slot - 1, start)
		Dim typed = {"Start_Velocity_", "100", "Maximum_Velocity_", "20000", "T_Acceleration_", "0.1", "T_Deceleration_", "0.1", "Distance", "2500"}
		Dim find As Func(Of String, Control) = Function(name) fouraxisoperate58a.Controls.Find(name & slot, True)(0)
		P.Run(Sub()
			      For i = 0 To typed.Length - 1 Step 2
				      find(typed(i)).Text = typed(i + 1)
			      Next
			      CType(find("cmd_GO_UP_"), Button).PerformClick()
		      End Sub)
		P.WaitFor(15000, Function() PCI_8158.B_8158_motion_done(slot - 1) = 0 AndAlso PCI_8158.B_8158_get_position(slot - 1, pos) = 0 AndAlso pos = start + 2500)
		Assert.Equal(start + 2500, pos)
		P.Run(Sub() CType(find("cmd_STOP_"), Button).PerformClick())
	End Sub
End Class
