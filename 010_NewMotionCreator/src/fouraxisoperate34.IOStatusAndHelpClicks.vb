' Turns an integer status word for each of four axis panels into coloured status lamps, and
' handles right-click help and numeric entry for several controls on the same form. The four
' process_io_status routines use one method: they test the word against field constants from the
' largest down, subtract each match, and paint the lamp green when the field is set and red when
' it is clear. A lamp is painted black when its input is switched off for that axis in
' INP_Enable_340 or SD_Enable_340. The MouseDown handlers pass their control's name to frmhelp_txt
' on a right click, and the TextChanged handlers copy valid numbers into the per-axis MP_ arrays
' or put the stored value back. Every event handler here does work only while
' DefInstance.IsInitializing is True, and the TextChanged handlers also do nothing while para_flag
' is 1.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Partial Friend Class fouraxisoperate34
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Decodes the status word for the axis in intChoiceAxisNo1 by repeated subtraction instead of
    ''' bit masks. Each test is correct only if every constant is larger than the sum of all
    ''' constants tested after it, as with distinct powers of two checked in descending order.
    ''' io_sts is ByVal, so the subtractions change only this copy. A word of zero leaves every
    ''' enabled lamp red, and a negative word fails every comparison the same way.
    ''' </summary>
    Private Sub process_io_status1(ByVal io_sts As Integer)


        ' When in-position display is off for this axis, the bit must still be removed. Otherwise
        ' its value would stay in io_sts and make the smaller tests below read as set.
        If INP_Enable_340(intChoiceAxisNo1) = 1 Then
            If (io_sts >= inp_sts) Then
                ' ColorTranslator.FromOle reads the value as 0x00BBGGRR, so &HFF00 gives green,
                ' &HFF gives red and 0 gives black.
                IO_Status_INP1.BackColor = ColorTranslator.FromOle(&HFF00)
                io_sts = io_sts - inp_sts
            Else
                IO_Status_INP1.BackColor = ColorTranslator.FromOle(&HFF)
            End If
        Else
            If (io_sts >= inp_sts) Then
                io_sts = io_sts - inp_sts
            End If
            ' Black marks the lamp as not in use, which keeps it distinct from the red of a signal
            ' that is clear.
            IO_Status_INP1.BackColor = ColorTranslator.FromOle(0)
        End If

        ' The erc and int fields have no lamp on this panel. They are only stripped so that their
        ' values cannot be mistaken for lower fields.
        If (io_sts >= erc_sts) Then
            io_sts = io_sts - erc_sts
        End If
      
        If (io_sts >= int_sts) Then
            io_sts = io_sts - int_sts
        End If

        'Add for Mark2_341,sgn_inp,2006.3.9, sgn_inp change to sgn_sftlim !!!! Soft Limit Positive 
        If (io_sts >= 512) Then
            ' This field is removed with no lamp, so the decode is right only if 512 is below
            ' int_sts and above the sum of rdy_sts and every later field. With such values, a word
            ' of 512 plus rdy_sts drops to rdy_sts here, and only the RDY lamp below turns green.
            io_sts = io_sts - 512
        End If
        'End Add for Mark2_341,sgn_inp,2006.3.9,  !!!!

        If (io_sts >= rdy_sts) Then
            ' From here on every field has its own lamp. On a match the value is removed, so the
            ' next, smaller field sees only the bits that remain.
            IO_Status_RDY1.BackColor = ColorTranslator.FromOle(&HFF00)
            io_sts = io_sts - rdy_sts
        Else
            IO_Status_RDY1.BackColor = ColorTranslator.FromOle(&HFF)
        End If

        If (io_sts >= svon_sts) Then
            IO_Status_SVON1.BackColor = ColorTranslator.FromOle(&HFF00)
            io_sts = io_sts - svon_sts
        Else
            IO_Status_SVON1.BackColor = ColorTranslator.FromOle(&HFF)
        End If

        ' The alarm, index and origin lamps follow the same green-on-match, red-otherwise rule and
        ' have no enable check.
        If (io_sts >= alm_switch) Then
            IO_Status_ALM1.BackColor = ColorTranslator.FromOle(&HFF00)
            io_sts = io_sts - alm_switch
        Else
            IO_Status_ALM1.BackColor = ColorTranslator.FromOle(&HFF)
        End If

        If (io_sts >= idx_switch) Then
            IO_Status_EZ1.BackColor = ColorTranslator.FromOle(&HFF00)
            io_sts = io_sts - idx_switch
        Else
            IO_Status_EZ1.BackColor = ColorTranslator.FromOle(&HFF)
        End If

        If (io_sts >= org_limit) Then
            IO_Status_ORG1.BackColor = ColorTranslator.FromOle(&HFF00)
            io_sts = io_sts - org_limit
        Else
            IO_Status_ORG1.BackColor = ColorTranslator.FromOle(&HFF)
        End If

        ' The slowdown lamps obey SD_Enable_340 for this axis. nsd_switch is tested before
        ' psd_switch, so it must be the larger of the two.
        If SD_Enable_340(intChoiceAxisNo1) = 1 Then
            If (io_sts >= nsd_switch) Then
                IO_Status_MSD1.BackColor = ColorTranslator.FromOle(&HFF00)
                io_sts = io_sts - nsd_switch
            Else
                IO_Status_MSD1.BackColor = ColorTranslator.FromOle(&HFF)
            End If

            If (io_sts >= psd_switch) Then
                IO_Status_PSD1.BackColor = ColorTranslator.FromOle(&HFF00)
                io_sts = io_sts - psd_switch
            Else
                IO_Status_PSD1.BackColor = ColorTranslator.FromOle(&HFF)
            End If

        Else
            ' With slowdown display off, both bits are still stripped before the limit tests, and
            ' both lamps go black.
            If (io_sts >= nsd_switch) Then
                io_sts = io_sts - nsd_switch
            End If
            IO_Status_MSD1.BackColor = ColorTranslator.FromOle(0)

            If (io_sts >= psd_switch) Then
                io_sts = io_sts - psd_switch
            End If
            IO_Status_PSD1.BackColor = ColorTranslator.FromOle(0)
        End If

        ' The end-limit fields are tested last, so they must be the two smallest constants in the
        ' sequence.
        If (io_sts >= neg_limit) Then
            IO_Status_MEL1.BackColor = ColorTranslator.FromOle(&HFF00)
            io_sts = io_sts - neg_limit
        Else
            IO_Status_MEL1.BackColor = ColorTranslator.FromOle(&HFF)
        End If
     
        ' Any bits smaller than pos_limit are never tested and produce no lamp.
        If (io_sts >= pos_limit) Then
            IO_Status_PEL1.BackColor = ColorTranslator.FromOle(&HFF00)
            io_sts = io_sts - pos_limit
        Else
            IO_Status_PEL1.BackColor = ColorTranslator.FromOle(&HFF)
        End If

    End Sub
    ''' <summary>
    ''' Runs the same decode as process_io_status1, but for the axis in intChoiceAxisNo2 and the
    ''' second panel's lamps. A change to the field order, or a new field, has to be made in all
    ''' four routines to keep the panels in step.
    ''' </summary>
    Private Sub process_io_status2(ByVal io_sts As Integer)

        ' The enable flag is read at intChoiceAxisNo2, so each panel can show or blank its INP
        ' lamp independently of the other panels.
        If INP_Enable_340(intChoiceAxisNo2) = 1 Then
            If (io_sts >= inp_sts) Then
                IO_Status_INP2.BackColor = ColorTranslator.FromOle(&HFF00)
                io_sts = io_sts - inp_sts
            Else
                IO_Status_INP2.BackColor = ColorTranslator.FromOle(&HFF)
            End If
        Else
            If (io_sts >= inp_sts) Then
                io_sts = io_sts - inp_sts
            End If
            IO_Status_INP2.BackColor = ColorTranslator.FromOle(0)
        End If

        ' Fields without a lamp are stripped in the same order as on panel 1, so the later
        ' comparisons line up the same way.
        If (io_sts >= erc_sts) Then
            io_sts = io_sts - erc_sts
        End If
        
        If (io_sts >= int_sts) Then
            io_sts = io_sts - int_sts
        End If

        'Add for Mark2_341,sgn_inp,2006.3.9, sgn_inp change to sgn_sftlim !!!! Soft Limit Positive 
        If (io_sts >= 512) Then
            io_sts = io_sts - 512
        End If
        'End Add for Mark2_341,sgn_inp,2006.3.9,  !!!!


        If (io_sts >= rdy_sts) Then
            IO_Status_RDY2.BackColor = ColorTranslator.FromOle(&HFF00)
            io_sts = io_sts - rdy_sts
        Else
            IO_Status_RDY2.BackColor = ColorTranslator.FromOle(&HFF)
        End If

        If (io_sts >= svon_sts) Then
            IO_Status_SVON2.BackColor = ColorTranslator.FromOle(&HFF00)
            io_sts = io_sts - svon_sts
        Else
            IO_Status_SVON2.BackColor = ColorTranslator.FromOle(&HFF)
        End If

        If (io_sts >= alm_switch) Then
            IO_Status_ALM2.BackColor = ColorTranslator.FromOle(&HFF00)
            io_sts = io_sts - alm_switch
        Else
            IO_Status_ALM2.BackColor = ColorTranslator.FromOle(&HFF)
        End If

        If (io_sts >= idx_switch) Then
            IO_Status_EZ2.BackColor = ColorTranslator.FromOle(&HFF00)
            io_sts = io_sts - idx_switch
        Else
            IO_Status_EZ2.BackColor = ColorTranslator.FromOle(&HFF)
        End If

        If (io_sts >= org_limit) Then
            IO_Status_ORG2.BackColor = ColorTranslator.FromOle(&HFF00)
            io_sts = io_sts - org_limit
        Else
            IO_Status_ORG2.BackColor = ColorTranslator.FromOle(&HFF)
        End If

        ' The slowdown lamps on panel 2 follow SD_Enable_340 at intChoiceAxisNo2, not the first
        ' axis's setting.
        If SD_Enable_340(intChoiceAxisNo2) = 1 Then

            If (io_sts >= nsd_switch) Then
                IO_Status_MSD2.BackColor = ColorTranslator.FromOle(&HFF00)
                io_sts = io_sts - nsd_switch
            Else
                IO_Status_MSD2.BackColor = ColorTranslator.FromOle(&HFF)
            End If

            If (io_sts >= psd_switch) Then
                IO_Status_PSD2.BackColor = ColorTranslator.FromOle(&HFF00)
                io_sts = io_sts - psd_switch
            Else
                IO_Status_PSD2.BackColor = ColorTranslator.FromOle(&HFF)
            End If
        Else
            ' Even with slowdown display off, the strip must happen before the MEL and PEL tests,
            ' or a set slowdown bit would turn both limit lamps green.
            If (io_sts >= nsd_switch) Then
                io_sts = io_sts - nsd_switch
            End If
            IO_Status_MSD2.BackColor = ColorTranslator.FromOle(0)

            If (io_sts >= psd_switch) Then
                io_sts = io_sts - psd_switch
            End If
            IO_Status_PSD2.BackColor = ColorTranslator.FromOle(0)
        End If

        ' The limit lamps have no enable switch and are always painted green or red.
        If (io_sts >= neg_limit) Then
            IO_Status_MEL2.BackColor = ColorTranslator.FromOle(&HFF00)
            io_sts = io_sts - neg_limit
        Else
            IO_Status_MEL2.BackColor = ColorTranslator.FromOle(&HFF)
        End If

        If (io_sts >= pos_limit) Then
            IO_Status_PEL2.BackColor = ColorTranslator.FromOle(&HFF00)
            io_sts = io_sts - pos_limit
        Else
            IO_Status_PEL2.BackColor = ColorTranslator.FromOle(&HFF)
        End If

    End Sub
    ''' <summary>
    ''' Decodes the third panel's word for the axis in intChoiceAxisNo3. Example, assuming distinct
    ''' powers of two with INP and SD display enabled: a word equal to svon_sts plus neg_limit fails
    ''' every test down to SVON, which turns green and leaves neg_limit. That remainder then fails
    ''' ALM, EZ, ORG, MSD and PSD, turns MEL green, and leaves PEL red.
    ''' </summary>
    Private Sub process_io_status3(ByVal io_sts As Integer)

        ' In-position display for this panel depends on INP_Enable_340 at intChoiceAxisNo3.
        If INP_Enable_340(intChoiceAxisNo3) = 1 Then
            If (io_sts >= inp_sts) Then
                IO_Status_INP3.BackColor = ColorTranslator.FromOle(&HFF00)
                io_sts = io_sts - inp_sts
            Else
                IO_Status_INP3.BackColor = ColorTranslator.FromOle(&HFF)
            End If
        Else
            If (io_sts >= inp_sts) Then
                io_sts = io_sts - inp_sts
            End If
            IO_Status_INP3.BackColor = ColorTranslator.FromOle(0)
        End If

        If (io_sts >= erc_sts) Then
            io_sts = io_sts - erc_sts
        End If
     
        If (io_sts >= int_sts) Then
            io_sts = io_sts - int_sts
        End If

        'Add for Mark2_341,sgn_inp,2006.3.9, sgn_inp change to sgn_sftlim !!!! Soft Limit Positive 
        If (io_sts >= 512) Then
            io_sts = io_sts - 512
        End If
        'End Add for Mark2_341,sgn_inp,2006.3.9,  !!!!

        If (io_sts >= rdy_sts) Then
            IO_Status_RDY3.BackColor = ColorTranslator.FromOle(&HFF00)
            io_sts = io_sts - rdy_sts
        Else
            IO_Status_RDY3.BackColor = ColorTranslator.FromOle(&HFF)
        End If

        If (io_sts >= svon_sts) Then
            IO_Status_SVON3.BackColor = ColorTranslator.FromOle(&HFF00)
            io_sts = io_sts - svon_sts
        Else
            IO_Status_SVON3.BackColor = ColorTranslator.FromOle(&HFF)
        End If

        If (io_sts >= alm_switch) Then
            IO_Status_ALM3.BackColor = ColorTranslator.FromOle(&HFF00)
            io_sts = io_sts - alm_switch
        Else
            IO_Status_ALM3.BackColor = ColorTranslator.FromOle(&HFF)
        End If

        If (io_sts >= idx_switch) Then
            IO_Status_EZ3.BackColor = ColorTranslator.FromOle(&HFF00)
            io_sts = io_sts - idx_switch
        Else
            IO_Status_EZ3.BackColor = ColorTranslator.FromOle(&HFF)
        End If

        If (io_sts >= org_limit) Then
            IO_Status_ORG3.BackColor = ColorTranslator.FromOle(&HFF00)
            io_sts = io_sts - org_limit
        Else
            IO_Status_ORG3.BackColor = ColorTranslator.FromOle(&HFF)
        End If

        ' The slowdown lamps here follow the third axis's entry in SD_Enable_340.
        If SD_Enable_340(intChoiceAxisNo3) = 1 Then

            If (io_sts >= nsd_switch) Then
                IO_Status_MSD3.BackColor = ColorTranslator.FromOle(&HFF00)
                io_sts = io_sts - nsd_switch
            Else
                IO_Status_MSD3.BackColor = ColorTranslator.FromOle(&HFF)
            End If

            If (io_sts >= psd_switch) Then
                IO_Status_PSD3.BackColor = ColorTranslator.FromOle(&HFF00)
                io_sts = io_sts - psd_switch
            Else
                IO_Status_PSD3.BackColor = ColorTranslator.FromOle(&HFF)
            End If

        Else
            If (io_sts >= nsd_switch) Then
                io_sts = io_sts - nsd_switch
            End If
            IO_Status_MSD3.BackColor = ColorTranslator.FromOle(0)

            If (io_sts >= psd_switch) Then
                io_sts = io_sts - psd_switch
            End If
            IO_Status_PSD3.BackColor = ColorTranslator.FromOle(0)
        End If

        If (io_sts >= neg_limit) Then
            IO_Status_MEL3.BackColor = ColorTranslator.FromOle(&HFF00)
            io_sts = io_sts - neg_limit
        Else
            IO_Status_MEL3.BackColor = ColorTranslator.FromOle(&HFF)
        End If

        If (io_sts >= pos_limit) Then
            IO_Status_PEL3.BackColor = ColorTranslator.FromOle(&HFF00)
            io_sts = io_sts - pos_limit
        Else
            IO_Status_PEL3.BackColor = ColorTranslator.FromOle(&HFF)
        End If


    End Sub
    ''' <summary>
    ''' Decodes the fourth panel's word for the axis in intChoiceAxisNo4, with the same field order
    ''' and enable rules as the other three routines.
    ''' </summary>
    Private Sub process_io_status4(ByVal io_sts As Integer)


        If INP_Enable_340(intChoiceAxisNo4) = 1 Then
            If (io_sts >= inp_sts) Then
                IO_Status_INP4.BackColor = ColorTranslator.FromOle(&HFF00)
                io_sts = io_sts - inp_sts
            Else
                IO_Status_INP4.BackColor = ColorTranslator.FromOle(&HFF)
            End If
        Else
            If (io_sts >= inp_sts) Then
                io_sts = io_sts - inp_sts
            End If
            IO_Status_INP4.BackColor = ColorTranslator.FromOle(0)
        End If

        ' Stripping erc_sts even though it has no lamp keeps its value from being read as int_sts
        ' or any smaller field.
        If (io_sts >= erc_sts) Then
            io_sts = io_sts - erc_sts
        End If
     
        If (io_sts >= int_sts) Then
            io_sts = io_sts - int_sts
        End If

        'Add for Mark2_341,sgn_inp,2006.3.9, sgn_inp change to sgn_sftlim !!!! Soft Limit Positive 
        If (io_sts >= 512) Then
            io_sts = io_sts - 512
        End If
        'End Add for Mark2_341,sgn_inp,2006.3.9,  !!!!


        If (io_sts >= rdy_sts) Then
            IO_Status_RDY4.BackColor = ColorTranslator.FromOle(&HFF00)
            io_sts = io_sts - rdy_sts
        Else
            IO_Status_RDY4.BackColor = ColorTranslator.FromOle(&HFF)
        End If

        If (io_sts >= svon_sts) Then
            IO_Status_SVON4.BackColor = ColorTranslator.FromOle(&HFF00)
            io_sts = io_sts - svon_sts
        Else
            IO_Status_SVON4.BackColor = ColorTranslator.FromOle(&HFF)
        End If

        If (io_sts >= alm_switch) Then
            IO_Status_ALM4.BackColor = ColorTranslator.FromOle(&HFF00)
            io_sts = io_sts - alm_switch
        Else
            IO_Status_ALM4.BackColor = ColorTranslator.FromOle(&HFF)
        End If

        If (io_sts >= idx_switch) Then
            IO_Status_EZ4.BackColor = ColorTranslator.FromOle(&HFF00)
            io_sts = io_sts - idx_switch
        Else
            IO_Status_EZ4.BackColor = ColorTranslator.FromOle(&HFF)
        End If

        If (io_sts >= org_limit) Then
            IO_Status_ORG4.BackColor = ColorTranslator.FromOle(&HFF00)
            io_sts = io_sts - org_limit
        Else
            IO_Status_ORG4.BackColor = ColorTranslator.FromOle(&HFF)
        End If

        ' The slowdown lamps on the fourth panel depend only on the fourth axis's entry in
        ' SD_Enable_340.
        If SD_Enable_340(intChoiceAxisNo4) = 1 Then

            If (io_sts >= nsd_switch) Then
                IO_Status_MSD4.BackColor = ColorTranslator.FromOle(&HFF00)
                io_sts = io_sts - nsd_switch
            Else
                IO_Status_MSD4.BackColor = ColorTranslator.FromOle(&HFF)
            End If

            If (io_sts >= psd_switch) Then
                IO_Status_PSD4.BackColor = ColorTranslator.FromOle(&HFF00)
                io_sts = io_sts - psd_switch
            Else
                IO_Status_PSD4.BackColor = ColorTranslator.FromOle(&HFF)
            End If
        Else
            If (io_sts >= nsd_switch) Then
                io_sts = io_sts - nsd_switch
            End If
            IO_Status_MSD4.BackColor = ColorTranslator.FromOle(0)

            If (io_sts >= psd_switch) Then
                io_sts = io_sts - psd_switch
            End If
            IO_Status_PSD4.BackColor = ColorTranslator.FromOle(0)
        End If

        If (io_sts >= neg_limit) Then
            IO_Status_MEL4.BackColor = ColorTranslator.FromOle(&HFF00)
            io_sts = io_sts - neg_limit
        Else
            IO_Status_MEL4.BackColor = ColorTranslator.FromOle(&HFF)
        End If

        ' pos_limit is the last and smallest field decoded for the panel.
        If (io_sts >= pos_limit) Then
            IO_Status_PEL4.BackColor = ColorTranslator.FromOle(&HFF00)
            io_sts = io_sts - pos_limit
        Else
            IO_Status_PEL4.BackColor = ColorTranslator.FromOle(&HFF)
        End If


    End Sub
    ''' <summary>
    ''' Right-click help for the repeat-off control. Any other mouse button falls through without
    ''' doing anything.
    ''' </summary>
    Private Sub Repeat_Mode_OFF_11_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles Repeat_Mode_OFF_11.MouseDown
        ' The handler goes on only while DefInstance.IsInitializing is True; otherwise it returns
        ' before the button is checked.
        If Not DefInstance.IsInitializing Then Exit Sub
        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then

            ' The literal is the control's own name, so renaming the control means changing this
            ' string to match.
            Call frmhelp_txt("Repeat_Mode_OFF_11")

        End If
    End Sub

    ''' <summary>
    ''' Same right-click pattern for the repeat-on control, keyed by its name.
    ''' </summary>
    Private Sub Repeat_Mode_ON_11_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles Repeat_Mode_ON_11.MouseDown
        If Not DefInstance.IsInitializing Then Exit Sub
        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then

            Call frmhelp_txt("Repeat_Mode_ON_11")

        End If
    End Sub

    ''' <summary>
    ''' The four grp_SVON_logic handlers each pass their own group name, so each group box gets its
    ''' own help key.
    ''' </summary>
    Private Sub grp_SVON_logic_A_0_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles grp_SVON_logic_A_0.MouseDown
        If Not DefInstance.IsInitializing Then Exit Sub
        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then

            Call frmhelp_txt("grp_SVON_logic_A_0")

        End If
    End Sub
    Private Sub grp_SVON_logic_A_1_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles grp_SVON_logic_A_1.MouseDown
        If Not DefInstance.IsInitializing Then Exit Sub
        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then

            Call frmhelp_txt("grp_SVON_logic_A_1")

        End If
    End Sub
    ''' <summary>
    ''' The B-logic groups follow the same guard and right-button test as the A-logic groups.
    ''' </summary>
    Private Sub grp_SVON_logic_B_0_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles grp_SVON_logic_B_0.MouseDown
        If Not DefInstance.IsInitializing Then Exit Sub
        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then

            Call frmhelp_txt("grp_SVON_logic_B_0")

        End If
    End Sub
    Private Sub grp_SVON_logic_B_1_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles grp_SVON_logic_B_1.MouseDown
        If Not DefInstance.IsInitializing Then Exit Sub
        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then

            Call frmhelp_txt("grp_SVON_logic_B_1")

        End If
    End Sub
    ''' <summary>
    ''' Right-click on the first stop button sends the key "cmd_STOP_1" and nothing else. The
    ''' button's normal click action is not touched here.
    ''' </summary>
    Private Sub cmd_STOP_1_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles cmd_STOP_1.MouseDown
        If Not DefInstance.IsInitializing Then Exit Sub
        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then

            Call frmhelp_txt("cmd_STOP_1")

        End If
    End Sub
    Private Sub cmd_STOP_2_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles cmd_STOP_2.MouseDown
        If Not DefInstance.IsInitializing Then Exit Sub
        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then

            Call frmhelp_txt("cmd_STOP_2")

        End If
    End Sub
    ''' <summary>
    ''' Button1 and Button2 use their designer names as help keys.
    ''' </summary>
    Private Sub Button1_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles Button1.MouseDown
        If Not DefInstance.IsInitializing Then Exit Sub
        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then

            Call frmhelp_txt("Button1")

        End If
    End Sub
    Private Sub Button2_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles Button2.MouseDown
        If Not DefInstance.IsInitializing Then Exit Sub
        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then

            Call frmhelp_txt("Button2")

        End If
    End Sub
    ''' <summary>
    ''' The command-position displays for axes 1 and 2 each have their own help key.
    ''' </summary>
    Private Sub Command_Position_1_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles Command_Position_1.MouseDown
        If Not DefInstance.IsInitializing Then Exit Sub
        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then

            Call frmhelp_txt("Command_Position_1")
        End If
    End Sub
    Private Sub Command_Position_2_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles Command_Position_2.MouseDown
        If Not DefInstance.IsInitializing Then Exit Sub
        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then

            Call frmhelp_txt("Command_Position_2")

        End If
    End Sub
    ''' <summary>
    ''' The velocity displays for axes 1 and 2 use the same right-click help pattern.
    ''' </summary>
    Private Sub Show_Vel_1_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles Show_Vel_1.MouseDown
        If Not DefInstance.IsInitializing Then Exit Sub
        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then

            Call frmhelp_txt("Show_Vel_1")

        End If
    End Sub
    Private Sub Show_Vel_2_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles Show_Vel_2.MouseDown
        If Not DefInstance.IsInitializing Then Exit Sub
        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then

            Call frmhelp_txt("Show_Vel_2")

        End If
    End Sub
    ''' <summary>
    ''' Keeps MP_S_Acceleration for the first axis in step with its text box. Numeric text is
    ''' stored, and anything else is replaced by the stored value.
    ''' </summary>
    Private Sub S_Acceleration_1_TextChanged_1(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles S_Acceleration_1.TextChanged
        If Not DefInstance.IsInitializing Then Exit Sub
        ' Any runtime error below, such as a numeric string that cannot be converted into the
        ' array's element type, jumps to L.
        On Error GoTo L
        ' While para_flag is 1, text written into the box by code is neither stored nor reverted.
        If para_flag = 1 Then
            Exit Sub
        End If
        ' IsNumeric returns False for empty text, so clearing the box immediately refills it with
        ' the stored value.
        If VB.IsNumeric(S_Acceleration_1.Text) Then
            ' Option Strict Off lets the string be converted implicitly on assignment. If the
            ' conversion fails, the array element keeps its old value.
            MP_S_Acceleration(intChoiceAxisNo1) = S_Acceleration_1.Text
        Else
            ' Writing Text raises TextChanged again. That nested call sees the stored number and
            ' stores it back unchanged.
            S_Acceleration_1.Text = MP_S_Acceleration(intChoiceAxisNo1)
        End If
        Exit Sub
L:
        ' Reached only through On Error. The handler then ends without reverting the box.
        MsgBox("Float Number required ")
    End Sub
    ''' <summary>
    ''' Same store-or-revert rule for MP_S_Deceleration of the first axis.
    ''' </summary>
    Private Sub S_Deceleration_1_TextChanged_1(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles S_Deceleration_1.TextChanged
        If Not DefInstance.IsInitializing Then Exit Sub
        On Error GoTo L
        If para_flag = 1 Then
            Exit Sub
        End If
        If VB.IsNumeric(S_Deceleration_1.Text) Then
            MP_S_Deceleration(intChoiceAxisNo1) = S_Deceleration_1.Text
        Else
            S_Deceleration_1.Text = MP_S_Deceleration(intChoiceAxisNo1)
        End If
        Exit Sub
L:
        MsgBox("Float Number required ")
    End Sub
    ''' <summary>
    ''' Applies the store-or-revert rule to the second axis's S-curve acceleration, indexed by
    ''' intChoiceAxisNo2.
    ''' </summary>
    Private Sub S_Acceleration_2_TextChanged_1(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles S_Acceleration_2.TextChanged
        If Not DefInstance.IsInitializing Then Exit Sub
        On Error GoTo L
        If para_flag = 1 Then
            Exit Sub
        End If
        If VB.IsNumeric(S_Acceleration_2.Text) Then
            MP_S_Acceleration(intChoiceAxisNo2) = S_Acceleration_2.Text
        Else
            S_Acceleration_2.Text = MP_S_Acceleration(intChoiceAxisNo2)
        End If
        Exit Sub
L:
        MsgBox("Float Number required ")
    End Sub
    ''' <summary>
    ''' Applies the same rule to the second axis's S-curve deceleration.
    ''' </summary>
    Private Sub S_Deceleration_2_TextChanged_1(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles S_Deceleration_2.TextChanged
        If Not DefInstance.IsInitializing Then Exit Sub
        On Error GoTo L
        If para_flag = 1 Then
            Exit Sub
        End If
        If VB.IsNumeric(S_Deceleration_2.Text) Then
            MP_S_Deceleration(intChoiceAxisNo2) = S_Deceleration_2.Text
        Else
            S_Deceleration_2.Text = MP_S_Deceleration(intChoiceAxisNo2)
        End If
        Exit Sub
L:
        MsgBox("Float Number required ")
    End Sub
    ''' <summary>
    ''' Stores the third axis's start velocity into MP_Start_vel at intChoiceAxisNo3, or restores
    ''' the box from it when the text is not numeric.
    ''' </summary>
    Private Sub Start_Velocity_3_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Start_Velocity_3.TextChanged
        If Not DefInstance.IsInitializing Then Exit Sub
        On Error GoTo L

        If para_flag = 1 Then
            Exit Sub
        End If

        If VB.IsNumeric(Start_Velocity_3.Text) Then
            MP_Start_vel(intChoiceAxisNo3) = Start_Velocity_3.Text
        Else
            Start_Velocity_3.Text = MP_Start_vel(intChoiceAxisNo3)
        End If
        Exit Sub
L:
        MsgBox("Float Number required ")
    End Sub
    ''' <summary>
    ''' Same as the third-axis handler, but for MP_Start_vel at intChoiceAxisNo4.
    ''' </summary>
    Private Sub Start_Velocity_4_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Start_Velocity_4.TextChanged
        If Not DefInstance.IsInitializing Then Exit Sub
        On Error GoTo L

        If para_flag = 1 Then
            Exit Sub
        End If

        If VB.IsNumeric(Start_Velocity_4.Text) Then
            MP_Start_vel(intChoiceAxisNo4) = Start_Velocity_4.Text
        Else
            Start_Velocity_4.Text = MP_Start_vel(intChoiceAxisNo4)
        End If
        Exit Sub
L:
        MsgBox("Float Number required ")
    End Sub
    ''' <summary>
    ''' Stores the third axis's maximum velocity, then rescales the chart to whichever of the four
    ''' maximum-velocity boxes holds the largest value.
    ''' </summary>
    Private Sub Maximum_Velocity_3_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Maximum_Velocity_3.TextChanged
        If Not DefInstance.IsInitializing Then Exit Sub
        On Error GoTo L
        If para_flag = 1 Then
            Exit Sub
        End If

        ' Unlike the other handlers, execution goes on to the chart update after either branch. A
        ' revert therefore runs the chart code in the nested call and again here.
        If VB.IsNumeric(Maximum_Velocity_3.Text) Then
            MP_Max_vel(intChoiceAxisNo3) = Maximum_Velocity_3.Text
        Else
            Maximum_Velocity_3.Text = MP_Max_vel(intChoiceAxisNo3)
        End If


        'Change the vel of chart Auto ,May,11,2006
        If (CDbl(Maximum_Velocity_1.Text) >= CDbl(Maximum_Velocity_2.Text) And CDbl(Maximum_Velocity_1.Text) >= CDbl(Maximum_Velocity_3.Text) And CDbl(Maximum_Velocity_1.Text) >= CDbl(Maximum_Velocity_4.Text)) Then
            ' Taken when the first box is at least as large as each of the other three. Ties go to
            ' the lower-numbered axis because the branches are tried in order. Example: boxes 100,
            ' 250, 250 and 50 fail this test and pass the next, so axis 2's MP_Max_vel is used.
            Call DChartMaxMin(MP_Max_vel(intChoiceAxisNo1))
        ElseIf (CDbl(Maximum_Velocity_2.Text) >= CDbl(Maximum_Velocity_1.Text) And CDbl(Maximum_Velocity_2.Text) >= CDbl(Maximum_Velocity_3.Text) And CDbl(Maximum_Velocity_2.Text) >= CDbl(Maximum_Velocity_4.Text)) Then
            ' The chart receives the stored MP_Max_vel value for the winning axis, not the text
            ' that was compared.
            Call DChartMaxMin(MP_Max_vel(intChoiceAxisNo2))
        ElseIf (CDbl(Maximum_Velocity_3.Text) >= CDbl(Maximum_Velocity_1.Text) And CDbl(Maximum_Velocity_3.Text) >= CDbl(Maximum_Velocity_2.Text) And CDbl(Maximum_Velocity_3.Text) >= CDbl(Maximum_Velocity_4.Text)) Then
            Call DChartMaxMin(MP_Max_vel(intChoiceAxisNo3))
        Else
            ' Reached when none of the first three boxes is the largest. And evaluates every
            ' operand, so CDbl runs on all four boxes, and any non-numeric one raises an error
            ' that lands in L.
            Call DChartMaxMin(MP_Max_vel(intChoiceAxisNo4))
        End If
        'End change the vel of chart Auto ,May,11,2006


        Exit Sub
L:
        ' Also shown when the chart comparison fails because another axis's maximum-velocity box
        ' holds text CDbl cannot convert.
        MsgBox("Float Number required ")
    End Sub

End Class
