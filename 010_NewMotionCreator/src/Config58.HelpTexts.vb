' Builds a short help text for one settings control and shows it in frmhelpa.TextBox1. The text is
' a code snippet: the value stored in a per-axis or per-card array, then the B_8158 call that
' would apply it. frmhelp_txt takes a key string, picks one Case block with a single Select Case,
' and fills the shared txtfrmhelp string. Its final step copies that string into the help form's
' text box. Names such as intChoiceAxisNo, intChoiceCardNo and the setting arrays appear only
' inside string literals, so this method neither reads nor changes them and makes no device call.
Partial Friend Class Config58
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Chooses the help text by matching sendbox against the Case labels. There is no Case Else, so
    ''' an unknown key or an empty string leaves txtfrmhelp unchanged, and the box shows that old
    ''' text again. txtfrmhelp is declared outside this method, so its value outlives each call;
    ''' that is why most blocks reset it first. To add help for a new control, add a Case whose
    ''' label is exactly the key string that control sends.
    ''' </summary>
    Private Sub frmhelp_txt(ByVal sendbox As String)

        ' Almost every block follows the same pattern: reset txtfrmhelp to empty, then append
        ' three lines ending in vbCrLf (assignment, blank spacer, call). The padding spaces inside
        ' the literals become trailing whitespace in the display and have no other effect, so
        ' uneven padding between blocks is harmless.
        Select Case sendbox

            ' The two alarm-polarity keys and the two alarm-mode keys all end with the same
            ' B_8158_set_alm line. That line passes both alm_logic and alm_mode, so the snippet
            ' shows that changing either value re-sends both.
            Case "grp_alm_logic_0"       ' Alarm 極性設定

                ' This reset is needed because txtfrmhelp keeps its value between calls. Without
                ' it, this block's text would be appended to whatever the previously selected key
                ' left behind.
                txtfrmhelp = ""
                ' The stored digit on this line (0 here, 1 in the next block) is the only
                ' difference between the two alarm-polarity texts. Both the array name and
                ' intChoiceAxisNo are literal text, so the help reads the same whichever axis is
                ' selected.
                txtfrmhelp = txtfrmhelp + "alm_logic(intChoiceAxisNo) = 0                                                         " & vbCrLf
                ' A run of spaces followed by vbCrLf gives a visually blank line between the
                ' assignment and the call.
                txtfrmhelp = txtfrmhelp + "                                                                                       " & vbCrLf
                ' The single leading space indents the call line by one character in the text box.
                ' The arguments are named, not evaluated, so no actual alm_logic or alm_mode
                ' values are shown.
                txtfrmhelp = txtfrmhelp + " B_8158_set_alm(intChoiceAxisNo, alm_logic(intChoiceAxisNo), alm_mode(intChoiceAxisNo))" & vbCrLf
            Case "grp_alm_logic_1"       ' Alarm 極性設定

                txtfrmhelp = ""
                txtfrmhelp = txtfrmhelp + "alm_logic(intChoiceAxisNo) = 1                                                         " & vbCrLf
                txtfrmhelp = txtfrmhelp + "                                                                                       " & vbCrLf
                txtfrmhelp = txtfrmhelp + " B_8158_set_alm(intChoiceAxisNo, alm_logic(intChoiceAxisNo), alm_mode(intChoiceAxisNo))" & vbCrLf

            ' The mode keys reuse the polarity keys' call line character for character. Only the
            ' array on the first line changes, from alm_logic to alm_mode.
            Case "grp_alm_mode_0"        ' Alarm Mode設定

                txtfrmhelp = ""
                txtfrmhelp = txtfrmhelp + "alm_mode(intChoiceAxisNo) = 0                                                          " & vbCrLf
                txtfrmhelp = txtfrmhelp + "                                                                                       " & vbCrLf
                txtfrmhelp = txtfrmhelp + " B_8158_set_alm(intChoiceAxisNo, alm_logic(intChoiceAxisNo), alm_mode(intChoiceAxisNo))" & vbCrLf
            Case "grp_alm_mode_1"        ' Alarm Mode設定

                txtfrmhelp = ""
                txtfrmhelp = txtfrmhelp + "alm_mode(intChoiceAxisNo) = 1                                                          " & vbCrLf
                txtfrmhelp = txtfrmhelp + "                                                                                       " & vbCrLf
                txtfrmhelp = txtfrmhelp + " B_8158_set_alm(intChoiceAxisNo, alm_logic(intChoiceAxisNo), alm_mode(intChoiceAxisNo))" & vbCrLf


            ' These inp_logic keys and the inp_enable keys further down share one B_8158_set_inp
            ' line. Its argument order is inp_enable first and then inp_logic, so changing either
            ' setting is shown as re-sending both.
            Case "grp_inp_logic_0"        ' Inp 極性設定

                txtfrmhelp = ""
                txtfrmhelp = txtfrmhelp + "inp_logic(intChoiceAxisNo) = 0                                                           " & vbCrLf
                txtfrmhelp = txtfrmhelp + "                                                                                         " & vbCrLf
                txtfrmhelp = txtfrmhelp + " B_8158_set_inp(intChoiceAxisNo, inp_enable(intChoiceAxisNo), inp_logic(intChoiceAxisNo))" & vbCrLf


            Case "grp_inp_logic_1"        ' Inp 極性設定

                txtfrmhelp = ""
                txtfrmhelp = txtfrmhelp + "inp_logic(intChoiceAxisNo) = 1                                                           " & vbCrLf
                txtfrmhelp = txtfrmhelp + "                                                                                         " & vbCrLf
                txtfrmhelp = txtfrmhelp + " B_8158_set_inp(intChoiceAxisNo, inp_enable(intChoiceAxisNo), inp_logic(intChoiceAxisNo))" & vbCrLf

            ' The thirteen grp_chk_int_factor keys, 0 to 12, use bit weights that do not follow
            ' the checkbox index. 12 uses 2^16, 11 uses 2^15, 10 uses 2^14, 9 uses 2^12, 8 uses
            ' 2^11, 7 uses 2^10, 6 uses 2^7, 5 uses 2^6, 4 uses 2^5, 3 uses 2^4, 2 uses 2^2, 1
            ' uses 2^1 and 0 uses 2^0. Bits 3, 8, 9 and 13 have no key. Check this table before
            ' renumbering a checkbox or adding one.
            Case "grp_chk_int_factor_12"

                txtfrmhelp = ""
                ' temp holds the single-bit mask for this checkbox; 2 ^ 16 is 65536.
                txtfrmhelp = txtfrmhelp + "temp = 2 ^ 16                                                                                             " & vbCrLf
                txtfrmhelp = txtfrmhelp + "                                                                                                          " & vbCrLf
                ' The snippet branches on CheckState 0 (unchecked) and 1 (checked). CheckState 2,
                ' indeterminate, matches neither branch, so in that case the text shows int_factor
                ' left as it was.
                txtfrmhelp = txtfrmhelp + "If grp_chk_int_factor_12.CheckState = 0 Then                                                              " & vbCrLf
                ' Clearing works by subtracting the masked bit. With int_factor = 65539 (bits 16,
                ' 1 and 0 set) and temp = 65536, the And gives 65536 and the result is 3. If the
                ' bit is already clear, the And gives 0 and nothing changes, so clearing twice
                ' does no harm.
                txtfrmhelp = txtfrmhelp + "    int_factor(intChoiceAxisNo) = int_factor(intChoiceAxisNo) - cint(int_factor(intChoiceAxisNo) And temp)" & vbCrLf
                txtfrmhelp = txtfrmhelp + "ElseIf grp_chk_int_factor_12.CheckState = 1 Then                                                          " & vbCrLf
                ' Setting uses Or, which also gives the same result when repeated: 3 Or 65536 is
                ' 65539, and doing it again still gives 65539.
                txtfrmhelp = txtfrmhelp + "    int_factor(intChoiceAxisNo) = int_factor(intChoiceAxisNo) Or temp                                     " & vbCrLf
                txtfrmhelp = txtfrmhelp + "End If                                                                                                    " & vbCrLf
                txtfrmhelp = txtfrmhelp + "                                                                                                          " & vbCrLf
                ' The shown call passes the whole accumulated int_factor value, not just this bit.
                ' Every other checkbox's bit is sent with it, so the per-axis value must already
                ' hold the other bits correctly.
                txtfrmhelp = txtfrmhelp + " B_8158_set_int_factor(intChoiceAxisNo, int_factor(intChoiceAxisNo))                                      " & vbCrLf

            ' This block matches key 12 except for the mask, 2^15 = 32768, and the checkbox name
            ' in the If lines.
            Case "grp_chk_int_factor_11"

                txtfrmhelp = ""
                txtfrmhelp = txtfrmhelp + "temp = 2 ^ 15                                                                                             " & vbCrLf
                txtfrmhelp = txtfrmhelp + "                                                                                                          " & vbCrLf
                ' The checkbox name inside the string changes per case. A copied block used to add
                ' a new bit needs both the temp exponent and this name updated, or the help will
                ' point at the wrong control.
                txtfrmhelp = txtfrmhelp + "If grp_chk_int_factor_11.CheckState = 0 Then                                                              " & vbCrLf
                txtfrmhelp = txtfrmhelp + "    int_factor(intChoiceAxisNo) = int_factor(intChoiceAxisNo) - cint(int_factor(intChoiceAxisNo) And temp)" & vbCrLf
                txtfrmhelp = txtfrmhelp + "ElseIf grp_chk_int_factor_11.CheckState = 1 Then                                                          " & vbCrLf
                txtfrmhelp = txtfrmhelp + "    int_factor(intChoiceAxisNo) = int_factor(intChoiceAxisNo) Or temp                                     " & vbCrLf
                txtfrmhelp = txtfrmhelp + "End If                                                                                                    " & vbCrLf
                txtfrmhelp = txtfrmhelp + "                                                                                                          " & vbCrLf
                txtfrmhelp = txtfrmhelp + " B_8158_set_int_factor(intChoiceAxisNo, int_factor(intChoiceAxisNo))                                      " & vbCrLf

            ' Key 10 uses 2^14 = 16384. Bit 13 is skipped between this key and key 9.
            Case "grp_chk_int_factor_10"

                txtfrmhelp = ""
                txtfrmhelp = txtfrmhelp + "temp = 2 ^ 14                                                                                             " & vbCrLf
                txtfrmhelp = txtfrmhelp + "                                                                                                          " & vbCrLf
                txtfrmhelp = txtfrmhelp + "If grp_chk_int_factor_10.CheckState = 0 Then                                                              " & vbCrLf
                txtfrmhelp = txtfrmhelp + "    int_factor(intChoiceAxisNo) = int_factor(intChoiceAxisNo) - cint(int_factor(intChoiceAxisNo) And temp)" & vbCrLf
                txtfrmhelp = txtfrmhelp + "ElseIf grp_chk_int_factor_10.CheckState = 1 Then                                                          " & vbCrLf
                txtfrmhelp = txtfrmhelp + "    int_factor(intChoiceAxisNo) = int_factor(intChoiceAxisNo) Or temp                                     " & vbCrLf
                txtfrmhelp = txtfrmhelp + "End If                                                                                                    " & vbCrLf
                txtfrmhelp = txtfrmhelp + "                                                                                                          " & vbCrLf
                txtfrmhelp = txtfrmhelp + " B_8158_set_int_factor(intChoiceAxisNo, int_factor(intChoiceAxisNo))                                      " & vbCrLf

            ' Key 9 uses 2^12 = 4096, not 2^13, so from here on the exponent no longer equals key
            ' + 4.
            Case "grp_chk_int_factor_9"

                txtfrmhelp = ""
                txtfrmhelp = txtfrmhelp + "temp = 2 ^ 12                                                                                             " & vbCrLf
                txtfrmhelp = txtfrmhelp + "                                                                                                          " & vbCrLf
                txtfrmhelp = txtfrmhelp + "If grp_chk_int_factor_9.CheckState = 0 Then                                                               " & vbCrLf
                txtfrmhelp = txtfrmhelp + "    int_factor(intChoiceAxisNo) = int_factor(intChoiceAxisNo) - cint(int_factor(intChoiceAxisNo) And temp)" & vbCrLf
                txtfrmhelp = txtfrmhelp + "ElseIf grp_chk_int_factor_9.CheckState = 1 Then                                                           " & vbCrLf
                txtfrmhelp = txtfrmhelp + "    int_factor(intChoiceAxisNo) = int_factor(intChoiceAxisNo) Or temp                                     " & vbCrLf
                txtfrmhelp = txtfrmhelp + "End If                                                                                                    " & vbCrLf
                txtfrmhelp = txtfrmhelp + "                                                                                                          " & vbCrLf
                txtfrmhelp = txtfrmhelp + " B_8158_set_int_factor(intChoiceAxisNo, int_factor(intChoiceAxisNo))                                      " & vbCrLf

            ' Key 8 uses 2^11 = 2048. With int_factor = 2049, the clear line gives 2049 - (2049
            ' And 2048) = 1, and the set line on 1 gives 1 Or 2048 = 2049.
            Case "grp_chk_int_factor_8"

                txtfrmhelp = ""
                txtfrmhelp = txtfrmhelp + "temp = 2 ^ 11                                                                                             " & vbCrLf
                txtfrmhelp = txtfrmhelp + "                                                                                                          " & vbCrLf
                txtfrmhelp = txtfrmhelp + "If grp_chk_int_factor_8.CheckState = 0 Then                                                               " & vbCrLf
                txtfrmhelp = txtfrmhelp + "    int_factor(intChoiceAxisNo) = int_factor(intChoiceAxisNo) - cint(int_factor(intChoiceAxisNo) And temp)" & vbCrLf
                txtfrmhelp = txtfrmhelp + "ElseIf grp_chk_int_factor_8.CheckState = 1 Then                                                           " & vbCrLf
                txtfrmhelp = txtfrmhelp + "    int_factor(intChoiceAxisNo) = int_factor(intChoiceAxisNo) Or temp                                     " & vbCrLf
                txtfrmhelp = txtfrmhelp + "End If                                                                                                    " & vbCrLf
                txtfrmhelp = txtfrmhelp + "                                                                                                          " & vbCrLf
                txtfrmhelp = txtfrmhelp + " B_8158_set_int_factor(intChoiceAxisNo, int_factor(intChoiceAxisNo))                                      " & vbCrLf

            ' Key 7 uses 2^10 = 1024, the lowest bit of the run 10 to 12 before the gap at bits 8
            ' and 9.
            Case "grp_chk_int_factor_7"

                txtfrmhelp = ""
                txtfrmhelp = txtfrmhelp + "temp = 2 ^ 10                                                                                             " & vbCrLf
                txtfrmhelp = txtfrmhelp + "                                                                                                          " & vbCrLf
                txtfrmhelp = txtfrmhelp + "If grp_chk_int_factor_7.CheckState = 0 Then                                                               " & vbCrLf
                txtfrmhelp = txtfrmhelp + "    int_factor(intChoiceAxisNo) = int_factor(intChoiceAxisNo) - cint(int_factor(intChoiceAxisNo) And temp)" & vbCrLf
                txtfrmhelp = txtfrmhelp + "ElseIf grp_chk_int_factor_7.CheckState = 1 Then                                                           " & vbCrLf
                txtfrmhelp = txtfrmhelp + "    int_factor(intChoiceAxisNo) = int_factor(intChoiceAxisNo) Or temp                                     " & vbCrLf
                txtfrmhelp = txtfrmhelp + "End If                                                                                                    " & vbCrLf
                txtfrmhelp = txtfrmhelp + "                                                                                                          " & vbCrLf
                txtfrmhelp = txtfrmhelp + " B_8158_set_int_factor(intChoiceAxisNo, int_factor(intChoiceAxisNo))                                      " & vbCrLf

            ' Key 6 drops to 2^7 = 128, skipping bits 8 and 9 entirely.
            Case "grp_chk_int_factor_6"

                txtfrmhelp = ""
                txtfrmhelp = txtfrmhelp + "temp = 2 ^ 7                                                                                              " & vbCrLf
                txtfrmhelp = txtfrmhelp + "                                                                                                          " & vbCrLf
                txtfrmhelp = txtfrmhelp + "If grp_chk_int_factor_6.CheckState = 0 Then                                                               " & vbCrLf
                txtfrmhelp = txtfrmhelp + "    int_factor(intChoiceAxisNo) = int_factor(intChoiceAxisNo) - cint(int_factor(intChoiceAxisNo) And temp)" & vbCrLf
                txtfrmhelp = txtfrmhelp + "ElseIf grp_chk_int_factor_6.CheckState = 1 Then                                                           " & vbCrLf
                txtfrmhelp = txtfrmhelp + "    int_factor(intChoiceAxisNo) = int_factor(intChoiceAxisNo) Or temp                                     " & vbCrLf
                txtfrmhelp = txtfrmhelp + "End If                                                                                                    " & vbCrLf
                txtfrmhelp = txtfrmhelp + "                                                                                                          " & vbCrLf
                txtfrmhelp = txtfrmhelp + " B_8158_set_int_factor(intChoiceAxisNo, int_factor(intChoiceAxisNo))                                      " & vbCrLf

            ' Keys 6 down to 3 cover bits 7 to 4 with no gaps. Key 5 is 2^6 = 64.
            Case "grp_chk_int_factor_5"

                txtfrmhelp = ""
                txtfrmhelp = txtfrmhelp + "temp = 2 ^ 6                                                                                              " & vbCrLf
                txtfrmhelp = txtfrmhelp + "                                                                                                          " & vbCrLf
                txtfrmhelp = txtfrmhelp + "If grp_chk_int_factor_5.CheckState = 0 Then                                                               " & vbCrLf
                txtfrmhelp = txtfrmhelp + "    int_factor(intChoiceAxisNo) = int_factor(intChoiceAxisNo) - cint(int_factor(intChoiceAxisNo) And temp)" & vbCrLf
                txtfrmhelp = txtfrmhelp + "ElseIf grp_chk_int_factor_5.CheckState = 1 Then                                                           " & vbCrLf
                txtfrmhelp = txtfrmhelp + "    int_factor(intChoiceAxisNo) = int_factor(intChoiceAxisNo) Or temp                                     " & vbCrLf
                txtfrmhelp = txtfrmhelp + "End If                                                                                                    " & vbCrLf
                txtfrmhelp = txtfrmhelp + "                                                                                                          " & vbCrLf
                txtfrmhelp = txtfrmhelp + " B_8158_set_int_factor(intChoiceAxisNo, int_factor(intChoiceAxisNo))                                      " & vbCrLf

            ' Key 4 uses 2^5 = 32.
            Case "grp_chk_int_factor_4"

                txtfrmhelp = ""
                txtfrmhelp = txtfrmhelp + "temp = 2 ^ 5                                                                                              " & vbCrLf
                txtfrmhelp = txtfrmhelp + "                                                                                                          " & vbCrLf
                txtfrmhelp = txtfrmhelp + "If grp_chk_int_factor_4.CheckState = 0 Then                                                               " & vbCrLf
                txtfrmhelp = txtfrmhelp + "    int_factor(intChoiceAxisNo) = int_factor(intChoiceAxisNo) - cint(int_factor(intChoiceAxisNo) And temp)" & vbCrLf
                txtfrmhelp = txtfrmhelp + "ElseIf grp_chk_int_factor_4.CheckState = 1 Then                                                           " & vbCrLf
                txtfrmhelp = txtfrmhelp + "    int_factor(intChoiceAxisNo) = int_factor(intChoiceAxisNo) Or temp                                     " & vbCrLf
                txtfrmhelp = txtfrmhelp + "End If                                                                                                    " & vbCrLf
                txtfrmhelp = txtfrmhelp + "                                                                                                          " & vbCrLf
                txtfrmhelp = txtfrmhelp + " B_8158_set_int_factor(intChoiceAxisNo, int_factor(intChoiceAxisNo))                                      " & vbCrLf

            ' Key 3 uses 2^4 = 16, the lowest bit of that run. Bit 3 is skipped before key 2.
            Case "grp_chk_int_factor_3"

                txtfrmhelp = ""
                txtfrmhelp = txtfrmhelp + "temp = 2 ^ 4                                                                                              " & vbCrLf
                txtfrmhelp = txtfrmhelp + "                                                                                                          " & vbCrLf
                txtfrmhelp = txtfrmhelp + "If grp_chk_int_factor_3.CheckState = 0 Then                                                               " & vbCrLf
                txtfrmhelp = txtfrmhelp + "    int_factor(intChoiceAxisNo) = int_factor(intChoiceAxisNo) - cint(int_factor(intChoiceAxisNo) And temp)" & vbCrLf
                txtfrmhelp = txtfrmhelp + "ElseIf grp_chk_int_factor_3.CheckState = 1 Then                                                           " & vbCrLf
                txtfrmhelp = txtfrmhelp + "    int_factor(intChoiceAxisNo) = int_factor(intChoiceAxisNo) Or temp                                     " & vbCrLf
                txtfrmhelp = txtfrmhelp + "End If                                                                                                    " & vbCrLf
                txtfrmhelp = txtfrmhelp + "                                                                                                          " & vbCrLf
                txtfrmhelp = txtfrmhelp + " B_8158_set_int_factor(intChoiceAxisNo, int_factor(intChoiceAxisNo))                                      " & vbCrLf

            ' Key 2 uses 2^2 = 4. With int_factor = 6, clearing gives 6 - (6 And 4) = 2.
            Case "grp_chk_int_factor_2"

                txtfrmhelp = ""
                txtfrmhelp = txtfrmhelp + "temp = 2 ^ 2                                                                                              " & vbCrLf
                txtfrmhelp = txtfrmhelp + "                                                                                                          " & vbCrLf
                txtfrmhelp = txtfrmhelp + "If grp_chk_int_factor_2.CheckState = 0 Then                                                               " & vbCrLf
                txtfrmhelp = txtfrmhelp + "    int_factor(intChoiceAxisNo) = int_factor(intChoiceAxisNo) - cint(int_factor(intChoiceAxisNo) And temp)" & vbCrLf
                txtfrmhelp = txtfrmhelp + "ElseIf grp_chk_int_factor_2.CheckState = 1 Then                                                           " & vbCrLf
                txtfrmhelp = txtfrmhelp + "    int_factor(intChoiceAxisNo) = int_factor(intChoiceAxisNo) Or temp                                     " & vbCrLf
                txtfrmhelp = txtfrmhelp + "End If                                                                                                    " & vbCrLf
                txtfrmhelp = txtfrmhelp + "                                                                                                          " & vbCrLf
                txtfrmhelp = txtfrmhelp + " B_8158_set_int_factor(intChoiceAxisNo, int_factor(intChoiceAxisNo))                                      " & vbCrLf

            ' Key 1 uses 2^1 = 2. Key 0, which completes the set at 2^0, comes later, after the
            ' pulse-logic cases.
            Case "grp_chk_int_factor_1"

                txtfrmhelp = ""
                txtfrmhelp = txtfrmhelp + "temp = 2 ^ 1                                                                                              " & vbCrLf
                txtfrmhelp = txtfrmhelp + "                                                                                                          " & vbCrLf
                txtfrmhelp = txtfrmhelp + "If grp_chk_int_factor_1.CheckState = 0 Then                                                               " & vbCrLf
                txtfrmhelp = txtfrmhelp + "    int_factor(intChoiceAxisNo) = int_factor(intChoiceAxisNo) - cint(int_factor(intChoiceAxisNo) And temp)" & vbCrLf
                txtfrmhelp = txtfrmhelp + "ElseIf grp_chk_int_factor_1.CheckState = 1 Then                                                           " & vbCrLf
                txtfrmhelp = txtfrmhelp + "    int_factor(intChoiceAxisNo) = int_factor(intChoiceAxisNo) Or temp                                     " & vbCrLf
                txtfrmhelp = txtfrmhelp + "End If                                                                                                    " & vbCrLf
                txtfrmhelp = txtfrmhelp + "                                                                                                          " & vbCrLf
                txtfrmhelp = txtfrmhelp + " B_8158_set_int_factor(intChoiceAxisNo, int_factor(intChoiceAxisNo))                                      " & vbCrLf

            ' This shows the same B_8158_set_inp call as the inp_logic keys. Only the first line
            ' names inp_enable instead.
            Case "grp_inp_enable_0"        ' Inp Enable/Disable設定

                txtfrmhelp = ""
                txtfrmhelp = txtfrmhelp + "inp_enable(intChoiceAxisNo) = 0                                                                           " & vbCrLf
                txtfrmhelp = txtfrmhelp + "                                                                                                          " & vbCrLf
                txtfrmhelp = txtfrmhelp + " B_8158_set_inp(intChoiceAxisNo, inp_enable(intChoiceAxisNo), inp_logic(intChoiceAxisNo))                 " & vbCrLf

            Case "grp_inp_enable_1"        ' Inp Enable/Disable設定

                txtfrmhelp = ""
                txtfrmhelp = txtfrmhelp + "inp_enable(intChoiceAxisNo) = 1                                                                           " & vbCrLf
                txtfrmhelp = txtfrmhelp + "                                                                                                          " & vbCrLf
                txtfrmhelp = txtfrmhelp + " B_8158_set_inp(intChoiceAxisNo, inp_enable(intChoiceAxisNo), inp_logic(intChoiceAxisNo))                 " & vbCrLf

            ' The erc_logic keys pass ERC_Pulse_Width(intChoiceAxisNo) as the third argument. The
            ' ERC_Pulse_Width keys below write the chosen width as a literal number in that
            ' position instead.
            Case "grp_erc_logic_0"          ' Erc Logic設定

                txtfrmhelp = ""
                txtfrmhelp = txtfrmhelp + "erc_logic(intChoiceAxisNo) = 0                                                                            " & vbCrLf
                txtfrmhelp = txtfrmhelp + "                                                                                                          " & vbCrLf
                txtfrmhelp = txtfrmhelp + " B_8158_set_erc(intChoiceAxisNo, erc_logic(intChoiceAxisNo), ERC_Pulse_Width(intChoiceAxisNo))                   " & vbCrLf

            Case "grp_erc_logic_1"          ' Erc Logic設定

                txtfrmhelp = ""
                txtfrmhelp = txtfrmhelp + "erc_logic(intChoiceAxisNo) = 1                                                                            " & vbCrLf
                txtfrmhelp = txtfrmhelp + "                                                                                                          " & vbCrLf
                txtfrmhelp = txtfrmhelp + " B_8158_set_erc(intChoiceAxisNo, erc_logic(intChoiceAxisNo), ERC_Pulse_Width(intChoiceAxisNo))                   " & vbCrLf


            ' The seven width keys, 0 to 6, each print the chosen number twice: once as the value
            ' stored in ERC_Pulse_Width and once as the literal third argument. For key 4 the call
            ' reads B_8158_set_erc(intChoiceAxisNo, erc_logic(intChoiceAxisNo), 4). Changing a
            ' block's number means editing both places.
            Case "grp_ERC_Pulse_Width_0"    ' Erc 輸出脈波寬度(CLK)

                txtfrmhelp = ""
                txtfrmhelp = txtfrmhelp + "ERC_Pulse_Width(intChoiceAxisNo) = 0                                                                             " & vbCrLf
                txtfrmhelp = txtfrmhelp + "                                                                                                          " & vbCrLf
                txtfrmhelp = txtfrmhelp + " B_8158_set_erc(intChoiceAxisNo, erc_logic(intChoiceAxisNo), 0)                                           " & vbCrLf

            Case "grp_ERC_Pulse_Width_1"    ' Erc 輸出脈波寬度(CLK)

                txtfrmhelp = ""
                txtfrmhelp = txtfrmhelp + "ERC_Pulse_Width(intChoiceAxisNo) = 1                                  " & vbCrLf
                txtfrmhelp = txtfrmhelp + "                                                               " & vbCrLf
                txtfrmhelp = txtfrmhelp + " B_8158_set_erc(intChoiceAxisNo, erc_logic(intChoiceAxisNo), 1)" & vbCrLf

            Case "grp_ERC_Pulse_Width_2"    ' Erc 輸出脈波寬度(CLK)

                txtfrmhelp = ""
                txtfrmhelp = txtfrmhelp + "ERC_Pulse_Width(intChoiceAxisNo) = 2                                  " & vbCrLf
                txtfrmhelp = txtfrmhelp + "                                                               " & vbCrLf
                txtfrmhelp = txtfrmhelp + " B_8158_set_erc(intChoiceAxisNo, erc_logic(intChoiceAxisNo), 2)" & vbCrLf

            Case "grp_ERC_Pulse_Width_3"    ' Erc 輸出脈波寬度(CLK)

                txtfrmhelp = ""
                txtfrmhelp = txtfrmhelp + "ERC_Pulse_Width(intChoiceAxisNo) = 3                                  " & vbCrLf
                txtfrmhelp = txtfrmhelp + "                                                               " & vbCrLf
                txtfrmhelp = txtfrmhelp + " B_8158_set_erc(intChoiceAxisNo, erc_logic(intChoiceAxisNo), 3)" & vbCrLf

            Case "grp_ERC_Pulse_Width_4"    ' Erc 輸出脈波寬度(CLK)

                txtfrmhelp = ""
                txtfrmhelp = txtfrmhelp + "ERC_Pulse_Width(intChoiceAxisNo) = 4                                  " & vbCrLf
                txtfrmhelp = txtfrmhelp + "                                                               " & vbCrLf
                txtfrmhelp = txtfrmhelp + " B_8158_set_erc(intChoiceAxisNo, erc_logic(intChoiceAxisNo), 4)" & vbCrLf

            Case "grp_ERC_Pulse_Width_5"    ' Erc 輸出脈波寬度(CLK)

                txtfrmhelp = ""
                txtfrmhelp = txtfrmhelp + "ERC_Pulse_Width(intChoiceAxisNo) = 5                                  " & vbCrLf
                txtfrmhelp = txtfrmhelp + "                                                               " & vbCrLf
                txtfrmhelp = txtfrmhelp + " B_8158_set_erc(intChoiceAxisNo, erc_logic(intChoiceAxisNo), 5)" & vbCrLf

            Case "grp_ERC_Pulse_Width_6"    ' Erc 輸出脈波寬度(CLK)

                txtfrmhelp = ""
                txtfrmhelp = txtfrmhelp + "ERC_Pulse_Width(intChoiceAxisNo) = 6                                  " & vbCrLf
                txtfrmhelp = txtfrmhelp + "                                                               " & vbCrLf
                txtfrmhelp = txtfrmhelp + " B_8158_set_erc(intChoiceAxisNo, erc_logic(intChoiceAxisNo), 6)" & vbCrLf

            ' LIMIT_Logic's call takes only the axis and that one value. These two blocks
            ' therefore share no call arguments with any other setting.
            Case "grp_LIMIT_Logic_0"        ' LIMIT+/- logic選項

                txtfrmhelp = ""
                txtfrmhelp = txtfrmhelp + "LIMIT_Logic(intChoiceAxisNo) = 0                             " & vbCrLf
                txtfrmhelp = txtfrmhelp + "                                                         " & vbCrLf
                txtfrmhelp = txtfrmhelp + " B_8158_set_limit_logic(intChoiceAxisNo, LIMIT_Logic(intChoiceAxisNo))" & vbCrLf

            Case "grp_LIMIT_Logic_1"        ' LIMIT+/- logic選項

                txtfrmhelp = ""
                txtfrmhelp = txtfrmhelp + "LIMIT_Logic(intChoiceAxisNo) = 1                             " & vbCrLf
                txtfrmhelp = txtfrmhelp + "                                                         " & vbCrLf
                txtfrmhelp = txtfrmhelp + " B_8158_set_limit_logic(intChoiceAxisNo, LIMIT_Logic(intChoiceAxisNo))" & vbCrLf

            ' The org and EZ polarity keys all end with one five-argument B_8158_set_home_config
            ' line. The help shows that changing either polarity re-sends Home_mode, org_logic,
            ' ez_logic, ez_count and ERC_Out together.
            Case "grp_org_logic_0"        ' Org 極性設定

                txtfrmhelp = ""
                txtfrmhelp = txtfrmhelp + "org_logic(intChoiceAxisNo) = 0                           " & vbCrLf
                txtfrmhelp = txtfrmhelp + "                                                         " & vbCrLf
                ' After the axis, the argument order is Home_mode, org_logic, ez_logic, ez_count,
                ' ERC_Out. Home_mode, ez_count and ERC_Out have no key in this method, so no help
                ' text for them is produced here.
                txtfrmhelp = txtfrmhelp + " B_8158_set_home_config(intChoiceAxisNo, Home_mode(intChoiceAxisNo), org_logic(intChoiceAxisNo), ez_logic(intChoiceAxisNo), ez_count(intChoiceAxisNo), ERC_Out(intChoiceAxisNo))" & vbCrLf

            Case "grp_org_logic_1"        ' Org 極性設定

                txtfrmhelp = ""
                txtfrmhelp = txtfrmhelp + "org_logic(intChoiceAxisNo) = 1                           " & vbCrLf
                txtfrmhelp = txtfrmhelp + "                                                         " & vbCrLf
                txtfrmhelp = txtfrmhelp + " B_8158_set_home_config(intChoiceAxisNo, Home_mode(intChoiceAxisNo), org_logic(intChoiceAxisNo), ez_logic(intChoiceAxisNo), ez_count(intChoiceAxisNo), ERC_Out(intChoiceAxisNo))" & vbCrLf

            ' This call is identical to the org blocks; only the first line switches to ez_logic.
            Case "grp_EZ_logic_0"        ' EZ 極性設定

                txtfrmhelp = ""
                txtfrmhelp = txtfrmhelp + "ez_logic(intChoiceAxisNo) = 0                            " & vbCrLf
                txtfrmhelp = txtfrmhelp + "                                                         " & vbCrLf
                txtfrmhelp = txtfrmhelp + " B_8158_set_home_config(intChoiceAxisNo, Home_mode(intChoiceAxisNo), org_logic(intChoiceAxisNo), ez_logic(intChoiceAxisNo), ez_count(intChoiceAxisNo), ERC_Out(intChoiceAxisNo))" & vbCrLf

            Case "grp_EZ_logic_1"        ' EZ 極性設定

                txtfrmhelp = ""
                txtfrmhelp = txtfrmhelp + "ez_logic(intChoiceAxisNo) = 1                            " & vbCrLf
                txtfrmhelp = txtfrmhelp + "                                                         " & vbCrLf
                txtfrmhelp = txtfrmhelp + " B_8158_set_home_config(intChoiceAxisNo, Home_mode(intChoiceAxisNo), org_logic(intChoiceAxisNo), ez_logic(intChoiceAxisNo), ez_count(intChoiceAxisNo), ERC_Out(intChoiceAxisNo))" & vbCrLf

            ' Eight sd keys (enable, logic, mode and latch, each 0 or 1) end with the same
            ' B_8158_set_sd line. Its arguments after the axis are sd_logic, sd_latch and sd_mode
            ' in that order, which differs from the order the keys appear here.
            Case "grp_sd_enable_0"        ' 減速停止功能從command接收/disable

                txtfrmhelp = ""
                txtfrmhelp = txtfrmhelp + "sd_enable(intChoiceAxisNo) = 0                           " & vbCrLf
                txtfrmhelp = txtfrmhelp + "                                                         " & vbCrLf
                ' This call line is repeated character for character in all eight sd blocks. A
                ' change to how the call is shown must be copied to every one of them.
                txtfrmhelp = txtfrmhelp + " B_8158_set_sd(intChoiceAxisNo, sd_logic(intChoiceAxisNo), sd_latch(intChoiceAxisNo), sd_mode(intChoiceAxisNo))" & vbCrLf

            Case "grp_sd_enable_1"       ' 減速停止功能從command接收enable 

                txtfrmhelp = ""
                txtfrmhelp = txtfrmhelp + "sd_enable(intChoiceAxisNo) = 1                           " & vbCrLf
                txtfrmhelp = txtfrmhelp + "                                                         " & vbCrLf
                txtfrmhelp = txtfrmhelp + " B_8158_set_sd(intChoiceAxisNo, sd_logic(intChoiceAxisNo), sd_latch(intChoiceAxisNo), sd_mode(intChoiceAxisNo))" & vbCrLf

            Case "grp_sd_logic_0"        ' sd logic

                txtfrmhelp = ""
                txtfrmhelp = txtfrmhelp + "sd_logic(intChoiceAxisNo) = 0                            " & vbCrLf
                txtfrmhelp = txtfrmhelp + "                                                         " & vbCrLf
                txtfrmhelp = txtfrmhelp + " B_8158_set_sd(intChoiceAxisNo, sd_logic(intChoiceAxisNo), sd_latch(intChoiceAxisNo), sd_mode(intChoiceAxisNo))" & vbCrLf

            Case "grp_sd_logic_1"      ' sd logic

                txtfrmhelp = ""
                txtfrmhelp = txtfrmhelp + "sd_logic(intChoiceAxisNo) = 1                            " & vbCrLf
                txtfrmhelp = txtfrmhelp + "                                                         " & vbCrLf
                txtfrmhelp = txtfrmhelp + " B_8158_set_sd(intChoiceAxisNo, sd_logic(intChoiceAxisNo), sd_latch(intChoiceAxisNo), sd_mode(intChoiceAxisNo))" & vbCrLf

            Case "grp_sd_mode_0"         ' sd mode

                txtfrmhelp = ""
                txtfrmhelp = txtfrmhelp + "sd_mode(intChoiceAxisNo) = 0                             " & vbCrLf
                txtfrmhelp = txtfrmhelp + "                                                         " & vbCrLf
                txtfrmhelp = txtfrmhelp + " B_8158_set_sd(intChoiceAxisNo, sd_logic(intChoiceAxisNo), sd_latch(intChoiceAxisNo), sd_mode(intChoiceAxisNo))" & vbCrLf

            Case "grp_sd_mode_1"       ' sd mode

                txtfrmhelp = ""
                txtfrmhelp = txtfrmhelp + "sd_mode(intChoiceAxisNo) = 1                             " & vbCrLf
                txtfrmhelp = txtfrmhelp + "                                                         " & vbCrLf
                txtfrmhelp = txtfrmhelp + " B_8158_set_sd(intChoiceAxisNo, sd_logic(intChoiceAxisNo), sd_latch(intChoiceAxisNo), sd_mode(intChoiceAxisNo))" & vbCrLf

            Case "grp_sd_latch_0"         ' sd latch

                txtfrmhelp = ""
                txtfrmhelp = txtfrmhelp + "sd_latch(intChoiceAxisNo) = 0                            " & vbCrLf
                txtfrmhelp = txtfrmhelp + "                                                         " & vbCrLf
                txtfrmhelp = txtfrmhelp + " B_8158_set_sd(intChoiceAxisNo, sd_logic(intChoiceAxisNo), sd_latch(intChoiceAxisNo), sd_mode(intChoiceAxisNo))" & vbCrLf

            Case "grp_sd_latch_1"       ' sd latch

                txtfrmhelp = ""
                txtfrmhelp = txtfrmhelp + "sd_latch(intChoiceAxisNo) = 1                            " & vbCrLf
                txtfrmhelp = txtfrmhelp + "                                                         " & vbCrLf
                txtfrmhelp = txtfrmhelp + " B_8158_set_sd(intChoiceAxisNo, sd_logic(intChoiceAxisNo), sd_latch(intChoiceAxisNo), sd_mode(intChoiceAxisNo))" & vbCrLf

            ' ltc_logic and ltc_src each have their own one-value call, so the two latch settings
            ' are shown as applied independently of each other.
            Case "grp_ltc_logic_0"       ' 外部latch 訊號 Logic

                txtfrmhelp = ""
                txtfrmhelp = txtfrmhelp + "ltc_logic(intChoiceAxisNo) = 0                                    " & vbCrLf
                txtfrmhelp = txtfrmhelp + "                                                                  " & vbCrLf
                txtfrmhelp = txtfrmhelp + " B_8158_set_ltc_logic(intChoiceAxisNo, ltc_logic(intChoiceAxisNo))" & vbCrLf

            Case "grp_ltc_logic_1"       ' 外部latch 訊號 Logic

                txtfrmhelp = ""
                txtfrmhelp = txtfrmhelp + "ltc_logic(intChoiceAxisNo) = 1                                    " & vbCrLf
                txtfrmhelp = txtfrmhelp + "                                                                  " & vbCrLf
                txtfrmhelp = txtfrmhelp + " B_8158_set_ltc_logic(intChoiceAxisNo, ltc_logic(intChoiceAxisNo))" & vbCrLf

            Case "grp_ltc_src_0"       ' 外部latch 訊號 來源

                txtfrmhelp = ""
                txtfrmhelp = txtfrmhelp + "ltc_src(intChoiceAxisNo) = 0                                    " & vbCrLf
                txtfrmhelp = txtfrmhelp + "                                                                  " & vbCrLf
                ' B_8158_set_latch_source takes only the axis and ltc_src; ltc_logic does not
                ' appear in it.
                txtfrmhelp = txtfrmhelp + " B_8158_set_latch_source(intChoiceAxisNo, ltc_src(intChoiceAxisNo))" & vbCrLf

            Case "grp_ltc_src_1"       ' 外部latch 訊號 來源

                txtfrmhelp = ""
                txtfrmhelp = txtfrmhelp + "ltc_src(intChoiceAxisNo) = 1                                    " & vbCrLf
                txtfrmhelp = txtfrmhelp + "                                                                  " & vbCrLf
                txtfrmhelp = txtfrmhelp + " B_8158_set_latch_source(intChoiceAxisNo, ltc_src(intChoiceAxisNo))" & vbCrLf

            ' PCS polarity follows the same two-argument pattern as ltc_logic: store the value,
            ' then pass the axis and that value.
            Case "grp_pcs_logic_0"       ' PCS 訊號 極性

                txtfrmhelp = ""
                txtfrmhelp = txtfrmhelp + "pcs_logic(intChoiceAxisNo) = 0                                    " & vbCrLf
                txtfrmhelp = txtfrmhelp + "                                                                  " & vbCrLf
                txtfrmhelp = txtfrmhelp + " B_8158_set_pcs_logic(intChoiceAxisNo, pcs_logic(intChoiceAxisNo))" & vbCrLf

            Case "grp_pcs_logic_1"       ' PCS 訊號 極性

                txtfrmhelp = ""
                txtfrmhelp = txtfrmhelp + "pcs_logic(intChoiceAxisNo) = 1                                    " & vbCrLf
                txtfrmhelp = txtfrmhelp + "                                                                  " & vbCrLf
                txtfrmhelp = txtfrmhelp + " B_8158_set_pcs_logic(intChoiceAxisNo, pcs_logic(intChoiceAxisNo))" & vbCrLf

            ' Next_Card and Next_Axis assign a single line directly, with no separate reset and no
            ' vbCrLf, because the assignment replaces the whole string. They are the only blocks
            ' built this way.
            Case "Next_Card"

                ' The text shows only the increment. Any bound or wrap-around for the card index
                ' is not part of this help.
                txtfrmhelp = "intChoiceCardNo = intChoiceCardNo + 1"

            ' This block has the same one-line form for the axis index that every per-axis snippet
            ' in this method refers to.
            Case "Next_Axis"

                txtfrmhelp = "intChoiceAxisNo = intChoiceAxisNo + 1"

            ' Eight PLS_outmode keys, 0 to 7, each print the stored value and a
            ' B_8158_set_pls_outmode call that takes just the axis and that value.
            Case "grp_PLS_outmode_0"      ' Pulse Iutput Mode 設定

                txtfrmhelp = ""
                txtfrmhelp = txtfrmhelp + "PLS_outmode(intChoiceAxisNo) = 0                                      " & vbCrLf
                txtfrmhelp = txtfrmhelp + "                                                                            " & vbCrLf
                txtfrmhelp = txtfrmhelp + " B_8158_set_pls_outmode(intChoiceAxisNo, PLS_outmode(intChoiceAxisNo))" & vbCrLf

            ' Key 1's call line has two leading spaces instead of one. This only shifts that line
            ' in the display.
            Case "grp_PLS_outmode_1"      ' Pulse Iutput Mode 設定

                txtfrmhelp = ""
                txtfrmhelp = txtfrmhelp + "PLS_outmode(intChoiceAxisNo) = 1                                       " & vbCrLf
                txtfrmhelp = txtfrmhelp + "                                                                             " & vbCrLf
                txtfrmhelp = txtfrmhelp + "  B_8158_set_pls_outmode(intChoiceAxisNo, PLS_outmode(intChoiceAxisNo))" & vbCrLf

            Case "grp_PLS_outmode_2"      ' Pulse Iutput Mode 設定

                txtfrmhelp = ""
                txtfrmhelp = txtfrmhelp + "PLS_outmode(intChoiceAxisNo) = 2                                      " & vbCrLf
                txtfrmhelp = txtfrmhelp + "                                                                            " & vbCrLf
                txtfrmhelp = txtfrmhelp + " B_8158_set_pls_outmode(intChoiceAxisNo, PLS_outmode(intChoiceAxisNo))" & vbCrLf

            Case "grp_PLS_outmode_3"      ' Pulse Iutput Mode 設定

                txtfrmhelp = ""
                txtfrmhelp = txtfrmhelp + "PLS_outmode(intChoiceAxisNo) = 3                                      " & vbCrLf
                txtfrmhelp = txtfrmhelp + "                                                                            " & vbCrLf
                txtfrmhelp = txtfrmhelp + " B_8158_set_pls_outmode(intChoiceAxisNo, PLS_outmode(intChoiceAxisNo))" & vbCrLf


            Case "grp_PLS_outmode_4"      ' Pulse Iutput Mode 設定

                txtfrmhelp = ""
                txtfrmhelp = txtfrmhelp + "PLS_outmode(intChoiceAxisNo) = 4                                      " & vbCrLf
                txtfrmhelp = txtfrmhelp + "                                                                            " & vbCrLf
                txtfrmhelp = txtfrmhelp + " B_8158_set_pls_outmode(intChoiceAxisNo, PLS_outmode(intChoiceAxisNo))" & vbCrLf

            Case "grp_PLS_outmode_5"      ' Pulse Iutput Mode 設定

                txtfrmhelp = ""
                txtfrmhelp = txtfrmhelp + "PLS_outmode(intChoiceAxisNo) = 5                                      " & vbCrLf
                txtfrmhelp = txtfrmhelp + "                                                                            " & vbCrLf
                txtfrmhelp = txtfrmhelp + " B_8158_set_pls_outmode(intChoiceAxisNo, PLS_outmode(intChoiceAxisNo))" & vbCrLf

            Case "grp_PLS_outmode_6"      ' Pulse Iutput Mode 設定

                txtfrmhelp = ""
                txtfrmhelp = txtfrmhelp + "PLS_outmode(intChoiceAxisNo) = 6                                      " & vbCrLf
                txtfrmhelp = txtfrmhelp + "                                                                            " & vbCrLf
                txtfrmhelp = txtfrmhelp + " B_8158_set_pls_outmode(intChoiceAxisNo, PLS_outmode(intChoiceAxisNo))" & vbCrLf


            Case "grp_PLS_outmode_7"      ' Pulse Iutput Mode 設定

                txtfrmhelp = ""
                txtfrmhelp = txtfrmhelp + "PLS_outmode(intChoiceAxisNo) = 7                                      " & vbCrLf
                txtfrmhelp = txtfrmhelp + "                                                                            " & vbCrLf
                txtfrmhelp = txtfrmhelp + " B_8158_set_pls_outmode(intChoiceAxisNo, PLS_outmode(intChoiceAxisNo))" & vbCrLf

            ' The two Feedback_Src values, 0 and 1, are each shown with a two-argument
            ' B_8158_set_feedback_src call.
            Case "grp_Feedback_Src_0"     ' Feedback Source 設定

                txtfrmhelp = ""
                txtfrmhelp = txtfrmhelp + "Feedback_Src(intChoiceAxisNo) = 0                                       " & vbCrLf
                txtfrmhelp = txtfrmhelp + "                                                                              " & vbCrLf
                txtfrmhelp = txtfrmhelp + " B_8158_set_feedback_src(intChoiceAxisNo, Feedback_Src(intChoiceAxisNo))" & vbCrLf

            Case "grp_Feedback_Src_1"     ' Feedback Source 設定

                txtfrmhelp = ""
                txtfrmhelp = txtfrmhelp + "Feedback_Src(intChoiceAxisNo) = 1                                       " & vbCrLf
                txtfrmhelp = txtfrmhelp + "                                                                              " & vbCrLf
                txtfrmhelp = txtfrmhelp + " B_8158_set_feedback_src(intChoiceAxisNo, Feedback_Src(intChoiceAxisNo))" & vbCrLf

            ' This block is keyed by the text box name rather than a grp_ prefix, as are the
            ' soft-limit, FA_Speed and pin keys below. The first line shows CDbl applied to
            ' txt_move_ratio.Text: the typed text is converted to Double before it is stored. That
            ' shown conversion throws on text CDbl cannot convert.
            Case "txt_move_ratio"       ' 設定機構運動量

                txtfrmhelp = ""
                txtfrmhelp = txtfrmhelp + "move_ratio(intChoiceAxisNo) = CDbl(txt_move_ratio.Text)             " & vbCrLf
                txtfrmhelp = txtfrmhelp + "                                                                    " & vbCrLf
                txtfrmhelp = txtfrmhelp + " B_8158_set_move_ratio(intChoiceAxisNo, move_ratio(intChoiceAxisNo))" & vbCrLf

            ' The four PLS_Iptmode keys, 0 to 3, and the two PLS_logic keys below share
            ' B_8158_set_pls_iptmode. That call takes PLS_Iptmode first and PLS_logic second, so
            ' changing either is shown as re-sending the pair.
            Case "grp_PLS_Iptmode_0"      ' Pulse Input type 設定

                txtfrmhelp = ""
                txtfrmhelp = txtfrmhelp + "PLS_Iptmode(intChoiceAxisNo) = 0                                                                          " & vbCrLf
                txtfrmhelp = txtfrmhelp + "                                                                                                               " & vbCrLf
                txtfrmhelp = txtfrmhelp + " B_8158_set_pls_iptmode(intChoiceAxisNo, PLS_Iptmode(intChoiceAxisNo), PLS_logic(intChoiceAxisNo))" & vbCrLf

            Case "grp_PLS_Iptmode_1"      ' Pulse Input type 設定

                txtfrmhelp = ""
                txtfrmhelp = txtfrmhelp + "PLS_Iptmode(intChoiceAxisNo) = 1                                                                          " & vbCrLf
                txtfrmhelp = txtfrmhelp + "                                                                                                               " & vbCrLf
                txtfrmhelp = txtfrmhelp + " B_8158_set_pls_iptmode(intChoiceAxisNo, PLS_Iptmode(intChoiceAxisNo), PLS_logic(intChoiceAxisNo))" & vbCrLf

            Case "grp_PLS_Iptmode_2"      ' Pulse Input type 設定

                txtfrmhelp = ""
                txtfrmhelp = txtfrmhelp + "PLS_Iptmode(intChoiceAxisNo) = 2                                                                          " & vbCrLf
                txtfrmhelp = txtfrmhelp + "                                                                                                               " & vbCrLf
                txtfrmhelp = txtfrmhelp + " B_8158_set_pls_iptmode(intChoiceAxisNo, PLS_Iptmode(intChoiceAxisNo), PLS_logic(intChoiceAxisNo))" & vbCrLf

            Case "grp_PLS_Iptmode_3"      ' Pulse Input type 設定

                txtfrmhelp = ""
                txtfrmhelp = txtfrmhelp + "PLS_Iptmode(intChoiceAxisNo) = 3                                                                          " & vbCrLf
                txtfrmhelp = txtfrmhelp + "                                                                                                               " & vbCrLf
                txtfrmhelp = txtfrmhelp + " B_8158_set_pls_iptmode(intChoiceAxisNo, PLS_Iptmode(intChoiceAxisNo), PLS_logic(intChoiceAxisNo))" & vbCrLf


            ' This shows the same call as the input-mode keys; only the first line names
            ' PLS_logic.
            Case "grp_PLS_logic_0"        ' Pulse指令 邏輯選項

                txtfrmhelp = ""
                txtfrmhelp = txtfrmhelp + "PLS_logic(intChoiceAxisNo) = 0                                                                         " & vbCrLf
                txtfrmhelp = txtfrmhelp + "                                                                                                               " & vbCrLf
                txtfrmhelp = txtfrmhelp + " B_8158_set_pls_iptmode(intChoiceAxisNo, PLS_Iptmode(intChoiceAxisNo), PLS_logic(intChoiceAxisNo))" & vbCrLf

            Case "grp_PLS_logic_1"        ' Pulse指令 邏輯選項

                txtfrmhelp = ""
                txtfrmhelp = txtfrmhelp + "PLS_logic(intChoiceAxisNo) = 1                                                                         " & vbCrLf
                txtfrmhelp = txtfrmhelp + "                                                                                                               " & vbCrLf
                txtfrmhelp = txtfrmhelp + " B_8158_set_pls_iptmode(intChoiceAxisNo, PLS_Iptmode(intChoiceAxisNo), PLS_logic(intChoiceAxisNo))" & vbCrLf


            ' Key 0 completes the int_factor set with 2^0 = 1. Clearing int_factor = 5 gives 5 -
            ' (5 And 1) = 4, and setting the bit on 4 gives 4 Or 1 = 5.
            Case "grp_chk_int_factor_0"

                txtfrmhelp = ""
                txtfrmhelp = txtfrmhelp + "temp = 2 ^ 0                                                                                              " & vbCrLf
                txtfrmhelp = txtfrmhelp + "                                                                                                          " & vbCrLf
                txtfrmhelp = txtfrmhelp + "If grp_chk_int_factor_0.CheckState = 0 Then                                                               " & vbCrLf
                txtfrmhelp = txtfrmhelp + "    int_factor(intChoiceAxisNo) = int_factor(intChoiceAxisNo) - cint(int_factor(intChoiceAxisNo) And temp)" & vbCrLf
                txtfrmhelp = txtfrmhelp + "ElseIf grp_chk_int_factor_0.CheckState = 1 Then                                                           " & vbCrLf
                txtfrmhelp = txtfrmhelp + "    int_factor(intChoiceAxisNo) = int_factor(intChoiceAxisNo) Or temp                                     " & vbCrLf
                txtfrmhelp = txtfrmhelp + "End If                                                                                                    " & vbCrLf
                txtfrmhelp = txtfrmhelp + "                                                                                                          " & vbCrLf
                txtfrmhelp = txtfrmhelp + " B_8158_set_int_factor(intChoiceAxisNo, int_factor(intChoiceAxisNo))                                      " & vbCrLf


            ' Both soft-limit keys show the same B_8158_set_soft_limit call, which carries
            ' PLUS_Limit and NEG_Limit together with the positive bound first. Editing one bound
            ' is shown as re-sending both, each converted from its own text box with CDbl.
            Case "set_soft_PLUS_Limit"     ' 軟體 PLUS_Limit

                txtfrmhelp = ""
                txtfrmhelp = txtfrmhelp + "PLUS_Limit(intChoiceAxisNo) = CDbl(set_soft_PLUS_Limit.Text)                                   " & vbCrLf
                txtfrmhelp = txtfrmhelp + "                                                                                               " & vbCrLf
                txtfrmhelp = txtfrmhelp + "B_8158_set_soft_limit(intChoiceAxisNo, PLUS_Limit(intChoiceAxisNo), NEG_Limit(intChoiceAxisNo))" & vbCrLf

            Case "set_soft_NEG_Limit"     ' 軟體 NEG_Limit

                txtfrmhelp = ""
                txtfrmhelp = txtfrmhelp + "NEG_Limit(intChoiceAxisNo) = CDbl(set_soft_NEG_Limit.Text)                                   " & vbCrLf
                txtfrmhelp = txtfrmhelp + "                                                                                               " & vbCrLf
                txtfrmhelp = txtfrmhelp + "B_8158_set_soft_limit(intChoiceAxisNo, PLUS_Limit(intChoiceAxisNo), NEG_Limit(intChoiceAxisNo))" & vbCrLf

            ' This follows the same text-box pattern as the soft limits: CDbl on
            ' Set_FA_Speed.Text, stored per axis, then a two-argument call.
            Case "Set_FA_Speed"     '設定 Block speed, 手搖盤 speed及插補出圓cmd speed

                txtfrmhelp = ""
                txtfrmhelp = txtfrmhelp + "FA_Speed(intChoiceAxisNo) = CDbl(Set_FA_Speed.Text)               " & vbCrLf
                txtfrmhelp = txtfrmhelp + "                                                                  " & vbCrLf
                txtfrmhelp = txtfrmhelp + "B_8158_set_fa_speed(intChoiceAxisNo, FA_Speed(intChoiceAxisNo))" & vbCrLf

            ' The two pin input keys index their arrays by intChoiceCardNo instead of
            ' intChoiceAxisNo, as Next_Card does. Their calls pass the card number first.
            Case "pin23_input"     '設定gpio input pin23

                txtfrmhelp = ""
                txtfrmhelp = txtfrmhelp + "PIN32(intChoiceCardNo) = CDbl(pin23_input.Text)               " & vbCrLf
                txtfrmhelp = txtfrmhelp + "                                                                  " & vbCrLf
                txtfrmhelp = txtfrmhelp + "B_8158_select_pin23_input(intChoiceCardNo, PIN32(intChoiceCardNo))" & vbCrLf


            Case "pin57_input"     '設定gpio input pin57

                txtfrmhelp = ""
                txtfrmhelp = txtfrmhelp + "PIN57(intChoiceCardNo) = CDbl(pin57_input.Text)               " & vbCrLf
                txtfrmhelp = txtfrmhelp + "                                                                  " & vbCrLf
                txtfrmhelp = txtfrmhelp + "B_8158_select_pin57_input(intChoiceCardNo, PIN57(intChoiceCardNo))" & vbCrLf

            ' Disabling is shown as a one-argument call, while enabling (key 1) also passes
            ' Soft_Limit_mode. The mode keys below reuse the enable call, so choosing a mode is
            ' shown as re-enabling with that mode.
            Case "grp_el_enable_0"

                txtfrmhelp = ""
                txtfrmhelp = txtfrmhelp + "Soft_Limit_enable(intChoiceAxisNo) = 0                            " & vbCrLf
                txtfrmhelp = txtfrmhelp + "                                                                  " & vbCrLf
                ' Soft_Limit_enable is set on the first line, but the call shown takes only the
                ' axis.
                txtfrmhelp = txtfrmhelp + "B_8158_disable_soft_limit(intChoiceAxisNo)                        " & vbCrLf

            Case "grp_el_enable_1"

                txtfrmhelp = ""
                txtfrmhelp = txtfrmhelp + "Soft_Limit_enable(intChoiceAxisNo) = 1                            " & vbCrLf
                txtfrmhelp = txtfrmhelp + "                                                                  " & vbCrLf
                ' The enable call reads Soft_Limit_mode, so it applies whatever mode the
                ' set_Soft_Limit_mode keys last stored.
                txtfrmhelp = txtfrmhelp + "B_8158_enable_soft_limit(intChoiceAxisNo, Soft_Limit_mode(intChoiceAxisNo))                       " & vbCrLf

            ' There are three soft-limit modes, 0 to 2, each shown with the same enable call.
            Case "set_Soft_Limit_mode_0"

                txtfrmhelp = ""
                txtfrmhelp = txtfrmhelp + "Soft_Limit_mode(intChoiceAxisNo) = 0                            " & vbCrLf
                txtfrmhelp = txtfrmhelp + "                                                                  " & vbCrLf
                txtfrmhelp = txtfrmhelp + "B_8158_enable_soft_limit(intChoiceAxisNo, Soft_Limit_mode(intChoiceAxisNo))" & vbCrLf

            Case "set_Soft_Limit_mode_1"

                txtfrmhelp = ""
                txtfrmhelp = txtfrmhelp + "Soft_Limit_mode(intChoiceAxisNo) = 1                            " & vbCrLf
                txtfrmhelp = txtfrmhelp + "                                                                  " & vbCrLf
                txtfrmhelp = txtfrmhelp + "B_8158_enable_soft_limit(intChoiceAxisNo, Soft_Limit_mode(intChoiceAxisNo))" & vbCrLf

            Case "set_Soft_Limit_mode_2"

                txtfrmhelp = ""
                txtfrmhelp = txtfrmhelp + "Soft_Limit_mode(intChoiceAxisNo) = 2                            " & vbCrLf
                txtfrmhelp = txtfrmhelp + "                                                                  " & vbCrLf
                txtfrmhelp = txtfrmhelp + "B_8158_enable_soft_limit(intChoiceAxisNo, Soft_Limit_mode(intChoiceAxisNo))" & vbCrLf


            ' Six gpio function keys (0 to 5) and the two gpio_logic keys share one
            ' B_8158_set_gpio_input_function line. The card number comes first, then
            ' intChoiceAxisNo Mod 8: axis 10 gives 2, axis 8 gives 0 and axis 7 stays 7. PIN23 and
            ' gpio_logic are indexed by the full axis number, not by that remainder.
            Case "Set_gpio_input_0"        '設定gpio input
                txtfrmhelp = ""
                txtfrmhelp = txtfrmhelp + "PIN23(intChoiceAxisNo) = 0                           " & vbCrLf
                txtfrmhelp = txtfrmhelp + "                                                                  " & vbCrLf
                txtfrmhelp = txtfrmhelp + "B_8158_set_gpio_input_function(intChoiceCardNo, intChoiceAxisNo Mod 8, PIN23(intChoiceAxisNo), gpio_logic(intChoiceAxisNo))" & vbCrLf

            Case "Set_gpio_input_1"        '設定gpio input
                txtfrmhelp = ""
                txtfrmhelp = txtfrmhelp + "PIN23(intChoiceAxisNo) = 1                           " & vbCrLf
                txtfrmhelp = txtfrmhelp + "                                                                  " & vbCrLf
                txtfrmhelp = txtfrmhelp + "B_8158_set_gpio_input_function(intChoiceCardNo, intChoiceAxisNo Mod 8, PIN23(intChoiceAxisNo), gpio_logic(intChoiceAxisNo))" & vbCrLf

            Case "Set_gpio_input_2"        '設定gpio input
                txtfrmhelp = ""
                txtfrmhelp = txtfrmhelp + "PIN23(intChoiceAxisNo) = 2                           " & vbCrLf
                txtfrmhelp = txtfrmhelp + "                                                                  " & vbCrLf
                txtfrmhelp = txtfrmhelp + "B_8158_set_gpio_input_function(intChoiceCardNo, intChoiceAxisNo Mod 8, PIN23(intChoiceAxisNo), gpio_logic(intChoiceAxisNo))" & vbCrLf

            Case "Set_gpio_input_3"        '設定gpio input
                txtfrmhelp = ""
                txtfrmhelp = txtfrmhelp + "PIN23(intChoiceAxisNo) = 3                           " & vbCrLf
                txtfrmhelp = txtfrmhelp + "                                                                  " & vbCrLf
                txtfrmhelp = txtfrmhelp + "B_8158_set_gpio_input_function(intChoiceCardNo, intChoiceAxisNo Mod 8, PIN23(intChoiceAxisNo), gpio_logic(intChoiceAxisNo))" & vbCrLf

            Case "Set_gpio_input_4"        '設定gpio input
                txtfrmhelp = ""
                txtfrmhelp = txtfrmhelp + "PIN23(intChoiceAxisNo) = 4                           " & vbCrLf
                txtfrmhelp = txtfrmhelp + "                                                                  " & vbCrLf
                txtfrmhelp = txtfrmhelp + "B_8158_set_gpio_input_function(intChoiceCardNo, intChoiceAxisNo Mod 8, PIN23(intChoiceAxisNo), gpio_logic(intChoiceAxisNo))" & vbCrLf

            Case "Set_gpio_input_5"        '設定gpio input
                txtfrmhelp = ""
                txtfrmhelp = txtfrmhelp + "PIN23(intChoiceAxisNo) = 5                           " & vbCrLf
                txtfrmhelp = txtfrmhelp + "                                                                  " & vbCrLf
                txtfrmhelp = txtfrmhelp + "B_8158_set_gpio_input_function(intChoiceCardNo, intChoiceAxisNo Mod 8, PIN23(intChoiceAxisNo), gpio_logic(intChoiceAxisNo))" & vbCrLf

            ' This is the same call as the gpio function keys; only the first line names
            ' gpio_logic instead of PIN23.
            Case "grp_gpio_logic_0"        '設定gpio input
                txtfrmhelp = ""
                txtfrmhelp = txtfrmhelp + "gpio_logic(intChoiceAxisNo) = 0                           " & vbCrLf
                txtfrmhelp = txtfrmhelp + "                                                                  " & vbCrLf
                txtfrmhelp = txtfrmhelp + "B_8158_set_gpio_input_function(intChoiceCardNo, intChoiceAxisNo Mod 8, PIN23(intChoiceAxisNo), gpio_logic(intChoiceAxisNo))" & vbCrLf
            Case "grp_gpio_logic_1"        '設定gpio input
                txtfrmhelp = ""
                txtfrmhelp = txtfrmhelp + "gpio_logic(intChoiceAxisNo) = 1                           " & vbCrLf
                txtfrmhelp = txtfrmhelp + "                                                                  " & vbCrLf
                txtfrmhelp = txtfrmhelp + "B_8158_set_gpio_input_function(intChoiceCardNo, intChoiceAxisNo Mod 8, PIN23(intChoiceAxisNo), gpio_logic(intChoiceAxisNo))" & vbCrLf


        End Select

        ' This runs after every key, matched or not, so the text box always receives txtfrmhelp.
        ' For an unmatched key, that is whatever the string last held.
        frmhelpa.TextBox1.Text = txtfrmhelp

    End Sub

End Class
