/* Stand-in for the motion cards (a device, not the vendor's driver): the shared part of every
 * card library. Each card file (c81xx.c) exports the entry points its binding names and hands
 * them to the small engine in cards.c, which keeps per-axis state: one card of the type, its
 * axes with position, command, speed, target and settings, and moves that run over time. */
#ifndef CARDS_H
#define CARDS_H
#include <math.h>
#include <stdint.h>

typedef int16_t I16;
typedef int32_t I32;
typedef double F64;

#define EXPORT __attribute__((visibility("default")))

/* Set by each card file. */
extern const int CARD_AXES;   /* axes of the one card; the DB8152 slave, where there is one, is axis CARD_AXES */
extern const int DONE_FLAG;   /* motion_done style: 0 = state code (0 stopped, 10..13 moving), 1 = 1 done / 0 moving */
extern const int SLAVE_AXIS;  /* axis number of the DB8152 slave, or -1 where the card has none */
extern const I32 IO_PEL, IO_MEL, IO_SVON;  /* motion I/O bits of +EL, -EL and SVON as the card's screens label them (0: none) */

enum { OK = 0, E_AXIS = -1, E_CARD = -2, E_SPEED = -3, E_TIMEOUT = -4, E_CLOSED = -5, E_KEY = -6 };

/* Card level. */
I16 card_open(I16 manual_id);                  /* the one card; returns OK */
I16 card_close(void);                          /* stops all axes and ends waits */
I16 card_ok(int card);                         /* OK for card 0 of an open driver */
I16 card_events(int card, I32 *handles);       /* one event handle per axis, written in a row */
I16 wait_event(I32 timeout_ms);                /* interrupts never fire: ends by its time-out */
I16 key_set(int card, I32 old_code, I32 new_code);
I16 key_check(int card, I32 code);
I16 key_reset(int card);

/* Settings: set_ and get_ calls keep their values under a name, per axis (or per card: CARD(n)). */
#define CARD(n) (1000 + (n))
I16 put(int scope, const char *name, int n, const F64 *v);  /* e.g. put(a, "alm", 2, (F64[]){ logic, mode }) */
F64 got(int scope, const char *name, int i);
I16 axis_ok(int axis);

/* Moves: relative/absolute single axis, velocity, home, line and arc, stops. Times in seconds,
 * speeds in pulses per second; S-curve moves run with the same times as T-curve ones. */
I16 mv_rel(int a, F64 dist, F64 sv, F64 mv, F64 ta, F64 td);
I16 mv_abs(int a, F64 pos, F64 sv, F64 mv, F64 ta, F64 td);
I16 mv_vel(int a, F64 sv, F64 mv, F64 ta);          /* sign of mv (or sv) is the direction */
I16 mv_home(int a, F64 sv, F64 mv, F64 ta);         /* runs to the origin and zeroes position and command */
I16 mv_dwell(int a, F64 ms);
I16 mv_line(int n, const int *axes, const F64 *dist, F64 sv, F64 mv, F64 ta, F64 td);
I16 mv_arc(int ax, int ay, F64 cx, F64 cy, F64 ex, F64 ey, int ccw, F64 sv, F64 mv, F64 ta, F64 td);
I16 mv_arc_deg(int ax, int ay, F64 cx, F64 cy, F64 deg, F64 sv, F64 mv, F64 ta);
I16 mv_stop(int a, F64 td);                         /* td <= 0: at once; a line or arc stops on all its axes */
I16 mv_slow_stop(int a);                            /* ramps down in the last move's Tdec */
I16 mv_xy(int card, int first, int absolute, F64 x, F64 y, F64 sv, F64 mv, F64 ta, F64 td);
I16 mv_xy_arc(int card, int first, int absolute, F64 cx, F64 cy, F64 ex, F64 ey, int ccw, F64 sv, F64 mv, F64 ta, F64 td);
I16 mv_new_speed(int a, F64 vel, F64 t);            /* running move: change speed over t */
I16 mv_new_target(int a, F64 pos);                  /* running move: change end position */
I16 mv_wait(int a);                                 /* until the axis stops */
I16 mv_profile(F64 dist, F64 sv, F64 mv, F64 ta, F64 td,
               F64 *psv, F64 *pmv, F64 *pta, F64 *ptd, F64 *ptc);
I16 mv_profile_s(F64 dist, F64 sv, F64 mv, F64 ta, F64 td, F64 sva, F64 svd, F64 *psv, F64 *pmv, F64 *pta, F64 *ptd,
                 F64 *psva, F64 *psvd, F64 *ptc);

/* State. */
F64 q_pos(int a);
F64 q_cmd(int a);
F64 q_speed(int a);
F64 q_target(int a);
F64 q_remain(int a);
F64 q_last(int a, int i); /* start speed, max speed, Tacc, Tdec of the last move */
I16 q_done(int a);       /* in the card's motion_done style */
I16 q_busy(int a);       /* 0 stopped, else 10..13 */
I32 q_io(int a);         /* motion I/O bits */
I16 set_pos(int a, F64 v);
I16 set_cmd(int a, F64 v);
I16 set_target(int a, F64 v);
I16 set_remain(int a, F64 v);

/* Moves prepared for several axes and started together (set_*_move_all / start_move_all). */
I16 mv_prepare(int a, int absolute, F64 v, F64 sv, F64 mv, F64 ta, F64 td);
I16 mv_start_prepared(void);
I16 mv_stop_prepared(void);

/* Export helpers: check the axis or card, then write an output. */
#define OUT(check, ptr, value) do { I16 e_ = (check); if (e_ == OK) *(ptr) = (value); return e_; } while (0)
#define RND(v) ((I32)lround(v))

#endif
