' Drives the form's per-axis I/O status lamps and the right-click help for a set of its controls.
' process_io_status1 and process_io_status2 each take an integer status word for one axis, remove
' flags from it one at a time, and colour one PictureBox per flag. A lamp is green when its flag
' is set and red when it is clear. It is black when the feature is turned off for the axis chosen
' by intChoiceAxisNo1 or intChoiceAxisNo2. The MouseDown handlers all follow one pattern: a guard
' on DefInstance.IsInitializing, a right-button test, and then a call to frmhelp_txt with the
' control's own name as the key.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Partial Friend Class twoaxisoperate32
	Inherits System.Windows.Forms.Form
	
	''' <summary>
	''' Status lamps whose BackColor is repainted on every call to the decoders. IO_Status_INP1
	''' belongs to the first axis, and the fields ending in 2 belong to the second axis.
	''' </summary>
	Public WithEvents IO_Status_INP1 As System.Windows.Forms.PictureBox
	Public WithEvents IO_Status_ERC2 As System.Windows.Forms.PictureBox
	Public WithEvents IO_Status_INP2 As System.Windows.Forms.PictureBox
	Public WithEvents IO_Status_ALM2 As System.Windows.Forms.PictureBox
	Public WithEvents IO_Status_SVON2 As System.Windows.Forms.PictureBox
	Public WithEvents IO_Status_RDY2 As System.Windows.Forms.PictureBox
	Public WithEvents IO_Status_MSD2 As System.Windows.Forms.PictureBox
	Public WithEvents IO_Status_ORG2 As System.Windows.Forms.PictureBox
	Public WithEvents IO_Status_EZ2 As System.Windows.Forms.PictureBox
	Public WithEvents IO_Status_PEL2 As System.Windows.Forms.PictureBox
	Public WithEvents IO_Status_MEL2 As System.Windows.Forms.PictureBox
	Public WithEvents IO_Status_PSD2 As System.Windows.Forms.PictureBox
	
	''' <summary>
	''' Decodes io_sts by repeated subtraction, not by bit masks. The test io_sts &gt;= flag
	''' followed by subtracting flag identifies a bit correctly only when each flag is larger than
	''' the sum of all flags tested after it, as with single-bit flags checked from high to low, so
	''' reordering the blocks breaks decoding. For example, if rdy_sts and svon_sts were 8 and 4 and
	''' nothing higher were set, a value of 12 lights RDY, leaves 4, lights SVON, and then leaves 0,
	''' so every later lamp goes red.
	''' </summary>
	Private Sub process_io_status1(ByVal io_sts As Integer)
		' A value of 1 in INP_Enable_320 for this axis shows the INP lamp; any other value blanks
		' it.
		If INP_Enable_320(intChoiceAxisNo1) = 1 Then
			If io_sts >= inp_sts Then
				'INP
				IO_Status_INP1.BackColor = System.Drawing.ColorTranslator.FromOle(&HFF00)
				io_sts = io_sts - inp_sts
			Else 
				IO_Status_INP1.BackColor = System.Drawing.ColorTranslator.FromOle(&HFF&)
			End If
		Else
			' Even when the lamp is disabled, the INP flag must still be subtracted. Otherwise the
			' remainder stays too large, and the ERC test and every later test would read a false
			' set flag.
			If io_sts >= inp_sts Then
				io_sts = io_sts - inp_sts
			End If
			IO_Status_INP1.BackColor = System.Drawing.ColorTranslator.FromOle(&H0)
		End If
		
		If io_sts >= erc_sts Then
			'ERC
			IO_Status_ERC1.BackColor = System.Drawing.ColorTranslator.FromOle(&HFF00)
			io_sts = io_sts - erc_sts
		Else 
			IO_Status_ERC1.BackColor = System.Drawing.ColorTranslator.FromOle(&HFF&)
		End If
		
		' int_sts has no lamp. It is stripped, at most twice, only so that the lower flags are
		' compared against the correct remainder.
		If io_sts >= int_sts Then
			io_sts = io_sts - int_sts
		End If
		If io_sts >= int_sts Then
			io_sts = io_sts - int_sts
		End If
		
		
		If io_sts >= rdy_sts Then
			'RDY
			IO_Status_RDY1.BackColor = System.Drawing.ColorTranslator.FromOle(&HFF00)
			io_sts = io_sts - rdy_sts
		Else 
			IO_Status_RDY1.BackColor = System.Drawing.ColorTranslator.FromOle(&HFF&)
		End If
		
		If io_sts >= svon_sts Then
			'SVON
			IO_Status_SVON1.BackColor = System.Drawing.ColorTranslator.FromOle(&HFF00)
			io_sts = io_sts - svon_sts
		Else 
			IO_Status_SVON1.BackColor = System.Drawing.ColorTranslator.FromOle(&HFF&)
		End If
		
		If io_sts >= alm_switch Then
			'ALM
			IO_Status_ALM1.BackColor = System.Drawing.ColorTranslator.FromOle(&HFF00)
			io_sts = io_sts - alm_switch
		Else 
			IO_Status_ALM1.BackColor = System.Drawing.ColorTranslator.FromOle(&HFF&)
		End If
		
		If io_sts >= idx_switch Then
			'EZ
			IO_Status_EZ1.BackColor = System.Drawing.ColorTranslator.FromOle(&HFF00)
			io_sts = io_sts - idx_switch
		Else 
			IO_Status_EZ1.BackColor = System.Drawing.ColorTranslator.FromOle(&HFF&)
		End If
		
		If io_sts >= org_limit Then
			'ORG
			IO_Status_ORG1.BackColor = System.Drawing.ColorTranslator.FromOle(&HFF00)
			io_sts = io_sts - org_limit
		Else 
			IO_Status_ORG1.BackColor = System.Drawing.ColorTranslator.FromOle(&HFF&)
		End If
		
		' SD_Enable_320 controls the MSD and PSD lamps together, using the same rule of 1 meaning
		' enabled.
		If SD_Enable_320(intChoiceAxisNo1) = 1 Then
			
			If io_sts >= nsd_switch Then
				'MSD
				IO_Status_MSD1.BackColor = System.Drawing.ColorTranslator.FromOle(&HFF00)
				io_sts = io_sts - nsd_switch
			Else 
				IO_Status_MSD1.BackColor = System.Drawing.ColorTranslator.FromOle(&HFF&)
			End If
			
			If io_sts >= psd_switch Then 
				'PSD
				IO_Status_PSD1.BackColor = System.Drawing.ColorTranslator.FromOle(&HFF00)
				io_sts = io_sts - psd_switch
			Else 
				IO_Status_PSD1.BackColor = System.Drawing.ColorTranslator.FromOle(&HFF&)
			End If
		Else 
			' The disabled branch still removes both slow-down flags before blanking the lamps,
			' for the same reason as the INP case.
			If io_sts >= nsd_switch Then
				io_sts = io_sts - nsd_switch
			End If
			IO_Status_MSD1.BackColor = System.Drawing.ColorTranslator.FromOle(&H0)
			
			If io_sts >= psd_switch Then
				io_sts = io_sts - psd_switch
			End If
			IO_Status_PSD1.BackColor = System.Drawing.ColorTranslator.FromOle(&H0)
		End If
		
		' MEL and PEL are tested last, against whatever is left. Any value still remaining after
		' PEL is dropped without effect.
		If io_sts >= neg_limit Then 
			'MEL
			IO_Status_MEL1.BackColor = System.Drawing.ColorTranslator.FromOle(&HFF00)
			io_sts = io_sts - neg_limit
		Else 
			IO_Status_MEL1.BackColor = System.Drawing.ColorTranslator.FromOle(&HFF&)
		End If
		
		If io_sts >= pos_limit Then
			'PEL
			IO_Status_PEL1.BackColor = System.Drawing.ColorTranslator.FromOle(&HFF00)
			io_sts = io_sts - pos_limit
		Else 
			IO_Status_PEL1.BackColor = System.Drawing.ColorTranslator.FromOle(&HFF&)
		End If
		
	End Sub
	
	''' <summary>
	''' Uses the same decoding as process_io_status1, applied to the second axis's lamps and to the
	''' enable arrays at index intChoiceAxisNo2. Any change to flag order, colours or enable
	''' handling has to be made in both routines to keep the two axes consistent.
	''' </summary>
	Private Sub process_io_status2(ByVal io_sts As Integer)
		If INP_Enable_320(intChoiceAxisNo2) = 1 Then
			If io_sts >= inp_sts Then
				'INP
				IO_Status_INP2.BackColor = System.Drawing.ColorTranslator.FromOle(&HFF00)
				io_sts = io_sts - inp_sts
			Else 
				IO_Status_INP2.BackColor = System.Drawing.ColorTranslator.FromOle(&HFF&)
			End If
		Else
			' The disabled INP flag is still subtracted here, so the ERC2 test and everything
			' below it see the correct remainder.
			If io_sts >= inp_sts Then
				io_sts = io_sts - inp_sts
			End If
			IO_Status_INP2.BackColor = System.Drawing.ColorTranslator.FromOle(&H0)
		End If
		
		If io_sts >= erc_sts Then
			'ERC
			IO_Status_ERC2.BackColor = System.Drawing.ColorTranslator.FromOle(&HFF00)
			io_sts = io_sts - erc_sts
		Else 
			IO_Status_ERC2.BackColor = System.Drawing.ColorTranslator.FromOle(&HFF&)
		End If
		
		' This mirrors the first axis: int_sts is removed up to twice and no lamp is set for it.
		If io_sts >= int_sts Then
			io_sts = io_sts - int_sts
		End If
		If io_sts >= int_sts Then
			io_sts = io_sts - int_sts
		End If
		
		
		If io_sts >= rdy_sts Then
			'RDY
			IO_Status_RDY2.BackColor = System.Drawing.ColorTranslator.FromOle(&HFF00)
			io_sts = io_sts - rdy_sts
		Else 
			IO_Status_RDY2.BackColor = System.Drawing.ColorTranslator.FromOle(&HFF&)
		End If
		
		If io_sts >= svon_sts Then
			'SVON
			IO_Status_SVON2.BackColor = System.Drawing.ColorTranslator.FromOle(&HFF00)
			io_sts = io_sts - svon_sts
		Else 
			IO_Status_SVON2.BackColor = System.Drawing.ColorTranslator.FromOle(&HFF&)
		End If
		
		If io_sts >= alm_switch Then
			'ALM
			IO_Status_ALM2.BackColor = System.Drawing.ColorTranslator.FromOle(&HFF00)
			io_sts = io_sts - alm_switch
		Else 
			IO_Status_ALM2.BackColor = System.Drawing.ColorTranslator.FromOle(&HFF&)
		End If
		
		If io_sts >= idx_switch Then
			'EZ
			IO_Status_EZ2.BackColor = System.Drawing.ColorTranslator.FromOle(&HFF00)
			io_sts = io_sts - idx_switch
		Else 
			IO_Status_EZ2.BackColor = System.Drawing.ColorTranslator.FromOle(&HFF&)
		End If
		
		If io_sts >= org_limit Then
			'ORG
			IO_Status_ORG2.BackColor = System.Drawing.ColorTranslator.FromOle(&HFF00)
			io_sts = io_sts - org_limit
		Else 
			IO_Status_ORG2.BackColor = System.Drawing.ColorTranslator.FromOle(&HFF&)
		End If
		
		' When the slow-down lamps are enabled for the second axis, they are decoded in the same
		' order as for the first.
		If SD_Enable_320(intChoiceAxisNo2) = 1 Then
			
			If io_sts >= nsd_switch Then
				'MSD
				IO_Status_MSD2.BackColor = System.Drawing.ColorTranslator.FromOle(&HFF00)
				io_sts = io_sts - nsd_switch
			Else 
				IO_Status_MSD2.BackColor = System.Drawing.ColorTranslator.FromOle(&HFF&)
			End If
			
			If io_sts >= psd_switch Then 
				'PSD
				IO_Status_PSD2.BackColor = System.Drawing.ColorTranslator.FromOle(&HFF00)
				io_sts = io_sts - psd_switch
			Else 
				IO_Status_PSD2.BackColor = System.Drawing.ColorTranslator.FromOle(&HFF&)
			End If
		Else 
			If io_sts >= nsd_switch Then
				io_sts = io_sts - nsd_switch
			End If
			IO_Status_MSD2.BackColor = System.Drawing.ColorTranslator.FromOle(&H0)
			
			If io_sts >= psd_switch Then
				io_sts = io_sts - psd_switch
			End If
			IO_Status_PSD2.BackColor = System.Drawing.ColorTranslator.FromOle(&H0)
		End If
		
		If io_sts >= neg_limit Then 
			'MEL
			IO_Status_MEL2.BackColor = System.Drawing.ColorTranslator.FromOle(&HFF00)
			io_sts = io_sts - neg_limit
		Else 
			IO_Status_MEL2.BackColor = System.Drawing.ColorTranslator.FromOle(&HFF&)
		End If
		
		If io_sts >= pos_limit Then
			'PEL
			IO_Status_PEL2.BackColor = System.Drawing.ColorTranslator.FromOle(&HFF00)
			io_sts = io_sts - pos_limit
		Else 
			IO_Status_PEL2.BackColor = System.Drawing.ColorTranslator.FromOle(&HFF&)
		End If
		
	End Sub
    ''' <summary>
    ''' Continues only while DefInstance.IsInitializing is True; otherwise it returns at once. After
    ''' that, only a right-button press calls frmhelp_txt, passing the control's name as a literal
    ''' string.
    ''' </summary>
    Private Sub Repeat_Mode_OFF_11_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Repeat_Mode_OFF_11.MouseDown
        If Not DefInstance.IsInitializing Then Exit Sub
        If e.Button = System.Windows.Forms.MouseButtons.Right Then
            frmhelp_txt("Repeat_Mode_OFF_11")
        End If
    End Sub
    ''' <summary>
    ''' The key string must match the control name exactly, so renaming the control in the designer
    ''' also means editing this literal.
    ''' </summary>
    Private Sub Repeat_Mode_ON_11_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Repeat_Mode_ON_11.MouseDown
        If Not DefInstance.IsInitializing Then Exit Sub
        If e.Button = System.Windows.Forms.MouseButtons.Right Then
            frmhelp_txt("Repeat_Mode_ON_11")
        End If
    End Sub
    ''' <summary>
    ''' The four grp_SVON_logic handlers differ only in the control they handle and the key they
    ''' pass, so they form two A/B pairs with indexes 0 and 1.
    ''' </summary>
    Private Sub grp_SVON_logic_A_0_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles grp_SVON_logic_A_0.MouseDown
        If Not DefInstance.IsInitializing Then Exit Sub
        If e.Button = System.Windows.Forms.MouseButtons.Right Then
            frmhelp_txt("grp_SVON_logic_A_0")
        End If
    End Sub
    Private Sub grp_SVON_logic_A_1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles grp_SVON_logic_A_1.MouseDown
        If Not DefInstance.IsInitializing Then Exit Sub
        If e.Button = System.Windows.Forms.MouseButtons.Right Then
            frmhelp_txt("grp_SVON_logic_A_1")
        End If
    End Sub
    Private Sub grp_SVON_logic_B_0_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles grp_SVON_logic_B_0.MouseDown
        If Not DefInstance.IsInitializing Then Exit Sub
        If e.Button = System.Windows.Forms.MouseButtons.Right Then
            frmhelp_txt("grp_SVON_logic_B_0")
        End If
    End Sub
    Private Sub grp_SVON_logic_B_1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles grp_SVON_logic_B_1.MouseDown
        If Not DefInstance.IsInitializing Then Exit Sub
        If e.Button = System.Windows.Forms.MouseButtons.Right Then
            frmhelp_txt("grp_SVON_logic_B_1")
        End If
    End Sub
    ''' <summary>
    ''' Left and middle presses do nothing in this handler, because the Handles clause ties it to
    ''' MouseDown and the body acts only on the right button.
    ''' </summary>
    Private Sub cmd_STOP_1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles cmd_STOP_1.MouseDown
        If Not DefInstance.IsInitializing Then Exit Sub
        If e.Button = System.Windows.Forms.MouseButtons.Right Then
            frmhelp_txt("cmd_STOP_1")
        End If
    End Sub
    ''' <summary>
    ''' This is the second-axis counterpart of cmd_STOP_1, with the same guard and a key ending in
    ''' 2.
    ''' </summary>
    Private Sub cmd_STOP_2_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles cmd_STOP_2.MouseDown
        If Not DefInstance.IsInitializing Then Exit Sub
        If e.Button = System.Windows.Forms.MouseButtons.Right Then
            frmhelp_txt("cmd_STOP_2")
        End If
    End Sub
    ''' <summary>
    ''' Button1 and Button2 use their generic control names as help keys, so whatever frmhelp_txt
    ''' looks up must use those same names.
    ''' </summary>
    Private Sub Button1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Button1.MouseDown
        If Not DefInstance.IsInitializing Then Exit Sub
        If e.Button = System.Windows.Forms.MouseButtons.Right Then
            frmhelp_txt("Button1")
        End If
    End Sub
    Private Sub Button2_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Button2.MouseDown
        If Not DefInstance.IsInitializing Then Exit Sub
        If e.Button = System.Windows.Forms.MouseButtons.Right Then
            frmhelp_txt("Button2")
        End If
    End Sub
    ''' <summary>
    ''' Each Command_Position handler passes its own name, which keeps the help text for the two
    ''' axes separate.
    ''' </summary>
    Private Sub Command_Position_1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Command_Position_1.MouseDown
        If Not DefInstance.IsInitializing Then Exit Sub
        If e.Button = System.Windows.Forms.MouseButtons.Right Then
            frmhelp_txt("Command_Position_1")
        End If
    End Sub
    Private Sub Command_Position_2_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Command_Position_2.MouseDown
        If Not DefInstance.IsInitializing Then Exit Sub
        If e.Button = System.Windows.Forms.MouseButtons.Right Then
            frmhelp_txt("Command_Position_2")
        End If
    End Sub
    ''' <summary>
    ''' Show_Vel_1 follows the same pattern as the other handlers: the IsInitializing guard, a
    ''' right-button test and a key named after the control.
    ''' </summary>
    Private Sub Show_Vel_1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Show_Vel_1.MouseDown
        If Not DefInstance.IsInitializing Then Exit Sub
        If e.Button = System.Windows.Forms.MouseButtons.Right Then
            frmhelp_txt("Show_Vel_1")
        End If
    End Sub
    ''' <summary>
    ''' The Show_Vel_2 help call is reached only under the same initialization guard as the other
    ''' handlers.
    ''' </summary>
    Private Sub Show_Vel_2_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Show_Vel_2.MouseDown
        If Not DefInstance.IsInitializing Then Exit Sub
        If e.Button = System.Windows.Forms.MouseButtons.Right Then
            frmhelp_txt("Show_Vel_2")
        End If
    End Sub
End Class
