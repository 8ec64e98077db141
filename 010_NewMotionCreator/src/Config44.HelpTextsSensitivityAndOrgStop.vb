Option Strict Off
Option Explicit On
Partial Friend Class Config44
	Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Fills the help window with a text copy of the code that applies a setting. The text is plain
    ''' string data and is never run, so a change to a handler does not change what is shown here.
    ''' Both must be edited together.
    ''' </summary>
    Private Sub frmhelp_txt(ByVal sendbox As String)

        ' sendbox must match a Case label exactly. Under the default binary comparison, letter
        ' case counts. An unmatched name assigns nothing, so txtfrmhelp keeps its earlier text and
        ' the window shows that again.
        Select Case sendbox
            ' Each multi-line case rebuilds the text from empty and ends every line with vbCrLf,
            ' the last one included. The window therefore shows one snippet line per appended
            ' string.
            Case "grp_LIMIT_Logic_0"
                ' Clearing first stops text from an earlier call being added to.
                txtfrmhelp = ""

                ' The help for the logic, sensitivity, origin-stop, pulse and SD options has two
                ' steps. It stores the chosen 0 or 1 in the per-axis array, then passes that same
                ' array entry to the card.
                txtfrmhelp = txtfrmhelp & "LIMIT_Logic(intChoiceAxisNo) = 0" & vbCrLf
                ' The space-padded line shows as an empty gap between the store and the card call.
                ' Its spaces cannot be seen in the text box.
                txtfrmhelp = txtfrmhelp & "                                                         " & vbCrLf
                ' The snippet passes the array entry rather than a literal, so the text reads the
                ' same for any axis and leaves the axis number to intChoiceAxisNo.
                txtfrmhelp = txtfrmhelp & "B_8144_set_limit_logic(intChoiceAxisNo, LIMIT_Logic(intChoiceAxisNo))" & vbCrLf
            ' This is the counterpart of the case above, showing the stored value 1.
            Case "grp_LIMIT_Logic_1"
                txtfrmhelp = ""

                ' The only difference from the 0 case is this digit. The blank line and the card
                ' call that follow are the same.
                txtfrmhelp = txtfrmhelp & "LIMIT_Logic(intChoiceAxisNo) = 1" & vbCrLf
                txtfrmhelp = txtfrmhelp & "                                                         " & vbCrLf
                txtfrmhelp = txtfrmhelp & "B_8144_set_limit_logic(intChoiceAxisNo, LIMIT_Logic(intChoiceAxisNo))" & vbCrLf
            ' This is the first of the three motion interrupt bits, which are kept per axis in
            ' int_factor and sent with B_8144_set_motion_interrupt_factor.
            Case "grp_chk_int_factor_0"
                txtfrmhelp = ""

                ' temp is the mask for a single bit, and 2 ^ 0 is 1. In Visual Basic, ^ yields a
                ' Double, so the snippet depends on implicit conversion when the mask meets And
                ' and Or.
                txtfrmhelp = txtfrmhelp & "temp = 2 ^ 0                                                                                              " & vbCrLf
                ' The padded blank line separates the mask step from the If block, just as it does
                ' in the other bit cases.
                txtfrmhelp = txtfrmhelp & "                                                                                                          " & vbCrLf
                ' In Windows Forms, CheckState 0 is Unchecked and 1 is Checked. Indeterminate,
                ' which is 2, takes neither branch, so the mask is left unchanged but is still
                ' sent by the final line.
                txtfrmhelp = txtfrmhelp & "If grp_chk_int_factor_0.CheckState = 0 Then                                                               " & vbCrLf
                ' The help text shows the clear-bit form value - (value And temp). And isolates
                ' the one bit, so subtracting it clears only that bit, and subtracts 0 if the bit
                ' was already clear. For example, 13 And 4 is 4, and 13 - 4 gives 9.
                txtfrmhelp = txtfrmhelp & "int_factor(intChoiceAxisNo) = int_factor(intChoiceAxisNo) - CInt(int_factor(intChoiceAxisNo) And temp)    " & vbCrLf
                ' The set branch comes second. A checked box always leaves the bit at 1, whatever
                ' it was before.
                txtfrmhelp = txtfrmhelp & "ElseIf grp_chk_int_factor_0.CheckState = 1 Then                                                           " & vbCrLf
                ' Or sets the bit and keeps the others. With 9 and temp 4 the result is 13 again,
                ' and repeating it changes nothing.
                txtfrmhelp = txtfrmhelp & "    int_factor(intChoiceAxisNo) = int_factor(intChoiceAxisNo) Or temp                                     " & vbCrLf
                ' After End If the mask holds the box's state in its bit, and all other bits are
                ' as they were.
                txtfrmhelp = txtfrmhelp & "End If                                                                                                    " & vbCrLf
                ' The blank line sets the card call apart from the bit update that must come
                ' before it.
                txtfrmhelp = txtfrmhelp & "                                                                                                          " & vbCrLf
                ' The whole mask for the axis is sent, not just the changed bit, so int_factor
                ' must hold the current state of every bit before this call.
                txtfrmhelp = txtfrmhelp & "B_8144_set_motion_interrupt_factor(intChoiceAxisNo, int_factor(intChoiceAxisNo))                          " & vbCrLf
            ' This is the motion interrupt help for bit 1, built line for line like the bit-0
            ' case.
            Case "grp_chk_int_factor_1"
                txtfrmhelp = ""

                ' 2 ^ 1 is 2, binary 10, the second bit of the mask.
                txtfrmhelp = txtfrmhelp & "temp = 2 ^ 1                                                                                              " & vbCrLf
                txtfrmhelp = txtfrmhelp & "                                                                                                          " & vbCrLf
                txtfrmhelp = txtfrmhelp & "If grp_chk_int_factor_0.CheckState = 0 Then                                                               " & vbCrLf
                ' The mask here is 2. For example, 7 And 2 is 2, so 7 - 2 gives 5 and only bit 1
                ' is cleared.
                txtfrmhelp = txtfrmhelp & "int_factor(intChoiceAxisNo) = int_factor(intChoiceAxisNo) - CInt(int_factor(intChoiceAxisNo) And temp)    " & vbCrLf
                txtfrmhelp = txtfrmhelp & "ElseIf grp_chk_int_factor_0.CheckState = 1 Then                                                           " & vbCrLf
                ' Setting bit 1 on 5 gives 5 Or 2 = 7, which restores the value from the clear
                ' example.
                txtfrmhelp = txtfrmhelp & "    int_factor(intChoiceAxisNo) = int_factor(intChoiceAxisNo) Or temp                                     " & vbCrLf
                txtfrmhelp = txtfrmhelp & "End If                                                                                                    " & vbCrLf
                txtfrmhelp = txtfrmhelp & "                                                                                                          " & vbCrLf
                ' The whole per-axis mask is sent, so the bits for 0 and 2 go along unchanged.
                txtfrmhelp = txtfrmhelp & "B_8144_set_motion_interrupt_factor(intChoiceAxisNo, int_factor(intChoiceAxisNo))                          " & vbCrLf
            ' This is the motion interrupt help for bit 2, the last of the three motion bits.
            Case "grp_chk_int_factor_2"
                txtfrmhelp = ""

                ' 2 ^ 2 is 4, binary 100.
                txtfrmhelp = txtfrmhelp & "temp = 2 ^ 2                                                                                              " & vbCrLf
                txtfrmhelp = txtfrmhelp & "                                                                                                          " & vbCrLf
                txtfrmhelp = txtfrmhelp & "If grp_chk_int_factor_0.CheckState = 0 Then                                                               " & vbCrLf
                ' For example, with 6 (binary 110), 6 And 4 is 4, and 6 - 4 leaves 2, so bit 1 is
                ' untouched.
                txtfrmhelp = txtfrmhelp & "int_factor(intChoiceAxisNo) = int_factor(intChoiceAxisNo) - CInt(int_factor(intChoiceAxisNo) And temp)    " & vbCrLf
                txtfrmhelp = txtfrmhelp & "ElseIf grp_chk_int_factor_0.CheckState = 1 Then                                                           " & vbCrLf
                ' For example, 2 Or 4 gives 6. If bit 2 is already set, Or leaves the value as it
                ' is.
                txtfrmhelp = txtfrmhelp & "    int_factor(intChoiceAxisNo) = int_factor(intChoiceAxisNo) Or temp                                     " & vbCrLf
                txtfrmhelp = txtfrmhelp & "End If                                                                                                    " & vbCrLf
                txtfrmhelp = txtfrmhelp & "                                                                                                          " & vbCrLf
                txtfrmhelp = txtfrmhelp & "B_8144_set_motion_interrupt_factor(intChoiceAxisNo, int_factor(intChoiceAxisNo))                          " & vbCrLf
            ' The GPIO interrupt help runs from bit 0 to bit 15, one case per input. Each case is
            ' built like the motion cases but writes di_int_factor, indexed by card.
            Case "grp_di_int_factor_0"
                txtfrmhelp = ""

                ' The GPIO interrupt mask is kept per card in di_int_factor, indexed by
                ' intChoiceCardNo. The motion mask above is kept per axis.
                txtfrmhelp = txtfrmhelp & "temp = 2 ^ 0                                                                                                     " & vbCrLf
                txtfrmhelp = txtfrmhelp & "                                                                                                                 " & vbCrLf
                txtfrmhelp = txtfrmhelp & "If grp_di_int_factor_0.CheckState = 0 Then                                                                       " & vbCrLf
                ' With mask 1, for example, 3 And 1 is 1, and 3 - 1 gives 2. An even value has bit
                ' 0 clear, so it loses nothing.
                txtfrmhelp = txtfrmhelp & "di_int_factor(intChoiceCardNo) = di_int_factor(intChoiceCardNo) - CInt(di_int_factor(intChoiceCardNo) And temp)  " & vbCrLf
                txtfrmhelp = txtfrmhelp & "ElseIf grp_di_int_factor_0.CheckState = 1 Then                                                                   " & vbCrLf
                ' For example, 2 Or 1 gives 3, and an odd value is left unchanged.
                txtfrmhelp = txtfrmhelp & "    di_int_factor(intChoiceCardNo) = di_int_factor(intChoiceCardNo) Or temp                                      " & vbCrLf
                txtfrmhelp = txtfrmhelp & "End If                                                                                                           " & vbCrLf
                txtfrmhelp = txtfrmhelp & "                                                                                                                 " & vbCrLf
                ' As with the motion mask, the full value for the card is sent each time, so
                ' earlier bits must already be in di_int_factor.
                txtfrmhelp = txtfrmhelp & "B_8144_set_gpio_interrupt_factor(intChoiceCardNo, di_int_factor(intChoiceCardNo))                                " & vbCrLf
            ' This is the help for GPIO bit 1. Apart from the mask and the control name, the text
            ' is the same as bit 0.
            Case "grp_di_int_factor_1"
                txtfrmhelp = ""

                ' 2 ^ 1 is 2, binary 10.
                txtfrmhelp = txtfrmhelp & "temp = 2 ^ 1                                                                                                     " & vbCrLf
                txtfrmhelp = txtfrmhelp & "                                                                                                                 " & vbCrLf
                txtfrmhelp = txtfrmhelp & "If grp_di_int_factor_1.CheckState = 0 Then                                                                       " & vbCrLf
                ' For example, 10 And 2 is 2, and 10 - 2 leaves 8.
                txtfrmhelp = txtfrmhelp & "di_int_factor(intChoiceCardNo) = di_int_factor(intChoiceCardNo) - CInt(di_int_factor(intChoiceCardNo) And temp)  " & vbCrLf
                txtfrmhelp = txtfrmhelp & "ElseIf grp_di_int_factor_1.CheckState = 1 Then                                                                   " & vbCrLf
                ' For example, 8 Or 2 restores 10.
                txtfrmhelp = txtfrmhelp & "    di_int_factor(intChoiceCardNo) = di_int_factor(intChoiceCardNo) Or temp                                      " & vbCrLf
                txtfrmhelp = txtfrmhelp & "End If                                                                                                           " & vbCrLf
                txtfrmhelp = txtfrmhelp & "                                                                                                                 " & vbCrLf
                txtfrmhelp = txtfrmhelp & "B_8144_set_gpio_interrupt_factor(intChoiceCardNo, di_int_factor(intChoiceCardNo))                                " & vbCrLf
            ' This is the help for GPIO bit 2.
            Case "grp_di_int_factor_2"
                txtfrmhelp = ""

                ' 2 ^ 2 is 4.
                txtfrmhelp = txtfrmhelp & "temp = 2 ^ 2                                                                                                   " & vbCrLf
                txtfrmhelp = txtfrmhelp & "                                                                                                                 " & vbCrLf
                txtfrmhelp = txtfrmhelp & "If grp_di_int_factor_2.CheckState = 0 Then                                                                       " & vbCrLf
                ' For example, 5 And 4 is 4, and 5 - 4 leaves 1.
                txtfrmhelp = txtfrmhelp & "di_int_factor(intChoiceCardNo) = di_int_factor(intChoiceCardNo) - CInt(di_int_factor(intChoiceCardNo) And temp)  " & vbCrLf
                txtfrmhelp = txtfrmhelp & "ElseIf grp_di_int_factor_2.CheckState = 1 Then                                                                   " & vbCrLf
                txtfrmhelp = txtfrmhelp & "    di_int_factor(intChoiceCardNo) = di_int_factor(intChoiceCardNo) Or temp                                      " & vbCrLf
                txtfrmhelp = txtfrmhelp & "End If                                                                                                           " & vbCrLf
                txtfrmhelp = txtfrmhelp & "                                                                                                                 " & vbCrLf
                txtfrmhelp = txtfrmhelp & "B_8144_set_gpio_interrupt_factor(intChoiceCardNo, di_int_factor(intChoiceCardNo))                                " & vbCrLf
            ' This is the help for GPIO bit 3.
            Case "grp_di_int_factor_3"
                txtfrmhelp = ""

                ' 2 ^ 3 is 8, binary 1000, the fourth bit counting from bit 0.
                txtfrmhelp = txtfrmhelp & "temp = 2 ^ 3                                                                                                     " & vbCrLf
                txtfrmhelp = txtfrmhelp & "                                                                                                                 " & vbCrLf
                txtfrmhelp = txtfrmhelp & "If grp_di_int_factor_3.CheckState = 0 Then                                                                       " & vbCrLf
                ' For example, 12 And 8 is 8, and 12 - 8 leaves 4.
                txtfrmhelp = txtfrmhelp & "di_int_factor(intChoiceCardNo) = di_int_factor(intChoiceCardNo) - CInt(di_int_factor(intChoiceCardNo) And temp)  " & vbCrLf
                txtfrmhelp = txtfrmhelp & "ElseIf grp_di_int_factor_3.CheckState = 1 Then                                                                   " & vbCrLf
                ' For example, 4 Or 8 gives 12 again.
                txtfrmhelp = txtfrmhelp & "    di_int_factor(intChoiceCardNo) = di_int_factor(intChoiceCardNo) Or temp                                      " & vbCrLf
                txtfrmhelp = txtfrmhelp & "End If                                                                                                           " & vbCrLf
                txtfrmhelp = txtfrmhelp & "                                                                                                                 " & vbCrLf
                txtfrmhelp = txtfrmhelp & "B_8144_set_gpio_interrupt_factor(intChoiceCardNo, di_int_factor(intChoiceCardNo))                                " & vbCrLf
            ' This is the help for GPIO bit 4.
            Case "grp_di_int_factor_4"
                txtfrmhelp = ""

                ' 2 ^ 4 is 16, binary 10000.
                txtfrmhelp = txtfrmhelp & "temp = 2 ^ 4                                                                                                     " & vbCrLf
                txtfrmhelp = txtfrmhelp & "                                                                                                                 " & vbCrLf
                txtfrmhelp = txtfrmhelp & "If grp_di_int_factor_4.CheckState = 0 Then                                                                       " & vbCrLf
                ' For example, 17 And 16 is 16, and 17 - 16 leaves 1.
                txtfrmhelp = txtfrmhelp & "di_int_factor(intChoiceCardNo) = di_int_factor(intChoiceCardNo) - CInt(di_int_factor(intChoiceCardNo) And temp)  " & vbCrLf
                txtfrmhelp = txtfrmhelp & "ElseIf grp_di_int_factor_4.CheckState = 1 Then                                                                   " & vbCrLf
                txtfrmhelp = txtfrmhelp & "    di_int_factor(intChoiceCardNo) = di_int_factor(intChoiceCardNo) Or temp                                      " & vbCrLf
                txtfrmhelp = txtfrmhelp & "End If                                                                                                           " & vbCrLf
                txtfrmhelp = txtfrmhelp & "                                                                                                                 " & vbCrLf
                txtfrmhelp = txtfrmhelp & "B_8144_set_gpio_interrupt_factor(intChoiceCardNo, di_int_factor(intChoiceCardNo))                                " & vbCrLf
            ' This is the help for GPIO bit 5.
            Case "grp_di_int_factor_5"
                txtfrmhelp = ""

                ' 2 ^ 5 is 32.
                txtfrmhelp = txtfrmhelp & "temp = 2 ^ 5                                                                                                     " & vbCrLf
                txtfrmhelp = txtfrmhelp & "                                                                                                                 " & vbCrLf
                txtfrmhelp = txtfrmhelp & "If grp_di_int_factor_5.CheckState = 0 Then                                                                       " & vbCrLf
                txtfrmhelp = txtfrmhelp & "di_int_factor(intChoiceCardNo) = di_int_factor(intChoiceCardNo) - CInt(di_int_factor(intChoiceCardNo) And temp)  " & vbCrLf
                txtfrmhelp = txtfrmhelp & "ElseIf grp_di_int_factor_5.CheckState = 1 Then                                                                   " & vbCrLf
                ' For example, 0 Or 32 gives 32, so a card with no inputs enabled ends up with
                ' only bit 5 set.
                txtfrmhelp = txtfrmhelp & "    di_int_factor(intChoiceCardNo) = di_int_factor(intChoiceCardNo) Or temp                                      " & vbCrLf
                txtfrmhelp = txtfrmhelp & "End If                                                                                                           " & vbCrLf
                txtfrmhelp = txtfrmhelp & "                                                                                                                 " & vbCrLf
                txtfrmhelp = txtfrmhelp & "B_8144_set_gpio_interrupt_factor(intChoiceCardNo, di_int_factor(intChoiceCardNo))                                " & vbCrLf
            ' This is the help for GPIO bit 6.
            Case "grp_di_int_factor_6"
                txtfrmhelp = ""

                ' 2 ^ 6 is 64.
                txtfrmhelp = txtfrmhelp & "temp = 2 ^ 6                                                                                                     " & vbCrLf
                txtfrmhelp = txtfrmhelp & "                                                                                                                 " & vbCrLf
                txtfrmhelp = txtfrmhelp & "If grp_di_int_factor_6.CheckState = 0 Then                                                                       " & vbCrLf
                ' For example, 100 And 64 is 64, and 100 - 64 leaves 36.
                txtfrmhelp = txtfrmhelp & "di_int_factor(intChoiceCardNo) = di_int_factor(intChoiceCardNo) - CInt(di_int_factor(intChoiceCardNo) And temp)  " & vbCrLf
                txtfrmhelp = txtfrmhelp & "ElseIf grp_di_int_factor_6.CheckState = 1 Then                                                                   " & vbCrLf
                txtfrmhelp = txtfrmhelp & "    di_int_factor(intChoiceCardNo) = di_int_factor(intChoiceCardNo) Or temp                                      " & vbCrLf
                txtfrmhelp = txtfrmhelp & "End If                                                                                                           " & vbCrLf
                txtfrmhelp = txtfrmhelp & "                                                                                                                 " & vbCrLf
                txtfrmhelp = txtfrmhelp & "B_8144_set_gpio_interrupt_factor(intChoiceCardNo, di_int_factor(intChoiceCardNo))                                " & vbCrLf
            ' This is the help for GPIO bit 7.
            Case "grp_di_int_factor_7"
                txtfrmhelp = ""

                ' 2 ^ 7 is 128. Together, bits 0 to 7 cover the values 0 to 255.
                txtfrmhelp = txtfrmhelp & "temp = 2 ^ 7                                                                                                    " & vbCrLf
                txtfrmhelp = txtfrmhelp & "                                                                                                                 " & vbCrLf
                txtfrmhelp = txtfrmhelp & "If grp_di_int_factor_7.CheckState = 0 Then                                                                       " & vbCrLf
                txtfrmhelp = txtfrmhelp & "di_int_factor(intChoiceCardNo) = di_int_factor(intChoiceCardNo) - CInt(di_int_factor(intChoiceCardNo) And temp)  " & vbCrLf
                txtfrmhelp = txtfrmhelp & "ElseIf grp_di_int_factor_7.CheckState = 1 Then                                                                   " & vbCrLf
                ' For example, 127 Or 128 gives 255, with all of the low eight bits set.
                txtfrmhelp = txtfrmhelp & "    di_int_factor(intChoiceCardNo) = di_int_factor(intChoiceCardNo) Or temp                                      " & vbCrLf
                txtfrmhelp = txtfrmhelp & "End If                                                                                                           " & vbCrLf
                txtfrmhelp = txtfrmhelp & "                                                                                                                 " & vbCrLf
                txtfrmhelp = txtfrmhelp & "B_8144_set_gpio_interrupt_factor(intChoiceCardNo, di_int_factor(intChoiceCardNo))                                " & vbCrLf
            ' This is the help for GPIO bit 8, the first bit above the low byte.
            Case "grp_di_int_factor_8"
                txtfrmhelp = ""

                ' 2 ^ 8 is 256.
                txtfrmhelp = txtfrmhelp & "temp = 2 ^ 8                                                                                                  " & vbCrLf
                txtfrmhelp = txtfrmhelp & "                                                                                                                 " & vbCrLf
                txtfrmhelp = txtfrmhelp & "If grp_di_int_factor_8.CheckState = 0 Then                                                                       " & vbCrLf
                ' For example, 300 And 256 is 256, and 300 - 256 leaves 44.
                txtfrmhelp = txtfrmhelp & "di_int_factor(intChoiceCardNo) = di_int_factor(intChoiceCardNo) - CInt(di_int_factor(intChoiceCardNo) And temp)  " & vbCrLf
                txtfrmhelp = txtfrmhelp & "ElseIf grp_di_int_factor_8.CheckState = 1 Then                                                                   " & vbCrLf
                txtfrmhelp = txtfrmhelp & "    di_int_factor(intChoiceCardNo) = di_int_factor(intChoiceCardNo) Or temp                                      " & vbCrLf
                txtfrmhelp = txtfrmhelp & "End If                                                                                                           " & vbCrLf
                txtfrmhelp = txtfrmhelp & "                                                                                                                 " & vbCrLf
                txtfrmhelp = txtfrmhelp & "B_8144_set_gpio_interrupt_factor(intChoiceCardNo, di_int_factor(intChoiceCardNo))                                " & vbCrLf
            ' This is the help for GPIO bit 9.
            Case "grp_di_int_factor_9"
                txtfrmhelp = ""

                ' 2 ^ 9 is 512.
                txtfrmhelp = txtfrmhelp & "temp = 2 ^ 9                                                                                                     " & vbCrLf
                txtfrmhelp = txtfrmhelp & "                                                                                                                 " & vbCrLf
                txtfrmhelp = txtfrmhelp & "If grp_di_int_factor_9.CheckState = 0 Then                                                                       " & vbCrLf
                txtfrmhelp = txtfrmhelp & "di_int_factor(intChoiceCardNo) = di_int_factor(intChoiceCardNo) - CInt(di_int_factor(intChoiceCardNo) And temp)  " & vbCrLf
                txtfrmhelp = txtfrmhelp & "ElseIf grp_di_int_factor_9.CheckState = 1 Then                                                                   " & vbCrLf
                ' For example, 256 Or 512 gives 768.
                txtfrmhelp = txtfrmhelp & "    di_int_factor(intChoiceCardNo) = di_int_factor(intChoiceCardNo) Or temp                                      " & vbCrLf
                txtfrmhelp = txtfrmhelp & "End If                                                                                                           " & vbCrLf
                txtfrmhelp = txtfrmhelp & "                                                                                                                 " & vbCrLf
                txtfrmhelp = txtfrmhelp & "B_8144_set_gpio_interrupt_factor(intChoiceCardNo, di_int_factor(intChoiceCardNo))                                " & vbCrLf
            ' This is the help for GPIO bit 10.
            Case "grp_di_int_factor_10"
                txtfrmhelp = ""

                ' 2 ^ 10 is 1024.
                txtfrmhelp = txtfrmhelp & "temp = 2 ^ 10                                                                                                   " & vbCrLf
                txtfrmhelp = txtfrmhelp & "                                                                                                                 " & vbCrLf
                txtfrmhelp = txtfrmhelp & "If grp_di_int_factor_10.CheckState = 0 Then                                                                       " & vbCrLf
                ' For example, 1024 And 1024 is 1024, so a value holding only this bit drops to 0.
                txtfrmhelp = txtfrmhelp & "di_int_factor(intChoiceCardNo) = di_int_factor(intChoiceCardNo) - CInt(di_int_factor(intChoiceCardNo) And temp)  " & vbCrLf
                txtfrmhelp = txtfrmhelp & "ElseIf grp_di_int_factor_10.CheckState = 1 Then                                                                   " & vbCrLf
                txtfrmhelp = txtfrmhelp & "    di_int_factor(intChoiceCardNo) = di_int_factor(intChoiceCardNo) Or temp                                      " & vbCrLf
                txtfrmhelp = txtfrmhelp & "End If                                                                                                           " & vbCrLf
                txtfrmhelp = txtfrmhelp & "                                                                                                                 " & vbCrLf
                txtfrmhelp = txtfrmhelp & "B_8144_set_gpio_interrupt_factor(intChoiceCardNo, di_int_factor(intChoiceCardNo))                                " & vbCrLf
            ' This is the help for GPIO bit 11.
            Case "grp_di_int_factor_11"
                txtfrmhelp = ""

                ' 2 ^ 11 is 2048.
                txtfrmhelp = txtfrmhelp & "temp = 2 ^ 11                                                                                                    " & vbCrLf
                txtfrmhelp = txtfrmhelp & "                                                                                                                 " & vbCrLf
                txtfrmhelp = txtfrmhelp & "If grp_di_int_factor_11.CheckState = 0 Then                                                                       " & vbCrLf
                txtfrmhelp = txtfrmhelp & "di_int_factor(intChoiceCardNo) = di_int_factor(intChoiceCardNo) - CInt(di_int_factor(intChoiceCardNo) And temp)  " & vbCrLf
                txtfrmhelp = txtfrmhelp & "ElseIf grp_di_int_factor_11.CheckState = 1 Then                                                                   " & vbCrLf
                ' For example, 1 Or 2048 gives 2049.
                txtfrmhelp = txtfrmhelp & "    di_int_factor(intChoiceCardNo) = di_int_factor(intChoiceCardNo) Or temp                                      " & vbCrLf
                txtfrmhelp = txtfrmhelp & "End If                                                                                                           " & vbCrLf
                txtfrmhelp = txtfrmhelp & "                                                                                                                 " & vbCrLf
                txtfrmhelp = txtfrmhelp & "B_8144_set_gpio_interrupt_factor(intChoiceCardNo, di_int_factor(intChoiceCardNo))                                " & vbCrLf
            ' This is the help for GPIO bit 12.
            Case "grp_di_int_factor_12"
                txtfrmhelp = ""

                ' 2 ^ 12 is 4096.
                txtfrmhelp = txtfrmhelp & "temp = 2 ^ 12                                                                                                    " & vbCrLf
                txtfrmhelp = txtfrmhelp & "                                                                                                                 " & vbCrLf
                txtfrmhelp = txtfrmhelp & "If grp_di_int_factor_12.CheckState = 0 Then                                                                       " & vbCrLf
                ' For example, 4097 And 4096 is 4096, and 4097 - 4096 leaves 1.
                txtfrmhelp = txtfrmhelp & "di_int_factor(intChoiceCardNo) = di_int_factor(intChoiceCardNo) - CInt(di_int_factor(intChoiceCardNo) And temp)  " & vbCrLf
                txtfrmhelp = txtfrmhelp & "ElseIf grp_di_int_factor_12.CheckState = 1 Then                                                                   " & vbCrLf
                txtfrmhelp = txtfrmhelp & "    di_int_factor(intChoiceCardNo) = di_int_factor(intChoiceCardNo) Or temp                                      " & vbCrLf
                txtfrmhelp = txtfrmhelp & "End If                                                                                                           " & vbCrLf
                txtfrmhelp = txtfrmhelp & "                                                                                                                 " & vbCrLf
                txtfrmhelp = txtfrmhelp & "B_8144_set_gpio_interrupt_factor(intChoiceCardNo, di_int_factor(intChoiceCardNo))                                " & vbCrLf
            ' This is the help for GPIO bit 13.
            Case "grp_di_int_factor_13"
                txtfrmhelp = ""

                ' 2 ^ 13 is 8192.
                txtfrmhelp = txtfrmhelp & "temp = 2 ^ 13                                                                                                    " & vbCrLf
                txtfrmhelp = txtfrmhelp & "                                                                                                                 " & vbCrLf
                txtfrmhelp = txtfrmhelp & "If grp_di_int_factor_13.CheckState = 0 Then                                                                       " & vbCrLf
                txtfrmhelp = txtfrmhelp & "di_int_factor(intChoiceCardNo) = di_int_factor(intChoiceCardNo) - CInt(di_int_factor(intChoiceCardNo) And temp)  " & vbCrLf
                txtfrmhelp = txtfrmhelp & "ElseIf grp_di_int_factor_13.CheckState = 1 Then                                                                   " & vbCrLf
                ' For example, 4096 Or 8192 gives 12288.
                txtfrmhelp = txtfrmhelp & "    di_int_factor(intChoiceCardNo) = di_int_factor(intChoiceCardNo) Or temp                                      " & vbCrLf
                txtfrmhelp = txtfrmhelp & "End If                                                                                                           " & vbCrLf
                txtfrmhelp = txtfrmhelp & "                                                                                                                 " & vbCrLf
                txtfrmhelp = txtfrmhelp & "B_8144_set_gpio_interrupt_factor(intChoiceCardNo, di_int_factor(intChoiceCardNo))                                " & vbCrLf
            ' This is the help for GPIO bit 14.
            Case "grp_di_int_factor_14"
                txtfrmhelp = ""

                ' 2 ^ 14 is 16384.
                txtfrmhelp = txtfrmhelp & "temp = 2 ^ 14                                                                                                    " & vbCrLf
                txtfrmhelp = txtfrmhelp & "                                                                                                                 " & vbCrLf
                txtfrmhelp = txtfrmhelp & "If grp_di_int_factor_14.CheckState = 0 Then                                                                       " & vbCrLf
                ' For example, 16385 And 16384 is 16384, and 16385 - 16384 leaves 1.
                txtfrmhelp = txtfrmhelp & "di_int_factor(intChoiceCardNo) = di_int_factor(intChoiceCardNo) - CInt(di_int_factor(intChoiceCardNo) And temp)  " & vbCrLf
                txtfrmhelp = txtfrmhelp & "ElseIf grp_di_int_factor_14.CheckState = 1 Then                                                                   " & vbCrLf
                txtfrmhelp = txtfrmhelp & "    di_int_factor(intChoiceCardNo) = di_int_factor(intChoiceCardNo) Or temp                                      " & vbCrLf
                txtfrmhelp = txtfrmhelp & "End If                                                                                                           " & vbCrLf
                txtfrmhelp = txtfrmhelp & "                                                                                                                 " & vbCrLf
                txtfrmhelp = txtfrmhelp & "B_8144_set_gpio_interrupt_factor(intChoiceCardNo, di_int_factor(intChoiceCardNo))                                " & vbCrLf
            ' This is the help for GPIO bit 15, the last of the sixteen inputs.
            Case "grp_di_int_factor_15"
                txtfrmhelp = ""

                ' Bit 15 gives mask 32768, the highest of the sixteen inputs, numbered 0 to 15.
                txtfrmhelp = txtfrmhelp & "temp = 2 ^ 15                                                                                                    " & vbCrLf
                txtfrmhelp = txtfrmhelp & "                                                                                                                 " & vbCrLf
                txtfrmhelp = txtfrmhelp & "If grp_di_int_factor_15.CheckState = 0 Then                                                                       " & vbCrLf
                ' For example, 32769 And 32768 is 32768, and 32769 - 32768 leaves 1.
                txtfrmhelp = txtfrmhelp & "di_int_factor(intChoiceCardNo) = di_int_factor(intChoiceCardNo) - CInt(di_int_factor(intChoiceCardNo) And temp)  " & vbCrLf
                txtfrmhelp = txtfrmhelp & "ElseIf grp_di_int_factor_15.CheckState = 1 Then                                                                   " & vbCrLf
                ' For example, 0 Or 32768 gives 32768. With all sixteen inputs set, the mask for
                ' the card is 65535.
                txtfrmhelp = txtfrmhelp & "    di_int_factor(intChoiceCardNo) = di_int_factor(intChoiceCardNo) Or temp                                      " & vbCrLf
                txtfrmhelp = txtfrmhelp & "End If                                                                                                           " & vbCrLf
                txtfrmhelp = txtfrmhelp & "                                                                                                                 " & vbCrLf
                ' Like the other GPIO cases, the snippet sends the full 16-bit value for the card,
                ' not just bit 15.
                txtfrmhelp = txtfrmhelp & "B_8144_set_gpio_interrupt_factor(intChoiceCardNo, di_int_factor(intChoiceCardNo))                                " & vbCrLf
            ' The sensitivity help matches the live handler below, storing into io_sensitivity for
            ' the axis and then passing that entry to B_8144_set_mio_sensitivity.
            Case "grp_IO_Sensitivity_0"
                txtfrmhelp = ""

                txtfrmhelp = txtfrmhelp & "io_sensitivity(intChoiceAxisNo) = 0" & vbCrLf
                txtfrmhelp = txtfrmhelp & "                                                         " & vbCrLf
                txtfrmhelp = txtfrmhelp & "B_8144_set_mio_sensitivity(intChoiceAxisNo, io_sensitivity(intChoiceAxisNo))" & vbCrLf
            ' This is the counterpart of the case above, with the value 1.
            Case "grp_IO_Sensitivity_1"
                txtfrmhelp = ""

                txtfrmhelp = txtfrmhelp & "io_sensitivity(intChoiceAxisNo) = 1" & vbCrLf
                txtfrmhelp = txtfrmhelp & "                                                         " & vbCrLf
                txtfrmhelp = txtfrmhelp & "B_8144_set_mio_sensitivity(intChoiceAxisNo, io_sensitivity(intChoiceAxisNo))" & vbCrLf
            ' The origin-stop help shows org_enable being stored per axis and then passed to
            ' B_8144_enable_org_stop, the same order as the handlers below.
            Case "grp_ORG_Stop_Enable_0"
                txtfrmhelp = ""

                txtfrmhelp = txtfrmhelp & "org_enable(intChoiceAxisNo) = 0" & vbCrLf
                txtfrmhelp = txtfrmhelp & "                                                         " & vbCrLf
                txtfrmhelp = txtfrmhelp & "B_8144_enable_org_stop(intChoiceAxisNo, org_enable(intChoiceAxisNo))" & vbCrLf
            ' This is the counterpart of the case above, with the value 1.
            Case "grp_ORG_Stop_Enable_1"
                txtfrmhelp = ""

                txtfrmhelp = txtfrmhelp & "org_enable(intChoiceAxisNo) = 1" & vbCrLf
                txtfrmhelp = txtfrmhelp & "                                                         " & vbCrLf
                txtfrmhelp = txtfrmhelp & "B_8144_enable_org_stop(intChoiceAxisNo, org_enable(intChoiceAxisNo))" & vbCrLf

            ' The pulse-logic help shows only the single-value call, B_8144_set_pls_outmode. The
            ' mode stored in PLS_outmode is not part of this snippet.
            Case "grp_PulseLogic_0"
                txtfrmhelp = ""

                txtfrmhelp = txtfrmhelp & "PLS_output_logic(intChoiceAxisNo) = 0" & vbCrLf
                txtfrmhelp = txtfrmhelp & "                                                         " & vbCrLf
                txtfrmhelp = txtfrmhelp & "B_8144_set_pls_outmode(intChoiceAxisNo, PLS_output_logic(intChoiceAxisNo))" & vbCrLf
            ' This is the counterpart of the case above, with the logic value 1.
            Case "grp_PulseLogic_1"
                txtfrmhelp = ""

                txtfrmhelp = txtfrmhelp & "PLS_output_logic(intChoiceAxisNo) = 1" & vbCrLf
                txtfrmhelp = txtfrmhelp & "                                                         " & vbCrLf
                txtfrmhelp = txtfrmhelp & "B_8144_set_pls_outmode(intChoiceAxisNo, PLS_output_logic(intChoiceAxisNo))" & vbCrLf
            ' The slow-down help shows sd_enable stored per axis and then passed to
            ' B_8144_enable_sd_signal.
            Case "grp_SD_Singal_Enable_0"
                txtfrmhelp = ""

                txtfrmhelp = txtfrmhelp & "sd_enable(intChoiceAxisNo) = 0" & vbCrLf
                txtfrmhelp = txtfrmhelp & "                                                         " & vbCrLf
                txtfrmhelp = txtfrmhelp & "B_8144_enable_sd_signal(intChoiceAxisNo, sd_enable(intChoiceAxisNo))" & vbCrLf
            ' This is the counterpart of the case above, with the value 1.
            Case "grp_SD_Singal_Enable_1"
                txtfrmhelp = ""

                txtfrmhelp = txtfrmhelp & "sd_enable(intChoiceAxisNo) = 1" & vbCrLf
                txtfrmhelp = txtfrmhelp & "                                                         " & vbCrLf
                txtfrmhelp = txtfrmhelp & "B_8144_enable_sd_signal(intChoiceAxisNo, sd_enable(intChoiceAxisNo))" & vbCrLf

            Case "Next_Card"
                ' This help is a single line with no trailing line break, unlike the multi-line
                ' cases above.
                txtfrmhelp = "intChoiceCardNo = intChoiceCardNo + 1"
            ' Like Next_Card, this case assigns the text directly instead of clearing and
            ' appending, and it still replaces whatever text was there before.
            Case "Next_Axis"
                txtfrmhelp = "intChoiceAxisNo = intChoiceAxisNo + 1"
        End Select

        ' This only replaces the text. This method never shows frmhelpa, so the window must
        ' already be open, or be opened by the caller, for the text to be seen.
        frmhelpa.TextBox1.Text = txtfrmhelp

    End Sub
    ''' <summary>
    ''' Sets the selected axis's input sensitivity to 0 and sends it to the card.
    ''' </summary>
    Private Sub grp_IO_Sensitivity_0_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles grp_IO_Sensitivity_0.CheckedChanged
        ' The handler returns at once unless DefInstance.IsInitializing is True, the same gate
        ' used by the MouseDown handlers.
        If DefInstance.IsInitializing = False Then Exit Sub
        ' CheckedChanged also fires when a control becomes unchecked. This guard makes only the
        ' newly checked control send a value, so the card gets one call per choice. eventSender is
        ' late-bound under Option Strict Off, so the sender must expose Checked or the access
        ' fails at run time.
        If eventSender.checked = False Then Exit Sub

        ' The array entry is set before the call, so the stored value and the card stay in step.
        ' The call reads the value back from the array.
        io_sensitivity(intChoiceAxisNo) = 0
        ' The value goes to whichever axis intChoiceAxisNo names at the moment of the event, so
        ' that index must already point at the axis the form is showing.
        B_8144_set_mio_sensitivity(intChoiceAxisNo, io_sensitivity(intChoiceAxisNo))
    End Sub

    ''' <summary>
    ''' Same pattern as the handler above, with value 1. Only 0 and 1 are ever written to
    ''' io_sensitivity here.
    ''' </summary>
    Private Sub grp_IO_Sensitivity_1_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles grp_IO_Sensitivity_1.CheckedChanged
        If DefInstance.IsInitializing = False Then Exit Sub
        ' The same unchecked-event guard applies, so switching between the two options sends
        ' exactly one value.
        If eventSender.checked = False Then Exit Sub

        ' This is the only value other than 0 that the sensitivity handlers write.
        io_sensitivity(intChoiceAxisNo) = 1
        ' Switching from choice 0 to choice 1 results in a single call with value 1, sent to the
        ' axis in intChoiceAxisNo.
        B_8144_set_mio_sensitivity(intChoiceAxisNo, io_sensitivity(intChoiceAxisNo))
    End Sub

    ''' <summary>
    ''' Stores org_enable 0 for the selected axis and sends it to the card, storing first and then
    ''' sending, like the sensitivity handlers.
    ''' </summary>
    Private Sub grp_ORG_Stop_Enable_0_CheckedChanged_1(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles grp_ORG_Stop_Enable_0.CheckedChanged
        ' When the flag is False, selecting this option changes only the radio button. org_enable
        ' and the card are left alone.
        If DefInstance.IsInitializing = False Then Exit Sub
        ' Without this guard, the control being unchecked would also send, and the card could
        ' receive the value for the option being left.
        If eventSender.checked = False Then Exit Sub

        ' The value is stored before the call, because the call reads it back from org_enable.
        org_enable(intChoiceAxisNo) = 0
        ' Only the axis named by intChoiceAxisNo is affected, and the other entries in org_enable
        ' keep their values.
        B_8144_enable_org_stop(intChoiceAxisNo, org_enable(intChoiceAxisNo))
    End Sub
    ''' <summary>
    ''' Stores org_enable 1 and sends it, following the same order and keying as the handler above.
    ''' </summary>
    Private Sub grp_ORG_Stop_Enable_1_CheckedChanged_1(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles grp_ORG_Stop_Enable_1.CheckedChanged
        ' This uses the same initializing gate as the handler above.
        If DefInstance.IsInitializing = False Then Exit Sub
        ' The handler for the button being cleared stops here, so the card receives only the 1.
        If eventSender.checked = False Then Exit Sub

        ' org_enable holds only 0 or 1, and each value comes from one of the two radio handlers.
        org_enable(intChoiceAxisNo) = 1
        ' The card receives the value just stored for this axis.
        B_8144_enable_org_stop(intChoiceAxisNo, org_enable(intChoiceAxisNo))
    End Sub


    ''' <summary>
    ''' Shows the help text for the first GPIO interrupt input when that control is clicked.
    ''' </summary>
    Private Sub grp_di_int_factor_0_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles grp_di_int_factor_0.MouseDown
        ' This uses the same gate as the other handlers, so no help is shown while
        ' DefInstance.IsInitializing is False.
        If DefInstance.IsInitializing = False Then Exit Sub

        ' Only the right button shows help. Other buttons do nothing here, so the control's own
        ' click behaviour is unchanged.
        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
            ' The name passed must equal the Case label in frmhelp_txt. A misspelling raises no
            ' error; it just leaves the previous help text on show.
            frmhelp_txt("grp_di_int_factor_0")
        End If
    End Sub
End Class
