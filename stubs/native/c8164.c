/* Stand-in for the PCI-8164 card (a device, not the vendor's driver): the entry points that
 * PCI_8164.vb names, each handed to the engine in cards.c. One card, number 0, with 4 axes;
 * initial reports it as bit 0 set or as a count of 1, which are both 1. */
#include "cards.h"

const int CARD_AXES = 4, DONE_FLAG = 0, SLAVE_AXIS = -1;
/* Motion I/O bits as its Config screen labels them: 0 RDY, 1 ALM, 2 +EL, 3 -EL, 4 ORG, 8 ERC, 9 EZ, 11 SD, 12 INP, 13 SVON */
const I32 IO_PEL = 0x4, IO_MEL = 0x8, IO_SVON = 0x2000;

EXPORT I16 _8164_close(void) { return card_close(); }
EXPORT I16 _8164_get_base_addr(I16 CardNo, I32 *BaseAddr) { I16 e = card_ok(CardNo); if (e == OK) { *BaseAddr = 0; } return e; }
EXPORT I16 _8164_get_irq_channel(I16 CardNo, I32 *IrqNo) { I16 e = card_ok(CardNo); if (e == OK) { *IrqNo = 0; } return e; }
EXPORT I16 _8164_initial(I16 *CardCount) { I16 e = card_open(0); if (e == OK) *CardCount = 1; return e; }
EXPORT I16 _8164_version_info(I16 CardNo, I32 *HardwareInfo, I32 *SoftwareInfo, I32 *DriverInfo)
    { I16 e = card_ok(CardNo); if (e == OK) { *HardwareInfo = 1; *SoftwareInfo = 1; *DriverInfo = 1; } return e; }
EXPORT I16 _8164_fix_speed_range(I16 AxisNo, F64 MaxVel) { return put(AxisNo, "speed_range", 2, (F64[]){ 1, MaxVel }); }
EXPORT I16 _8164_set_alm(I16 AxisNo, I16 alm_logic, I16 alm_mode)
    { return put(AxisNo, "alm", 2, (F64[]){ alm_logic, alm_mode }); }
EXPORT I16 _8164_set_el(I16 AxisNo, I16 el_mode) { return put(AxisNo, "el", 1, (F64[]){ el_mode }); }
EXPORT I16 _8164_set_erc(I16 AxisNo, I16 erc_logic, I16 erc_on_time)
    { return put(AxisNo, "erc", 2, (F64[]){ erc_logic, erc_on_time }); }
EXPORT I16 _8164_set_error_counter_check(I16 AxisNo, I16 Tolerance, I16 On_Off)
    { return put(AxisNo, "error_counter_check", 2, (F64[]){ Tolerance, On_Off }); }
EXPORT I16 _8164_set_feedback_src(I16 AxisNo, I16 Src) { return put(AxisNo, "feedback_src", 1, (F64[]){ Src }); }
EXPORT I16 _8164_set_home_config(I16 AxisNo, I16 home_mode, I16 org_logic, I16 ez_logic, I16 ez_count, I16 erc_out)
    { return put(AxisNo, "home_config", 5, (F64[]){ home_mode, org_logic, ez_logic, ez_count, erc_out }); }
EXPORT I16 _8164_set_inp(I16 AxisNo, I16 inp_enable, I16 inp_logic)
    { return put(AxisNo, "inp", 2, (F64[]){ inp_enable, inp_logic }); }
EXPORT I16 _8164_set_ltc_logic(I16 AxisNo, I16 ltc_logic) { return put(AxisNo, "ltc_logic", 1, (F64[]){ ltc_logic }); }
EXPORT I16 _8164_set_move_ratio(I16 AxisNo, F64 move_ratio) { return put(AxisNo, "move_ratio", 1, (F64[]){ move_ratio }); }
EXPORT I16 _8164_set_pls_iptmode(I16 AxisNo, I16 pls_iptmode, I16 pls_logic)
    { return put(AxisNo, "pls_iptmode", 2, (F64[]){ pls_iptmode, pls_logic }); }
EXPORT I16 _8164_set_pls_outmode(I16 AxisNo, I16 pls_outmode) { return put(AxisNo, "pls_outmode", 1, (F64[]){ pls_outmode }); }
EXPORT I16 _8164_set_sd(I16 AxisNo, I16 Enable, I16 sd_logic, I16 sd_latch, I16 sd_mode)
    { return put(AxisNo, "sd", 4, (F64[]){ Enable, sd_logic, sd_latch, sd_mode }); }
EXPORT I16 _8164_set_servo(I16 AxisNo, I16 on_off) { return put(AxisNo, "servo", 1, (F64[]){ on_off }); }
EXPORT I16 _8164_unfix_speed_range(I16 AxisNo) { return put(AxisNo, "speed_range", 1, (F64[]){ 0 }); }
EXPORT I16 _8164_emg_stop(I16 AxisNo) { return mv_stop(AxisNo, 0); }
EXPORT I16 _8164_home_move(I16 AxisNo, F64 StrVel, F64 MaxVel, F64 Tacc) { return mv_home(AxisNo, StrVel, MaxVel, Tacc); }
EXPORT I16 _8164_home_search(I16 AxisNo, F64 StrVel, F64 MaxVel, F64 Tacc, F64 ORGOffset)
    { return mv_home(AxisNo, StrVel, MaxVel, Tacc); }
EXPORT I16 _8164_p_change(I16 AxisNo, F64 NewPos) { return mv_new_target(AxisNo, NewPos); }
EXPORT I16 _8164_pulser_vmove(I16 AxisNo, F64 SpeedLimit) { return put(AxisNo, "pulser_vmove", 1, (F64[]){ SpeedLimit }); }
EXPORT I16 _8164_sd_stop(I16 AxisNo, F64 Tdec) { return mv_stop(AxisNo, Tdec); }
EXPORT I16 _8164_start_sa_arc_xy(I16 CardNo, F64 Cx, F64 Cy, F64 Ex, F64 Ey, I16 CW_CCW, F64 StrVel, F64 MaxVel, F64 Tacc, F64 Tdec, F64 SVacc, F64 SVdec)
    { return mv_xy_arc(CardNo, 0, 1, Cx, Cy, Ex, Ey, CW_CCW != 0, StrVel, MaxVel, Tacc, Tdec); }
EXPORT I16 _8164_start_sa_move(I16 AxisNo, F64 Pos, F64 StrVel, F64 MaxVel, F64 Tacc, F64 Tdec, F64 SVacc, F64 SVdec)
    { return mv_abs(AxisNo, Pos, StrVel, MaxVel, Tacc, Tdec); }
EXPORT I16 _8164_start_sa_move_xy(I16 CardNo, F64 PosX, F64 PosY, F64 StrVel, F64 MaxVel, F64 Tacc, F64 Tdec, F64 SVacc, F64 SVdec)
    { return mv_xy(CardNo, 0, 1, PosX, PosY, StrVel, MaxVel, Tacc, Tdec); }
EXPORT I16 _8164_start_sr_arc_xy(I16 CardNo, F64 OffsetCx, F64 OffsetCy, F64 OffsetEx, F64 OffsetEy, I16 CW_CCW, F64 StrVel, F64 MaxVel, F64 Tacc, F64 Tdec, F64 SVacc, F64 SVdec)
    { return mv_xy_arc(CardNo, 0, 0, OffsetCx, OffsetCy, OffsetEx, OffsetEy, CW_CCW != 0, StrVel, MaxVel, Tacc, Tdec); }
EXPORT I16 _8164_start_sr_move(I16 AxisNo, F64 Dist, F64 StrVel, F64 MaxVel, F64 Tacc, F64 Tdec, F64 SVacc, F64 SVdec)
    { return mv_rel(AxisNo, Dist, StrVel, MaxVel, Tacc, Tdec); }
EXPORT I16 _8164_start_sr_move_xy(I16 CardNo, F64 DistX, F64 DistY, F64 StrVel, F64 MaxVel, F64 Tacc, F64 Tdec, F64 SVacc, F64 SVdec)
    { return mv_xy(CardNo, 0, 0, DistX, DistY, StrVel, MaxVel, Tacc, Tdec); }
EXPORT I16 _8164_start_ta_arc_xy(I16 CardNo, F64 Cx, F64 Cy, F64 Ex, F64 Ey, I16 CW_CCW, F64 StrVel, F64 MaxVel, F64 Tacc, F64 Tdec)
    { return mv_xy_arc(CardNo, 0, 1, Cx, Cy, Ex, Ey, CW_CCW != 0, StrVel, MaxVel, Tacc, Tdec); }
EXPORT I16 _8164_start_ta_move(I16 AxisNo, F64 Pos, F64 StrVel, F64 MaxVel, F64 Tacc, F64 Tdec)
    { return mv_abs(AxisNo, Pos, StrVel, MaxVel, Tacc, Tdec); }
EXPORT I16 _8164_start_ta_move_xy(I16 CardNo, F64 PosX, F64 PosY, F64 StrVel, F64 MaxVel, F64 Tacc, F64 Tdec)
    { return mv_xy(CardNo, 0, 1, PosX, PosY, StrVel, MaxVel, Tacc, Tdec); }
EXPORT I16 _8164_start_tr_arc_xy(I16 CardNo, F64 OffsetCx, F64 OffsetCy, F64 OffsetEx, F64 OffsetEy, I16 CW_CCW, F64 StrVel, F64 MaxVel, F64 Tacc, F64 Tdec)
    { return mv_xy_arc(CardNo, 0, 0, OffsetCx, OffsetCy, OffsetEx, OffsetEy, CW_CCW != 0, StrVel, MaxVel, Tacc, Tdec); }
EXPORT I16 _8164_start_tr_move(I16 AxisNo, F64 Dist, F64 StrVel, F64 MaxVel, F64 Tacc, F64 Tdec)
    { return mv_rel(AxisNo, Dist, StrVel, MaxVel, Tacc, Tdec); }
EXPORT I16 _8164_start_tr_move_xy(I16 CardNo, F64 DistX, F64 DistY, F64 StrVel, F64 MaxVel, F64 Tacc, F64 Tdec)
    { return mv_xy(CardNo, 0, 0, DistX, DistY, StrVel, MaxVel, Tacc, Tdec); }
EXPORT I16 _8164_sv_move(I16 AxisNo, F64 StrVel, F64 MaxVel, F64 Tacc, F64 SVacc) { return mv_vel(AxisNo, StrVel, MaxVel, Tacc); }
EXPORT I16 _8164_tv_move(I16 AxisNo, F64 StrVel, F64 MaxVel, F64 Tacc) { return mv_vel(AxisNo, StrVel, MaxVel, Tacc); }
EXPORT I16 _8164_v_change(I16 AxisNo, F64 NewVel, F64 Time) { return mv_new_speed(AxisNo, NewVel, Time); }
EXPORT I16 _8164_get_sa_move_profile(I16 AxisNo, F64 Pos, F64 StrVel, F64 MaxVel, F64 Tacc, F64 Tdec, F64 SVacc, F64 SVdec, F64 *pStrVel, F64 *pMaxVel, F64 *pTacc, F64 *pTdec, F64 *pSVacc, F64 *pSVdec, F64 *pTconst)
    { I16 e = axis_ok(AxisNo); return e != OK ? e : mv_profile_s(Pos - q_pos(AxisNo), StrVel, MaxVel, Tacc, Tdec, SVacc, SVdec, pStrVel, pMaxVel, pTacc, pTdec, pSVacc, pSVdec, pTconst); }
EXPORT I16 _8164_get_sr_move_profile(I16 AxisNo, F64 Dist, F64 StrVel, F64 MaxVel, F64 Tacc, F64 Tdec, F64 SVacc, F64 SVdec, F64 *pStrVel, F64 *pMaxVel, F64 *pTacc, F64 *pTdec, F64 *pSVacc, F64 *pSVdec, F64 *pTconst)
    { I16 e = axis_ok(AxisNo); return e != OK ? e : mv_profile_s(Dist, StrVel, MaxVel, Tacc, Tdec, SVacc, SVdec, pStrVel, pMaxVel, pTacc, pTdec, pSVacc, pSVdec, pTconst); }
EXPORT I16 _8164_get_ta_move_profile(I16 AxisNo, F64 Pos, F64 StrVel, F64 MaxVel, F64 Tacc, F64 Tdec, F64 *pStrVel, F64 *pMaxVel, F64 *pTacc, F64 *pTdec, F64 *pTconst)
    { I16 e = axis_ok(AxisNo); return e != OK ? e : mv_profile(Pos - q_pos(AxisNo), StrVel, MaxVel, Tacc, Tdec, pStrVel, pMaxVel, pTacc, pTdec, pTconst); }
EXPORT I16 _8164_get_tr_move_profile(I16 AxisNo, F64 Dist, F64 StrVel, F64 MaxVel, F64 Tacc, F64 Tdec, F64 *pStrVel, F64 *pMaxVel, F64 *pTacc, F64 *pTdec, F64 *pTconst)
    { I16 e = axis_ok(AxisNo); return e != OK ? e : mv_profile(Dist, StrVel, MaxVel, Tacc, Tdec, pStrVel, pMaxVel, pTacc, pTdec, pTconst); }
EXPORT I16 _8164_get_command(I16 AxisNo, I32 *Cmd) { OUT(axis_ok(AxisNo), Cmd, RND(q_cmd(AxisNo))); }
EXPORT I16 _8164_get_current_speed(I16 AxisNo, F64 *Speed) { OUT(axis_ok(AxisNo), Speed, q_speed(AxisNo)); }
EXPORT I16 _8164_get_error_counter(I16 AxisNo, I32 *error_count)
    { OUT(axis_ok(AxisNo), error_count, RND(got(AxisNo, "error_counter", 0))); }
EXPORT I16 _8164_get_io_status(I16 AxisNo, I32 *io_sts) { OUT(axis_ok(AxisNo), io_sts, q_io(AxisNo)); }
EXPORT I16 _8164_get_position(I16 AxisNo, F64 *Pos) { OUT(axis_ok(AxisNo), Pos, q_pos(AxisNo)); }
EXPORT I16 _8164_get_target_pos(I16 AxisNo, F64 *Pos) { OUT(axis_ok(AxisNo), Pos, q_target(AxisNo)); }
EXPORT I16 _8164_motion_done(I16 AxisNo) { return q_done(AxisNo); }
EXPORT I16 _8164_reset_error_counter(I16 AxisNo) { return put(AxisNo, "error_counter", 1, (F64[]){ 0 }); }
EXPORT I16 _8164_reset_target_pos(I16 AxisNo, F64 Pos) { return set_target(AxisNo, Pos); }
EXPORT I16 _8164_set_command(I16 AxisNo, I32 Cmd) { return set_cmd(AxisNo, Cmd); }
EXPORT I16 _8164_set_position(I16 AxisNo, F64 Pos) { return set_pos(AxisNo, Pos); }
EXPORT I16 _8164_get_int_status(I16 AxisNo, I32 *error_int_status, I32 *event_int_status)
    { I16 e = axis_ok(AxisNo); if (e == OK) { *error_int_status = 0; *event_int_status = 0; } return e; }
EXPORT I16 _8164_int_control(I16 CardNo, I16 intFlag) { return put(CARD(CardNo), "int_control", 1, (F64[]){ intFlag }); }
EXPORT I16 _8164_int_disable(I16 CardNo) { return put(CARD(CardNo), "int_enable", 1, (F64[]){ 0 }); }
EXPORT I16 _8164_int_enable(I16 CardNo, I32 *phEvent) { return card_events(CardNo, phEvent); }
EXPORT I16 _8164_set_int_factor(I16 AxisNo, I32 int_factor) { return put(AxisNo, "int_factor", 1, (F64[]){ int_factor }); }
EXPORT I16 _8164_set_pulser_iptmode(I16 AxisNo, I16 InputMode, I16 Inverse)
    { return put(AxisNo, "pulser_iptmode", 2, (F64[]){ InputMode, Inverse }); }
