' DisplayData refreshes the form for the card selected in intChoiceCardNo. It re-sends that card's
' stored input logic, pulse modes and ERC setting to its db52 board through PCI_8154, then
' switches the panels between the slave-motion layout and the ECAM layout, and loads the card's
' stored values into the text boxes and check boxes. Every per-card array is indexed by
' intChoiceCardNo, so that variable must name the wanted card before DisplayData runs. The
' Distance and ERC handlers write user edits back into those arrays, and the ERC handlers also
' write to the card. The other handlers open a help text on right-click, keyed by a fixed string.
' Every event handler here returns at once unless DefInstance.IsInitializing is True.
Option Strict Off
Option Explicit On
Partial Friend Class DB8152Operate54
	Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Rebuilds the whole view from stored per-card state. Many of the assignments below raise
    ''' change events, so the Distance and ERC handlers can run during this refresh and write the
    ''' same values back.
    ''' </summary>
    Private Sub DisplayData()

        DBoolean1.InternalTest(144020276)
        DBoolean2.InternalTest(144020276)
        DBoolean3.InternalTest(144020276)
        DBoolean4.InternalTest(144020276)
        DBoolean5.InternalTest(144020276)
        DBoolean6.InternalTest(144020276)
        INT_S.InternalTest(144020276)
        INT_B.InternalTest(144020276)
        INT_E.InternalTest(144020276)
        DChart1.InternalTest(144020276)

        '************initial step control variable******************
        PCI_8154.B_8154_db52_initial(intChoiceCardNo)

        '*************initial configure setting
        PCI_8154.B_8154_db52_set_EMG_logic(intChoiceCardNo, DB8152Operate54a.DB8152_emg_logic(intChoiceCardNo))
        PCI_8154.B_8154_db52_set_ELL_logic(intChoiceCardNo, DB8152Operate54a.DB8152_ell_logic(intChoiceCardNo))
        PCI_8154.B_8154_db52_set_ORG_logic(intChoiceCardNo, DB8152Operate54a.DB8152_org_logic(intChoiceCardNo))
        PCI_8154.B_8154_db52_set_ALM_logic(intChoiceCardNo, DB8152Operate54a.DB8152_alm_logic(intChoiceCardNo))
        PCI_8154.B_8154_db52_set_INP_logic(intChoiceCardNo, DB8152Operate54a.DB8152_inp_logic(intChoiceCardNo))
        PCI_8154.B_8154_db52_set_EZ_logic(intChoiceCardNo, DB8152Operate54a.DB8152_ez_logic(intChoiceCardNo))
        PCI_8154.B_8154_db52_set_ERC_logic(intChoiceCardNo, DB8152Operate54a.DB8152_erc_logic(intChoiceCardNo))

        PCI_8154.B_8154_db52_set_master_pls_iptmode(intChoiceCardNo, DB8152Operate54a.DB8152_Master_Iptmode(intChoiceCardNo))
        PCI_8154.B_8154_db52_set_slave_pls_iptmode(intChoiceCardNo, DB8152Operate54a.DB8152_Slave_Iptmode(intChoiceCardNo))

        PCI_8154.B_8154_db52_set_slave_pls_outmode(intChoiceCardNo, DB8152Operate54a.DB8152_Slave_outmode(intChoiceCardNo))

        ' The ERC level comes from this form's DB8152_ERC_On array, the same array the ERC radio
        ' buttons later write to.
        PCI_8154.B_8154_db52_set_erc(intChoiceCardNo, DB8152_ERC_On(intChoiceCardNo))

        ' The test is inverted. (1 - mode) = 0 means a stored mode of 1, the slave-motion layout.
        ' (1 - mode) = 1 means a stored mode of 0, the ECAM layout. Any other stored value matches
        ' neither branch, and the panels, switch states and key captions keep whatever they last
        ' showed.
        If (1 - DB8152_Mode(intChoiceCardNo)) = 0 Then


            ' In mode 1, DBoolean6 is set to state 0, DBoolean1 and DBoolean2 stay clickable, and
            ' the slave-motion group is enabled. DBoolean5 turns into a grey indicator and the
            ' ECAM group is disabled, so only slave-motion options can be changed.
            DBoolean6.ControlMode = BelbeLia.enumCtrlMode.dbControl
            DBoolean6.BackColor = System.Drawing.ColorTranslator.FromOle(&HFF8080)
            DBoolean6.TopColor = System.Drawing.ColorTranslator.FromOle(&HFFC0C0)
            DBoolean6.SetState(0, -1)

            DBoolean2.ControlMode = BelbeLia.enumCtrlMode.dbControl
            DBoolean2.BackColor = System.Drawing.ColorTranslator.FromOle(&HFF8080)
            DBoolean2.TopColor = System.Drawing.ColorTranslator.FromOle(&HFFC0C0)

            GroupSlave_Motion.Enabled = True

            DBoolean1.ControlMode = BelbeLia.enumCtrlMode.dbControl
            DBoolean1.BackColor = System.Drawing.ColorTranslator.FromOle(&HFF8080)
            DBoolean1.TopColor = System.Drawing.ColorTranslator.FromOle(&HFFC0C0)

            ' The grey &HC0C0C0 pair together with dbIndicator marks a switch that only displays
            ' its state. The &HFF8080/&HFFC0C0 pair marks a switch that accepts clicks.
            DBoolean5.ControlMode = BelbeLia.enumCtrlMode.dbIndicator
            DBoolean5.BackColor = System.Drawing.ColorTranslator.FromOle(&HC0C0C0)
            DBoolean5.TopColor = System.Drawing.ColorTranslator.FromOle(&HC0C0C0)
            GroupECAM.Enabled = False

            ' The switch state is 2 minus the stored slave motion mode. For example, a stored 2
            ' gives state 0 and the Home Move captions, and a stored 0 gives state 2 and the
            ' Forward/Backward captions. Stored values outside 0 to 2 leave DBoolean1 and both key
            ' captions unchanged.
            If (2 - DB8152_Slave_Motion_Mode(intChoiceCardNo)) = 0 Then

                DBoolean1.SetState(0, -1)
                Play_Key2.Text = "Home Move-"
                Play_Key1.Text = "Home Move+"

            ElseIf (2 - DB8152_Slave_Motion_Mode(intChoiceCardNo)) = 1 Then

                DBoolean1.SetState(1, -1)
                Play_Key2.Text = "Backward Move"
                Play_Key1.Text = "Forward Move"

            ElseIf (2 - DB8152_Slave_Motion_Mode(intChoiceCardNo)) = 2 Then

                DBoolean1.SetState(2, -1)
                Play_Key2.Text = "Backward Move"
                Play_Key1.Text = "Forward Move"

            End If

        ElseIf (1 - DB8152_Mode(intChoiceCardNo)) = 1 Then


            ' Mode 0 is the mirror image of mode 1. DBoolean6 is set to state 1, the ECAM group
            ' and DBoolean5 become active, and DBoolean1 and the slave-motion group are greyed and
            ' disabled.
            DBoolean6.ControlMode = BelbeLia.enumCtrlMode.dbControl
            DBoolean6.BackColor = System.Drawing.ColorTranslator.FromOle(&HFF8080)
            DBoolean6.TopColor = System.Drawing.ColorTranslator.FromOle(&HFFC0C0)
            DBoolean6.SetState(1, -1)

            DBoolean2.ControlMode = BelbeLia.enumCtrlMode.dbControl
            DBoolean2.BackColor = System.Drawing.ColorTranslator.FromOle(&HFF8080)
            DBoolean2.TopColor = System.Drawing.ColorTranslator.FromOle(&HFFC0C0)

            GroupECAM.Enabled = True

            DBoolean5.ControlMode = BelbeLia.enumCtrlMode.dbControl
            DBoolean5.BackColor = System.Drawing.ColorTranslator.FromOle(&HFF8080)
            DBoolean5.TopColor = System.Drawing.ColorTranslator.FromOle(&HFFC0C0)

            DBoolean1.ControlMode = BelbeLia.enumCtrlMode.dbIndicator
            DBoolean1.BackColor = System.Drawing.ColorTranslator.FromOle(&HC0C0C0)
            DBoolean1.TopColor = System.Drawing.ColorTranslator.FromOle(&HC0C0C0)

            GroupSlave_Motion.Enabled = False
            ' The same 2-minus mapping applies to the ECAM mode. For example, a stored ECAM mode
            ' of 1 gives 2 - 1 = 1, so DBoolean5 goes to state 1 and both keys read "SRST Mode
            ' Start". Both keys always get the same caption in this layout.
            If (2 - DB8152_ECAM_Mode(intChoiceCardNo)) = 0 Then

                DBoolean5.SetState(0, -1)
                Play_Key2.Text = "EZ Mode Start"
                Play_Key1.Text = "EZ Mode Start"

            ElseIf (2 - DB8152_ECAM_Mode(intChoiceCardNo)) = 1 Then

                DBoolean5.SetState(1, -1)
                Play_Key2.Text = "SRST Mode Start"
                Play_Key1.Text = "SRST Mode Start"

            ElseIf (2 - DB8152_ECAM_Mode(intChoiceCardNo)) = 2 Then

                DBoolean5.SetState(2, -1)
                Play_Key2.Text = "Normal Mode Start"
                Play_Key1.Text = "Normal Mode Start"

            End If

        End If

        ' CBool treats any nonzero value as True, so the radio button for 1 is checked for any
        ' nonzero ERC value. When the guard lets the handlers run, checking it causes the
        ' grp_Erc_logic_1 handler to store exactly 1. For example, a stored 2 becomes 1 and is
        ' sent to the card again.
        grp_Erc_logic_1.Checked = CBool(DB8152_ERC_On(intChoiceCardNo))
        grp_Erc_logic_0.Checked = Not CBool(DB8152_ERC_On(intChoiceCardNo))

        ' Str gives non-negative numbers a leading space, so Str(500) is " 500". Setting
        ' Distance.Text raises Distance_TextChanged, and IsNumeric accepts the padded text, so the
        ' handler stores 500 back unless para_flag is 1.
        SRST_Point.Text = Str(DB8152_SRST_Point(intChoiceCardNo))
        Distance.Text = Str(DB8152_Distance(intChoiceCardNo))
        Velocity.Text = Str(DB8152_Velocity(intChoiceCardNo))
        Int_timeout.Text = Str(DB8152_Int_timeout(intChoiceCardNo))

        txtint_factor1.Text = Str(DB8152_int1_factor(intChoiceCardNo))
        txtint_factor2.Text = Str(DB8152_int2_factor(intChoiceCardNo))
        txtint_factor3.Text = Str(DB8152_int3_factor(intChoiceCardNo))
        txtint_factor4.Text = Str(DB8152_int4_factor(intChoiceCardNo))

        ' Only a stored value of exactly 1 checks a box. Zero, negative and other values all show
        ' as unchecked.
        If DB8152_int1_enable(intChoiceCardNo) = 1 Then
            chk_int1.CheckState = System.Windows.Forms.CheckState.Checked
        Else
            chk_int1.CheckState = System.Windows.Forms.CheckState.Unchecked
        End If

        If DB8152_int2_enable(intChoiceCardNo) = 1 Then
            chk_int2.CheckState = System.Windows.Forms.CheckState.Checked
        Else
            chk_int2.CheckState = System.Windows.Forms.CheckState.Unchecked
        End If

        If DB8152_int3_enable(intChoiceCardNo) = 1 Then
            chk_int3.CheckState = System.Windows.Forms.CheckState.Checked
        Else
            chk_int3.CheckState = System.Windows.Forms.CheckState.Unchecked
        End If

        If DB8152_int4_enable(intChoiceCardNo) = 1 Then
            chk_int4.CheckState = System.Windows.Forms.CheckState.Checked
        Else
            chk_int4.CheckState = System.Windows.Forms.CheckState.Unchecked
        End If

        If DB8152_err_enable(intChoiceCardNo) = 1 Then
            chk_err.CheckState = System.Windows.Forms.CheckState.Checked
        Else
            chk_err.CheckState = System.Windows.Forms.CheckState.Unchecked
        End If

        ' bolpulsecontinuous54 is not indexed by card, so this box shows the same value whichever
        ' card is selected.
        If bolpulsecontinuous54 Then
            chk_pulsecontinuous54.CheckState = System.Windows.Forms.CheckState.Checked
        Else
            chk_pulsecontinuous54.CheckState = System.Windows.Forms.CheckState.Unchecked
        End If

        ' Both states of DBoolean2 are cleared to 0 on every refresh, after the mode branch has
        ' set its colours.
        DBoolean2.SetState(0, 0)
        DBoolean2.SetState(1, 0)
        ' Str adds a leading space here too. For example, card 3 shows "Card no : Card  3" with
        ' two spaces before the digit.
        Operate_Card_Label.Text = "Card no : Card " & Str(intChoiceCardNo)

    End Sub

    ''' <summary>
    ''' Stores a typed distance for the current card. The early exit means edits are stored only
    ''' while DefInstance.IsInitializing is True. At any other time the typed text stays on screen
    ''' but the array is not updated.
    ''' </summary>
    Private Sub Distance_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Distance.TextChanged
        If Not DefInstance.IsInitializing Then Exit Sub

        ' Any runtime error after this point, such as a CInt overflow, jumps to erro1. The stored
        ' value is then left as it was and the box keeps the typed text.
        On Error GoTo erro1
        ' While para_flag is 1, text changes are ignored, so text set by code does not overwrite
        ' the stored distance.
        If para_flag = 1 Then
            Exit Sub
        End If

        If IsNumeric(Distance.Text) Then

            ' CInt rounds to the nearest whole number, and halves go to the even number, so "2.5"
            ' stores 2 and "3.5" stores 4. A numeric string beyond Integer range, such as "1e20",
            ' passes IsNumeric but overflows here and goes to erro1.
            DB8152_Distance(intChoiceCardNo) = CInt(Distance.Text)

        Else
            ' Rewriting the text raises TextChanged again. The restored text is numeric, so the
            ' second pass just stores the same value. An empty box is not numeric and is reset
            ' this way too.
            Distance.Text = CStr(DB8152_Distance(intChoiceCardNo))

        End If
        Exit Sub

erro1:
        MsgBox("Float Number required ")

    End Sub

    ''' <summary>
    ''' Switching the radio pair raises CheckedChanged on both buttons. Only the button that has
    ''' just become checked acts, so each switch writes ERC once to the array and once to the card.
    ''' </summary>
    Private Sub grp_Erc_logic_0_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles grp_Erc_logic_0.CheckedChanged
        If Not DefInstance.IsInitializing Then Exit Sub

        ' sender is typed as Object, and .Checked is resolved at run time, which Option Strict Off
        ' allows.
        If sender.Checked Then
            DB8152_ERC_On(intChoiceCardNo) = 0
            PCI_8154.B_8154_db52_set_erc(intChoiceCardNo, DB8152_ERC_On(intChoiceCardNo))
        End If

    End Sub

    ''' <summary>
    ''' Mirror of the handler for 0. It stores 1 and sends it to the card immediately; no separate
    ''' apply step is needed.
    ''' </summary>
    Private Sub grp_Erc_logic_1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles grp_Erc_logic_1.CheckedChanged
        If Not DefInstance.IsInitializing Then Exit Sub

        If sender.Checked Then
            DB8152_ERC_On(intChoiceCardNo) = 1
            PCI_8154.B_8154_db52_set_erc(intChoiceCardNo, DB8152_ERC_On(intChoiceCardNo))
        End If


    End Sub


    ''' <summary>
    ''' All the help handlers below share one pattern: a right click opens the help text for a fixed
    ''' key, and other buttons do nothing. The key is a literal string, not taken from sender.
    ''' </summary>
    Private Sub Text5_3_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        If Not DefInstance.IsInitializing Then Exit Sub
        If e.Button = System.Windows.Forms.MouseButtons.Right Then
            frmhelp_txt("Text5_3")
        End If


    End Sub

    Private Sub Text6_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        If Not DefInstance.IsInitializing Then Exit Sub
        If e.Button = System.Windows.Forms.MouseButtons.Right Then
            frmhelp_txt("Text6")
        End If


    End Sub

    ''' <summary>
    ''' This handler is attached to Set_Master_Position_Bn but passes the key "Set_Position_Bn". The
    ''' string decides which help is shown.
    ''' </summary>
    Private Sub Set_Position_Bn_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Set_Master_Position_Bn.MouseDown
        If Not DefInstance.IsInitializing Then Exit Sub
        If e.Button = System.Windows.Forms.MouseButtons.Right Then
            frmhelp_txt("Set_Position_Bn")
        End If


    End Sub

    Private Sub Text7_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        If Not DefInstance.IsInitializing Then Exit Sub
        If e.Button = System.Windows.Forms.MouseButtons.Right Then
            frmhelp_txt("Text7")
        End If


    End Sub

    Private Sub Text3_2_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        If Not DefInstance.IsInitializing Then Exit Sub
        If e.Button = System.Windows.Forms.MouseButtons.Right Then
            frmhelp_txt("Text3_2")
        End If


    End Sub

    Private Sub Text3_1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        If Not DefInstance.IsInitializing Then Exit Sub
        If e.Button = System.Windows.Forms.MouseButtons.Right Then
            frmhelp_txt("Text3_1")
        End If


    End Sub

    Private Sub Text3_0_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        If Not DefInstance.IsInitializing Then Exit Sub
        If e.Button = System.Windows.Forms.MouseButtons.Right Then
            frmhelp_txt("Text3_0")
        End If


    End Sub

    ''' <summary>
    ''' The key is the control name as written, including its capitals, in case frmhelp_txt matches
    ''' keys by exact text.
    ''' </summary>
    Private Sub CMDClearINT_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        If Not DefInstance.IsInitializing Then Exit Sub
        If e.Button = System.Windows.Forms.MouseButtons.Right Then
            frmhelp_txt("CMDClearINT")
        End If


    End Sub



    Private Sub Show_Vel_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        If Not DefInstance.IsInitializing Then Exit Sub
        If e.Button = System.Windows.Forms.MouseButtons.Right Then
            frmhelp_txt("Show_Vel")
        End If


    End Sub

    Private Sub CMD_Show_Vel_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        If Not DefInstance.IsInitializing Then Exit Sub
        If e.Button = System.Windows.Forms.MouseButtons.Right Then
            frmhelp_txt("CMD_Show_Vel")
        End If


    End Sub

    ''' <summary>
    ''' This handler is attached to the ERC radio button for 0 but passes the key
    ''' "grp_SVON_logic_0". It runs on MouseDown, separately from the CheckedChanged handler that
    ''' stores the ERC value.
    ''' </summary>
    Private Sub grp_SVON_logic_0_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles grp_Erc_logic_0.MouseDown
        If Not DefInstance.IsInitializing Then Exit Sub
        If e.Button = System.Windows.Forms.MouseButtons.Right Then
            frmhelp_txt("grp_SVON_logic_0")
        End If


    End Sub

    ''' <summary>
    ''' Attached to the ERC radio button for 1 with the key "grp_SVON_logic_1". A right click here
    ''' opens help, and because it is a MouseDown handler it does not itself change the ERC setting.
    ''' </summary>
    Private Sub grp_SVON_logic_1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles grp_Erc_logic_1.MouseDown
        If Not DefInstance.IsInitializing Then Exit Sub
        If e.Button = System.Windows.Forms.MouseButtons.Right Then
            frmhelp_txt("grp_SVON_logic_1")
        End If


    End Sub

    Private Sub CMD_P_change_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        If Not DefInstance.IsInitializing Then Exit Sub
        If e.Button = System.Windows.Forms.MouseButtons.Right Then
            frmhelp_txt("CMD_P_change")
        End If


    End Sub

    Private Sub CMD_V_Change_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        If Not DefInstance.IsInitializing Then Exit Sub
        If e.Button = System.Windows.Forms.MouseButtons.Right Then
            frmhelp_txt("CMD_V_Change")
        End If


    End Sub

    Private Sub DBoolean3_MouseDownEvent(ByVal sender As System.Object, ByVal e As AxADUILib._DDBooleanEvents_MouseDownEvent) Handles DBoolean3.MouseDownEvent
        If Not DefInstance.IsInitializing Then Exit Sub
        ' The ActiveX event gives e.button as a plain number, 2 for the right button.
        If e.button = 2 Then
            frmhelp_txt("DBoolean3")
        End If


    End Sub

    ''' <summary>
    ''' Label help follows the same right-click pattern. Labels hold no value, so right-click help
    ''' is their only response in this file.
    ''' </summary>
    Private Sub Label15_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Label15.MouseDown
        If Not DefInstance.IsInitializing Then Exit Sub
        If e.Button = System.Windows.Forms.MouseButtons.Right Then
            frmhelp_txt("Label15")
        End If


    End Sub

    Private Sub Label16_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Label16.MouseDown
        If Not DefInstance.IsInitializing Then Exit Sub
        If e.Button = System.Windows.Forms.MouseButtons.Right Then
            frmhelp_txt("Label16")
        End If


    End Sub

    Private Sub Label20_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Label20.MouseDown
        If Not DefInstance.IsInitializing Then Exit Sub
        If e.Button = System.Windows.Forms.MouseButtons.Right Then
            frmhelp_txt("Label20")
        End If


    End Sub

    Private Sub Label21_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Label21.MouseDown
        If Not DefInstance.IsInitializing Then Exit Sub
        If e.Button = System.Windows.Forms.MouseButtons.Right Then
            frmhelp_txt("Label21")
        End If


    End Sub

    ''' <summary>
    ''' The key keeps the leading underscore of the handler's name exactly as written.
    ''' </summary>
    Private Sub _Label2_0_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        If Not DefInstance.IsInitializing Then Exit Sub
        If e.Button = System.Windows.Forms.MouseButtons.Right Then
            frmhelp_txt("_Label2_0")
        End If


    End Sub

    Private Sub Position1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        If Not DefInstance.IsInitializing Then Exit Sub
        If e.Button = System.Windows.Forms.MouseButtons.Right Then
            frmhelp_txt("Position1")
        End If


    End Sub

    Private Sub Position2_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        If Not DefInstance.IsInitializing Then Exit Sub
        If e.Button = System.Windows.Forms.MouseButtons.Right Then
            frmhelp_txt("Position2")
        End If


    End Sub

    ''' <summary>
    ''' Right-clicking the Distance box opens its help. Typed values are handled separately by
    ''' Distance_TextChanged.
    ''' </summary>
    Private Sub Distance_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Distance.MouseDown
        If Not DefInstance.IsInitializing Then Exit Sub
        If e.Button = System.Windows.Forms.MouseButtons.Right Then
            frmhelp_txt("Distance")
        End If


    End Sub

    ''' <summary>
    ''' The repeat-mode, profile and speed-flag keys each end in 0 or 1 to match a separate radio
    ''' button, so each option has its own help key.
    ''' </summary>
    Private Sub grp_Single_axis_move_repeat_mode_0_MouseDown( ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        If Not DefInstance.IsInitializing Then Exit Sub
        If e.Button = System.Windows.Forms.MouseButtons.Right Then
            frmhelp_txt("grp_Single_axis_move_repeat_mode_0")
        End If


    End Sub

    Private Sub grp_Single_axis_move_repeat_mode_1_MouseDown( ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        If Not DefInstance.IsInitializing Then Exit Sub
        If e.Button = System.Windows.Forms.MouseButtons.Right Then
            frmhelp_txt("grp_Single_axis_move_repeat_mode_1")
        End If


    End Sub

    Private Sub Check1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        If Not DefInstance.IsInitializing Then Exit Sub
        If e.Button = System.Windows.Forms.MouseButtons.Right Then
            frmhelp_txt("Check1")
        End If


    End Sub

    Private Sub grp_Single_axis_move_profile_0_MouseDown( ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        If Not DefInstance.IsInitializing Then Exit Sub
        If e.Button = System.Windows.Forms.MouseButtons.Right Then
            frmhelp_txt("grp_Single_axis_move_profile_0")
        End If


    End Sub

    Private Sub grp_Single_axis_move_profile_1_MouseDown( ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        If Not DefInstance.IsInitializing Then Exit Sub
        If e.Button = System.Windows.Forms.MouseButtons.Right Then
            frmhelp_txt("grp_Single_axis_move_profile_1")
        End If


    End Sub

    ''' <summary>
    ''' The velocity, acceleration, deceleration and delay handlers differ only in their key
    ''' strings. A new field follows the same pattern with its own key.
    ''' </summary>
    Private Sub Start_Velocity_MouseDown( ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        If Not DefInstance.IsInitializing Then Exit Sub
        If e.Button = System.Windows.Forms.MouseButtons.Right Then
            frmhelp_txt("Start_Velocity")
        End If


    End Sub

    Private Sub Maximum_Velocity_MouseDown( ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        If Not DefInstance.IsInitializing Then Exit Sub
        If e.Button = System.Windows.Forms.MouseButtons.Right Then
            frmhelp_txt("Maximum_Velocity")
        End If


    End Sub

    Private Sub T_Acceleration_MouseDown( ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        If Not DefInstance.IsInitializing Then Exit Sub
        If e.Button = System.Windows.Forms.MouseButtons.Right Then
            frmhelp_txt("T_Acceleration")
        End If


    End Sub

    Private Sub S_Acceleration_MouseDown( ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        If Not DefInstance.IsInitializing Then Exit Sub
        If e.Button = System.Windows.Forms.MouseButtons.Right Then
            frmhelp_txt("S_Acceleration")
        End If


    End Sub

    Private Sub T_Deceleration_MouseDown( ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        If Not DefInstance.IsInitializing Then Exit Sub
        If e.Button = System.Windows.Forms.MouseButtons.Right Then
            frmhelp_txt("T_Deceleration")
        End If


    End Sub

    Private Sub S_Deceleration_MouseDown( ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        If Not DefInstance.IsInitializing Then Exit Sub
        If e.Button = System.Windows.Forms.MouseButtons.Right Then
            frmhelp_txt("S_Deceleration")
        End If


    End Sub

    Private Sub Move_Delay_MouseDown( ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        If Not DefInstance.IsInitializing Then Exit Sub
        If e.Button = System.Windows.Forms.MouseButtons.Right Then
            frmhelp_txt("Move_Delay")
        End If


    End Sub

    Private Sub grp_Fix_speed_flag_1_MouseDown( ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        If Not DefInstance.IsInitializing Then Exit Sub
        If e.Button = System.Windows.Forms.MouseButtons.Right Then
            frmhelp_txt("grp_Fix_speed_flag_1")
        End If


    End Sub

    Private Sub Text4_MouseDown( ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        If Not DefInstance.IsInitializing Then Exit Sub
        If e.Button = System.Windows.Forms.MouseButtons.Right Then
            frmhelp_txt("Text4")
        End If


    End Sub

    Private Sub grp_Fix_speed_flag_0_MouseDown( ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        If Not DefInstance.IsInitializing Then Exit Sub
        If e.Button = System.Windows.Forms.MouseButtons.Right Then
            frmhelp_txt("grp_Fix_speed_flag_0")
        End If


    End Sub

    ''' <summary>
    ''' This is the only card or axis help handler here with a Handles clause. It reacts to the
    ''' right button only, so a left click on Next_Card is left to whatever other handlers that
    ''' button has.
    ''' </summary>
    Private Sub Next_Card_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Next_Card.MouseDown
        If Not DefInstance.IsInitializing Then Exit Sub
        If e.Button = System.Windows.Forms.MouseButtons.Right Then
            frmhelp_txt("Next_Card")
        End If


    End Sub

    Private Sub Next_Axis_MouseDown( ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        If Not DefInstance.IsInitializing Then Exit Sub
        If e.Button = System.Windows.Forms.MouseButtons.Right Then
            frmhelp_txt("Next_Axis")
        End If


    End Sub

End Class
