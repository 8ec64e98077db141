Partial Friend Class Config54
    Inherits System.Windows.Forms.Form

#Region "Form Help 函式"

    ''' <summary>
    ''' Builds the code sample for one setting and shows it in the help window. sendbox is the name
    ''' of the control the user picked, and it must equal one of the Case labels exactly. Otherwise
    ''' no sample is rebuilt. The text is only displayed: this routine calls no driver function and
    ''' changes no stored setting.
    ''' </summary>
    Private Sub frmhelp_txt(ByVal sendbox As String)
        ''------------------增加程式說明-----------------------------------
        Select Case sendbox
            ' Each multi-line case first sets txtfrmhelp to "" and then appends to it, so text
            ' from the previous selection never carries over. Every line ends in vbCrLf so the
            ' text box puts it on its own line.
            Case "grp_alm_logic_0"
                ' Each multi-line case builds the same three-part sample: the array assignment, a
                ' padding line, and the driver call. The assignment comes first because the call
                ' line reads the value back from the array. In the shown order the driver receives
                ' the value just chosen; with the lines reversed it would receive the previous
                ' one.
                txtfrmhelp = ""
                ' The trailing spaces only pad the sample line in the display and carry no
                ' meaning.
                txtfrmhelp = txtfrmhelp + "alm_logic(intChoiceAxisNo) = 0                                                         " & vbCrLf
                ' This line holds only spaces and vbCrLf, so the text box shows it as an empty
                ' line between the assignment and the call.
                txtfrmhelp = txtfrmhelp + "                                                                                       " & vbCrLf
                ' B_8154_set_alm takes axis, logic, then mode. For example, choosing logic 0 while
                ' alm_mode holds 1 gives the call (axis, 0, 1).
                txtfrmhelp = txtfrmhelp + " B_8154_set_alm(intChoiceAxisNo, alm_logic(intChoiceAxisNo), alm_mode(intChoiceAxisNo))" & vbCrLf
            ' The value-1 case differs from the value-0 case only in the digit on the assignment
            ' line. The call line is identical because it reads alm_logic instead of taking a
            ' literal.
            Case "grp_alm_logic_1"
                txtfrmhelp = ""
                txtfrmhelp = txtfrmhelp + "alm_logic(intChoiceAxisNo) = 1                                                         " & vbCrLf
                txtfrmhelp = txtfrmhelp + "                                                                                       " & vbCrLf
                txtfrmhelp = txtfrmhelp + " B_8154_set_alm(intChoiceAxisNo, alm_logic(intChoiceAxisNo), alm_mode(intChoiceAxisNo))" & vbCrLf
            ' Alarm logic and alarm mode go through one B_8154_set_alm call, so changing either
            ' one shows the same call, and that call re-sends the other's current value.
            Case "grp_alm_mode_0"
                ' Here the roles swap: alm_mode carries the new choice and alm_logic is re-sent as
                ' stored. For example, alm_logic holding 1 with mode 0 chosen gives the call
                ' (axis, 1, 0).
                txtfrmhelp = ""
                txtfrmhelp = txtfrmhelp + "alm_mode(intChoiceAxisNo) = 0                                                          " & vbCrLf
                txtfrmhelp = txtfrmhelp + "                                                                                       " & vbCrLf
                txtfrmhelp = txtfrmhelp + " B_8154_set_alm(intChoiceAxisNo, alm_logic(intChoiceAxisNo), alm_mode(intChoiceAxisNo))" & vbCrLf
            Case "grp_alm_mode_1"
                txtfrmhelp = ""
                txtfrmhelp = txtfrmhelp + "alm_mode(intChoiceAxisNo) = 1                                                          " & vbCrLf
                txtfrmhelp = txtfrmhelp + "                                                                                       " & vbCrLf
                txtfrmhelp = txtfrmhelp + " B_8154_set_alm(intChoiceAxisNo, alm_logic(intChoiceAxisNo), alm_mode(intChoiceAxisNo))" & vbCrLf
            ' In-position logic and enable share B_8154_set_inp, so these cases and the inp_enable
            ' cases further down show the same second line.
            Case "grp_inp_logic_0"
                ' B_8154_set_inp takes enable before logic, even though these cases change the
                ' logic. For example, inp_enable holding 1 with logic 0 chosen gives the call
                ' (axis, 1, 0).
                txtfrmhelp = ""
                txtfrmhelp = txtfrmhelp + "inp_logic(intChoiceAxisNo) = 0                                                           " & vbCrLf
                txtfrmhelp = txtfrmhelp + "                                                                                         " & vbCrLf
                txtfrmhelp = txtfrmhelp + " B_8154_set_inp(intChoiceAxisNo, inp_enable(intChoiceAxisNo), inp_logic(intChoiceAxisNo))" & vbCrLf
            ' As with the alarm pair, only the assigned digit differs from the case above. The
            ' padding lines here are two characters longer, which only changes how far the blank
            ' line runs to the right.
            Case "grp_inp_logic_1"
                txtfrmhelp = ""
                txtfrmhelp = txtfrmhelp + "inp_logic(intChoiceAxisNo) = 1                                                           " & vbCrLf
                txtfrmhelp = txtfrmhelp + "                                                                                         " & vbCrLf
                txtfrmhelp = txtfrmhelp + " B_8154_set_inp(intChoiceAxisNo, inp_enable(intChoiceAxisNo), inp_logic(intChoiceAxisNo))" & vbCrLf

            ' Each interrupt-factor checkbox maps to one bit of int_factor(intChoiceAxisNo), and
            ' the bit is not the checkbox index: 12→16, 11→15, 10→14, 9→12, 8→11, 7→10, 6→7, 5→6,
            ' 4→5, 3→4, 2→2, 1→1, and 0→0 (that last case is further down). Bits 3, 8, 9 and 13
            ' have no checkbox. A new checkbox needs its bit chosen here.
            Case "grp_chk_int_factor_12"
                ' The interrupt-factor samples show an If on CheckState rather than a single
                ' assignment. A checkbox can be turned off as well as on, so the same sample has
                ' to both add and remove its bit from one shared mask.
                txtfrmhelp = ""
                ' 2 ^ 16 = 65536. Worked example: with int_factor = 65541 (65536 + 5), unchecking
                ' gives 65541 - 65536 = 5, and checking again gives 5 Or 65536 = 65541.
                txtfrmhelp = txtfrmhelp + "temp = 2 ^ 16                                                                                             " & vbCrLf
                txtfrmhelp = txtfrmhelp + "                                                                                                          " & vbCrLf
                ' In Windows Forms, CheckState 0 is Unchecked and 1 is Checked, so the sample
                ' compares against those integer values directly.
                txtfrmhelp = txtfrmhelp + "If grp_chk_int_factor_12.CheckState = 0 Then                                                              " & vbCrLf
                ' Clearing subtracts only a bit that is actually set. (int_factor And temp) is
                ' either temp or 0, so unchecking a box whose bit is already clear subtracts 0 and
                ' leaves the value unchanged.
                txtfrmhelp = txtfrmhelp + "    int_factor(intChoiceAxisNo) = int_factor(intChoiceAxisNo) - cint(int_factor(intChoiceAxisNo) And temp)" & vbCrLf
                ' The subtraction and the Or form a toggle pair. After the clear branch,
                ' int_factor And temp is 0, and after the set branch it equals temp, so the bit
                ' matches the box whenever the state is 0 or 1.
                txtfrmhelp = txtfrmhelp + "ElseIf grp_chk_int_factor_12.CheckState = 1 Then                                                          " & vbCrLf
                ' Setting uses Or, so checking a box whose bit is already set changes nothing. The
                ' sample handles only CheckState 0 and 1, so an indeterminate box (2) matches
                ' neither branch and leaves int_factor as it was.
                txtfrmhelp = txtfrmhelp + "    int_factor(intChoiceAxisNo) = int_factor(intChoiceAxisNo) Or temp                                     " & vbCrLf
                txtfrmhelp = txtfrmhelp + "End If                                                                                                    " & vbCrLf
                txtfrmhelp = txtfrmhelp + "                                                                                                          " & vbCrLf
                ' The whole mask goes out in one call, so every other checked bit is sent again
                ' along with the one that changed.
                txtfrmhelp = txtfrmhelp + " B_8154_set_int_factor(intChoiceAxisNo, int_factor(intChoiceAxisNo))                                      " & vbCrLf
            ' Checkbox 11 drives bit 15, directly below checkbox 12's bit 16, so boxes 10, 11 and
            ' 12 occupy the three adjacent bits 14, 15 and 16.
            Case "grp_chk_int_factor_11"
                txtfrmhelp = ""
                ' 2 ^ 15 = 32768. For example, with int_factor = 32770 (32768 + 2, boxes 11 and 1
                ' checked), unchecking box 11 gives 32770 - 32768 = 2, and checking it again gives
                ' 2 Or 32768 = 32770.
                txtfrmhelp = txtfrmhelp + "temp = 2 ^ 15                                                                                             " & vbCrLf
                txtfrmhelp = txtfrmhelp + "                                                                                                          " & vbCrLf
                txtfrmhelp = txtfrmhelp + "If grp_chk_int_factor_11.CheckState = 0 Then                                                              " & vbCrLf
                txtfrmhelp = txtfrmhelp + "    int_factor(intChoiceAxisNo) = int_factor(intChoiceAxisNo) - cint(int_factor(intChoiceAxisNo) And temp)" & vbCrLf
                txtfrmhelp = txtfrmhelp + "ElseIf grp_chk_int_factor_11.CheckState = 1 Then                                                          " & vbCrLf
                txtfrmhelp = txtfrmhelp + "    int_factor(intChoiceAxisNo) = int_factor(intChoiceAxisNo) Or temp                                     " & vbCrLf
                txtfrmhelp = txtfrmhelp + "End If                                                                                                    " & vbCrLf
                txtfrmhelp = txtfrmhelp + "                                                                                                          " & vbCrLf
                ' The mask is sent per axis with no card number, like the other per-axis calls in
                ' these samples.
                txtfrmhelp = txtfrmhelp + " B_8154_set_int_factor(intChoiceAxisNo, int_factor(intChoiceAxisNo))                                      " & vbCrLf
            Case "grp_chk_int_factor_10"
                txtfrmhelp = ""
                ' 2 ^ 14 = 16384. For example, with boxes 10 and 0 checked, int_factor = 16384 + 1
                ' = 16385, and unchecking box 10 leaves 16385 - 16384 = 1.
                txtfrmhelp = txtfrmhelp + "temp = 2 ^ 14                                                                                             " & vbCrLf
                txtfrmhelp = txtfrmhelp + "                                                                                                          " & vbCrLf
                txtfrmhelp = txtfrmhelp + "If grp_chk_int_factor_10.CheckState = 0 Then                                                              " & vbCrLf
                txtfrmhelp = txtfrmhelp + "    int_factor(intChoiceAxisNo) = int_factor(intChoiceAxisNo) - cint(int_factor(intChoiceAxisNo) And temp)" & vbCrLf
                txtfrmhelp = txtfrmhelp + "ElseIf grp_chk_int_factor_10.CheckState = 1 Then                                                          " & vbCrLf
                txtfrmhelp = txtfrmhelp + "    int_factor(intChoiceAxisNo) = int_factor(intChoiceAxisNo) Or temp                                     " & vbCrLf
                txtfrmhelp = txtfrmhelp + "End If                                                                                                    " & vbCrLf
                txtfrmhelp = txtfrmhelp + "                                                                                                          " & vbCrLf
                txtfrmhelp = txtfrmhelp + " B_8154_set_int_factor(intChoiceAxisNo, int_factor(intChoiceAxisNo))                                      " & vbCrLf
            Case "grp_chk_int_factor_9"
                txtfrmhelp = ""
                ' 2 ^ 12 = 4096. Going from the case above (2 ^ 14) to this one skips bit 13.
                txtfrmhelp = txtfrmhelp + "temp = 2 ^ 12                                                                                             " & vbCrLf
                txtfrmhelp = txtfrmhelp + "                                                                                                          " & vbCrLf
                txtfrmhelp = txtfrmhelp + "If grp_chk_int_factor_9.CheckState = 0 Then                                                               " & vbCrLf
                txtfrmhelp = txtfrmhelp + "    int_factor(intChoiceAxisNo) = int_factor(intChoiceAxisNo) - cint(int_factor(intChoiceAxisNo) And temp)" & vbCrLf
                txtfrmhelp = txtfrmhelp + "ElseIf grp_chk_int_factor_9.CheckState = 1 Then                                                           " & vbCrLf
                txtfrmhelp = txtfrmhelp + "    int_factor(intChoiceAxisNo) = int_factor(intChoiceAxisNo) Or temp                                     " & vbCrLf
                txtfrmhelp = txtfrmhelp + "End If                                                                                                    " & vbCrLf
                txtfrmhelp = txtfrmhelp + "                                                                                                          " & vbCrLf
                txtfrmhelp = txtfrmhelp + " B_8154_set_int_factor(intChoiceAxisNo, int_factor(intChoiceAxisNo))                                      " & vbCrLf
            Case "grp_chk_int_factor_8"
                txtfrmhelp = ""
                ' 2 ^ 11 = 2048. Boxes 7, 8 and 9 use the adjacent bits 10, 11 and 12. For
                ' example, boxes 8 and 9 both checked give 2048 + 4096 = 6144.
                txtfrmhelp = txtfrmhelp + "temp = 2 ^ 11                                                                                             " & vbCrLf
                txtfrmhelp = txtfrmhelp + "                                                                                                          " & vbCrLf
                txtfrmhelp = txtfrmhelp + "If grp_chk_int_factor_8.CheckState = 0 Then                                                               " & vbCrLf
                txtfrmhelp = txtfrmhelp + "    int_factor(intChoiceAxisNo) = int_factor(intChoiceAxisNo) - cint(int_factor(intChoiceAxisNo) And temp)" & vbCrLf
                txtfrmhelp = txtfrmhelp + "ElseIf grp_chk_int_factor_8.CheckState = 1 Then                                                           " & vbCrLf
                txtfrmhelp = txtfrmhelp + "    int_factor(intChoiceAxisNo) = int_factor(intChoiceAxisNo) Or temp                                     " & vbCrLf
                txtfrmhelp = txtfrmhelp + "End If                                                                                                    " & vbCrLf
                txtfrmhelp = txtfrmhelp + "                                                                                                          " & vbCrLf
                txtfrmhelp = txtfrmhelp + " B_8154_set_int_factor(intChoiceAxisNo, int_factor(intChoiceAxisNo))                                      " & vbCrLf
            Case "grp_chk_int_factor_7"
                txtfrmhelp = ""
                ' 2 ^ 10 = 1024. For example, with boxes 7 and 2 checked, int_factor = 1024 + 4 =
                ' 1028, and unchecking box 7 gives 1028 - 1024 = 4.
                txtfrmhelp = txtfrmhelp + "temp = 2 ^ 10                                                                                             " & vbCrLf
                txtfrmhelp = txtfrmhelp + "                                                                                                          " & vbCrLf
                txtfrmhelp = txtfrmhelp + "If grp_chk_int_factor_7.CheckState = 0 Then                                                               " & vbCrLf
                txtfrmhelp = txtfrmhelp + "    int_factor(intChoiceAxisNo) = int_factor(intChoiceAxisNo) - cint(int_factor(intChoiceAxisNo) And temp)" & vbCrLf
                txtfrmhelp = txtfrmhelp + "ElseIf grp_chk_int_factor_7.CheckState = 1 Then                                                           " & vbCrLf
                txtfrmhelp = txtfrmhelp + "    int_factor(intChoiceAxisNo) = int_factor(intChoiceAxisNo) Or temp                                     " & vbCrLf
                txtfrmhelp = txtfrmhelp + "End If                                                                                                    " & vbCrLf
                txtfrmhelp = txtfrmhelp + "                                                                                                          " & vbCrLf
                txtfrmhelp = txtfrmhelp + " B_8154_set_int_factor(intChoiceAxisNo, int_factor(intChoiceAxisNo))                                      " & vbCrLf
            Case "grp_chk_int_factor_6"
                txtfrmhelp = ""
                ' 2 ^ 7 = 128. Going from the case above (2 ^ 10) to this one skips bits 8 and 9.
                txtfrmhelp = txtfrmhelp + "temp = 2 ^ 7                                                                                              " & vbCrLf
                txtfrmhelp = txtfrmhelp + "                                                                                                          " & vbCrLf
                txtfrmhelp = txtfrmhelp + "If grp_chk_int_factor_6.CheckState = 0 Then                                                               " & vbCrLf
                txtfrmhelp = txtfrmhelp + "    int_factor(intChoiceAxisNo) = int_factor(intChoiceAxisNo) - cint(int_factor(intChoiceAxisNo) And temp)" & vbCrLf
                txtfrmhelp = txtfrmhelp + "ElseIf grp_chk_int_factor_6.CheckState = 1 Then                                                           " & vbCrLf
                txtfrmhelp = txtfrmhelp + "    int_factor(intChoiceAxisNo) = int_factor(intChoiceAxisNo) Or temp                                     " & vbCrLf
                txtfrmhelp = txtfrmhelp + "End If                                                                                                    " & vbCrLf
                txtfrmhelp = txtfrmhelp + "                                                                                                          " & vbCrLf
                txtfrmhelp = txtfrmhelp + " B_8154_set_int_factor(intChoiceAxisNo, int_factor(intChoiceAxisNo))                                      " & vbCrLf
            Case "grp_chk_int_factor_5"
                txtfrmhelp = ""
                ' 2 ^ 6 = 64. Boxes 3 to 6 use the adjacent bits 4 to 7, so with those four
                ' checked and no others the mask is 16 + 32 + 64 + 128 = 240.
                txtfrmhelp = txtfrmhelp + "temp = 2 ^ 6                                                                                              " & vbCrLf
                txtfrmhelp = txtfrmhelp + "                                                                                                          " & vbCrLf
                txtfrmhelp = txtfrmhelp + "If grp_chk_int_factor_5.CheckState = 0 Then                                                               " & vbCrLf
                txtfrmhelp = txtfrmhelp + "    int_factor(intChoiceAxisNo) = int_factor(intChoiceAxisNo) - cint(int_factor(intChoiceAxisNo) And temp)" & vbCrLf
                txtfrmhelp = txtfrmhelp + "ElseIf grp_chk_int_factor_5.CheckState = 1 Then                                                           " & vbCrLf
                txtfrmhelp = txtfrmhelp + "    int_factor(intChoiceAxisNo) = int_factor(intChoiceAxisNo) Or temp                                     " & vbCrLf
                txtfrmhelp = txtfrmhelp + "End If                                                                                                    " & vbCrLf
                txtfrmhelp = txtfrmhelp + "                                                                                                          " & vbCrLf
                txtfrmhelp = txtfrmhelp + " B_8154_set_int_factor(intChoiceAxisNo, int_factor(intChoiceAxisNo))                                      " & vbCrLf
            Case "grp_chk_int_factor_4"
                txtfrmhelp = ""
                ' 2 ^ 5 = 32. For example, starting from 240 (boxes 3 to 6 checked), unchecking
                ' box 4 gives 240 - 32 = 208, and 208 And 32 is then 0.
                txtfrmhelp = txtfrmhelp + "temp = 2 ^ 5                                                                                              " & vbCrLf
                txtfrmhelp = txtfrmhelp + "                                                                                                          " & vbCrLf
                txtfrmhelp = txtfrmhelp + "If grp_chk_int_factor_4.CheckState = 0 Then                                                               " & vbCrLf
                txtfrmhelp = txtfrmhelp + "    int_factor(intChoiceAxisNo) = int_factor(intChoiceAxisNo) - cint(int_factor(intChoiceAxisNo) And temp)" & vbCrLf
                txtfrmhelp = txtfrmhelp + "ElseIf grp_chk_int_factor_4.CheckState = 1 Then                                                           " & vbCrLf
                txtfrmhelp = txtfrmhelp + "    int_factor(intChoiceAxisNo) = int_factor(intChoiceAxisNo) Or temp                                     " & vbCrLf
                txtfrmhelp = txtfrmhelp + "End If                                                                                                    " & vbCrLf
                txtfrmhelp = txtfrmhelp + "                                                                                                          " & vbCrLf
                txtfrmhelp = txtfrmhelp + " B_8154_set_int_factor(intChoiceAxisNo, int_factor(intChoiceAxisNo))                                      " & vbCrLf
            Case "grp_chk_int_factor_3"
                txtfrmhelp = ""
                ' 2 ^ 4 = 16, the lowest bit of the block used by boxes 3 to 6.
                txtfrmhelp = txtfrmhelp + "temp = 2 ^ 4                                                                                              " & vbCrLf
                txtfrmhelp = txtfrmhelp + "                                                                                                          " & vbCrLf
                txtfrmhelp = txtfrmhelp + "If grp_chk_int_factor_3.CheckState = 0 Then                                                               " & vbCrLf
                txtfrmhelp = txtfrmhelp + "    int_factor(intChoiceAxisNo) = int_factor(intChoiceAxisNo) - cint(int_factor(intChoiceAxisNo) And temp)" & vbCrLf
                txtfrmhelp = txtfrmhelp + "ElseIf grp_chk_int_factor_3.CheckState = 1 Then                                                           " & vbCrLf
                txtfrmhelp = txtfrmhelp + "    int_factor(intChoiceAxisNo) = int_factor(intChoiceAxisNo) Or temp                                     " & vbCrLf
                txtfrmhelp = txtfrmhelp + "End If                                                                                                    " & vbCrLf
                txtfrmhelp = txtfrmhelp + "                                                                                                          " & vbCrLf
                txtfrmhelp = txtfrmhelp + " B_8154_set_int_factor(intChoiceAxisNo, int_factor(intChoiceAxisNo))                                      " & vbCrLf
            Case "grp_chk_int_factor_2"
                txtfrmhelp = ""
                ' 2 ^ 2 = 4. Going from the case above (2 ^ 4) to this one skips bit 3.
                txtfrmhelp = txtfrmhelp + "temp = 2 ^ 2                                                                                              " & vbCrLf
                txtfrmhelp = txtfrmhelp + "                                                                                                          " & vbCrLf
                txtfrmhelp = txtfrmhelp + "If grp_chk_int_factor_2.CheckState = 0 Then                                                               " & vbCrLf
                txtfrmhelp = txtfrmhelp + "    int_factor(intChoiceAxisNo) = int_factor(intChoiceAxisNo) - cint(int_factor(intChoiceAxisNo) And temp)" & vbCrLf
                txtfrmhelp = txtfrmhelp + "ElseIf grp_chk_int_factor_2.CheckState = 1 Then                                                           " & vbCrLf
                txtfrmhelp = txtfrmhelp + "    int_factor(intChoiceAxisNo) = int_factor(intChoiceAxisNo) Or temp                                     " & vbCrLf
                txtfrmhelp = txtfrmhelp + "End If                                                                                                    " & vbCrLf
                txtfrmhelp = txtfrmhelp + "                                                                                                          " & vbCrLf
                txtfrmhelp = txtfrmhelp + " B_8154_set_int_factor(intChoiceAxisNo, int_factor(intChoiceAxisNo))                                      " & vbCrLf
            Case "grp_chk_int_factor_1"
                txtfrmhelp = ""
                ' 2 ^ 1 = 2. Boxes 0, 1 and 2 map to bits 0, 1 and 2, so for these three the box
                ' index and the bit number agree. From box 3 upward the bit is higher than the
                ' index.
                txtfrmhelp = txtfrmhelp + "temp = 2 ^ 1                                                                                              " & vbCrLf
                txtfrmhelp = txtfrmhelp + "                                                                                                          " & vbCrLf
                txtfrmhelp = txtfrmhelp + "If grp_chk_int_factor_1.CheckState = 0 Then                                                               " & vbCrLf
                txtfrmhelp = txtfrmhelp + "    int_factor(intChoiceAxisNo) = int_factor(intChoiceAxisNo) - cint(int_factor(intChoiceAxisNo) And temp)" & vbCrLf
                txtfrmhelp = txtfrmhelp + "ElseIf grp_chk_int_factor_1.CheckState = 1 Then                                                           " & vbCrLf
                txtfrmhelp = txtfrmhelp + "    int_factor(intChoiceAxisNo) = int_factor(intChoiceAxisNo) Or temp                                     " & vbCrLf
                txtfrmhelp = txtfrmhelp + "End If                                                                                                    " & vbCrLf
                txtfrmhelp = txtfrmhelp + "                                                                                                          " & vbCrLf
                ' With all thirteen boxes checked, the mask sent is 1 + 2 + 4 + 16 + 32 + 64 + 128
                ' + 1024 + 2048 + 4096 + 16384 + 32768 + 65536 = 122103, which is beyond the range
                ' of a 16-bit integer.
                txtfrmhelp = txtfrmhelp + " B_8154_set_int_factor(intChoiceAxisNo, int_factor(intChoiceAxisNo))                                      " & vbCrLf
            ' This is the same B_8154_set_inp call as the in-position logic cases above, carrying
            ' both inp_enable and inp_logic.
            Case "grp_inp_enable_0"
                ' Here inp_enable carries the new choice and inp_logic is re-sent as stored. For
                ' example, inp_logic holding 1 with enable 0 chosen gives the call (axis, 0, 1).
                txtfrmhelp = ""
                txtfrmhelp = txtfrmhelp + "inp_enable(intChoiceAxisNo) = 0                                                                           " & vbCrLf
                txtfrmhelp = txtfrmhelp + "                                                                                                          " & vbCrLf
                txtfrmhelp = txtfrmhelp + " B_8154_set_inp(intChoiceAxisNo, inp_enable(intChoiceAxisNo), inp_logic(intChoiceAxisNo))                 " & vbCrLf
            ' The grp_inp_enable_1 handler assigns inp_enable = 1 and then issues exactly this
            ' call, so this sample shows the code that handler runs.
            Case "grp_inp_enable_1"
                txtfrmhelp = ""
                txtfrmhelp = txtfrmhelp + "inp_enable(intChoiceAxisNo) = 1                                                                           " & vbCrLf
                txtfrmhelp = txtfrmhelp + "                                                                                                          " & vbCrLf
                txtfrmhelp = txtfrmhelp + " B_8154_set_inp(intChoiceAxisNo, inp_enable(intChoiceAxisNo), inp_logic(intChoiceAxisNo))                 " & vbCrLf

            ' ERC logic, pulse width and mode all go through one B_8154_set_erc call, so each ERC
            ' case shows all three arguments.
            Case "grp_erc_logic_0"
                ' B_8154_set_erc takes logic, pulse width, then mode. For example, logic 0 chosen
                ' while ERC_Pulse_Width holds 3 and erc_mode holds 2 gives the call (axis, 0, 3,
                ' 2).
                txtfrmhelp = ""
                txtfrmhelp = txtfrmhelp + "erc_logic(intChoiceAxisNo) = 0                                                                                               " & vbCrLf
                txtfrmhelp = txtfrmhelp + "                                                                                                                             " & vbCrLf
                txtfrmhelp = txtfrmhelp + " B_8154_set_erc(intChoiceAxisNo, erc_logic(intChoiceAxisNo), ERC_Pulse_Width(intChoiceAxisNo), erc_mode(intChoiceAxisNo))    " & vbCrLf
            ' Both ERC logic samples match the grp_erc_logic handlers line for line: the choice is
            ' stored, then all three stored arrays are passed.
            Case "grp_erc_logic_1"
                txtfrmhelp = ""
                txtfrmhelp = txtfrmhelp + "erc_logic(intChoiceAxisNo) = 1                                                                                               " & vbCrLf
                txtfrmhelp = txtfrmhelp + "                                                                                                                             " & vbCrLf
                txtfrmhelp = txtfrmhelp + " B_8154_set_erc(intChoiceAxisNo, erc_logic(intChoiceAxisNo), ERC_Pulse_Width(intChoiceAxisNo), erc_mode(intChoiceAxisNo))    " & vbCrLf


            ' The pulse-width samples put the chosen width into the call as a literal rather than
            ' reading it back from ERC_Pulse_Width. The choices shown run from 0 to 6.
            Case "grp_ERC_Pulse_Width_0"
                ' The grp_ERC_Pulse_Width handlers pass the same literal as their samples, so the
                ' call shown and the call made agree. The literal equals the value just stored, so
                ' passing ERC_Pulse_Width instead would send the same number.
                txtfrmhelp = ""
                txtfrmhelp = txtfrmhelp + "ERC_Pulse_Width(intChoiceAxisNo) = 0                                                                             " & vbCrLf
                txtfrmhelp = txtfrmhelp + "                                                                                                          " & vbCrLf
                txtfrmhelp = txtfrmhelp + " B_8154_set_erc(intChoiceAxisNo, erc_logic(intChoiceAxisNo), 0, erc_mode(intChoiceAxisNo))                " & vbCrLf
            Case "grp_ERC_Pulse_Width_1"
                txtfrmhelp = ""
                txtfrmhelp = txtfrmhelp + "ERC_Pulse_Width(intChoiceAxisNo) = 1                                                             " & vbCrLf
                txtfrmhelp = txtfrmhelp + "                                                                                                 " & vbCrLf
                txtfrmhelp = txtfrmhelp + " B_8154_set_erc(intChoiceAxisNo, erc_logic(intChoiceAxisNo), 1, erc_mode(intChoiceAxisNo))       " & vbCrLf

            ' Widths 0 to 6 give seven cases, one per radio button. Each differs from its
            ' neighbours only in the digit on its assignment and call lines.
            Case "grp_ERC_Pulse_Width_2"
                txtfrmhelp = ""
                txtfrmhelp = txtfrmhelp + "ERC_Pulse_Width(intChoiceAxisNo) = 2                                                             " & vbCrLf
                txtfrmhelp = txtfrmhelp + "                                                                                                 " & vbCrLf
                txtfrmhelp = txtfrmhelp + " B_8154_set_erc(intChoiceAxisNo, erc_logic(intChoiceAxisNo), 2, erc_mode(intChoiceAxisNo))       " & vbCrLf
            Case "grp_ERC_Pulse_Width_3"
                txtfrmhelp = ""
                txtfrmhelp = txtfrmhelp + "ERC_Pulse_Width(intChoiceAxisNo) = 3                                                             " & vbCrLf
                txtfrmhelp = txtfrmhelp + "                                                                                                 " & vbCrLf
                txtfrmhelp = txtfrmhelp + " B_8154_set_erc(intChoiceAxisNo, erc_logic(intChoiceAxisNo), 3, erc_mode(intChoiceAxisNo))       " & vbCrLf
            Case "grp_ERC_Pulse_Width_4"
                txtfrmhelp = ""
                txtfrmhelp = txtfrmhelp + "ERC_Pulse_Width(intChoiceAxisNo) = 4                                                             " & vbCrLf
                txtfrmhelp = txtfrmhelp + "                                                                                                 " & vbCrLf
                txtfrmhelp = txtfrmhelp + " B_8154_set_erc(intChoiceAxisNo, erc_logic(intChoiceAxisNo), 4, erc_mode(intChoiceAxisNo))       " & vbCrLf
            Case "grp_ERC_Pulse_Width_5"
                txtfrmhelp = ""
                txtfrmhelp = txtfrmhelp + "ERC_Pulse_Width(intChoiceAxisNo) = 5                                                             " & vbCrLf
                txtfrmhelp = txtfrmhelp + "                                                                                                 " & vbCrLf
                txtfrmhelp = txtfrmhelp + " B_8154_set_erc(intChoiceAxisNo, erc_logic(intChoiceAxisNo), 5, erc_mode(intChoiceAxisNo))       " & vbCrLf
            ' For example, with erc_logic holding 1 and erc_mode holding 0, choosing width 6 shows
            ' the call (axis, 1, 6, 0).
            Case "grp_ERC_Pulse_Width_6"
                txtfrmhelp = ""
                txtfrmhelp = txtfrmhelp + "ERC_Pulse_Width(intChoiceAxisNo) = 6                                                             " & vbCrLf
                txtfrmhelp = txtfrmhelp + "                                                                                                 " & vbCrLf
                txtfrmhelp = txtfrmhelp + " B_8154_set_erc(intChoiceAxisNo, erc_logic(intChoiceAxisNo), 6, erc_mode(intChoiceAxisNo))       " & vbCrLf

            ' The ERC mode samples likewise pass the mode as a literal. The choices shown run from
            ' 0 to 3.
            Case "grp_erc_mode_0"
                ' For example, with erc_logic holding 1 and ERC_Pulse_Width holding 4, choosing
                ' mode 0 shows the call (axis, 1, 4, 0). The grp_erc_mode handlers pass the same
                ' literal in that last position.
                txtfrmhelp = ""
                txtfrmhelp = txtfrmhelp + "erc_mode(intChoiceAxisNo) = 0                                                                        " & vbCrLf
                txtfrmhelp = txtfrmhelp + "                                                                                                     " & vbCrLf
                txtfrmhelp = txtfrmhelp + " B_8154_set_erc(intChoiceAxisNo, erc_logic(intChoiceAxisNo), ERC_Pulse_Width(intChoiceAxisNo), 0)    " & vbCrLf
            Case "grp_erc_mode_1"
                txtfrmhelp = ""
                txtfrmhelp = txtfrmhelp + "erc_mode(intChoiceAxisNo) = 1                                                                        " & vbCrLf
                txtfrmhelp = txtfrmhelp + "                                                                                                     " & vbCrLf
                txtfrmhelp = txtfrmhelp + " B_8154_set_erc(intChoiceAxisNo, erc_logic(intChoiceAxisNo), ERC_Pulse_Width(intChoiceAxisNo), 1)    " & vbCrLf
            Case "grp_erc_mode_2"
                txtfrmhelp = ""
                txtfrmhelp = txtfrmhelp + "erc_mode(intChoiceAxisNo) = 2                                                                        " & vbCrLf
                txtfrmhelp = txtfrmhelp + "                                                                                                     " & vbCrLf
                txtfrmhelp = txtfrmhelp + " B_8154_set_erc(intChoiceAxisNo, erc_logic(intChoiceAxisNo), ERC_Pulse_Width(intChoiceAxisNo), 2)    " & vbCrLf
            ' Mode 3 is the highest of the four ERC modes shown, and its call differs from mode
            ' 0's only in that final literal.
            Case "grp_erc_mode_3"
                txtfrmhelp = ""
                txtfrmhelp = txtfrmhelp + "erc_mode(intChoiceAxisNo) = 3                                                                        " & vbCrLf
                txtfrmhelp = txtfrmhelp + "                                                                                                     " & vbCrLf
                txtfrmhelp = txtfrmhelp + " B_8154_set_erc(intChoiceAxisNo, erc_logic(intChoiceAxisNo), ERC_Pulse_Width(intChoiceAxisNo), 3)    " & vbCrLf

            ' Limit logic is sent alone in its own call, with no other per-axis value.
            Case "grp_LIMIT_Logic_0"
                ' The grp_LIMIT_Logic handlers run these two statements: they store 0 or 1, then
                ' pass LIMIT_Logic back rather than a literal.
                txtfrmhelp = ""
                txtfrmhelp = txtfrmhelp + "LIMIT_Logic(intChoiceAxisNo) = 0                             " & vbCrLf
                txtfrmhelp = txtfrmhelp + "                                                         " & vbCrLf
                txtfrmhelp = txtfrmhelp + " B_8154_set_limit_logic(intChoiceAxisNo, LIMIT_Logic(intChoiceAxisNo))" & vbCrLf
            Case "grp_LIMIT_Logic_1"
                txtfrmhelp = ""
                txtfrmhelp = txtfrmhelp + "LIMIT_Logic(intChoiceAxisNo) = 1                             " & vbCrLf
                txtfrmhelp = txtfrmhelp + "                                                         " & vbCrLf
                txtfrmhelp = txtfrmhelp + " B_8154_set_limit_logic(intChoiceAxisNo, LIMIT_Logic(intChoiceAxisNo))" & vbCrLf
            ' ORG logic and EZ logic share B_8154_set_home_config with Home_mode, ez_count and
            ' ERC_Out. Changing either one shows a call that re-sends all five per-axis values.
            Case "grp_org_logic_0"
                ' B_8154_set_home_config takes Home_mode, org_logic, ez_logic, ez_count, then
                ' ERC_Out. For example, org_logic 0 chosen with Home_mode 2, ez_logic 1, ez_count
                ' 0 and ERC_Out 1 stored gives the call (axis, 2, 0, 1, 0, 1).
                txtfrmhelp = ""
                txtfrmhelp = txtfrmhelp + "org_logic(intChoiceAxisNo) = 0                           " & vbCrLf
                txtfrmhelp = txtfrmhelp + "                                                         " & vbCrLf
                txtfrmhelp = txtfrmhelp + " B_8154_set_home_config(intChoiceAxisNo, Home_mode(intChoiceAxisNo), org_logic(intChoiceAxisNo), ez_logic(intChoiceAxisNo), ez_count(intChoiceAxisNo), ERC_Out(intChoiceAxisNo))" & vbCrLf
            Case "grp_org_logic_1"
                txtfrmhelp = ""
                txtfrmhelp = txtfrmhelp + "org_logic(intChoiceAxisNo) = 1                           " & vbCrLf
                txtfrmhelp = txtfrmhelp + "                                                         " & vbCrLf
                txtfrmhelp = txtfrmhelp + " B_8154_set_home_config(intChoiceAxisNo, Home_mode(intChoiceAxisNo), org_logic(intChoiceAxisNo), ez_logic(intChoiceAxisNo), ez_count(intChoiceAxisNo), ERC_Out(intChoiceAxisNo))" & vbCrLf

            ' ez_logic is the third of the five values, between org_logic and ez_count, so an EZ
            ' change alters only that position in an otherwise repeated call. For example, with
            ' the values above and ez_logic 0 chosen, the call is (axis, 2, 0, 0, 0, 1).
            Case "grp_EZ_logic_0"
                txtfrmhelp = ""
                txtfrmhelp = txtfrmhelp + "ez_logic(intChoiceAxisNo) = 0                            " & vbCrLf
                txtfrmhelp = txtfrmhelp + "                                                         " & vbCrLf
                txtfrmhelp = txtfrmhelp + " B_8154_set_home_config(intChoiceAxisNo, Home_mode(intChoiceAxisNo), org_logic(intChoiceAxisNo), ez_logic(intChoiceAxisNo), ez_count(intChoiceAxisNo), ERC_Out(intChoiceAxisNo))" & vbCrLf
            Case "grp_EZ_logic_1"
                txtfrmhelp = ""
                txtfrmhelp = txtfrmhelp + "ez_logic(intChoiceAxisNo) = 1                            " & vbCrLf
                txtfrmhelp = txtfrmhelp + "                                                         " & vbCrLf
                txtfrmhelp = txtfrmhelp + " B_8154_set_home_config(intChoiceAxisNo, Home_mode(intChoiceAxisNo), org_logic(intChoiceAxisNo), ez_logic(intChoiceAxisNo), ez_count(intChoiceAxisNo), ERC_Out(intChoiceAxisNo))" & vbCrLf
            ' The four sd_* groups (enable, logic, mode, latch) all show the same B_8154_set_sd
            ' line, and only the assignment above it differs.
            Case "grp_sd_enable_0"
                txtfrmhelp = ""
                txtfrmhelp = txtfrmhelp + "sd_enable(intChoiceAxisNo) = 0                           " & vbCrLf
                txtfrmhelp = txtfrmhelp + "                                                         " & vbCrLf
                txtfrmhelp = txtfrmhelp + " B_8154_set_sd(intChoiceAxisNo, sd_logic(intChoiceAxisNo), sd_latch(intChoiceAxisNo), sd_mode(intChoiceAxisNo))" & vbCrLf
            Case "grp_sd_enable_1"
                txtfrmhelp = ""
                txtfrmhelp = txtfrmhelp + "sd_enable(intChoiceAxisNo) = 1                           " & vbCrLf
                txtfrmhelp = txtfrmhelp + "                                                         " & vbCrLf
                txtfrmhelp = txtfrmhelp + " B_8154_set_sd(intChoiceAxisNo, sd_logic(intChoiceAxisNo), sd_latch(intChoiceAxisNo), sd_mode(intChoiceAxisNo))" & vbCrLf
            ' The grp_sd_logic, grp_sd_mode and grp_sd_latch handlers each store the choice and
            ' then run this same B_8154_set_sd call.
            Case "grp_sd_logic_0"
                txtfrmhelp = ""
                txtfrmhelp = txtfrmhelp + "sd_logic(intChoiceAxisNo) = 0                            " & vbCrLf
                txtfrmhelp = txtfrmhelp + "                                                         " & vbCrLf
                txtfrmhelp = txtfrmhelp + " B_8154_set_sd(intChoiceAxisNo, sd_logic(intChoiceAxisNo), sd_latch(intChoiceAxisNo), sd_mode(intChoiceAxisNo))" & vbCrLf
            Case "grp_sd_logic_1"
                txtfrmhelp = ""
                txtfrmhelp = txtfrmhelp + "sd_logic(intChoiceAxisNo) = 1                            " & vbCrLf
                txtfrmhelp = txtfrmhelp + "                                                         " & vbCrLf
                txtfrmhelp = txtfrmhelp + " B_8154_set_sd(intChoiceAxisNo, sd_logic(intChoiceAxisNo), sd_latch(intChoiceAxisNo), sd_mode(intChoiceAxisNo))" & vbCrLf
            ' For example, sd_mode 1 chosen while sd_logic holds 0 and sd_latch holds 1 gives the
            ' call (axis, 0, 1, 1), with the latch value in the third position.
            Case "grp_sd_mode_0"
                txtfrmhelp = ""
                txtfrmhelp = txtfrmhelp + "sd_mode(intChoiceAxisNo) = 0                             " & vbCrLf
                txtfrmhelp = txtfrmhelp + "                                                         " & vbCrLf
                txtfrmhelp = txtfrmhelp + " B_8154_set_sd(intChoiceAxisNo, sd_logic(intChoiceAxisNo), sd_latch(intChoiceAxisNo), sd_mode(intChoiceAxisNo))" & vbCrLf
            Case "grp_sd_mode_1"
                txtfrmhelp = ""
                txtfrmhelp = txtfrmhelp + "sd_mode(intChoiceAxisNo) = 1                             " & vbCrLf
                txtfrmhelp = txtfrmhelp + "                                                         " & vbCrLf
                txtfrmhelp = txtfrmhelp + " B_8154_set_sd(intChoiceAxisNo, sd_logic(intChoiceAxisNo), sd_latch(intChoiceAxisNo), sd_mode(intChoiceAxisNo))" & vbCrLf
            Case "grp_sd_latch_0"
                txtfrmhelp = ""
                txtfrmhelp = txtfrmhelp + "sd_latch(intChoiceAxisNo) = 0                            " & vbCrLf
                txtfrmhelp = txtfrmhelp + "                                                         " & vbCrLf
                txtfrmhelp = txtfrmhelp + " B_8154_set_sd(intChoiceAxisNo, sd_logic(intChoiceAxisNo), sd_latch(intChoiceAxisNo), sd_mode(intChoiceAxisNo))" & vbCrLf
            Case "grp_sd_latch_1"
                txtfrmhelp = ""
                txtfrmhelp = txtfrmhelp + "sd_latch(intChoiceAxisNo) = 1                            " & vbCrLf
                txtfrmhelp = txtfrmhelp + "                                                         " & vbCrLf
                txtfrmhelp = txtfrmhelp + " B_8154_set_sd(intChoiceAxisNo, sd_logic(intChoiceAxisNo), sd_latch(intChoiceAxisNo), sd_mode(intChoiceAxisNo))" & vbCrLf

            ' Latch logic and latch source each have a separate call, unlike the alarm, ERC and
            ' home groups, which share one.
            Case "grp_ltc_logic_0"
                ' Each latch sample passes only the axis and one stored value, so a latch logic
                ' change does not alter the latch source sent to the driver, and a source change
                ' does not alter the logic.
                txtfrmhelp = ""
                txtfrmhelp = txtfrmhelp + "ltc_logic(intChoiceAxisNo) = 0                                    " & vbCrLf
                txtfrmhelp = txtfrmhelp + "                                                                  " & vbCrLf
                txtfrmhelp = txtfrmhelp + " B_8154_set_ltc_logic(intChoiceAxisNo, ltc_logic(intChoiceAxisNo))" & vbCrLf
            Case "grp_ltc_logic_1"
                txtfrmhelp = ""
                txtfrmhelp = txtfrmhelp + "ltc_logic(intChoiceAxisNo) = 1                                    " & vbCrLf
                txtfrmhelp = txtfrmhelp + "                                                                  " & vbCrLf
                txtfrmhelp = txtfrmhelp + " B_8154_set_ltc_logic(intChoiceAxisNo, ltc_logic(intChoiceAxisNo))" & vbCrLf
            ' The case label and the array use the short name ltc_src, while the call is
            ' B_8154_set_latch_source. The label has to match the control name, not the call.
            Case "grp_ltc_src_0"
                txtfrmhelp = ""
                txtfrmhelp = txtfrmhelp + "ltc_src(intChoiceAxisNo) = 0                                    " & vbCrLf
                txtfrmhelp = txtfrmhelp + "                                                                  " & vbCrLf
                txtfrmhelp = txtfrmhelp + " B_8154_set_latch_source(intChoiceAxisNo, ltc_src(intChoiceAxisNo))" & vbCrLf
            Case "grp_ltc_src_1"
                txtfrmhelp = ""
                txtfrmhelp = txtfrmhelp + "ltc_src(intChoiceAxisNo) = 1                                    " & vbCrLf
                txtfrmhelp = txtfrmhelp + "                                                                  " & vbCrLf
                txtfrmhelp = txtfrmhelp + " B_8154_set_latch_source(intChoiceAxisNo, ltc_src(intChoiceAxisNo))" & vbCrLf

            ' PCS logic is sent alone, 0 or 1.
            Case "grp_pcs_logic_0"
                txtfrmhelp = ""
                txtfrmhelp = txtfrmhelp + "pcs_logic(intChoiceAxisNo) = 0                                    " & vbCrLf
                txtfrmhelp = txtfrmhelp + "                                                                  " & vbCrLf
                txtfrmhelp = txtfrmhelp + " B_8154_set_pcs_logic(intChoiceAxisNo, pcs_logic(intChoiceAxisNo))" & vbCrLf
            Case "grp_pcs_logic_1"
                txtfrmhelp = ""
                txtfrmhelp = txtfrmhelp + "pcs_logic(intChoiceAxisNo) = 1                                    " & vbCrLf
                txtfrmhelp = txtfrmhelp + "                                                                  " & vbCrLf
                txtfrmhelp = txtfrmhelp + " B_8154_set_pcs_logic(intChoiceAxisNo, pcs_logic(intChoiceAxisNo))" & vbCrLf
            ' Next_Card and Next_Axis produce a single line with no vbCrLf, assigning txtfrmhelp
            ' directly instead of clearing and appending.
            Case "Next_Card"
                ' The sample shows only the increment by one and carries no test against a highest
                ' card number.
                txtfrmhelp = "intChoiceCardNo = intChoiceCardNo + 1"

            ' Only the index step is shown. No driver call is part of this sample.
            Case "Next_Axis"
                txtfrmhelp = "intChoiceAxisNo = intChoiceAxisNo + 1"

            ' Pulse output mode has eight choices, 0 to 7, each sent alone with
            ' B_8154_set_pls_outmode.
            Case "grp_PLS_outmode_0"
                ' The grp_PLS_outmode handlers run this same pair of statements for each value
                ' from 0 to 7: they store the choice and pass PLS_outmode back.
                txtfrmhelp = ""
                txtfrmhelp = txtfrmhelp + "PLS_outmode(intChoiceAxisNo) = 0                                      " & vbCrLf
                txtfrmhelp = txtfrmhelp + "                                                                            " & vbCrLf
                txtfrmhelp = txtfrmhelp + " B_8154_set_pls_outmode(intChoiceAxisNo, PLS_outmode(intChoiceAxisNo))" & vbCrLf

            ' This call line starts with two spaces rather than one, which only shifts it one
            ' column to the right in the display.
            Case "grp_PLS_outmode_1"
                txtfrmhelp = ""
                txtfrmhelp = txtfrmhelp + "PLS_outmode(intChoiceAxisNo) = 1                                       " & vbCrLf
                txtfrmhelp = txtfrmhelp + "                                                                             " & vbCrLf
                txtfrmhelp = txtfrmhelp + "  B_8154_set_pls_outmode(intChoiceAxisNo, PLS_outmode(intChoiceAxisNo))" & vbCrLf
            Case "grp_PLS_outmode_2"
                txtfrmhelp = ""
                txtfrmhelp = txtfrmhelp + "PLS_outmode(intChoiceAxisNo) = 2                                      " & vbCrLf
                txtfrmhelp = txtfrmhelp + "                                                                            " & vbCrLf
                txtfrmhelp = txtfrmhelp + " B_8154_set_pls_outmode(intChoiceAxisNo, PLS_outmode(intChoiceAxisNo))" & vbCrLf
            Case "grp_PLS_outmode_3"
                txtfrmhelp = ""
                txtfrmhelp = txtfrmhelp + "PLS_outmode(intChoiceAxisNo) = 3                                      " & vbCrLf
                txtfrmhelp = txtfrmhelp + "                                                                            " & vbCrLf
                txtfrmhelp = txtfrmhelp + " B_8154_set_pls_outmode(intChoiceAxisNo, PLS_outmode(intChoiceAxisNo))" & vbCrLf
            Case "grp_PLS_outmode_4"
                txtfrmhelp = ""
                txtfrmhelp = txtfrmhelp + "PLS_outmode(intChoiceAxisNo) = 4                                      " & vbCrLf
                txtfrmhelp = txtfrmhelp + "                                                                            " & vbCrLf
                txtfrmhelp = txtfrmhelp + " B_8154_set_pls_outmode(intChoiceAxisNo, PLS_outmode(intChoiceAxisNo))" & vbCrLf
            Case "grp_PLS_outmode_5"
                txtfrmhelp = ""
                txtfrmhelp = txtfrmhelp + "PLS_outmode(intChoiceAxisNo) = 5                                      " & vbCrLf
                txtfrmhelp = txtfrmhelp + "                                                                            " & vbCrLf
                txtfrmhelp = txtfrmhelp + " B_8154_set_pls_outmode(intChoiceAxisNo, PLS_outmode(intChoiceAxisNo))" & vbCrLf
            Case "grp_PLS_outmode_6"
                txtfrmhelp = ""
                txtfrmhelp = txtfrmhelp + "PLS_outmode(intChoiceAxisNo) = 6                                      " & vbCrLf
                txtfrmhelp = txtfrmhelp + "                                                                            " & vbCrLf
                txtfrmhelp = txtfrmhelp + " B_8154_set_pls_outmode(intChoiceAxisNo, PLS_outmode(intChoiceAxisNo))" & vbCrLf
            Case "grp_PLS_outmode_7"
                txtfrmhelp = ""
                txtfrmhelp = txtfrmhelp + "PLS_outmode(intChoiceAxisNo) = 7                                      " & vbCrLf
                txtfrmhelp = txtfrmhelp + "                                                                            " & vbCrLf
                txtfrmhelp = txtfrmhelp + " B_8154_set_pls_outmode(intChoiceAxisNo, PLS_outmode(intChoiceAxisNo))" & vbCrLf

            ' Feedback source has two choices, 0 and 1, each sent alone.
            Case "grp_Feedback_Src_0"
                ' The grp_Feedback_Src handlers run these two statements: they store 0 or 1 and
                ' pass Feedback_Src back to B_8154_set_feedback_src.
                txtfrmhelp = ""
                txtfrmhelp = txtfrmhelp + "Feedback_Src(intChoiceAxisNo) = 0                                       " & vbCrLf
                txtfrmhelp = txtfrmhelp + "                                                                              " & vbCrLf
                txtfrmhelp = txtfrmhelp + " B_8154_set_feedback_src(intChoiceAxisNo, Feedback_Src(intChoiceAxisNo))" & vbCrLf
            Case "grp_Feedback_Src_1"
                txtfrmhelp = ""
                txtfrmhelp = txtfrmhelp + "Feedback_Src(intChoiceAxisNo) = 1                                       " & vbCrLf
                txtfrmhelp = txtfrmhelp + "                                                                              " & vbCrLf
                txtfrmhelp = txtfrmhelp + " B_8154_set_feedback_src(intChoiceAxisNo, Feedback_Src(intChoiceAxisNo))" & vbCrLf
            ' For text-box settings the sample shows a CDbl conversion of the box's text. The
            ' sample is fixed text and does not contain the number currently typed.
            Case "txt_move_ratio"
                ' The running txt_move_ratio handler does more than this sample. It shows a
                ' message for a lone "-", skips zero or negative values, and restores the stored
                ' ratio on non-numeric text before making the call.
                txtfrmhelp = ""
                txtfrmhelp = txtfrmhelp + "move_ratio(intChoiceAxisNo) = CDbl(txt_move_ratio.Text)             " & vbCrLf
                txtfrmhelp = txtfrmhelp + "                                                                    " & vbCrLf
                txtfrmhelp = txtfrmhelp + " B_8154_set_move_ratio(intChoiceAxisNo, move_ratio(intChoiceAxisNo))" & vbCrLf
            ' Pulse input mode (0 to 3) and PLS_logic go through one B_8154_set_pls_iptmode call,
            ' so these cases and the PLS_logic cases show the same second line.
            Case "grp_PLS_Iptmode_0"
                ' B_8154_set_pls_iptmode takes input mode before logic. For example, mode 2 chosen
                ' while PLS_logic holds 1 gives the call (axis, 2, 1).
                txtfrmhelp = ""
                txtfrmhelp = txtfrmhelp + "PLS_Iptmode(intChoiceAxisNo) = 0                                                                          " & vbCrLf
                txtfrmhelp = txtfrmhelp + "                                                                                                               " & vbCrLf
                txtfrmhelp = txtfrmhelp + " B_8154_set_pls_iptmode(intChoiceAxisNo, PLS_Iptmode(intChoiceAxisNo), PLS_logic(intChoiceAxisNo))" & vbCrLf

            Case "grp_PLS_Iptmode_1"
                txtfrmhelp = ""
                txtfrmhelp = txtfrmhelp + "PLS_Iptmode(intChoiceAxisNo) = 1                                                                          " & vbCrLf
                txtfrmhelp = txtfrmhelp + "                                                                                                               " & vbCrLf
                txtfrmhelp = txtfrmhelp + " B_8154_set_pls_iptmode(intChoiceAxisNo, PLS_Iptmode(intChoiceAxisNo), PLS_logic(intChoiceAxisNo))" & vbCrLf
            Case "grp_PLS_Iptmode_2"
                txtfrmhelp = ""
                txtfrmhelp = txtfrmhelp + "PLS_Iptmode(intChoiceAxisNo) = 2                                                                          " & vbCrLf
                txtfrmhelp = txtfrmhelp + "                                                                                                               " & vbCrLf
                txtfrmhelp = txtfrmhelp + " B_8154_set_pls_iptmode(intChoiceAxisNo, PLS_Iptmode(intChoiceAxisNo), PLS_logic(intChoiceAxisNo))" & vbCrLf
            Case "grp_PLS_Iptmode_3"
                txtfrmhelp = ""
                txtfrmhelp = txtfrmhelp + "PLS_Iptmode(intChoiceAxisNo) = 3                                                                          " & vbCrLf
                txtfrmhelp = txtfrmhelp + "                                                                                                               " & vbCrLf
                txtfrmhelp = txtfrmhelp + " B_8154_set_pls_iptmode(intChoiceAxisNo, PLS_Iptmode(intChoiceAxisNo), PLS_logic(intChoiceAxisNo))" & vbCrLf

            ' Changing PLS_logic re-sends the current PLS_Iptmode with it.
            Case "grp_PLS_logic_0"
                ' The grp_PLS_logic_0 handler stores 0 and makes this call. The value-1 case below
                ' has the same form with the digit changed.
                txtfrmhelp = ""
                txtfrmhelp = txtfrmhelp + "PLS_logic(intChoiceAxisNo) = 0                                                                         " & vbCrLf
                txtfrmhelp = txtfrmhelp + "                                                                                                               " & vbCrLf
                txtfrmhelp = txtfrmhelp + " B_8154_set_pls_iptmode(intChoiceAxisNo, PLS_Iptmode(intChoiceAxisNo), PLS_logic(intChoiceAxisNo))" & vbCrLf
            Case "grp_PLS_logic_1"
                txtfrmhelp = ""
                txtfrmhelp = txtfrmhelp + "PLS_logic(intChoiceAxisNo) = 1                                                                         " & vbCrLf
                txtfrmhelp = txtfrmhelp + "                                                                                                               " & vbCrLf
                txtfrmhelp = txtfrmhelp + " B_8154_set_pls_iptmode(intChoiceAxisNo, PLS_Iptmode(intChoiceAxisNo), PLS_logic(intChoiceAxisNo))" & vbCrLf

            ' Bit 0: 2 ^ 0 = 1. This case sits apart from the other interrupt-factor cases but
            ' uses the same clear/set pattern.
            Case "grp_chk_int_factor_0"
                txtfrmhelp = ""
                ' For example, with only box 0 checked the mask sent is 1, and unchecking it gives
                ' 1 - (1 And 1) = 0.
                txtfrmhelp = txtfrmhelp + "temp = 2 ^ 0                                                                                              " & vbCrLf
                txtfrmhelp = txtfrmhelp + "                                                                                                          " & vbCrLf
                txtfrmhelp = txtfrmhelp + "If grp_chk_int_factor_0.CheckState = 0 Then                                                               " & vbCrLf
                txtfrmhelp = txtfrmhelp + "    int_factor(intChoiceAxisNo) = int_factor(intChoiceAxisNo) - cint(int_factor(intChoiceAxisNo) And temp)" & vbCrLf
                txtfrmhelp = txtfrmhelp + "ElseIf grp_chk_int_factor_0.CheckState = 1 Then                                                           " & vbCrLf
                txtfrmhelp = txtfrmhelp + "    int_factor(intChoiceAxisNo) = int_factor(intChoiceAxisNo) Or temp                                     " & vbCrLf
                txtfrmhelp = txtfrmhelp + "End If                                                                                                    " & vbCrLf
                txtfrmhelp = txtfrmhelp + "                                                                                                          " & vbCrLf
                txtfrmhelp = txtfrmhelp + " B_8154_set_int_factor(intChoiceAxisNo, int_factor(intChoiceAxisNo))                                      " & vbCrLf

            ' The upper and lower soft limits are sent together, so editing one re-sends the
            ' other's current value.
            Case "set_soft_PLUS_Limit"
                ' Both soft-limit samples convert with CDbl, which follows the current culture's
                ' number format. The plus limit comes before the negative one in the call. For
                ' example, PLUS_Limit 1000 and NEG_Limit -1000 give (axis, 1000, -1000).
                txtfrmhelp = ""
                txtfrmhelp = txtfrmhelp + "PLUS_Limit(intChoiceAxisNo) = CDbl(set_soft_PLUS_Limit.Text)                                   " & vbCrLf
                txtfrmhelp = txtfrmhelp + "                                                                                               " & vbCrLf
                txtfrmhelp = txtfrmhelp + "B_8154_set_soft_limit(intChoiceAxisNo, PLUS_Limit(intChoiceAxisNo), NEG_Limit(intChoiceAxisNo))" & vbCrLf
            Case "set_soft_NEG_Limit"
                txtfrmhelp = ""
                txtfrmhelp = txtfrmhelp + "NEG_Limit(intChoiceAxisNo) = CDbl(set_soft_NEG_Limit.Text)                                   " & vbCrLf
                txtfrmhelp = txtfrmhelp + "                                                                                               " & vbCrLf
                txtfrmhelp = txtfrmhelp + "B_8154_set_soft_limit(intChoiceAxisNo, PLUS_Limit(intChoiceAxisNo), NEG_Limit(intChoiceAxisNo))" & vbCrLf

            ' FA speed is sent alone, one value per axis, converted from its text box with CDbl
            ' like the soft limits.
            Case "Set_FA_Speed"
                txtfrmhelp = ""
                txtfrmhelp = txtfrmhelp + "FA_Speed(intChoiceAxisNo) = CDbl(Set_FA_Speed.Text)               " & vbCrLf
                txtfrmhelp = txtfrmhelp + "                                                                  " & vbCrLf
                txtfrmhelp = txtfrmhelp + "B_8154_set_fa_speed(intChoiceAxisNo, FA_Speed(intChoiceAxisNo))" & vbCrLf
            ' This sample uses B_8154_select_pin23_input, a different call from the
            ' B_8154_set_gpio_input_function samples further down, which pair a function choice
            ' with gpio_logic.
            Case "pin23_input"
                txtfrmhelp = ""
                txtfrmhelp = txtfrmhelp + "PIN32(intChoiceCardNo) = CDbl(pin23_input.Text)               " & vbCrLf
                txtfrmhelp = txtfrmhelp + "                                                                  " & vbCrLf
                txtfrmhelp = txtfrmhelp + "B_8154_select_pin23_input(intChoiceCardNo, PIN32(intChoiceCardNo))" & vbCrLf
            ' The pin selections are indexed by intChoiceCardNo, so they apply per card rather
            ' than per axis.
            Case "pin57_input"
                txtfrmhelp = ""
                txtfrmhelp = txtfrmhelp + "PIN57(intChoiceCardNo) = CDbl(pin57_input.Text)               " & vbCrLf
                txtfrmhelp = txtfrmhelp + "                                                                  " & vbCrLf
                txtfrmhelp = txtfrmhelp + "B_8154_select_pin57_input(intChoiceCardNo, PIN57(intChoiceCardNo))" & vbCrLf
            ' Disabling the soft limit uses a call that takes only the axis. Enabling passes
            ' Soft_Limit_mode, which is why the mode cases below show the enable call.
            Case "grp_el_enable_0"
                txtfrmhelp = ""
                txtfrmhelp = txtfrmhelp + "Soft_Limit_enable(intChoiceAxisNo) = 0                            " & vbCrLf
                txtfrmhelp = txtfrmhelp + "                                                                  " & vbCrLf
                txtfrmhelp = txtfrmhelp + "B_8154_disable_soft_limit(intChoiceAxisNo)                        " & vbCrLf
            ' Enabling re-sends the stored Soft_Limit_mode. For example, with mode 2 stored the
            ' call is (axis, 2).
            Case "grp_el_enable_1"
                txtfrmhelp = ""
                txtfrmhelp = txtfrmhelp + "Soft_Limit_enable(intChoiceAxisNo) = 1                            " & vbCrLf
                txtfrmhelp = txtfrmhelp + "                                                                  " & vbCrLf
                txtfrmhelp = txtfrmhelp + "B_8154_enable_soft_limit(intChoiceAxisNo, Soft_Limit_mode(intChoiceAxisNo))                       " & vbCrLf

            ' Soft limit mode has three choices, 0 to 2, and each is shown through
            ' B_8154_enable_soft_limit carrying the mode.
            Case "set_Soft_Limit_mode_0"
                txtfrmhelp = ""
                txtfrmhelp = txtfrmhelp + "Soft_Limit_mode(intChoiceAxisNo) = 0                            " & vbCrLf
                txtfrmhelp = txtfrmhelp + "                                                                  " & vbCrLf
                txtfrmhelp = txtfrmhelp + "B_8154_enable_soft_limit(intChoiceAxisNo, Soft_Limit_mode(intChoiceAxisNo))" & vbCrLf
            Case "set_Soft_Limit_mode_1"
                txtfrmhelp = ""
                txtfrmhelp = txtfrmhelp + "Soft_Limit_mode(intChoiceAxisNo) = 1                            " & vbCrLf
                txtfrmhelp = txtfrmhelp + "                                                                  " & vbCrLf
                txtfrmhelp = txtfrmhelp + "B_8154_enable_soft_limit(intChoiceAxisNo, Soft_Limit_mode(intChoiceAxisNo))" & vbCrLf
            Case "set_Soft_Limit_mode_2"
                txtfrmhelp = ""
                txtfrmhelp = txtfrmhelp + "Soft_Limit_mode(intChoiceAxisNo) = 2                            " & vbCrLf
                txtfrmhelp = txtfrmhelp + "                                                                  " & vbCrLf
                txtfrmhelp = txtfrmhelp + "B_8154_enable_soft_limit(intChoiceAxisNo, Soft_Limit_mode(intChoiceAxisNo))" & vbCrLf

            ' The GPIO input function (0 to 5) and gpio_logic go through one call that takes both
            ' the card number and the axis number.
            Case "Set_gpio_input_0"
                ' These cases are the ones the Set_gpio_input MouseDown handlers request on a
                ' right click, each passing its own control name. Those handlers return early
                ' unless DefInstance.IsInitializing is True, so the help text changes only then.
                txtfrmhelp = ""
                ' Function choices 0 to 5 are stored in PIN23 per axis. The matching
                ' CheckedChanged handlers write the same value before sending it with gpio_logic.
                txtfrmhelp = txtfrmhelp + "PIN23(intChoiceAxisNo) = 0                           " & vbCrLf
                txtfrmhelp = txtfrmhelp + "                                                                  " & vbCrLf
                txtfrmhelp = txtfrmhelp + "B_8154_set_gpio_input_function(intChoiceCardNo, intChoiceAxisNo, PIN23(intChoiceAxisNo), gpio_logic(intChoiceAxisNo))" & vbCrLf
            Case "Set_gpio_input_1"
                txtfrmhelp = ""
                txtfrmhelp = txtfrmhelp + "PIN23(intChoiceAxisNo) = 1                           " & vbCrLf
                txtfrmhelp = txtfrmhelp + "                                                                  " & vbCrLf
                txtfrmhelp = txtfrmhelp + "B_8154_set_gpio_input_function(intChoiceCardNo, intChoiceAxisNo, PIN23(intChoiceAxisNo), gpio_logic(intChoiceAxisNo))" & vbCrLf
            Case "Set_gpio_input_2"
                txtfrmhelp = ""
                txtfrmhelp = txtfrmhelp + "PIN23(intChoiceAxisNo) = 2                           " & vbCrLf
                txtfrmhelp = txtfrmhelp + "                                                                  " & vbCrLf
                txtfrmhelp = txtfrmhelp + "B_8154_set_gpio_input_function(intChoiceCardNo, intChoiceAxisNo, PIN23(intChoiceAxisNo), gpio_logic(intChoiceAxisNo))" & vbCrLf
            Case "Set_gpio_input_3"
                txtfrmhelp = ""
                txtfrmhelp = txtfrmhelp + "PIN23(intChoiceAxisNo) = 3                           " & vbCrLf
                txtfrmhelp = txtfrmhelp + "                                                                  " & vbCrLf
                txtfrmhelp = txtfrmhelp + "B_8154_set_gpio_input_function(intChoiceCardNo, intChoiceAxisNo, PIN23(intChoiceAxisNo), gpio_logic(intChoiceAxisNo))" & vbCrLf
            Case "Set_gpio_input_4"
                txtfrmhelp = ""
                txtfrmhelp = txtfrmhelp + "PIN23(intChoiceAxisNo) = 4                           " & vbCrLf
                txtfrmhelp = txtfrmhelp + "                                                                  " & vbCrLf
                txtfrmhelp = txtfrmhelp + "B_8154_set_gpio_input_function(intChoiceCardNo, intChoiceAxisNo, PIN23(intChoiceAxisNo), gpio_logic(intChoiceAxisNo))" & vbCrLf
            Case "Set_gpio_input_5"
                txtfrmhelp = ""
                txtfrmhelp = txtfrmhelp + "PIN23(intChoiceAxisNo) = 5                           " & vbCrLf
                txtfrmhelp = txtfrmhelp + "                                                                  " & vbCrLf
                txtfrmhelp = txtfrmhelp + "B_8154_set_gpio_input_function(intChoiceCardNo, intChoiceAxisNo, PIN23(intChoiceAxisNo), gpio_logic(intChoiceAxisNo))" & vbCrLf
            ' A logic change shows the same B_8154_set_gpio_input_function line as a function
            ' choice.
            Case "grp_gpio_logic_0"
                ' The grp_gpio_logic MouseDown handlers pass "grp_gpio_logic_0" and
                ' "grp_gpio_logic_1", which select these two cases. For example, gpio_logic 0
                ' chosen while PIN23 holds 3 shows a call carrying 3 and then 0 after the two
                ' index arguments.
                txtfrmhelp = ""
                txtfrmhelp = txtfrmhelp + "gpio_logic(intChoiceAxisNo) = 0                           " & vbCrLf
                txtfrmhelp = txtfrmhelp + "                                                                  " & vbCrLf
                txtfrmhelp = txtfrmhelp + "B_8154_set_gpio_input_function(intChoiceCardNo, intChoiceAxisNo, PIN23(intChoiceAxisNo), gpio_logic(intChoiceAxisNo))" & vbCrLf
            Case "grp_gpio_logic_1"
                txtfrmhelp = ""
                txtfrmhelp = txtfrmhelp + "gpio_logic(intChoiceAxisNo) = 1                           " & vbCrLf
                txtfrmhelp = txtfrmhelp + "                                                                  " & vbCrLf
                txtfrmhelp = txtfrmhelp + "B_8154_set_gpio_input_function(intChoiceCardNo, intChoiceAxisNo, PIN23(intChoiceAxisNo), gpio_logic(intChoiceAxisNo))" & vbCrLf

        End Select
        ' The text box is overwritten on every call. If no case matched, txtfrmhelp still holds
        ' its earlier text, so the window shows the previous sample again.
        frmhelpa.TextBox1.Text = txtfrmhelp
    End Sub

#End Region


End Class
