Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic

Partial Friend Class Config64
    Inherits System.Windows.Forms.Form
#Region " 共用函數 "
    ''' <summary>
    ''' Mouse放在Control上時, 顯示該Control解釋的函數
    ''' 呼叫Method: Control的mouse_enter Event內, Call frmhelp_txt("Control.Name")
    ''' 執行結果: 將對應到的help文件內容, 顯示在TextBox1.Text
    ''' </summary>
    Private Sub frmhelp_txt(ByVal sendbox As String)

        ' Picks the help snippet for one control. sendbox is compared as a whole string with each
        ' Case label, so a label must equal the control's Name exactly. Each case rebuilds
        ' txtfrmhelp from scratch. There is no Case Else, so a new control needs its own Case here
        ' or its help falls back to whatever was shown before.
        Select Case sendbox
            '-------------------------------------- tab2 幫助視窗(1)   ----------------------------------------------------------------------------------------------------------------------------------------

            '-------------------------------------- grp_alm_logic_0 ---------------------------------------------------------------------            
            Case "grp_alm_logic_0"
                ' The reset is needed because txtfrmhelp is a field and the next lines append with
                ' &. Without it, the previous snippet would stay in front of this one.
                txtfrmhelp = ""
                ' The first line of each snippet is the assignment the setting stands for. The
                ' last line is the driver call that consumes it. alm_logic and alm_mode both feed
                ' B_8164_set_alm, so all four alm cases show the same call and differ only in the
                ' assignment.
                txtfrmhelp = txtfrmhelp & "alm_logic(intChoiceAxisNo) = 0                                                        " & vbCrLf
                ' This line holds only spaces and vbCrLf, leaving a blank line between the
                ' assignment and the call. vbCrLf is the carriage return plus line feed pair that
                ' a Windows TextBox shows as a line break. Trailing spaces in every line are part
                ' of the string and reach the TextBox unchanged.
                txtfrmhelp = txtfrmhelp & "                                                                                      " & vbCrLf
                txtfrmhelp = txtfrmhelp & "B_8164_set_alm(intChoiceAxisNo, alm_logic(intChoiceAxisNo), alm_mode(intChoiceAxisNo))" & vbCrLf

            ' Counterpart of grp_alm_logic_0. The output differs only in the digit on the first
            ' line. Select Case runs the first label that matches. No label repeats, so the order
            ' of the cases has no effect on which snippet is built.
            Case "grp_alm_logic_1"
                txtfrmhelp = ""
                ' For grp_alm_logic_1 the first line reads "alm_logic(intChoiceAxisNo) = 1". If
                ' alm_logic gains another value, it needs a new Case with its own label and digit,
                ' because no code turns the number into text.
                txtfrmhelp = txtfrmhelp & "alm_logic(intChoiceAxisNo) = 1                                                        " & vbCrLf
                txtfrmhelp = txtfrmhelp & "                                                                                      " & vbCrLf
                ' The call text is the same as in grp_alm_logic_0. Moving the mouse between the
                ' two alm_logic controls changes only the first line in the help window.
                txtfrmhelp = txtfrmhelp & "B_8164_set_alm(intChoiceAxisNo, alm_logic(intChoiceAxisNo), alm_mode(intChoiceAxisNo))" & vbCrLf

            '------------------------------------------------------------------------------------------------------------------------------------------------------------------------------------
            Case "grp_alm_mode_0"
                txtfrmhelp = ""
                ' This is value 0 for alm_mode. It is padded like the alm_logic lines, so
                ' switching among the four alm cases keeps the three lines lined up in the
                ' TextBox.
                txtfrmhelp = txtfrmhelp & "alm_mode(intChoiceAxisNo) = 0                                                         " & vbCrLf
                txtfrmhelp = txtfrmhelp & "                                                                                      " & vbCrLf
                ' The alm_mode cases repeat the alm_logic call because B_8164_set_alm takes both
                ' values.
                txtfrmhelp = txtfrmhelp & "B_8164_set_alm(intChoiceAxisNo, alm_logic(intChoiceAxisNo), alm_mode(intChoiceAxisNo))" & vbCrLf

            ' Counterpart of grp_alm_mode_0 with the digit 1. Hovering grp_alm_mode_0 and then
            ' this control replaces "= 0" with "= 1". The blank line and the call stay as they
            ' were.
            Case "grp_alm_mode_1"
                txtfrmhelp = ""
                txtfrmhelp = txtfrmhelp & "alm_mode(intChoiceAxisNo) = 1                                                         " & vbCrLf
                txtfrmhelp = txtfrmhelp & "                                                                                      " & vbCrLf
                ' This is the fourth copy of the alm call line. Each case keeps its own literal,
                ' so a change to how the call is shown must be made in all four alm cases.
                txtfrmhelp = txtfrmhelp & "B_8164_set_alm(intChoiceAxisNo, alm_logic(intChoiceAxisNo), alm_mode(intChoiceAxisNo))" & vbCrLf

            '------------------------------------------------------------------------------------------------------------------------------------------------------------------------------------
            Case "grp_inp_logic_0"
                txtfrmhelp = ""
                ' This is inp_logic value 0. The assignment and blank lines are padded a little
                ' wider than in the alm group, to about the width of the longer B_8164_set_inp
                ' call. The extra width is only trailing blanks.
                txtfrmhelp = txtfrmhelp & "inp_logic(intChoiceAxisNo) = 0                                                          " & vbCrLf
                txtfrmhelp = txtfrmhelp & "                                                                                        " & vbCrLf
                ' inp_logic and inp_enable share B_8164_set_inp, with inp_enable as the second
                ' argument and inp_logic as the third. All four inp cases show the identical call.
                txtfrmhelp = txtfrmhelp & "B_8164_set_inp(intChoiceAxisNo, inp_enable(intChoiceAxisNo), inp_logic(intChoiceAxisNo))" & vbCrLf

            ' Counterpart of grp_inp_logic_0. The first line ends in "= 1" and the other two lines
            ' are the same text.
            Case "grp_inp_logic_1"
                txtfrmhelp = ""
                txtfrmhelp = txtfrmhelp & "inp_logic(intChoiceAxisNo) = 1                                                          " & vbCrLf
                txtfrmhelp = txtfrmhelp & "                                                                                        " & vbCrLf
                ' The call names inp_logic as its last argument. For an inp_logic case, the
                ' hovered value is therefore found at the end of the call, not next to the axis
                ' index.
                txtfrmhelp = txtfrmhelp & "B_8164_set_inp(intChoiceAxisNo, inp_enable(intChoiceAxisNo), inp_logic(intChoiceAxisNo))" & vbCrLf

            '------------------------------------------------------------------------------------------------------------------------------------------------------------------------------------
            Case "grp_inp_enable_0"
                ' The label is the control name grp_inp_enable_0. The variable named on the next
                ' line is inp_enable, the argument right after the axis index in the call.
                txtfrmhelp = ""
                txtfrmhelp = txtfrmhelp & "inp_enable(intChoiceAxisNo) = 0                                                         " & vbCrLf
                txtfrmhelp = txtfrmhelp & "                                                                                        " & vbCrLf
                ' inp_enable cases show the same call as inp_logic; only the assignment line
                ' differs.
                txtfrmhelp = txtfrmhelp & "B_8164_set_inp(intChoiceAxisNo, inp_enable(intChoiceAxisNo), inp_logic(intChoiceAxisNo))" & vbCrLf

            ' This is inp_enable value 1. Apart from that digit, the text equals that of
            ' grp_inp_enable_0.
            Case "grp_inp_enable_1"
                txtfrmhelp = ""
                txtfrmhelp = txtfrmhelp & "inp_enable(intChoiceAxisNo) = 1                                                         " & vbCrLf
                txtfrmhelp = txtfrmhelp & "                                                                                        " & vbCrLf
                ' Last of the four inp cases. Editing the shown call means editing this literal
                ' and the three matching literals above it.
                txtfrmhelp = txtfrmhelp & "B_8164_set_inp(intChoiceAxisNo, inp_enable(intChoiceAxisNo), inp_logic(intChoiceAxisNo))" & vbCrLf

            '------------------------------------------------------------------------------------------------------------------------------------------------------------------------------------
            Case "grp_erc_logic_0"
                ' This is erc_logic value 0. Both erc_logic cases name ERC_time(intChoiceAxisNo)
                ' in the call, so the help for a logic control does not say which ERC_time value
                ' is in use.
                txtfrmhelp = ""
                txtfrmhelp = txtfrmhelp & "erc_logic(intChoiceAxisNo) = 0                                                        " & vbCrLf
                txtfrmhelp = txtfrmhelp & "                                                                                      " & vbCrLf
                ' The erc_logic cases pass ERC_time(intChoiceAxisNo) in array form, while the
                ' ERC_time cases below pass a literal. Both forms name the same third argument of
                ' B_8164_set_erc.
                txtfrmhelp = txtfrmhelp & "B_8164_set_erc(intChoiceAxisNo, erc_logic(intChoiceAxisNo), ERC_time(intChoiceAxisNo))" & vbCrLf

            ' This is erc_logic value 1. Its call line is the same as in grp_erc_logic_0.
            Case "grp_erc_logic_1"
                txtfrmhelp = ""
                txtfrmhelp = txtfrmhelp & "erc_logic(intChoiceAxisNo) = 1                                                        " & vbCrLf
                txtfrmhelp = txtfrmhelp & "                                                                                      " & vbCrLf
                ' This is identical to the call text in grp_erc_logic_0. Only the first lines of
                ' the two snippets differ.
                txtfrmhelp = txtfrmhelp & "B_8164_set_erc(intChoiceAxisNo, erc_logic(intChoiceAxisNo), ERC_time(intChoiceAxisNo))" & vbCrLf

            '------------------------------------------------------------------------------------------------------------------------------------------------------------------------------------
            Case "grp_ERC_time_0"
                ' First of seven ERC_time cases, for values 0 to 6. The lines are padded narrower
                ' than in the erc_logic cases because the call here ends in a short literal
                ' instead of an array element.
                txtfrmhelp = ""
                txtfrmhelp = txtfrmhelp & "ERC_time(intChoiceAxisNo) = 0                                 " & vbCrLf
                txtfrmhelp = txtfrmhelp & "                                                              " & vbCrLf
                ' The ERC_time cases show the literal value as the third argument, not
                ' ERC_time(intChoiceAxisNo). The two are equal only because the line above assigns
                ' that same number. Keep the assignment and the literal in step when editing any
                ' of the seven cases.
                txtfrmhelp = txtfrmhelp & "B_8164_set_erc(intChoiceAxisNo, erc_logic(intChoiceAxisNo), 0)" & vbCrLf

            ' ERC_time value 1. Hovering this control gives "ERC_time(intChoiceAxisNo) = 1", then
            ' a blank line, then the call ending in ", 1)".
            Case "grp_ERC_time_1"
                txtfrmhelp = ""
                txtfrmhelp = txtfrmhelp & "ERC_time(intChoiceAxisNo) = 1                                 " & vbCrLf
                txtfrmhelp = txtfrmhelp & "                                                              " & vbCrLf
                ' The 1 at the end of this call repeats the 1 on the assignment line two lines
                ' above. Both are plain text.
                txtfrmhelp = txtfrmhelp & "B_8164_set_erc(intChoiceAxisNo, erc_logic(intChoiceAxisNo), 1)" & vbCrLf

            ' ERC_time value 2. The digit appears twice: on the assignment line and as the last
            ' argument of the call.
            Case "grp_ERC_time_2"
                txtfrmhelp = ""
                txtfrmhelp = txtfrmhelp & "ERC_time(intChoiceAxisNo) = 2                                 " & vbCrLf
                txtfrmhelp = txtfrmhelp & "                                                              " & vbCrLf
                ' Value 2 again, this time as the last argument of the call.
                txtfrmhelp = txtfrmhelp & "B_8164_set_erc(intChoiceAxisNo, erc_logic(intChoiceAxisNo), 2)" & vbCrLf

            ' ERC_time value 3. Copying this case for another value means changing three places:
            ' the label, the assignment digit and the last argument of the call.
            Case "grp_ERC_time_3"
                txtfrmhelp = ""
                txtfrmhelp = txtfrmhelp & "ERC_time(intChoiceAxisNo) = 3                                 " & vbCrLf
                txtfrmhelp = txtfrmhelp & "                                                              " & vbCrLf
                ' The last argument, 3, is written as text. It is not read from ERC_time when the
                ' snippet is built.
                txtfrmhelp = txtfrmhelp & "B_8164_set_erc(intChoiceAxisNo, erc_logic(intChoiceAxisNo), 3)" & vbCrLf

            ' ERC_time value 4. It is built the same way as values 0 to 3, with no arithmetic on
            ' the number.
            Case "grp_ERC_time_4"
                txtfrmhelp = ""
                txtfrmhelp = txtfrmhelp & "ERC_time(intChoiceAxisNo) = 4                                 " & vbCrLf
                txtfrmhelp = txtfrmhelp & "                                                              " & vbCrLf
                ' Value 4 as the last argument of the call, matching the assignment two lines
                ' above.
                txtfrmhelp = txtfrmhelp & "B_8164_set_erc(intChoiceAxisNo, erc_logic(intChoiceAxisNo), 4)" & vbCrLf

            ' ERC_time value 5. The value exists only in this label and these strings. Nothing
            ' computes it from the control name.
            Case "grp_ERC_time_5"
                txtfrmhelp = ""
                txtfrmhelp = txtfrmhelp & "ERC_time(intChoiceAxisNo) = 5                                 " & vbCrLf
                txtfrmhelp = txtfrmhelp & "                                                              " & vbCrLf
                ' Value 5 closes the call. The axis index and erc_logic are shown by name, as in
                ' every erc case.
                txtfrmhelp = txtfrmhelp & "B_8164_set_erc(intChoiceAxisNo, erc_logic(intChoiceAxisNo), 5)" & vbCrLf

            ' ERC_time value 6, the highest value with a case. A hovered grp_ERC_time control with
            ' a higher number would match no label, and the help window would keep its previous
            ' text.
            Case "grp_ERC_time_6"
                txtfrmhelp = ""
                txtfrmhelp = txtfrmhelp & "ERC_time(intChoiceAxisNo) = 6                                 " & vbCrLf
                txtfrmhelp = txtfrmhelp & "                                                              " & vbCrLf
                ' The 6 here and the 6 two lines above are both literal text. Neither is read from
                ' ERC_time.
                txtfrmhelp = txtfrmhelp & "B_8164_set_erc(intChoiceAxisNo, erc_logic(intChoiceAxisNo), 6)" & vbCrLf

            '------------------------------------------------------------------------------------------------------------------------------------------------------------------------------------
            Case "grp_el_mode_0"
                ' This is el_mode value 0. The el lines are padded to the width of the shorter
                ' B_8164_set_el call, so this group shows narrower lines than the groups above it.
                txtfrmhelp = ""
                txtfrmhelp = txtfrmhelp & "el_mode(intChoiceAxisNo) = 0                            " & vbCrLf
                txtfrmhelp = txtfrmhelp & "                                                        " & vbCrLf
                ' B_8164_set_el takes only the axis index and el_mode, so el_mode is the one value
                ' shown for this call.
                txtfrmhelp = txtfrmhelp & "B_8164_set_el(intChoiceAxisNo, el_mode(intChoiceAxisNo))" & vbCrLf

            ' This is el_mode value 1. Only the digit on the first line differs from
            ' grp_el_mode_0.
            Case "grp_el_mode_1"
                txtfrmhelp = ""
                txtfrmhelp = txtfrmhelp & "el_mode(intChoiceAxisNo) = 1                            " & vbCrLf
                txtfrmhelp = txtfrmhelp & "                                                        " & vbCrLf
                ' Both el_mode cases end with this two-argument call.
                txtfrmhelp = txtfrmhelp & "B_8164_set_el(intChoiceAxisNo, el_mode(intChoiceAxisNo))" & vbCrLf

            '------------------------------------------------------------------------------------------------------------------------------------------------------------------------------------
            Case "grp_org_logic_0"
                ' This is org_logic value 0. The call below is the longest line in this method,
                ' while the assignment and blank lines here are padded far short of its width,
                ' unlike the earlier groups.
                txtfrmhelp = ""
                txtfrmhelp = txtfrmhelp & "org_logic(intChoiceAxisNo) = 0                          " & vbCrLf
                txtfrmhelp = txtfrmhelp & "                                                        " & vbCrLf
                ' B_8164_set_home_config takes six values. The org_logic and EZ_logic cases change
                ' only one of them each but show the full call. home_move_mode, ez_count and
                ' ERC_output have no case in this method.
                txtfrmhelp = txtfrmhelp & "B_8164_set_home_config(intChoiceAxisNo, home_move_mode(intChoiceAxisNo), org_logic(intChoiceAxisNo), ez_logic(intChoiceAxisNo), ez_count(intChoiceAxisNo), ERC_output(intChoiceAxisNo))" & vbCrLf

            ' This is org_logic value 1. It shows the same six-argument call as value 0.
            Case "grp_org_logic_1"
                txtfrmhelp = ""
                txtfrmhelp = txtfrmhelp & "org_logic(intChoiceAxisNo) = 1                          " & vbCrLf
                txtfrmhelp = txtfrmhelp & "                                                        " & vbCrLf
                ' org_logic is the third argument in the call, after the axis index and
                ' home_move_mode.
                txtfrmhelp = txtfrmhelp & "B_8164_set_home_config(intChoiceAxisNo, home_move_mode(intChoiceAxisNo), org_logic(intChoiceAxisNo), ez_logic(intChoiceAxisNo), ez_count(intChoiceAxisNo), ERC_output(intChoiceAxisNo))" & vbCrLf

            '------------------------------------------------------------------------------------------------------------------------------------------------------------------------------------
            Case "grp_EZ_logic_0"
                ' The label spells EZ in capitals while the snippet writes ez_logic. The label
                ' follows the control name and the text follows the array name, so the two
                ' spellings stay different.
                txtfrmhelp = ""
                txtfrmhelp = txtfrmhelp & "ez_logic(intChoiceAxisNo) = 0                           " & vbCrLf
                txtfrmhelp = txtfrmhelp & "                                                        " & vbCrLf
                ' ez_logic is the fourth argument, between org_logic and ez_count.
                txtfrmhelp = txtfrmhelp & "B_8164_set_home_config(intChoiceAxisNo, home_move_mode(intChoiceAxisNo), org_logic(intChoiceAxisNo), ez_logic(intChoiceAxisNo), ez_count(intChoiceAxisNo), ERC_output(intChoiceAxisNo))" & vbCrLf

            ' This is ez_logic value 1. Its call text is identical to that of the org_logic cases
            ' and the other ez_logic case.
            Case "grp_EZ_logic_1"
                txtfrmhelp = ""
                txtfrmhelp = txtfrmhelp & "ez_logic(intChoiceAxisNo) = 1                           " & vbCrLf
                txtfrmhelp = txtfrmhelp & "                                                        " & vbCrLf
                ' Fourth copy of the home_config call. A change to its argument list must be
                ' repeated in all four cases that show it.
                txtfrmhelp = txtfrmhelp & "B_8164_set_home_config(intChoiceAxisNo, home_move_mode(intChoiceAxisNo), org_logic(intChoiceAxisNo), ez_logic(intChoiceAxisNo), ez_count(intChoiceAxisNo), ERC_output(intChoiceAxisNo))" & vbCrLf

            '------------------------------------------------------------------------------------------------------------------------------------------------------------------------------------
            Case "grp_sd_enable_0"
                ' First of eight sd cases: sd_enable, sd_logic, sd_mode and sd_latch, each with
                ' values 0 and 1.
                txtfrmhelp = ""
                txtfrmhelp = txtfrmhelp & "sd_enable(intChoiceAxisNo) = 0                          " & vbCrLf
                txtfrmhelp = txtfrmhelp & "                                                        " & vbCrLf
                ' sd_enable, sd_logic, sd_latch and sd_mode are all passed together to
                ' B_8164_set_sd. All eight sd cases show this one call and differ only in the
                ' assignment line.
                txtfrmhelp = txtfrmhelp & "B_8164_set_sd(intChoiceAxisNo, sd_enable(intChoiceAxisNo), sd_logic(intChoiceAxisNo), sd_latch(intChoiceAxisNo), sd_mode(intChoiceAxisNo))" & vbCrLf

            ' This is sd_enable value 1. The output differs from grp_sd_enable_0 only in the last
            ' digit of the first line.
            Case "grp_sd_enable_1"
                txtfrmhelp = ""
                txtfrmhelp = txtfrmhelp & "sd_enable(intChoiceAxisNo) = 1                          " & vbCrLf
                txtfrmhelp = txtfrmhelp & "                                                        " & vbCrLf
                ' In the call, sd_enable is the first setting after the axis index.
                txtfrmhelp = txtfrmhelp & "B_8164_set_sd(intChoiceAxisNo, sd_enable(intChoiceAxisNo), sd_logic(intChoiceAxisNo), sd_latch(intChoiceAxisNo), sd_mode(intChoiceAxisNo))" & vbCrLf

            '------------------------------------------------------------------------------------------------------------------------------------------------------------------------------------
            Case "grp_sd_logic_0"
                ' This is sd_logic value 0. The cases below put sd_mode before sd_latch, while the
                ' call passes sd_latch before sd_mode. The order of the cases has no bearing on
                ' the order of the arguments.
                txtfrmhelp = ""
                txtfrmhelp = txtfrmhelp & "sd_logic(intChoiceAxisNo) = 0                           " & vbCrLf
                txtfrmhelp = txtfrmhelp & "                                                        " & vbCrLf
                ' sd_logic shows the same four-value call as sd_enable, since one setting cannot
                ' be sent alone.
                txtfrmhelp = txtfrmhelp & "B_8164_set_sd(intChoiceAxisNo, sd_enable(intChoiceAxisNo), sd_logic(intChoiceAxisNo), sd_latch(intChoiceAxisNo), sd_mode(intChoiceAxisNo))" & vbCrLf

            '------------------------------------------------------------------------------------------------------------------------------------------------------------------------------------
            Case "grp_sd_logic_1"
                ' This is sd_logic value 1, the fourth sd case.
                txtfrmhelp = ""
                txtfrmhelp = txtfrmhelp & "sd_logic(intChoiceAxisNo) = 1                           " & vbCrLf
                txtfrmhelp = txtfrmhelp & "                                                        " & vbCrLf
                ' sd_logic is the second setting argument, after sd_enable.
                txtfrmhelp = txtfrmhelp & "B_8164_set_sd(intChoiceAxisNo, sd_enable(intChoiceAxisNo), sd_logic(intChoiceAxisNo), sd_latch(intChoiceAxisNo), sd_mode(intChoiceAxisNo))" & vbCrLf

            '------------------------------------------------------------------------------------------------------------------------------------------------------------------------------------
            Case "grp_sd_mode_0"
                ' This is sd_mode value 0. sd_mode is the last argument of the call, after
                ' sd_latch.
                txtfrmhelp = ""
                txtfrmhelp = txtfrmhelp & "sd_mode(intChoiceAxisNo) = 0                            " & vbCrLf
                txtfrmhelp = txtfrmhelp & "                                                        " & vbCrLf
                txtfrmhelp = txtfrmhelp & "B_8164_set_sd(intChoiceAxisNo, sd_enable(intChoiceAxisNo), sd_logic(intChoiceAxisNo), sd_latch(intChoiceAxisNo), sd_mode(intChoiceAxisNo))" & vbCrLf

            ' This is sd_mode value 1. Only the first line differs from grp_sd_mode_0.
            Case "grp_sd_mode_1"
                txtfrmhelp = ""
                txtfrmhelp = txtfrmhelp & "sd_mode(intChoiceAxisNo) = 1                            " & vbCrLf
                txtfrmhelp = txtfrmhelp & "                                                        " & vbCrLf
                ' The call text is identical to the other sd cases.
                txtfrmhelp = txtfrmhelp & "B_8164_set_sd(intChoiceAxisNo, sd_enable(intChoiceAxisNo), sd_logic(intChoiceAxisNo), sd_latch(intChoiceAxisNo), sd_mode(intChoiceAxisNo))" & vbCrLf

            '------------------------------------------------------------------------------------------------------------------------------------------------------------------------------------
            Case "grp_sd_latch_0"
                ' This is sd_latch value 0. sd_latch is the third setting argument in the call,
                ' even though its cases come last in this group.
                txtfrmhelp = ""
                txtfrmhelp = txtfrmhelp & "sd_latch(intChoiceAxisNo) = 0                           " & vbCrLf
                txtfrmhelp = txtfrmhelp & "                                                        " & vbCrLf
                txtfrmhelp = txtfrmhelp & "B_8164_set_sd(intChoiceAxisNo, sd_enable(intChoiceAxisNo), sd_logic(intChoiceAxisNo), sd_latch(intChoiceAxisNo), sd_mode(intChoiceAxisNo))" & vbCrLf

            ' This is sd_latch value 1, the eighth sd case.
            Case "grp_sd_latch_1"
                txtfrmhelp = ""
                txtfrmhelp = txtfrmhelp & "sd_latch(intChoiceAxisNo) = 1                           " & vbCrLf
                txtfrmhelp = txtfrmhelp & "                                                        " & vbCrLf
                ' Last of the eight identical B_8164_set_sd lines. Any change to the shown call
                ' has to be made in all eight.
                txtfrmhelp = txtfrmhelp & "B_8164_set_sd(intChoiceAxisNo, sd_enable(intChoiceAxisNo), sd_logic(intChoiceAxisNo), sd_latch(intChoiceAxisNo), sd_mode(intChoiceAxisNo))" & vbCrLf

            '------------------------------------------------------------------------------------------------------------------------------------------------------------------------------------
            Case "grp_ltc_logic_0"
                ' This is ltc_logic value 0. The lines are padded to about the width of the
                ' B_8164_set_ltc_logic call.
                txtfrmhelp = ""
                txtfrmhelp = txtfrmhelp & "ltc_logic(intChoiceAxisNo) = 0                                   " & vbCrLf
                txtfrmhelp = txtfrmhelp & "                                                                 " & vbCrLf
                ' B_8164_set_ltc_logic takes only the axis index and ltc_logic; both ltc cases
                ' show the same call.
                txtfrmhelp = txtfrmhelp & "B_8164_set_ltc_logic(intChoiceAxisNo, ltc_logic(intChoiceAxisNo))" & vbCrLf

            ' This is ltc_logic value 1. Only the digit on the first line differs from
            ' grp_ltc_logic_0.
            Case "grp_ltc_logic_1"
                txtfrmhelp = ""
                txtfrmhelp = txtfrmhelp & "ltc_logic(intChoiceAxisNo) = 1                                   " & vbCrLf
                txtfrmhelp = txtfrmhelp & "                                                                 " & vbCrLf
                ' Both ltc cases end with this line. The Next_Card and Next_Axis cases that follow
                ' build one-line snippets instead of three lines.
                txtfrmhelp = txtfrmhelp & "B_8164_set_ltc_logic(intChoiceAxisNo, ltc_logic(intChoiceAxisNo))" & vbCrLf

            ' The card index is stepped here, separate from the axis cases around it. Its snippet
            ' is one line with no driver call.
            Case "Next_Card"
                ' Unlike the other cases, this replaces txtfrmhelp in one assignment with a single
                ' line and no vbCrLf. It needs no reset to "" first.
                txtfrmhelp = "intChoiceCardNo = intChoiceCardNo + 1"

            ' The axis index is stepped by one. Every other snippet in this method uses this
            ' index.
            Case "Next_Axis"
                ' Same single-line form as Next_Card. It shows intChoiceAxisNo being stepped by
                ' one, the index every other snippet uses.
                txtfrmhelp = "intChoiceAxisNo = intChoiceAxisNo + 1"

                '------------------------------------------------------------------------------------------------------------------------------------------------------------------------------------
            Case "grp_Pulse_output_mode_0"
                ' First of eight Pulse_output_mode cases. Hovering grp_Pulse_output_mode_5, for
                ' example, gives "Pulse_output_mode(intChoiceAxisNo) = 5", a blank line and then
                ' the call.
                txtfrmhelp = ""
                txtfrmhelp = txtfrmhelp & "Pulse_output_mode(intChoiceAxisNo) = 0                                     " & vbCrLf
                txtfrmhelp = txtfrmhelp & "                                                                           " & vbCrLf
                ' The eight Pulse_output_mode cases, values 0 to 7, show the same call with one
                ' argument and differ only in the value on the assignment line.
                txtfrmhelp = txtfrmhelp & "B_8164_set_pls_outmode(intChoiceAxisNo, Pulse_output_mode(intChoiceAxisNo))" & vbCrLf

            ' Value 1 of Pulse_output_mode. It follows the same reset, assign, blank and call
            ' steps as value 0.
            Case "grp_Pulse_output_mode_1"
                txtfrmhelp = ""
                txtfrmhelp = txtfrmhelp & "Pulse_output_mode(intChoiceAxisNo) = 1                                      " & vbCrLf
                txtfrmhelp = txtfrmhelp & "                                                                            " & vbCrLf
                txtfrmhelp = txtfrmhelp & " B_8164_set_pls_outmode(intChoiceAxisNo, Pulse_output_mode(intChoiceAxisNo))" & vbCrLf

            ' Value 2 of Pulse_output_mode.
            Case "grp_Pulse_output_mode_2"
                txtfrmhelp = ""
                txtfrmhelp = txtfrmhelp & "Pulse_output_mode(intChoiceAxisNo) = 2                                     " & vbCrLf
                txtfrmhelp = txtfrmhelp & "                                                                           " & vbCrLf
                ' The call names Pulse_output_mode(intChoiceAxisNo), not the literal, so the value
                ' appears only on the assignment line.
                txtfrmhelp = txtfrmhelp & "B_8164_set_pls_outmode(intChoiceAxisNo, Pulse_output_mode(intChoiceAxisNo))" & vbCrLf

            ' Value 3 of Pulse_output_mode.
            Case "grp_Pulse_output_mode_3"
                txtfrmhelp = ""
                txtfrmhelp = txtfrmhelp & "Pulse_output_mode(intChoiceAxisNo) = 3                                     " & vbCrLf
                txtfrmhelp = txtfrmhelp & "                                                                           " & vbCrLf
                txtfrmhelp = txtfrmhelp & "B_8164_set_pls_outmode(intChoiceAxisNo, Pulse_output_mode(intChoiceAxisNo))" & vbCrLf

            ' Value 4. The cases count up in order, but Select Case would find each label wherever
            ' it stood.
            Case "grp_Pulse_output_mode_4"
                txtfrmhelp = ""
                txtfrmhelp = txtfrmhelp & "Pulse_output_mode(intChoiceAxisNo) = 4                                     " & vbCrLf
                txtfrmhelp = txtfrmhelp & "                                                                           " & vbCrLf
                txtfrmhelp = txtfrmhelp & "B_8164_set_pls_outmode(intChoiceAxisNo, Pulse_output_mode(intChoiceAxisNo))" & vbCrLf

            ' Value 5 of Pulse_output_mode.
            Case "grp_Pulse_output_mode_5"
                txtfrmhelp = ""
                txtfrmhelp = txtfrmhelp & "Pulse_output_mode(intChoiceAxisNo) = 5                                     " & vbCrLf
                txtfrmhelp = txtfrmhelp & "                                                                           " & vbCrLf
                txtfrmhelp = txtfrmhelp & "B_8164_set_pls_outmode(intChoiceAxisNo, Pulse_output_mode(intChoiceAxisNo))" & vbCrLf

            ' Value 6 of Pulse_output_mode.
            Case "grp_Pulse_output_mode_6"
                txtfrmhelp = ""
                txtfrmhelp = txtfrmhelp & "Pulse_output_mode(intChoiceAxisNo) = 6                                     " & vbCrLf
                txtfrmhelp = txtfrmhelp & "                                                                           " & vbCrLf
                txtfrmhelp = txtfrmhelp & "B_8164_set_pls_outmode(intChoiceAxisNo, Pulse_output_mode(intChoiceAxisNo))" & vbCrLf

            ' Value 7, the highest Pulse_output_mode value with a case. Higher numbered controls
            ' would match no label.
            Case "grp_Pulse_output_mode_7"
                txtfrmhelp = ""
                txtfrmhelp = txtfrmhelp & "Pulse_output_mode(intChoiceAxisNo) = 7                                     " & vbCrLf
                txtfrmhelp = txtfrmhelp & "                                                                           " & vbCrLf
                txtfrmhelp = txtfrmhelp & "B_8164_set_pls_outmode(intChoiceAxisNo, Pulse_output_mode(intChoiceAxisNo))" & vbCrLf

            '------------------------------------------------------------------------------------------------------------------------------------------------------------------------------------
            Case "grp_Pulse_input_source_0"
                ' Pulse_input_source value 0. Its lines are padded to about the width of the
                ' B_8164_set_feedback_src call.
                txtfrmhelp = ""
                txtfrmhelp = txtfrmhelp & "Pulse_input_source(intChoiceAxisNo) = 0                                      " & vbCrLf
                txtfrmhelp = txtfrmhelp & "                                                                             " & vbCrLf
                ' Pulse_input_source has two values, 0 and 1, and both go through
                ' B_8164_set_feedback_src with the axis index.
                txtfrmhelp = txtfrmhelp & "B_8164_set_feedback_src(intChoiceAxisNo, Pulse_input_source(intChoiceAxisNo))" & vbCrLf

            ' Pulse_input_source value 1. Only the digit differs from the value 0 case.
            Case "grp_Pulse_input_source_1"
                txtfrmhelp = ""
                txtfrmhelp = txtfrmhelp & "Pulse_input_source(intChoiceAxisNo) = 1                                      " & vbCrLf
                txtfrmhelp = txtfrmhelp & "                                                                             " & vbCrLf
                ' This is the same call line as in grp_Pulse_input_source_0.
                txtfrmhelp = txtfrmhelp & "B_8164_set_feedback_src(intChoiceAxisNo, Pulse_input_source(intChoiceAxisNo))" & vbCrLf

            '------------------------------------------------------------------------------------------------------------------------------------------------------------------------------------
            Case "txt_move_ratio"
                ' This case is keyed to the text box txt_move_ratio, not to a numbered control, so
                ' there is one case and not one per value. The snippet names txt_move_ratio.Text,
                ' so the help does not show what the user has typed.
                txtfrmhelp = ""
                ' The snippet reads the ratio from the text box with CDbl. CDbl parses by the
                ' current culture, so the decimal separator typed must match the system locale.
                txtfrmhelp = txtfrmhelp & "move_ratio(intChoiceAxisNo) = CDbl(txt_move_ratio.Text)            " & vbCrLf
                ' A blank line between the conversion and the call, as in the other groups.
                txtfrmhelp = txtfrmhelp & "                                                                   " & vbCrLf
                ' The call passes move_ratio(intChoiceAxisNo), the element the first line of the
                ' snippet fills from the text box.
                txtfrmhelp = txtfrmhelp & "B_8164_set_move_ratio(intChoiceAxisNo, move_ratio(intChoiceAxisNo))" & vbCrLf

            '------------------------------------------------------------------------------------------------------------------------------------------------------------------------------------
            Case "grp_Pulse_input_mode_0"
                ' Pulse_input_mode has four cases, for values 0 to 3. Pulse_input_logic, further
                ' down, has two, for values 0 and 1.
                txtfrmhelp = ""
                txtfrmhelp = txtfrmhelp & "Pulse_input_mode(intChoiceAxisNo) = 0                              " & vbCrLf
                txtfrmhelp = txtfrmhelp & "                                                                   " & vbCrLf
                ' Pulse_input_mode and Pulse_input_logic are both arguments of
                ' B_8164_set_pls_iptmode. The six cases for them share one call line.
                txtfrmhelp = txtfrmhelp & "B_8164_set_pls_iptmode(intChoiceAxisNo, Pulse_input_mode(intChoiceAxisNo), Pulse_input_logic(intChoiceAxisNo))" & vbCrLf

            ' Pulse_input_mode value 1.
            Case "grp_Pulse_input_mode_1"
                txtfrmhelp = ""
                txtfrmhelp = txtfrmhelp & "Pulse_input_mode(intChoiceAxisNo) = 1                              " & vbCrLf
                txtfrmhelp = txtfrmhelp & "                                                                   " & vbCrLf
                ' Pulse_input_mode is the first setting argument and Pulse_input_logic the second.
                txtfrmhelp = txtfrmhelp & "B_8164_set_pls_iptmode(intChoiceAxisNo, Pulse_input_mode(intChoiceAxisNo), Pulse_input_logic(intChoiceAxisNo))" & vbCrLf

            ' Pulse_input_mode value 2.
            Case "grp_Pulse_input_mode_2"
                txtfrmhelp = ""
                txtfrmhelp = txtfrmhelp & "Pulse_input_mode(intChoiceAxisNo) = 2                              " & vbCrLf
                txtfrmhelp = txtfrmhelp & "                                                                   " & vbCrLf
                txtfrmhelp = txtfrmhelp & "B_8164_set_pls_iptmode(intChoiceAxisNo, Pulse_input_mode(intChoiceAxisNo), Pulse_input_logic(intChoiceAxisNo))" & vbCrLf

            ' Pulse_input_mode value 3, the highest with a case.
            Case "grp_Pulse_input_mode_3"
                txtfrmhelp = ""
                txtfrmhelp = txtfrmhelp & "Pulse_input_mode(intChoiceAxisNo) = 3                              " & vbCrLf
                txtfrmhelp = txtfrmhelp & "                                                                   " & vbCrLf
                ' This is the same call as in the other Pulse_input_mode cases.
                txtfrmhelp = txtfrmhelp & "B_8164_set_pls_iptmode(intChoiceAxisNo, Pulse_input_mode(intChoiceAxisNo), Pulse_input_logic(intChoiceAxisNo))" & vbCrLf

            '------------------------------------------------------------------------------------------------------------------------------------------------------------------------------------
            Case "grp_Pulse_input_logic_0"
                ' Pulse_input_logic value 0. Its lines keep the padding width of the mode group
                ' above.
                txtfrmhelp = ""
                txtfrmhelp = txtfrmhelp & "Pulse_input_logic(intChoiceAxisNo) = 0                             " & vbCrLf
                txtfrmhelp = txtfrmhelp & "                                                                   " & vbCrLf
                ' The logic cases repeat the call from the mode cases because the call needs both
                ' values.
                txtfrmhelp = txtfrmhelp & "B_8164_set_pls_iptmode(intChoiceAxisNo, Pulse_input_mode(intChoiceAxisNo), Pulse_input_logic(intChoiceAxisNo))" & vbCrLf

            ' Pulse_input_logic value 1.
            Case "grp_Pulse_input_logic_1"
                txtfrmhelp = ""
                txtfrmhelp = txtfrmhelp & "Pulse_input_logic(intChoiceAxisNo) = 1                             " & vbCrLf
                txtfrmhelp = txtfrmhelp & "                                                                   " & vbCrLf
                ' Last of the six lines that show B_8164_set_pls_iptmode.
                txtfrmhelp = txtfrmhelp & "B_8164_set_pls_iptmode(intChoiceAxisNo, Pulse_input_mode(intChoiceAxisNo), Pulse_input_logic(intChoiceAxisNo))" & vbCrLf

                '------------------------------------------------------------------------------------------------------------------------------------------------------------------------------------
            Case "grp_chk_int_factor_0"
                ' The checkbox index is not the bit number. The mapping is 0, 1, 2 to bits 0, 1,
                ' 2; 3 to bit 4; 4 to bit 5; 5 to bit 6; 6 to bit 7; 7 to bit 10; 8 to bit 11; 9
                ' to bit 12; 10 to bit 14; 11 to bit 15; 12 to bit 16. Bits 3, 8, 9 and 13 have no
                ' checkbox. The exponent in each snippet must match the handler that really
                ' changes int_factor.
                txtfrmhelp = ""
                ' temp = 2 ^ 0 = 1, the mask for bit 0. 2 ^ 1 = 2 and 2 ^ 2 = 4 follow in the next
                ' two cases.
                txtfrmhelp = txtfrmhelp & "temp = 2 ^ 0                                                                                              " & vbCrLf
                ' A blank line after the mask. Each int_factor snippet has nine lines: mask,
                ' blank, If, clear, ElseIf, set, End If, blank, call.
                txtfrmhelp = txtfrmhelp & "                                                                                                          " & vbCrLf
                ' The If line names the hovered checkbox itself, here grp_chk_int_factor_0, so
                ' each of the thirteen snippets tests its own control.
                txtfrmhelp = txtfrmhelp & "If grp_chk_int_factor_0.CheckState = 0 Then                                                               " & vbCrLf
                ' Clearing subtracts only the masked bit, and the other bits stay. Example:
                ' int_factor = 19 (bits 0, 1, 4) and temp = 16. Then 19 - (19 And 16) = 19 - 16 =
                ' 3. If the bit is already clear, (int_factor And temp) is 0 and nothing changes,
                ' so unchecking twice is harmless.
                txtfrmhelp = txtfrmhelp & "    int_factor(intChoiceAxisNo) = int_factor(intChoiceAxisNo) - cint(int_factor(intChoiceAxisNo) And temp)" & vbCrLf
                ' The snippet tests only CheckState 0 (Unchecked) and 1 (Checked). CheckState 2
                ' (Indeterminate) falls through both branches, so in the text shown the bit keeps
                ' its previous value.
                txtfrmhelp = txtfrmhelp & "ElseIf grp_chk_int_factor_0.CheckState = 1 Then                                                           " & vbCrLf
                ' Setting uses Or, so a bit that is already set stays set and nothing else
                ' changes. Example: 3 Or 16 = 19, and 19 Or 16 is still 19.
                txtfrmhelp = txtfrmhelp & "    int_factor(intChoiceAxisNo) = int_factor(intChoiceAxisNo) Or temp                                     " & vbCrLf
                ' The clear and set lines are indented four spaces inside the If and ElseIf, so
                ' the snippet reads as a nested block in the TextBox.
                txtfrmhelp = txtfrmhelp & "End If                                                                                                    " & vbCrLf
                ' A blank line between the End If and the driver call.
                txtfrmhelp = txtfrmhelp & "                                                                                                          " & vbCrLf
                ' The call comes after the If, so it sends the mask already updated for this
                ' checkbox. Every int_factor checkbox shows this same call with the whole mask.
                txtfrmhelp = txtfrmhelp & "B_8164_set_int_factor(intChoiceAxisNo, int_factor(intChoiceAxisNo))                                       " & vbCrLf

            ' Index 1 uses 2 ^ 1 = 2. For example, int_factor 5 (bits 0 and 2) with the box
            ' checked gives 5 Or 2 = 7.
            Case "grp_chk_int_factor_1"
                txtfrmhelp = ""
                ' The mask for bit 1. Unchecking from 7 gives 7 - (7 And 2) = 7 - 2 = 5.
                txtfrmhelp = txtfrmhelp & "temp = 2 ^ 1                                                                                              " & vbCrLf
                txtfrmhelp = txtfrmhelp & "                                                                                                          " & vbCrLf
                ' The If line tests grp_chk_int_factor_1, matching the Case label.
                txtfrmhelp = txtfrmhelp & "If grp_chk_int_factor_1.CheckState = 0 Then                                                               " & vbCrLf
                txtfrmhelp = txtfrmhelp & "    int_factor(intChoiceAxisNo) = int_factor(intChoiceAxisNo) - cint(int_factor(intChoiceAxisNo) And temp)" & vbCrLf
                txtfrmhelp = txtfrmhelp & "ElseIf grp_chk_int_factor_1.CheckState = 1 Then                                                           " & vbCrLf
                txtfrmhelp = txtfrmhelp & "    int_factor(intChoiceAxisNo) = int_factor(intChoiceAxisNo) Or temp                                     " & vbCrLf
                txtfrmhelp = txtfrmhelp & "End If                                                                                                    " & vbCrLf
                txtfrmhelp = txtfrmhelp & "                                                                                                          " & vbCrLf
                ' The same whole-mask call as in every int_factor case.
                txtfrmhelp = txtfrmhelp & "B_8164_set_int_factor(intChoiceAxisNo, int_factor(intChoiceAxisNo))                                       " & vbCrLf

            ' Index 2 uses temp = 4. Unchecking with int_factor 7 gives 7 - (7 And 4) = 3.
            Case "grp_chk_int_factor_2"
                txtfrmhelp = ""
                ' 2 ^ 2 = 4. Checking from 3 gives 3 Or 4 = 7. Checking again leaves 7.
                txtfrmhelp = txtfrmhelp & "temp = 2 ^ 2                                                                                              " & vbCrLf
                txtfrmhelp = txtfrmhelp & "                                                                                                          " & vbCrLf
                ' The test names grp_chk_int_factor_2, the last checkbox whose index equals its
                ' bit number.
                txtfrmhelp = txtfrmhelp & "If grp_chk_int_factor_2.CheckState = 0 Then                                                               " & vbCrLf
                txtfrmhelp = txtfrmhelp & "    int_factor(intChoiceAxisNo) = int_factor(intChoiceAxisNo) - cint(int_factor(intChoiceAxisNo) And temp)" & vbCrLf
                txtfrmhelp = txtfrmhelp & "ElseIf grp_chk_int_factor_2.CheckState = 1 Then                                                           " & vbCrLf
                txtfrmhelp = txtfrmhelp & "    int_factor(intChoiceAxisNo) = int_factor(intChoiceAxisNo) Or temp                                     " & vbCrLf
                txtfrmhelp = txtfrmhelp & "End If                                                                                                    " & vbCrLf
                txtfrmhelp = txtfrmhelp & "                                                                                                          " & vbCrLf
                txtfrmhelp = txtfrmhelp & "B_8164_set_int_factor(intChoiceAxisNo, int_factor(intChoiceAxisNo))                                       " & vbCrLf

            ' For index 3, int_factor 7 with the box checked gives 7 Or 16 = 23. Unchecking gives
            ' 23 - (23 And 16) = 7.
            Case "grp_chk_int_factor_3"
                txtfrmhelp = ""
                ' Index 3 skips bit 3 and uses 2 ^ 4 = 16. From here on, the exponent is always
                ' larger than the checkbox index.
                txtfrmhelp = txtfrmhelp & "temp = 2 ^ 4                                                                                              " & vbCrLf
                txtfrmhelp = txtfrmhelp & "                                                                                                          " & vbCrLf
                ' This tests grp_chk_int_factor_3 while the mask is bit 4. The name in the text
                ' gives the box index and the exponent gives the bit.
                txtfrmhelp = txtfrmhelp & "If grp_chk_int_factor_3.CheckState = 0 Then                                                               " & vbCrLf
                txtfrmhelp = txtfrmhelp & "    int_factor(intChoiceAxisNo) = int_factor(intChoiceAxisNo) - cint(int_factor(intChoiceAxisNo) And temp)" & vbCrLf
                txtfrmhelp = txtfrmhelp & "ElseIf grp_chk_int_factor_3.CheckState = 1 Then                                                           " & vbCrLf
                txtfrmhelp = txtfrmhelp & "    int_factor(intChoiceAxisNo) = int_factor(intChoiceAxisNo) Or temp                                     " & vbCrLf
                txtfrmhelp = txtfrmhelp & "End If                                                                                                    " & vbCrLf
                txtfrmhelp = txtfrmhelp & "                                                                                                          " & vbCrLf
                txtfrmhelp = txtfrmhelp & "B_8164_set_int_factor(intChoiceAxisNo, int_factor(intChoiceAxisNo))                                       " & vbCrLf

            ' Index 4 uses temp = 2 ^ 5 = 32. For example, int_factor 100 (4 + 32 + 64) unchecked
            ' gives 100 - (100 And 32) = 68.
            Case "grp_chk_int_factor_4"
                txtfrmhelp = ""
                txtfrmhelp = txtfrmhelp & "temp = 2 ^ 5                                                                                              " & vbCrLf
                txtfrmhelp = txtfrmhelp & "                                                                                                          " & vbCrLf
                txtfrmhelp = txtfrmhelp & "If grp_chk_int_factor_4.CheckState = 0 Then                                                               " & vbCrLf
                txtfrmhelp = txtfrmhelp & "    int_factor(intChoiceAxisNo) = int_factor(intChoiceAxisNo) - cint(int_factor(intChoiceAxisNo) And temp)" & vbCrLf
                txtfrmhelp = txtfrmhelp & "ElseIf grp_chk_int_factor_4.CheckState = 1 Then                                                           " & vbCrLf
                ' Checking from 68 gives 68 Or 32 = 100, and the bits for 4 and 64 are kept.
                txtfrmhelp = txtfrmhelp & "    int_factor(intChoiceAxisNo) = int_factor(intChoiceAxisNo) Or temp                                     " & vbCrLf
                txtfrmhelp = txtfrmhelp & "End If                                                                                                    " & vbCrLf
                txtfrmhelp = txtfrmhelp & "                                                                                                          " & vbCrLf
                txtfrmhelp = txtfrmhelp & "B_8164_set_int_factor(intChoiceAxisNo, int_factor(intChoiceAxisNo))                                       " & vbCrLf

            ' Index 5 uses temp = 64. Unchecking when bit 6 is already clear: 35 - (35 And 64) =
            ' 35 - 0 = 35.
            Case "grp_chk_int_factor_5"
                txtfrmhelp = ""
                txtfrmhelp = txtfrmhelp & "temp = 2 ^ 6                                                                                              " & vbCrLf
                txtfrmhelp = txtfrmhelp & "                                                                                                          " & vbCrLf
                txtfrmhelp = txtfrmhelp & "If grp_chk_int_factor_5.CheckState = 0 Then                                                               " & vbCrLf
                txtfrmhelp = txtfrmhelp & "    int_factor(intChoiceAxisNo) = int_factor(intChoiceAxisNo) - cint(int_factor(intChoiceAxisNo) And temp)" & vbCrLf
                txtfrmhelp = txtfrmhelp & "ElseIf grp_chk_int_factor_5.CheckState = 1 Then                                                           " & vbCrLf
                ' Checking from 35 gives 35 Or 64 = 99.
                txtfrmhelp = txtfrmhelp & "    int_factor(intChoiceAxisNo) = int_factor(intChoiceAxisNo) Or temp                                     " & vbCrLf
                txtfrmhelp = txtfrmhelp & "End If                                                                                                    " & vbCrLf
                txtfrmhelp = txtfrmhelp & "                                                                                                          " & vbCrLf
                txtfrmhelp = txtfrmhelp & "B_8164_set_int_factor(intChoiceAxisNo, int_factor(intChoiceAxisNo))                                       " & vbCrLf

            ' Index 6 uses temp = 128, the last mask below 1024. Index 7 jumps to 1024.
            Case "grp_chk_int_factor_6"
                txtfrmhelp = ""
                txtfrmhelp = txtfrmhelp & "temp = 2 ^ 7                                                                                              " & vbCrLf
                txtfrmhelp = txtfrmhelp & "                                                                                                          " & vbCrLf
                txtfrmhelp = txtfrmhelp & "If grp_chk_int_factor_6.CheckState = 0 Then                                                               " & vbCrLf
                ' Unchecking from 130 (2 + 128) gives 130 - 128 = 2.
                txtfrmhelp = txtfrmhelp & "    int_factor(intChoiceAxisNo) = int_factor(intChoiceAxisNo) - cint(int_factor(intChoiceAxisNo) And temp)" & vbCrLf
                txtfrmhelp = txtfrmhelp & "ElseIf grp_chk_int_factor_6.CheckState = 1 Then                                                           " & vbCrLf
                txtfrmhelp = txtfrmhelp & "    int_factor(intChoiceAxisNo) = int_factor(intChoiceAxisNo) Or temp                                     " & vbCrLf
                txtfrmhelp = txtfrmhelp & "End If                                                                                                    " & vbCrLf
                txtfrmhelp = txtfrmhelp & "                                                                                                          " & vbCrLf
                txtfrmhelp = txtfrmhelp & "B_8164_set_int_factor(intChoiceAxisNo, int_factor(intChoiceAxisNo))                                       " & vbCrLf

            ' For index 7, int_factor 128 with the box checked gives 128 Or 1024 = 1152.
            Case "grp_chk_int_factor_7"
                txtfrmhelp = ""
                ' Index 7 jumps to 2 ^ 10 = 1024, so bits 8 and 9 have no checkbox.
                txtfrmhelp = txtfrmhelp & "temp = 2 ^ 10                                                                                             " & vbCrLf
                txtfrmhelp = txtfrmhelp & "                                                                                                          " & vbCrLf
                txtfrmhelp = txtfrmhelp & "If grp_chk_int_factor_7.CheckState = 0 Then                                                               " & vbCrLf
                ' Unchecking from 1152 gives 1152 - (1152 And 1024) = 128.
                txtfrmhelp = txtfrmhelp & "    int_factor(intChoiceAxisNo) = int_factor(intChoiceAxisNo) - cint(int_factor(intChoiceAxisNo) And temp)" & vbCrLf
                txtfrmhelp = txtfrmhelp & "ElseIf grp_chk_int_factor_7.CheckState = 1 Then                                                           " & vbCrLf
                txtfrmhelp = txtfrmhelp & "    int_factor(intChoiceAxisNo) = int_factor(intChoiceAxisNo) Or temp                                     " & vbCrLf
                txtfrmhelp = txtfrmhelp & "End If                                                                                                    " & vbCrLf
                txtfrmhelp = txtfrmhelp & "                                                                                                          " & vbCrLf
                txtfrmhelp = txtfrmhelp & "B_8164_set_int_factor(intChoiceAxisNo, int_factor(intChoiceAxisNo))                                       " & vbCrLf

            ' Index 8 uses temp = 2 ^ 11 = 2048. The indexes now run three below their bit
            ' numbers.
            Case "grp_chk_int_factor_8"
                txtfrmhelp = ""
                txtfrmhelp = txtfrmhelp & "temp = 2 ^ 11                                                                                             " & vbCrLf
                txtfrmhelp = txtfrmhelp & "                                                                                                          " & vbCrLf
                txtfrmhelp = txtfrmhelp & "If grp_chk_int_factor_8.CheckState = 0 Then                                                               " & vbCrLf
                txtfrmhelp = txtfrmhelp & "    int_factor(intChoiceAxisNo) = int_factor(intChoiceAxisNo) - cint(int_factor(intChoiceAxisNo) And temp)" & vbCrLf
                txtfrmhelp = txtfrmhelp & "ElseIf grp_chk_int_factor_8.CheckState = 1 Then                                                           " & vbCrLf
                ' Checking from 1024 gives 1024 Or 2048 = 3072.
                txtfrmhelp = txtfrmhelp & "    int_factor(intChoiceAxisNo) = int_factor(intChoiceAxisNo) Or temp                                     " & vbCrLf
                txtfrmhelp = txtfrmhelp & "End If                                                                                                    " & vbCrLf
                txtfrmhelp = txtfrmhelp & "                                                                                                          " & vbCrLf
                txtfrmhelp = txtfrmhelp & "B_8164_set_int_factor(intChoiceAxisNo, int_factor(intChoiceAxisNo))                                       " & vbCrLf

            ' Index 9 uses temp = 2 ^ 12 = 4096. Checking from 3072 gives 7168.
            Case "grp_chk_int_factor_9"
                txtfrmhelp = ""
                txtfrmhelp = txtfrmhelp & "temp = 2 ^ 12                                                                                             " & vbCrLf
                txtfrmhelp = txtfrmhelp & "                                                                                                          " & vbCrLf
                txtfrmhelp = txtfrmhelp & "If grp_chk_int_factor_9.CheckState = 0 Then                                                               " & vbCrLf
                ' Unchecking from 7168 gives 7168 - (7168 And 4096) = 3072.
                txtfrmhelp = txtfrmhelp & "    int_factor(intChoiceAxisNo) = int_factor(intChoiceAxisNo) - cint(int_factor(intChoiceAxisNo) And temp)" & vbCrLf
                txtfrmhelp = txtfrmhelp & "ElseIf grp_chk_int_factor_9.CheckState = 1 Then                                                           " & vbCrLf
                txtfrmhelp = txtfrmhelp & "    int_factor(intChoiceAxisNo) = int_factor(intChoiceAxisNo) Or temp                                     " & vbCrLf
                txtfrmhelp = txtfrmhelp & "End If                                                                                                    " & vbCrLf
                txtfrmhelp = txtfrmhelp & "                                                                                                          " & vbCrLf
                txtfrmhelp = txtfrmhelp & "B_8164_set_int_factor(intChoiceAxisNo, int_factor(intChoiceAxisNo))                                       " & vbCrLf
            ' Whole-string matching keeps "grp_chk_int_factor_1" from also catching "_10", "_11"
            ' and "_12". Each of those needs its own label even though they share a prefix.
            Case "grp_chk_int_factor_10"
                ' For index 10, int_factor 7168 with the box checked gives 7168 Or 16384 = 23552.
                txtfrmhelp = ""
                ' Index 10 jumps to 2 ^ 14 = 16384, so bit 13 has no checkbox.
                txtfrmhelp = txtfrmhelp & "temp = 2 ^ 14                                                                                             " & vbCrLf
                txtfrmhelp = txtfrmhelp & "                                                                                                          " & vbCrLf
                txtfrmhelp = txtfrmhelp & "If grp_chk_int_factor_10.CheckState = 0 Then                                                              " & vbCrLf
                ' Unchecking from 23552 removes only bit 14 and leaves 7168.
                txtfrmhelp = txtfrmhelp & "    int_factor(intChoiceAxisNo) = int_factor(intChoiceAxisNo) - cint(int_factor(intChoiceAxisNo) And temp)" & vbCrLf
                txtfrmhelp = txtfrmhelp & "ElseIf grp_chk_int_factor_10.CheckState = 1 Then                                                          " & vbCrLf
                txtfrmhelp = txtfrmhelp & "    int_factor(intChoiceAxisNo) = int_factor(intChoiceAxisNo) Or temp                                     " & vbCrLf
                txtfrmhelp = txtfrmhelp & "End If                                                                                                    " & vbCrLf
                txtfrmhelp = txtfrmhelp & "                                                                                                          " & vbCrLf
                txtfrmhelp = txtfrmhelp & "B_8164_set_int_factor(intChoiceAxisNo, int_factor(intChoiceAxisNo))                                       " & vbCrLf
            ' For index 11, int_factor 23552 with the box checked gives 23552 Or 32768 = 56320.
            Case "grp_chk_int_factor_11"
                txtfrmhelp = ""
                ' 2 ^ 15 = 32768 is one above the Int16 maximum of 32767. VB.NET Integer is 32
                ' bits wide, so the cint in the snippet still holds it.
                txtfrmhelp = txtfrmhelp & "temp = 2 ^ 15                                                                                             " & vbCrLf
                txtfrmhelp = txtfrmhelp & "                                                                                                          " & vbCrLf
                txtfrmhelp = txtfrmhelp & "If grp_chk_int_factor_11.CheckState = 0 Then                                                              " & vbCrLf
                ' Unchecking from 56320 gives 56320 - 32768 = 23552.
                txtfrmhelp = txtfrmhelp & "    int_factor(intChoiceAxisNo) = int_factor(intChoiceAxisNo) - cint(int_factor(intChoiceAxisNo) And temp)" & vbCrLf
                txtfrmhelp = txtfrmhelp & "ElseIf grp_chk_int_factor_11.CheckState = 1 Then                                                          " & vbCrLf
                txtfrmhelp = txtfrmhelp & "    int_factor(intChoiceAxisNo) = int_factor(intChoiceAxisNo) Or temp                                     " & vbCrLf
                txtfrmhelp = txtfrmhelp & "End If                                                                                                    " & vbCrLf
                txtfrmhelp = txtfrmhelp & "                                                                                                          " & vbCrLf
                txtfrmhelp = txtfrmhelp & "B_8164_set_int_factor(intChoiceAxisNo, int_factor(intChoiceAxisNo))                                       " & vbCrLf

            ' For index 12, int_factor 56320 with the box checked gives 56320 Or 65536 = 121856.
            ' Unchecking returns 56320.
            Case "grp_chk_int_factor_12"
                txtfrmhelp = ""
                ' 2 ^ 16 = 65536 is the highest mask shown. Together with all the other masks, the
                ' full value is 1 + 2 + 4 + 16 + 32 + 64 + 128 + 1024 + 2048 + 4096 + 16384 +
                ' 32768 + 65536 = 122103.
                txtfrmhelp = txtfrmhelp & "temp = 2 ^ 16                                                                                             " & vbCrLf
                txtfrmhelp = txtfrmhelp & "                                                                                                          " & vbCrLf
                txtfrmhelp = txtfrmhelp & "If grp_chk_int_factor_12.CheckState = 0 Then                                                              " & vbCrLf
                txtfrmhelp = txtfrmhelp & "    int_factor(intChoiceAxisNo) = int_factor(intChoiceAxisNo) - cint(int_factor(intChoiceAxisNo) And temp)" & vbCrLf
                txtfrmhelp = txtfrmhelp & "ElseIf grp_chk_int_factor_12.CheckState = 1 Then                                                          " & vbCrLf
                txtfrmhelp = txtfrmhelp & "    int_factor(intChoiceAxisNo) = int_factor(intChoiceAxisNo) Or temp                                     " & vbCrLf
                txtfrmhelp = txtfrmhelp & "End If                                                                                                    " & vbCrLf
                txtfrmhelp = txtfrmhelp & "                                                                                                          " & vbCrLf
                ' This is the last line of the last case. After End Select, txtfrmhelp is copied
                ' into the help window.
                txtfrmhelp = txtfrmhelp & "B_8164_set_int_factor(intChoiceAxisNo, int_factor(intChoiceAxisNo))                                       " & vbCrLf

        End Select
        ' This is the only line that moves text into the help window, and it runs for every call.
        ' A name that matches no Case leaves txtfrmhelp as it was, because txtfrmhelp is a field
        ' and nothing clears it outside the cases. The window then shows the last matched snippet
        ' again. Empty strings and unknown control names behave the same way.
        frmhelpa.TextBox1.Text = txtfrmhelp
    End Sub

#End Region
End Class
