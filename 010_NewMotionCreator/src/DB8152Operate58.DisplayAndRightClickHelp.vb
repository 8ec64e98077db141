' Loads the chosen card's stored settings into the motion board and the form, and gives many
' controls a right-click help lookup. DisplayData reads per-card arrays indexed by intChoiceCardNo
' and pushes them to the board through PCI_8158 calls. It then mirrors the same values in the
' selectors, text boxes and check boxes. Distance_TextChanged and the two ERC radio handlers go
' the other way, writing edits back into those arrays, and the ERC handlers also resend the value
' to the board at once. Every event handler here first checks DefInstance.IsInitializing and
' returns at once when it is False, and each MouseDown handler passes a fixed key string to
' frmhelp_txt on a right click.
Option Explicit On
Imports VB = Microsoft.VisualBasic

Partial Friend Class DB8152Operate58
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Every read uses the index intChoiceCardNo, so the board and the form show whichever card
    ''' that field names at call time. Setting Text and Checked values here can raise this form's
    ''' own change handlers, which then write the same values back into the arrays they came from.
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
        ' --- initial device ---
        PCI_8158.B_8158_db52_initial(intChoiceCardNo)
        '---------logic parameters---
        PCI_8158.B_8158_db52_set_EMG_logic(intChoiceCardNo, DB8152Operate58a.DB8152_emg_logic(intChoiceCardNo))
        ' Input polarities come from the per-card arrays on DB8152Operate58a, not from this form's
        ' own arrays. An intChoiceCardNo outside those arrays' bounds raises an exception here,
        ' after the initial call has already run.
        PCI_8158.B_8158_db52_set_ELL_logic(intChoiceCardNo, DB8152Operate58a.DB8152_ell_logic(intChoiceCardNo))
        PCI_8158.B_8158_db52_set_ORG_logic(intChoiceCardNo, DB8152Operate58a.DB8152_org_logic(intChoiceCardNo))
        PCI_8158.B_8158_db52_set_ALM_logic(intChoiceCardNo, DB8152Operate58a.DB8152_alm_logic(intChoiceCardNo))
        PCI_8158.B_8158_db52_set_INP_logic(intChoiceCardNo, DB8152Operate58a.DB8152_inp_logic(intChoiceCardNo))
        PCI_8158.B_8158_db52_set_EZ_logic(intChoiceCardNo, DB8152Operate58a.DB8152_ez_logic(intChoiceCardNo))
        PCI_8158.B_8158_db52_set_ERC_logic(intChoiceCardNo, DB8152Operate58a.DB8152_erc_logic(intChoiceCardNo))
        '-------------------------------
        PCI_8158.B_8158_db52_set_master_pls_iptmode(intChoiceCardNo, DB8152Operate58a.DB8152_Master_Iptmode(intChoiceCardNo))
        ' The slave pulse input and output modes also come from DB8152Operate58a, so that form's
        ' arrays need entries for this card too.
        PCI_8158.B_8158_db52_set_slave_pls_iptmode(intChoiceCardNo, DB8152Operate58a.DB8152_Slave_Iptmode(intChoiceCardNo))
        PCI_8158.B_8158_db52_set_slave_pls_outmode(intChoiceCardNo, DB8152Operate58a.DB8152_Slave_outmode(intChoiceCardNo))
        ' The ERC value comes from this form's DB8152_ERC_On, the same array the ERC radio
        ' handlers update, so the board gets the last radio choice made for this card.
        PCI_8158.B_8158_db52_set_erc(intChoiceCardNo, DB8152_ERC_On(intChoiceCardNo))
        ' Subtracting from 1 flips the stored mode. DB8152_Mode 1 gives Case 0 (single axis) and 0
        ' gives Case 1 (ECAM). Any other value matches neither case and leaves the selectors,
        ' groups and key captions as they were.
        Select Case 1 - DB8152_Mode(intChoiceCardNo)
            Case 0            ' Single Axis Mode
                ' The active selector uses dbControl with blue colours. The inactive one
                ' (DBoolean5 here) becomes a dbIndicator in grey and keeps its old state.
                DBoolean6.ControlMode = BelbeLia.enumCtrlMode.dbControl
                ' FromOle reads the number as an OLE colour, whose low byte is red and high byte
                ' blue, so &HFF8080 gives R=&H80, G=&H80, B=&HFF and &HFFC0C0 a lighter shade of
                ' the same.
                DBoolean6.BackColor = System.Drawing.ColorTranslator.FromOle(&HFF8080)
                DBoolean6.TopColor = System.Drawing.ColorTranslator.FromOle(&HFFC0C0)
                ' DBoolean6 shows the top-level mode: index 0 in this branch, index 1 in the ECAM
                ' branch.
                DBoolean6.SetState(0, -1)
                DBoolean2.ControlMode = BelbeLia.enumCtrlMode.dbControl
                DBoolean2.BackColor = System.Drawing.ColorTranslator.FromOle(&HFF8080)
                DBoolean2.TopColor = System.Drawing.ColorTranslator.FromOle(&HFFC0C0)
                ' Only the active mode's group accepts input: slave-motion controls are enabled
                ' and the ECAM group below is disabled, and the ECAM branch swaps the two.
                GroupSlave_Motion.Enabled = True
                DBoolean1.ControlMode = BelbeLia.enumCtrlMode.dbControl
                DBoolean1.BackColor = System.Drawing.ColorTranslator.FromOle(&HFF8080)
                DBoolean1.TopColor = System.Drawing.ColorTranslator.FromOle(&HFFC0C0)
                DBoolean5.ControlMode = BelbeLia.enumCtrlMode.dbIndicator
                DBoolean5.BackColor = System.Drawing.ColorTranslator.FromOle(&HC0C0C0)
                DBoolean5.TopColor = System.Drawing.ColorTranslator.FromOle(&HC0C0C0)
                GroupECAM.Enabled = False
                ' Subtracting from 2 maps stored values in reverse: Slave_Motion_Mode 2 goes to
                ' Case 0 (state 0, home captions), 1 to Case 1 (state 1) and 0 to Case 2 (state
                ' 2). Any other value leaves DBoolean1 and both key captions unchanged.
                Select Case 2 - DB8152_Slave_Motion_Mode(intChoiceCardNo)
                    Case 0
                        DBoolean1.SetState(0, -1)
                        Play_Key2.Text = "Home Move-"
                        Play_Key1.Text = "Home Move+"
                    Case 1
                        DBoolean1.SetState(1, -1)
                        Play_Key2.Text = "Backward Move"
                        Play_Key1.Text = "Forward Move"
                    ' Cases 1 and 2 set the same captions and differ only in the DBoolean1 state
                    ' index.
                    Case 2
                        DBoolean1.SetState(2, -1)
                        Play_Key2.Text = "Backward Move"
                        Play_Key1.Text = "Forward Move"
                End Select
            ' Mirror of the single-axis branch with the roles swapped: DBoolean5 takes the blue
            ' control look, and DBoolean1 becomes the grey indicator, still showing the
            ' slave-motion state it had.
            Case 1                  'ECAM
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
                ' Same reverse mapping for ECAM: 2 gives state 0 (EZ), 1 gives state 1 (SRST) and
                ' 0 gives state 2 (Normal). Both keys get the same caption in each case.
                Select Case 2 - DB8152_ECAM_Mode(intChoiceCardNo)
                    Case 0
                        DBoolean5.SetState(0, -1)
                        Play_Key2.Text = "EZ Mode Start"
                        Play_Key1.Text = "EZ Mode Start"
                    Case 1
                        DBoolean5.SetState(1, -1)
                        Play_Key2.Text = "SRST Mode Start"
                        Play_Key1.Text = "SRST Mode Start"
                    Case 2
                        DBoolean5.SetState(2, -1)
                        Play_Key2.Text = "Normal Mode Start"
                        Play_Key1.Text = "Normal Mode Start"
                End Select
        End Select
        ' Any nonzero ERC value checks grp_Erc_logic_1, and one of the two radios always ends
        ' checked. Changing Checked raises their CheckedChanged handlers, which store and resend
        ' the value already sent by the set_erc call above.
        grp_Erc_logic_1.Checked = CBool(DB8152_ERC_On(intChoiceCardNo))
        grp_Erc_logic_0.Checked = Not CBool(DB8152_ERC_On(intChoiceCardNo))
        ' Str adds a leading space for non-negative numbers, so 500 shows as " 500". IsNumeric
        ' still accepts that text when Distance_TextChanged reads it back.
        SRST_Point.Text = Str(DB8152_SRST_Point(intChoiceCardNo))
        Distance.Text = Str(DB8152_Distance(intChoiceCardNo))
        Velocity.Text = Str(DB8152_Velocity(intChoiceCardNo))
        Int_timeout.Text = Str(DB8152_Int_timeout(intChoiceCardNo))
        '---0
        txtint_factor1.Text = Str(DB8152_int1_factor(intChoiceCardNo))
        '---1
        txtint_factor2.Text = Str(DB8152_int2_factor(intChoiceCardNo))
        '---2
        txtint_factor3.Text = Str(DB8152_int3_factor(intChoiceCardNo))
        '---3
        txtint_factor4.Text = Str(DB8152_int4_factor(intChoiceCardNo))
        ' Only a stored value of exactly 1 checks the box; 0, 2 or any other value leaves it
        ' unchecked. The same rule holds for the four checks that follow.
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
        ' bolpulsecontinuous58 is a single flag, not indexed by card, so this box shows the same
        ' state whichever card is chosen.
        If bolpulsecontinuous58 Then
            chk_pulsecontinuous58.CheckState = System.Windows.Forms.CheckState.Checked
        Else
            chk_pulsecontinuous58.CheckState = System.Windows.Forms.CheckState.Unchecked
        End If
        ' These run after the mode branches, so they override any DBoolean2 state that earlier
        ' code set for indexes 0 and 1.
        DBoolean2.SetState(0, 0)
        DBoolean2.SetState(1, 0)
        ' Str's leading space carries into the caption: card 0 shows as "Card no : Card  0", with
        ' two spaces before the digit.
        Operate_Card_Label.Text = "Card no : Card " & Str(intChoiceCardNo)
    End Sub


    ''' <summary>
    ''' Copies a numeric Distance entry into DB8152_Distance for the current card. A non-numeric
    ''' entry is replaced by the stored value, and para_flag = 1 suppresses both paths.
    ''' </summary>
    Private Sub Distance_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Distance.TextChanged
        If Not DefInstance.IsInitializing Then Exit Sub
        ' The handler is set before the para_flag check. Any runtime error in the assignments
        ' below jumps to W_Value_error and shows the message, leaving the text box as typed.
        On Error GoTo W_Value_error
        If para_flag = 1 Then Exit Sub
        If IsNumeric(Distance.Text) Then
            DB8152_Distance(intChoiceCardNo) = Distance.Text
        Else
            ' Restoring the old value changes Text and re-enters this handler. The restored text
            ' is numeric, so the nested call stores it unchanged and the recursion stops after one
            ' level.
            Distance.Text = DB8152_Distance(intChoiceCardNo)
        End If
        Exit Sub
W_Value_error:
        MsgBox("Float Number required ")
    End Sub


    ''' <summary>
    ''' Only the radio that becomes checked acts. When the user picks grp_Erc_logic_1, this handler
    ''' also fires as grp_Erc_logic_0 turns off, and its Checked test skips it, so ERC is written
    ''' once per switch.
    ''' </summary>
    Private Sub grp_Erc_logic_0_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles grp_Erc_logic_0.CheckedChanged
        If Not DefInstance.IsInitializing Then Exit Sub

        ' Checked is read late-bound from the sender object, so this works only while the handler
        ' is wired to a control that has a Checked property.
        If CBool(eventSender.Checked) Then
            DB8152_ERC_On(intChoiceCardNo) = 0
            ' The board gets the new value at once, and DisplayData later resends it from the same
            ' array entry.
            PCI_8158.B_8158_db52_set_erc(intChoiceCardNo, DB8152_ERC_On(intChoiceCardNo))
        End If
    End Sub


    ''' <summary>
    ''' Counterpart of the handler above. It stores 1, so a later DisplayData checks grp_Erc_logic_1
    ''' for this card and sends 1 to set_erc.
    ''' </summary>
    Private Sub grp_Erc_logic_1_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles grp_Erc_logic_1.CheckedChanged
        If Not DefInstance.IsInitializing Then Exit Sub

        If CBool(eventSender.Checked) Then
            DB8152_ERC_On(intChoiceCardNo) = 1
            PCI_8158.B_8158_db52_set_erc(intChoiceCardNo, DB8152_ERC_On(intChoiceCardNo))
        End If
    End Sub


    ''' <summary>
    ''' Acts on right clicks only. The literal "Text5_3" is what frmhelp_txt receives, so renaming
    ''' the control does not change the key sent.
    ''' </summary>
    Private Sub Text5_3_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs)
        If Not DefInstance.IsInitializing Then Exit Sub
        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
            frmhelp_txt("Text5_3")
        End If
    End Sub


    Private Sub Text6_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs)
        If Not DefInstance.IsInitializing Then Exit Sub
        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
            frmhelp_txt("Text6")
        End If
    End Sub

    ''' <summary>
    ''' Wired to Set_Master_Position_Bn but sends "Set_Position_Bn", so frmhelp_txt receives that
    ''' key rather than the control's own name.
    ''' </summary>
    Private Sub Set_Position_Bn_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles Set_Master_Position_Bn.MouseDown
        If Not DefInstance.IsInitializing Then Exit Sub
        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
            frmhelp_txt("Set_Position_Bn")
        End If
    End Sub


    Private Sub Text7_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs)
        If Not DefInstance.IsInitializing Then Exit Sub
        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
            frmhelp_txt("Text7")
        End If
    End Sub

    Private Sub Text3_2_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs)
        If Not DefInstance.IsInitializing Then Exit Sub
        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
            frmhelp_txt("Text3_2")
        End If
    End Sub

    Private Sub Text3_1_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs)
        If Not DefInstance.IsInitializing Then Exit Sub
        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
            frmhelp_txt("Text3_1")
        End If
    End Sub

    ''' <summary>
    ''' Text3_0, Text3_1 and Text3_2 each send their own key, so each box can have separate help
    ''' text.
    ''' </summary>
    Private Sub Text3_0_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs)
        If Not DefInstance.IsInitializing Then Exit Sub
        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
            frmhelp_txt("Text3_0")
        End If
    End Sub

    Private Sub CMDClearINT_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs)
        If Not DefInstance.IsInitializing Then Exit Sub
        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
            frmhelp_txt("CMDClearINT")
        End If
    End Sub

    Private Sub Show_Vel_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs)
        If Not DefInstance.IsInitializing Then Exit Sub
        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
            frmhelp_txt("Show_Vel")
        End If
    End Sub


    Private Sub CMD_Show_Vel_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs)
        If Not DefInstance.IsInitializing Then Exit Sub
        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
            frmhelp_txt("CMD_Show_Vel")
        End If
    End Sub

    ''' <summary>
    ''' Wired to grp_Erc_logic_0's MouseDown but sends the key "grp_SVON_logic_0". It is separate
    ''' from that radio's CheckedChanged handler, so showing help does not store or send any ERC
    ''' value.
    ''' </summary>
    Private Sub grp_SVON_logic_0_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles grp_Erc_logic_0.MouseDown
        If Not DefInstance.IsInitializing Then Exit Sub
        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
            frmhelp_txt("grp_SVON_logic_0")
        End If
    End Sub

    ''' <summary>
    ''' Same pairing for the other radio: events from grp_Erc_logic_1 send the key
    ''' "grp_SVON_logic_1".
    ''' </summary>
    Private Sub grp_SVON_logic_1_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles grp_Erc_logic_1.MouseDown
        If Not DefInstance.IsInitializing Then Exit Sub
        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
            frmhelp_txt("grp_SVON_logic_1")
        End If
    End Sub

    Private Sub CMD_P_change_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs)
        If Not DefInstance.IsInitializing Then Exit Sub
        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
            frmhelp_txt("CMD_P_change")
        End If
    End Sub


    Private Sub CMD_V_Change_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs)
        If Not DefInstance.IsInitializing Then Exit Sub
        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
            frmhelp_txt("CMD_V_Change")
        End If
    End Sub


    ''' <summary>
    ''' The ActiveX control reports the button as a number; 2 is the right button in the classic VB
    ''' mouse-button numbering, the counterpart of MouseButtons.Right in the other handlers.
    ''' </summary>
    Private Sub DBoolean3_MouseDownEvent(ByVal eventSender As System.Object, ByVal eventArgs As AxADUILib._DDBooleanEvents_MouseDownEvent) Handles DBoolean3.MouseDownEvent
        If Not DefInstance.IsInitializing Then Exit Sub
        If eventArgs.button = 2 Then
            frmhelp_txt("DBoolean3")
        End If
    End Sub

    ''' <summary>
    ''' Labels follow the same pattern: a left click does nothing, and a right click sends the
    ''' label's name as the key.
    ''' </summary>
    Private Sub Label15_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles Label15.MouseDown
        If Not DefInstance.IsInitializing Then Exit Sub
        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
            frmhelp_txt("Label15")
        End If
    End Sub

    Private Sub Label16_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles Label16.MouseDown
        If Not DefInstance.IsInitializing Then Exit Sub
        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
            frmhelp_txt("Label16")
        End If
    End Sub

    Private Sub Label20_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles Label20.MouseDown
        If Not DefInstance.IsInitializing Then Exit Sub
        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
            frmhelp_txt("Label20")
        End If
    End Sub


    Private Sub Label21_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles Label21.MouseDown
        If Not DefInstance.IsInitializing Then Exit Sub
        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
            frmhelp_txt("Label21")
        End If
    End Sub

    ''' <summary>
    ''' The leading underscore is part of the key string sent to frmhelp_txt.
    ''' </summary>
    Private Sub _Label2_0_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs)
        If Not DefInstance.IsInitializing Then Exit Sub
        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
            frmhelp_txt("_Label2_0")
        End If
    End Sub


    Private Sub Position1_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs)
        If Not DefInstance.IsInitializing Then Exit Sub
        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
            frmhelp_txt("Position1")
        End If
    End Sub


    Private Sub Position2_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs)
        If Not DefInstance.IsInitializing Then Exit Sub
        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
            frmhelp_txt("Position2")
        End If
    End Sub


    ''' <summary>
    ''' A right click on Distance only requests help and does not touch DB8152_Distance. Edits to
    ''' the value go through Distance_TextChanged.
    ''' </summary>
    Private Sub Distance_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles Distance.MouseDown
        If Not DefInstance.IsInitializing Then Exit Sub
        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
            frmhelp_txt("Distance")
        End If
    End Sub


    ''' <summary>
    ''' The two repeat-mode options send separate keys ending in _0 and _1, so each option can show
    ''' its own text.
    ''' </summary>
    Private Sub grp_Single_axis_move_repeat_mode_0_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs)
        If Not DefInstance.IsInitializing Then Exit Sub
        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
            frmhelp_txt("grp_Single_axis_move_repeat_mode_0")
        End If
    End Sub


    Private Sub grp_Single_axis_move_repeat_mode_1_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs)
        If Not DefInstance.IsInitializing Then Exit Sub
        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
            frmhelp_txt("grp_Single_axis_move_repeat_mode_1")
        End If
    End Sub

    Private Sub Check1_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs)
        If Not DefInstance.IsInitializing Then Exit Sub
        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
            frmhelp_txt("Check1")
        End If
    End Sub

    Private Sub grp_Single_axis_move_profile_0_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs)
        If Not DefInstance.IsInitializing Then Exit Sub
        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
            frmhelp_txt("grp_Single_axis_move_profile_0")
        End If
    End Sub

    Private Sub grp_Single_axis_move_profile_1_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs)
        If Not DefInstance.IsInitializing Then Exit Sub
        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
            frmhelp_txt("grp_Single_axis_move_profile_1")
        End If
    End Sub


    ''' <summary>
    ''' The velocity, acceleration, deceleration and delay handlers that follow use the same
    ''' right-click rule, each with the key named after its own control.
    ''' </summary>
    Private Sub Start_Velocity_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs)
        If Not DefInstance.IsInitializing Then Exit Sub
        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
            frmhelp_txt("Start_Velocity")
        End If
    End Sub

    Private Sub Maximum_Velocity_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs)
        If Not DefInstance.IsInitializing Then Exit Sub
        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
            frmhelp_txt("Maximum_Velocity")
        End If
    End Sub

    Private Sub T_Acceleration_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs)
        If Not DefInstance.IsInitializing Then Exit Sub
        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
            frmhelp_txt("T_Acceleration")
        End If
    End Sub

    Private Sub S_Acceleration_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs)
        If Not DefInstance.IsInitializing Then Exit Sub
        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
            frmhelp_txt("S_Acceleration")
        End If
    End Sub

    Private Sub T_Deceleration_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs)
        If Not DefInstance.IsInitializing Then Exit Sub
        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
            frmhelp_txt("T_Deceleration")
        End If
    End Sub

    Private Sub S_Deceleration_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs)
        If Not DefInstance.IsInitializing Then Exit Sub
        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
            frmhelp_txt("S_Deceleration")
        End If
    End Sub

    Private Sub Move_Delay_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs)
        If Not DefInstance.IsInitializing Then Exit Sub
        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
            frmhelp_txt("Move_Delay")
        End If
    End Sub

    ''' <summary>
    ''' The two fixed-speed options, like the repeat-mode pair, send keys that differ only in the
    ''' trailing _0 or _1.
    ''' </summary>
    Private Sub grp_Fix_speed_flag_1_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs)
        If Not DefInstance.IsInitializing Then Exit Sub
        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
            frmhelp_txt("grp_Fix_speed_flag_1")
        End If
    End Sub

    Private Sub Text4_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs)
        If Not DefInstance.IsInitializing Then Exit Sub
        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
            frmhelp_txt("Text4")
        End If
    End Sub

    Private Sub grp_Fix_speed_flag_0_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs)
        If Not DefInstance.IsInitializing Then Exit Sub
        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
            frmhelp_txt("grp_Fix_speed_flag_0")
        End If
    End Sub


    ''' <summary>
    ''' A right click here leaves intChoiceCardNo unchanged; the handler only sends the "Next_Card"
    ''' key.
    ''' </summary>
    Private Sub Next_Card_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles Next_Card.MouseDown
        If Not DefInstance.IsInitializing Then Exit Sub
        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
            frmhelp_txt("Next_Card")
        End If
    End Sub


    ''' <summary>
    ''' Same right-click-only pattern as Next_Card, sending the key "Next_Axis" without changing any
    ''' card or axis state.
    ''' </summary>
    Private Sub Next_Axis_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs)
        If Not DefInstance.IsInitializing Then Exit Sub
        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
            frmhelp_txt("Next_Axis")
        End If
    End Sub

End Class
