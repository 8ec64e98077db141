' Keeps the XY interpolation form's speed, acceleration and centre values in step with per-axis
' arrays, and polls the card on a timer to show live status. Load picks the last card and its two
' axes, loads the saved configuration, and fills the text boxes while para_flag is 1 so that their
' change handlers write nothing back. It then sets IsInitializing to True, and the edit handlers
' and the timer only act once that is set. Each later edit is parsed and stored for the first
' chosen axis, and each tick reads both axes and adds a point to the graph.
Imports System.Runtime.CompilerServices
Partial Friend Class XYInterpolation02
    Inherits System.Windows.Forms.Form

    Public Shared Property DefInstance() As XYInterpolation02
        Get
            ' A disposed form is replaced as well as a missing one, so callers always get a live
            ' instance; m_InitializingDefInstance is True only while the constructor runs.
            If m_vb6FormDefInstance Is Nothing OrElse m_vb6FormDefInstance.IsDisposed Then
                m_InitializingDefInstance = True
                m_vb6FormDefInstance = New XYInterpolation02()
                m_InitializingDefInstance = False
            End If
            DefInstance = m_vb6FormDefInstance
        End Get
        Set
            m_vb6FormDefInstance = Value
        End Set
    End Property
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
    Public WithEvents Start_Velocity As System.Windows.Forms.TextBox
    Public WithEvents Frame1 As System.Windows.Forms.GroupBox
    Public WithEvents Text19 As System.Windows.Forms.TextBox
    Public WithEvents Text18 As System.Windows.Forms.TextBox
    Public WithEvents Pos_Center_Y As System.Windows.Forms.TextBox
    Public WithEvents Pos_Center_X As System.Windows.Forms.TextBox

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

    ''' <summary>
    ''' Any error from ClearPlots jumps to the label, which ends the sub, so a failed clear is
    ''' silently ignored.
    ''' </summary>
    Private Sub Command9_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)
        'clear the current graph
        On Error GoTo ErrHandler
        DXYGraph1.ClearPlots()
ErrHandler:
    End Sub

    Private Sub XYInterpolation02_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load

        cbo_Operation_Mode.SelectedIndex = 0
        cbo_Operation_Mode_1.SelectedIndex = 0

        ' The last card is chosen, with its two axes numbered card*2 and card*2+1; if the constant
        ' were 2, the card would be 1 and the axes 2 and 3.
        intChoiceCardNo1 = MAX_CARDS_PCI_8102 - 1
        intChoiceAxisNo1 = (MAX_CARDS_PCI_8102 - 1) * 2
        intChoiceCardNo2 = MAX_CARDS_PCI_8102 - 1
        intChoiceAxisNo2 = (MAX_CARDS_PCI_8102 - 1) * 2 + 1

        Load_Config02()

        ' While para_flag is 1, DisplayData and Check_Graph_XYMaxMin can set text boxes without
        ' the TextChanged handlers overwriting the arrays they were read from.
        para_flag = 1

        DisplayData()
        Check_Graph_XYMaxMin(0)

        para_flag = 0

        ' Only after this line do the TextChanged handlers and Timer1_Tick do any work.
        DefInstance.IsInitializing = True

    End Sub


    Private Sub T_Acceleration_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles T_Acceleration.TextChanged
        If Not DefInstance.IsInitializing Then Exit Sub

        On Error GoTo ErrHandler
        If para_flag = 1 Then Exit Sub

        ' CDbl raises an error on empty or non-numeric text, which goes to the message box and
        ' leaves the stored value as it was; "2.5" stores 2.5.
        Single_axis_move_time_acc(intChoiceAxisNo1) = CDbl(T_Acceleration.Text)

        Exit Sub
ErrHandler:

        MsgBox("Float Number required ")

    End Sub

    Private Sub T_Deceleration_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles T_Deceleration.TextChanged
        If Not DefInstance.IsInitializing Then Exit Sub
        On Error GoTo ErrHandler
        If para_flag = 1 Then Exit Sub

        ' Like the acceleration edit, this only writes to the slot for the first chosen axis, not
        ' the second.
        Single_axis_move_time_dec(intChoiceAxisNo1) = CDbl(T_Deceleration.Text)

        Exit Sub
ErrHandler:

        MsgBox("Float Number required ")

    End Sub

    Private Sub Pos_Center_X_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Pos_Center_X.TextChanged
        If Not DefInstance.IsInitializing Then Exit Sub
        On Error GoTo ErrHandler
        If para_flag = 1 Then Exit Sub

        dblCenterX = CDbl(Pos_Center_X.Text)

        Exit Sub
ErrHandler:

        MsgBox("Float Number required ")

    End Sub

    Private Sub Pos_Center_Y_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Pos_Center_Y.TextChanged
        If Not DefInstance.IsInitializing Then Exit Sub
        On Error GoTo ErrHandler
        If para_flag = 1 Then Exit Sub

        dblCenterY = CDbl(Pos_Center_Y.Text)

        Exit Sub
ErrHandler:

        MsgBox("Float Number required ")

    End Sub

    Private Sub Start_Velocity_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Start_Velocity.TextChanged
        If Not DefInstance.IsInitializing Then Exit Sub
        On Error GoTo ErrHandler
        If para_flag = 1 Then Exit Sub

        ' The start velocity is kept as the axis's minimum move speed.
        Single_axis_move_speed_min(intChoiceAxisNo1) = CDbl(Start_Velocity.Text)

        Exit Sub
ErrHandler:

        MsgBox("Float Number required ")

    End Sub

    Private Sub Maximum_Velocity_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Maximum_Velocity.TextChanged
        If Not DefInstance.IsInitializing Then Exit Sub
        On Error GoTo ErrHandler
        If para_flag = 1 Then Exit Sub

        ' The maximum velocity is stored as the first axis's maximum move speed.
        Single_axis_move_speed_max(intChoiceAxisNo1) = CDbl(Maximum_Velocity.Text)

        Exit Sub
ErrHandler:

        MsgBox("Float Number required ")

    End Sub

    Private Sub Timer1_Tick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Timer1.Tick
        On Error GoTo ErrHandler

        If ChoiceCardType = "PCI-8102" Then
            If Not DefInstance.IsInitializing Then Exit Sub

            ' A tick is skipped while bolInRWData is True, and timer1go stops a tick from starting
            ' while another is still running.
            If bolInRWData = False Then
                If timer1go = False Then
                    timer1go = True
                    Dim commandPos As Integer
                    Dim velocity As Double
                    B_8102_get_current_speed(intChoiceAxisNo1, velocity)
                    ' Speeds are multiplied by move_direction for each axis, so the shown velocity
                    ' carries that sign.
                    velcityarray(0) = velocity * move_direction(intChoiceAxisNo1)
                    Show_Vel_1.Text = velcityarray(0)

                    B_8102_get_current_speed(intChoiceAxisNo2, velocity)
                    velcityarray(1) = velocity * move_direction(intChoiceAxisNo2)
                    Show_Vel_2.Text = velcityarray(1)

                    B_8102_get_command(intChoiceAxisNo1, commandPos)
                    Command_Position_1.Text = Str(commandPos)
                    ' The array then holds the command positions, so the graph point comes from
                    ' positions rather than speeds.
                    velcityarray(0) = commandPos

                    B_8102_get_command(intChoiceAxisNo2, commandPos)
                    Command_Position_2.Text = Str(commandPos)
                    velcityarray(1) = commandPos

                    varx = velcityarray(0)
                    vary = velcityarray(1)

                    ' Positions are divided by 1000 before plotting; a command of 1500 on axis 1
                    ' and -500 on axis 2 plots (1.5, -0.5).
                    DXYGraph1.AppendXY(velcityarray(0) / 1000, velcityarray(1) / 1000, 1)

                    ' A motion_done result of 0 on the first axis, while the mode box is still
                    ' disabled, turns all the move and settings controls back on at once.
                    If B_8102_motion_done(intChoiceAxisNo1) = 0 And cbo_Operation_Mode.Enabled = False Then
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
                End If
            End If
        End If
        Exit Sub
ErrHandler:

        ' Resetting the flag here stops a failed read from blocking every later tick.
        timer1go = False
    End Sub

End Class
