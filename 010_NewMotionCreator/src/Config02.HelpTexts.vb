Option Strict Off
Option Explicit On
Partial Friend Class Config02
	Inherits System.Windows.Forms.Form
	''' <summary>
	''' Builds the help text for one dialog option, keyed by the option's name, and shows it in the
	''' help window. Each text is the assignment that option makes, a blank line, then the card call
	''' that sends it.
	''' </summary>
	Private Sub frmhelp_txt(ByVal sendbox As String)
		
		' Select Case takes the first label that matches, so a new label that repeats an existing
		' one would never be reached. A key that matches no label leaves txtfrmhelp unchanged, and
		' the previous text is shown again.
		Select Case sendbox
			' Alarm logic and alarm mode go to the card in the same B_8102_set_alm call, so
			' changing either one re-sends both from the per-axis arrays.
			Case "grp_alm_logic_0"
				' txtfrmhelp is a field and keeps its value between calls. Clearing it first stops
				' the last option's text from being appended to.
				txtfrmhelp = ""
				
				' Chr(13) & Chr(10) is CR LF, the line break a multiline Windows Forms TextBox
				' needs. A bare line feed would not start a new line there.
				txtfrmhelp = txtfrmhelp & "alm_logic(intChoiceAxisNo) = 0                                                         " & Chr(13) & Chr(10)
				' The padded blank line sets the assignment apart from the call. The trailing
				' spaces only change how the text looks.
				txtfrmhelp = txtfrmhelp & "                                                                                       " & Chr(13) & Chr(10)
				' The call is shown with both per-axis array entries rather than the literal just
				' assigned. The text therefore tells the reader that the card gets the new logic
				' value together with whatever alm_mode already holds for that axis. This method
				' only builds text: neither the assignment nor the call written in the string runs
				' here.
				txtfrmhelp = txtfrmhelp & " B_8102_set_alm(intChoiceAxisNo, alm_logic(intChoiceAxisNo), alm_mode(intChoiceAxisNo))" & Chr(13) & Chr(10)
				
			' A key of "grp_alm_logic_1" lands here. It builds the same three lines as the 0 case
			' with 1 in the assignment, so the two help texts differ by a single character.
			Case "grp_alm_logic_1"
				txtfrmhelp = ""
				
				' Together with the lines below, the text for this key is
				' "alm_logic(intChoiceAxisNo) = 1", a padded blank line, then the set_alm call.
				' Each one ends in CR LF, so the box also shows an empty line after the call.
				txtfrmhelp = txtfrmhelp & "alm_logic(intChoiceAxisNo) = 1                                                         " & Chr(13) & Chr(10)
				txtfrmhelp = txtfrmhelp & "                                                                                       " & Chr(13) & Chr(10)
				' The call reads the logic back from alm_logic, so in the shown sequence the
				' assignment has to come first. If the call came first, the card would receive the
				' axis's previous logic value instead of the one just chosen.
				txtfrmhelp = txtfrmhelp & " B_8102_set_alm(intChoiceAxisNo, alm_logic(intChoiceAxisNo), alm_mode(intChoiceAxisNo))" & Chr(13) & Chr(10)
				
			' The mode cases show the same call as the logic cases, because both values are passed
			' together.
			Case "grp_alm_mode_0"
				' Here the mode changes and the logic is read from alm_logic, the mirror image of
				' the logic cases. Whichever of the pair is set last, the call carries both
				' current values for the axis.
				txtfrmhelp = ""
				
				txtfrmhelp = txtfrmhelp & "alm_mode(intChoiceAxisNo) = 0                                                          " & Chr(13) & Chr(10)
				txtfrmhelp = txtfrmhelp & "                                                                                       " & Chr(13) & Chr(10)
				' Worked through: if alm_logic holds 1 for the chosen axis and this key sets mode
				' 0, the call in the text sends set_alm(axis, 1, 0). The logic is always the
				' second argument and the mode the third.
				txtfrmhelp = txtfrmhelp & " B_8102_set_alm(intChoiceAxisNo, alm_logic(intChoiceAxisNo), alm_mode(intChoiceAxisNo))" & Chr(13) & Chr(10)
				
			' Mode 1 with a stored logic of 0 would send set_alm(axis, 0, 1). That is the same
			' call as choosing logic 0 while the mode is already 1.
			Case "grp_alm_mode_1"
				txtfrmhelp = ""
				
				txtfrmhelp = txtfrmhelp & "alm_mode(intChoiceAxisNo) = 1                                                          " & Chr(13) & Chr(10)
				txtfrmhelp = txtfrmhelp & "                                                                                       " & Chr(13) & Chr(10)
				' The call is identical in all four alarm cases. Only the assignment above it
				' tells which option was picked.
				txtfrmhelp = txtfrmhelp & " B_8102_set_alm(intChoiceAxisNo, alm_logic(intChoiceAxisNo), alm_mode(intChoiceAxisNo))" & Chr(13) & Chr(10)
				
			' B_8102_set_inp takes enable before logic, the reverse of the order these cases
			' appear in. Every inp case shows both values.
			Case "grp_inp_logic_0"
				' The inp pair is read from two arrays, inp_enable and inp_logic. Both are indexed
				' by the axis number, so one axis's choice never touches another axis's entries.
				txtfrmhelp = ""
				
				txtfrmhelp = txtfrmhelp & "inp_logic(intChoiceAxisNo) = 0                                                           " & Chr(13) & Chr(10)
				txtfrmhelp = txtfrmhelp & "                                                                                         " & Chr(13) & Chr(10)
				' Worked through: with inp_enable holding 1 and this key setting logic 0, the
				' text's call is set_inp(axis, 1, 0). The new logic value lands in the third
				' argument, not the second.
				txtfrmhelp = txtfrmhelp & " B_8102_set_inp(intChoiceAxisNo, inp_enable(intChoiceAxisNo), inp_logic(intChoiceAxisNo))" & Chr(13) & Chr(10)
				
			' Logic 1 builds the same text with a 1 in the assignment. A stored enable of 0 would
			' then give set_inp(axis, 0, 1).
			Case "grp_inp_logic_1"
				txtfrmhelp = ""
				
				txtfrmhelp = txtfrmhelp & "inp_logic(intChoiceAxisNo) = 1                                                           " & Chr(13) & Chr(10)
				txtfrmhelp = txtfrmhelp & "                                                                                         " & Chr(13) & Chr(10)
				txtfrmhelp = txtfrmhelp & " B_8102_set_inp(intChoiceAxisNo, inp_enable(intChoiceAxisNo), inp_logic(intChoiceAxisNo))" & Chr(13) & Chr(10)
				
			' These checkboxes each stand for one bit of int_factor, but a box's number is not its
			' bit number. Boxes 12, 11 and 10 map to bits 16, 15 and 14. Boxes 9, 8 and 7 map to
			' bits 12, 11 and 10. Boxes 6, 5, 4 and 3 map to bits 7, 6, 5 and 4. Boxes 2, 1 and 0
			' map to bits 2, 1 and 0. Bits 3, 8, 9 and 13 have no box.
			Case "grp_chk_int_factor_12"
				' Each checkbox case builds nine lines: the mask, a blank, the five-line If block,
				' a second blank, and the card call. Clearing first matters just as much here,
				' because appending nine lines to an earlier text would mix two options in the
				' box.
				txtfrmhelp = ""
				
				' 2 ^ 16 = 65536, the single bit this box controls.
				txtfrmhelp = txtfrmhelp & "temp = 2 ^ 16                                                                                             " & Chr(13) & Chr(10)
				txtfrmhelp = txtfrmhelp & "                                                                                                          " & Chr(13) & Chr(10)
				' Unchecked (0) clears the bit and checked (1) sets it. Any other CheckState, such
				' as indeterminate, leaves int_factor alone in the shown sequence.
				txtfrmhelp = txtfrmhelp & "If grp_chk_int_factor_12.CheckState = 0 Then                                                              " & Chr(13) & Chr(10)
				' Subtracting the masked bit clears it only when it is set. With int_factor =
				' 65540 (65536 + 4), this gives 65540 - 65536 = 4. With int_factor = 4 the mask is
				' 0, so the value stays 4.
				txtfrmhelp = txtfrmhelp & "    int_factor(intChoiceAxisNo) = int_factor(intChoiceAxisNo) - cint(int_factor(intChoiceAxisNo) And temp)" & Chr(13) & Chr(10)
				' The text compares CheckState with the numbers 0 and 1 rather than the names
				' CheckState.Unchecked and CheckState.Checked. Windows Forms gives those names
				' exactly those values, and Indeterminate is 2.
				txtfrmhelp = txtfrmhelp & "ElseIf grp_chk_int_factor_12.CheckState = 1 Then                                                          " & Chr(13) & Chr(10)
				' Or sets the bit without touching the others. With int_factor = 4, this gives
				' 65540. If the bit is already set, the value does not change.
				txtfrmhelp = txtfrmhelp & "    int_factor(intChoiceAxisNo) = int_factor(intChoiceAxisNo) Or temp                                     " & Chr(13) & Chr(10)
				' The If block closes before the call, so in the shown sequence the call is
				' reached in every state. That includes an indeterminate box that changed nothing,
				' in which case the card simply gets the unchanged word again.
				txtfrmhelp = txtfrmhelp & "End If                                                                                                    " & Chr(13) & Chr(10)
				txtfrmhelp = txtfrmhelp & "                                                                                                          " & Chr(13) & Chr(10)
				' The whole int_factor word is sent, so every other checked bit goes with it.
				txtfrmhelp = txtfrmhelp & " B_8102_set_motion_int_factor(intChoiceAxisNo, int_factor(intChoiceAxisNo))                                      " & Chr(13) & Chr(10)
				
			' Box 11 follows the same nine-line pattern as box 12, with only the exponent and the
			' checkbox name changed.
			Case "grp_chk_int_factor_11"
				txtfrmhelp = ""
				
				' Box 11 maps to 2 ^ 15 = 32768.
				txtfrmhelp = txtfrmhelp & "temp = 2 ^ 15                                                                                             " & Chr(13) & Chr(10)
				txtfrmhelp = txtfrmhelp & "                                                                                                          " & Chr(13) & Chr(10)
				txtfrmhelp = txtfrmhelp & "If grp_chk_int_factor_11.CheckState = 0 Then                                                              " & Chr(13) & Chr(10)
				' Worked through for box 11: with int_factor = 32770 (32768 + 2), unchecking gives
				' 32770 - (32770 And 32768) = 32770 - 32768 = 2. With int_factor = 2 the masked
				' value is 0, so 2 stays 2, and the result never goes below zero.
				txtfrmhelp = txtfrmhelp & "    int_factor(intChoiceAxisNo) = int_factor(intChoiceAxisNo) - cint(int_factor(intChoiceAxisNo) And temp)" & Chr(13) & Chr(10)
				txtfrmhelp = txtfrmhelp & "ElseIf grp_chk_int_factor_11.CheckState = 1 Then                                                          " & Chr(13) & Chr(10)
				' Checking box 11 while int_factor holds 65536 (box 12 only) gives 65536 Or 32768
				' = 98304, with both bits now set.
				txtfrmhelp = txtfrmhelp & "    int_factor(intChoiceAxisNo) = int_factor(intChoiceAxisNo) Or temp                                     " & Chr(13) & Chr(10)
				txtfrmhelp = txtfrmhelp & "End If                                                                                                    " & Chr(13) & Chr(10)
				txtfrmhelp = txtfrmhelp & "                                                                                                          " & Chr(13) & Chr(10)
				txtfrmhelp = txtfrmhelp & " B_8102_set_motion_int_factor(intChoiceAxisNo, int_factor(intChoiceAxisNo))                                      " & Chr(13) & Chr(10)
				
			' Boxes 12, 11 and 10 cover the three adjacent bits 16, 15 and 14. Checking all three
			' from zero gives 65536 + 32768 + 16384 = 114688.
			Case "grp_chk_int_factor_10"
				txtfrmhelp = ""
				
				' Box 10 maps to 2 ^ 14 = 16384.
				txtfrmhelp = txtfrmhelp & "temp = 2 ^ 14                                                                                             " & Chr(13) & Chr(10)
				txtfrmhelp = txtfrmhelp & "                                                                                                          " & Chr(13) & Chr(10)
				txtfrmhelp = txtfrmhelp & "If grp_chk_int_factor_10.CheckState = 0 Then                                                              " & Chr(13) & Chr(10)
				' Worked through for box 10: with int_factor = 17408 (16384 + 1024), unchecking
				' box 10 leaves 1024. That is the bit of box 7, untouched.
				txtfrmhelp = txtfrmhelp & "    int_factor(intChoiceAxisNo) = int_factor(intChoiceAxisNo) - cint(int_factor(intChoiceAxisNo) And temp)" & Chr(13) & Chr(10)
				txtfrmhelp = txtfrmhelp & "ElseIf grp_chk_int_factor_10.CheckState = 1 Then                                                          " & Chr(13) & Chr(10)
				' Checking box 10 while only box 12 is set gives 65536 Or 16384 = 81920.
				txtfrmhelp = txtfrmhelp & "    int_factor(intChoiceAxisNo) = int_factor(intChoiceAxisNo) Or temp                                     " & Chr(13) & Chr(10)
				txtfrmhelp = txtfrmhelp & "End If                                                                                                    " & Chr(13) & Chr(10)
				txtfrmhelp = txtfrmhelp & "                                                                                                          " & Chr(13) & Chr(10)
				txtfrmhelp = txtfrmhelp & " B_8102_set_motion_int_factor(intChoiceAxisNo, int_factor(intChoiceAxisNo))                                      " & Chr(13) & Chr(10)
				
			' Boxes 9, 8 and 7 are a second run of three adjacent bits, 12, 11 and 10. Checking
			' all three from zero gives 4096 + 2048 + 1024 = 7168.
			Case "grp_chk_int_factor_9"
				txtfrmhelp = ""
				
				' The mapping skips bit 13 here: box 9 maps to 2 ^ 12 = 4096.
				txtfrmhelp = txtfrmhelp & "temp = 2 ^ 12                                                                                             " & Chr(13) & Chr(10)
				txtfrmhelp = txtfrmhelp & "                                                                                                          " & Chr(13) & Chr(10)
				txtfrmhelp = txtfrmhelp & "If grp_chk_int_factor_9.CheckState = 0 Then                                                               " & Chr(13) & Chr(10)
				' Worked through for box 9: with int_factor = 4097 (4096 + 1), unchecking gives
				' 4097 - 4096 = 1. The bit of box 0 survives.
				txtfrmhelp = txtfrmhelp & "    int_factor(intChoiceAxisNo) = int_factor(intChoiceAxisNo) - cint(int_factor(intChoiceAxisNo) And temp)" & Chr(13) & Chr(10)
				txtfrmhelp = txtfrmhelp & "ElseIf grp_chk_int_factor_9.CheckState = 1 Then                                                           " & Chr(13) & Chr(10)
				txtfrmhelp = txtfrmhelp & "    int_factor(intChoiceAxisNo) = int_factor(intChoiceAxisNo) Or temp                                     " & Chr(13) & Chr(10)
				txtfrmhelp = txtfrmhelp & "End If                                                                                                    " & Chr(13) & Chr(10)
				txtfrmhelp = txtfrmhelp & "                                                                                                          " & Chr(13) & Chr(10)
				txtfrmhelp = txtfrmhelp & " B_8102_set_motion_int_factor(intChoiceAxisNo, int_factor(intChoiceAxisNo))                                      " & Chr(13) & Chr(10)
				
			' Box 8 uses the same nine lines. Only the exponent 11 and the control name
			' grp_chk_int_factor_8 differ from its neighbours.
			Case "grp_chk_int_factor_8"
				txtfrmhelp = ""
				
				' Box 8 maps to 2 ^ 11 = 2048.
				txtfrmhelp = txtfrmhelp & "temp = 2 ^ 11                                                                                             " & Chr(13) & Chr(10)
				txtfrmhelp = txtfrmhelp & "                                                                                                          " & Chr(13) & Chr(10)
				txtfrmhelp = txtfrmhelp & "If grp_chk_int_factor_8.CheckState = 0 Then                                                               " & Chr(13) & Chr(10)
				' Repeated unchecks do no harm. With int_factor = 2048, the first uncheck gives
				' 2048 - 2048 = 0, and a second gives 0 - (0 And 2048) = 0 - 0 = 0.
				txtfrmhelp = txtfrmhelp & "    int_factor(intChoiceAxisNo) = int_factor(intChoiceAxisNo) - cint(int_factor(intChoiceAxisNo) And temp)" & Chr(13) & Chr(10)
				txtfrmhelp = txtfrmhelp & "ElseIf grp_chk_int_factor_8.CheckState = 1 Then                                                           " & Chr(13) & Chr(10)
				' Repeated checks do no harm either. 2048 Or 2048 is still 2048, so checking an
				' already checked box leaves the word as it was.
				txtfrmhelp = txtfrmhelp & "    int_factor(intChoiceAxisNo) = int_factor(intChoiceAxisNo) Or temp                                     " & Chr(13) & Chr(10)
				txtfrmhelp = txtfrmhelp & "End If                                                                                                    " & Chr(13) & Chr(10)
				txtfrmhelp = txtfrmhelp & "                                                                                                          " & Chr(13) & Chr(10)
				txtfrmhelp = txtfrmhelp & " B_8102_set_motion_int_factor(intChoiceAxisNo, int_factor(intChoiceAxisNo))                                      " & Chr(13) & Chr(10)
				
			' Box 7 is the lowest bit of the middle run. Its mask 1024 is the smallest value any
			' of boxes 9, 8 and 7 can add.
			Case "grp_chk_int_factor_7"
				txtfrmhelp = ""
				
				' Box 7 maps to 2 ^ 10 = 1024.
				txtfrmhelp = txtfrmhelp & "temp = 2 ^ 10                                                                                             " & Chr(13) & Chr(10)
				txtfrmhelp = txtfrmhelp & "                                                                                                          " & Chr(13) & Chr(10)
				txtfrmhelp = txtfrmhelp & "If grp_chk_int_factor_7.CheckState = 0 Then                                                               " & Chr(13) & Chr(10)
				' Worked through for box 7: with int_factor = 3072 (2048 + 1024), unchecking
				' leaves 2048, the bit of box 8.
				txtfrmhelp = txtfrmhelp & "    int_factor(intChoiceAxisNo) = int_factor(intChoiceAxisNo) - cint(int_factor(intChoiceAxisNo) And temp)" & Chr(13) & Chr(10)
				txtfrmhelp = txtfrmhelp & "ElseIf grp_chk_int_factor_7.CheckState = 1 Then                                                           " & Chr(13) & Chr(10)
				' Checking box 7 while int_factor holds 128 (box 6) gives 128 Or 1024 = 1152.
				txtfrmhelp = txtfrmhelp & "    int_factor(intChoiceAxisNo) = int_factor(intChoiceAxisNo) Or temp                                     " & Chr(13) & Chr(10)
				txtfrmhelp = txtfrmhelp & "End If                                                                                                    " & Chr(13) & Chr(10)
				txtfrmhelp = txtfrmhelp & "                                                                                                          " & Chr(13) & Chr(10)
				txtfrmhelp = txtfrmhelp & " B_8102_set_motion_int_factor(intChoiceAxisNo, int_factor(intChoiceAxisNo))                                      " & Chr(13) & Chr(10)
				
			' Boxes 6, 5, 4 and 3 cover the four adjacent bits 7 down to 4. Their masks sum to 128
			' + 64 + 32 + 16 = 240.
			Case "grp_chk_int_factor_6"
				txtfrmhelp = ""
				
				' The mapping skips bits 8 and 9: box 6 maps to 2 ^ 7 = 128.
				txtfrmhelp = txtfrmhelp & "temp = 2 ^ 7                                                                                              " & Chr(13) & Chr(10)
				txtfrmhelp = txtfrmhelp & "                                                                                                          " & Chr(13) & Chr(10)
				txtfrmhelp = txtfrmhelp & "If grp_chk_int_factor_6.CheckState = 0 Then                                                               " & Chr(13) & Chr(10)
				' Worked through for box 6: with int_factor = 240 (all four of boxes 6 to 3
				' checked), unchecking box 6 gives 240 - 128 = 112.
				txtfrmhelp = txtfrmhelp & "    int_factor(intChoiceAxisNo) = int_factor(intChoiceAxisNo) - cint(int_factor(intChoiceAxisNo) And temp)" & Chr(13) & Chr(10)
				txtfrmhelp = txtfrmhelp & "ElseIf grp_chk_int_factor_6.CheckState = 1 Then                                                           " & Chr(13) & Chr(10)
				' Checking box 6 from zero gives 0 Or 128 = 128. Every other bit is still clear
				' afterwards.
				txtfrmhelp = txtfrmhelp & "    int_factor(intChoiceAxisNo) = int_factor(intChoiceAxisNo) Or temp                                     " & Chr(13) & Chr(10)
				txtfrmhelp = txtfrmhelp & "End If                                                                                                    " & Chr(13) & Chr(10)
				txtfrmhelp = txtfrmhelp & "                                                                                                          " & Chr(13) & Chr(10)
				txtfrmhelp = txtfrmhelp & " B_8102_set_motion_int_factor(intChoiceAxisNo, int_factor(intChoiceAxisNo))                                      " & Chr(13) & Chr(10)
				
			' Box 5 is the second bit of the four-bit run. Its mask 64 sits between box 6's 128
			' and box 4's 32.
			Case "grp_chk_int_factor_5"
				txtfrmhelp = ""
				
				' Box 5 maps to 2 ^ 6 = 64.
				txtfrmhelp = txtfrmhelp & "temp = 2 ^ 6                                                                                              " & Chr(13) & Chr(10)
				txtfrmhelp = txtfrmhelp & "                                                                                                          " & Chr(13) & Chr(10)
				txtfrmhelp = txtfrmhelp & "If grp_chk_int_factor_5.CheckState = 0 Then                                                               " & Chr(13) & Chr(10)
				' Worked through for box 5: with int_factor = 112 (64 + 32 + 16), unchecking box 5
				' gives 112 - 64 = 48, leaving boxes 4 and 3 set.
				txtfrmhelp = txtfrmhelp & "    int_factor(intChoiceAxisNo) = int_factor(intChoiceAxisNo) - cint(int_factor(intChoiceAxisNo) And temp)" & Chr(13) & Chr(10)
				txtfrmhelp = txtfrmhelp & "ElseIf grp_chk_int_factor_5.CheckState = 1 Then                                                           " & Chr(13) & Chr(10)
				txtfrmhelp = txtfrmhelp & "    int_factor(intChoiceAxisNo) = int_factor(intChoiceAxisNo) Or temp                                     " & Chr(13) & Chr(10)
				txtfrmhelp = txtfrmhelp & "End If                                                                                                    " & Chr(13) & Chr(10)
				txtfrmhelp = txtfrmhelp & "                                                                                                          " & Chr(13) & Chr(10)
				txtfrmhelp = txtfrmhelp & " B_8102_set_motion_int_factor(intChoiceAxisNo, int_factor(intChoiceAxisNo))                                      " & Chr(13) & Chr(10)
			' Box 4 repeats the pattern with the mask 32.
			Case "grp_chk_int_factor_4"
				txtfrmhelp = ""
				
				' Box 4 maps to 2 ^ 5 = 32.
				txtfrmhelp = txtfrmhelp & "temp = 2 ^ 5                                                                                              " & Chr(13) & Chr(10)
				txtfrmhelp = txtfrmhelp & "                                                                                                          " & Chr(13) & Chr(10)
				txtfrmhelp = txtfrmhelp & "If grp_chk_int_factor_4.CheckState = 0 Then                                                               " & Chr(13) & Chr(10)
				' Worked through for box 4: with int_factor = 48 (32 + 16), unchecking gives 48 -
				' 32 = 16, so only box 3 stays set.
				txtfrmhelp = txtfrmhelp & "    int_factor(intChoiceAxisNo) = int_factor(intChoiceAxisNo) - cint(int_factor(intChoiceAxisNo) And temp)" & Chr(13) & Chr(10)
				txtfrmhelp = txtfrmhelp & "ElseIf grp_chk_int_factor_4.CheckState = 1 Then                                                           " & Chr(13) & Chr(10)
				txtfrmhelp = txtfrmhelp & "    int_factor(intChoiceAxisNo) = int_factor(intChoiceAxisNo) Or temp                                     " & Chr(13) & Chr(10)
				txtfrmhelp = txtfrmhelp & "End If                                                                                                    " & Chr(13) & Chr(10)
				txtfrmhelp = txtfrmhelp & "                                                                                                          " & Chr(13) & Chr(10)
				txtfrmhelp = txtfrmhelp & " B_8102_set_motion_int_factor(intChoiceAxisNo, int_factor(intChoiceAxisNo))                                      " & Chr(13) & Chr(10)
			' Box 3 is the lowest bit of the four-bit run. Below it lies bit 3, which no box
			' controls, so the next case jumps straight to bit 2.
			Case "grp_chk_int_factor_3"
				txtfrmhelp = ""
				
				' Box 3 maps to 2 ^ 4 = 16.
				txtfrmhelp = txtfrmhelp & "temp = 2 ^ 4                                                                                              " & Chr(13) & Chr(10)
				txtfrmhelp = txtfrmhelp & "                                                                                                          " & Chr(13) & Chr(10)
				txtfrmhelp = txtfrmhelp & "If grp_chk_int_factor_3.CheckState = 0 Then                                                               " & Chr(13) & Chr(10)
				txtfrmhelp = txtfrmhelp & "    int_factor(intChoiceAxisNo) = int_factor(intChoiceAxisNo) - cint(int_factor(intChoiceAxisNo) And temp)" & Chr(13) & Chr(10)
				txtfrmhelp = txtfrmhelp & "ElseIf grp_chk_int_factor_3.CheckState = 1 Then                                                           " & Chr(13) & Chr(10)
				' Checking box 3 from zero gives 16. With box 2 also set, 4 Or 16 gives 20.
				txtfrmhelp = txtfrmhelp & "    int_factor(intChoiceAxisNo) = int_factor(intChoiceAxisNo) Or temp                                     " & Chr(13) & Chr(10)
				txtfrmhelp = txtfrmhelp & "End If                                                                                                    " & Chr(13) & Chr(10)
				txtfrmhelp = txtfrmhelp & "                                                                                                          " & Chr(13) & Chr(10)
				txtfrmhelp = txtfrmhelp & " B_8102_set_motion_int_factor(intChoiceAxisNo, int_factor(intChoiceAxisNo))                                      " & Chr(13) & Chr(10)
			' Boxes 2, 1 and 0 are the lowest run, bits 2, 1 and 0. Checking all three from zero
			' gives 4 + 2 + 1 = 7.
			Case "grp_chk_int_factor_2"
				txtfrmhelp = ""
				
				' The mapping skips bit 3: box 2 maps to 2 ^ 2 = 4.
				txtfrmhelp = txtfrmhelp & "temp = 2 ^ 2                                                                                              " & Chr(13) & Chr(10)
				txtfrmhelp = txtfrmhelp & "                                                                                                          " & Chr(13) & Chr(10)
				txtfrmhelp = txtfrmhelp & "If grp_chk_int_factor_2.CheckState = 0 Then                                                               " & Chr(13) & Chr(10)
				' Worked through for box 2: with int_factor = 7, unchecking box 2 gives 7 - 4 = 3,
				' leaving boxes 1 and 0 set.
				txtfrmhelp = txtfrmhelp & "    int_factor(intChoiceAxisNo) = int_factor(intChoiceAxisNo) - cint(int_factor(intChoiceAxisNo) And temp)" & Chr(13) & Chr(10)
				txtfrmhelp = txtfrmhelp & "ElseIf grp_chk_int_factor_2.CheckState = 1 Then                                                           " & Chr(13) & Chr(10)
				txtfrmhelp = txtfrmhelp & "    int_factor(intChoiceAxisNo) = int_factor(intChoiceAxisNo) Or temp                                     " & Chr(13) & Chr(10)
				txtfrmhelp = txtfrmhelp & "End If                                                                                                    " & Chr(13) & Chr(10)
				txtfrmhelp = txtfrmhelp & "                                                                                                          " & Chr(13) & Chr(10)
				txtfrmhelp = txtfrmhelp & " B_8102_set_motion_int_factor(intChoiceAxisNo, int_factor(intChoiceAxisNo))                                      " & Chr(13) & Chr(10)
			' Box 1 controls bit 1, which has the mask 2.
			Case "grp_chk_int_factor_1"
				txtfrmhelp = ""
				
				' Box 1 maps to 2 ^ 1 = 2.
				txtfrmhelp = txtfrmhelp & "temp = 2 ^ 1                                                                                              " & Chr(13) & Chr(10)
				txtfrmhelp = txtfrmhelp & "                                                                                                          " & Chr(13) & Chr(10)
				txtfrmhelp = txtfrmhelp & "If grp_chk_int_factor_1.CheckState = 0 Then                                                               " & Chr(13) & Chr(10)
				' Worked through for box 1: with int_factor = 3, unchecking gives 3 - (3 And 2) =
				' 3 - 2 = 1.
				txtfrmhelp = txtfrmhelp & "    int_factor(intChoiceAxisNo) = int_factor(intChoiceAxisNo) - cint(int_factor(intChoiceAxisNo) And temp)" & Chr(13) & Chr(10)
				txtfrmhelp = txtfrmhelp & "ElseIf grp_chk_int_factor_1.CheckState = 1 Then                                                           " & Chr(13) & Chr(10)
				' Checking box 1 while int_factor holds 5 (4 + 1) gives 5 Or 2 = 7.
				txtfrmhelp = txtfrmhelp & "    int_factor(intChoiceAxisNo) = int_factor(intChoiceAxisNo) Or temp                                     " & Chr(13) & Chr(10)
				txtfrmhelp = txtfrmhelp & "End If                                                                                                    " & Chr(13) & Chr(10)
				txtfrmhelp = txtfrmhelp & "                                                                                                          " & Chr(13) & Chr(10)
				txtfrmhelp = txtfrmhelp & " B_8102_set_motion_int_factor(intChoiceAxisNo, int_factor(intChoiceAxisNo))                                      " & Chr(13) & Chr(10)
				
			' Enable shares B_8102_set_inp with inp logic, so this text ends in the same call as
			' the logic cases.
			Case "grp_inp_enable_0"
				' The inp_enable cases change the value that set_inp takes as its second argument,
				' between the axis and the logic.
				txtfrmhelp = ""
				
				txtfrmhelp = txtfrmhelp & "inp_enable(intChoiceAxisNo) = 0                                                                           " & Chr(13) & Chr(10)
				txtfrmhelp = txtfrmhelp & "                                                                                                          " & Chr(13) & Chr(10)
				' Worked through: with inp_logic holding 1 and this key setting enable 0, the
				' text's call is set_inp(axis, 0, 1).
				txtfrmhelp = txtfrmhelp & " B_8102_set_inp(intChoiceAxisNo, inp_enable(intChoiceAxisNo), inp_logic(intChoiceAxisNo))                 " & Chr(13) & Chr(10)
				
			' Enable 1 builds the same text with a 1 in the assignment. The call still reads
			' inp_logic from the array for the chosen axis.
			Case "grp_inp_enable_1"
				txtfrmhelp = ""
				
				txtfrmhelp = txtfrmhelp & "inp_enable(intChoiceAxisNo) = 1                                                                           " & Chr(13) & Chr(10)
				txtfrmhelp = txtfrmhelp & "                                                                                                          " & Chr(13) & Chr(10)
				txtfrmhelp = txtfrmhelp & " B_8102_set_inp(intChoiceAxisNo, inp_enable(intChoiceAxisNo), inp_logic(intChoiceAxisNo))                 " & Chr(13) & Chr(10)
				
			' ERC logic and ERC pulse width share B_8102_set_erc. The logic cases pass the width
			' from the per-axis array.
			Case "grp_erc_logic_0"
				' erc_logic is the second argument of set_erc and the pulse width is the third.
				' This case assigns the second and reads the third from ERC_Pulse_Width.
				txtfrmhelp = ""
				
				txtfrmhelp = txtfrmhelp & "erc_logic(intChoiceAxisNo) = 0                                                                            " & Chr(13) & Chr(10)
				txtfrmhelp = txtfrmhelp & "                                                                                                          " & Chr(13) & Chr(10)
				' Worked through: with ERC_Pulse_Width holding 3 for the axis and this key setting
				' logic 0, the call in the text is set_erc(axis, 0, 3).
				txtfrmhelp = txtfrmhelp & " B_8102_set_erc(intChoiceAxisNo, erc_logic(intChoiceAxisNo), ERC_Pulse_Width(intChoiceAxisNo))                   " & Chr(13) & Chr(10)
				
			' Logic 1 with a stored width of 3 would give set_erc(axis, 1, 3).
			Case "grp_erc_logic_1"
				txtfrmhelp = ""
				
				txtfrmhelp = txtfrmhelp & "erc_logic(intChoiceAxisNo) = 1                                                                            " & Chr(13) & Chr(10)
				txtfrmhelp = txtfrmhelp & "                                                                                                          " & Chr(13) & Chr(10)
				txtfrmhelp = txtfrmhelp & " B_8102_set_erc(intChoiceAxisNo, erc_logic(intChoiceAxisNo), ERC_Pulse_Width(intChoiceAxisNo))                   " & Chr(13) & Chr(10)
				
			' The width cases run from 0 to 6. The call shows the chosen width as a literal, the
			' same number assigned on the first line, while logic still comes from the array.
			Case "grp_ERC_Pulse_Width_0"
				' Width 0 is the lowest of the seven keys. The value in the assignment and the
				' literal in the call must stay equal in each width case, or the help would show
				' two different widths.
				txtfrmhelp = ""
				
				txtfrmhelp = txtfrmhelp & "ERC_Pulse_Width(intChoiceAxisNo) = 0                                                                             " & Chr(13) & Chr(10)
				txtfrmhelp = txtfrmhelp & "                                                                                                          " & Chr(13) & Chr(10)
				' Worked through: choosing width 0 while erc_logic holds 1 gives set_erc(axis, 1,
				' 0).
				txtfrmhelp = txtfrmhelp & " B_8102_set_erc(intChoiceAxisNo, erc_logic(intChoiceAxisNo), 0)                                           " & Chr(13) & Chr(10)
				
			' Width keys run grp_ERC_Pulse_Width_0 to grp_ERC_Pulse_Width_6. A key ending in 7
			' matches no label and leaves the earlier text in the box.
			Case "grp_ERC_Pulse_Width_1"
				txtfrmhelp = ""
				
				txtfrmhelp = txtfrmhelp & "ERC_Pulse_Width(intChoiceAxisNo) = 1                                  " & Chr(13) & Chr(10)
				txtfrmhelp = txtfrmhelp & "                                                               " & Chr(13) & Chr(10)
				txtfrmhelp = txtfrmhelp & " B_8102_set_erc(intChoiceAxisNo, erc_logic(intChoiceAxisNo), 1)" & Chr(13) & Chr(10)
				
			Case "grp_ERC_Pulse_Width_2"
				txtfrmhelp = ""
				
				txtfrmhelp = txtfrmhelp & "ERC_Pulse_Width(intChoiceAxisNo) = 2                                  " & Chr(13) & Chr(10)
				txtfrmhelp = txtfrmhelp & "                                                               " & Chr(13) & Chr(10)
				' Choosing width 2 while erc_logic holds 0 gives set_erc(axis, 0, 2).
				txtfrmhelp = txtfrmhelp & " B_8102_set_erc(intChoiceAxisNo, erc_logic(intChoiceAxisNo), 2)" & Chr(13) & Chr(10)
			Case "grp_ERC_Pulse_Width_3"
				txtfrmhelp = ""
				
				txtfrmhelp = txtfrmhelp & "ERC_Pulse_Width(intChoiceAxisNo) = 3                                  " & Chr(13) & Chr(10)
				txtfrmhelp = txtfrmhelp & "                                                               " & Chr(13) & Chr(10)
				txtfrmhelp = txtfrmhelp & " B_8102_set_erc(intChoiceAxisNo, erc_logic(intChoiceAxisNo), 3)" & Chr(13) & Chr(10)
				
			Case "grp_ERC_Pulse_Width_4"
				txtfrmhelp = ""
				
				txtfrmhelp = txtfrmhelp & "ERC_Pulse_Width(intChoiceAxisNo) = 4                                  " & Chr(13) & Chr(10)
				txtfrmhelp = txtfrmhelp & "                                                               " & Chr(13) & Chr(10)
				txtfrmhelp = txtfrmhelp & " B_8102_set_erc(intChoiceAxisNo, erc_logic(intChoiceAxisNo), 4)" & Chr(13) & Chr(10)
			Case "grp_ERC_Pulse_Width_5"
				txtfrmhelp = ""
				
				txtfrmhelp = txtfrmhelp & "ERC_Pulse_Width(intChoiceAxisNo) = 5                                  " & Chr(13) & Chr(10)
				txtfrmhelp = txtfrmhelp & "                                                               " & Chr(13) & Chr(10)
				txtfrmhelp = txtfrmhelp & " B_8102_set_erc(intChoiceAxisNo, erc_logic(intChoiceAxisNo), 5)" & Chr(13) & Chr(10)
				
			Case "grp_ERC_Pulse_Width_6"
				txtfrmhelp = ""
				
				txtfrmhelp = txtfrmhelp & "ERC_Pulse_Width(intChoiceAxisNo) = 6                                  " & Chr(13) & Chr(10)
				txtfrmhelp = txtfrmhelp & "                                                               " & Chr(13) & Chr(10)
				' Width 6 is the highest key, and its call shows the literal 6 in the third
				' argument.
				txtfrmhelp = txtfrmhelp & " B_8102_set_erc(intChoiceAxisNo, erc_logic(intChoiceAxisNo), 6)" & Chr(13) & Chr(10)
				
			' Limit logic has a call of its own with a single value, so nothing else is re-sent.
			Case "grp_LIMIT_Logic_0"
				' LIMIT_Logic takes 0 or 1 per axis. The call takes the axis and this one value,
				' so the assignment alone decides what the card receives.
				txtfrmhelp = ""
				
				txtfrmhelp = txtfrmhelp & "LIMIT_Logic(intChoiceAxisNo) = 0                             " & Chr(13) & Chr(10)
				txtfrmhelp = txtfrmhelp & "                                                         " & Chr(13) & Chr(10)
				' Worked through: choosing 0 for the chosen axis gives set_limit_logic(axis, 0).
				' Every other axis's entry in LIMIT_Logic is left as it was.
				txtfrmhelp = txtfrmhelp & " B_8102_set_limit_logic(intChoiceAxisNo, LIMIT_Logic(intChoiceAxisNo))" & Chr(13) & Chr(10)
				
			Case "grp_LIMIT_Logic_1"
				txtfrmhelp = ""
				
				txtfrmhelp = txtfrmhelp & "LIMIT_Logic(intChoiceAxisNo) = 1                             " & Chr(13) & Chr(10)
				txtfrmhelp = txtfrmhelp & "                                                         " & Chr(13) & Chr(10)
				txtfrmhelp = txtfrmhelp & " B_8102_set_limit_logic(intChoiceAxisNo, LIMIT_Logic(intChoiceAxisNo))" & Chr(13) & Chr(10)
				
			' B_8102_set_home_config takes five per-axis settings at once: home mode, org logic,
			' EZ logic, EZ count and ERC out. Changing any one of them re-sends all five.
			Case "grp_org_logic_0"
				' org_logic is the third of the six arguments. The others, in order, are the axis,
				' Home_mode, ez_logic, ez_count and ERC_Out, and all of them are read from the
				' per-axis arrays.
				txtfrmhelp = ""
				
				txtfrmhelp = txtfrmhelp & "org_logic(intChoiceAxisNo) = 0                           " & Chr(13) & Chr(10)
				txtfrmhelp = txtfrmhelp & "                                                         " & Chr(13) & Chr(10)
				' Worked through: with Home_mode 2, ez_logic 1, ez_count 0 and ERC_Out 1 stored
				' for the axis, this key shows set_home_config(axis, 2, 0, 1, 0, 1). Only the
				' third argument reflects the choice.
				txtfrmhelp = txtfrmhelp & " B_8102_set_home_config(intChoiceAxisNo, Home_mode(intChoiceAxisNo), org_logic(intChoiceAxisNo), ez_logic(intChoiceAxisNo), ez_count(intChoiceAxisNo), ERC_Out(intChoiceAxisNo))" & Chr(13) & Chr(10)
				
			' Org logic 1 with the same stored values would show set_home_config(axis, 2, 1, 1, 0,
			' 1).
			Case "grp_org_logic_1"
				txtfrmhelp = ""
				
				txtfrmhelp = txtfrmhelp & "org_logic(intChoiceAxisNo) = 1                           " & Chr(13) & Chr(10)
				txtfrmhelp = txtfrmhelp & "                                                         " & Chr(13) & Chr(10)
				txtfrmhelp = txtfrmhelp & " B_8102_set_home_config(intChoiceAxisNo, Home_mode(intChoiceAxisNo), org_logic(intChoiceAxisNo), ez_logic(intChoiceAxisNo), ez_count(intChoiceAxisNo), ERC_Out(intChoiceAxisNo))" & Chr(13) & Chr(10)
				
			' EZ logic goes through the same home-config call as org logic.
			Case "grp_EZ_logic_0"
				' ez_logic is the fourth argument, right after org_logic. An EZ choice therefore
				' re-sends the stored org logic and home mode as well.
				txtfrmhelp = ""
				
				txtfrmhelp = txtfrmhelp & "ez_logic(intChoiceAxisNo) = 0                            " & Chr(13) & Chr(10)
				txtfrmhelp = txtfrmhelp & "                                                         " & Chr(13) & Chr(10)
				' Worked through: with the same stored values as above and ez_logic set to 0 here,
				' the call reads set_home_config(axis, 2, 0, 0, 0, 1) if org_logic holds 0.
				txtfrmhelp = txtfrmhelp & " B_8102_set_home_config(intChoiceAxisNo, Home_mode(intChoiceAxisNo), org_logic(intChoiceAxisNo), ez_logic(intChoiceAxisNo), ez_count(intChoiceAxisNo), ERC_Out(intChoiceAxisNo))" & Chr(13) & Chr(10)
				
			Case "grp_EZ_logic_1"
				txtfrmhelp = ""
				
				txtfrmhelp = txtfrmhelp & "ez_logic(intChoiceAxisNo) = 1                            " & Chr(13) & Chr(10)
				txtfrmhelp = txtfrmhelp & "                                                         " & Chr(13) & Chr(10)
				txtfrmhelp = txtfrmhelp & " B_8102_set_home_config(intChoiceAxisNo, Home_mode(intChoiceAxisNo), org_logic(intChoiceAxisNo), ez_logic(intChoiceAxisNo), ez_count(intChoiceAxisNo), ERC_Out(intChoiceAxisNo))" & Chr(13) & Chr(10)
				
			' The sd_enable cases end in the same four-argument set_sd call used by the logic,
			' mode and latch cases below.
			Case "grp_sd_enable_0"
				txtfrmhelp = ""
				
				txtfrmhelp = txtfrmhelp & "sd_enable(intChoiceAxisNo) = 0                           " & Chr(13) & Chr(10)
				txtfrmhelp = txtfrmhelp & "                                                         " & Chr(13) & Chr(10)
				txtfrmhelp = txtfrmhelp & " B_8102_set_sd(intChoiceAxisNo, sd_logic(intChoiceAxisNo), sd_latch(intChoiceAxisNo), sd_mode(intChoiceAxisNo))" & Chr(13) & Chr(10)
				
			Case "grp_sd_enable_1"
				txtfrmhelp = ""
				
				txtfrmhelp = txtfrmhelp & "sd_enable(intChoiceAxisNo) = 1                           " & Chr(13) & Chr(10)
				txtfrmhelp = txtfrmhelp & "                                                         " & Chr(13) & Chr(10)
				txtfrmhelp = txtfrmhelp & " B_8102_set_sd(intChoiceAxisNo, sd_logic(intChoiceAxisNo), sd_latch(intChoiceAxisNo), sd_mode(intChoiceAxisNo))" & Chr(13) & Chr(10)
				
			' sd logic, latch and mode go to the card together in B_8102_set_sd, so each of these
			' cases shows the full call.
			Case "grp_sd_logic_0"
				' sd_logic is the second argument of set_sd, after the axis. It is followed by
				' sd_latch and then sd_mode.
				txtfrmhelp = ""
				
				txtfrmhelp = txtfrmhelp & "sd_logic(intChoiceAxisNo) = 0                            " & Chr(13) & Chr(10)
				txtfrmhelp = txtfrmhelp & "                                                         " & Chr(13) & Chr(10)
				' Worked through: with sd_latch 1 and sd_mode 0 stored, and this key setting
				' sd_logic 0, the text's call is set_sd(axis, 0, 1, 0).
				txtfrmhelp = txtfrmhelp & " B_8102_set_sd(intChoiceAxisNo, sd_logic(intChoiceAxisNo), sd_latch(intChoiceAxisNo), sd_mode(intChoiceAxisNo))" & Chr(13) & Chr(10)
				
			Case "grp_sd_logic_1"
				txtfrmhelp = ""
				
				txtfrmhelp = txtfrmhelp & "sd_logic(intChoiceAxisNo) = 1                            " & Chr(13) & Chr(10)
				txtfrmhelp = txtfrmhelp & "                                                         " & Chr(13) & Chr(10)
				txtfrmhelp = txtfrmhelp & " B_8102_set_sd(intChoiceAxisNo, sd_logic(intChoiceAxisNo), sd_latch(intChoiceAxisNo), sd_mode(intChoiceAxisNo))" & Chr(13) & Chr(10)
				
			' sd_mode is the last argument of set_sd, although its cases come before the latch
			' cases here.
			Case "grp_sd_mode_0"
				txtfrmhelp = ""
				
				txtfrmhelp = txtfrmhelp & "sd_mode(intChoiceAxisNo) = 0                             " & Chr(13) & Chr(10)
				txtfrmhelp = txtfrmhelp & "                                                         " & Chr(13) & Chr(10)
				' Worked through: setting mode 0 with sd_logic 1 and sd_latch 0 stored gives
				' set_sd(axis, 1, 0, 0).
				txtfrmhelp = txtfrmhelp & " B_8102_set_sd(intChoiceAxisNo, sd_logic(intChoiceAxisNo), sd_latch(intChoiceAxisNo), sd_mode(intChoiceAxisNo))" & Chr(13) & Chr(10)
				
			Case "grp_sd_mode_1"
				txtfrmhelp = ""
				
				txtfrmhelp = txtfrmhelp & "sd_mode(intChoiceAxisNo) = 1                             " & Chr(13) & Chr(10)
				txtfrmhelp = txtfrmhelp & "                                                         " & Chr(13) & Chr(10)
				txtfrmhelp = txtfrmhelp & " B_8102_set_sd(intChoiceAxisNo, sd_logic(intChoiceAxisNo), sd_latch(intChoiceAxisNo), sd_mode(intChoiceAxisNo))" & Chr(13) & Chr(10)
				
			' sd_latch is the third argument. The order is logic, latch, mode, which differs from
			' the order logic, mode, latch in which these cases appear.
			Case "grp_sd_latch_0"
				txtfrmhelp = ""
				
				txtfrmhelp = txtfrmhelp & "sd_latch(intChoiceAxisNo) = 0                            " & Chr(13) & Chr(10)
				txtfrmhelp = txtfrmhelp & "                                                         " & Chr(13) & Chr(10)
				' Worked through: setting latch 0 with sd_logic 1 and sd_mode 1 stored gives
				' set_sd(axis, 1, 0, 1).
				txtfrmhelp = txtfrmhelp & " B_8102_set_sd(intChoiceAxisNo, sd_logic(intChoiceAxisNo), sd_latch(intChoiceAxisNo), sd_mode(intChoiceAxisNo))" & Chr(13) & Chr(10)
				
			Case "grp_sd_latch_1"
				txtfrmhelp = ""
				
				txtfrmhelp = txtfrmhelp & "sd_latch(intChoiceAxisNo) = 1                            " & Chr(13) & Chr(10)
				txtfrmhelp = txtfrmhelp & "                                                         " & Chr(13) & Chr(10)
				txtfrmhelp = txtfrmhelp & " B_8102_set_sd(intChoiceAxisNo, sd_logic(intChoiceAxisNo), sd_latch(intChoiceAxisNo), sd_mode(intChoiceAxisNo))" & Chr(13) & Chr(10)
				
			' Latch logic and latch source use separate calls, so each one sends only its own
			' value.
			Case "grp_ltc_logic_0"
				' ltc_logic takes 0 or 1 per axis. The call takes only the axis and this value.
				txtfrmhelp = ""
				
				txtfrmhelp = txtfrmhelp & "ltc_logic(intChoiceAxisNo) = 0                                    " & Chr(13) & Chr(10)
				txtfrmhelp = txtfrmhelp & "                                                                  " & Chr(13) & Chr(10)
				' Worked through: choosing 1 on the chosen axis gives set_ltc_logic(axis, 1).
				txtfrmhelp = txtfrmhelp & " B_8102_set_ltc_logic(intChoiceAxisNo, ltc_logic(intChoiceAxisNo))" & Chr(13) & Chr(10)
				
			Case "grp_ltc_logic_1"
				txtfrmhelp = ""
				
				txtfrmhelp = txtfrmhelp & "ltc_logic(intChoiceAxisNo) = 1                                    " & Chr(13) & Chr(10)
				txtfrmhelp = txtfrmhelp & "                                                                  " & Chr(13) & Chr(10)
				txtfrmhelp = txtfrmhelp & " B_8102_set_ltc_logic(intChoiceAxisNo, ltc_logic(intChoiceAxisNo))" & Chr(13) & Chr(10)
				
			' ltc_src is stored in its own per-axis array and sent through set_latch_source,
			' independent of the ltc_logic cases above.
			Case "grp_ltc_src_0"
				txtfrmhelp = ""
				
				txtfrmhelp = txtfrmhelp & "ltc_src(intChoiceAxisNo) = 0                                    " & Chr(13) & Chr(10)
				txtfrmhelp = txtfrmhelp & "                                                                  " & Chr(13) & Chr(10)
				' Worked through: choosing source 0 shows set_latch_source(axis, 0). The current
				' ltc_logic has no part in that call.
				txtfrmhelp = txtfrmhelp & " B_8102_set_latch_source(intChoiceAxisNo, ltc_src(intChoiceAxisNo))" & Chr(13) & Chr(10)
				
			Case "grp_ltc_src_1"
				txtfrmhelp = ""
				
				txtfrmhelp = txtfrmhelp & "ltc_src(intChoiceAxisNo) = 1                                    " & Chr(13) & Chr(10)
				txtfrmhelp = txtfrmhelp & "                                                                  " & Chr(13) & Chr(10)
				txtfrmhelp = txtfrmhelp & " B_8102_set_latch_source(intChoiceAxisNo, ltc_src(intChoiceAxisNo))" & Chr(13) & Chr(10)
				
			' PCS logic has a call of its own with a single value.
			Case "grp_pcs_logic_0"
				' pcs_logic takes 0 or 1 and is read straight back into the one-value call.
				txtfrmhelp = ""
				
				txtfrmhelp = txtfrmhelp & "pcs_logic(intChoiceAxisNo) = 0                                    " & Chr(13) & Chr(10)
				txtfrmhelp = txtfrmhelp & "                                                                  " & Chr(13) & Chr(10)
				txtfrmhelp = txtfrmhelp & " B_8102_set_pcs_logic(intChoiceAxisNo, pcs_logic(intChoiceAxisNo))" & Chr(13) & Chr(10)
				
			Case "grp_pcs_logic_1"
				txtfrmhelp = ""
				
				txtfrmhelp = txtfrmhelp & "pcs_logic(intChoiceAxisNo) = 1                                    " & Chr(13) & Chr(10)
				txtfrmhelp = txtfrmhelp & "                                                                  " & Chr(13) & Chr(10)
				txtfrmhelp = txtfrmhelp & " B_8102_set_pcs_logic(intChoiceAxisNo, pcs_logic(intChoiceAxisNo))" & Chr(13) & Chr(10)
				
			' This is a single line with no line break. Because it is assigned with "=", it
			' replaces any earlier text.
			Case "Next_Card"
				' Unlike the option cases, this text has no blank line and no card call. It shows
				' only the step of the card counter that the pin cases index by.
				txtfrmhelp = "intChoiceCardNo = intChoiceCardNo + 1"
				
			' This has the same single-line form as Next_Card, for the axis counter.
			Case "Next_Axis"
				' intChoiceAxisNo is the index every per-axis array in the other texts uses. The
				' step shown here therefore moves all of them to the next axis at once.
				txtfrmhelp = "intChoiceAxisNo = intChoiceAxisNo + 1"
				
			' Output modes 0 to 5 each show the same one-value call.
			Case "grp_PLS_outmode_0"
				' Output mode keys run grp_PLS_outmode_0 to grp_PLS_outmode_5. A key ending in 6
				' matches no label and leaves the earlier text in the box.
				txtfrmhelp = ""
				
				txtfrmhelp = txtfrmhelp & "PLS_outmode(intChoiceAxisNo) = 0                                      " & Chr(13) & Chr(10)
				txtfrmhelp = txtfrmhelp & "                                                                            " & Chr(13) & Chr(10)
				' Worked through: mode 0 on the chosen axis shows set_pls_outmode(axis, 0), a call
				' that no other per-axis value takes part in.
				txtfrmhelp = txtfrmhelp & " B_8102_set_pls_outmode(intChoiceAxisNo, PLS_outmode(intChoiceAxisNo))" & Chr(13) & Chr(10)
				
			Case "grp_PLS_outmode_1"
				txtfrmhelp = ""
				
				' Mode 1 follows the same three-line form. Its call carries two leading spaces
				' instead of one, which only shifts it in the box.
				txtfrmhelp = txtfrmhelp & "PLS_outmode(intChoiceAxisNo) = 1                                       " & Chr(13) & Chr(10)
				txtfrmhelp = txtfrmhelp & "                                                                             " & Chr(13) & Chr(10)
				txtfrmhelp = txtfrmhelp & "  B_8102_set_pls_outmode(intChoiceAxisNo, PLS_outmode(intChoiceAxisNo))" & Chr(13) & Chr(10)
				
			Case "grp_PLS_outmode_2"
				txtfrmhelp = ""
				
				txtfrmhelp = txtfrmhelp & "PLS_outmode(intChoiceAxisNo) = 2                                      " & Chr(13) & Chr(10)
				txtfrmhelp = txtfrmhelp & "                                                                            " & Chr(13) & Chr(10)
				txtfrmhelp = txtfrmhelp & " B_8102_set_pls_outmode(intChoiceAxisNo, PLS_outmode(intChoiceAxisNo))" & Chr(13) & Chr(10)
				
			Case "grp_PLS_outmode_3"
				txtfrmhelp = ""
				
				txtfrmhelp = txtfrmhelp & "PLS_outmode(intChoiceAxisNo) = 3                                      " & Chr(13) & Chr(10)
				txtfrmhelp = txtfrmhelp & "                                                                            " & Chr(13) & Chr(10)
				txtfrmhelp = txtfrmhelp & " B_8102_set_pls_outmode(intChoiceAxisNo, PLS_outmode(intChoiceAxisNo))" & Chr(13) & Chr(10)
				
			Case "grp_PLS_outmode_4"
				txtfrmhelp = ""
				
				txtfrmhelp = txtfrmhelp & "PLS_outmode(intChoiceAxisNo) = 4                                      " & Chr(13) & Chr(10)
				txtfrmhelp = txtfrmhelp & "                                                                            " & Chr(13) & Chr(10)
				' Mode 4 shows set_pls_outmode(axis, 4) once the assignment has stored 4 for the
				' axis.
				txtfrmhelp = txtfrmhelp & " B_8102_set_pls_outmode(intChoiceAxisNo, PLS_outmode(intChoiceAxisNo))" & Chr(13) & Chr(10)
				
			Case "grp_PLS_outmode_5"
				txtfrmhelp = ""
				
				txtfrmhelp = txtfrmhelp & "PLS_outmode(intChoiceAxisNo) = 5                                      " & Chr(13) & Chr(10)
				txtfrmhelp = txtfrmhelp & "                                                                            " & Chr(13) & Chr(10)
				txtfrmhelp = txtfrmhelp & " B_8102_set_pls_outmode(intChoiceAxisNo, PLS_outmode(intChoiceAxisNo))" & Chr(13) & Chr(10)
				
			' Feedback source 0 or 1 goes through a call of its own.
			Case "grp_Feedback_Src_0"
				' Feedback_Src holds 0 or 1 per axis, and the call reads that single entry back.
				txtfrmhelp = ""
				
				txtfrmhelp = txtfrmhelp & "Feedback_Src(intChoiceAxisNo) = 0                                       " & Chr(13) & Chr(10)
				txtfrmhelp = txtfrmhelp & "                                                                              " & Chr(13) & Chr(10)
				' Worked through: choosing 1 for the chosen axis gives set_feedback_src(axis, 1).
				txtfrmhelp = txtfrmhelp & " B_8102_set_feedback_src(intChoiceAxisNo, Feedback_Src(intChoiceAxisNo))" & Chr(13) & Chr(10)
				
			Case "grp_Feedback_Src_1"
				txtfrmhelp = ""
				
				txtfrmhelp = txtfrmhelp & "Feedback_Src(intChoiceAxisNo) = 1                                       " & Chr(13) & Chr(10)
				txtfrmhelp = txtfrmhelp & "                                                                              " & Chr(13) & Chr(10)
				txtfrmhelp = txtfrmhelp & " B_8102_set_feedback_src(intChoiceAxisNo, Feedback_Src(intChoiceAxisNo))" & Chr(13) & Chr(10)
				
			' The ratio comes from the text box as typed. CDbl is shown because the value is held
			' as a Double.
			Case "txt_move_ratio"
				' The ratio, unlike the radio-button cases, is free text, so its value is whatever
				' the user typed rather than a fixed number.
				txtfrmhelp = ""
				
				txtfrmhelp = txtfrmhelp & "move_ratio(intChoiceAxisNo) = CDbl(txt_move_ratio.Text)             " & Chr(13) & Chr(10)
				txtfrmhelp = txtfrmhelp & "                                                                    " & Chr(13) & Chr(10)
				' The call reads move_ratio back after the conversion. Typing 0.5 would therefore
				' send set_move_ratio(axis, 0.5).
				txtfrmhelp = txtfrmhelp & " B_8102_set_move_ratio(intChoiceAxisNo, move_ratio(intChoiceAxisNo))" & Chr(13) & Chr(10)
				
			' Input modes 0 to 3 and input logic 0 or 1 share B_8102_set_pls_iptmode, so either
			' choice re-sends both.
			Case "grp_PLS_Iptmode_0"
				' PLS_Iptmode is the second argument of set_pls_iptmode and PLS_logic the third.
				' Mode keys run grp_PLS_Iptmode_0 to grp_PLS_Iptmode_3.
				txtfrmhelp = ""
				
				txtfrmhelp = txtfrmhelp & "PLS_Iptmode(intChoiceAxisNo) = 0                                                                          " & Chr(13) & Chr(10)
				txtfrmhelp = txtfrmhelp & "                                                                                                               " & Chr(13) & Chr(10)
				' Worked through: with PLS_logic holding 1 and this key setting mode 0, the call
				' in the text is set_pls_iptmode(axis, 0, 1).
				txtfrmhelp = txtfrmhelp & " B_8102_set_pls_iptmode(intChoiceAxisNo, PLS_Iptmode(intChoiceAxisNo), PLS_logic(intChoiceAxisNo))" & Chr(13) & Chr(10)
				
			Case "grp_PLS_Iptmode_1"
				txtfrmhelp = ""
				
				txtfrmhelp = txtfrmhelp & "PLS_Iptmode(intChoiceAxisNo) = 1                                                                          " & Chr(13) & Chr(10)
				txtfrmhelp = txtfrmhelp & "                                                                                                               " & Chr(13) & Chr(10)
				txtfrmhelp = txtfrmhelp & " B_8102_set_pls_iptmode(intChoiceAxisNo, PLS_Iptmode(intChoiceAxisNo), PLS_logic(intChoiceAxisNo))" & Chr(13) & Chr(10)
				
			Case "grp_PLS_Iptmode_2"
				txtfrmhelp = ""
				
				txtfrmhelp = txtfrmhelp & "PLS_Iptmode(intChoiceAxisNo) = 2                                                                          " & Chr(13) & Chr(10)
				txtfrmhelp = txtfrmhelp & "                                                                                                               " & Chr(13) & Chr(10)
				txtfrmhelp = txtfrmhelp & " B_8102_set_pls_iptmode(intChoiceAxisNo, PLS_Iptmode(intChoiceAxisNo), PLS_logic(intChoiceAxisNo))" & Chr(13) & Chr(10)
				
			' Mode 3 is the highest input mode. With a stored logic of 0 the call reads
			' set_pls_iptmode(axis, 3, 0).
			Case "grp_PLS_Iptmode_3"
				txtfrmhelp = ""
				
				txtfrmhelp = txtfrmhelp & "PLS_Iptmode(intChoiceAxisNo) = 3                                                                          " & Chr(13) & Chr(10)
				txtfrmhelp = txtfrmhelp & "                                                                                                               " & Chr(13) & Chr(10)
				txtfrmhelp = txtfrmhelp & " B_8102_set_pls_iptmode(intChoiceAxisNo, PLS_Iptmode(intChoiceAxisNo), PLS_logic(intChoiceAxisNo))" & Chr(13) & Chr(10)
				
			' The logic cases show the same two-value call as the input-mode cases.
			Case "grp_PLS_logic_0"
				' PLS_logic takes 0 or 1. Choosing it re-sends the stored input mode in the second
				' argument.
				txtfrmhelp = ""
				
				txtfrmhelp = txtfrmhelp & "PLS_logic(intChoiceAxisNo) = 0                                                                         " & Chr(13) & Chr(10)
				txtfrmhelp = txtfrmhelp & "                                                                                                               " & Chr(13) & Chr(10)
				' Worked through: with PLS_Iptmode holding 2 and this key setting logic 0, the
				' call is set_pls_iptmode(axis, 2, 0).
				txtfrmhelp = txtfrmhelp & " B_8102_set_pls_iptmode(intChoiceAxisNo, PLS_Iptmode(intChoiceAxisNo), PLS_logic(intChoiceAxisNo))" & Chr(13) & Chr(10)
				
			Case "grp_PLS_logic_1"
				txtfrmhelp = ""
				
				txtfrmhelp = txtfrmhelp & "PLS_logic(intChoiceAxisNo) = 1                                                                         " & Chr(13) & Chr(10)
				txtfrmhelp = txtfrmhelp & "                                                                                                               " & Chr(13) & Chr(10)
				txtfrmhelp = txtfrmhelp & " B_8102_set_pls_iptmode(intChoiceAxisNo, PLS_Iptmode(intChoiceAxisNo), PLS_logic(intChoiceAxisNo))" & Chr(13) & Chr(10)
				
			' Box 0 is the lowest bit: 2 ^ 0 = 1. Its position after the other cases has no
			' effect, because every label is distinct.
			Case "grp_chk_int_factor_0"
				' Worked through for box 0: with int_factor = 6 (4 + 2), checking gives 6 Or 1 =
				' 7, and unchecking 7 gives 7 - 1 = 6.
				txtfrmhelp = ""
				
				txtfrmhelp = txtfrmhelp & "temp = 2 ^ 0                                                                                              " & Chr(13) & Chr(10)
				txtfrmhelp = txtfrmhelp & "                                                                                                          " & Chr(13) & Chr(10)
				txtfrmhelp = txtfrmhelp & "If grp_chk_int_factor_0.CheckState = 0 Then                                                               " & Chr(13) & Chr(10)
				txtfrmhelp = txtfrmhelp & "    int_factor(intChoiceAxisNo) = int_factor(intChoiceAxisNo) - cint(int_factor(intChoiceAxisNo) And temp)" & Chr(13) & Chr(10)
				txtfrmhelp = txtfrmhelp & "ElseIf grp_chk_int_factor_0.CheckState = 1 Then                                                           " & Chr(13) & Chr(10)
				txtfrmhelp = txtfrmhelp & "    int_factor(intChoiceAxisNo) = int_factor(intChoiceAxisNo) Or temp                                     " & Chr(13) & Chr(10)
				txtfrmhelp = txtfrmhelp & "End If                                                                                                    " & Chr(13) & Chr(10)
				txtfrmhelp = txtfrmhelp & "                                                                                                          " & Chr(13) & Chr(10)
				' With all thirteen boxes checked from zero, the word sent is 65536 + 32768 +
				' 16384 + 4096 + 2048 + 1024 + 128 + 64 + 32 + 16 + 4 + 2 + 1 = 122103. A value
				' that large needs more than 16 bits.
				txtfrmhelp = txtfrmhelp & " B_8102_set_motion_int_factor(intChoiceAxisNo, int_factor(intChoiceAxisNo))                                      " & Chr(13) & Chr(10)
				
			' Both soft limits are passed together, so editing the plus limit also re-sends the
			' stored negative limit.
			Case "set_soft_PLUS_Limit"
				' The text converts the box's text with CDbl. In VB that conversion throws an
				' InvalidCastException on text that is not a number, such as an empty box. This
				' method itself parses nothing.
				txtfrmhelp = ""
				
				txtfrmhelp = txtfrmhelp & "PLUS_Limit(intChoiceAxisNo) = CDbl(set_soft_PLUS_Limit.Text)                                   " & Chr(13) & Chr(10)
				txtfrmhelp = txtfrmhelp & "                                                                                               " & Chr(13) & Chr(10)
				' Worked through: typing 1000 with NEG_Limit holding -500 shows
				' set_soft_limit(axis, 1000, -500). The plus limit always comes before the
				' negative one.
				txtfrmhelp = txtfrmhelp & "B_8102_set_soft_limit(intChoiceAxisNo, PLUS_Limit(intChoiceAxisNo), NEG_Limit(intChoiceAxisNo))" & Chr(13) & Chr(10)
				
			' Likewise, editing the negative limit re-sends the stored plus limit.
			Case "set_soft_NEG_Limit"
				' The negative limit comes from its own text box, and the same CDbl rule applies.
				txtfrmhelp = ""
				
				txtfrmhelp = txtfrmhelp & "NEG_Limit(intChoiceAxisNo) = CDbl(set_soft_NEG_Limit.Text)                                   " & Chr(13) & Chr(10)
				txtfrmhelp = txtfrmhelp & "                                                                                               " & Chr(13) & Chr(10)
				' Typing -800 with PLUS_Limit holding 1000 shows set_soft_limit(axis, 1000, -800).
				txtfrmhelp = txtfrmhelp & "B_8102_set_soft_limit(intChoiceAxisNo, PLUS_Limit(intChoiceAxisNo), NEG_Limit(intChoiceAxisNo))" & Chr(13) & Chr(10)
				
			' FA_Speed is per axis and comes from free text through CDbl, like the ratio and the
			' soft limits.
			Case "Set_FA_Speed"
				txtfrmhelp = ""
				
				txtfrmhelp = txtfrmhelp & "FA_Speed(intChoiceAxisNo) = CDbl(Set_FA_Speed.Text)               " & Chr(13) & Chr(10)
				txtfrmhelp = txtfrmhelp & "                                                                  " & Chr(13) & Chr(10)
				' Worked through: typing 200 shows set_fa_speed(axis, 200) for the chosen axis.
				txtfrmhelp = txtfrmhelp & "B_8102_set_fa_speed(intChoiceAxisNo, FA_Speed(intChoiceAxisNo))" & Chr(13) & Chr(10)
				
			' Pin settings belong to the card, so they are indexed by intChoiceCardNo rather than
			' the axis number.
			Case "pin23_input"
				' This text-box case converts the typed text with CDbl, while the radio-button
				' pin23 cases below assign the numbers 0 to 3 directly.
				txtfrmhelp = ""
				
				txtfrmhelp = txtfrmhelp & "PIN32(intChoiceCardNo) = CDbl(pin23_input.Text)               " & Chr(13) & Chr(10)
				txtfrmhelp = txtfrmhelp & "                                                                  " & Chr(13) & Chr(10)
				txtfrmhelp = txtfrmhelp & "B_8102_select_pin23_input(intChoiceCardNo, PIN32(intChoiceCardNo))" & Chr(13) & Chr(10)
				
			' The pin57 text-box case mirrors the pin23 one. It is card-indexed and converted from
			' the typed text with CDbl.
			Case "pin57_input"
				txtfrmhelp = ""
				
				txtfrmhelp = txtfrmhelp & "PIN57(intChoiceCardNo) = CDbl(pin57_input.Text)               " & Chr(13) & Chr(10)
				txtfrmhelp = txtfrmhelp & "                                                                  " & Chr(13) & Chr(10)
				txtfrmhelp = txtfrmhelp & "B_8102_select_pin57_input(intChoiceCardNo, PIN57(intChoiceCardNo))" & Chr(13) & Chr(10)
			' Disabling takes only the axis. The mode matters only when the limit is enabled.
			Case "grp_el_enable_0"
				' Soft_Limit_enable is stored for the axis, but the disable call shown takes the
				' axis alone.
				txtfrmhelp = ""
				
				txtfrmhelp = txtfrmhelp & "Soft_Limit_enable(intChoiceAxisNo) = 0                            " & Chr(13) & Chr(10)
				txtfrmhelp = txtfrmhelp & "                                                                  " & Chr(13) & Chr(10)
				txtfrmhelp = txtfrmhelp & "B_8102_disable_soft_limit(intChoiceAxisNo)                        " & Chr(13) & Chr(10)
				
			' Enabling passes the stored mode, so the mode must be set before this call takes
			' effect as intended.
			Case "grp_el_enable_1"
				' Enable 1 stores the flag and shows the enable call, which takes the axis and the
				' stored Soft_Limit_mode.
				txtfrmhelp = ""
				
				txtfrmhelp = txtfrmhelp & "Soft_Limit_enable(intChoiceAxisNo) = 1                            " & Chr(13) & Chr(10)
				txtfrmhelp = txtfrmhelp & "                                                                  " & Chr(13) & Chr(10)
				' Worked through: with Soft_Limit_mode holding 2, enabling shows
				' set_enable_soft_limit for the axis as B_8102_enable_soft_limit(axis, 2).
				txtfrmhelp = txtfrmhelp & "B_8102_enable_soft_limit(intChoiceAxisNo, Soft_Limit_mode(intChoiceAxisNo))                       " & Chr(13) & Chr(10)
				
			' Modes 0 to 2 reach the card only through the enable call, so each mode case shows
			' that call.
			Case "set_Soft_Limit_mode_0"
				' Soft limit modes run 0 to 2, one key each. A key ending in 3 matches no label
				' and leaves the earlier text in the box.
				txtfrmhelp = ""
				
				txtfrmhelp = txtfrmhelp & "Soft_Limit_mode(intChoiceAxisNo) = 0                            " & Chr(13) & Chr(10)
				txtfrmhelp = txtfrmhelp & "                                                                  " & Chr(13) & Chr(10)
				' Worked through: choosing mode 0 shows B_8102_enable_soft_limit(axis, 0). This is
				' the same call the enable case would show once mode 0 is stored.
				txtfrmhelp = txtfrmhelp & "B_8102_enable_soft_limit(intChoiceAxisNo, Soft_Limit_mode(intChoiceAxisNo))" & Chr(13) & Chr(10)
				
			Case "set_Soft_Limit_mode_1"
				txtfrmhelp = ""
				
				txtfrmhelp = txtfrmhelp & "Soft_Limit_mode(intChoiceAxisNo) = 1                            " & Chr(13) & Chr(10)
				txtfrmhelp = txtfrmhelp & "                                                                  " & Chr(13) & Chr(10)
				txtfrmhelp = txtfrmhelp & "B_8102_enable_soft_limit(intChoiceAxisNo, Soft_Limit_mode(intChoiceAxisNo))" & Chr(13) & Chr(10)
				
			Case "set_Soft_Limit_mode_2"
				txtfrmhelp = ""
				
				txtfrmhelp = txtfrmhelp & "Soft_Limit_mode(intChoiceAxisNo) = 2                            " & Chr(13) & Chr(10)
				txtfrmhelp = txtfrmhelp & "                                                                  " & Chr(13) & Chr(10)
				' Mode 2 is the highest, and its call shows B_8102_enable_soft_limit(axis, 2).
				txtfrmhelp = txtfrmhelp & "B_8102_enable_soft_limit(intChoiceAxisNo, Soft_Limit_mode(intChoiceAxisNo))" & Chr(13) & Chr(10)
				
			' Pin 23 selections 0 to 3 are card-level and each one shows the same one-value call.
			Case "grp_pin23_Select_0"
				' Pin23 choices run 0 to 3. Because they are indexed by intChoiceCardNo, each card
				' keeps one pin23 setting shared by all of its axes.
				txtfrmhelp = ""
				
				txtfrmhelp = txtfrmhelp & "PIN23(intChoiceCardNo) = 0                           " & Chr(13) & Chr(10)
				txtfrmhelp = txtfrmhelp & "                                                                  " & Chr(13) & Chr(10)
				' Worked through: choosing 0 while intChoiceCardNo is 1 shows
				' B_8102_select_pin23_input(1, 0). The entry for card 0 is untouched.
				txtfrmhelp = txtfrmhelp & "B_8102_select_pin23_input(intChoiceCardNo, PIN23(intChoiceCardNo))" & Chr(13) & Chr(10)
				
			Case "grp_pin23_Select_1"
				txtfrmhelp = ""
				
				txtfrmhelp = txtfrmhelp & "PIN23(intChoiceCardNo) = 1                           " & Chr(13) & Chr(10)
				txtfrmhelp = txtfrmhelp & "                                                                  " & Chr(13) & Chr(10)
				txtfrmhelp = txtfrmhelp & "B_8102_select_pin23_input(intChoiceCardNo, PIN23(intChoiceCardNo))" & Chr(13) & Chr(10)
				
			Case "grp_pin23_Select_2"
				txtfrmhelp = ""
				
				txtfrmhelp = txtfrmhelp & "PIN23(intChoiceCardNo) = 2                           " & Chr(13) & Chr(10)
				txtfrmhelp = txtfrmhelp & "                                                                  " & Chr(13) & Chr(10)
				txtfrmhelp = txtfrmhelp & "B_8102_select_pin23_input(intChoiceCardNo, PIN23(intChoiceCardNo))" & Chr(13) & Chr(10)
				
			Case "grp_pin23_Select_3"
				txtfrmhelp = ""
				
				txtfrmhelp = txtfrmhelp & "PIN23(intChoiceCardNo) = 3                           " & Chr(13) & Chr(10)
				txtfrmhelp = txtfrmhelp & "                                                                  " & Chr(13) & Chr(10)
				' Choice 3 is the highest pin23 key. A key ending in 4 matches no label and leaves
				' the earlier text in the box.
				txtfrmhelp = txtfrmhelp & "B_8102_select_pin23_input(intChoiceCardNo, PIN23(intChoiceCardNo))" & Chr(13) & Chr(10)
				
			' Pin 57 selections 0 to 3 follow the same card-level pattern as pin 23.
			Case "grp_pin57_Select_0"
				' Pin57 choices run 0 to 3, each stored per card in PIN57 and sent with the card
				' number.
				txtfrmhelp = ""
				
				txtfrmhelp = txtfrmhelp & "PIN57(intChoiceCardNo) = 0                           " & Chr(13) & Chr(10)
				txtfrmhelp = txtfrmhelp & "                                                                  " & Chr(13) & Chr(10)
				' Worked through: choosing 0 while intChoiceCardNo is 0 shows
				' B_8102_select_pin57_input(0, 0).
				txtfrmhelp = txtfrmhelp & "B_8102_select_pin57_input(intChoiceCardNo, PIN57(intChoiceCardNo))" & Chr(13) & Chr(10)
				
			Case "grp_pin57_Select_1"
				txtfrmhelp = ""
				
				txtfrmhelp = txtfrmhelp & "PIN57(intChoiceCardNo) = 1                           " & Chr(13) & Chr(10)
				txtfrmhelp = txtfrmhelp & "                                                                  " & Chr(13) & Chr(10)
				txtfrmhelp = txtfrmhelp & "B_8102_select_pin57_input(intChoiceCardNo, PIN57(intChoiceCardNo))" & Chr(13) & Chr(10)
				
			Case "grp_pin57_Select_2"
				txtfrmhelp = ""
				
				txtfrmhelp = txtfrmhelp & "PIN57(intChoiceCardNo) = 2                           " & Chr(13) & Chr(10)
				txtfrmhelp = txtfrmhelp & "                                                                  " & Chr(13) & Chr(10)
				txtfrmhelp = txtfrmhelp & "B_8102_select_pin57_input(intChoiceCardNo, PIN57(intChoiceCardNo))" & Chr(13) & Chr(10)
				
			Case "grp_pin57_Select_3"
				txtfrmhelp = ""
				
				txtfrmhelp = txtfrmhelp & "PIN57(intChoiceCardNo) = 3                           " & Chr(13) & Chr(10)
				txtfrmhelp = txtfrmhelp & "                                                                  " & Chr(13) & Chr(10)
				' Choice 3 is the last case. After it, the assignment below the Select puts
				' whichever text was built, or the unchanged earlier text, into the box.
				txtfrmhelp = txtfrmhelp & "B_8102_select_pin57_input(intChoiceCardNo, PIN57(intChoiceCardNo))" & Chr(13) & Chr(10)
				
		End Select
		
		' This runs for every key, matched or not, and replaces the whole text in the help box
		' rather than adding to it.
		frmhelpa.TextBox1.Text = txtfrmhelp
	End Sub
End Class
