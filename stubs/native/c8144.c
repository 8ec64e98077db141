/* Stand-in for the PCI-8144 card (a device, not the vendor's driver): the entry points that
 * PCI_8144.vb names, each handed to the engine in cards.c. One card, number 0, with 4 axes;
 * initial reports it as bit 0 set or as a count of 1, which are both 1. */
#include "cards.h"

const int CARD_AXES = 4, DONE_FLAG = 0, SLAVE_AXIS = -1;
/* Motion I/O bits as its screens label them: -EL, +EL, ORG, STP, STA, SD-, SD+ (no SVON) */
const I32 IO_PEL = 0x2, IO_MEL = 0x1, IO_SVON = 0;

/* motion_status bits: 0x1 moving, 0x2 accelerating, 0x4 at speed, 0x8 decelerating */
static I16 motion_bits(I16 busy) { return busy == 0 ? 0 : busy == 11 ? 0x3 : busy == 13 ? 0x9 : 0x5; }

EXPORT I16 _8144_initial(I32 *CardID_InBit, I16 Manual_ID)
    { I16 e = card_open(Manual_ID); if (e == OK) *CardID_InBit = 1; return e; }
EXPORT I16 _8144_close(void) { return card_close(); }
EXPORT I16 _8144_set_security_key(I32 card_id, I32 old_secu_code, I32 new_secu_code)
    { return key_set(card_id, old_secu_code, new_secu_code); }
EXPORT I16 _8144_check_security_key(I32 card_id, I32 secu_code) { return key_check(card_id, secu_code); }
EXPORT I16 _8144_reset_security_key(I32 card_id) { return key_reset(card_id); }
EXPORT I16 _8144_get_version(I16 card_id, I32 *Dll_1, I32 *Dll_2, I32 *FirmwareVersion, I32 *DriverVersion)
    { I16 e = card_ok(card_id); if (e == OK) { *Dll_1 = 1; *Dll_2 = 1; *FirmwareVersion = 1; *DriverVersion = 1; } return e; }
EXPORT I16 _8144_set_limit_logic(I16 AxisNo, I16 Logic) { return put(AxisNo, "limit_logic", 1, (F64[]){ Logic }); }
EXPORT I16 _8144_get_limit_logic(I16 AxisNo, I16 *Logic) { OUT(axis_ok(AxisNo), Logic, RND(got(AxisNo, "limit_logic", 0))); }
EXPORT I16 _8144_get_mio_status(I16 AxisNo, I32 *MotionIo_sts) { OUT(axis_ok(AxisNo), MotionIo_sts, q_io(AxisNo)); }
EXPORT I16 _8144_enable_org_stop(I16 AxisNo, I16 Enable) { return put(AxisNo, "enable_org_stop", 1, (F64[]){ Enable }); }
EXPORT I16 _8144_set_mio_sensitivity(I16 AxisNo, I16 Enable) { return put(AxisNo, "mio_sensitivity", 1, (F64[]){ Enable }); }
EXPORT I16 _8144_set_motion_interrupt_factor(I16 AxisNo, I16 int_factor)
    { return put(AxisNo, "motion_interrupt_factor", 1, (F64[]){ int_factor }); }
EXPORT I16 _8144_set_gpio_interrupt_factor(I16 card_id, I32 int_factor)
    { return put(CARD(card_id), "gpio_interrupt_factor", 1, (F64[]){ int_factor }); }
EXPORT I16 _8144_wait_single_motion_interrupt(I16 AxisNo, I16 IntFactorBitNo, I32 TimeOut_ms)
    { I16 e = axis_ok(AxisNo); if (e != OK) return e; return wait_event(TimeOut_ms); }
EXPORT I16 _8144_wait_single_gpio_interrupt(I16 card_id, I16 IntFactorBitNo, I32 TimeOut_ms)
    { I16 e = card_ok(card_id); if (e != OK) return e; return wait_event(TimeOut_ms); }
EXPORT I16 _8144_wait_multiple_gpio_interrupt(I16 card_id, I32 IntFactorBitNo, I16 WaitOption, I32 TimeOut_ms, I32 *GpioIntTriggeredInBits)
    { I16 e = card_ok(card_id); if (e != OK) return e; *GpioIntTriggeredInBits = 0; return wait_event(TimeOut_ms); }
EXPORT I16 _8144_set_pls_outmode(I16 AxisNo, I16 PulseLogic) { return put(AxisNo, "pls_outmode", 1, (F64[]){ PulseLogic }); }
EXPORT I16 _8144_set_pls_outmode2(I16 AxisNo, I16 PulseMode, I16 PulseLogic)
    { return put(AxisNo, "pls_outmode2", 2, (F64[]){ PulseMode, PulseLogic }); }
EXPORT I16 _8144_enable_sd_signal(I16 AxisNo, I16 Enable) { return put(AxisNo, "enable_sd_signal", 1, (F64[]){ Enable }); }
EXPORT I16 _8144_tv_move(I16 AxisNo, F64 StrVel, F64 MaxVel, F64 Tacc) { return mv_vel(AxisNo, StrVel, MaxVel, Tacc); }
EXPORT I16 _8144_sv_move(I16 AxisNo, F64 StrVel, F64 MaxVel, F64 Tacc) { return mv_vel(AxisNo, StrVel, MaxVel, Tacc); }
EXPORT I16 _8144_start_tr_move(I16 AxisNo, F64 Dist, F64 StrVel, F64 MaxVel, F64 Tacc)
    { return mv_rel(AxisNo, Dist, StrVel, MaxVel, Tacc, Tacc); }
EXPORT I16 _8144_start_sr_move(I16 AxisNo, F64 Dist, F64 StrVel, F64 MaxVel, F64 Tacc)
    { return mv_rel(AxisNo, Dist, StrVel, MaxVel, Tacc, Tacc); }
EXPORT I16 _8144_emg_stop(I16 AxisNo) { return mv_stop(AxisNo, 0); }
EXPORT I16 _8144_dec_stop(I16 AxisNo) { return mv_slow_stop(AxisNo); }
EXPORT I16 _8144_motion_done(I16 AxisNo, I16 *OperatingOrStop) { OUT(axis_ok(AxisNo), OperatingOrStop, q_busy(AxisNo) != 0); }
EXPORT I16 _8144_motion_status(I16 AxisNo, I16 *MotionStatusInBit)
    { OUT(axis_ok(AxisNo), MotionStatusInBit, motion_bits(q_busy(AxisNo))); }
EXPORT I16 _8144_get_remaining_pulse(I16 AxisNo, F64 *RemainingPulse) { OUT(axis_ok(AxisNo), RemainingPulse, q_remain(AxisNo)); }
EXPORT I16 _8144_set_remaining_pulse(I16 AxisNo, I32 RemainingPulse) { return set_remain(AxisNo, RemainingPulse); }
EXPORT I16 _8144_enable_get_command(I16 AxisNo, I16 Enable) { return put(AxisNo, "enable_get_command", 1, (F64[]){ Enable }); }
EXPORT I16 _8144_get_command(I16 AxisNo, I32 *Cmd) { OUT(axis_ok(AxisNo), Cmd, RND(q_cmd(AxisNo))); }
EXPORT I16 _8144_set_command(I16 AxisNo, I32 Cmd) { return set_cmd(AxisNo, Cmd); }
EXPORT I16 _8144_set_gpio_output(I16 card_id, I32 DoValueInBit)
    { return put(CARD(card_id), "gpio_output", 1, (F64[]){ DoValueInBit }); }
EXPORT I16 _8144_get_gpio_output(I16 card_id, I32 *DoValueInBit)
    { OUT(card_ok(card_id), DoValueInBit, RND(got(CARD(card_id), "gpio_output", 0))); }
EXPORT I16 _8144_get_gpio_input(I16 card_id, I32 *DiStatusInBit) { OUT(card_ok(card_id), DiStatusInBit, 0); }
EXPORT I16 _8144_get_start_tr_move_profile(I16 AxisNo, F64 Dist, F64 StrVel, F64 MaxVel, F64 Tacc, F64 *pStrVel, F64 *pMaxVel, F64 *pTacc, F64 *pTconst, F64 *pTdec, F64 *pMagn)
    { I16 e = axis_ok(AxisNo); if (e == OK) { e = mv_profile(Dist, StrVel, MaxVel, Tacc, Tacc, pStrVel, pMaxVel, pTacc, pTdec, pTconst); *pMagn = 1; } return e; }
EXPORT I16 _8144_get_start_sr_move_profile(I16 AxisNo, F64 Dist, F64 StrVel, F64 MaxVel, F64 Tacc, F64 *pStrVel, F64 *pMaxVel, F64 *pTacc, F64 *pTconst, F64 *pTdec, F64 *pMagn)
    { I16 e = axis_ok(AxisNo); if (e == OK) { e = mv_profile(Dist, StrVel, MaxVel, Tacc, Tacc, pStrVel, pMaxVel, pTacc, pTdec, pTconst); *pMagn = 1; } return e; }
EXPORT I16 _8144_get_tv_move_profile(I16 AxisNo, F64 StrVel, F64 MaxVel, F64 Tacc, F64 *pStrVel, F64 *pMaxVel, F64 *pTacc, F64 *pMagn)
    { I16 e = axis_ok(AxisNo); if (e == OK) { *pStrVel = StrVel; *pMaxVel = MaxVel; *pTacc = Tacc; *pMagn = 1; } return e; }
EXPORT I16 _8144_get_sv_move_profile(I16 AxisNo, F64 StrVel, F64 MaxVel, F64 Tacc, F64 *pStrVel, F64 *pMaxVel, F64 *pTacc, F64 *pMagn)
    { I16 e = axis_ok(AxisNo); if (e == OK) { *pStrVel = StrVel; *pMaxVel = MaxVel; *pTacc = Tacc; *pMagn = 1; } return e; }
