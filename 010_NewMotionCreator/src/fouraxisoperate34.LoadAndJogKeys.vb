' Handles loading and manual jogging for a form that drives four motion axes, one per on-screen
' panel. Every click handler does nothing until the Load handler has finished and, as its last
' step, set IsInitializing to True. Load reads per-axis parameters from a file or fills defaults,
' configures the four selected axes through the ConfigurateData routines, and scales the chart
' from the largest maximum velocity. It then starts four worker threads. The jog buttons lock a
' panel's controls and the shared Save/Close buttons around stratmove, and the matching stop
' button unlocks them. The card and axis stepping handlers keep a panel from landing on an axis
' another panel already holds.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports System.Threading
Partial Friend Class fouraxisoperate34
	Inherits System.Windows.Forms.Form
	
    ''' <summary>
    ''' Lazily creates the shared form instance and keeps it across calls. m_InitializingDefInstance
    ''' is True only while the constructor runs, so code reached from construction can tell it is
    ''' inside this creation.
    ''' </summary>
    Public Shared Property DefInstance() As fouraxisoperate34
        Get
            ' A disposed form cannot be shown again, so a closed instance is replaced with a new
            ' one rather than returned.
            If m_vb6FormDefInstance Is Nothing OrElse m_vb6FormDefInstance.IsDisposed Then
                m_InitializingDefInstance = True
                m_vb6FormDefInstance = New fouraxisoperate34
                m_InitializingDefInstance = False
            End If
            DefInstance = m_vb6FormDefInstance
        End Get
        Set(ByVal Value As fouraxisoperate34)
            m_vb6FormDefInstance = Value
        End Set
    End Property
	
    ''' <summary>
    ''' Acts as a readiness gate. Every handler below exits while this is False, and only the Load
    ''' handler sets it True, once threads are running and all four axes are configured.
    ''' </summary>
    Public Property IsInitializing() As Boolean
        Get
            IsInitializing = m_IsInitializing
        End Get
        Set(ByVal Value As Boolean)
            m_IsInitializing = Value
        End Set
    End Property
    ''' <summary>
    ''' Starts a jog on panel 1. The panel's navigation controls, both jog buttons, Save_Config and
    ''' Close_Renamed stay disabled until cmd_STOP_1 re-enables them.
    ''' </summary>
    Private Sub cmd_GO_UP_1_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmd_GO_UP_1.Click
        If DefInstance.IsInitializing = False Then Exit Sub
        Next_Card_1.Enabled = False
        Next_Axis_1.Enabled = False
        Frame6.Enabled = False
        cmd_GO_UP_1.Enabled = False
        cmd_GO_DOWN_1.Enabled = False
        Save_Config.Enabled = False
        Close_Renamed.Enabled = False
        ' The first argument is the panel index, the same index cmd_STOP_1 clears in in_move. The
        ' second is 1 here for up and 0 in cmd_GO_DOWN_1 for down.
        stratmove(0, 1)
    End Sub

    ''' <summary>
    ''' Moves panel 2 to another axis. It works on the shared intChoiceCardNo/intChoiceAxisNo pair
    ''' that NextCoiceAxisNo advances, then copies the result back into panel 2's own pair.
    ''' </summary>
    Private Sub Next_Axis_2_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Next_Axis_2.Click
        If DefInstance.IsInitializing = False Then Exit Sub
        ' para_flag stays 1 while the selection is changed and the hardware is reconfigured, and
        ' goes back to 0 at the end.
        para_flag = 1
        intChoiceCardNo = intChoiceCardNo2
        intChoiceAxisNo = intChoiceAxisNo2
        NextCoiceAxisNo(CARDS_PCI_8134_Status)
        Dim Loop_count As Integer
        ' Makes up to three further steps, one per pass, whenever the candidate matches the card
        ' and axis held by panel 1, 3 or 4. For example, if the first step lands on panel 3's
        ' axis, pass 0 steps again, and pass 1 steps once more if that lands on panel 4's axis.
        ' Each pass rechecks all three panels.
        For Loop_count = 0 To 2
            If intChoiceCardNo1 = intChoiceCardNo And intChoiceAxisNo1 = intChoiceAxisNo Then
                NextCoiceAxisNo(CARDS_PCI_8134_Status)
            ElseIf intChoiceCardNo3 = intChoiceCardNo And intChoiceAxisNo3 = intChoiceAxisNo Then
                NextCoiceAxisNo(CARDS_PCI_8134_Status)
            ElseIf intChoiceCardNo4 = intChoiceCardNo And intChoiceAxisNo4 = intChoiceAxisNo Then
                NextCoiceAxisNo(CARDS_PCI_8134_Status)
            End If
        Next
        ' Panel 2's selection is only updated after collision skipping, so the value stored is the
        ' final candidate.
        intChoiceCardNo2 = intChoiceCardNo
        intChoiceAxisNo2 = intChoiceAxisNo
        ' Applies the stored per-axis settings to the newly chosen axis before DisplayData
        ' refreshes the form.
        ConfigurateData2()
        DisplayData()
        para_flag = 0
    End Sub

    ''' <summary>
    ''' Stops panel 1's jog. It clears that panel's move flag and the repeat mode of its axis, so a
    ''' repeating absolute move is not restarted, and resets the panel's two switches.
    ''' </summary>
    Private Sub cmd_STOP_1_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmd_STOP_1.Click
        If DefInstance.IsInitializing = False Then Exit Sub
        in_move(0) = 0
        ABSOLUTE_Move_Repeat_Mode(intChoiceAxisNo1) = 0
        ' Decelerates the panel-1 axis with the fixed 0.1 argument rather than halting it with no
        ' ramp argument.
        v_stop(intChoiceAxisNo1, 0.1)
        switch1 = False
        switch2 = False
        ' Re-enables exactly the controls cmd_GO_UP_1 and cmd_GO_DOWN_1 disabled, including the
        ' shared Save_Config and Close_Renamed.
        Next_Card_1.Enabled = True
        Next_Axis_1.Enabled = True
        Frame6.Enabled = True
        cmd_GO_UP_1.Enabled = True
        cmd_GO_DOWN_1.Enabled = True
        Save_Config.Enabled = True
        Close_Renamed.Enabled = True
    End Sub

    ''' <summary>
    ''' Same lockout as cmd_GO_UP_1, but calls stratmove with direction 0.
    ''' </summary>
    Private Sub cmd_GO_DOWN_1_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmd_GO_DOWN_1.Click
        If DefInstance.IsInitializing = False Then Exit Sub
        Next_Card_1.Enabled = False
        Next_Axis_1.Enabled = False
        Frame6.Enabled = False
        cmd_GO_UP_1.Enabled = False
        cmd_GO_DOWN_1.Enabled = False
        Save_Config.Enabled = False
        Close_Renamed.Enabled = False
        stratmove(0, 0)
    End Sub

    ''' <summary>
    ''' Panel 2 counterpart of cmd_GO_DOWN_1. It locks Frame8 and panel 2's controls and calls
    ''' stratmove with panel index 1.
    ''' </summary>
    Private Sub cmd_GO_DOWN_2_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmd_GO_DOWN_2.Click
        If DefInstance.IsInitializing = False Then Exit Sub
        Next_Card_2.Enabled = False
        Next_Axis_2.Enabled = False
        Frame8.Enabled = False
        cmd_GO_UP_2.Enabled = False
        cmd_GO_DOWN_2.Enabled = False
        Save_Config.Enabled = False
        Close_Renamed.Enabled = False
        stratmove(1, 0)
    End Sub

    ''' <summary>
    ''' Panel 2 counterpart of cmd_STOP_1. It clears in_move(1), the repeat mode of panel 2's axis
    ''' and switch3/switch4, then restores panel 2's controls.
    ''' </summary>
    Private Sub cmd_STOP_2_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmd_STOP_2.Click
        If DefInstance.IsInitializing = False Then Exit Sub
        in_move(1) = 0
        ABSOLUTE_Move_Repeat_Mode(intChoiceAxisNo2) = 0
        v_stop(intChoiceAxisNo2, 0.1)
        switch3 = False
        switch4 = False
        Next_Card_2.Enabled = True
        Next_Axis_2.Enabled = True
        Frame8.Enabled = True
        cmd_GO_UP_2.Enabled = True
        cmd_GO_DOWN_2.Enabled = True
        Save_Config.Enabled = True
        Close_Renamed.Enabled = True
    End Sub

    ''' <summary>
    ''' Panel 2 upward jog. The controls stay locked until cmd_STOP_2.
    ''' </summary>
    Private Sub cmd_GO_UP_2_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmd_GO_UP_2.Click
        If DefInstance.IsInitializing = False Then Exit Sub
        Next_Card_2.Enabled = False
        Next_Axis_2.Enabled = False
        Frame8.Enabled = False
        cmd_GO_UP_2.Enabled = False
        cmd_GO_DOWN_2.Enabled = False
        Save_Config.Enabled = False
        Close_Renamed.Enabled = False
        stratmove(1, 1)
    End Sub

    ''' <summary>
    ''' Follows the same steps as Next_Axis_2_Click, but advances with NextChoiceCardNo, and each
    ''' collision with another panel's selection triggers another card step.
    ''' </summary>
    Private Sub Next_Card_2_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Next_Card_2.Click
        If DefInstance.IsInitializing = False Then Exit Sub
        para_flag = 1
        intChoiceCardNo = intChoiceCardNo2
        intChoiceAxisNo = intChoiceAxisNo2
        NextChoiceCardNo(CARDS_PCI_8134_Status)
        Dim Loop_count As Integer
        For Loop_count = 0 To 2
            If intChoiceCardNo1 = intChoiceCardNo And intChoiceAxisNo1 = intChoiceAxisNo Then
                NextChoiceCardNo(CARDS_PCI_8134_Status)
            ElseIf intChoiceCardNo3 = intChoiceCardNo And intChoiceAxisNo3 = intChoiceAxisNo Then
                NextChoiceCardNo(CARDS_PCI_8134_Status)
            ElseIf intChoiceCardNo4 = intChoiceCardNo And intChoiceAxisNo4 = intChoiceAxisNo Then
                NextChoiceCardNo(CARDS_PCI_8134_Status)
            End If
        Next
        intChoiceCardNo2 = intChoiceCardNo
        intChoiceAxisNo2 = intChoiceAxisNo
        ConfigurateData2()
        DisplayData()
        para_flag = 0
    End Sub

    ''' <summary>
    ''' Initializes the form in a fixed order: default selections, the parameter file or defaults,
    ''' hardware configuration, chart scaling, thread start, then the readiness flag. Handlers stay
    ''' inert until that flag is set.
    ''' </summary>
    Private Sub fouraxisoperate34_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        cbo_Operation_Mode_1.SelectedIndex = 1
        cbo_Operation_Mode_2.SelectedIndex = 1
        cbo_Operation_Mode_3.SelectedIndex = 1
        cbo_Operation_Mode_4.SelectedIndex = 1
        ' Puts all four panels on the last card, one axis each, at index card*4 + 0..3. With
        ' MAX_CARDS_PCI_8134 = 2 that gives card 1 with axes 4, 5, 6 and 7.
        intChoiceCardNo1 = MAX_CARDS_PCI_8134 - 1
        intChoiceAxisNo1 = (MAX_CARDS_PCI_8134 - 1) * 4
        intChoiceCardNo2 = MAX_CARDS_PCI_8134 - 1
        intChoiceAxisNo2 = ((MAX_CARDS_PCI_8134 - 1) * 4) + 1
        intChoiceCardNo3 = MAX_CARDS_PCI_8134 - 1
        intChoiceAxisNo3 = ((MAX_CARDS_PCI_8134 - 1) * 4) + 2
        intChoiceCardNo4 = MAX_CARDS_PCI_8134 - 1
        intChoiceAxisNo4 = ((MAX_CARDS_PCI_8134 - 1) * 4) + 3
        Load_Config34()
        DesFile = WinDir & "\8134.par"

        Dim loop_count As Byte
        Dim loop_axis As Byte
        ' VB.Dir returns an empty string when the file is absent, and that case falls through to
        ' the defaults branch.
        If VB.Dir(DesFile, FileAttribute.Normal) <> "" Then
            ' Uses file number 2, which must not be open elsewhere while Load runs.
            FileOpen(2, DesFile, OpenMode.Input, OpenAccess.Read)
            Try
            ' The file is read strictly in sequence. For each card, four values (axes 0 to 3) come
            ' for each field in this order: position error range, move mode, repeat mode, curve
            ' mode, servo state, OM positions 1 and 2, OM distance, then the MP velocity,
            ' acceleration, deceleration, S-curve and delay values. Reordering these reads shifts
            ' every later value into the wrong field.
            For loop_count = 0 To MAX_PCI_CARDS - 1
                Input(2, Pos_Err_Range(loop_count * 4 + 0))
                Input(2, Pos_Err_Range(loop_count * 4 + 1))
                Input(2, Pos_Err_Range(loop_count * 4 + 2))
                Input(2, Pos_Err_Range(loop_count * 4 + 3))
                Input(2, Move_Mode(loop_count * 4 + 0))
                Input(2, Move_Mode(loop_count * 4 + 1))
                Input(2, Move_Mode(loop_count * 4 + 2))
                Input(2, Move_Mode(loop_count * 4 + 3))
                ' The move modes are read to keep the file position in step, then forced to 0, so
                ' saved move modes never take effect.
                Move_Mode(loop_count * 4 + 0) = 0
                Move_Mode(loop_count * 4 + 1) = 0
                Move_Mode(loop_count * 4 + 2) = 0
                Move_Mode(loop_count * 4 + 3) = 0
                Input(2, Repeat_Mode(loop_count * 4 + 0))
                Input(2, Repeat_Mode(loop_count * 4 + 1))
                Input(2, Repeat_Mode(loop_count * 4 + 2))
                Input(2, Repeat_Mode(loop_count * 4 + 3))
                Input(2, Curve_Mode(loop_count * 4 + 0))
                Input(2, Curve_Mode(loop_count * 4 + 1))
                Input(2, Curve_Mode(loop_count * 4 + 2))
                Input(2, Curve_Mode(loop_count * 4 + 3))
                Input(2, SVON_State(loop_count * 4 + 0))
                Input(2, SVON_State(loop_count * 4 + 1))
                Input(2, SVON_State(loop_count * 4 + 2))
                Input(2, SVON_State(loop_count * 4 + 3))
                Input(2, OM_Position1(loop_count * 4 + 0))
                Input(2, OM_Position1(loop_count * 4 + 1))
                Input(2, OM_Position1(loop_count * 4 + 2))
                Input(2, OM_Position1(loop_count * 4 + 3))
                Input(2, OM_Position2(loop_count * 4 + 0))
                Input(2, OM_Position2(loop_count * 4 + 1))
                Input(2, OM_Position2(loop_count * 4 + 2))
                Input(2, OM_Position2(loop_count * 4 + 3))
                Input(2, OM_Distance(loop_count * 4 + 0))
                Input(2, OM_Distance(loop_count * 4 + 1))
                Input(2, OM_Distance(loop_count * 4 + 2))
                Input(2, OM_Distance(loop_count * 4 + 3))
                Input(2, MP_Start_vel(loop_count * 4 + 0))
                Input(2, MP_Start_vel(loop_count * 4 + 1))
                Input(2, MP_Start_vel(loop_count * 4 + 2))
                Input(2, MP_Start_vel(loop_count * 4 + 3))
                Input(2, MP_Max_vel(loop_count * 4 + 0))
                Input(2, MP_Max_vel(loop_count * 4 + 1))
                Input(2, MP_Max_vel(loop_count * 4 + 2))
                Input(2, MP_Max_vel(loop_count * 4 + 3))
                Input(2, MP_Acceleration(loop_count * 4 + 0))
                Input(2, MP_Acceleration(loop_count * 4 + 1))
                Input(2, MP_Acceleration(loop_count * 4 + 2))
                Input(2, MP_Acceleration(loop_count * 4 + 3))
                Input(2, MP_Deceleration(loop_count * 4 + 0))
                Input(2, MP_Deceleration(loop_count * 4 + 1))
                Input(2, MP_Deceleration(loop_count * 4 + 2))
                Input(2, MP_Deceleration(loop_count * 4 + 3))
                Input(2, MP_S_Acceleration(loop_count * 4 + 0))
                Input(2, MP_S_Acceleration(loop_count * 4 + 1))
                Input(2, MP_S_Acceleration(loop_count * 4 + 2))
                Input(2, MP_S_Acceleration(loop_count * 4 + 3))
                Input(2, MP_S_Deceleration(loop_count * 4 + 0))
                Input(2, MP_S_Deceleration(loop_count * 4 + 1))
                Input(2, MP_S_Deceleration(loop_count * 4 + 2))
                Input(2, MP_S_Deceleration(loop_count * 4 + 3))
                Input(2, MP_Delay(loop_count * 4 + 0))
                Input(2, MP_Delay(loop_count * 4 + 1))
                Input(2, MP_Delay(loop_count * 4 + 2))
                Input(2, MP_Delay(loop_count * 4 + 3))
            Next
            Finally
            ' Closes file number 2 even when an Input call throws on a short or malformed file.
            ' The exception still propagates out of Load after this.
            FileClose(2)
            End Try
        Else
            ' Without a file, every axis of every card gets zeroed parameters.
            For loop_count = 0 To MAX_PCI_CARDS - 1
                For loop_axis = 0 To 3
                    Pos_Err_Range(loop_count * 4 + loop_axis) = 0
                    Move_Mode(loop_count * 4 + loop_axis) = 0
                    Repeat_Mode(loop_count * 4 + loop_axis) = 0
                    Curve_Mode(loop_count * 4 + loop_axis) = 0
                    ' The servo state is the one non-zero default, so ConfigurateData turns servo
                    ' on for each axis when no file exists.
                    SVON_State(loop_count * 4 + loop_axis) = 1

                    OM_Position1(loop_count * 4 + loop_axis) = 0
                    OM_Position2(loop_count * 4 + loop_axis) = 0
                    OM_Distance(loop_count * 4 + loop_axis) = 0

                    MP_Start_vel(loop_count * 4 + loop_axis) = 0
                    MP_Max_vel(loop_count * 4 + loop_axis) = 0
                    MP_Acceleration(loop_count * 4 + loop_axis) = 0
                    MP_Deceleration(loop_count * 4 + loop_axis) = 0
                    MP_S_Acceleration(loop_count * 4 + loop_axis) = 0
                    MP_S_Deceleration(loop_count * 4 + loop_axis) = 0
                    MP_Delay(loop_count * 4 + loop_axis) = 0

                    ' Motion and interrupt status are only reset on this path. When a file exists,
                    ' they keep whatever values they already held.
                    Motion_Status(loop_count * 4 + loop_axis) = 0
                    Interrupt_Status(loop_count * 4 + loop_axis) = 0
                Next
            Next
        End If

        switch1 = False
        switch2 = False
        switch3 = False
        switch4 = False
        ' para_flag is held at 1 across configuring all four axes and displaying data.
        para_flag = 1
        ' Each routine pushes the settings for one panel's currently selected axis.
        ConfigurateData1()
        ConfigurateData2()
        ConfigurateData3()
        ConfigurateData4()
        DisplayData()
        ' Picks the panel whose Maximum_Velocity text is largest, with ties going to the earlier
        ' panel. Texts of 100, 300, 300 and 50 select panel 2. The chart is then scaled from
        ' MP_Max_vel of that panel's axis, not from the text itself. CDbl throws if any of the
        ' four texts is not numeric.
        If CDbl(Maximum_Velocity_1.Text) >= CDbl(Maximum_Velocity_2.Text) And CDbl(Maximum_Velocity_1.Text) >= CDbl(Maximum_Velocity_3.Text) And CDbl(Maximum_Velocity_1.Text) >= CDbl(Maximum_Velocity_4.Text) Then
            DChartMaxMin(MP_Max_vel(intChoiceAxisNo1))
        ElseIf CDbl(Maximum_Velocity_2.Text) >= CDbl(Maximum_Velocity_1.Text) And CDbl(Maximum_Velocity_2.Text) >= CDbl(Maximum_Velocity_3.Text) And CDbl(Maximum_Velocity_2.Text) >= CDbl(Maximum_Velocity_4.Text) Then
            DChartMaxMin(MP_Max_vel(intChoiceAxisNo2))
        ElseIf CDbl(Maximum_Velocity_3.Text) >= CDbl(Maximum_Velocity_1.Text) And CDbl(Maximum_Velocity_3.Text) >= CDbl(Maximum_Velocity_2.Text) And CDbl(Maximum_Velocity_3.Text) >= CDbl(Maximum_Velocity_4.Text) Then
            DChartMaxMin(MP_Max_vel(intChoiceAxisNo3))
        Else
            DChartMaxMin(MP_Max_vel(intChoiceAxisNo4))
        End If

        para_flag = 0
        ' The threads start only after configuration, and before the readiness flag lets the
        ' buttons act.
        Thread_0.Start()
        Thread_1.Start()
        Thread_2.Start()
        Thread_3.Start()
        DefInstance.IsInitializing = True
    End Sub

    ''' <summary>
    ''' Applies the stored *_340 settings for panel 1's axis through a fixed sequence of hardware
    ''' calls, then sets servo on or off from SVON_State.
    ''' </summary>
    Private Sub ConfigurateData1()

        set_cnt_src(intChoiceAxisNo1, CNT_src_340(intChoiceAxisNo1))
        set_pls_iptmode(intChoiceAxisNo1, PLS_iptmode_340(intChoiceAxisNo1))
        set_move_ratio(intChoiceAxisNo1, SCALING_factor_ratio_340(intChoiceAxisNo1))
        set_home_config(intChoiceAxisNo1, HOME_mode_340(intChoiceAxisNo1), ORG_logic_340(intChoiceAxisNo1), ORG_Latch_340(intChoiceAxisNo1), EZ_logic_340(intChoiceAxisNo1))
        set_sd_logic(intChoiceAxisNo1, SD_logic_340(intChoiceAxisNo1), 0, SD_Enable_340(intChoiceAxisNo1))
        set_pls_outmode(intChoiceAxisNo1, PLS_outmode_340(intChoiceAxisNo1))
        set_inp_logic(intChoiceAxisNo1, INP_logic_340(intChoiceAxisNo1), INP_Enable_340(intChoiceAxisNo1))
        set_alm_logic(intChoiceAxisNo1, ALM_logic_340(intChoiceAxisNo1), ALM_mode_340(intChoiceAxisNo1))
        set_manu_iptmode(intChoiceAxisNo1, MANU_iptmode_340(intChoiceAxisNo1), 1)
        set_int_factor(intChoiceAxisNo1, INT_factor_340(intChoiceAxisNo1))
        ' Only the value 1 turns servo on; any other stored value sends 0.
        If SVON_State(intChoiceAxisNo1) = 1 Then
            W_8134_Set_SVON(intChoiceAxisNo1, 1)
        Else
            W_8134_Set_SVON(intChoiceAxisNo1, 0)
        End If
        ' Multiplies the stored ratio again on every call, so repeated calls compound. Starting
        ' from 1 with a scaling factor of 2, two calls leave 4.
        enc_ratio34(intChoiceAxisNo1) = enc_ratio34(intChoiceAxisNo1) * SCALING_factor_ratio_340(intChoiceAxisNo1)
    End Sub

    ''' <summary>
    ''' Same sequence as ConfigurateData1, applied to panel 2's axis. Both Load and the panel 2
    ''' card/axis stepping handlers call it.
    ''' </summary>
    Private Sub ConfigurateData2()

        set_cnt_src(intChoiceAxisNo2, CNT_src_340(intChoiceAxisNo2))
        set_pls_iptmode(intChoiceAxisNo2, PLS_iptmode_340(intChoiceAxisNo2))
        set_move_ratio(intChoiceAxisNo2, SCALING_factor_ratio_340(intChoiceAxisNo2))
        set_home_config(intChoiceAxisNo2, HOME_mode_340(intChoiceAxisNo2), ORG_logic_340(intChoiceAxisNo2), ORG_Latch_340(intChoiceAxisNo2), EZ_logic_340(intChoiceAxisNo2))
        set_sd_logic(intChoiceAxisNo2, SD_logic_340(intChoiceAxisNo2), 0, SD_Enable_340(intChoiceAxisNo2))
        set_pls_outmode(intChoiceAxisNo2, PLS_outmode_340(intChoiceAxisNo2))
        set_inp_logic(intChoiceAxisNo2, INP_logic_340(intChoiceAxisNo2), INP_Enable_340(intChoiceAxisNo2))
        set_alm_logic(intChoiceAxisNo2, ALM_logic_340(intChoiceAxisNo2), ALM_mode_340(intChoiceAxisNo2))
        set_manu_iptmode(intChoiceAxisNo2, MANU_iptmode_340(intChoiceAxisNo2), 1)
        set_int_factor(intChoiceAxisNo2, INT_factor_340(intChoiceAxisNo2))
        If SVON_State(intChoiceAxisNo2) = 1 Then
            W_8134_Set_SVON(intChoiceAxisNo2, 1)
        Else
            W_8134_Set_SVON(intChoiceAxisNo2, 0)
        End If
        enc_ratio34(intChoiceAxisNo2) = enc_ratio34(intChoiceAxisNo2) * SCALING_factor_ratio_340(intChoiceAxisNo2)
    End Sub

    ''' <summary>
    ''' Same sequence as ConfigurateData1, applied to panel 3's axis. It is called from Load.
    ''' </summary>
    Private Sub ConfigurateData3()

        set_cnt_src(intChoiceAxisNo3, CNT_src_340(intChoiceAxisNo3))
        set_pls_iptmode(intChoiceAxisNo3, PLS_iptmode_340(intChoiceAxisNo3))
        set_move_ratio(intChoiceAxisNo3, SCALING_factor_ratio_340(intChoiceAxisNo3))
        set_home_config(intChoiceAxisNo3, HOME_mode_340(intChoiceAxisNo3), ORG_logic_340(intChoiceAxisNo3), ORG_Latch_340(intChoiceAxisNo3), EZ_logic_340(intChoiceAxisNo3))
        set_sd_logic(intChoiceAxisNo3, SD_logic_340(intChoiceAxisNo3), 0, SD_Enable_340(intChoiceAxisNo3))
        set_pls_outmode(intChoiceAxisNo3, PLS_outmode_340(intChoiceAxisNo3))
        set_inp_logic(intChoiceAxisNo3, INP_logic_340(intChoiceAxisNo3), INP_Enable_340(intChoiceAxisNo3))
        set_alm_logic(intChoiceAxisNo3, ALM_logic_340(intChoiceAxisNo3), ALM_mode_340(intChoiceAxisNo3))
        set_manu_iptmode(intChoiceAxisNo3, MANU_iptmode_340(intChoiceAxisNo3), 1)
        set_int_factor(intChoiceAxisNo3, INT_factor_340(intChoiceAxisNo3))
        If SVON_State(intChoiceAxisNo3) = 1 Then
            W_8134_Set_SVON(intChoiceAxisNo3, 1)
        Else
            W_8134_Set_SVON(intChoiceAxisNo3, 0)
        End If
        enc_ratio34(intChoiceAxisNo3) = enc_ratio34(intChoiceAxisNo3) * SCALING_factor_ratio_340(intChoiceAxisNo3)
    End Sub

    ''' <summary>
    ''' Same sequence as ConfigurateData1, applied to panel 4's axis. It is called from Load.
    ''' </summary>
    Private Sub ConfigurateData4()

        set_cnt_src(intChoiceAxisNo4, CNT_src_340(intChoiceAxisNo4))
        set_pls_iptmode(intChoiceAxisNo4, PLS_iptmode_340(intChoiceAxisNo4))
        set_move_ratio(intChoiceAxisNo4, SCALING_factor_ratio_340(intChoiceAxisNo4))
        set_home_config(intChoiceAxisNo4, HOME_mode_340(intChoiceAxisNo4), ORG_logic_340(intChoiceAxisNo4), ORG_Latch_340(intChoiceAxisNo4), EZ_logic_340(intChoiceAxisNo4))
        set_sd_logic(intChoiceAxisNo4, SD_logic_340(intChoiceAxisNo4), 0, SD_Enable_340(intChoiceAxisNo4))
        set_pls_outmode(intChoiceAxisNo4, PLS_outmode_340(intChoiceAxisNo4))
        set_inp_logic(intChoiceAxisNo4, INP_logic_340(intChoiceAxisNo4), INP_Enable_340(intChoiceAxisNo4))
        set_alm_logic(intChoiceAxisNo4, ALM_logic_340(intChoiceAxisNo4), ALM_mode_340(intChoiceAxisNo4))
        set_manu_iptmode(intChoiceAxisNo4, MANU_iptmode_340(intChoiceAxisNo4), 1)
        set_int_factor(intChoiceAxisNo4, INT_factor_340(intChoiceAxisNo4))
        If SVON_State(intChoiceAxisNo4) = 1 Then
            W_8134_Set_SVON(intChoiceAxisNo4, 1)
        Else
            W_8134_Set_SVON(intChoiceAxisNo4, 0)
        End If
        enc_ratio34(intChoiceAxisNo4) = enc_ratio34(intChoiceAxisNo4) * SCALING_factor_ratio_340(intChoiceAxisNo4)
    End Sub
End Class
