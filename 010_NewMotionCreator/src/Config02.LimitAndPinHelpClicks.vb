' Routes right-button presses on Config02's enable, soft-limit-mode and pin-selection controls to
' frmhelp_txt. Each handler is bound by its Handles clause to the MouseDown event of one control.
' Each passes that control's own name to frmhelp_txt as a string literal, so the string and the
' control name must be changed together when a control is renamed. The handlers share no state
' with each other and can fire in any order.
Partial Friend Class Config02
    Inherits System.Windows.Forms.Form

    Private Sub grp_el_enable_0_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles grp_el_enable_0.MouseDown
        If Not DefInstance.IsInitializing Then Exit Sub
        ' The Button property is compared for equality with Right, so left and middle presses end
        ' the handler with no call.
        If e.Button = Windows.Forms.MouseButtons.Right Then
            frmhelp_txt("grp_el_enable_0")
        End If
    End Sub

    ''' <summary>
    ''' This is the second of the two enable controls, suffixes 0 and 1. The key differs from the
    ''' first only in its trailing index, so frmhelp_txt receives one distinct string per control.
    ''' </summary>
    Private Sub grp_el_enable_1_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles grp_el_enable_1.MouseDown
        If Not DefInstance.IsInitializing Then Exit Sub
        If e.Button = Windows.Forms.MouseButtons.Right Then
            frmhelp_txt("grp_el_enable_1")
        End If
    End Sub

    ''' <summary>
    ''' The soft-limit mode handlers cover indices 0 to 2, one handler per control. A fourth mode
    ''' control would need its own handler and key, since nothing here loops over the group.
    ''' </summary>
    Private Sub set_Soft_Limit_mode_0_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles set_Soft_Limit_mode_0.MouseDown
        If Not DefInstance.IsInitializing Then Exit Sub
        If e.Button = Windows.Forms.MouseButtons.Right Then
            frmhelp_txt("set_Soft_Limit_mode_0")
        End If
    End Sub

    Private Sub set_Soft_Limit_mode_1_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles set_Soft_Limit_mode_1.MouseDown
        If Not DefInstance.IsInitializing Then Exit Sub
        If e.Button = Windows.Forms.MouseButtons.Right Then
            frmhelp_txt("set_Soft_Limit_mode_1")
        End If
    End Sub

    Private Sub set_Soft_Limit_mode_2_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles set_Soft_Limit_mode_2.MouseDown
        If Not DefInstance.IsInitializing Then Exit Sub
        If e.Button = Windows.Forms.MouseButtons.Right Then
            frmhelp_txt("set_Soft_Limit_mode_2")
        End If
    End Sub

    ''' <summary>
    ''' The pin23 selection group has four controls, indices 0 through 3. Each one is keyed by its
    ''' exact control name.
    ''' </summary>
    Private Sub grp_pin23_Select_0_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles grp_pin23_Select_0.MouseDown
        If Not DefInstance.IsInitializing Then Exit Sub
        If e.Button = Windows.Forms.MouseButtons.Right Then
            frmhelp_txt("grp_pin23_Select_0")
        End If
    End Sub

    Private Sub grp_pin23_Select_1_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles grp_pin23_Select_1.MouseDown
        If Not DefInstance.IsInitializing Then Exit Sub
        If e.Button = Windows.Forms.MouseButtons.Right Then
            frmhelp_txt("grp_pin23_Select_1")
        End If
    End Sub

    Private Sub grp_pin23_Select_2_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles grp_pin23_Select_2.MouseDown
        If Not DefInstance.IsInitializing Then Exit Sub
        If e.Button = Windows.Forms.MouseButtons.Right Then
            frmhelp_txt("grp_pin23_Select_2")
        End If
    End Sub

    Private Sub grp_pin23_Select_3_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles grp_pin23_Select_3.MouseDown
        If Not DefInstance.IsInitializing Then Exit Sub
        If e.Button = Windows.Forms.MouseButtons.Right Then
            frmhelp_txt("grp_pin23_Select_3")
        End If
    End Sub

    ''' <summary>
    ''' The pin57 group mirrors pin23 with the same four indices, and only the prefix in the key
    ''' changes. A handler copied from the pin23 group needs both its Handles clause and its string
    ''' literal edited, or the wrong key is sent.
    ''' </summary>
    Private Sub grp_pin57_Select_0_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles grp_pin57_Select_0.MouseDown
        If Not DefInstance.IsInitializing Then Exit Sub
        If e.Button = Windows.Forms.MouseButtons.Right Then
            frmhelp_txt("grp_pin57_Select_0")
        End If
    End Sub

    Private Sub grp_pin57_Select_1_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles grp_pin57_Select_1.MouseDown
        If Not DefInstance.IsInitializing Then Exit Sub
        If e.Button = Windows.Forms.MouseButtons.Right Then
            frmhelp_txt("grp_pin57_Select_1")
        End If
    End Sub

    Private Sub grp_pin57_Select_2_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles grp_pin57_Select_2.MouseDown
        If Not DefInstance.IsInitializing Then Exit Sub
        If e.Button = Windows.Forms.MouseButtons.Right Then
            frmhelp_txt("grp_pin57_Select_2")
        End If
    End Sub

    ''' <summary>
    ''' This is the last handler in the class. Like the others, it makes no call unless the right
    ''' button was pressed.
    ''' </summary>
    Private Sub grp_pin57_Select_3_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles grp_pin57_Select_3.MouseDown
        If Not DefInstance.IsInitializing Then Exit Sub
        If e.Button = Windows.Forms.MouseButtons.Right Then
            frmhelp_txt("grp_pin57_Select_3")
        End If
    End Sub

End Class
