/* Stand-in for the PCI-8158 card (a device, not the vendor's driver): the entry points that
 * PCI_8158.vb names, each handed to the engine in cards.c. One card, number 0, with 8 axes;
 * initial reports it as bit 0 set or as a count of 1, which are both 1. */
#include "cards.h"
#include <string.h>

const int CARD_AXES = 8, DONE_FLAG = 0, SLAVE_AXIS = 8;
/* Motion I/O bits as its screens label them: RDY, ALM, +EL, -EL, ORG, DIR, EMG, PCS, ERC, EZ, CLR, LTC, SD, INP, SVON */
const I32 IO_PEL = 0x4, IO_MEL = 0x8, IO_SVON = 0x4000;

static I32 ecam[2][128];   /* DB8152 ECAM table: master, slave */

EXPORT I16 _8158_close(void) { return card_close(); }
EXPORT I16 _8158_get_version(I16 CardNo, I32 *Firmware_ver, I32 *Driver_ver, I32 *DLL_ver)
    { I16 e = card_ok(CardNo); if (e == OK) { *Firmware_ver = 1; *Driver_ver = 1; *DLL_ver = 1; } return e; }
EXPORT I16 _8158_initial(I32 *CardID_InBit, I16 Manual_ID)
    { I16 e = card_open(Manual_ID); if (e == OK) *CardID_InBit = 1; return e; }
EXPORT I16 _8158_disable_soft_limit(I16 AxisNo) { return put(AxisNo, "soft_limit_on", 1, (F64[]){ 0 }); }
EXPORT I16 _8158_enable_sd(I16 AxisNo, I16 Enable) { return put(AxisNo, "enable_sd", 1, (F64[]){ Enable }); }
EXPORT I16 _8158_enable_soft_limit(I16 AxisNo, I16 Action) { return put(AxisNo, "soft_limit_on", 2, (F64[]){ 1, Action }); }
EXPORT I16 _8158_set_alm(I16 AxisNo, I16 alm_logic, I16 alm_mode)
    { return put(AxisNo, "alm", 2, (F64[]){ alm_logic, alm_mode }); }
EXPORT I16 _8158_set_erc(I16 AxisNo, I16 erc_logic, I16 erc_pulse_width, I16 erc_mode)
    { return put(AxisNo, "erc", 3, (F64[]){ erc_logic, erc_pulse_width, erc_mode }); }
EXPORT I16 _8158_set_fa_speed(I16 AxisNo, F64 FA_Speed) { return put(AxisNo, "fa_speed", 1, (F64[]){ FA_Speed }); }
EXPORT I16 _8158_set_feedback_src(I16 AxisNo, I16 Src) { return put(AxisNo, "feedback_src", 1, (F64[]){ Src }); }
EXPORT I16 _8158_set_home_config(I16 AxisNo, I16 home_mode, I16 org_logic, I16 ez_logic, I16 ez_count, I16 erc_out)
    { return put(AxisNo, "home_config", 5, (F64[]){ home_mode, org_logic, ez_logic, ez_count, erc_out }); }
EXPORT I16 _8158_set_inp(I16 AxisNo, I16 inp_enable, I16 inp_logic)
    { return put(AxisNo, "inp", 2, (F64[]){ inp_enable, inp_logic }); }
EXPORT I16 _8158_set_latch_source(I16 AxisNo, I16 ltc_src) { return put(AxisNo, "latch_source", 1, (F64[]){ ltc_src }); }
EXPORT I16 _8158_set_limit_logic(I16 AxisNo, I16 Logic) { return put(AxisNo, "limit_logic", 1, (F64[]){ Logic }); }
EXPORT I16 _8158_set_limit_mode(I16 AxisNo, I16 limit_mode) { return put(AxisNo, "limit_mode", 1, (F64[]){ limit_mode }); }
EXPORT I16 _8158_set_ltc_logic(I16 AxisNo, I16 ltc_logic) { return put(AxisNo, "ltc_logic", 1, (F64[]){ ltc_logic }); }
EXPORT I16 _8158_set_move_ratio(I16 AxisNo, F64 move_ratio) { return put(AxisNo, "move_ratio", 1, (F64[]){ move_ratio }); }
EXPORT I16 _8158_set_pcs_logic(I16 AxisNo, I16 pcs_logic) { return put(AxisNo, "pcs_logic", 1, (F64[]){ pcs_logic }); }
EXPORT I16 _8158_set_pls_iptmode(I16 AxisNo, I16 pls_iptmode, I16 pls_logic)
    { return put(AxisNo, "pls_iptmode", 2, (F64[]){ pls_iptmode, pls_logic }); }
EXPORT I16 _8158_set_pls_outmode(I16 AxisNo, I16 pls_outmode) { return put(AxisNo, "pls_outmode", 1, (F64[]){ pls_outmode }); }
EXPORT I16 _8158_set_pulser_iptmode(I16 AxisNo, I16 InputMode, I16 Inverse)
    { return put(AxisNo, "pulser_iptmode", 2, (F64[]){ InputMode, Inverse }); }
EXPORT I16 _8158_set_sd(I16 AxisNo, I16 sd_logic, I16 sd_latch, I16 sd_mode)
    { return put(AxisNo, "sd", 3, (F64[]){ sd_logic, sd_latch, sd_mode }); }
EXPORT I16 _8158_set_servo(I16 AxisNo, I16 on_off) { return put(AxisNo, "servo", 1, (F64[]){ on_off }); }
EXPORT I16 _8158_set_soft_limit(I16 AxisNo, I32 Plus_Limit, I32 Neg_Limit)
    { return put(AxisNo, "soft_limit", 2, (F64[]){ Plus_Limit, Neg_Limit }); }
EXPORT I16 _8158_emg_stop(I16 AxisNo) { return mv_stop(AxisNo, 0); }
EXPORT I16 _8158_home_move(I16 AxisNo, F64 StrVel, F64 MaxVel, F64 Tacc) { return mv_home(AxisNo, StrVel, MaxVel, Tacc); }
EXPORT I16 _8158_home_search(I16 AxisNo, F64 StrVel, F64 MaxVel, F64 Tacc, F64 ORGOffset)
    { return mv_home(AxisNo, StrVel, MaxVel, Tacc); }
EXPORT I16 _8158_pulser_vmove(I16 AxisNo, F64 SpeedLimit) { return put(AxisNo, "pulser_vmove", 1, (F64[]){ SpeedLimit }); }
EXPORT I16 _8158_sd_stop(I16 AxisNo, F64 Tdec) { return mv_stop(AxisNo, Tdec); }
EXPORT I16 _8158_start_sa_arc_xy(I16 CardNo, F64 Cx, F64 Cy, F64 Ex, F64 Ey, I16 CW_CCW, F64 StrVel, F64 MaxVel, F64 Tacc, F64 Tdec, F64 SVacc, F64 SVdec)
    { return mv_xy_arc(CardNo, 0, 1, Cx, Cy, Ex, Ey, CW_CCW != 0, StrVel, MaxVel, Tacc, Tdec); }
EXPORT I16 _8158_start_sa_move(I16 AxisNo, F64 Pos, F64 StrVel, F64 MaxVel, F64 Tacc, F64 Tdec, F64 SVacc, F64 SVdec)
    { return mv_abs(AxisNo, Pos, StrVel, MaxVel, Tacc, Tdec); }
EXPORT I16 _8158_start_sa_move_xy(I16 CardNo, F64 PosX, F64 PosY, F64 StrVel, F64 MaxVel, F64 Tacc, F64 Tdec, F64 SVacc, F64 SVdec)
    { return mv_xy(CardNo, 0, 1, PosX, PosY, StrVel, MaxVel, Tacc, Tdec); }
EXPORT I16 _8158_start_sr_arc_xy(I16 CardNo, F64 OffsetCx, F64 OffsetCy, F64 OffsetEx, F64 OffsetEy, I16 CW_CCW, F64 StrVel, F64 MaxVel, F64 Tacc, F64 Tdec, F64 SVacc, F64 SVdec)
    { return mv_xy_arc(CardNo, 0, 0, OffsetCx, OffsetCy, OffsetEx, OffsetEy, CW_CCW != 0, StrVel, MaxVel, Tacc, Tdec); }
EXPORT I16 _8158_start_sr_move(I16 AxisNo, F64 Dist, F64 StrVel, F64 MaxVel, F64 Tacc, F64 Tdec, F64 SVacc, F64 SVdec)
    { return mv_rel(AxisNo, Dist, StrVel, MaxVel, Tacc, Tdec); }
EXPORT I16 _8158_start_sr_move_xy(I16 CardNo, F64 DistX, F64 DistY, F64 StrVel, F64 MaxVel, F64 Tacc, F64 Tdec, F64 SVacc, F64 SVdec)
    { return mv_xy(CardNo, 0, 0, DistX, DistY, StrVel, MaxVel, Tacc, Tdec); }
EXPORT I16 _8158_start_ta_arc_xy(I16 CardNo, F64 Cx, F64 Cy, F64 Ex, F64 Ey, I16 CW_CCW, F64 StrVel, F64 MaxVel, F64 Tacc, F64 Tdec)
    { return mv_xy_arc(CardNo, 0, 1, Cx, Cy, Ex, Ey, CW_CCW != 0, StrVel, MaxVel, Tacc, Tdec); }
EXPORT I16 _8158_start_ta_move(I16 AxisNo, F64 Pos, F64 StrVel, F64 MaxVel, F64 Tacc, F64 Tdec)
    { return mv_abs(AxisNo, Pos, StrVel, MaxVel, Tacc, Tdec); }
EXPORT I16 _8158_start_ta_move_xy(I16 CardNo, F64 PosX, F64 PosY, F64 StrVel, F64 MaxVel, F64 Tacc, F64 Tdec)
    { return mv_xy(CardNo, 0, 1, PosX, PosY, StrVel, MaxVel, Tacc, Tdec); }
EXPORT I16 _8158_start_tr_arc_xy(I16 CardNo, F64 OffsetCx, F64 OffsetCy, F64 OffsetEx, F64 OffsetEy, I16 CW_CCW, F64 StrVel, F64 MaxVel, F64 Tacc, F64 Tdec)
    { return mv_xy_arc(CardNo, 0, 0, OffsetCx, OffsetCy, OffsetEx, OffsetEy, CW_CCW != 0, StrVel, MaxVel, Tacc, Tdec); }
EXPORT I16 _8158_start_tr_move(I16 AxisNo, F64 Dist, F64 StrVel, F64 MaxVel, F64 Tacc, F64 Tdec)
    { return mv_rel(AxisNo, Dist, StrVel, MaxVel, Tacc, Tdec); }
EXPORT I16 _8158_start_tr_move_xy(I16 CardNo, F64 DistX, F64 DistY, F64 StrVel, F64 MaxVel, F64 Tacc, F64 Tdec)
    { return mv_xy(CardNo, 0, 0, DistX, DistY, StrVel, MaxVel, Tacc, Tdec); }
EXPORT I16 _8158_sv_move(I16 AxisNo, F64 StrVel, F64 MaxVel, F64 Tacc, F64 SVacc) { return mv_vel(AxisNo, StrVel, MaxVel, Tacc); }
EXPORT I16 _8158_tv_move(I16 AxisNo, F64 StrVel, F64 MaxVel, F64 Tacc) { return mv_vel(AxisNo, StrVel, MaxVel, Tacc); }
EXPORT I16 _8158_get_sa_move_profile(I16 AxisNo, F64 Pos, F64 StrVel, F64 MaxVel, F64 Tacc, F64 Tdec, F64 SVacc, F64 SVdec, F64 *pStrVel, F64 *pMaxVel, F64 *pTacc, F64 *pTdec, F64 *pSVacc, F64 *pSVdec, F64 *pTconst)
    { I16 e = axis_ok(AxisNo); return e != OK ? e : mv_profile_s(Pos - q_pos(AxisNo), StrVel, MaxVel, Tacc, Tdec, SVacc, SVdec, pStrVel, pMaxVel, pTacc, pTdec, pSVacc, pSVdec, pTconst); }
EXPORT I16 _8158_get_sr_move_profile(I16 AxisNo, F64 Dist, F64 StrVel, F64 MaxVel, F64 Tacc, F64 Tdec, F64 SVacc, F64 SVdec, F64 *pStrVel, F64 *pMaxVel, F64 *pTacc, F64 *pTdec, F64 *pSVacc, F64 *pSVdec, F64 *pTconst)
    { I16 e = axis_ok(AxisNo); return e != OK ? e : mv_profile_s(Dist, StrVel, MaxVel, Tacc, Tdec, SVacc, SVdec, pStrVel, pMaxVel, pTacc, pTdec, pSVacc, pSVdec, pTconst); }
EXPORT I16 _8158_get_ta_move_profile(I16 AxisNo, F64 Pos, F64 StrVel, F64 MaxVel, F64 Tacc, F64 Tdec, F64 *pStrVel, F64 *pMaxVel, F64 *pTacc, F64 *pTdec, F64 *pTconst)
    { I16 e = axis_ok(AxisNo); return e != OK ? e : mv_profile(Pos - q_pos(AxisNo), StrVel, MaxVel, Tacc, Tdec, pStrVel, pMaxVel, pTacc, pTdec, pTconst); }
EXPORT I16 _8158_get_tr_move_profile(I16 AxisNo, F64 Dist, F64 StrVel, F64 MaxVel, F64 Tacc, F64 Tdec, F64 *pStrVel, F64 *pMaxVel, F64 *pTacc, F64 *pTdec, F64 *pTconst)
    { I16 e = axis_ok(AxisNo); return e != OK ? e : mv_profile(Dist, StrVel, MaxVel, Tacc, Tdec, pStrVel, pMaxVel, pTacc, pTdec, pTconst); }
EXPORT I16 _8158_get_command(I16 AxisNo, F64 *Cmd) { OUT(axis_ok(AxisNo), Cmd, q_cmd(AxisNo)); }
EXPORT I16 _8158_get_current_speed(I16 AxisNo, F64 *Speed) { OUT(axis_ok(AxisNo), Speed, q_speed(AxisNo)); }
EXPORT I16 _8158_get_io_status(I16 AxisNo, I32 *io_sts) { OUT(axis_ok(AxisNo), io_sts, q_io(AxisNo)); }
EXPORT I16 _8158_get_position(I16 AxisNo, F64 *Pos) { OUT(axis_ok(AxisNo), Pos, q_pos(AxisNo)); }
EXPORT I16 _8158_get_target_pos(I16 AxisNo, F64 *Pos) { OUT(axis_ok(AxisNo), Pos, q_target(AxisNo)); }
EXPORT I16 _8158_motion_done(I16 AxisNo) { return q_done(AxisNo); }
EXPORT I16 _8158_reset_error_counter(I16 AxisNo) { return put(AxisNo, "error_counter", 1, (F64[]){ 0 }); }
EXPORT I16 _8158_reset_target_pos(I16 AxisNo, F64 Pos) { return set_target(AxisNo, Pos); }
EXPORT I16 _8158_set_command(I16 AxisNo, F64 Cmd) { return set_cmd(AxisNo, Cmd); }
EXPORT I16 _8158_set_position(I16 AxisNo, F64 Pos) { return set_pos(AxisNo, Pos); }
EXPORT I16 _8158_int_control(I16 CardNo, I16 intFlag) { return put(CARD(CardNo), "int_control", 1, (F64[]){ intFlag }); }
EXPORT I16 _8158_set_motion_int_factor(I16 AxisNo, I32 int_factor)
    { return put(AxisNo, "motion_int_factor", 1, (F64[]){ int_factor }); }
EXPORT I16 _8158_get_gpio_input(I16 CardNo, I32 *DiStatus) { OUT(card_ok(CardNo), DiStatus, 0); }
EXPORT I16 _8158_set_gpio_input_function(I16 CardNo, I16 Channel, I32 SelectNo, I16 Logic)
    { return put(CARD(CardNo), "gpio_input_function", 3, (F64[]){ Channel, SelectNo, Logic }); }
EXPORT I16 _8158_db52_build_ecam_table(I16 CardNo, I32 *MasterTable, I32 *SlaveTable, I16 TableCount)
    { I16 e = card_ok(CardNo); if (e == OK) { memcpy(ecam[0], MasterTable, sizeof ecam[0]); memcpy(ecam[1], SlaveTable, sizeof ecam[1]); e = put(CARD(CardNo), "db52_ecam_count", 1, (F64[]){ TableCount }); } return e; }
EXPORT I16 _8158_db52_close(I16 CardNo)
    { I16 e = put(CARD(CardNo), "db52", 1, (F64[]){ 0 }); return e != OK ? e : mv_stop(SLAVE_AXIS, 0); }
EXPORT I16 _8158_db52_emg_stop(I16 CardNo) { I16 e = card_ok(CardNo); return e != OK ? e : mv_stop(SLAVE_AXIS, 0); }
EXPORT I16 _8158_db52_get_command(I16 CardNo, I32 *Cmd) { OUT(card_ok(CardNo), Cmd, RND(q_cmd(SLAVE_AXIS))); }
EXPORT I16 _8158_db52_get_io_status(I16 CardNo, I32 *io_sts) { OUT(card_ok(CardNo), io_sts, q_io(SLAVE_AXIS)); }
EXPORT I16 _8158_db52_get_master_position(I16 CardNo, I32 *Pos)
    { OUT(card_ok(CardNo), Pos, RND(got(CARD(CardNo), "db52_master_position", 0))); }
EXPORT I16 _8158_db52_get_slave_position(I16 CardNo, I32 *Pos) { OUT(card_ok(CardNo), Pos, RND(q_pos(SLAVE_AXIS))); }
EXPORT I16 _8158_db52_initial(I16 CardNo) { return put(CARD(CardNo), "db52", 1, (F64[]){ 1 }); }
EXPORT I16 _8158_db52_int_control(I16 CardNo, I16 intFlag)
    { return put(CARD(CardNo), "db52_int_control", 1, (F64[]){ intFlag }); }
EXPORT I16 _8158_db52_set_ALM_logic(I16 CardNo, I16 Logic) { return put(CARD(CardNo), "db52_alm_logic", 1, (F64[]){ Logic }); }
EXPORT I16 _8158_db52_set_command(I16 CardNo, I32 Cmd) { I16 e = card_ok(CardNo); return e != OK ? e : set_cmd(SLAVE_AXIS, Cmd); }
EXPORT I16 _8158_db52_set_ecam_int_factor(I16 CardNo, I16 int_factor)
    { return put(CARD(CardNo), "db52_ecam_int_factor", 1, (F64[]){ int_factor }); }
EXPORT I16 _8158_db52_set_ELL_logic(I16 CardNo, I16 Logic) { return put(CARD(CardNo), "db52_ell_logic", 1, (F64[]){ Logic }); }
EXPORT I16 _8158_db52_set_EMG_logic(I16 CardNo, I16 Logic) { return put(CARD(CardNo), "db52_emg_logic", 1, (F64[]){ Logic }); }
EXPORT I16 _8158_db52_set_erc(I16 CardNo, I16 On_Off) { return put(CARD(CardNo), "db52_erc", 1, (F64[]){ On_Off }); }
EXPORT I16 _8158_db52_set_ERC_logic(I16 CardNo, I16 Logic) { return put(CARD(CardNo), "db52_erc_logic", 1, (F64[]){ Logic }); }
EXPORT I16 _8158_db52_set_EZ_logic(I16 CardNo, I16 Logic) { return put(CARD(CardNo), "db52_ez_logic", 1, (F64[]){ Logic }); }
EXPORT I16 _8158_db52_set_INP_logic(I16 CardNo, I16 Logic) { return put(CARD(CardNo), "db52_inp_logic", 1, (F64[]){ Logic }); }
EXPORT I16 _8158_db52_set_master_pls_iptmode(I16 CardNo, I16 pls_iptmode)
    { return put(CARD(CardNo), "db52_master_pls_iptmode", 1, (F64[]){ pls_iptmode }); }
EXPORT I16 _8158_db52_set_master_position(I16 CardNo, I32 Pos)
    { return put(CARD(CardNo), "db52_master_position", 1, (F64[]){ Pos }); }
EXPORT I16 _8158_db52_set_ORG_logic(I16 CardNo, I16 Logic) { return put(CARD(CardNo), "db52_org_logic", 1, (F64[]){ Logic }); }
EXPORT I16 _8158_db52_set_slave_pls_iptmode(I16 CardNo, I16 pls_iptmode)
    { return put(CARD(CardNo), "db52_slave_pls_iptmode", 1, (F64[]){ pls_iptmode }); }
EXPORT I16 _8158_db52_set_slave_pls_outmode(I16 CardNo, I16 pls_outmode)
    { return put(CARD(CardNo), "db52_slave_pls_outmode", 1, (F64[]){ pls_outmode }); }
EXPORT I16 _8158_db52_set_slave_position(I16 CardNo, I32 Pos)
    { I16 e = card_ok(CardNo); return e != OK ? e : set_pos(SLAVE_AXIS, Pos); }
EXPORT I16 _8158_db52_set_start_position(I16 CardNo, I32 Pos)
    { return put(CARD(CardNo), "db52_start_position", 1, (F64[]){ Pos }); }
EXPORT I16 _8158_db52_slave_home_move(I16 CardNo, I32 MaxVel)
    { I16 e = card_ok(CardNo); return e != OK ? e : mv_home(SLAVE_AXIS, MaxVel, MaxVel, 0); }
EXPORT I16 _8158_db52_slave_r_move(I16 CardNo, I32 Dist, I32 MaxVel)
    { I16 e = card_ok(CardNo); return e != OK ? e : mv_rel(SLAVE_AXIS, MaxVel < 0 ? -Dist : Dist, MaxVel, MaxVel, 0, 0); }
EXPORT I16 _8158_db52_slave_stop(I16 CardNo) { I16 e = card_ok(CardNo); return e != OK ? e : mv_slow_stop(SLAVE_AXIS); }
EXPORT I16 _8158_db52_slave_v_move(I16 CardNo, I32 MaxVel)
    { I16 e = card_ok(CardNo); return e != OK ? e : mv_vel(SLAVE_AXIS, MaxVel, MaxVel, 0); }
EXPORT I16 _8158_db52_start_ecam(I16 CardNo, I16 Mode) { return put(CARD(CardNo), "db52_ecam", 2, (F64[]){ 1, Mode }); }
EXPORT I16 _8158_db52_stop_ecam(I16 CardNo, I16 Mode) { return put(CARD(CardNo), "db52_ecam", 2, (F64[]){ 0, Mode }); }
EXPORT I16 _8158_db52_wait_ecam_interrupt(I16 AxisNo, I16 IntFactorBitNo, I32 TimeOut_ms)
    { I16 e = axis_ok(AxisNo); if (e != OK) return e; return wait_event(TimeOut_ms); }
EXPORT I16 _8158_db52_wait_error_interrupt(I16 AxisNo, I32 TimeOut_ms)
    { I16 e = axis_ok(AxisNo); if (e != OK) return e; return wait_event(TimeOut_ms); }
EXPORT I16 _8158_wait_error_interrupt(I16 AxisNo, I32 TimeOut_ms)
    { I16 e = axis_ok(AxisNo); if (e != OK) return e; return wait_event(TimeOut_ms); }
EXPORT I16 _8158_wait_motion_interrupt(I16 AxisNo, I16 IntFactorBitNo, I32 TimeOut_ms)
    { I16 e = axis_ok(AxisNo); if (e != OK) return e; return wait_event(TimeOut_ms); }
EXPORT I16 _8158_set_gpio_output(I16 CardNo, I32 DoValue) { return put(CARD(CardNo), "gpio_output", 1, (F64[]){ DoValue }); }
