' Shows and edits the manual pulser input mode (0 to 3) and its inverse setting (0 or 1) for the
' axis in intChoiceAxisNo, keeping both in the Operate54a arrays. Load checks the radio buttons
' that match the stored values and only then sets IsInitializing. Until that point, the
' CheckedChanged events raised by the filling return at once, so nothing is sent while the form
' opens. Each later choice stores its value and calls B_8154_set_pulser_iptmode with both settings
' of the axis. One form is shared through DefInstance, and closing it clears the flag again.
Option Strict Off
Option Explicit On
Partial Friend Class MPconfig54
	Inherits System.Windows.Forms.Form
	''' <summary>
	''' Gate for the CheckedChanged handlers: False while the form loads and after Close, True in
	''' between.
	''' </summary>
	Private m_IsInitializing As Boolean = False

#Region "Upgrade Support "
	''' <summary>
	''' The form that DefInstance hands out. The constructor stores itself here while DefInstance
	''' builds it, or when this class declares the entry point.
	''' </summary>
	Private Shared m_vb6FormDefInstance As MPconfig54
	Private Shared m_InitializingDefInstance As Boolean

	Public Sub New()
		MyBase.New()
		If m_vb6FormDefInstance Is Nothing Then
			If m_InitializingDefInstance Then
				m_vb6FormDefInstance = Me
			Else
				Try
					' Without an entry point the exception is caught, and the form stays
					' unregistered.
					If System.Reflection.Assembly.GetExecutingAssembly.EntryPoint.DeclaringType Is Me.GetType Then
						m_vb6FormDefInstance = Me
					End If
				Catch
				End Try
			End If
		End If
		InitializeComponent()
	End Sub

	Public Shared Property DefInstance() As MPconfig54
		Get
			' A missing or disposed form is replaced by a new one, which lets the screen be
			' reopened after closing.
			If m_vb6FormDefInstance Is Nothing OrElse m_vb6FormDefInstance.IsDisposed Then
				m_InitializingDefInstance = True
				m_vb6FormDefInstance = New MPconfig54
				m_InitializingDefInstance = False
			End If
			' Assigning to the property name sets the value that the getter returns.
			DefInstance = m_vb6FormDefInstance
		End Get
		Set(ByVal Value As MPconfig54)
			m_vb6FormDefInstance = Value
		End Set
	End Property
#End Region

	Public Property IsInitializing() As Boolean
		Get
			Return m_IsInitializing
		End Get
		Set
			m_IsInitializing = Value
		End Set
	End Property

	Private Sub Close_Renamed_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Close_Renamed.Click
		' The form closes first, and then the flag is cleared through DefInstance, which builds a
		' new form if the closed one is already disposed.
		Me.Close()
		DefInstance.IsInitializing = False
	End Sub

	Private Sub MPconfig54_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load

		' A stored mode outside 0 to 3 leaves every mode button unchecked.
		If Operate54a.Manual_Pulser_move_input_mode(intChoiceAxisNo) = 0 Then
			grp_Manual_Pulser_move_input_mode_0.Checked = True
		ElseIf Operate54a.Manual_Pulser_move_input_mode(intChoiceAxisNo) = 1 Then 
			grp_Manual_Pulser_move_input_mode_1.Checked = True
		ElseIf Operate54a.Manual_Pulser_move_input_mode(intChoiceAxisNo) = 2 Then 
			grp_Manual_Pulser_move_input_mode_2.Checked = True
		ElseIf Operate54a.Manual_Pulser_move_input_mode(intChoiceAxisNo) = 3 Then 
			grp_Manual_Pulser_move_input_mode_3.Checked = True
		End If
		
		' Likewise, an inverse value other than 0 or 1 checks neither inverse button.
		If Operate54a.Manual_Pulser_move_input_inverse(intChoiceAxisNo) = 0 Then 
			grp_Manual_Pulser_move_input_inverse_0.Checked = True
		ElseIf Operate54a.Manual_Pulser_move_input_inverse(intChoiceAxisNo) = 1 Then 
			grp_Manual_Pulser_move_input_inverse_1.Checked = True
		End If
		
		' Set last, after every Checked change above, so that the events those changes raised were
		' ignored.
		DefInstance.IsInitializing = True
	End Sub
	
	Private Sub grp_Manual_Pulser_move_input_mode_0_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles grp_Manual_Pulser_move_input_mode_0.CheckedChanged
		
		If DefInstance.IsInitializing = False Then Exit Sub
		' sender is an Object, and with Option Strict Off its Checked is looked up at run time.
		' When the choice moves, the button losing its check also fires, but it skips the write.
		If sender.Checked Then 
			Operate54a.Manual_Pulser_move_input_mode(intChoiceAxisNo) = 0
			' Mode and inverse are always sent as a pair, so the stored inverse goes to the card
			' along with the new mode.
			B_8154_set_pulser_iptmode(intChoiceAxisNo, Operate54a.Manual_Pulser_move_input_mode(intChoiceAxisNo), Operate54a.Manual_Pulser_move_input_inverse(intChoiceAxisNo))
		End If
	End Sub
	
	Private Sub grp_Manual_Pulser_move_input_mode_1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles grp_Manual_Pulser_move_input_mode_1.CheckedChanged
		
		If DefInstance.IsInitializing = False Then Exit Sub
		If sender.Checked Then 
			Operate54a.Manual_Pulser_move_input_mode(intChoiceAxisNo) = 1
			B_8154_set_pulser_iptmode(intChoiceAxisNo, Operate54a.Manual_Pulser_move_input_mode(intChoiceAxisNo), Operate54a.Manual_Pulser_move_input_inverse(intChoiceAxisNo))
		End If
	End Sub
	
	Private Sub grp_Manual_Pulser_move_input_mode_2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles grp_Manual_Pulser_move_input_mode_2.CheckedChanged
		
		If DefInstance.IsInitializing = False Then Exit Sub
		If sender.Checked Then 
			Operate54a.Manual_Pulser_move_input_mode(intChoiceAxisNo) = 2
			B_8154_set_pulser_iptmode(intChoiceAxisNo, Operate54a.Manual_Pulser_move_input_mode(intChoiceAxisNo), Operate54a.Manual_Pulser_move_input_inverse(intChoiceAxisNo))
		End If
	End Sub
	
	Private Sub grp_Manual_Pulser_move_input_mode_3_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles grp_Manual_Pulser_move_input_mode_3.CheckedChanged
		
		If DefInstance.IsInitializing = False Then Exit Sub
		If sender.Checked Then 
			Operate54a.Manual_Pulser_move_input_mode(intChoiceAxisNo) = 3
			B_8154_set_pulser_iptmode(intChoiceAxisNo, Operate54a.Manual_Pulser_move_input_mode(intChoiceAxisNo), Operate54a.Manual_Pulser_move_input_inverse(intChoiceAxisNo))
		End If
	End Sub
	
	Private Sub grp_Manual_Pulser_move_input_inverse_1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles grp_Manual_Pulser_move_input_inverse_1.CheckedChanged
		
		If DefInstance.IsInitializing = False Then Exit Sub
		If sender.Checked Then 
			' Choosing inverse 1 resends the current mode unchanged alongside it.
			Operate54a.Manual_Pulser_move_input_inverse(intChoiceAxisNo) = 1
			B_8154_set_pulser_iptmode(intChoiceAxisNo, Operate54a.Manual_Pulser_move_input_mode(intChoiceAxisNo), Operate54a.Manual_Pulser_move_input_inverse(intChoiceAxisNo))
		End If
	End Sub
	
	Private Sub grp_Manual_Pulser_move_input_inverse_0_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles grp_Manual_Pulser_move_input_inverse_0.CheckedChanged
		
		If DefInstance.IsInitializing = False Then Exit Sub
		If sender.Checked Then 
			' Choosing inverse 0 likewise resends the stored mode with the cleared inverse.
			Operate54a.Manual_Pulser_move_input_inverse(intChoiceAxisNo) = 0
			B_8154_set_pulser_iptmode(intChoiceAxisNo, Operate54a.Manual_Pulser_move_input_mode(intChoiceAxisNo), Operate54a.Manual_Pulser_move_input_inverse(intChoiceAxisNo))
		End If
	End Sub

End Class
