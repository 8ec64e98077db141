' Lets the user set the homing mode, ERC output level and EZ count for the chosen axis. Each
' choice is stored in the Operate74a per-axis arrays, and the whole home configuration is then
' sent through PCI_8174.B_8174_set_home_config. Load fills the controls while para_flag is 1, so
' the ButtonClick and TextChanged handlers return early during that fill. The change handlers act
' only while DefInstance.IsInitializing is True, which Load sets and the Close button clears. A
' picture named after the mode is shown on load, after a mode click, and from the timer whenever
' the stored mode differs from the one shown.
Option Strict Off
Option Explicit On

Partial Friend Class HomeMove74
	Inherits System.Windows.Forms.Form
	
	''' <summary>
	''' Shared default instance, created on first read of DefInstance or set by the constructor when
	''' this form's type declares the entry point.
	''' </summary>
	Private Shared m_vb6FormDefInstance As HomeMove74
	Private Shared m_InitializingDefInstance As Boolean
	''' <summary>
	''' Holds 1 while Load writes the controls and 0 afterwards; ButtonClick and TextChanged ignore
	''' events while it is 1.
	''' </summary>
	Private para_flag As Integer
	''' <summary>
	''' Mode whose picture is on screen; Timer1 compares it with the stored mode to decide when to
	''' reload the image.
	''' </summary>
	Private shownMode As Integer
	Private m_IsInitializing As Boolean = False
	
	Public Sub New()
		MyBase.New()
		If m_vb6FormDefInstance Is Nothing Then
			' True only while the DefInstance getter is constructing, so that new form becomes the
			' default instance.
			If m_InitializingDefInstance Then
				m_vb6FormDefInstance = Me
			Else
				Try
					'For the start-up form, the first instance created is the default instance.
					If System.Reflection.Assembly.GetExecutingAssembly.EntryPoint.DeclaringType Is Me.GetType Then
						m_vb6FormDefInstance = Me
					End If
				Catch
				End Try
			End If
		End If
		InitializeComponent()
	End Sub
	
	Public Shared Property DefInstance() As HomeMove74
		Get
			' A disposed form is replaced by a new one the next time DefInstance is read.
			If m_vb6FormDefInstance Is Nothing OrElse m_vb6FormDefInstance.IsDisposed Then
				m_InitializingDefInstance = True
				m_vb6FormDefInstance = New HomeMove74()
				m_InitializingDefInstance = False
			End If
			DefInstance = m_vb6FormDefInstance
		End Get
		Set(ByVal Value As HomeMove74)
			m_vb6FormDefInstance = Value
		End Set
	End Property
	
	Public Property IsInitializing() As Boolean
		Get
			IsInitializing = m_IsInitializing
		End Get
		Set(ByVal Value As Boolean)
			m_IsInitializing = Value
		End Set
	End Property
	
	Private Sub Close_Renamed_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Close_Renamed.Click
		Me.Close()
		' Clearing the flag makes the CheckedChanged and TextChanged handlers stop writing
		' settings.
		HomeMove74.DefInstance.IsInitializing = False
	End Sub
	
	Private Sub DBoolean1_ButtonClick(ByVal eventSender As System.Object, ByVal eventArgs As AxADUILib._DDBooleanEvents_ButtonClickEvent) Handles DBoolean1.ButtonClick
		
		If para_flag = 1 Then Exit Sub
		
		If eventArgs.state = 1 Then
			' Buttons map to modes in reverse, so buttonNo 2 gives mode 10 and buttonNo 12 gives
			' mode 0; higher numbers are ignored, and only presses with state 1 count.
			If eventArgs.buttonNo > 12 Then Exit Sub
            Operate74a.Home_mode(intChoiceAxisNo) = 12 - eventArgs.buttonNo
            PCI_8174.B_8174_set_home_config(intChoiceAxisNo, Operate74a.Home_mode(intChoiceAxisNo), Operate74a.org_logic(intChoiceAxisNo), Operate74a.ez_logic(intChoiceAxisNo), Operate74a.ez_count(intChoiceAxisNo), Operate74a.ERC_Out(intChoiceAxisNo))
			
			shownMode = Operate74a.Home_mode(intChoiceAxisNo)
			
			' Str puts a leading space before a non-negative number, so mode 3 loads "mode 3.jpg"
			' from the current directory.
			Image1.Image = System.Drawing.Image.FromFile("mode" & Str(shownMode) & ".jpg")
		End If
		
	End Sub
	Private Sub HomeMove74_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		HomeMove74.DefInstance.IsInitializing = True
		para_flag = 1
		
		
		DBoolean1.InternalTest(144020276)
		DBoolean1.ButtonNum = 13
		DBoolean1.RadioButton = True
        ' Selects the button for the stored mode using the same reversed mapping; for example,
        ' mode 12 selects button 0.
        DBoolean1.SetState(12 - Operate74a.Home_mode(intChoiceAxisNo), 1)
		
        ' The integer ERC value converts implicitly, with nonzero meaning checked; the second
        ' button gets the opposite state.
        grp_ERC_output_1.Checked = (Operate74a.ERC_Out(intChoiceAxisNo))
        grp_ERC_output_0.Checked = Not CBool(Operate74a.ERC_Out(intChoiceAxisNo))
        Text1.Text = Str(Operate74a.ez_count(intChoiceAxisNo))
		
		para_flag = 0
		
        shownMode = Operate74a.Home_mode(intChoiceAxisNo)
        Image1.Image = System.Drawing.Image.FromFile("mode" & Str(shownMode) & ".jpg")
	End Sub
	
	Private Sub Text1_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Text1.TextChanged
		Dim ez_count As Integer
		
		If HomeMove74.DefInstance.IsInitializing = False Then Exit Sub
		On Error GoTo Text1_Change_err
		
		If para_flag = 1 Then Exit Sub
		' Text that CInt cannot convert jumps to the error label through On Error, and so does a
		' negative count; zero is accepted.
		ez_count = CInt(Text1.Text)
		If ez_count < 0 Then GoTo Text1_Change_err
        Operate74a.ez_count(intChoiceAxisNo) = ez_count
        PCI_8174.B_8174_set_home_config(intChoiceAxisNo, Operate74a.Home_mode(intChoiceAxisNo), Operate74a.org_logic(intChoiceAxisNo), Operate74a.ez_logic(intChoiceAxisNo), Operate74a.ez_count(intChoiceAxisNo), Operate74a.ERC_Out(intChoiceAxisNo))
		Exit Sub
		
Text1_Change_err: 
		MsgBox("Positive Integer Number required ")
	End Sub
	
	Private Sub Timer1_Tick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Timer1.Tick
        ' Catches mode changes that were not made through this form's click handler, and reloads
        ' the picture only when the value has changed.
        If shownMode <> Operate74a.Home_mode(intChoiceAxisNo) Then
            shownMode = Operate74a.Home_mode(intChoiceAxisNo)
            Image1.Image = System.Drawing.Image.FromFile("mode" & Str(shownMode) & ".jpg")
        End If
	End Sub
	
	Private Sub grp_ERC_output_1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles grp_ERC_output_1.CheckedChanged
		If HomeMove74.DefInstance.IsInitializing = False Then Exit Sub
		' sender is late-bound here; only the button that becomes checked writes, so the partner
		' being unchecked does nothing.
		If sender.Checked Then
            Operate74a.ERC_Out(intChoiceAxisNo) = 1
            PCI_8174.B_8174_set_home_config(intChoiceAxisNo, Operate74a.Home_mode(intChoiceAxisNo), Operate74a.org_logic(intChoiceAxisNo), Operate74a.ez_logic(intChoiceAxisNo), Operate74a.ez_count(intChoiceAxisNo), Operate74a.ERC_Out(intChoiceAxisNo))
		End If
	End Sub
	
	Private Sub grp_ERC_output_0_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles grp_ERC_output_0.CheckedChanged
		If HomeMove74.DefInstance.IsInitializing = False Then Exit Sub
		If sender.Checked Then
            Operate74a.ERC_Out(intChoiceAxisNo) = 0
            PCI_8174.B_8174_set_home_config(intChoiceAxisNo, Operate74a.Home_mode(intChoiceAxisNo), Operate74a.org_logic(intChoiceAxisNo), Operate74a.ez_logic(intChoiceAxisNo), Operate74a.ez_count(intChoiceAxisNo), Operate74a.ERC_Out(intChoiceAxisNo))
		End If
	End Sub

    Private Sub HomeMove74_Closed(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Closed
    End Sub
End Class
