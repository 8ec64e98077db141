Option Strict Off
Option Explicit On
Partial Friend Class Config74
	Inherits System.Windows.Forms.Form
	''' <summary>
	''' Builds the help text for the form control named by sendbox and shows it in
	''' frmhelpa.TextBox1. Most entries have three lines: the assignment the choice makes, a line of
	''' spaces, and the driver call that sends the stored value to the card. The text is only
	''' displayed and is never executed, so nothing here changes a setting or talks to the card.
	''' </summary>
	Private Sub frmhelp_txt(ByVal sendbox As String)
		
		' There is no Case Else. An unmatched or misspelled key leaves txtfrmhelp holding the text
		' from the previous call, and that text is shown again. A control added to the form needs
		' its own Case with the exact name passed in, or the help box will silently show stale
		' text.
		Select Case sendbox
			
			' The key arrives as the literal control name. The gpio MouseDown handlers pass it
			' only on a right click, and only while DefInstance.IsInitializing is True, so this
			' method runs solely from those guarded paths. For example, a right click on
			' Set_gpio_input_4 lands on the "Set_gpio_input_4" case further down.
			Case "grp_alm_logic_0"
				' Every multi-line entry clears txtfrmhelp before appending. Without this, the
				' text of successive selections would pile up in the box instead of being
				' replaced.
				txtfrmhelp = ""
				' The numeric suffix of a group key is the value in the assignment line. For
				' example, "grp_alm_logic_1" shows alm_logic(intChoiceAxisNo) = 1. Keep the suffix
				' and the shown value in step when adding choices.
				txtfrmhelp = txtfrmhelp & "alm_logic(intChoiceAxisNo) = 0                                                         " & vbCrLf
				' The padded line followed by vbCrLf gives a blank line between the assignment and
				' the call. Each line ends in vbCrLf because a multi-line Windows Forms TextBox
				' breaks lines on CR LF.
				txtfrmhelp = txtfrmhelp & "                                                                                       " & vbCrLf
				' alm_logic and alm_mode share one call that passes both arrays. Changing either
				' one means the call resends the other's current value for the same axis.
				txtfrmhelp = txtfrmhelp & " B_8174_set_alm(intChoiceAxisNo, alm_logic(intChoiceAxisNo), alm_mode(intChoiceAxisNo))" & vbCrLf
				
			' The alm_logic pair and the alm_mode pair differ only in their assignment line. All
			' four keys show the same B_8174_set_alm text, so a change to that call text has to be
			' copied into four entries.
			Case "grp_alm_logic_1"
				' Each entry resets and then rebuilds the text in a fixed order: assignment,
				' padding line, call. That order is what puts the call on the third line of the
				' box.
				txtfrmhelp = ""
				txtfrmhelp = txtfrmhelp & "alm_logic(intChoiceAxisNo) = 1                                                         " & vbCrLf
				txtfrmhelp = txtfrmhelp & "                                                                                       " & vbCrLf
				txtfrmhelp = txtfrmhelp & " B_8174_set_alm(intChoiceAxisNo, alm_logic(intChoiceAxisNo), alm_mode(intChoiceAxisNo))" & vbCrLf
				
			' The call text names the arrays symbolically. The box therefore shows
			' "alm_mode(intChoiceAxisNo)" as written, not the current axis number or the value
			' stored for it.
			Case "grp_alm_mode_0"
				txtfrmhelp = ""
				txtfrmhelp = txtfrmhelp & "alm_mode(intChoiceAxisNo) = 0                                                          " & vbCrLf
				txtfrmhelp = txtfrmhelp & "                                                                                       " & vbCrLf
				txtfrmhelp = txtfrmhelp & " B_8174_set_alm(intChoiceAxisNo, alm_logic(intChoiceAxisNo), alm_mode(intChoiceAxisNo))" & vbCrLf
				
			Case "grp_alm_mode_1"
				txtfrmhelp = ""
				txtfrmhelp = txtfrmhelp & "alm_mode(intChoiceAxisNo) = 1                                                          " & vbCrLf
				txtfrmhelp = txtfrmhelp & "                                                                                       " & vbCrLf
				txtfrmhelp = txtfrmhelp & " B_8174_set_alm(intChoiceAxisNo, alm_logic(intChoiceAxisNo), alm_mode(intChoiceAxisNo))" & vbCrLf
				
			' The inp call lists inp_enable before inp_logic, which is the reverse of the order
			' these keys appear in. The enable entries below repeat the same argument order.
			Case "grp_inp_logic_0"
				txtfrmhelp = ""
				txtfrmhelp = txtfrmhelp & "inp_logic(intChoiceAxisNo) = 0                                                           " & vbCrLf
				txtfrmhelp = txtfrmhelp & "                                                                                         " & vbCrLf
				' inp_logic and inp_enable share B_8174_set_inp. Both array values for the axis go
				' out together whichever one was picked.
				txtfrmhelp = txtfrmhelp & " B_8174_set_inp(intChoiceAxisNo, inp_enable(intChoiceAxisNo), inp_logic(intChoiceAxisNo))" & vbCrLf
				
			Case "grp_inp_logic_1"
				txtfrmhelp = ""
				txtfrmhelp = txtfrmhelp & "inp_logic(intChoiceAxisNo) = 1                                                           " & vbCrLf
				txtfrmhelp = txtfrmhelp & "                                                                                         " & vbCrLf
				txtfrmhelp = txtfrmhelp & " B_8174_set_inp(intChoiceAxisNo, inp_enable(intChoiceAxisNo), inp_logic(intChoiceAxisNo))" & vbCrLf
				
			' The enable entries carry more trailing spaces than the logic entries above them. The
			' padding is part of each string and only adds blank space at the line ends; the
			' visible words are the same shape.
			Case "grp_inp_enable_0"
				txtfrmhelp = ""
				txtfrmhelp = txtfrmhelp & "inp_enable(intChoiceAxisNo) = 0                                                                           " & vbCrLf
				txtfrmhelp = txtfrmhelp & "                                                                                                          " & vbCrLf
				txtfrmhelp = txtfrmhelp & " B_8174_set_inp(intChoiceAxisNo, inp_enable(intChoiceAxisNo), inp_logic(intChoiceAxisNo))                 " & vbCrLf
				
			' Choice 1 differs from choice 0 only in the digit of the assignment line. The call
			' line is identical, including its trailing padding.
			Case "grp_inp_enable_1"
				txtfrmhelp = ""
				txtfrmhelp = txtfrmhelp & "inp_enable(intChoiceAxisNo) = 1                                                                           " & vbCrLf
				txtfrmhelp = txtfrmhelp & "                                                                                                          " & vbCrLf
				txtfrmhelp = txtfrmhelp & " B_8174_set_inp(intChoiceAxisNo, inp_enable(intChoiceAxisNo), inp_logic(intChoiceAxisNo))                 " & vbCrLf
				
			' The two logic entries keep all three ERC arguments as array references. The width
			' and mode entries further down replace their own argument with a literal digit
			' instead.
			Case "grp_erc_logic_0"
				txtfrmhelp = ""
				txtfrmhelp = txtfrmhelp & "erc_logic(intChoiceAxisNo) = 0                                                                                               " & vbCrLf
				txtfrmhelp = txtfrmhelp & "                                                                                                                             " & vbCrLf
				' One call carries erc_logic, the pulse width and erc_mode. Help for any of the
				' three ERC groups therefore shows this three-setting call.
				txtfrmhelp = txtfrmhelp & " B_8174_set_erc(intChoiceAxisNo, erc_logic(intChoiceAxisNo), ERC_Pulse_Width(intChoiceAxisNo), erc_mode(intChoiceAxisNo))    " & vbCrLf
				
			' Switching between logic 0 and logic 1 changes only the first line of the box. The
			' call line stays the same because it refers to the array rather than to the digit.
			Case "grp_erc_logic_1"
				txtfrmhelp = ""
				txtfrmhelp = txtfrmhelp & "erc_logic(intChoiceAxisNo) = 1                                                                                               " & vbCrLf
				txtfrmhelp = txtfrmhelp & "                                                                                                                             " & vbCrLf
				txtfrmhelp = txtfrmhelp & " B_8174_set_erc(intChoiceAxisNo, erc_logic(intChoiceAxisNo), ERC_Pulse_Width(intChoiceAxisNo), erc_mode(intChoiceAxisNo))    " & vbCrLf
				
			' Here the third argument reads 0 while the first line assigns 0 to the array. Both
			' lines use the same digit, and that digit matches the key suffix.
			Case "grp_ERC_Pulse_Width_0"
				txtfrmhelp = ""
				txtfrmhelp = txtfrmhelp & "ERC_Pulse_Width(intChoiceAxisNo) = 0                                                                             " & vbCrLf
				txtfrmhelp = txtfrmhelp & "                                                                                                          " & vbCrLf
				' The ERC width entries run from 0 to 6. Each puts its chosen number directly into
				' the third argument of the call text in place of
				' ERC_Pulse_Width(intChoiceAxisNo).
				txtfrmhelp = txtfrmhelp & " B_8174_set_erc(intChoiceAxisNo, erc_logic(intChoiceAxisNo), 0, erc_mode(intChoiceAxisNo))                " & vbCrLf
				
			Case "grp_ERC_Pulse_Width_1"
				txtfrmhelp = ""
				txtfrmhelp = txtfrmhelp & "ERC_Pulse_Width(intChoiceAxisNo) = 1                                                             " & vbCrLf
				txtfrmhelp = txtfrmhelp & "                                                                                                 " & vbCrLf
				txtfrmhelp = txtfrmhelp & " B_8174_set_erc(intChoiceAxisNo, erc_logic(intChoiceAxisNo), 1, erc_mode(intChoiceAxisNo))       " & vbCrLf
				
			Case "grp_ERC_Pulse_Width_2"
				txtfrmhelp = ""
				txtfrmhelp = txtfrmhelp & "ERC_Pulse_Width(intChoiceAxisNo) = 2                                                             " & vbCrLf
				txtfrmhelp = txtfrmhelp & "                                                                                                 " & vbCrLf
				txtfrmhelp = txtfrmhelp & " B_8174_set_erc(intChoiceAxisNo, erc_logic(intChoiceAxisNo), 2, erc_mode(intChoiceAxisNo))       " & vbCrLf
				
			' For example, "grp_ERC_Pulse_Width_3" gives three lines:
			' "ERC_Pulse_Width(intChoiceAxisNo) = 3", a blank-looking line, then the call with 3
			' in the third slot. erc_logic and erc_mode stay as array references.
			Case "grp_ERC_Pulse_Width_3"
				txtfrmhelp = ""
				txtfrmhelp = txtfrmhelp & "ERC_Pulse_Width(intChoiceAxisNo) = 3                                                             " & vbCrLf
				txtfrmhelp = txtfrmhelp & "                                                                                                 " & vbCrLf
				txtfrmhelp = txtfrmhelp & " B_8174_set_erc(intChoiceAxisNo, erc_logic(intChoiceAxisNo), 3, erc_mode(intChoiceAxisNo))       " & vbCrLf
				
			Case "grp_ERC_Pulse_Width_4"
				txtfrmhelp = ""
				txtfrmhelp = txtfrmhelp & "ERC_Pulse_Width(intChoiceAxisNo) = 4                                                             " & vbCrLf
				txtfrmhelp = txtfrmhelp & "                                                                                                 " & vbCrLf
				txtfrmhelp = txtfrmhelp & " B_8174_set_erc(intChoiceAxisNo, erc_logic(intChoiceAxisNo), 4, erc_mode(intChoiceAxisNo))       " & vbCrLf
				
			Case "grp_ERC_Pulse_Width_5"
				txtfrmhelp = ""
				txtfrmhelp = txtfrmhelp & "ERC_Pulse_Width(intChoiceAxisNo) = 5                                                             " & vbCrLf
				txtfrmhelp = txtfrmhelp & "                                                                                                 " & vbCrLf
				txtfrmhelp = txtfrmhelp & " B_8174_set_erc(intChoiceAxisNo, erc_logic(intChoiceAxisNo), 5, erc_mode(intChoiceAxisNo))       " & vbCrLf
				
			' The highest width key is 6. A new width choice needs a new case whose suffix,
			' assignment digit and third call argument all carry the same number.
			Case "grp_ERC_Pulse_Width_6"
				txtfrmhelp = ""
				txtfrmhelp = txtfrmhelp & "ERC_Pulse_Width(intChoiceAxisNo) = 6                                                             " & vbCrLf
				txtfrmhelp = txtfrmhelp & "                                                                                                 " & vbCrLf
				txtfrmhelp = txtfrmhelp & " B_8174_set_erc(intChoiceAxisNo, erc_logic(intChoiceAxisNo), 6, erc_mode(intChoiceAxisNo))       " & vbCrLf
				
			' In the mode entries only the last argument turns into a digit. erc_logic and
			' ERC_Pulse_Width stay symbolic, so the call still shows which stored width goes out
			' with the new mode.
			Case "grp_erc_mode_0"
				txtfrmhelp = ""
				txtfrmhelp = txtfrmhelp & "erc_mode(intChoiceAxisNo) = 0                                                                        " & vbCrLf
				txtfrmhelp = txtfrmhelp & "                                                                                                     " & vbCrLf
				' The erc_mode entries run from 0 to 3. Each puts its chosen number directly into
				' the last argument of the call text.
				txtfrmhelp = txtfrmhelp & " B_8174_set_erc(intChoiceAxisNo, erc_logic(intChoiceAxisNo), ERC_Pulse_Width(intChoiceAxisNo), 0)    " & vbCrLf
				
			Case "grp_erc_mode_1"
				txtfrmhelp = ""
				txtfrmhelp = txtfrmhelp & "erc_mode(intChoiceAxisNo) = 1                                                                        " & vbCrLf
				txtfrmhelp = txtfrmhelp & "                                                                                                     " & vbCrLf
				txtfrmhelp = txtfrmhelp & " B_8174_set_erc(intChoiceAxisNo, erc_logic(intChoiceAxisNo), ERC_Pulse_Width(intChoiceAxisNo), 1)    " & vbCrLf
				
			' For example, "grp_erc_mode_2" produces a call line ending in ", 2)" and an
			' assignment line of "erc_mode(intChoiceAxisNo) = 2".
			Case "grp_erc_mode_2"
				txtfrmhelp = ""
				txtfrmhelp = txtfrmhelp & "erc_mode(intChoiceAxisNo) = 2                                                                        " & vbCrLf
				txtfrmhelp = txtfrmhelp & "                                                                                                     " & vbCrLf
				txtfrmhelp = txtfrmhelp & " B_8174_set_erc(intChoiceAxisNo, erc_logic(intChoiceAxisNo), ERC_Pulse_Width(intChoiceAxisNo), 2)    " & vbCrLf
				
			Case "grp_erc_mode_3"
				txtfrmhelp = ""
				txtfrmhelp = txtfrmhelp & "erc_mode(intChoiceAxisNo) = 3                                                                        " & vbCrLf
				txtfrmhelp = txtfrmhelp & "                                                                                                     " & vbCrLf
				txtfrmhelp = txtfrmhelp & " B_8174_set_erc(intChoiceAxisNo, erc_logic(intChoiceAxisNo), ERC_Pulse_Width(intChoiceAxisNo), 3)    " & vbCrLf
				
			' Hardware limit mode is a separate setting. Its option handlers call
			' B_8174_set_limit_mode, and neither of these two entries mentions that call.
			Case "grp_LIMIT_Logic_0"
				txtfrmhelp = ""
				txtfrmhelp = txtfrmhelp & "LIMIT_Logic(intChoiceAxisNo) = 0                             " & vbCrLf
				txtfrmhelp = txtfrmhelp & "                                                         " & vbCrLf
				' Limit logic has its own call with a single value per axis. Unlike the grouped
				' calls above, no other array is resent with it.
				txtfrmhelp = txtfrmhelp & " B_8174_set_limit_logic(intChoiceAxisNo, LIMIT_Logic(intChoiceAxisNo))" & vbCrLf
				
			' The call line is the same for both choices. Only the digit on the first line tells
			' the two logic keys apart.
			Case "grp_LIMIT_Logic_1"
				txtfrmhelp = ""
				txtfrmhelp = txtfrmhelp & "LIMIT_Logic(intChoiceAxisNo) = 1                             " & vbCrLf
				txtfrmhelp = txtfrmhelp & "                                                         " & vbCrLf
				txtfrmhelp = txtfrmhelp & " B_8174_set_limit_logic(intChoiceAxisNo, LIMIT_Logic(intChoiceAxisNo))" & vbCrLf
				
			' The home-config call passes six arguments in this order: axis, Home_mode, org_logic,
			' ez_logic, ez_count and ERC_Out. Any new key that shows this call should keep that
			' order.
			Case "grp_org_logic_0"
				txtfrmhelp = ""
				txtfrmhelp = txtfrmhelp & "org_logic(intChoiceAxisNo) = 0                           " & vbCrLf
				txtfrmhelp = txtfrmhelp & "                                                         " & vbCrLf
				' org_logic and ez_logic both show the same home-config call. That call also
				' passes Home_mode, ez_count and ERC_Out, so all five go to the card together.
				txtfrmhelp = txtfrmhelp & " B_8174_set_home_config(intChoiceAxisNo, Home_mode(intChoiceAxisNo), org_logic(intChoiceAxisNo), ez_logic(intChoiceAxisNo), ez_count(intChoiceAxisNo), ERC_Out(intChoiceAxisNo))" & vbCrLf
				
			Case "grp_org_logic_1"
				txtfrmhelp = ""
				txtfrmhelp = txtfrmhelp & "org_logic(intChoiceAxisNo) = 1                           " & vbCrLf
				txtfrmhelp = txtfrmhelp & "                                                         " & vbCrLf
				txtfrmhelp = txtfrmhelp & " B_8174_set_home_config(intChoiceAxisNo, Home_mode(intChoiceAxisNo), org_logic(intChoiceAxisNo), ez_logic(intChoiceAxisNo), ez_count(intChoiceAxisNo), ERC_Out(intChoiceAxisNo))" & vbCrLf
				
			' The EZ entries reuse the home-config call text from the org entries unchanged.
			' ez_logic sits third among the five per-axis values after the axis number.
			Case "grp_EZ_logic_0"
				txtfrmhelp = ""
				txtfrmhelp = txtfrmhelp & "ez_logic(intChoiceAxisNo) = 0                            " & vbCrLf
				txtfrmhelp = txtfrmhelp & "                                                         " & vbCrLf
				txtfrmhelp = txtfrmhelp & " B_8174_set_home_config(intChoiceAxisNo, Home_mode(intChoiceAxisNo), org_logic(intChoiceAxisNo), ez_logic(intChoiceAxisNo), ez_count(intChoiceAxisNo), ERC_Out(intChoiceAxisNo))" & vbCrLf
				
			Case "grp_EZ_logic_1"
				txtfrmhelp = ""
				txtfrmhelp = txtfrmhelp & "ez_logic(intChoiceAxisNo) = 1                            " & vbCrLf
				txtfrmhelp = txtfrmhelp & "                                                         " & vbCrLf
				txtfrmhelp = txtfrmhelp & " B_8174_set_home_config(intChoiceAxisNo, Home_mode(intChoiceAxisNo), org_logic(intChoiceAxisNo), ez_logic(intChoiceAxisNo), ez_count(intChoiceAxisNo), ERC_Out(intChoiceAxisNo))" & vbCrLf
				
			' The sd block holds eight keys: enable, logic, mode and latch, each with choices 0
			' and 1.
			Case "grp_sd_enable_0"
				txtfrmhelp = ""
				txtfrmhelp = txtfrmhelp & "sd_enable(intChoiceAxisNo) = 0                           " & vbCrLf
				txtfrmhelp = txtfrmhelp & "                                                         " & vbCrLf
				' All eight sd_* keys show the same set_sd call. Only the assignment line differs
				' between them.
				txtfrmhelp = txtfrmhelp & " B_8174_set_sd(intChoiceAxisNo, sd_logic(intChoiceAxisNo), sd_latch(intChoiceAxisNo), sd_mode(intChoiceAxisNo))" & vbCrLf
				
			Case "grp_sd_enable_1"
				txtfrmhelp = ""
				txtfrmhelp = txtfrmhelp & "sd_enable(intChoiceAxisNo) = 1                           " & vbCrLf
				txtfrmhelp = txtfrmhelp & "                                                         " & vbCrLf
				txtfrmhelp = txtfrmhelp & " B_8174_set_sd(intChoiceAxisNo, sd_logic(intChoiceAxisNo), sd_latch(intChoiceAxisNo), sd_mode(intChoiceAxisNo))" & vbCrLf
				
			Case "grp_sd_logic_0"
				txtfrmhelp = ""
				txtfrmhelp = txtfrmhelp & "sd_logic(intChoiceAxisNo) = 0                            " & vbCrLf
				txtfrmhelp = txtfrmhelp & "                                                         " & vbCrLf
				txtfrmhelp = txtfrmhelp & " B_8174_set_sd(intChoiceAxisNo, sd_logic(intChoiceAxisNo), sd_latch(intChoiceAxisNo), sd_mode(intChoiceAxisNo))" & vbCrLf
				
			Case "grp_sd_logic_1"
				txtfrmhelp = ""
				txtfrmhelp = txtfrmhelp & "sd_logic(intChoiceAxisNo) = 1                            " & vbCrLf
				txtfrmhelp = txtfrmhelp & "                                                         " & vbCrLf
				txtfrmhelp = txtfrmhelp & " B_8174_set_sd(intChoiceAxisNo, sd_logic(intChoiceAxisNo), sd_latch(intChoiceAxisNo), sd_mode(intChoiceAxisNo))" & vbCrLf
				
			Case "grp_sd_mode_0"
				txtfrmhelp = ""
				txtfrmhelp = txtfrmhelp & "sd_mode(intChoiceAxisNo) = 0                             " & vbCrLf
				txtfrmhelp = txtfrmhelp & "                                                         " & vbCrLf
				txtfrmhelp = txtfrmhelp & " B_8174_set_sd(intChoiceAxisNo, sd_logic(intChoiceAxisNo), sd_latch(intChoiceAxisNo), sd_mode(intChoiceAxisNo))" & vbCrLf
				
			Case "grp_sd_mode_1"
				txtfrmhelp = ""
				txtfrmhelp = txtfrmhelp & "sd_mode(intChoiceAxisNo) = 1                             " & vbCrLf
				txtfrmhelp = txtfrmhelp & "                                                         " & vbCrLf
				txtfrmhelp = txtfrmhelp & " B_8174_set_sd(intChoiceAxisNo, sd_logic(intChoiceAxisNo), sd_latch(intChoiceAxisNo), sd_mode(intChoiceAxisNo))" & vbCrLf
				
			' In the shown call sd_latch sits between sd_logic and sd_mode. The latch keys repeat
			' that text exactly as the other sd keys do.
			Case "grp_sd_latch_0"
				txtfrmhelp = ""
				txtfrmhelp = txtfrmhelp & "sd_latch(intChoiceAxisNo) = 0                            " & vbCrLf
				txtfrmhelp = txtfrmhelp & "                                                         " & vbCrLf
				txtfrmhelp = txtfrmhelp & " B_8174_set_sd(intChoiceAxisNo, sd_logic(intChoiceAxisNo), sd_latch(intChoiceAxisNo), sd_mode(intChoiceAxisNo))" & vbCrLf
				
			Case "grp_sd_latch_1"
				txtfrmhelp = ""
				txtfrmhelp = txtfrmhelp & "sd_latch(intChoiceAxisNo) = 1                            " & vbCrLf
				txtfrmhelp = txtfrmhelp & "                                                         " & vbCrLf
				txtfrmhelp = txtfrmhelp & " B_8174_set_sd(intChoiceAxisNo, sd_logic(intChoiceAxisNo), sd_latch(intChoiceAxisNo), sd_mode(intChoiceAxisNo))" & vbCrLf
				
			' The ltc_logic entries show a single-array call named after the array. The source
			' entries below use a call whose name does not follow the array name.
			Case "grp_ltc_logic_0"
				txtfrmhelp = ""
				txtfrmhelp = txtfrmhelp & "ltc_logic(intChoiceAxisNo) = 0                                    " & vbCrLf
				txtfrmhelp = txtfrmhelp & "                                                                  " & vbCrLf
				' Latch logic and latch source use separate single-value calls, so each shows only
				' its own array.
				txtfrmhelp = txtfrmhelp & " B_8174_set_ltc_logic(intChoiceAxisNo, ltc_logic(intChoiceAxisNo))" & vbCrLf
				
			Case "grp_ltc_logic_1"
				txtfrmhelp = ""
				txtfrmhelp = txtfrmhelp & "ltc_logic(intChoiceAxisNo) = 1                                    " & vbCrLf
				txtfrmhelp = txtfrmhelp & "                                                                  " & vbCrLf
				txtfrmhelp = txtfrmhelp & " B_8174_set_ltc_logic(intChoiceAxisNo, ltc_logic(intChoiceAxisNo))" & vbCrLf
				
			' The source call is B_8174_set_latch_source, not a name built from ltc_src. Search
			' for that name when matching these entries to the code that sends the value.
			Case "grp_ltc_src_0"
				txtfrmhelp = ""
				txtfrmhelp = txtfrmhelp & "ltc_src(intChoiceAxisNo) = 0                                    " & vbCrLf
				txtfrmhelp = txtfrmhelp & "                                                                  " & vbCrLf
				txtfrmhelp = txtfrmhelp & " B_8174_set_latch_source(intChoiceAxisNo, ltc_src(intChoiceAxisNo))" & vbCrLf
				
			Case "grp_ltc_src_1"
				txtfrmhelp = ""
				txtfrmhelp = txtfrmhelp & "ltc_src(intChoiceAxisNo) = 1                                    " & vbCrLf
				txtfrmhelp = txtfrmhelp & "                                                                  " & vbCrLf
				txtfrmhelp = txtfrmhelp & " B_8174_set_latch_source(intChoiceAxisNo, ltc_src(intChoiceAxisNo))" & vbCrLf
				
			' The pcs entries have two choices, 0 and 1, and follow the same three-line layout as
			' the blocks above.
			Case "grp_pcs_logic_0"
				txtfrmhelp = ""
				txtfrmhelp = txtfrmhelp & "pcs_logic(intChoiceAxisNo) = 0                                    " & vbCrLf
				txtfrmhelp = txtfrmhelp & "                                                                  " & vbCrLf
				' pcs_logic is sent on its own with one value per axis.
				txtfrmhelp = txtfrmhelp & " B_8174_set_pcs_logic(intChoiceAxisNo, pcs_logic(intChoiceAxisNo))" & vbCrLf
				
			Case "grp_pcs_logic_1"
				txtfrmhelp = ""
				txtfrmhelp = txtfrmhelp & "pcs_logic(intChoiceAxisNo) = 1                                    " & vbCrLf
				txtfrmhelp = txtfrmhelp & "                                                                  " & vbCrLf
				txtfrmhelp = txtfrmhelp & " B_8174_set_pcs_logic(intChoiceAxisNo, pcs_logic(intChoiceAxisNo))" & vbCrLf
				
			' The steps described here are carried out elsewhere. Showing this text leaves the
			' card and axis selection as they were, so the next help text still refers to the same
			' indices.
			Case "Next_Card"
				' The card and axis step keys are a single line with no vbCrLf. They are assigned
				' directly rather than appended. The text only describes the increment; this
				' method does not change intChoiceCardNo or intChoiceAxisNo.
				txtfrmhelp = "intChoiceCardNo = intChoiceCardNo + 1"
				
			' A direct assignment here also throws away any multi-line text left by an earlier
			' key. After either step key the box holds exactly one line.
			Case "Next_Axis"
				txtfrmhelp = "intChoiceAxisNo = intChoiceAxisNo + 1"
				
			' The output mode block has the most choices of any single-array setting here: eight
			' keys from grp_PLS_outmode_0 to grp_PLS_outmode_7.
			Case "grp_PLS_outmode_0"
				txtfrmhelp = ""
				txtfrmhelp = txtfrmhelp & "PLS_outmode(intChoiceAxisNo) = 0                                      " & vbCrLf
				txtfrmhelp = txtfrmhelp & "                                                                            " & vbCrLf
				' PLS_outmode has eight choices, 0 to 7. All of them show the same single-value
				' call.
				txtfrmhelp = txtfrmhelp & " B_8174_set_pls_outmode(intChoiceAxisNo, PLS_outmode(intChoiceAxisNo))" & vbCrLf
				
			Case "grp_PLS_outmode_1"
				txtfrmhelp = ""
				txtfrmhelp = txtfrmhelp & "PLS_outmode(intChoiceAxisNo) = 1                                       " & vbCrLf
				txtfrmhelp = txtfrmhelp & "                                                                             " & vbCrLf
				' This entry's call line begins with two spaces, so in the box it starts one
				' column further right than the call lines of the other output mode entries.
				txtfrmhelp = txtfrmhelp & "  B_8174_set_pls_outmode(intChoiceAxisNo, PLS_outmode(intChoiceAxisNo))" & vbCrLf
				
			Case "grp_PLS_outmode_2"
				txtfrmhelp = ""
				txtfrmhelp = txtfrmhelp & "PLS_outmode(intChoiceAxisNo) = 2                                      " & vbCrLf
				txtfrmhelp = txtfrmhelp & "                                                                            " & vbCrLf
				txtfrmhelp = txtfrmhelp & " B_8174_set_pls_outmode(intChoiceAxisNo, PLS_outmode(intChoiceAxisNo))" & vbCrLf
				
			Case "grp_PLS_outmode_3"
				txtfrmhelp = ""
				txtfrmhelp = txtfrmhelp & "PLS_outmode(intChoiceAxisNo) = 3                                      " & vbCrLf
				txtfrmhelp = txtfrmhelp & "                                                                            " & vbCrLf
				txtfrmhelp = txtfrmhelp & " B_8174_set_pls_outmode(intChoiceAxisNo, PLS_outmode(intChoiceAxisNo))" & vbCrLf
				
			Case "grp_PLS_outmode_4"
				txtfrmhelp = ""
				txtfrmhelp = txtfrmhelp & "PLS_outmode(intChoiceAxisNo) = 4                                      " & vbCrLf
				txtfrmhelp = txtfrmhelp & "                                                                            " & vbCrLf
				txtfrmhelp = txtfrmhelp & " B_8174_set_pls_outmode(intChoiceAxisNo, PLS_outmode(intChoiceAxisNo))" & vbCrLf
				
			Case "grp_PLS_outmode_5"
				txtfrmhelp = ""
				txtfrmhelp = txtfrmhelp & "PLS_outmode(intChoiceAxisNo) = 5                                      " & vbCrLf
				txtfrmhelp = txtfrmhelp & "                                                                            " & vbCrLf
				txtfrmhelp = txtfrmhelp & " B_8174_set_pls_outmode(intChoiceAxisNo, PLS_outmode(intChoiceAxisNo))" & vbCrLf
				
			Case "grp_PLS_outmode_6"
				txtfrmhelp = ""
				txtfrmhelp = txtfrmhelp & "PLS_outmode(intChoiceAxisNo) = 6                                      " & vbCrLf
				txtfrmhelp = txtfrmhelp & "                                                                            " & vbCrLf
				txtfrmhelp = txtfrmhelp & " B_8174_set_pls_outmode(intChoiceAxisNo, PLS_outmode(intChoiceAxisNo))" & vbCrLf
				
			' The highest output mode key is 7. A further mode needs its own case, because no case
			' is chosen by arithmetic on the suffix.
			Case "grp_PLS_outmode_7"
				txtfrmhelp = ""
				txtfrmhelp = txtfrmhelp & "PLS_outmode(intChoiceAxisNo) = 7                                      " & vbCrLf
				txtfrmhelp = txtfrmhelp & "                                                                            " & vbCrLf
				txtfrmhelp = txtfrmhelp & " B_8174_set_pls_outmode(intChoiceAxisNo, PLS_outmode(intChoiceAxisNo))" & vbCrLf
				
			Case "grp_Feedback_Src_0"
				txtfrmhelp = ""
				txtfrmhelp = txtfrmhelp & "Feedback_Src(intChoiceAxisNo) = 0                                       " & vbCrLf
				txtfrmhelp = txtfrmhelp & "                                                                              " & vbCrLf
				' The feedback source has two choices, 0 and 1, and a single-value call.
				txtfrmhelp = txtfrmhelp & " B_8174_set_feedback_src(intChoiceAxisNo, Feedback_Src(intChoiceAxisNo))" & vbCrLf
				
			' The two feedback entries differ only in the digit on their assignment line.
			Case "grp_Feedback_Src_1"
				txtfrmhelp = ""
				txtfrmhelp = txtfrmhelp & "Feedback_Src(intChoiceAxisNo) = 1                                       " & vbCrLf
				txtfrmhelp = txtfrmhelp & "                                                                              " & vbCrLf
				txtfrmhelp = txtfrmhelp & " B_8174_set_feedback_src(intChoiceAxisNo, Feedback_Src(intChoiceAxisNo))" & vbCrLf
				
			Case "txt_move_ratio"
				txtfrmhelp = ""
				' For text-box keys the CDbl(...) expression is part of the help string and is
				' never evaluated here. An empty or non-numeric entry in the box cannot raise a
				' conversion error in this method.
				txtfrmhelp = txtfrmhelp & "move_ratio(intChoiceAxisNo) = CDbl(txt_move_ratio.Text)             " & vbCrLf
				' The padding line here is shorter than in the choice entries because the
				' assignment line above it is shorter.
				txtfrmhelp = txtfrmhelp & "                                                                    " & vbCrLf
				' The move ratio goes out alone for the axis. The call text shows the stored array
				' element, not the text box contents, so the two steps read as convert first, then
				' send.
				txtfrmhelp = txtfrmhelp & " B_8174_set_move_ratio(intChoiceAxisNo, move_ratio(intChoiceAxisNo))" & vbCrLf
				
			' PLS_Iptmode has four choices, 0 to 3, while PLS_logic below has two. All six keys
			' show the same pls_iptmode call line.
			Case "grp_PLS_Iptmode_0"
				txtfrmhelp = ""
				txtfrmhelp = txtfrmhelp & "PLS_Iptmode(intChoiceAxisNo) = 0                                                                          " & vbCrLf
				txtfrmhelp = txtfrmhelp & "                                                                                                               " & vbCrLf
				' PLS_Iptmode and PLS_logic are sent in one call. Help for either group shows both
				' arrays being passed.
				txtfrmhelp = txtfrmhelp & " B_8174_set_pls_iptmode(intChoiceAxisNo, PLS_Iptmode(intChoiceAxisNo), PLS_logic(intChoiceAxisNo))" & vbCrLf
				
			Case "grp_PLS_Iptmode_1"
				txtfrmhelp = ""
				txtfrmhelp = txtfrmhelp & "PLS_Iptmode(intChoiceAxisNo) = 1                                                                          " & vbCrLf
				txtfrmhelp = txtfrmhelp & "                                                                                                               " & vbCrLf
				txtfrmhelp = txtfrmhelp & " B_8174_set_pls_iptmode(intChoiceAxisNo, PLS_Iptmode(intChoiceAxisNo), PLS_logic(intChoiceAxisNo))" & vbCrLf
				
			Case "grp_PLS_Iptmode_2"
				txtfrmhelp = ""
				txtfrmhelp = txtfrmhelp & "PLS_Iptmode(intChoiceAxisNo) = 2                                                                          " & vbCrLf
				txtfrmhelp = txtfrmhelp & "                                                                                                               " & vbCrLf
				txtfrmhelp = txtfrmhelp & " B_8174_set_pls_iptmode(intChoiceAxisNo, PLS_Iptmode(intChoiceAxisNo), PLS_logic(intChoiceAxisNo))" & vbCrLf
				
			Case "grp_PLS_Iptmode_3"
				txtfrmhelp = ""
				txtfrmhelp = txtfrmhelp & "PLS_Iptmode(intChoiceAxisNo) = 3                                                                          " & vbCrLf
				txtfrmhelp = txtfrmhelp & "                                                                                                               " & vbCrLf
				txtfrmhelp = txtfrmhelp & " B_8174_set_pls_iptmode(intChoiceAxisNo, PLS_Iptmode(intChoiceAxisNo), PLS_logic(intChoiceAxisNo))" & vbCrLf
				
			' The PLS_logic entries keep the call text of the input mode entries, with PLS_logic
			' as its last argument, so the box always shows the pair that goes out together.
			Case "grp_PLS_logic_0"
				txtfrmhelp = ""
				txtfrmhelp = txtfrmhelp & "PLS_logic(intChoiceAxisNo) = 0                                                                         " & vbCrLf
				txtfrmhelp = txtfrmhelp & "                                                                                                               " & vbCrLf
				txtfrmhelp = txtfrmhelp & " B_8174_set_pls_iptmode(intChoiceAxisNo, PLS_Iptmode(intChoiceAxisNo), PLS_logic(intChoiceAxisNo))" & vbCrLf
				
			Case "grp_PLS_logic_1"
				txtfrmhelp = ""
				txtfrmhelp = txtfrmhelp & "PLS_logic(intChoiceAxisNo) = 1                                                                         " & vbCrLf
				txtfrmhelp = txtfrmhelp & "                                                                                                               " & vbCrLf
				txtfrmhelp = txtfrmhelp & " B_8174_set_pls_iptmode(intChoiceAxisNo, PLS_Iptmode(intChoiceAxisNo), PLS_logic(intChoiceAxisNo))" & vbCrLf
				
			Case "set_soft_PLUS_Limit"
				txtfrmhelp = ""
				' The plus and minus soft limits go out in one call. Editing either limit resends
				' the other's stored value for the axis.
				txtfrmhelp = txtfrmhelp & "PLUS_Limit(intChoiceAxisNo) = CDbl(set_soft_PLUS_Limit.Text)                                   " & vbCrLf
				txtfrmhelp = txtfrmhelp & "                                                                                               " & vbCrLf
				' The soft limit call line starts with no leading space, unlike most multi-line
				' entries above, so it lines up with the assignment line at column one.
				txtfrmhelp = txtfrmhelp & "B_8174_set_soft_limit(intChoiceAxisNo, PLUS_Limit(intChoiceAxisNo), NEG_Limit(intChoiceAxisNo))" & vbCrLf
				
			' NEG_Limit is the third argument of the shared call, after PLUS_Limit. The minus
			' entry shows the same call line as the plus entry.
			Case "set_soft_NEG_Limit"
				txtfrmhelp = ""
				txtfrmhelp = txtfrmhelp & "NEG_Limit(intChoiceAxisNo) = CDbl(set_soft_NEG_Limit.Text)                                   " & vbCrLf
				txtfrmhelp = txtfrmhelp & "                                                                                               " & vbCrLf
				txtfrmhelp = txtfrmhelp & "B_8174_set_soft_limit(intChoiceAxisNo, PLUS_Limit(intChoiceAxisNo), NEG_Limit(intChoiceAxisNo))" & vbCrLf
				
			Case "Set_FA_Speed"
				txtfrmhelp = ""
				' The FA speed entry follows the text box pattern: a CDbl conversion into a
				' per-axis array, then a single-value call.
				txtfrmhelp = txtfrmhelp & "FA_Speed(intChoiceAxisNo) = CDbl(Set_FA_Speed.Text)               " & vbCrLf
				txtfrmhelp = txtfrmhelp & "                                                                  " & vbCrLf
				txtfrmhelp = txtfrmhelp & "B_8174_set_fa_speed(intChoiceAxisNo, FA_Speed(intChoiceAxisNo))" & vbCrLf
				
			Case "pin23_input"
				txtfrmhelp = ""
				' The pin input keys index by intChoiceCardNo, so these settings are per card, not
				' per axis.
				txtfrmhelp = txtfrmhelp & "PIN32(intChoiceCardNo) = CDbl(pin23_input.Text)               " & vbCrLf
				txtfrmhelp = txtfrmhelp & "                                                                  " & vbCrLf
				txtfrmhelp = txtfrmhelp & "B_8174_select_pin23_input(intChoiceCardNo, PIN32(intChoiceCardNo))" & vbCrLf
				
			' PIN57 follows the same per-card pattern. Its select call takes the card number and
			' that card's stored value.
			Case "pin57_input"
				txtfrmhelp = ""
				txtfrmhelp = txtfrmhelp & "PIN57(intChoiceCardNo) = CDbl(pin57_input.Text)               " & vbCrLf
				txtfrmhelp = txtfrmhelp & "                                                                  " & vbCrLf
				txtfrmhelp = txtfrmhelp & "B_8174_select_pin57_input(intChoiceCardNo, PIN57(intChoiceCardNo))" & vbCrLf
				
			Case "grp_el_enable_0"
				txtfrmhelp = ""
				' Choice 0 shows the disable call, which takes only the axis. Choice 1 shows the
				' enable call, which also needs Soft_Limit_mode.
				txtfrmhelp = txtfrmhelp & "Soft_Limit_enable(intChoiceAxisNo) = 0                            " & vbCrLf
				txtfrmhelp = txtfrmhelp & "                                                                  " & vbCrLf
				txtfrmhelp = txtfrmhelp & "B_8174_disable_soft_limit(intChoiceAxisNo)                        " & vbCrLf
				
			' The enable call reads Soft_Limit_mode for the axis, so the mode that is enabled is
			' whatever the set_Soft_Limit_mode keys below last described.
			Case "grp_el_enable_1"
				txtfrmhelp = ""
				txtfrmhelp = txtfrmhelp & "Soft_Limit_enable(intChoiceAxisNo) = 1                            " & vbCrLf
				txtfrmhelp = txtfrmhelp & "                                                                  " & vbCrLf
				txtfrmhelp = txtfrmhelp & "B_8174_enable_soft_limit(intChoiceAxisNo, Soft_Limit_mode(intChoiceAxisNo))                       " & vbCrLf
				
			Case "set_Soft_Limit_mode_0"
				txtfrmhelp = ""
				' The Soft_Limit_mode choices, 0 to 2, show the enable call, because the mode is
				' passed only when enabling.
				txtfrmhelp = txtfrmhelp & "Soft_Limit_mode(intChoiceAxisNo) = 0                            " & vbCrLf
				txtfrmhelp = txtfrmhelp & "                                                                  " & vbCrLf
				txtfrmhelp = txtfrmhelp & "B_8174_enable_soft_limit(intChoiceAxisNo, Soft_Limit_mode(intChoiceAxisNo))" & vbCrLf
				
			Case "set_Soft_Limit_mode_1"
				txtfrmhelp = ""
				txtfrmhelp = txtfrmhelp & "Soft_Limit_mode(intChoiceAxisNo) = 1                            " & vbCrLf
				txtfrmhelp = txtfrmhelp & "                                                                  " & vbCrLf
				txtfrmhelp = txtfrmhelp & "B_8174_enable_soft_limit(intChoiceAxisNo, Soft_Limit_mode(intChoiceAxisNo))" & vbCrLf
				
			' The highest mode key is 2. All three mode entries show the enable call line
			' unchanged.
			Case "set_Soft_Limit_mode_2"
				txtfrmhelp = ""
				txtfrmhelp = txtfrmhelp & "Soft_Limit_mode(intChoiceAxisNo) = 2                            " & vbCrLf
				txtfrmhelp = txtfrmhelp & "                                                                  " & vbCrLf
				txtfrmhelp = txtfrmhelp & "B_8174_enable_soft_limit(intChoiceAxisNo, Soft_Limit_mode(intChoiceAxisNo))" & vbCrLf
				
			Case "Set_gpio_input_0"
				txtfrmhelp = ""
				' The six Set_gpio_input keys, 0 to 5, and the two grp_gpio_logic keys all show
				' the same gpio call text. Only the assignment line differs between them.
				txtfrmhelp = txtfrmhelp & "PIN23(intChoiceAxisNo) = 0                           " & vbCrLf
				txtfrmhelp = txtfrmhelp & "                                                                  " & vbCrLf
				' The gpio call text puts the card number first and the axis second, the same
				' order the gpio option handlers use when they send the pin function.
				txtfrmhelp = txtfrmhelp & "B_8174_set_gpio_input_function(intChoiceCardNo, intChoiceAxisNo, PIN23(intChoiceAxisNo), gpio_logic)" & vbCrLf
				
			Case "Set_gpio_input_1"
				txtfrmhelp = ""
				txtfrmhelp = txtfrmhelp & "PIN23(intChoiceAxisNo) = 1                           " & vbCrLf
				txtfrmhelp = txtfrmhelp & "                                                                  " & vbCrLf
				txtfrmhelp = txtfrmhelp & "B_8174_set_gpio_input_function(intChoiceCardNo, intChoiceAxisNo, PIN23(intChoiceAxisNo), gpio_logic)" & vbCrLf
				
			Case "Set_gpio_input_2"
				txtfrmhelp = ""
				txtfrmhelp = txtfrmhelp & "PIN23(intChoiceAxisNo) = 2                           " & vbCrLf
				txtfrmhelp = txtfrmhelp & "                                                                  " & vbCrLf
				txtfrmhelp = txtfrmhelp & "B_8174_set_gpio_input_function(intChoiceCardNo, intChoiceAxisNo, PIN23(intChoiceAxisNo), gpio_logic)" & vbCrLf
				
			Case "Set_gpio_input_3"
				txtfrmhelp = ""
				txtfrmhelp = txtfrmhelp & "PIN23(intChoiceAxisNo) = 3                           " & vbCrLf
				txtfrmhelp = txtfrmhelp & "                                                                  " & vbCrLf
				txtfrmhelp = txtfrmhelp & "B_8174_set_gpio_input_function(intChoiceCardNo, intChoiceAxisNo, PIN23(intChoiceAxisNo), gpio_logic)" & vbCrLf
				
			Case "Set_gpio_input_4"
				txtfrmhelp = ""
				txtfrmhelp = txtfrmhelp & "PIN23(intChoiceAxisNo) = 4                           " & vbCrLf
				txtfrmhelp = txtfrmhelp & "                                                                  " & vbCrLf
				txtfrmhelp = txtfrmhelp & "B_8174_set_gpio_input_function(intChoiceCardNo, intChoiceAxisNo, PIN23(intChoiceAxisNo), gpio_logic)" & vbCrLf
				
			' The last pin function key is 5, which matches the six Set_gpio_input option
			' handlers, each of which stores its own index into PIN23.
			Case "Set_gpio_input_5"
				txtfrmhelp = ""
				txtfrmhelp = txtfrmhelp & "PIN23(intChoiceAxisNo) = 5                           " & vbCrLf
				txtfrmhelp = txtfrmhelp & "                                                                  " & vbCrLf
				txtfrmhelp = txtfrmhelp & "B_8174_set_gpio_input_function(intChoiceCardNo, intChoiceAxisNo, PIN23(intChoiceAxisNo), gpio_logic)" & vbCrLf
				
			' The two logic keys match the grp_gpio_logic_0 and grp_gpio_logic_1 option handlers.
			' Those handlers resend the current PIN23 value together with the new logic.
			Case "grp_gpio_logic_0"
				txtfrmhelp = ""
				txtfrmhelp = txtfrmhelp & "gpio_logic(intChoiceAxisNo) = 0                           " & vbCrLf
				txtfrmhelp = txtfrmhelp & "                                                                  " & vbCrLf
				txtfrmhelp = txtfrmhelp & "B_8174_set_gpio_input_function(intChoiceCardNo, intChoiceAxisNo, PIN23(intChoiceAxisNo), gpio_logic)" & vbCrLf
				
			Case "grp_gpio_logic_1"
				txtfrmhelp = ""
				txtfrmhelp = txtfrmhelp & "gpio_logic(intChoiceAxisNo) = 1                           " & vbCrLf
				txtfrmhelp = txtfrmhelp & "                                                                  " & vbCrLf
				' This is the last case. The method only sets the text of frmhelpa.TextBox1 and
				' makes no call to show or activate frmhelpa itself.
				txtfrmhelp = txtfrmhelp & "B_8174_set_gpio_input_function(intChoiceCardNo, intChoiceAxisNo, PIN23(intChoiceAxisNo), gpio_logic)" & vbCrLf
				
		End Select
		
		' Assigning Text replaces the whole content of the help box. When no key matched, the
		' previous text is written back unchanged.
		frmhelpa.TextBox1.Text = txtfrmhelp
		
	End Sub
End Class
