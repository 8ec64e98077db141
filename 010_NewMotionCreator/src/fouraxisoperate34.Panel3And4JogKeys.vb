' Handles the stop, go-down and zero buttons for the third and fourth axis panels, whose handlers
' mirror each other: panel 3 uses index 2 and intChoiceAxisNo3, and panel 4 uses index 3 and
' intChoiceAxisNo4. Go-down disables that panel's card, axis and frame controls plus Save_Config
' and Close_Renamed, then calls stratmove. Stop clears the move flags, halts the axis through
' Pci_8134.v_stop and re-enables the same controls, so both lists must stay in step when controls
' are added.
Partial Friend Class fouraxisoperate34
    Inherits System.Windows.Forms.Form

    Private Sub cmd_STOP_3_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmd_STOP_3.Click
        If Not DefInstance.IsInitializing Then Exit Sub
        in_move(2) = 0
        ABSOLUTE_Move_Repeat_Mode(intChoiceAxisNo3) = 0
        Call Pci_8134.v_stop(intChoiceAxisNo3, 0.1)
        ' switch1 and switch2 are shared, so stopping either panel clears them for both.
        switch1 = False
        switch2 = False

        Next_Card_3.Enabled = True
        Next_Axis_3.Enabled = True
        Frame10.Enabled = True
        cmd_GO_UP_3.Enabled = True
        cmd_GO_DOWN_3.Enabled = True
        Save_Config.Enabled = True
        Close_Renamed.Enabled = True

    End Sub

    Private Sub cmd_STOP_4_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmd_STOP_4.Click
        If Not DefInstance.IsInitializing Then Exit Sub
        in_move(3) = 0
        ABSOLUTE_Move_Repeat_Mode(intChoiceAxisNo4) = 0
        Call Pci_8134.v_stop(intChoiceAxisNo4, 0.1)
        switch1 = False
        switch2 = False

        Next_Card_4.Enabled = True
        Next_Axis_4.Enabled = True
        Frame12.Enabled = True
        cmd_GO_UP_4.Enabled = True
        cmd_GO_DOWN_4.Enabled = True
        Save_Config.Enabled = True
        Close_Renamed.Enabled = True
    End Sub

    Private Sub cmd_GO_DOWN_3_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmd_GO_DOWN_3.Click
        If Not DefInstance.IsInitializing Then Exit Sub
        Next_Card_3.Enabled = False
        Next_Axis_3.Enabled = False
        Frame10.Enabled = False
        cmd_GO_UP_3.Enabled = False
        cmd_GO_DOWN_3.Enabled = False
        Save_Config.Enabled = False
        Close_Renamed.Enabled = False
        ' Controls are disabled before the move starts, and only this panel's stop handler enables
        ' them again.
        stratmove(2, 0)
    End Sub

    Private Sub cmd_GO_DOWN_4_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmd_GO_DOWN_4.Click
        If Not DefInstance.IsInitializing Then Exit Sub
        Next_Card_4.Enabled = False
        Next_Axis_4.Enabled = False
        Frame12.Enabled = False
        cmd_GO_UP_4.Enabled = False
        cmd_GO_DOWN_4.Enabled = False
        Save_Config.Enabled = False
        Close_Renamed.Enabled = False
        stratmove(3, 0)
    End Sub


    Private Sub Button3_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Button3.Click
        ' Sets both the position and the command value of the chosen axis to 0, so the two agree
        ' after zeroing.
        Call Pci_8134.set_position(intChoiceAxisNo3, 0)
        Call Pci_8134.set_command(intChoiceAxisNo3, 0)
    End Sub

    Private Sub Button4_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Button4.Click
        ' Zeroes the fourth panel's axis the same way.
        Call Pci_8134.set_position(intChoiceAxisNo4, 0)
        Call Pci_8134.set_command(intChoiceAxisNo4, 0)
    End Sub
End Class
