' Drives a two-axis XY interpolation form for a motion card. On load it selects the last card and
' that card's first two axes, loads their settings, and shows them. It then sets IsInitializing to
' True, which arms the text-box handlers and the timer. Each parameter text box parses its text
' into a per-axis array entry or a center coordinate, but only while para_flag is 0, so text
' filled in by DisplayData is not written back. Timer1 polls both axes, shows speed and command
' position, and plots the position pair on the XY graph. It re-enables the locked controls once
' the first axis reports done.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Partial Friend Class XYInterpolation64
	Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "
	''' <summary>
	''' Returns one shared form, building a new one when none exists or the previous one was
	''' disposed, so a closed form is recreated on the next access.
	''' </summary>
	Public Shared Property DefInstance() As XYInterpolation64
		Get
			If m_vb6FormDefInstance Is Nothing OrElse m_vb6FormDefInstance.IsDisposed Then
				' The flag stays True only while the constructor runs, so code in the constructor
				' can tell it is building the default instance.
				m_InitializingDefInstance = True
				m_vb6FormDefInstance = New XYInterpolation64()
				m_InitializingDefInstance = False
			End If
			DefInstance = m_vb6FormDefInstance
		End Get
		Set
			m_vb6FormDefInstance = Value
		End Set
	End Property
#End Region
	Public WithEvents Text17 As System.Windows.Forms.TextBox
	Public WithEvents cbo_Operation_Mode_1 As System.Windows.Forms.ComboBox
	Public WithEvents Frame3 As System.Windows.Forms.GroupBox
	Public WithEvents Text25 As System.Windows.Forms.TextBox
	Public WithEvents Text24 As System.Windows.Forms.TextBox
	Public WithEvents T_Deceleration As System.Windows.Forms.TextBox
	Public WithEvents T_Acceleration As System.Windows.Forms.TextBox
	Public WithEvents Frame2 As System.Windows.Forms.GroupBox
	Public WithEvents Text22 As System.Windows.Forms.TextBox
	Public WithEvents Text21 As System.Windows.Forms.TextBox
	Public WithEvents Maximum_Velocity As System.Windows.Forms.TextBox
	Public WithEvents Start_Velocity As System.Windows.Forms.TextBox
	Public WithEvents Frame1 As System.Windows.Forms.GroupBox
	Public WithEvents Text19 As System.Windows.Forms.TextBox
	Public WithEvents Text18 As System.Windows.Forms.TextBox
	Public WithEvents Pos_Center_Y As System.Windows.Forms.TextBox
	Public WithEvents Pos_Center_X As System.Windows.Forms.TextBox


	
	' For Para Flag
	' For Timer1

	Public Property IsInitializing() As Boolean
		Get
			IsInitializing = m_IsInitializing
		End Get
		Set(ByVal Value As Boolean)
			m_IsInitializing = Value
		End Set
	End Property

	Private Sub cbo_Operation_Mode_1_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cbo_Operation_Mode_1.SelectedIndexChanged
	End Sub
	
	
	Private Sub XYInterpolation64_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		' Both mode lists must have at least one item, or setting index 0 throws.
		cbo_Operation_Mode.SelectedIndex = 0
		cbo_Operation_Mode_1.SelectedIndex = 0

		' Axes are numbered four per card, so the pair is the first two axes of the last card; for
		' instance, if the constant were 2, this gives card 1 with axes 4 and 5.
		intChoiceCardNo1 = MAX_CARDS_PCI_8164 - 1
		intChoiceAxisNo1 = (MAX_CARDS_PCI_8164 - 1) * 4
		intChoiceCardNo2 = MAX_CARDS_PCI_8164 - 1
		intChoiceAxisNo2 = (MAX_CARDS_PCI_8164 - 1) * 4 + 1
		Load_Config64()
		' Display parameter
		para_flag = 1 'Turn flag on
		DisplayData()
		
        Check_Graph_XYMaxMin(0)

		para_flag = 0 'Turn flag off
        ' Despite its name, IsInitializing being True is what lets the TextChanged handlers and
        ' the timer do work, so nothing runs until Load has reached this point.
        DefInstance.IsInitializing = True
		
	End Sub
	
	' Setting acceleration time
	Private Sub T_Acceleration_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles T_Acceleration.TextChanged
        ' Text changes raised while the form is still being built are ignored here.
        If Not DefInstance.IsInitializing Then
            Exit Sub
        End If


		On Error GoTo InvalidEntry1
		If para_flag = 1 Then Exit Sub 'Check flag
		' CDbl throws on empty or non-numeric text, so clearing the box or typing a letter jumps
		' to the message box and leaves the stored value unchanged.
		Single_axis_move_time_acc(intChoiceAxisNo1) = CDbl(T_Acceleration.text)
		
		Exit Sub
InvalidEntry1: MsgBox("Float Number required ")
	End Sub
	
	
	' Setting deceleration time
	Private Sub T_Deceleration_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles T_Deceleration.TextChanged
        If Not DefInstance.IsInitializing Then
            Exit Sub
        End If

		On Error GoTo InvalidEntry1
		If para_flag = 1 Then Exit Sub 'Check flag
		Single_axis_move_time_dec(intChoiceAxisNo1) = CDbl(T_Deceleration.text)
		
		

		Exit Sub
InvalidEntry1: MsgBox("Float Number required ")
	End Sub
	
	' Setting Center_Pos_X
	Private Sub Pos_Center_X_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Pos_Center_X.TextChanged
        If Not DefInstance.IsInitializing Then
            Exit Sub
        End If

		On Error GoTo InvalidEntry1
		
		If para_flag = 1 Then Exit Sub 'Check flag
		
		
		' Only the stored center changes here; nothing is sent to the card.
		dblCenterX = CDbl(Pos_Center_X.text)
		
		Exit Sub
InvalidEntry1: MsgBox("Float Number required ")
	End Sub
	' Setting Center_Pos_Y
	Private Sub Pos_Center_Y_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Pos_Center_Y.TextChanged
        If Not DefInstance.IsInitializing Then
            Exit Sub
        End If

		On Error GoTo InvalidEntry1
		
		If para_flag = 1 Then Exit Sub 'Check flag
		
		
		dblCenterY = CDbl(Pos_Center_Y.text)
		
		Exit Sub
InvalidEntry1: MsgBox("Float Number required ")
	End Sub
	' set Start_Vel
	Private Sub Start_Velocity_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Start_Velocity.TextChanged
        If Not DefInstance.IsInitializing Then
            Exit Sub
        End If

		On Error GoTo InvalidEntry1
		If para_flag = 1 Then Exit Sub 'Check flag
		
		' Speed values, like the time values above, are stored only for the first axis,
		' intChoiceAxisNo1.
		Single_axis_move_speed_min(intChoiceAxisNo1) = CDbl(Start_Velocity.text)
		
		
		Exit Sub
InvalidEntry1: MsgBox("Float Number required ")
	End Sub
	Private Sub Maximum_Velocity_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Maximum_Velocity.TextChanged
        If Not DefInstance.IsInitializing Then
            Exit Sub
        End If

		On Error GoTo InvalidEntry1
		If para_flag = 1 Then Exit Sub 'Check flag
		
		Single_axis_move_speed_max(intChoiceAxisNo1) = CDbl(Maximum_Velocity.text)
		
		Exit Sub
InvalidEntry1: MsgBox("Float Number required ")
	End Sub
	
	'For motion done
	Private Sub Timer1_Tick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Timer1.Tick
        Dim commandPos As Integer
        Dim fltSpeed As Double
		
        ' Any failure while reading the card jumps to the handler, which clears the reentry flag.
        On Error GoTo error_handler
		
		If ChoiceCardType = "PCI-8164" Then
			
            If Not DefInstance.IsInitializing Then
                Exit Sub
            End If

			' timer1go blocks a tick from running while a previous one is still inside its body.
			If timer1go = False Then
				timer1go = True
				
                B_8164_get_current_speed(intChoiceAxisNo1, fltSpeed)
                ' The card's speed is multiplied by the axis's stored direction, so the shown
                ' velocity carries a sign.
                velcityarray(0) = fltSpeed * move_direction(intChoiceAxisNo1)
				Show_Vel_1.Text = velcityarray(0)

                B_8164_get_current_speed(intChoiceAxisNo2, fltSpeed)
                velcityarray(1) = fltSpeed * move_direction(intChoiceAxisNo2)
				Show_Vel_2.Text = velcityarray(1)
				
				' Show axis 1 command position
				B_8164_get_command(intChoiceAxisNo1, commandPos) ' Read current command position
				Command_Position_1.Text = Str(commandPos)
				' The array slots are reused, so after this point they hold command positions
				' rather than speeds.
				velcityarray(0) = commandPos
				
				' Show axis 2 command position
				B_8164_get_command(intChoiceAxisNo2, commandPos) ' Read current command position
				Command_Position_2.Text = Str(commandPos)
				velcityarray(1) = commandPos
				
				' Plot the profile
                varx = velcityarray(0)
                vary = velcityarray(1)
				
                ' Positions are divided by 1000 before plotting, so a command position of 2500 is
                ' drawn at 2.5.
                DXYGraph1.AppendXY((velcityarray(0) / 1000), (velcityarray(1) / 1000), 1)
				
				
				
				' Finish and Restart Graph
				If ((B_8164_motion_done(intChoiceAxisNo1) = 0) And (cbo_Operation_Mode.Enabled = False)) Then
					' Runs only once per move: when the first axis's done query returns 0 while
					' the mode list is still disabled, all locked controls are enabled together.
					cbo_Operation_Mode.Enabled = True
					cbo_Operation_Mode_1.Enabled = True
					cmd_GO_UP.Enabled = True
					cmd_GO_DOWN.Enabled = True
					GroupBox1.Enabled = True
					GroupBox2.Enabled = True
					GroupBox3.Enabled = True
					GroupBox5.Enabled = True
					Frame1.Enabled = True
					Frame2.Enabled = True
					Frame3.Enabled = True
					Next_Card.Enabled = True
					Save_Config.Enabled = True
					Close_Renamed.Enabled = True
				End If
				
				timer1go = False
			End If ' reentry
			
		End If
		Exit Sub
error_handler: 
		' Without this reset after an error, timer1go would stay True and every later tick would
		' skip its body.
		timer1go = False
	End Sub
End Class
