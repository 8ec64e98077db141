' Lets the operator pick motion and ECAM modes, interrupt sources and pulse options for the card
' selected by intChoiceCardNo, and start or stop interrupt waiting. Clicks on the DBoolean button
' groups and the check boxes only write into per-card arrays indexed by that card number, or into
' bolpulsecontinuous58. Other code reads those values. Most handlers return early unless
' DefInstance.IsInitializing is True, and the DBoolean handlers also return while para_flag is 1.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Partial Friend Class DB8152Operate58
    Inherits System.Windows.Forms.Form
#Region "Windows 窗体设计器生成的代码 "
#End Region
    Private Sub Int_Start_Bn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Int_Start_Bn.Click
        Start_Wait_Interrupt()
    End Sub
    Private Sub Int_Stop_Bn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Int_Stop_Bn.Click
        ' Writes zero to both the ECAM interrupt factor and the interrupt control of the selected
        ' card, in that order, then blocks the UI thread for 100 ms.
        PCI_8158.B_8158_db52_set_ecam_int_factor(intChoiceCardNo, 0)
        PCI_8158.B_8158_db52_int_control(intChoiceCardNo, 0)
        Call System.Threading.Thread.Sleep(100)
    End Sub
    ''' <summary>
    ''' Buttons 0 to 2 form the ECAM sub-mode group. Clicks on any higher-numbered button are
    ''' ignored.
    ''' </summary>
    Private Sub DBoolean5_ButtonClick(ByVal sender As System.Object, ByVal e As AxADUILib._DDBooleanEvents_ButtonClickEvent) Handles DBoolean5.ButtonClick
        If DefInstance.IsInitializing = False Then Exit Sub
        If para_flag = 1 Then Exit Sub
        If e.buttonNo > 2 Then Exit Sub
        Dim bEZ As Boolean = (DBoolean5.GetState(0) <> 0)
        Dim bSRSTMode As Boolean = (DBoolean5.GetState(1) <> 0)
        Dim bNormalMode As Boolean = (DBoolean5.GetState(2) <> 0)
        ' The mode changes only when exactly one of the three buttons is on. Any other mix leaves
        ' DB8152_ECAM_Mode and both captions as they were. For example, states (0,1,0) set mode 1
        ' and caption "SRST Mode Start".
        If bEZ = True And bSRSTMode = False And bNormalMode = False Then
            Play_Key2.Text = "EZ Mode Start"
            Play_Key1.Text = "EZ Mode Start"
            DB8152_ECAM_Mode(intChoiceCardNo) = 2
        ElseIf bEZ = False And bSRSTMode = True And bNormalMode = False Then
            DB8152_ECAM_Mode(intChoiceCardNo) = 1
            Play_Key2.Text = "SRST Mode Start"
            Play_Key1.Text = "SRST Mode Start"
        ElseIf bEZ = False And bSRSTMode = False And bNormalMode = True Then
            Play_Key2.Text = "Normal Mode Start"
            Play_Key1.Text = "Normal Mode Start"
            DB8152_ECAM_Mode(intChoiceCardNo) = 0
        End If
    End Sub
    Private Sub DBoolean6_ButtonClick(ByVal sender As System.Object, ByVal e As AxADUILib._DDBooleanEvents_ButtonClickEvent) Handles DBoolean6.ButtonClick
        If DefInstance.IsInitializing = False Then Exit Sub
        If para_flag = 1 Then Exit Sub

        ' The clicked state decides whether DBoolean2 acts as a live control or as a greyed
        ' indicator. A release greys it and returns before the mode logic, so DB8152_Mode changes
        ' only on a press.
        If (e.state = 1) Then
            DBoolean2.ControlMode = BelbeLia.enumCtrlMode.dbControl
            DBoolean2.BackColor = ColorTranslator.FromOle(&HFF8080)
            DBoolean2.TopColor = ColorTranslator.FromOle(&HFFC0C0)
        Else
            DBoolean2.ControlMode = BelbeLia.enumCtrlMode.dbIndicator
            DBoolean2.BackColor = System.Drawing.ColorTranslator.FromOle(&HC0C0C0)
            DBoolean2.TopColor = System.Drawing.ColorTranslator.FromOle(&HC0C0C0)
            Exit Sub
        End If

        ' Only buttons 0 (slave motion) and 1 (ECAM) choose the mode.
        If e.buttonNo > 1 Then Exit Sub

        Dim bSlaveMotion As Boolean = (DBoolean6.GetState(0) <> 0)
        Dim bECAM As Boolean = (DBoolean6.GetState(1) <> 0)

        ' Slave motion sets DB8152_Mode to 1. It enables the slave group and DBoolean1 and greys
        ' out the ECAM group and DBoolean5. If both buttons or neither are on, nothing changes.
        If bSlaveMotion = True And bECAM = False Then
            DB8152_Mode(intChoiceCardNo) = 1

            GroupSlave_Motion.Enabled = True

            DBoolean1.ControlMode = BelbeLia.enumCtrlMode.dbControl
            DBoolean1.BackColor = System.Drawing.ColorTranslator.FromOle(&HFF8080)
            DBoolean1.TopColor = System.Drawing.ColorTranslator.FromOle(&HFFC0C0)

            DBoolean5.ControlMode = BelbeLia.enumCtrlMode.dbIndicator
            DBoolean5.BackColor = System.Drawing.ColorTranslator.FromOle(&HC0C0C0)
            DBoolean5.TopColor = System.Drawing.ColorTranslator.FromOle(&HC0C0C0)

            GroupECAM.Enabled = False
        ElseIf bSlaveMotion = False And bECAM = True Then
            ' The ECAM branch mirrors the slave branch. It sets mode 0, enables GroupECAM and
            ' DBoolean5, and disables the slave controls.
            DB8152_Mode(intChoiceCardNo) = 0

            GroupECAM.Enabled = True


            DBoolean5.ControlMode = BelbeLia.enumCtrlMode.dbControl
            DBoolean5.BackColor = System.Drawing.ColorTranslator.FromOle(&HFF8080)
            DBoolean5.TopColor = System.Drawing.ColorTranslator.FromOle(&HFFC0C0)

            DBoolean1.ControlMode = BelbeLia.enumCtrlMode.dbIndicator
            DBoolean1.BackColor = System.Drawing.ColorTranslator.FromOle(&HC0C0C0)
            DBoolean1.TopColor = System.Drawing.ColorTranslator.FromOle(&HC0C0C0)

            GroupSlave_Motion.Enabled = False
        End If
    End Sub
    Private Sub Setup_Config_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Setup_Config.Click
        ' ShowDialog is modal, so this handler does not return until the configuration form
        ' closes.
        DB8152Config58.DefInstance.ShowDialog()
    End Sub
    Private Sub chk_int1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chk_int1.CheckedChanged
        If DefInstance.IsInitializing = False Then Exit Sub
        ' CheckState 0 is Unchecked and 1 is Checked. An Indeterminate state (2) leaves the stored
        ' flag unchanged. The int2, int3, int4 and err handlers below follow the same pattern,
        ' each writing to its own per-card array.
        If chk_int1.CheckState = 0 Then
            DB8152_int1_enable(intChoiceCardNo) = 0
        ElseIf chk_int1.CheckState = 1 Then
            DB8152_int1_enable(intChoiceCardNo) = 1
        End If
    End Sub
    Private Sub chk_int2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chk_int2.CheckedChanged
        If DefInstance.IsInitializing = False Then Exit Sub
        If chk_int2.CheckState = 0 Then
            DB8152_int2_enable(intChoiceCardNo) = 0
        ElseIf chk_int2.CheckState = 1 Then
            DB8152_int2_enable(intChoiceCardNo) = 1
        End If
    End Sub
    Private Sub chk_int3_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chk_int3.CheckedChanged
        If DefInstance.IsInitializing = False Then Exit Sub
        If chk_int3.CheckState = 0 Then
            DB8152_int3_enable(intChoiceCardNo) = 0
        ElseIf chk_int3.CheckState = 1 Then
            DB8152_int3_enable(intChoiceCardNo) = 1
        End If
    End Sub
    Private Sub chk_int4_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chk_int4.CheckedChanged
        If DefInstance.IsInitializing = False Then Exit Sub
        If chk_int4.CheckState = 0 Then
            DB8152_int4_enable(intChoiceCardNo) = 0
        ElseIf chk_int4.CheckState = 1 Then
            DB8152_int4_enable(intChoiceCardNo) = 1
        End If
    End Sub
    Private Sub chk_err_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chk_err.CheckedChanged
        If DefInstance.IsInitializing = False Then Exit Sub
        If chk_err.CheckState = 0 Then
            DB8152_err_enable(intChoiceCardNo) = 0
        ElseIf chk_err.CheckState = 1 Then
            DB8152_err_enable(intChoiceCardNo) = 1
        End If
    End Sub
    Private Sub chk_pulsecontinuous58_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chk_pulsecontinuous58.CheckedChanged
        If DefInstance.IsInitializing = False Then Exit Sub
        ' This flag is a single Boolean rather than a per-card array entry, so it applies
        ' whichever card is selected.
        If chk_pulsecontinuous58.CheckState = 0 Then
            bolpulsecontinuous58 = False
        ElseIf chk_pulsecontinuous58.CheckState = 1 Then
            bolpulsecontinuous58 = True
        End If
    End Sub
End Class
