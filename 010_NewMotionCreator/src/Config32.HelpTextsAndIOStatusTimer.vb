' Backs a per-axis card configuration form in three ways: it builds short code-style help texts
' for the form's options, polls the selected axis's I/O status word and paints it onto indicator
' controls, and sends the stored settings to the card. All three work on shared per-axis arrays
' whose names end in _320, indexed by intChoiceAxisNo. The axis chosen on the form therefore
' decides which entries are described, painted and written. Timer1_Tick polls only while
' DefInstance.IsInitializing is True, and the Closed handler clears that flag. Help text passes
' through the shared txtfrmhelp field into frmhelpa.TextBox1.
Option Strict Off
Option Explicit On
Partial Friend Class Config32
	Inherits System.Windows.Forms.Form

    Private Sub frmhelp_txt(ByVal sendbox As String)
        '================================================================================
        ' frmhelpの形式でText編集  	==> frmhelp.TextBox1.txt
        '================================================================================

        Select Case sendbox
        
            Case "POM_CWCCW_Mode"
                txtfrmhelp = "PLS_outmode_320(intChoiceAxisNo) = 1"

            Case "POMA_B_Phase_Mode"
                txtfrmhelp = "PLS_outmode_320(intChoiceAxisNo) = 0"
        
            Case "PIA_Enable"
                txtfrmhelp = "CNT_src_320(intChoiceAxisNo) = 1"
        
            Case "PIA_Disable"
                txtfrmhelp = "CNT_src_320(intChoiceAxisNo) = 0"
        
            Case "Scaling_Factor"
                txtfrmhelp = "SCALING_factor_ratio_320(intChoiceAxisNo) = SF"

            Case "PIM_4x_Phase_Mode"
                txtfrmhelp = "PLS_iptmode_320(intChoiceAxisNo) = 2"
            Case "PIM_2X_Phase_Mode"
                txtfrmhelp = "PLS_iptmode_320(intChoiceAxisNo) = 1"
            Case "PIM_1X_Phase_Mode"
                txtfrmhelp = "PLS_iptmode_320(intChoiceAxisNo) = 0"
            Case "PIM_CWCCW_Mode"
                txtfrmhelp = "PLS_iptmode_320(intChoiceAxisNo) = 3"
            
            Case "ORG_Active_Low"
                txtfrmhelp = "ORG_logic_320(intChoiceAxisNo) = 0"
            Case "ORG_Active_High"
                txtfrmhelp = "ORG_logic_320(intChoiceAxisNo) = 1"

            Case "ORG_Latch"
                txtfrmhelp = "ORG_Latch_320(intChoiceAxisNo) = 1"
            Case "ORG_Donot_Latch"
                txtfrmhelp = "ORG_Latch_320(intChoiceAxisNo) = 0"

            Case "IS_Active_Low"
                txtfrmhelp = "EZ_logic_320(intChoiceAxisNo) = 0"
            Case "IS_Active_High"
                txtfrmhelp = "EZ_logic_320(intChoiceAxisNo) = 1"

            Case "SD_Disable"
                txtfrmhelp = "SD_Enable_320(intChoiceAxisNo) = 0"
            Case "SD_Enable"
                txtfrmhelp = "SD_Enable_320(intChoiceAxisNo) = 1"
            Case "SD_Active_Low"
                txtfrmhelp = "SD_logic_320(intChoiceAxisNo) = 0"
            Case "SD_Active_High"
                txtfrmhelp = "SD_logic_320(intChoiceAxisNo) = 1"

            Case "ALM_Active_Low"
                txtfrmhelp = "ALM_logic_320(intChoiceAxisNo) = 0"
            Case "ALM_Active_High"
                txtfrmhelp = "ALM_logic_320(intChoiceAxisNo) = 1"
            Case "ALM_Decel_Then_Stop"
                txtfrmhelp = "ALM_mode_320(intChoiceAxisNo) = 1"
            Case "ALM_Immed_Stop"
                txtfrmhelp = "ALM_mode_320(intChoiceAxisNo) = 0"

            Case "INP_Disable"
                txtfrmhelp = "INP_Enable_320(intChoiceAxisNo) = 0"
            Case "INP_Enable"
                txtfrmhelp = "INP_Enable_320(intChoiceAxisNo) = 1"
            Case "INP_Active_Low"
                txtfrmhelp = "INP_logic_320(intChoiceAxisNo) = 0"
            Case "INP_Active_High"
                txtfrmhelp = "INP_logic_320(intChoiceAxisNo) = 1"


            Case "MPIM_4X_AB_Phase_Mode"
                txtfrmhelp = "MANU_iptmode_320(intChoiceAxisNo) = 2"
            Case "MPIM_2X_AB_Phase_Mode"
                txtfrmhelp = "MANU_iptmode_320(intChoiceAxisNo) = 1"
            Case "MPIM_1X_AB_Phase_Mode"
                txtfrmhelp = "MANU_iptmode_320(intChoiceAxisNo) = 0"
            Case "MPIM_CWCCW_Mode"
                txtfrmhelp = "MANU_iptmode_320(intChoiceAxisNo) = 3"

            ' Each INT_Factor snippet is a three-line If block that adds its own increment (3, 4,
            ' 32, 64 or 8388608) to INT_factor_320. Read together, the snippets describe a sum:
            ' starting from 0 with IEL and HMF checked, the value would be 0 + 3 + 32 = 35.
            ' Trailing spaces pad the lines of a snippet toward one width.
            Case "INT_Factor_IEL"
                txtfrmhelp = ""
                txtfrmhelp = txtfrmhelp & "If (INT_Factor_IEL.CheckState = 1) Then                                  " & vbCrLf
                txtfrmhelp = txtfrmhelp & "    INT_factor_320(intChoiceAxisNo) = INT_factor_320(intChoiceAxisNo) + 3" & vbCrLf
                txtfrmhelp = txtfrmhelp & "End If                                                                   " & vbCrLf

            Case "INT_Factor_ALM"
                txtfrmhelp = ""
                txtfrmhelp = txtfrmhelp & "If (INT_Factor_ALM.CheckState = 1) Then                                  " & vbCrLf
                txtfrmhelp = txtfrmhelp & "    INT_factor_320(intChoiceAxisNo) = INT_factor_320(intChoiceAxisNo) + 4" & vbCrLf
                txtfrmhelp = txtfrmhelp & "End If                                                                   " & vbCrLf

            Case "INT_Factor_HMF"
                txtfrmhelp = ""
                txtfrmhelp = txtfrmhelp & "If (INT_Factor_HMF.CheckState = 1) Then                                   " & vbCrLf
                txtfrmhelp = txtfrmhelp & "    INT_factor_320(intChoiceAxisNo) = INT_factor_320(intChoiceAxisNo) + 32" & vbCrLf
                txtfrmhelp = txtfrmhelp & "End If                                                                    " & vbCrLf

            Case "INT_Factor_OMF"
                txtfrmhelp = ""
                txtfrmhelp = txtfrmhelp & "If (INT_Factor_OMF.CheckState = 1) Then                                   " & vbCrLf
                txtfrmhelp = txtfrmhelp & "    INT_factor_320(intChoiceAxisNo) = INT_factor_320(intChoiceAxisNo) + 64" & vbCrLf
                txtfrmhelp = txtfrmhelp & "End If                                                                    " & vbCrLf

            Case "INT_Factor_RDY"
                txtfrmhelp = ""
                txtfrmhelp = txtfrmhelp & "If (INT_Factor_RDY.CheckState = 1) Then                                        " & vbCrLf
                txtfrmhelp = txtfrmhelp & "    INT_factor_320(intChoiceAxisNo) = INT_factor_320(intChoiceAxisNo) + 8388608" & vbCrLf
                txtfrmhelp = txtfrmhelp & "End If                                                                         " & vbCrLf

            ' The three home modes map to the values 0, 1 and 2 of HOME_mode_320 for the selected
            ' axis.
            Case "HM_ORG"
                txtfrmhelp = "HOME_mode_320(intChoiceAxisNo) = 0"
            Case "HM_ORG_IHS"
                txtfrmhelp = "HOME_mode_320(intChoiceAxisNo) = 1"
            Case "HM_ORG_ILS"
                txtfrmhelp = "HOME_mode_320(intChoiceAxisNo) = 2"

            ' These texts only describe a plain increment; no upper bound or wrap-around appears
            ' in them.
            Case "Next_Card"
                txtfrmhelp = "intChoiceCardNo = intChoiceCardNo + 1"
            Case "Next_Axis"
                txtfrmhelp = "intChoiceAxisNo = intChoiceAxisNo + 1"


            ' Lists the value of every per-axis array as one block. Most entries are 0, but
            ' PLS_iptmode and MANU_iptmode are 2 and SCALING_factor_ratio is 1. This only builds
            ' text; nothing is assigned to the arrays here.
            Case "Load_Default"
                txtfrmhelp = ""
                txtfrmhelp = txtfrmhelp & "PLS_outmode_320(intChoiceAxisNo) = 0         " & vbCrLf
                txtfrmhelp = txtfrmhelp & "PLS_iptmode_320(intChoiceAxisNo) = 2         " & vbCrLf
                txtfrmhelp = txtfrmhelp & "CNT_src_320(intChoiceAxisNo) = 0             " & vbCrLf
                txtfrmhelp = txtfrmhelp & "HOME_mode_320(intChoiceAxisNo) = 0           " & vbCrLf
                txtfrmhelp = txtfrmhelp & "ORG_logic_320(intChoiceAxisNo) = 0           " & vbCrLf
                txtfrmhelp = txtfrmhelp & "ORG_Latch_320(intChoiceAxisNo) = 0           " & vbCrLf
                txtfrmhelp = txtfrmhelp & "EZ_logic_320(intChoiceAxisNo) = 0            " & vbCrLf
                txtfrmhelp = txtfrmhelp & "SD_logic_320(intChoiceAxisNo) = 0            " & vbCrLf
                txtfrmhelp = txtfrmhelp & "SD_Enable_320(intChoiceAxisNo) = 0           " & vbCrLf
                txtfrmhelp = txtfrmhelp & "INP_logic_320(intChoiceAxisNo) = 0           " & vbCrLf
                txtfrmhelp = txtfrmhelp & "INP_Enable_320(intChoiceAxisNo) = 0          " & vbCrLf
                txtfrmhelp = txtfrmhelp & "ALM_logic_320(intChoiceAxisNo) = 0           " & vbCrLf
                txtfrmhelp = txtfrmhelp & "ALM_mode_320(intChoiceAxisNo) = 0            " & vbCrLf
                txtfrmhelp = txtfrmhelp & "MANU_iptmode_320(intChoiceAxisNo) = 2        " & vbCrLf
                txtfrmhelp = txtfrmhelp & "OP_mode_320(intChoiceAxisNo) = 0             " & vbCrLf
                txtfrmhelp = txtfrmhelp & "INT_factor_320(intChoiceAxisNo) = 0          " & vbCrLf
                txtfrmhelp = txtfrmhelp & "SCALING_factor_ratio_320(intChoiceAxisNo) = 1" & vbCrLf

        End Select
        ' Runs for every key, matched or not, and replaces the whole TextBox1 content rather than
        ' appending to it.
        frmhelpa.TextBox1.Text = txtfrmhelp
    End Sub


    ''' <summary>
    ''' Clearing DefInstance.IsInitializing makes later Timer1 ticks skip the status read, so
    ''' polling stops once the form is closed.
    ''' </summary>
    Private Sub Config32_Closed(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Closed
        bolConfig32a = False
        DefInstance.IsInitializing = False
    End Sub

    ''' <summary>
    ''' Decodes the status word from bit 11 down to bit 0. Each step compares the remaining value
    ''' with a named threshold, paints the matching indicator, and subtracts that bit's power of two
    ''' when the test passes, so the next, lower check sees only lower bits. The high-to-low order
    ''' matters because every test is &gt;=: testing a low bit first would be fooled by any higher
    ''' bit still set. io_sts is ByVal, so the subtractions change only the local copy.
    ''' </summary>
    Private Sub process_io_status(ByVal io_sts As Integer)
        ' When INP_Enable_320 is 1, the INP indicator shows the bit state: green when set and red
        ' when clear, since FromOle reads &HFF00 and &HFF as BGR. When it is 0, bit 11 is still
        ' removed so the lower tests stay correct, but the indicator is painted black (&H0).
        If INP_Enable_320(intChoiceAxisNo) = 1 Then
            If io_sts >= inp_sts Then
                IO_Status_INP.BackColor = System.Drawing.ColorTranslator.FromOle(&HFF00)
                ' 2 ^ 11 is a Double; Option Strict Off lets the result narrow back to Integer
                ' without an explicit conversion.
                io_sts = io_sts - 2 ^ 11
            Else
                IO_Status_INP.BackColor = System.Drawing.ColorTranslator.FromOle(&HFF&)
            End If
        Else
            If io_sts >= inp_sts Then io_sts = io_sts - 2 ^ 11
            IO_Status_INP.BackColor = System.Drawing.ColorTranslator.FromOle(&H0)
        End If
        ' Bits 10 and 9 have no indicator and are only stripped. For example, 1536 (bits 10 and 9)
        ' becomes 512 here and 0 at the next line.
        If io_sts >= (2 ^ 10) Then
            io_sts = io_sts - 2 ^ 10
        End If
        If io_sts >= (2 ^ 9) Then io_sts = io_sts - 2 ^ 9
        If io_sts >= (2 ^ 9) Then io_sts = io_sts - 2 ^ 9
        ' From bit 8 down to bit 4, each indicator is always shown green or red, whatever the
        ' enable settings.
        If io_sts >= rdy_sts Then
            IO_Status_RDY.BackColor = System.Drawing.ColorTranslator.FromOle(&HFF00)
            io_sts = io_sts - 2 ^ 8
        Else
            IO_Status_RDY.BackColor = System.Drawing.ColorTranslator.FromOle(&HFF&)
        End If
        If io_sts >= svon_sts Then
            IO_Status_SVON.BackColor = System.Drawing.ColorTranslator.FromOle(&HFF00)
            io_sts = io_sts - 2 ^ 7
        Else
            IO_Status_SVON.BackColor = System.Drawing.ColorTranslator.FromOle(&HFF&)
        End If
        If io_sts >= alm_switch Then
            IO_Status_ALM.BackColor = System.Drawing.ColorTranslator.FromOle(&HFF00)
            io_sts = io_sts - 2 ^ 6
        Else
            IO_Status_ALM.BackColor = System.Drawing.ColorTranslator.FromOle(&HFF&)
        End If
        If io_sts >= idx_switch Then
            IO_Status_EZ.BackColor = System.Drawing.ColorTranslator.FromOle(&HFF00)
            io_sts = io_sts - 2 ^ 5
        Else
            IO_Status_EZ.BackColor = System.Drawing.ColorTranslator.FromOle(&HFF&)
        End If
        If io_sts >= org_limit Then
            IO_Status_ORG.BackColor = System.Drawing.ColorTranslator.FromOle(&HFF00)
            io_sts = io_sts - 2 ^ 4
        Else
            IO_Status_ORG.BackColor = System.Drawing.ColorTranslator.FromOle(&HFF&)
        End If
        ' SD_Enable_320 gates the MSD (bit 3) and PSD (bit 2) indicators the same way
        ' INP_Enable_320 gates INP. Either way the bits are subtracted, so MEL and PEL below are
        ' tested against bits 1 and 0 alone.
        If SD_Enable_320(intChoiceAxisNo) = 1 Then
            If io_sts >= nsd_switch Then
                IO_Status_MSD.BackColor = System.Drawing.ColorTranslator.FromOle(&HFF00)
                io_sts = io_sts - 2 ^ 3
            Else
                IO_Status_MSD.BackColor = System.Drawing.ColorTranslator.FromOle(&HFF&)
            End If
            If io_sts >= psd_switch Then
                IO_Status_PSD.BackColor = System.Drawing.ColorTranslator.FromOle(&HFF00)
                io_sts = io_sts - 2 ^ 2
            Else
                IO_Status_PSD.BackColor = System.Drawing.ColorTranslator.FromOle(&HFF&)
            End If
        Else
            If io_sts >= nsd_switch Then
                io_sts = io_sts - 2 ^ 3
            End If
            IO_Status_MSD.BackColor = System.Drawing.ColorTranslator.FromOle(&H0)
            If io_sts >= psd_switch Then
                io_sts = io_sts - 2 ^ 2
            End If
            IO_Status_PSD.BackColor = System.Drawing.ColorTranslator.FromOle(&H0)
        End If
        ' MEL and PEL use the last two bits. The value left after the PEL step is not read again.
        If io_sts >= neg_limit Then
            IO_Status_MEL.BackColor = System.Drawing.ColorTranslator.FromOle(&HFF00)
            io_sts = io_sts - 2 ^ 1
        Else
            IO_Status_MEL.BackColor = System.Drawing.ColorTranslator.FromOle(&HFF&)
        End If
        If io_sts >= pos_limit Then
            IO_Status_PEL.BackColor = System.Drawing.ColorTranslator.FromOle(&HFF00)
            io_sts = io_sts - (2 ^ 0)
        Else
            IO_Status_PEL.BackColor = System.Drawing.ColorTranslator.FromOle(&HFF&)
        End If

    End Sub

    ''' <summary>
    ''' Polls the status each time Timer1 fires. The work happens only when both the card-type check
    ''' and the IsInitializing flag pass; otherwise the tick does nothing and the indicators keep
    ''' their last colors.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick

        ' Only this card type has a status read here; for any other ChoiceCardType value the timer
        ' leaves the indicators unchanged.
        If ChoiceCardType = "PCI-8132" Then
            If DefInstance.IsInitializing Then
                ' io_sts is reset to 0 before each read, so no value carries over from an earlier
                ' tick.
                Dim io_sts As Integer = 0
                ' Only the axis number is passed to the driver; intChoiceCardNo is not part of
                ' this call.
                Pci_8132.B_8132_get_io_status(intChoiceAxisNo, io_sts)
                process_io_status(io_sts)
            End If
        End If

    End Sub

    ''' <summary>
    ''' Sends every stored setting of the selected axis to the card, one driver call per group of
    ''' related arrays, reading the same array entries that the help texts describe. Return values
    ''' from the Pci_8132 calls are not checked, so a rejected setting goes unnoticed here.
    ''' </summary>
    Private Sub ConfigurateData()


        Pci_8132.B_8132_set_cnt_src(intChoiceAxisNo, CNT_src_320(intChoiceAxisNo))
        Pci_8132.B_8132_set_pls_iptmode(intChoiceAxisNo, PLS_iptmode_320(intChoiceAxisNo))
        Pci_8132.B_8132_set_move_ratio(intChoiceAxisNo, SCALING_factor_ratio_320(intChoiceAxisNo))
        ' Four arrays go to the card in one call: the home mode together with the ORG logic, ORG
        ' latch and EZ logic values.
        Pci_8132.B_8132_set_home_config(intChoiceAxisNo, HOME_mode_320(intChoiceAxisNo), ORG_logic_320(intChoiceAxisNo), ORG_Latch_320(intChoiceAxisNo), EZ_logic_320(intChoiceAxisNo))


        ' A fixed 0 sits between the SD logic value and the SD enable value; only the first and
        ' last arguments come from the arrays.
        Pci_8132.B_8132_set_sd_logic(intChoiceAxisNo, SD_logic_320(intChoiceAxisNo), 0, SD_Enable_320(intChoiceAxisNo))
        Pci_8132.B_8132_set_pls_outmode(intChoiceAxisNo, PLS_outmode_320(intChoiceAxisNo))


        Pci_8132.B_8132_set_inp_logic(intChoiceAxisNo, INP_logic_320(intChoiceAxisNo), INP_Enable_320(intChoiceAxisNo))
        Pci_8132.B_8132_set_alm_logic(intChoiceAxisNo, ALM_logic_320(intChoiceAxisNo), ALM_mode_320(intChoiceAxisNo))
        ' The last argument is a fixed 1; only the input mode comes from MANU_iptmode_320.
        Pci_8132.B_8132_set_manu_iptmode(intChoiceAxisNo, MANU_iptmode_320(intChoiceAxisNo), 1)
        ' INT_factor_320 is sent as one combined value, the kind of sum the INT_Factor help
        ' snippets describe.
        Pci_8132.B_8132_set_int_factor(intChoiceAxisNo, INT_factor_320(intChoiceAxisNo))

    End Sub


End Class
