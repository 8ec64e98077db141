/* Stand-in for the PCI-8132 card (a device, not the vendor's driver): the entry points that
 * PCI_8132.vb names, each handed to the engine in cards.c. One card, number 0, with 2 axes;
 * initial reports it as bit 0 set or as a count of 1, which are both 1. */
#include "cards.h"

const int CARD_AXES = 2, DONE_FLAG = 1, SLAVE_AXIS = -1;
/* Motion I/O bits: +EL 0x1, -EL 0x2, SVON 0x80 */
const I32 IO_PEL = 0x1, IO_MEL = 0x2, IO_SVON = 0x80;

EXPORT I16 _8132_Close(I16 CardNo) { I16 e = card_ok(CardNo); return e != OK ? e : card_close(); }
EXPORT I16 _8132_Get_Base_Addr(I16 CardNo, I32 *BaseAddr, I32 *BaseAddr2)
    { I16 e = card_ok(CardNo); if (e == OK) { *BaseAddr = 0; *BaseAddr2 = 0; } return e; }
EXPORT I16 _8132_Get_IRQ_Channel(I16 CardNo, I32 *IrqNo) { I16 e = card_ok(CardNo); if (e == OK) { *IrqNo = 0; } return e; }
EXPORT I16 _8132_InitialA(I32 *CardCount) { I16 e = card_open(0); if (e == OK) *CardCount = 1; return e; }
EXPORT I16 _8132_version_info(I16 CardNo, I32 *HardwareInfo, I32 *SoftwareInfo, I32 *DriverInfo)
    { I16 e = card_ok(CardNo); if (e == OK) { *HardwareInfo = 1; *SoftwareInfo = 1; *DriverInfo = 1; } return e; }
EXPORT I16 _8132_fix_max_speed(I16 AxisNo, F64 MaxVel) { return put(AxisNo, "speed_range", 2, (F64[]){ 1, MaxVel }); }
EXPORT I16 _8132_set_alm_logic(I16 AxisNo, I16 alm_logic, I16 alm_mode)
    { return put(AxisNo, "alm_logic", 2, (F64[]){ alm_logic, alm_mode }); }
EXPORT I16 _8132_set_cnt_src(I16 AxisNo, I16 cnt_src) { return put(AxisNo, "cnt_src", 1, (F64[]){ cnt_src }); }
EXPORT I16 _8132_set_home_config(I16 AxisNo, I16 home_mode, I16 org_logic, I16 org_latch, I16 ez_logic)
    { return put(AxisNo, "home_config", 4, (F64[]){ home_mode, org_logic, org_latch, ez_logic }); }
EXPORT I16 _8132_set_inp_logic(I16 AxisNo, I16 inp_logic, I16 inp_enable)
    { return put(AxisNo, "inp_logic", 2, (F64[]){ inp_logic, inp_enable }); }
EXPORT I16 _8132_set_manu_iptmode(I16 AxisNo, I16 manu_iptmode, I16 op_mode)
    { return put(AxisNo, "manu_iptmode", 2, (F64[]){ manu_iptmode, op_mode }); }
EXPORT I16 _8132_set_move_ratio(I16 AxisNo, F64 move_ratio) { return put(AxisNo, "move_ratio", 1, (F64[]){ move_ratio }); }
EXPORT I16 _8132_set_pls_iptmode(I16 AxisNo, I16 pls_iptmode) { return put(AxisNo, "pls_iptmode", 1, (F64[]){ pls_iptmode }); }
EXPORT I16 _8132_set_pls_outmode(I16 AxisNo, I16 pls_outmode) { return put(AxisNo, "pls_outmode", 1, (F64[]){ pls_outmode }); }
EXPORT I16 _8132_set_sd_logic(I16 AxisNo, I16 sd_logic, I16 sd_latch, I16 sd_enable)
    { return put(AxisNo, "sd_logic", 3, (F64[]){ sd_logic, sd_latch, sd_enable }); }
EXPORT I16 _8132_Set_SVON(I16 AxisNo, I16 on_off) { return put(AxisNo, "servo", 1, (F64[]){ on_off }); }
EXPORT I16 _8132_unfix_speed_range(I16 AxisNo, F64 MaxVel) { return put(AxisNo, "speed_range", 1, (F64[]){ 0 }); }
EXPORT I16 _8132_a_move(I16 AxisNo, F64 Pos, F64 StrVel, F64 MaxVel, F64 Tacc)
    { I16 e = mv_abs(AxisNo, Pos, StrVel, MaxVel, Tacc, Tacc); return e != OK ? e : mv_wait(AxisNo); }
EXPORT I16 _8132_home_move(I16 AxisNo, F64 StrVel, F64 MaxVel, F64 Tacc) { return mv_home(AxisNo, StrVel, MaxVel, Tacc); }
EXPORT I16 _8132_manu_move(I16 AxisNo, F64 MaxVel) { return put(AxisNo, "manu_move", 1, (F64[]){ MaxVel }); }
EXPORT I16 _8132_r_move(I16 AxisNo, F64 Dist, F64 StrVel, F64 MaxVel, F64 Tacc)
    { I16 e = mv_rel(AxisNo, Dist, StrVel, MaxVel, Tacc, Tacc); return e != OK ? e : mv_wait(AxisNo); }
EXPORT I16 _8132_rs_move(I16 AxisNo, F64 Dist, F64 StrVel, F64 MaxVel, F64 Tacc, F64 SVacc)
    { I16 e = mv_rel(AxisNo, Dist, StrVel, MaxVel, Tacc, Tacc); return e != OK ? e : mv_wait(AxisNo); }
EXPORT I16 _8132_s_move(I16 AxisNo, F64 Pos, F64 StrVel, F64 MaxVel, F64 Tacc, F64 SVacc)
    { I16 e = mv_abs(AxisNo, Pos, StrVel, MaxVel, Tacc, Tacc); return e != OK ? e : mv_wait(AxisNo); }
EXPORT I16 _8132_start_a_move(I16 AxisNo, F64 Pos, F64 StrVel, F64 MaxVel, F64 Tacc)
    { return mv_abs(AxisNo, Pos, StrVel, MaxVel, Tacc, Tacc); }
EXPORT I16 _8132_start_r_move(I16 AxisNo, F64 Dist, F64 StrVel, F64 MaxVel, F64 Tacc)
    { return mv_rel(AxisNo, Dist, StrVel, MaxVel, Tacc, Tacc); }
EXPORT I16 _8132_start_rs_move(I16 AxisNo, F64 Dist, F64 StrVel, F64 MaxVel, F64 Tacc, F64 SVacc)
    { return mv_rel(AxisNo, Dist, StrVel, MaxVel, Tacc, Tacc); }
EXPORT I16 _8132_start_s_move(I16 AxisNo, F64 Pos, F64 StrVel, F64 MaxVel, F64 Tacc, F64 SVacc)
    { return mv_abs(AxisNo, Pos, StrVel, MaxVel, Tacc, Tacc); }
EXPORT I16 _8132_start_t_move(I16 AxisNo, F64 Dist, F64 StrVel, F64 MaxVel, F64 Tacc, F64 Tdec)
    { return mv_rel(AxisNo, Dist, StrVel, MaxVel, Tacc, Tdec); }
EXPORT I16 _8132_start_ta_move(I16 AxisNo, F64 Pos, F64 StrVel, F64 MaxVel, F64 Tacc, F64 Tdec)
    { return mv_abs(AxisNo, Pos, StrVel, MaxVel, Tacc, Tdec); }
EXPORT I16 _8132_start_tas_move(I16 AxisNo, F64 Pos, F64 StrVel, F64 MaxVel, F64 Tacc, F64 SVacc, F64 Tdec, F64 SVdec)
    { return mv_abs(AxisNo, Pos, StrVel, MaxVel, Tacc, Tdec); }
EXPORT I16 _8132_t_move(I16 AxisNo, F64 Dist, F64 StrVel, F64 MaxVel, F64 Tacc, F64 Tdec)
    { I16 e = mv_rel(AxisNo, Dist, StrVel, MaxVel, Tacc, Tdec); return e != OK ? e : mv_wait(AxisNo); }
EXPORT I16 _8132_ta_move(I16 AxisNo, F64 Pos, F64 StrVel, F64 MaxVel, F64 Tacc, F64 Tdec)
    { I16 e = mv_abs(AxisNo, Pos, StrVel, MaxVel, Tacc, Tdec); return e != OK ? e : mv_wait(AxisNo); }
EXPORT I16 _8132_tas_move(I16 AxisNo, F64 Pos, F64 StrVel, F64 MaxVel, F64 Tacc, F64 SVacc, F64 Tdec, F64 SVdec)
    { I16 e = mv_abs(AxisNo, Pos, StrVel, MaxVel, Tacc, Tdec); return e != OK ? e : mv_wait(AxisNo); }
EXPORT I16 _8132_v_move(I16 AxisNo, F64 StrVel, F64 MaxVel, F64 Tacc) { return mv_vel(AxisNo, StrVel, MaxVel, Tacc); }
EXPORT I16 _8132_v_stop(I16 AxisNo, F64 Tdec) { return mv_stop(AxisNo, Tdec); }
EXPORT I16 _8132_get_sa_move_profile(I16 AxisNo, F64 Pos, F64 StrVel, F64 MaxVel, F64 Tacc, F64 Tdec, F64 SVacc, F64 SVdec, F64 *pStrVel, F64 *pMaxVel, F64 *pTacc, F64 *pTdec, F64 *pSVacc, F64 *pSVdec, F64 *pTconst)
    { I16 e = axis_ok(AxisNo); return e != OK ? e : mv_profile_s(Pos - q_pos(AxisNo), StrVel, MaxVel, Tacc, Tdec, SVacc, SVdec, pStrVel, pMaxVel, pTacc, pTdec, pSVacc, pSVdec, pTconst); }
EXPORT I16 _8132_get_sr_move_profile(I16 AxisNo, F64 Dist, F64 StrVel, F64 MaxVel, F64 Tacc, F64 Tdec, F64 SVacc, F64 SVdec, F64 *pStrVel, F64 *pMaxVel, F64 *pTacc, F64 *pTdec, F64 *pSVacc, F64 *pSVdec, F64 *pTconst)
    { I16 e = axis_ok(AxisNo); return e != OK ? e : mv_profile_s(Dist, StrVel, MaxVel, Tacc, Tdec, SVacc, SVdec, pStrVel, pMaxVel, pTacc, pTdec, pSVacc, pSVdec, pTconst); }
EXPORT I16 _8132_get_ta_move_profile(I16 AxisNo, F64 Pos, F64 StrVel, F64 MaxVel, F64 Tacc, F64 Tdec, F64 *pStrVel, F64 *pMaxVel, F64 *pTacc, F64 *pTdec, F64 *pTconst)
    { I16 e = axis_ok(AxisNo); return e != OK ? e : mv_profile(Pos - q_pos(AxisNo), StrVel, MaxVel, Tacc, Tdec, pStrVel, pMaxVel, pTacc, pTdec, pTconst); }
EXPORT I16 _8132_get_tr_move_profile(I16 AxisNo, F64 Dist, F64 StrVel, F64 MaxVel, F64 Tacc, F64 Tdec, F64 *pStrVel, F64 *pMaxVel, F64 *pTacc, F64 *pTdec, F64 *pTconst)
    { I16 e = axis_ok(AxisNo); return e != OK ? e : mv_profile(Dist, StrVel, MaxVel, Tacc, Tdec, pStrVel, pMaxVel, pTacc, pTdec, pTconst); }
EXPORT I16 _8132_get_command(I16 AxisNo, F64 *Cmd) { OUT(axis_ok(AxisNo), Cmd, q_cmd(AxisNo)); }
EXPORT I16 _8132_get_current_speed(I16 AxisNo, F64 *Speed) { OUT(axis_ok(AxisNo), Speed, q_speed(AxisNo)); }
EXPORT I16 _8132_get_io_status(I16 AxisNo, I32 *io_sts) { OUT(axis_ok(AxisNo), io_sts, q_io(AxisNo)); }
EXPORT I16 _8132_get_position(I16 AxisNo, F64 *Pos) { OUT(axis_ok(AxisNo), Pos, q_pos(AxisNo)); }
EXPORT I16 _8132_motion_done(I16 AxisNo) { return q_done(AxisNo); }
EXPORT I16 _8132_set_command(I16 AxisNo, F64 Cmd) { return set_cmd(AxisNo, Cmd); }
EXPORT I16 _8132_set_position(I16 AxisNo, F64 Pos) { return set_pos(AxisNo, Pos); }
EXPORT I16 _8132_get_int_status(I16 AxisNo, I32 *int_status)
    { I16 e = axis_ok(AxisNo); if (e == OK) { *int_status = 0; } return e; }
EXPORT I16 _8132_INT_Disable(I16 CardNo) { return put(CARD(CardNo), "int_enable", 1, (F64[]){ 0 }); }
EXPORT I16 _8132_INT_Enable(I16 CardNo, I32 *phEvent) { return card_events(CardNo, phEvent); }
EXPORT I16 _8132_Set_INT_Control(I16 CardNo, I16 intFlag1, I16 intFlag2)
    { return put(CARD(CardNo), "int_control", 2, (F64[]){ intFlag1, intFlag2 }); }
EXPORT I16 _8132_set_int_factor(I16 AxisNo, I32 int_factor) { return put(AxisNo, "int_factor", 1, (F64[]){ int_factor }); }
EXPORT I16 _8132_DI(I16 CardNo, I32 *DiStatus) { OUT(card_ok(CardNo), DiStatus, 0); }
EXPORT I16 _8132_DO(I16 CardNo, I32 DoValue) { return put(CARD(CardNo), "gpio_output", 1, (F64[]){ DoValue }); }
