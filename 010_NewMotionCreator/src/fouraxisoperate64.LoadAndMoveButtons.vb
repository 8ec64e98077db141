' Runs a four-panel motion form in which each panel picks an axis and jogs it up or down through
' the B_8164_ motion calls. Each GO button locks its own panel and the form-wide mode, save and
' close controls, then calls stratmove with a panel index from 0 to 3 and a direction flag (1 for
' up, 0 for down). The matching STOP button clears that panel's in_move entry and ThreadN_go flag,
' halts the axis and unlocks the controls. stratmove either issues one absolute or relative move
' and records the expected travel sign in move_direction, or, in repeat mode, only sets the
' panel's ThreadN_go and ThreadN_plus flags. When the shared mode combo is at index 1, panels 1
' and 2 move together as one two-axis move on panel 1's card, and Load sets the default axes,
' loads the configuration, scales the chart and starts the four threads.
Partial Friend Class fouraxisoperate64
	
	Inherits System.Windows.Forms.Form
#Region "Default Instance"
	
	''' <summary>
	''' Shared form instance, created on first read. Every read returns the same form until that
	''' form is disposed or replaced through the setter.
	''' </summary>
	Public Shared Property DefInstance() As fouraxisoperate64
		Get
			' A disposed form cannot be shown again, so a closed instance is replaced with a new
			' one, just as when none exists yet.
			If m_vb6FormDefInstance Is Nothing OrElse m_vb6FormDefInstance.IsDisposed Then
				' m_InitializingDefInstance is True only for the length of the constructor call,
				' so code reached during construction can tell that the shared instance is being
				' built.
				m_InitializingDefInstance = True
				m_vb6FormDefInstance = New fouraxisoperate64()
				m_InitializingDefInstance = False
			End If
			' Assigning to the property name sets the Get's return value, so the caller receives
			' the instance that was just checked or created.
			DefInstance = m_vb6FormDefInstance
		End Get
		Set(ByVal Value As fouraxisoperate64)
			' Replaces the shared instance outright. Setting Nothing makes the next Get build a
			' fresh form.
			m_vb6FormDefInstance = Value
		End Set
	End Property
#End Region
#Region "WinForms Designer"
    ''' <summary>
    ''' Plain wrapper over m_IsInitializing. The Load handler sets it to True on DefInstance as its
    ''' last step.
    ''' </summary>
    Public Property IsInitializing() As Boolean
        Get
            Return m_IsInitializing
        End Get
        Set(ByVal value As Boolean)
            m_IsInitializing = value
        End Set
    End Property




#End Region
    ''' <summary>
    ''' Locks panel 1's card and axis pickers, its settings frame, both of its GO buttons and the
    ''' form-wide mode, save and close controls before the move starts. Only cmd_STOP_1 unlocks them
    ''' again, and that holds even when stratmove rejects the move with a message box.
    ''' </summary>
    Private Sub cmd_GO_UP_1_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmd_GO_UP_1.Click

        Next_Card_1.Enabled = False
        Next_Axis_1.Enabled = False
        Frame6.Enabled = False
        cmd_GO_UP_1.Enabled = False
        cmd_GO_DOWN_1.Enabled = False
        cbo_Operation_Mode.Enabled = False
        Save_Config.Enabled = False
        Close_Renamed.Enabled = False

        ' Index 0 is panel 1. plus = 1 takes stratmove's up branch, which targets abs1 for
        ' absolute moves and uses the relative distance as stored.
        stratmove(0, 1)


    End Sub

    ''' <summary>
    ''' Stops panel 1's axis and undoes the lock set by cmd_GO_UP_1 or cmd_GO_DOWN_1. It can be
    ''' pressed whether or not a move is running.
    ''' </summary>
    Private Sub cmd_STOP_1_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmd_STOP_1.Click
        ' Both flags are cleared before the hardware stop. After that, stratmove no longer refuses
        ' panel 1 with the repeat-mode message, and Thread0_go no longer shows a request.
        in_move(0) = 0
        Thread0_go = 0
        ' A motion_done result of exactly 14 selects the immediate emg_stop. Any other result
        ' selects sd_stop, which decelerates over this axis's own entry in
        ' Single_axis_move_time_dec.
        If B_8164_motion_done(intChoiceAxisNo1) = 14 Then
            B_8164_emg_stop(intChoiceAxisNo1)
        Else
            B_8164_sd_stop(intChoiceAxisNo1, Single_axis_move_time_dec(intChoiceAxisNo1))
        End If

        Next_Card_1.Enabled = True
        ' Next_Axis_1 is re-enabled only while the shared mode is index 0. At index 1, stratmove
        ' drives panel 1's and panel 2's axes together, so the axis picker is left off.
        If (cbo_Operation_Mode.SelectedIndex = 0) Then
            Next_Axis_1.Enabled = True
        End If
        Frame6.Enabled = True
        cmd_GO_UP_1.Enabled = True
        cmd_GO_DOWN_1.Enabled = True
        cbo_Operation_Mode.Enabled = True
        Save_Config.Enabled = True
        Close_Renamed.Enabled = True

    End Sub

    ''' <summary>
    ''' Same lock as cmd_GO_UP_1. Here stratmove is asked to move panel 1 in the down direction.
    ''' </summary>
    Private Sub cmd_GO_DOWN_1_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmd_GO_DOWN_1.Click
        Next_Card_1.Enabled = False
        Next_Axis_1.Enabled = False
        Frame6.Enabled = False
        cmd_GO_UP_1.Enabled = False
        cmd_GO_DOWN_1.Enabled = False
        cbo_Operation_Mode.Enabled = False
        Save_Config.Enabled = False
        Close_Renamed.Enabled = False
        ' plus = 0 takes stratmove's Else branch: abs2 becomes the absolute target, or the
        ' relative distance is negated.
        stratmove(0, 0)
    End Sub

    ''' <summary>
    ''' Locks panel 2's card and axis pickers, Frame8, both of its GO buttons and the shared
    ''' controls, then moves panel index 1 down. cmd_STOP_2 is the only place that unlocks them.
    ''' </summary>
    Private Sub cmd_GO_DOWN_2_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmd_GO_DOWN_2.Click
        Next_Card_2.Enabled = False
        Next_Axis_2.Enabled = False
        Frame8.Enabled = False
        cmd_GO_UP_2.Enabled = False
        cmd_GO_DOWN_2.Enabled = False
        cbo_Operation_Mode.Enabled = False
        Save_Config.Enabled = False
        Close_Renamed.Enabled = False

        stratmove(1, 0)


    End Sub

    ''' <summary>
    ''' Panel 2 version of the stop. It clears in_move(1) and Thread1_go first, then chooses
    ''' emg_stop or sd_stop from the motion_done result. Unlike panel 1, Next_Axis_2 is re-enabled
    ''' whatever the shared mode is.
    ''' </summary>
    Private Sub cmd_STOP_2_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmd_STOP_2.Click
        in_move(1) = 0
        Thread1_go = 0
        If B_8164_motion_done(intChoiceAxisNo2) = 14 Then
            B_8164_emg_stop(intChoiceAxisNo2)
        Else
            B_8164_sd_stop(intChoiceAxisNo2, Single_axis_move_time_dec(intChoiceAxisNo2))
        End If
        Next_Card_2.Enabled = True
        Next_Axis_2.Enabled = True
        Frame8.Enabled = True
        cmd_GO_UP_2.Enabled = True
        cmd_GO_DOWN_2.Enabled = True
        cbo_Operation_Mode.Enabled = True
        Save_Config.Enabled = True
        Close_Renamed.Enabled = True

    End Sub

    ''' <summary>
    ''' Locks panel 2 and the shared controls, then moves panel index 1 up (plus = 1).
    ''' </summary>
    Private Sub cmd_GO_UP_2_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmd_GO_UP_2.Click
        Next_Card_2.Enabled = False
        Next_Axis_2.Enabled = False
        Frame8.Enabled = False
        cmd_GO_UP_2.Enabled = False
        cmd_GO_DOWN_2.Enabled = False
        cbo_Operation_Mode.Enabled = False
        Save_Config.Enabled = False
        Close_Renamed.Enabled = False

        stratmove(1, 1)
    End Sub


    ''' <summary>
    ''' Locks panel 3's pickers, Frame10, both of its GO buttons and the shared controls, then moves
    ''' panel index 2 up. cmd_STOP_3 undoes the lock.
    ''' </summary>
    Private Sub cmd_GO_UP_3_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmd_GO_UP_3.Click
        Next_Card_3.Enabled = False
        Next_Axis_3.Enabled = False
        Frame10.Enabled = False
        cmd_GO_UP_3.Enabled = False
        cmd_GO_DOWN_3.Enabled = False
        cbo_Operation_Mode.Enabled = False
        Save_Config.Enabled = False
        Close_Renamed.Enabled = False
        stratmove(2, 1)
    End Sub

    ''' <summary>
    ''' Same lock as cmd_GO_UP_3, but asks stratmove to move panel index 2 down.
    ''' </summary>
    Private Sub cmd_GO_DOWN_3_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmd_GO_DOWN_3.Click
        Next_Card_3.Enabled = False
        Next_Axis_3.Enabled = False
        Frame10.Enabled = False
        cmd_GO_UP_3.Enabled = False
        cmd_GO_DOWN_3.Enabled = False
        cbo_Operation_Mode.Enabled = False
        Save_Config.Enabled = False
        Close_Renamed.Enabled = False
        stratmove(2, 0)
    End Sub

    Private Sub cmd_STOP_3_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmd_STOP_3.Click
        ' Same reset as cmd_STOP_2, for panel 3 and Thread2_go.
        in_move(2) = 0
        Thread2_go = 0
        If B_8164_motion_done(intChoiceAxisNo3) = 14 Then
            B_8164_emg_stop(intChoiceAxisNo3)
        Else
            B_8164_sd_stop(intChoiceAxisNo3, Single_axis_move_time_dec(intChoiceAxisNo3))
        End If
        Next_Card_3.Enabled = True
        Next_Axis_3.Enabled = True
        Frame10.Enabled = True
        cmd_GO_UP_3.Enabled = True
        cmd_GO_DOWN_3.Enabled = True
        cbo_Operation_Mode.Enabled = True
        Save_Config.Enabled = True
        Close_Renamed.Enabled = True
    End Sub

    ''' <summary>
    ''' Locks panel 4's pickers, Frame12, both of its GO buttons and the shared controls, then moves
    ''' panel index 3 up. cmd_STOP_4 undoes the lock.
    ''' </summary>
    Private Sub cmd_GO_UP_4_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmd_GO_UP_4.Click
        Next_Card_4.Enabled = False
        Next_Axis_4.Enabled = False
        Frame12.Enabled = False
        cmd_GO_UP_4.Enabled = False
        cmd_GO_DOWN_4.Enabled = False
        cbo_Operation_Mode.Enabled = False
        Save_Config.Enabled = False
        Close_Renamed.Enabled = False
        stratmove(3, 1)
    End Sub

    ''' <summary>
    ''' Same lock as cmd_GO_UP_4, but asks stratmove to move panel index 3 down.
    ''' </summary>
    Private Sub cmd_GO_DOWN_4_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmd_GO_DOWN_4.Click
        Next_Card_4.Enabled = False
        Next_Axis_4.Enabled = False
        Frame12.Enabled = False
        cmd_GO_UP_4.Enabled = False
        cmd_GO_DOWN_4.Enabled = False
        cbo_Operation_Mode.Enabled = False
        Save_Config.Enabled = False
        Close_Renamed.Enabled = False
        stratmove(3, 0)
    End Sub

    Private Sub cmd_STOP_4_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmd_STOP_4.Click
        ' Same reset as cmd_STOP_2, for panel 4 and Thread3_go.
        in_move(3) = 0
        Thread3_go = 0
        If B_8164_motion_done(intChoiceAxisNo4) = 14 Then
            B_8164_emg_stop(intChoiceAxisNo4)
        Else
            B_8164_sd_stop(intChoiceAxisNo4, Single_axis_move_time_dec(intChoiceAxisNo4))
        End If
        Next_Card_4.Enabled = True
        Next_Axis_4.Enabled = True
        Frame12.Enabled = True
        cmd_GO_UP_4.Enabled = True
        cmd_GO_DOWN_4.Enabled = True
        cbo_Operation_Mode.Enabled = True
        Save_Config.Enabled = True
        Close_Renamed.Enabled = True
    End Sub


    ''' <summary>
    ''' Sets the panel defaults, loads the settings, scales the chart, and only then starts the four
    ''' threads, so that they start with the axis numbers and settings already in place.
    ''' </summary>
    Private Sub fouraxisoperate64_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        ' Each panel's own combo starts at index 1, which sends stratmove to the relative
        ' (position_rel) branch. The shared combo starts at index 0, the per-panel mode.
        cbo_Operation_Mode_1.SelectedIndex = 1
        cbo_Operation_Mode_2.SelectedIndex = 1
        cbo_Operation_Mode_3.SelectedIndex = 1
        cbo_Operation_Mode_4.SelectedIndex = 1
        cbo_Operation_Mode.SelectedIndex = 0
        ' All four panels default to the last card, and each takes one of that card's four axes in
        ' order. For example, if MAX_CARDS_PCI_8164 were 2, all panels would use card 1 and axes
        ' 4, 5, 6 and 7.
        intChoiceCardNo1 = MAX_CARDS_PCI_8164 - 1
        intChoiceAxisNo1 = (MAX_CARDS_PCI_8164 - 1) * 4

        intChoiceCardNo2 = MAX_CARDS_PCI_8164 - 1
        intChoiceAxisNo2 = (MAX_CARDS_PCI_8164 - 1) * 4 + 1

        intChoiceCardNo3 = MAX_CARDS_PCI_8164 - 1
        intChoiceAxisNo3 = (MAX_CARDS_PCI_8164 - 1) * 4 + 2

        intChoiceCardNo4 = MAX_CARDS_PCI_8164 - 1
        intChoiceAxisNo4 = (MAX_CARDS_PCI_8164 - 1) * 4 + 3

        ' para_flag stays 1 across the configuration load, DisplayData and the chart scaling
        ' below, and is set back to 0 before the threads start.
        Load_Config64()
        para_flag = 1
        DisplayData()

        ' Picks the panel whose Maximum_Velocity box shows the highest value, with ties going to
        ' the lower panel number. For example, 3000, 5000, 5000 and 1000 select panel 2. The chart
        ' is then scaled from that axis's Single_axis_move_speed_max entry, not from the box text.
        ' CDbl raises an exception if any box holds text that is not a number.
        If CDbl(Maximum_Velocity_1.Text) >= CDbl(Maximum_Velocity_2.Text) And CDbl(Maximum_Velocity_1.Text) >= CDbl(Maximum_Velocity_3.Text) And CDbl(Maximum_Velocity_1.Text) >= CDbl(Maximum_Velocity_4.Text) Then
            DChartMaxMin(Single_axis_move_speed_max(intChoiceAxisNo1))
        ElseIf CDbl(Maximum_Velocity_2.Text) >= CDbl(Maximum_Velocity_1.Text) And CDbl(Maximum_Velocity_2.Text) >= CDbl(Maximum_Velocity_3.Text) And CDbl(Maximum_Velocity_2.Text) >= CDbl(Maximum_Velocity_4.Text) Then
            DChartMaxMin(Single_axis_move_speed_max(intChoiceAxisNo2))
        ElseIf CDbl(Maximum_Velocity_3.Text) >= CDbl(Maximum_Velocity_1.Text) And CDbl(Maximum_Velocity_3.Text) >= CDbl(Maximum_Velocity_2.Text) And CDbl(Maximum_Velocity_3.Text) >= CDbl(Maximum_Velocity_4.Text) Then
            DChartMaxMin(Single_axis_move_speed_max(intChoiceAxisNo3))
        Else
            DChartMaxMin(Single_axis_move_speed_max(intChoiceAxisNo4))

        End If

        para_flag = 0
        ' The threads start only after the axis numbers and flags above are set. The repeat-mode
        ' branches of stratmove set Thread0_go to Thread3_go and the STOP buttons clear them.
        Thread_0.Start()
        Thread_1.Start()
        Thread_2.Start()
        Thread_3.Start()


        DefInstance.IsInitializing = True


    End Sub

    ''' <summary>
    ''' Starts a move for panel Index (0 to 3) in the up direction when plus = 1 and in the down
    ''' direction for any other value. At shared mode index 0, the panel's axis moves alone. At
    ''' index 1, panels 1 and 2 move together. For any other mode index, nothing happens.
    ''' </summary>
    Public Sub stratmove(ByRef Index As Integer, ByRef plus As Integer)
        Dim f_CurrentPosition As Double
        Dim targetPos As Double

        ' Per-panel mode: one axis, with the move type chosen from that panel's own combo and from
        ' the axis's repeat-mode and profile settings.
        If cbo_Operation_Mode.SelectedIndex = 0 Then

            ' Copies the panel's axis and combo choice into the per-index arrays used below. Any
            ' Index other than 0, 1 or 2 falls through to panel 4.
            If (Index = 0) Then
                intChoiceAxisNoa(Index) = intChoiceAxisNo1
                intSelectedIndexa(Index) = cbo_Operation_Mode_1.SelectedIndex
            ElseIf (Index = 1) Then
                intChoiceAxisNoa(Index) = intChoiceAxisNo2
                intSelectedIndexa(Index) = cbo_Operation_Mode_2.SelectedIndex
            ElseIf (Index = 2) Then
                intChoiceAxisNoa(Index) = intChoiceAxisNo3
                intSelectedIndexa(Index) = cbo_Operation_Mode_3.SelectedIndex
            Else
                intChoiceAxisNoa(Index) = intChoiceAxisNo4
                intSelectedIndexa(Index) = cbo_Operation_Mode_4.SelectedIndex
            End If
            ' The guards run in this order: any nonzero motion_done result refuses the move, then
            ' an active repeat run on this panel does. A refused call starts nothing and changes
            ' no flags, and the panel stays locked until its STOP button is pressed.
            If B_8164_motion_done(intChoiceAxisNoa(Index)) <> 0 Then
                MsgBox("Axis is Not Ready or In moving")
            ElseIf in_move(Index) Then
                MsgBox("In repreat mode moving")
            ElseIf plus = 1 Then
                ' Combo index 0 means an absolute move to abs1, and index 1 means a relative move
                ' by position_rel. Any other index does nothing.
                If (intSelectedIndexa(Index) = 0) Then
                    ' A repeat mode of 0 issues one move here. Any other value only hands the
                    ' request to the panel's thread flags.
                    If Single_axis_move_repeat_mode(intChoiceAxisNoa(Index)) = 0 Then
                        ' Profile 0 uses the ta call with the speed and acceleration/deceleration
                        ' times. Any other profile uses the sa call, which also passes the s_vsacc
                        ' and s_vsdec values.
                        If Single_axis_move_profile(intChoiceAxisNoa(Index)) = 0 Then
                            B_8164_start_ta_move(intChoiceAxisNoa(Index), Single_axis_move_position_abs1(intChoiceAxisNoa(Index)), Single_axis_move_speed_min(intChoiceAxisNoa(Index)), Single_axis_move_speed_max(intChoiceAxisNoa(Index)), Single_axis_move_time_acc(intChoiceAxisNoa(Index)), Single_axis_move_time_dec(intChoiceAxisNoa(Index)))
                            '取得目标位置
                            B_8164_get_target_pos(intChoiceAxisNoa(Index), targetPos)
                            B_8164_get_position(intChoiceAxisNoa(Index), f_CurrentPosition)
                            ' The direction comes from comparing the target with the position read
                            ' back right after the start. For example, a target of 500 with the
                            ' axis at 200 gives 1. A target equal to the current position gives
                            ' -1.
                            If targetPos > f_CurrentPosition Then
                                move_direction(intChoiceAxisNoa(Index)) = 1
                            Else
                                move_direction(intChoiceAxisNoa(Index)) = -1
                            End If
                        Else
                            B_8164_start_sa_move(intChoiceAxisNoa(Index), Single_axis_move_position_abs1(intChoiceAxisNoa(Index)), Single_axis_move_speed_min(intChoiceAxisNoa(Index)), Single_axis_move_speed_max(intChoiceAxisNoa(Index)), Single_axis_move_time_acc(intChoiceAxisNoa(Index)), Single_axis_move_time_dec(intChoiceAxisNoa(Index)), Single_axis_move_s_vsacc(intChoiceAxisNoa(Index)), Single_axis_move_s_vsdec(intChoiceAxisNoa(Index)))
                            '取得目标位置
                            B_8164_get_target_pos(intChoiceAxisNoa(Index), targetPos)
                            B_8164_get_position(intChoiceAxisNoa(Index), f_CurrentPosition)
                            If targetPos > f_CurrentPosition Then
                                move_direction(intChoiceAxisNoa(Index)) = 1
                            Else
                                move_direction(intChoiceAxisNoa(Index)) = -1
                            End If
                        End If
                    Else
                        ' No move is issued. in_move is cleared, the panel's go flag and direction
                        ' are written, and then in_move is set. For example, Index 2 with plus 1
                        ' leaves Thread2_go = 1, Thread2_plus = 1 and in_move(2) = 1, and later
                        ' presses are refused until cmd_STOP_3 clears them.
                        in_move(Index) = 0
                        If (Index = 0) Then
                            Thread0_go = 1
                            Thread0_plus = plus
                        ElseIf (Index = 1) Then
                            Thread1_go = 1
                            Thread1_plus = plus
                        ElseIf (Index = 2) Then
                            Thread2_go = 1
                            Thread2_plus = plus
                        Else
                            Thread3_go = 1
                            Thread3_plus = plus
                        End If
                        in_move(Index) = 1
                    End If

                ElseIf (intSelectedIndexa(Index) = 1) Then
                    ' Relative branch: the axis moves by its stored position_rel instead of to a
                    ' fixed target.
                    If (Single_axis_move_repeat_mode(intChoiceAxisNoa(Index)) = 0) Then
                        If Single_axis_move_profile(intChoiceAxisNoa(Index)) = 0 Then
                            B_8164_start_tr_move(intChoiceAxisNoa(Index), Single_axis_move_position_rel(intChoiceAxisNoa(Index)), Single_axis_move_speed_min(intChoiceAxisNoa(Index)), Single_axis_move_speed_max(intChoiceAxisNoa(Index)), Single_axis_move_time_acc(intChoiceAxisNoa(Index)), Single_axis_move_time_dec(intChoiceAxisNoa(Index)))
                            ' The direction follows the sign of the distance rather than a
                            ' position reading. A distance of 0 counts as -1.
                            If Single_axis_move_position_rel(intChoiceAxisNoa(Index)) > 0 Then
                                move_direction(intChoiceAxisNoa(Index)) = 1
                            Else
                                move_direction(intChoiceAxisNoa(Index)) = -1
                            End If
                        Else
                            B_8164_start_sr_move(intChoiceAxisNoa(Index), Single_axis_move_position_rel(intChoiceAxisNoa(Index)), Single_axis_move_speed_min(intChoiceAxisNoa(Index)), Single_axis_move_speed_max(intChoiceAxisNoa(Index)), Single_axis_move_time_acc(intChoiceAxisNoa(Index)), Single_axis_move_time_dec(intChoiceAxisNoa(Index)), Single_axis_move_s_vsacc(intChoiceAxisNoa(Index)), Single_axis_move_s_vsdec(intChoiceAxisNoa(Index)))
                            If Single_axis_move_position_rel(intChoiceAxisNoa(Index)) > 0 Then
                                move_direction(intChoiceAxisNoa(Index)) = 1
                            Else
                                move_direction(intChoiceAxisNoa(Index)) = -1
                            End If
                        End If
                    Else
                        in_move(Index) = 0
                        If (Index = 0) Then
                            Thread0_go = 1
                            Thread0_plus = plus
                        ElseIf (Index = 1) Then
                            Thread1_go = 1
                            Thread1_plus = plus
                        ElseIf (Index = 2) Then
                            Thread2_go = 1
                            Thread2_plus = plus
                        Else
                            Thread3_go = 1
                            Thread3_plus = plus
                        End If
                        in_move(Index) = 1
                    End If
                End If
            Else  '负方向
                ' The down direction of an absolute move targets abs2. The recorded direction is
                ' still measured, so it comes out as 1 whenever abs2 lies above the current
                ' position.
                If (intSelectedIndexa(Index) = 0) Then
                    If Single_axis_move_repeat_mode(intChoiceAxisNoa(Index)) = 0 Then
                        If Single_axis_move_profile(intChoiceAxisNoa(Index)) = 0 Then
                            B_8164_start_ta_move(intChoiceAxisNoa(Index), Single_axis_move_position_abs2(intChoiceAxisNoa(Index)), Single_axis_move_speed_min(intChoiceAxisNoa(Index)), Single_axis_move_speed_max(intChoiceAxisNoa(Index)), Single_axis_move_time_acc(intChoiceAxisNoa(Index)), Single_axis_move_time_dec(intChoiceAxisNoa(Index)))
                            B_8164_get_target_pos(intChoiceAxisNoa(Index), targetPos)
                            B_8164_get_position(intChoiceAxisNoa(Index), f_CurrentPosition)
                            If targetPos > f_CurrentPosition Then
                                move_direction(intChoiceAxisNoa(Index)) = 1
                            Else
                                move_direction(intChoiceAxisNoa(Index)) = -1
                            End If
                        Else
                            B_8164_start_sa_move(intChoiceAxisNoa(Index), Single_axis_move_position_abs2(intChoiceAxisNoa(Index)), Single_axis_move_speed_min(intChoiceAxisNoa(Index)), Single_axis_move_speed_max(intChoiceAxisNoa(Index)), Single_axis_move_time_acc(intChoiceAxisNoa(Index)), Single_axis_move_time_dec(intChoiceAxisNoa(Index)), Single_axis_move_s_vsacc(intChoiceAxisNoa(Index)), Single_axis_move_s_vsdec(intChoiceAxisNoa(Index)))
                            B_8164_get_target_pos(intChoiceAxisNoa(Index), targetPos)
                            B_8164_get_position(intChoiceAxisNoa(Index), f_CurrentPosition)
                            If targetPos > f_CurrentPosition Then
                                move_direction(intChoiceAxisNoa(Index)) = 1
                            Else
                                move_direction(intChoiceAxisNoa(Index)) = -1
                            End If
                        End If
                    Else
                        ' Same hand-off as in the up branch, except the panel's ThreadN_plus
                        ' receives the down value of plus (0 from the GO_DOWN buttons).
                        in_move(Index) = 0
                        If (Index = 0) Then
                            Thread0_go = 1
                            Thread0_plus = plus
                        ElseIf (Index = 1) Then
                            Thread1_go = 1
                            Thread1_plus = plus
                        ElseIf (Index = 2) Then
                            Thread2_go = 1
                            Thread2_plus = plus
                        Else
                            Thread3_go = 1
                            Thread3_plus = plus
                        End If
                        in_move(Index) = 1
                    End If
                ElseIf (intSelectedIndexa(Index) = 1) Then
                    ' Down relative move: the stored distance is negated before the call, so one
                    ' setting serves both buttons.
                    If Single_axis_move_repeat_mode(intChoiceAxisNoa(Index)) = 0 Then
                        If Single_axis_move_profile(intChoiceAxisNoa(Index)) = 0 Then
                            ' For example, a position_rel of 250 moves by -250 and records -1,
                            ' while -250 moves by +250 and records 1. A distance of 0 records 1
                            ' here, the opposite of the up branch.
                            B_8164_start_tr_move(intChoiceAxisNoa(Index), -1 * Single_axis_move_position_rel(intChoiceAxisNoa(Index)), Single_axis_move_speed_min(intChoiceAxisNoa(Index)), Single_axis_move_speed_max(intChoiceAxisNoa(Index)), Single_axis_move_time_acc(intChoiceAxisNoa(Index)), Single_axis_move_time_dec(intChoiceAxisNoa(Index)))
                            If Single_axis_move_position_rel(intChoiceAxisNoa(Index)) > 0 Then
                                move_direction(intChoiceAxisNoa(Index)) = -1
                            Else
                                move_direction(intChoiceAxisNoa(Index)) = 1
                            End If
                        Else
                            ' S-profile version of the same negated relative move, with the
                            ' direction recorded by the same sign rule.
                            B_8164_start_sr_move(intChoiceAxisNoa(Index), -1 * Single_axis_move_position_rel(intChoiceAxisNoa(Index)), Single_axis_move_speed_min(intChoiceAxisNoa(Index)), Single_axis_move_speed_max(intChoiceAxisNoa(Index)), Single_axis_move_time_acc(intChoiceAxisNoa(Index)), Single_axis_move_time_dec(intChoiceAxisNoa(Index)), Single_axis_move_s_vsacc(intChoiceAxisNoa(Index)), Single_axis_move_s_vsdec(intChoiceAxisNoa(Index)))
                            If Single_axis_move_position_rel(intChoiceAxisNoa(Index)) > 0 Then
                                move_direction(intChoiceAxisNoa(Index)) = -1
                            Else
                                move_direction(intChoiceAxisNoa(Index)) = 1
                            End If
                        End If
                    Else
                        in_move(Index) = 0
                        If (Index = 0) Then
                            Thread0_go = 1
                            Thread0_plus = plus
                        ElseIf (Index = 1) Then
                            Thread1_go = 1
                            Thread1_plus = plus
                        ElseIf (Index = 2) Then
                            Thread2_go = 1
                            Thread2_plus = plus
                        Else
                            Thread3_go = 1
                            Thread3_plus = plus
                        End If
                        in_move(Index) = 1
                    End If
                End If
            End If
        ElseIf cbo_Operation_Mode.SelectedIndex = 1 Then
            ' Operate_mode = 1   joint xy 
            If B_8164_motion_done(intChoiceAxisNo1) <> 0 Then
                ' Joint mode checks both panel 1's and panel 2's axes, and each message names the
                ' busy axis number. It then refuses if in_move shows a repeat run on Index, panel
                ' 1 or panel 2.
                MsgBox("Axis" & CStr(intChoiceAxisNo1) & " is Not Ready or In moving")
            ElseIf B_8164_motion_done(intChoiceAxisNo2) <> 0 Then
                MsgBox("Axis" & CStr(intChoiceAxisNo2) & " is Not Ready or In moving")
            ElseIf in_move(Index) Or in_move(0) Or in_move(1) Then
                MsgBox("In repreat mode moving")
            Else
                ' Speed, acceleration, deceleration and profile are all taken from panel 1's axis.
                ' Panel 2 contributes only its position_rel distance.
                intChoiceCardNo = intChoiceCardNo1
                intChoiceAxisNo = intChoiceAxisNo1
                ' Panel 1's combo decides the move type for both axes. Values other than 0 and 1
                ' start nothing, and this mode never sets in_move or the thread flags.
                Dim CbValue As Integer = cbo_Operation_Mode_1.SelectedIndex
                If plus = 1 Then
                    If CbValue = 0 Then
                        If Single_axis_move_profile(intChoiceAxisNo) = 0 Then
                            ' Both axes' position_rel values are passed as the two distances on
                            ' panel 1's card, with panel 1's timing.
                            B_8164_start_ta_move_xy(intChoiceCardNo, Single_axis_move_position_rel(intChoiceAxisNo1), Single_axis_move_position_rel(intChoiceAxisNo2), Single_axis_move_speed_min(intChoiceAxisNo), Single_axis_move_speed_max(intChoiceAxisNo), Single_axis_move_time_acc(intChoiceAxisNo), Single_axis_move_time_dec(intChoiceAxisNo))
                            '取得目标位置
                            B_8164_get_target_pos(intChoiceAxisNo1, targetPos)
                            B_8164_get_position(intChoiceAxisNo1, f_CurrentPosition)
                            ' The direction of each axis is recorded separately from its own
                            ' target and position readings, so the two axes can end up with
                            ' opposite signs.
                            If targetPos > f_CurrentPosition Then
                                move_direction(intChoiceAxisNo1) = 1
                            Else
                                move_direction(intChoiceAxisNo1) = -1
                            End If
                            '取得目标位置
                            B_8164_get_target_pos(intChoiceAxisNo2, targetPos)
                            B_8164_get_position(intChoiceAxisNo2, f_CurrentPosition)
                            If targetPos > f_CurrentPosition Then
                                move_direction(intChoiceAxisNo2) = 1
                            Else
                                move_direction(intChoiceAxisNo2) = -1
                            End If
                        Else
                            ' S-profile two-axis move with the same distances, followed by the
                            ' same per-axis direction reads.
                            B_8164_start_sa_move_xy(intChoiceCardNo, Single_axis_move_position_rel(intChoiceAxisNo1), Single_axis_move_position_rel(intChoiceAxisNo2), Single_axis_move_speed_min(intChoiceAxisNo), Single_axis_move_speed_max(intChoiceAxisNo), Single_axis_move_time_acc(intChoiceAxisNo), Single_axis_move_time_dec(intChoiceAxisNo), Single_axis_move_s_vsacc(intChoiceAxisNo), Single_axis_move_s_vsdec(intChoiceAxisNo))
                            '取得目标位置
                            B_8164_get_target_pos(intChoiceAxisNo1, targetPos)
                            B_8164_get_position(intChoiceAxisNo1, f_CurrentPosition)
                            If targetPos > f_CurrentPosition Then
                                move_direction(intChoiceAxisNo1) = 1
                            Else
                                move_direction(intChoiceAxisNo1) = -1
                            End If
                            '取得目标位置
                            B_8164_get_target_pos(intChoiceAxisNo2, targetPos)
                            B_8164_get_position(intChoiceAxisNo2, f_CurrentPosition)
                            If targetPos > f_CurrentPosition Then
                                move_direction(intChoiceAxisNo2) = 1
                            Else
                                move_direction(intChoiceAxisNo2) = -1
                            End If
                        End If
                    ElseIf CbValue = 1 Then
                        If Single_axis_move_profile(intChoiceAxisNo) = 0 Then
                            ' Relative two-axis move. For example, distances of 100 and -40 record
                            ' 1 for axis 1 and -1 for axis 2, and a distance of 0 records -1.
                            B_8164_start_tr_move_xy(intChoiceCardNo, Single_axis_move_position_rel(intChoiceAxisNo1), Single_axis_move_position_rel(intChoiceAxisNo2), Single_axis_move_speed_min(intChoiceAxisNo), Single_axis_move_speed_max(intChoiceAxisNo), Single_axis_move_time_acc(intChoiceAxisNo), Single_axis_move_time_dec(intChoiceAxisNo))
                            If Single_axis_move_position_rel(intChoiceAxisNo1) > 0 Then
                                move_direction(intChoiceAxisNo1) = 1
                            Else
                                move_direction(intChoiceAxisNo1) = -1
                            End If
                            If Single_axis_move_position_rel(intChoiceAxisNo2) > 0 Then
                                move_direction(intChoiceAxisNo2) = 1
                            Else
                                move_direction(intChoiceAxisNo2) = -1
                            End If
                        Else
                            ' S-profile version of the relative two-axis move, with directions
                            ' recorded by the same sign rule.
                            B_8164_start_sr_move_xy(intChoiceCardNo, Single_axis_move_position_rel(intChoiceAxisNo1), Single_axis_move_position_rel(intChoiceAxisNo2), Single_axis_move_speed_min(intChoiceAxisNo), Single_axis_move_speed_max(intChoiceAxisNo), Single_axis_move_time_acc(intChoiceAxisNo), Single_axis_move_time_dec(intChoiceAxisNo), Single_axis_move_s_vsacc(intChoiceAxisNo), Single_axis_move_s_vsdec(intChoiceAxisNo))
                            If Single_axis_move_position_rel(intChoiceAxisNo1) > 0 Then
                                move_direction(intChoiceAxisNo1) = 1
                            Else
                                move_direction(intChoiceAxisNo1) = -1
                            End If
                            If Single_axis_move_position_rel(intChoiceAxisNo2) > 0 Then
                                move_direction(intChoiceAxisNo2) = 1
                            Else
                                move_direction(intChoiceAxisNo2) = -1
                            End If
                        End If
                    End If
                Else
                    ' Down direction of joint mode. For combo index 0, the same unnegated
                    ' distances as the up branch are passed, and the directions again come from
                    ' the position readings.
                    If CbValue = 0 Then
                        If Single_axis_move_profile(intChoiceAxisNo) = 0 Then
                            B_8164_start_ta_move_xy(intChoiceCardNo, Single_axis_move_position_rel(intChoiceAxisNo1), Single_axis_move_position_rel(intChoiceAxisNo2), Single_axis_move_speed_min(intChoiceAxisNo), Single_axis_move_speed_max(intChoiceAxisNo), Single_axis_move_time_acc(intChoiceAxisNo), Single_axis_move_time_dec(intChoiceAxisNo))
                            '取得目标位置
                            B_8164_get_target_pos(intChoiceAxisNo1, targetPos)
                            B_8164_get_position(intChoiceAxisNo1, f_CurrentPosition)
                            If targetPos > f_CurrentPosition Then
                                move_direction(intChoiceAxisNo1) = 1
                            Else
                                move_direction(intChoiceAxisNo1) = -1
                            End If
                            '取得目标位置
                            B_8164_get_target_pos(intChoiceAxisNo2, targetPos)
                            B_8164_get_position(intChoiceAxisNo2, f_CurrentPosition)
                            If targetPos > f_CurrentPosition Then
                                move_direction(intChoiceAxisNo2) = 1
                            Else
                                move_direction(intChoiceAxisNo2) = -1
                            End If
                        Else
                            B_8164_start_sa_move_xy(intChoiceCardNo, Single_axis_move_position_rel(intChoiceAxisNo1), Single_axis_move_position_rel(intChoiceAxisNo2), Single_axis_move_speed_min(intChoiceAxisNo), Single_axis_move_speed_max(intChoiceAxisNo), Single_axis_move_time_acc(intChoiceAxisNo), Single_axis_move_time_dec(intChoiceAxisNo), Single_axis_move_s_vsacc(intChoiceAxisNo), Single_axis_move_s_vsdec(intChoiceAxisNo))
                            '取得目标位置
                            B_8164_get_target_pos(intChoiceAxisNo1, targetPos)
                            B_8164_get_position(intChoiceAxisNo1, f_CurrentPosition)
                            If targetPos > f_CurrentPosition Then
                                move_direction(intChoiceAxisNo1) = 1
                            Else
                                move_direction(intChoiceAxisNo1) = -1
                            End If
                            '取得目标位置
                            B_8164_get_target_pos(intChoiceAxisNo2, targetPos)
                            B_8164_get_position(intChoiceAxisNo2, f_CurrentPosition)
                            If targetPos > f_CurrentPosition Then
                                move_direction(intChoiceAxisNo2) = 1
                            Else
                                move_direction(intChoiceAxisNo2) = -1
                            End If
                        End If
                    ElseIf CbValue = 1 Then
                        If Single_axis_move_profile(intChoiceAxisNo) = 0 Then
                            ' Both distances are negated and the sign rule is reversed. For
                            ' example, distances of 100 and -40 move by -100 and +40 and record -1
                            ' and 1, and a distance of 0 records 1.
                            B_8164_start_tr_move_xy(intChoiceCardNo, -1 * Single_axis_move_position_rel(intChoiceAxisNo1), -1 * Single_axis_move_position_rel(intChoiceAxisNo2), Single_axis_move_speed_min(intChoiceAxisNo), Single_axis_move_speed_max(intChoiceAxisNo), Single_axis_move_time_acc(intChoiceAxisNo), Single_axis_move_time_dec(intChoiceAxisNo))
                            If Single_axis_move_position_rel(intChoiceAxisNo1) > 0 Then
                                move_direction(intChoiceAxisNo1) = -1
                            Else
                                move_direction(intChoiceAxisNo1) = 1
                            End If
                            If Single_axis_move_position_rel(intChoiceAxisNo2) > 0 Then
                                move_direction(intChoiceAxisNo2) = -1
                            Else
                                move_direction(intChoiceAxisNo2) = 1
                            End If
                        Else
                            ' S-profile version of the negated two-axis move, with directions
                            ' recorded by the same reversed rule.
                            B_8164_start_sr_move_xy(intChoiceCardNo, -1 * Single_axis_move_position_rel(intChoiceAxisNo1), -1 * Single_axis_move_position_rel(intChoiceAxisNo2), Single_axis_move_speed_min(intChoiceAxisNo), Single_axis_move_speed_max(intChoiceAxisNo), Single_axis_move_time_acc(intChoiceAxisNo), Single_axis_move_time_dec(intChoiceAxisNo), Single_axis_move_s_vsacc(intChoiceAxisNo), Single_axis_move_s_vsdec(intChoiceAxisNo))
                            If Single_axis_move_position_rel(intChoiceAxisNo1) > 0 Then
                                move_direction(intChoiceAxisNo1) = -1
                            Else
                                move_direction(intChoiceAxisNo1) = 1
                            End If
                            If Single_axis_move_position_rel(intChoiceAxisNo2) > 0 Then
                                move_direction(intChoiceAxisNo2) = -1
                            Else
                                move_direction(intChoiceAxisNo2) = 1
                            End If
                        End If
                    End If
                End If

            End If
        End If
    End Sub

End Class
