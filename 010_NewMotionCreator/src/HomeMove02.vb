' Edits the homing settings of the currently chosen axis, intChoiceAxisNo, through a 13-button
' radio strip for the home mode, a pair of radio buttons for ERC output and a text box for the EZ
' count. Each change is stored in the shared Operate02a arrays and then sent as a full set to
' B_8102_set_home_config. Load fills the controls from those arrays. A timer keeps the mode
' picture in step with Home_mode, including when it is changed outside this form.
Option Strict Off
Option Explicit On
Friend Partial Class HomeMove02
	Inherits System.Windows.Forms.Form
	
	''' <summary>
	''' Default instance, created on demand by DefInstance.
	''' </summary>
	Private Shared m_vb6FormDefInstance As HomeMove02
	Private Shared m_InitializingDefInstance As Boolean
	
	Dim para_flag As Integer
	Dim shownMode As Integer
	
	Private m_IsInitializing As Boolean = False
	
	Public Sub New()
		MyBase.New()
		' A new form becomes the default instance only while DefInstance is building it, or when
		' this form class holds the program's entry point.
		If m_vb6FormDefInstance Is Nothing Then
			If m_InitializingDefInstance Then
				m_vb6FormDefInstance = Me
			Else
				Try
					If System.Reflection.Assembly.GetExecutingAssembly.EntryPoint.DeclaringType Is Me.GetType Then
						m_vb6FormDefInstance = Me
					End If
				Catch
				End Try
			End If
		End If
		InitializeComponent()
	End Sub
	
	Public Shared Property DefInstance() As HomeMove02
		Get
			' Builds a fresh form when there is none yet or the previous one has been disposed.
			If m_vb6FormDefInstance Is Nothing OrElse m_vb6FormDefInstance.IsDisposed Then
				m_InitializingDefInstance = True
				m_vb6FormDefInstance = New HomeMove02()
				m_InitializingDefInstance = False
			End If
			DefInstance = m_vb6FormDefInstance
		End Get
		Set(ByVal Value As HomeMove02)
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
        DefInstance.IsInitializing = False
	End Sub
	

	Private Sub DBoolean1_ButtonClick(ByVal eventSender As System.Object, ByVal eventArgs As AxADUILib._DDBooleanEvents_ButtonClickEvent) Handles DBoolean1.ButtonClick
		Dim buttonNo As Short = eventArgs.buttonNo
		Dim state As Short = eventArgs.state
		
		' para_flag is 1 while Load sets the strip's state, so that programmatic selection writes
		' nothing back.
		If para_flag = 1 Then Exit Sub
		
		If state = 1 Then
			' Buttons map in reverse: button 0 gives mode 12, and button 12 gives mode 0.
			If buttonNo > 12 Then Exit Sub
			Operate02a.Home_mode(intChoiceAxisNo) = 12 - buttonNo
			B_8102_set_home_config(intChoiceAxisNo, Operate02a.Home_mode(intChoiceAxisNo), Operate02a.org_logic(intChoiceAxisNo), Operate02a.ez_logic(intChoiceAxisNo), Operate02a.ez_count(intChoiceAxisNo), Operate02a.ERC_Out(intChoiceAxisNo))
			
			shownMode = Operate02a.Home_mode(intChoiceAxisNo)
			' Str puts a leading space before non-negative numbers, so mode 3 loads the file "mode
			' 3.jpg" from the working directory.
			Me.Image1.Image = Image.FromFile("mode" & Str(shownMode) & ".jpg")
		End If
	End Sub
	
    Private Sub HomeMove02_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        ' The change handlers act only while this flag is True.
        DefInstance.IsInitializing = True
        para_flag = 1
        DBoolean1.InternalTest(144020276)
        DBoolean1.ButtonNum = 13
        DBoolean1.RadioButton = True
		DBoolean1.SetState(12 - Operate02a.Home_mode(intChoiceAxisNo), 1)
		
		' The flag is already True here, so checking a radio button runs its handler, which sends
		' the current ERC value back to B_8102_set_home_config.
		grp_ERC_output_1.Checked = (Operate02a.ERC_Out(intChoiceAxisNo) <> 0)
		grp_ERC_output_0.Checked = Not (Operate02a.ERC_Out(intChoiceAxisNo) <> 0)
		
		' TextChanged fires here but exits early because para_flag is still 1.
		Text1.Text = Str(Operate02a.ez_count(intChoiceAxisNo))
		para_flag = 0
		
		shownMode = Operate02a.Home_mode(intChoiceAxisNo)
		Me.Image1.Image = Image.FromFile("mode" & Str(shownMode) & ".jpg")
	End Sub
	
    Private Sub Text1_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Text1.TextChanged
        ' Text that is not numeric makes CInt raise an error. The error, like a negative value,
        ' jumps to the message and leaves ez_count unchanged.
        If Not DefInstance.IsInitializing Then Exit Sub
		
		
		On Error GoTo err_Renamed
		If para_flag = 1 Then Exit Sub
		If CInt(Text1.Text) < 0 Then GoTo err_Renamed
		Operate02a.ez_count(intChoiceAxisNo) = CInt(Text1.Text)
		B_8102_set_home_config(intChoiceAxisNo, Operate02a.Home_mode(intChoiceAxisNo), Operate02a.org_logic(intChoiceAxisNo), Operate02a.ez_logic(intChoiceAxisNo), Operate02a.ez_count(intChoiceAxisNo), Operate02a.ERC_Out(intChoiceAxisNo))
		
		
		Exit Sub
err_Renamed: 
		MsgBox("Positive Integer Number required ")
	End Sub
	
	Private Sub Timer1_Tick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Timer1.Tick
		
		' Reloads the picture only when the mode differs from the one shown, so an unchanged mode
		' costs no file read.
		If shownMode <> Operate02a.Home_mode(intChoiceAxisNo) Then
			shownMode = Operate02a.Home_mode(intChoiceAxisNo)
			Me.Image1.Image = Image.FromFile("mode" & Str(shownMode) & ".jpg")
		End If
		
	End Sub
	
    Private Sub grp_ERC_output_1_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles grp_ERC_output_1.CheckedChanged
        If Not DefInstance.IsInitializing Then Exit Sub
        ' Both radio buttons raise CheckedChanged on a toggle, but only the one that becomes
        ' checked writes the configuration.
        If sender.Checked Then
            Operate02a.ERC_Out(intChoiceAxisNo) = 1
            B_8102_set_home_config(intChoiceAxisNo, Operate02a.Home_mode(intChoiceAxisNo), Operate02a.org_logic(intChoiceAxisNo), Operate02a.ez_logic(intChoiceAxisNo), Operate02a.ez_count(intChoiceAxisNo), Operate02a.ERC_Out(intChoiceAxisNo))
        End If
    End Sub

    Private Sub grp_ERC_output_0_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles grp_ERC_output_0.CheckedChanged
        If Not DefInstance.IsInitializing Then Exit Sub
        If sender.Checked Then
            Operate02a.ERC_Out(intChoiceAxisNo) = 0
            B_8102_set_home_config(intChoiceAxisNo, Operate02a.Home_mode(intChoiceAxisNo), Operate02a.org_logic(intChoiceAxisNo), Operate02a.ez_logic(intChoiceAxisNo), Operate02a.ez_count(intChoiceAxisNo), Operate02a.ERC_Out(intChoiceAxisNo))
        End If
    End Sub

    Private Sub HomeMove02_Closed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Closed
    End Sub
End Class
