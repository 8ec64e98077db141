/* Stand-in for the PCI-8102 card (a device, not the vendor's driver): the entry points that
 * HSL_Motion.cs (006) names, each handed to the engine in cards.c. One card, number 0, with 2 axes;
 * initial reports it as bit 0 set or as a count of 1, which are both 1. */
#include "cards.h"

const int CARD_AXES = 2, DONE_FLAG = 0, SLAVE_AXIS = -1;
/* Motion I/O bits as its screens label them: RDY, ALM, +EL, -EL, ORG, DIR, EMG, PCS, ERC, EZ, CLR, LTC, SD, INP, SVON */
const I32 IO_PEL = 0x4, IO_MEL = 0x8, IO_SVON = 0x4000;

EXPORT I16 _8102_initial(I32 *CardID_InBit, I16 Manual_ID)
    { I16 e = card_open(Manual_ID); if (e == OK) *CardID_InBit = 1; return e; }
EXPORT I16 _8102_close(void) { return card_close(); }
EXPORT I16 _8102_get_version(I16 card_id, I16 *firmware_ver, I32 *driver_ver, I32 *dll_ver)
    { I16 e = card_ok(card_id); if (e == OK) { *firmware_ver = 1; *driver_ver = 1; *dll_ver = 1; } return e; }
EXPORT I16 _8102_set_security_key(I16 card_id, I32 old_secu_code, I32 New_secu_code)
    { return key_set(card_id, old_secu_code, New_secu_code); }
EXPORT I16 _8102_check_security_key(I16 card_id, I32 secu_code) { return key_check(card_id, secu_code); }
EXPORT I16 _8102_reset_security_key(I16 card_id) { return key_reset(card_id); }
EXPORT I16 _8102_config_from_file(void) { return card_ok(0); }
EXPORT I16 _8102_set_limit_logic(I16 AxisNo, I16 Logic) { return put(AxisNo, "limit_logic", 1, (F64[]){ Logic }); }
EXPORT I16 _8102_set_limit_mode(I16 AxisNo, I16 limit_mode) { return put(AxisNo, "limit_mode", 1, (F64[]){ limit_mode }); }
EXPORT I16 _8102_select_pin23_input(I16 card_id, I32 SelectNo)
    { return put(CARD(card_id), "pin23_input", 1, (F64[]){ SelectNo }); }
EXPORT I16 _8102_select_pin57_input(I16 card_id, I32 SelectNo)
    { return put(CARD(card_id), "pin57_input", 1, (F64[]){ SelectNo }); }
EXPORT I16 _8102_set_gpio_output(I16 card_id, I32 do_value) { return put(CARD(card_id), "gpio_output", 1, (F64[]){ do_value }); }
EXPORT I16 _8102_get_gpio_output(I16 card_id, I32 *do_status)
    { OUT(card_ok(card_id), do_status, RND(got(CARD(card_id), "gpio_output", 0))); }
EXPORT I16 _8102_get_gpio_input(I16 card_id, I32 *di_status) { OUT(card_ok(card_id), di_status, 0); }
EXPORT I16 _8102_set_gpio_output2(I16 card_id, I32 do_value)
    { return put(CARD(card_id), "gpio_output2", 1, (F64[]){ do_value }); }
EXPORT I16 _8102_get_gpio_output2(I16 card_id, I32 *do_status)
    { OUT(card_ok(card_id), do_status, RND(got(CARD(card_id), "gpio_output2", 0))); }
EXPORT I16 _8102_get_gpio_input2(I16 card_id, I32 *di_status) { OUT(card_ok(card_id), di_status, 0); }
EXPORT I16 _8102_set_gpio_output_n(I16 card_id, I32 do_value)
    { return put(CARD(card_id), "gpio_output_n", 1, (F64[]){ do_value }); }
EXPORT I16 _8102_get_gpio_output_n(I16 card_id, I32 *do_status)
    { OUT(card_ok(card_id), do_status, RND(got(CARD(card_id), "gpio_output_n", 0))); }
EXPORT I16 _8102_get_gpio_input_n(I16 card_id, I32 *di_status) { OUT(card_ok(card_id), di_status, 0); }
EXPORT I16 _8102_set_gpio_output2_n(I16 card_id, I32 do_value)
    { return put(CARD(card_id), "gpio_output2_n", 1, (F64[]){ do_value }); }
EXPORT I16 _8102_get_gpio_input2_n(I16 card_id, I32 *di_status) { OUT(card_ok(card_id), di_status, 0); }
EXPORT I16 _8102_set_servo(I16 AxisNo, I16 on_off) { return put(AxisNo, "servo", 1, (F64[]){ on_off }); }
EXPORT I16 _8102_set_pcs_logic(I16 AxisNo, I16 pcs_logic) { return put(AxisNo, "pcs_logic", 1, (F64[]){ pcs_logic }); }
EXPORT I16 _8102_set_pcs(I16 AxisNo, I16 enable) { return put(AxisNo, "pcs", 1, (F64[]){ enable }); }
EXPORT I16 _8102_set_ltc_logic(I16 AxisNo, I16 ltc_logic) { return put(AxisNo, "ltc_logic", 1, (F64[]){ ltc_logic }); }
EXPORT I16 _8102_set_clr_mode(I16 AxisNo, I16 clr_mode) { return put(AxisNo, "clr_mode", 1, (F64[]){ clr_mode }); }
EXPORT I16 _8102_set_sd(I16 AxisNo, I16 sd_logic, I16 sd_latch, I16 sd_mode)
    { return put(AxisNo, "sd", 3, (F64[]){ sd_logic, sd_latch, sd_mode }); }
EXPORT I16 _8102_enable_sd(I16 AxisNo, I16 Enable) { return put(AxisNo, "enable_sd", 1, (F64[]){ Enable }); }
EXPORT I16 _8102_set_inp(I16 AxisNo, I16 inp_enable, I16 inp_logic)
    { return put(AxisNo, "inp", 2, (F64[]){ inp_enable, inp_logic }); }
EXPORT I16 _8102_set_erc(I16 AxisNo, I16 erc_logic, I16 erc_pulse_width)
    { return put(AxisNo, "erc", 2, (F64[]){ erc_logic, erc_pulse_width }); }
EXPORT I16 _8102_set_alm(I16 AxisNo, I16 alm_logic, I16 alm_mode)
    { return put(AxisNo, "alm", 2, (F64[]){ alm_logic, alm_mode }); }
EXPORT I16 _8102_set_pls_iptmode(I16 AxisNo, I16 pls_iptmode, I16 pls_logic)
    { return put(AxisNo, "pls_iptmode", 2, (F64[]){ pls_iptmode, pls_logic }); }
EXPORT I16 _8102_set_pls_outmode(I16 AxisNo, I16 pls_outmode) { return put(AxisNo, "pls_outmode", 1, (F64[]){ pls_outmode }); }
EXPORT I16 _8102_set_move_ratio(I16 AxisNo, F64 move_ratio) { return put(AxisNo, "move_ratio", 1, (F64[]){ move_ratio }); }
EXPORT I16 _8102_set_latch_source(I16 AxisNo, I16 ltc_src) { return put(AxisNo, "latch_source", 1, (F64[]){ ltc_src }); }
EXPORT I16 _8102_clr_counter_select(I16 AxisNo, I16 CounterBit)
    { return put(AxisNo, "clr_counter_select", 1, (F64[]){ CounterBit }); }
EXPORT I16 _8102_get_latch_data(I16 AxisNo, I16 CounterNo, F64 *Pos) { OUT(axis_ok(AxisNo), Pos, 0); }
EXPORT I16 _8102_get_io_status(I16 AxisNo, I32 *io_sts) { OUT(axis_ok(AxisNo), io_sts, q_io(AxisNo)); }
EXPORT I16 _8102_motion_done(I16 AxisNo) { return q_done(AxisNo); }
EXPORT I16 _8102_int_control(I16 card_id, I16 intFlag) { return put(CARD(card_id), "int_control", 1, (F64[]){ intFlag }); }
EXPORT I16 _8102_wait_error_interrupt(I16 AxisNo, I32 TimeOut_ms)
    { I16 e = axis_ok(AxisNo); if (e != OK) return e; return wait_event(TimeOut_ms); }
EXPORT I16 _8102_wait_motion_interrupt(I16 AxisNo, I16 IntFactorBitNo, I32 TimeOut_ms)
    { I16 e = axis_ok(AxisNo); if (e != OK) return e; return wait_event(TimeOut_ms); }
EXPORT I16 _8102_set_motion_int_factor(I16 AxisNo, I32 int_factor)
    { return put(AxisNo, "motion_int_factor", 1, (F64[]){ int_factor }); }
EXPORT I16 _8102_wait_gpio_interrupt(I16 card_id, I16 IntFactorBitNo, I32 TimeOut_ms)
    { I16 e = card_ok(card_id); if (e != OK) return e; return wait_event(TimeOut_ms); }
EXPORT I16 _8102_set_gpio_int_factor(I16 card_id, I32 int_factor)
    { return put(CARD(card_id), "gpio_int_factor", 1, (F64[]){ int_factor }); }
EXPORT I16 _8102_get_position(I16 AxisNo, F64 *Pos) { OUT(axis_ok(AxisNo), Pos, q_pos(AxisNo)); }
EXPORT I16 _8102_set_position(I16 AxisNo, F64 Pos) { return set_pos(AxisNo, Pos); }
EXPORT I16 _8102_set_feedback_src(I16 AxisNo, I16 Src) { return put(AxisNo, "feedback_src", 1, (F64[]){ Src }); }
EXPORT I16 _8102_get_command(I16 AxisNo, I32 *Cmd) { OUT(axis_ok(AxisNo), Cmd, RND(q_cmd(AxisNo))); }
EXPORT I16 _8102_set_command(I16 AxisNo, I32 Cmd) { return set_cmd(AxisNo, Cmd); }
EXPORT I16 _8102_get_error_counter(I16 AxisNo, I16 *error_Renamed)
    { OUT(axis_ok(AxisNo), error_Renamed, RND(got(AxisNo, "error_counter", 0))); }
EXPORT I16 _8102_reset_error_counter(I16 AxisNo) { return put(AxisNo, "error_counter", 1, (F64[]){ 0 }); }
EXPORT I16 _8102_set_general_counter(I16 AxisNo, I16 CntSrc, F64 CntValue)
    { return put(AxisNo, "general_counter", 2, (F64[]){ CntSrc, CntValue }); }
EXPORT I16 _8102_get_general_counter(I16 AxisNo, F64 *Pos) { OUT(axis_ok(AxisNo), Pos, got(AxisNo, "general_counter", 1)); }
EXPORT I16 _8102_reset_target_pos(I16 AxisNo, F64 Pos) { return set_target(AxisNo, Pos); }
EXPORT I16 _8102_get_target_pos(I16 AxisNo, F64 *Pos) { OUT(axis_ok(AxisNo), Pos, q_target(AxisNo)); }
EXPORT I16 _8102_get_current_speed(I16 AxisNo, F64 *speed) { OUT(axis_ok(AxisNo), speed, q_speed(AxisNo)); }
EXPORT I16 _8102_tv_move(I16 AxisNo, F64 StrVel, F64 MaxVel, F64 Tacc) { return mv_vel(AxisNo, StrVel, MaxVel, Tacc); }
EXPORT I16 _8102_sv_move(I16 AxisNo, F64 StrVel, F64 MaxVel, F64 Tacc, F64 SVacc) { return mv_vel(AxisNo, StrVel, MaxVel, Tacc); }
EXPORT I16 _8102_dwell_move(I16 AxisNo, F64 miniSecond) { return mv_dwell(AxisNo, miniSecond); }
EXPORT I16 _8102_start_tr_move(I16 AxisNo, F64 Dist, F64 StrVel, F64 MaxVel, F64 Tacc, F64 Tdec)
    { return mv_rel(AxisNo, Dist, StrVel, MaxVel, Tacc, Tdec); }
EXPORT I16 _8102_start_ta_move(I16 AxisNo, F64 Pos, F64 StrVel, F64 MaxVel, F64 Tacc, F64 Tdec)
    { return mv_abs(AxisNo, Pos, StrVel, MaxVel, Tacc, Tdec); }
EXPORT I16 _8102_start_sr_move(I16 AxisNo, F64 Dist, F64 StrVel, F64 MaxVel, F64 Tacc, F64 Tdec, F64 SVacc, F64 SVdec)
    { return mv_rel(AxisNo, Dist, StrVel, MaxVel, Tacc, Tdec); }
EXPORT I16 _8102_start_sa_move(I16 AxisNo, F64 Pos, F64 StrVel, F64 MaxVel, F64 Tacc, F64 Tdec, F64 SVacc, F64 SVdec)
    { return mv_abs(AxisNo, Pos, StrVel, MaxVel, Tacc, Tdec); }
EXPORT I16 _8102_start_tr_move_xy(I16 CardNo, F64 DistX, F64 DistY, F64 StrVel, F64 MaxVel, F64 Tacc, F64 Tdec)
    { return mv_xy(CardNo, 0, 0, DistX, DistY, StrVel, MaxVel, Tacc, Tdec); }
EXPORT I16 _8102_start_ta_move_xy(I16 CardNo, F64 PosX, F64 PosY, F64 StrVel, F64 MaxVel, F64 Tacc, F64 Tdec)
    { return mv_xy(CardNo, 0, 1, PosX, PosY, StrVel, MaxVel, Tacc, Tdec); }
EXPORT I16 _8102_start_sr_move_xy(I16 CardNo, F64 DistX, F64 DistY, F64 StrVel, F64 MaxVel, F64 Tacc, F64 Tdec, F64 SVacc, F64 SVdec)
    { return mv_xy(CardNo, 0, 0, DistX, DistY, StrVel, MaxVel, Tacc, Tdec); }
EXPORT I16 _8102_start_sa_move_xy(I16 CardNo, F64 PosX, F64 PosY, F64 StrVel, F64 MaxVel, F64 Tacc, F64 Tdec, F64 SVacc, F64 SVdec)
    { return mv_xy(CardNo, 0, 1, PosX, PosY, StrVel, MaxVel, Tacc, Tdec); }
EXPORT I16 _8102_start_tr_arc_xy(I16 CardNo, F64 OffsetCx, F64 OffsetCy, F64 OffsetEx, F64 OffsetEy, I16 CW_CCW, F64 StrVel, F64 MaxVel, F64 Tacc, F64 Tdec)
    { return mv_xy_arc(CardNo, 0, 0, OffsetCx, OffsetCy, OffsetEx, OffsetEy, CW_CCW != 0, StrVel, MaxVel, Tacc, Tdec); }
EXPORT I16 _8102_start_ta_arc_xy(I16 CardNo, F64 Cx, F64 Cy, F64 Ex, F64 Ey, I16 CW_CCW, F64 StrVel, F64 MaxVel, F64 Tacc, F64 Tdec)
    { return mv_xy_arc(CardNo, 0, 1, Cx, Cy, Ex, Ey, CW_CCW != 0, StrVel, MaxVel, Tacc, Tdec); }
EXPORT I16 _8102_start_sr_arc_xy(I16 CardNo, F64 OffsetCx, F64 OffsetCy, F64 OffsetEx, F64 OffsetEy, I16 CW_CCW, F64 StrVel, F64 MaxVel, F64 Tacc, F64 Tdec, F64 SVacc, F64 SVdec)
    { return mv_xy_arc(CardNo, 0, 0, OffsetCx, OffsetCy, OffsetEx, OffsetEy, CW_CCW != 0, StrVel, MaxVel, Tacc, Tdec); }
EXPORT I16 _8102_start_sa_arc_xy(I16 CardNo, F64 Cx, F64 Cy, F64 Ex, F64 Ey, I16 CW_CCW, F64 StrVel, F64 MaxVel, F64 Tacc, F64 Tdec, F64 SVacc, F64 SVdec)
    { return mv_xy_arc(CardNo, 0, 1, Cx, Cy, Ex, Ey, CW_CCW != 0, StrVel, MaxVel, Tacc, Tdec); }
EXPORT I16 _8102_set_home_config(I16 AxisNo, I16 home_mode, I16 org_logic, I16 ez_logic, I16 ez_count, I16 erc_out)
    { return put(AxisNo, "home_config", 5, (F64[]){ home_mode, org_logic, ez_logic, ez_count, erc_out }); }
EXPORT I16 _8102_home_move(I16 AxisNo, F64 StrVel, F64 MaxVel, F64 Tacc) { return mv_home(AxisNo, StrVel, MaxVel, Tacc); }
EXPORT I16 _8102_home_search(I16 AxisNo, F64 StrVel, F64 MaxVel, F64 Tacc, F64 ORGOffset)
    { return mv_home(AxisNo, StrVel, MaxVel, Tacc); }
EXPORT I16 _8102_emg_stop(I16 AxisNo) { return mv_stop(AxisNo, 0); }
EXPORT I16 _8102_sd_stop(I16 AxisNo, F64 Tdec) { return mv_stop(AxisNo, Tdec); }
EXPORT I16 _8102_disable_pulser_input(I16 AxisNo, I32 Disable)
    { return put(AxisNo, "disable_pulser_input", 1, (F64[]){ Disable }); }
EXPORT I16 _8102_pulser_pmove(I16 AxisNo, F64 Dist, F64 SpeedLimit)
    { return put(AxisNo, "pulser_pmove", 2, (F64[]){ Dist, SpeedLimit }); }
EXPORT I16 _8102_pulser_vmove(I16 AxisNo, F64 SpeedLimit) { return put(AxisNo, "pulser_vmove", 1, (F64[]){ SpeedLimit }); }
EXPORT I16 _8102_set_pulser_ratio(I16 AxisNo, I16 DivF, I16 MultiF)
    { return put(AxisNo, "pulser_ratio", 2, (F64[]){ DivF, MultiF }); }
EXPORT I16 _8102_set_pulser_iptmode(I16 AxisNo, I16 InputMode, I16 Inverse)
    { return put(AxisNo, "pulser_iptmode", 2, (F64[]){ InputMode, Inverse }); }
EXPORT I16 _8102_set_tr_move_all(I16 TotalAxes, I16 *AxisArray, F64 *DistA, F64 *StrVelA, F64 *MaxVelA, F64 *TaccA, F64 *TdecA)
    { for (int i = 0; i < TotalAxes; i++) { I16 e = mv_prepare(AxisArray[i], 0, DistA[i], StrVelA[i], MaxVelA[i], TaccA[i], TdecA[i]); if (e != OK) return e; } return OK; }
EXPORT I16 _8102_set_sa_move_all(I16 TotalAxes, I16 *AxisArray, F64 *PosA, F64 *StrVelA, F64 *MaxVelA, F64 *TaccA, F64 *TdecA, F64 *SVaccA, F64 *SVdecA)
    { for (int i = 0; i < TotalAxes; i++) { I16 e = mv_prepare(AxisArray[i], 1, PosA[i], StrVelA[i], MaxVelA[i], TaccA[i], TdecA[i]); if (e != OK) return e; } return OK; }
EXPORT I16 _8102_set_ta_move_all(I16 TotalAxes, I16 *AxisArray, F64 *PosA, F64 *StrVelA, F64 *MaxVelA, F64 *TaccA, F64 *TdecA)
    { for (int i = 0; i < TotalAxes; i++) { I16 e = mv_prepare(AxisArray[i], 1, PosA[i], StrVelA[i], MaxVelA[i], TaccA[i], TdecA[i]); if (e != OK) return e; } return OK; }
EXPORT I16 _8102_set_sr_move_all(I16 TotalAxes, I16 *AxisArray, F64 *DistA, F64 *StrVelA, F64 *MaxVelA, F64 *TaccA, F64 *TdecA, F64 *SVaccA, F64 *SVdecA)
    { for (int i = 0; i < TotalAxes; i++) { I16 e = mv_prepare(AxisArray[i], 0, DistA[i], StrVelA[i], MaxVelA[i], TaccA[i], TdecA[i]); if (e != OK) return e; } return OK; }
EXPORT I16 _8102_start_move_all(I16 FirstAxisNo) { I16 e = axis_ok(FirstAxisNo); return e != OK ? e : mv_start_prepared(); }
EXPORT I16 _8102_stop_move_all(I16 FirstAxisNo) { I16 e = axis_ok(FirstAxisNo); return e != OK ? e : mv_stop_prepared(); }
EXPORT I16 _8102_set_trigger_logic(I16 AxisNo, I16 Logic) { return put(AxisNo, "trigger_logic", 1, (F64[]){ Logic }); }
EXPORT I16 _8102_set_error_comparator(I16 AxisNo, I16 CmpSrc, I16 CmpMethod, I32 Data)
    { return put(AxisNo, "error_comparator", 3, (F64[]){ CmpSrc, CmpMethod, Data }); }
EXPORT I16 _8102_set_general_comparator(I16 AxisNo, I16 CmpSrc, I16 CmpMethod, I16 CmpAction, I32 Data)
    { return put(AxisNo, "general_comparator", 4, (F64[]){ CmpSrc, CmpMethod, CmpAction, Data }); }
EXPORT I16 _8102_set_trigger_comparator(I16 AxisNo, I16 CmpSrc, I16 CmpMethod, I32 Data)
    { return put(AxisNo, "trigger_comparator", 3, (F64[]){ CmpSrc, CmpMethod, Data }); }
EXPORT I16 _8102_disable_soft_limit(I16 AxisNo) { return put(AxisNo, "soft_limit_on", 1, (F64[]){ 0 }); }
EXPORT I16 _8102_enable_soft_limit(I16 AxisNo, I16 Action) { return put(AxisNo, "soft_limit_on", 2, (F64[]){ 1, Action }); }
EXPORT I16 _8102_set_soft_limit(I16 AxisNo, I32 Plus_Limit, I32 Neg_Limit)
    { return put(AxisNo, "soft_limit", 2, (F64[]){ Plus_Limit, Neg_Limit }); }
EXPORT I16 _8102_set_continuous_move(I16 AxisNo, I16 conti_logic)
    { return put(AxisNo, "continuous_move", 1, (F64[]){ conti_logic }); }
EXPORT I16 _8102_check_continuous_buffer(I16 AxisNo) { return axis_ok(AxisNo); }
EXPORT I16 _8102_backlash_comp(I16 AxisNo, I16 CompPulse, I16 Mode)
    { return put(AxisNo, "backlash_comp", 2, (F64[]){ CompPulse, Mode }); }
EXPORT I16 _8102_suppress_vibration(I16 AxisNo, I32 ReverseTime, I32 ForwardTime)
    { return put(AxisNo, "suppress_vibration", 2, (F64[]){ ReverseTime, ForwardTime }); }
EXPORT I16 _8102_set_fa_speed(I16 AxisNo, F64 FA_Speed) { return put(AxisNo, "fa_speed", 1, (F64[]){ FA_Speed }); }
EXPORT I16 _8102_set_res_distance(I16 AxisNo, F64 Res_Distance)
    { return put(AxisNo, "res_distance", 1, (F64[]){ Res_Distance }); }
EXPORT I16 _8102_get_res_distance(I16 AxisNo, F64 *Res_Distance)
    { OUT(axis_ok(AxisNo), Res_Distance, got(AxisNo, "res_distance", 0)); }
EXPORT I16 _8102_get_tr_move_profile(I16 AxisNo, F64 Dist, F64 StrVel, F64 MaxVel, F64 Tacc, F64 Tdec, F64 *pStrVel, F64 *pMaxVel, F64 *pTacc, F64 *pTdec, F64 *pTconst)
    { I16 e = axis_ok(AxisNo); return e != OK ? e : mv_profile(Dist, StrVel, MaxVel, Tacc, Tdec, pStrVel, pMaxVel, pTacc, pTdec, pTconst); }
EXPORT I16 _8102_get_ta_move_profile(I16 AxisNo, F64 Pos, F64 StrVel, F64 MaxVel, F64 Tacc, F64 Tdec, F64 *pStrVel, F64 *pMaxVel, F64 *pTacc, F64 *pTdec, F64 *pTconst)
    { I16 e = axis_ok(AxisNo); return e != OK ? e : mv_profile(Pos - q_pos(AxisNo), StrVel, MaxVel, Tacc, Tdec, pStrVel, pMaxVel, pTacc, pTdec, pTconst); }
EXPORT I16 _8102_get_sr_move_profile(I16 AxisNo, F64 Dist, F64 StrVel, F64 MaxVel, F64 Tacc, F64 Tdec, F64 SVacc, F64 SVdec, F64 *pStrVel, F64 *pMaxVel, F64 *pTacc, F64 *pTdec, F64 *pSVacc, F64 *pSVdec, F64 *pTconst)
    { I16 e = axis_ok(AxisNo); return e != OK ? e : mv_profile_s(Dist, StrVel, MaxVel, Tacc, Tdec, SVacc, SVdec, pStrVel, pMaxVel, pTacc, pTdec, pSVacc, pSVdec, pTconst); }
EXPORT I16 _8102_get_sa_move_profile(I16 AxisNo, F64 Pos, F64 StrVel, F64 MaxVel, F64 Tacc, F64 Tdec, F64 SVacc, F64 SVdec, F64 *pStrVel, F64 *pMaxVel, F64 *pTacc, F64 *pTdec, F64 *pSVacc, F64 *pSVdec, F64 *pTconst)
    { I16 e = axis_ok(AxisNo); return e != OK ? e : mv_profile_s(Pos - q_pos(AxisNo), StrVel, MaxVel, Tacc, Tdec, SVacc, SVdec, pStrVel, pMaxVel, pTacc, pTdec, pSVacc, pSVdec, pTconst); }
EXPORT I16 _8102_position_override(I16 AxisNo, F64 NewPos) { return mv_new_target(AxisNo, NewPos); }
EXPORT I16 _8102_speed_override(I16 AxisNo, F64 NewVelPercent, F64 Time)
    { return mv_new_speed(AxisNo, q_last(AxisNo, 1) * NewVelPercent / 100, Time); }
EXPORT I16 _8102_set_max_override_speed(I16 AxisNo, F64 OvrdSpeed, I16 Enable)
    { return put(AxisNo, "max_override_speed", 2, (F64[]){ OvrdSpeed, Enable }); }
EXPORT I16 _8102_ring_counter_set(I16 AxisNo, I16 CmpSrc, I16 CmpMethod, I32 Data)
    { return put(AxisNo, "ring_counter_set", 3, (F64[]){ CmpSrc, CmpMethod, Data }); }
