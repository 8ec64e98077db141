/* Stand-in for the motion cards (a device, not the vendor's driver): the engine shared by every
 * card library. It keeps one card with CARD_AXES axes (plus the DB8152 slave axis), the values
 * the program sets, and moves that run over wall-clock time: a move lays out a path (start
 * speed, ramp to the maximum speed, run, ramp down) and each axis reads its position off that
 * path whenever it is asked. Interrupts never fire. */
#include "cards.h"
#include <math.h>
#include <pthread.h>
#include <string.h>
#include <time.h>

#define MAXAX 17
#define MAXSET 1024

typedef struct {
    int moving, kind, home, snap, grp, prepared, started; /* kind: 0 line, 1 arc X (cos), 2 arc Y (sin) */
    F64 t0, s0, L, vs, vm, ve, ta, tc, td, a1, a3, d1;     /* path plan; path length run = s0 + s(t) */
    F64 p0, k;                                           /* line: coordinate = p0 + k * path */
    F64 c, r, ang0, dir;                                 /* arc: coordinate = c + r * cos|sin(ang0 + dir * path / r) */
    F64 end;                                             /* exact end coordinate (snap) */
    F64 pos, cmd_off, target, remain;
    F64 last[4];                                         /* start, max speed, Tacc, Tdec of the last move */
    int pabs; F64 pv[5];                                 /* prepared move */
} AX;

static AX ax[MAXAX];
static struct { int scope; char name[40]; F64 v[8]; } store[MAXSET];
static int nset, opened, closed_gen, next_grp, key_is_set;
static I32 key;
static pthread_mutex_t mu = PTHREAD_MUTEX_INITIALIZER;

static F64 now(void) { struct timespec t; clock_gettime(CLOCK_MONOTONIC, &t); return t.tv_sec + t.tv_nsec * 1e-9; }
static void nap(int ms) { struct timespec t = { ms / 1000, (ms % 1000) * 1000000L }; nanosleep(&t, 0); }
static void lock(void) { pthread_mutex_lock(&mu); }
static I16 unlock(I16 e) { pthread_mutex_unlock(&mu); return e; }
static void update(AX *x);

I16 card_ok(int card) { return !opened ? E_CLOSED : card == 0 ? OK : E_CARD; }
I16 axis_ok(int a) { return !opened ? E_CLOSED : (a >= 0 && a < CARD_AXES) || (a == SLAVE_AXIS && a >= 0) ? OK : E_AXIS; }
static I16 scope_ok(int s) { return s >= 1000 ? card_ok(s - 1000) : axis_ok(s); }

I16 card_open(I16 manual_id)
{
    lock();
    memset(ax, 0, sizeof ax); nset = 0; opened = 1;
    pthread_mutex_unlock(&mu);
    return put(CARD(0), "manual_id", 1, (F64[]){ manual_id });
}

I16 card_close(void)
{
    lock();
    for (int i = 0; i < MAXAX; i++) { update(&ax[i]); ax[i].moving = 0; }
    opened = 0; closed_gen++;
    return unlock(OK);
}

I16 put(int scope, const char *name, int n, const F64 *v)
{
    I16 e = scope_ok(scope);
    if (e != OK) return e;
    lock();
    int i = 0;
    while (i < nset && (store[i].scope != scope || strcmp(store[i].name, name))) i++;
    if (i == nset && nset < MAXSET) { nset++; store[i].scope = scope; strncpy(store[i].name, name, sizeof store[i].name - 1); }
    if (i < MAXSET) for (int j = 0; j < n && j < 8; j++) store[i].v[j] = v[j];
    return unlock(OK);
}

static F64 setting(int scope, const char *name, int idx)  /* got() for callers that hold the lock */
{
    for (int i = 0; i < nset; i++) if (store[i].scope == scope && !strcmp(store[i].name, name)) return store[i].v[idx];
    return 0;
}

F64 got(int scope, const char *name, int idx)
{
    lock();
    F64 v = setting(scope, name, idx);
    pthread_mutex_unlock(&mu);
    return v;
}

/* Lays out a path of length L (INFINITY: runs until stopped) from vs to vm in ta, then down to ve in td.
 * A path too short for the ramps gets a lower peak speed at the same ramp rates. */
static void plan(AX *x, F64 L, F64 vs, F64 vm, F64 ve, F64 ta, F64 td)
{
    vs = fabs(vs); vm = fabs(vm); ve = fabs(ve); ta = fabs(ta); td = fabs(td);
    if (vm == vs) ta = 0;
    if (vm <= ve) td = 0;
    x->a1 = ta > 0 ? (vm - vs) / ta : 0;
    x->a3 = td > 0 ? (vm - ve) / td : 0;
    F64 d1 = (vs + vm) / 2 * ta, d3 = (vm + ve) / 2 * td;
    if (d1 + d3 > L && vm > vs) {
        F64 i1 = ta > 0 ? 1 / (2 * x->a1) : 0, i3 = td > 0 ? 1 / (2 * x->a3) : 0;
        vm = fmax(sqrt((L + vs * vs * i1 + ve * ve * i3) / (i1 + i3)), fmax(vs, ve));
        ta = ta > 0 ? (vm - vs) / x->a1 : 0;
        td = td > 0 ? (vm - ve) / x->a3 : 0;
        d1 = (vs + vm) / 2 * ta; d3 = (vm + ve) / 2 * td;
    }
    x->L = L; x->vs = vs; x->vm = vm; x->ve = ve; x->ta = ta; x->td = td; x->d1 = d1;
    x->tc = isinf(L) ? INFINITY : vm > 0 ? fmax(0, (L - d1 - d3) / vm) : 0;
}

static F64 path(const AX *x, F64 t, F64 *v, int *phase)  /* path run since t0 */
{
    if (t < x->ta) { *v = x->vs + x->a1 * t; *phase = 11; return x->vs * t + x->a1 * t * t / 2; }
    t -= x->ta;
    if (t < x->tc) { *v = x->vm; *phase = x->vm == x->vs ? 10 : 12; return x->d1 + x->vm * t; }
    t -= x->tc;
    if (t < x->td) { *v = x->vm - x->a3 * t; *phase = 13; return x->d1 + x->vm * x->tc + x->vm * t - x->a3 * t * t / 2; }
    *v = 0; *phase = 0;
    return x->L;
}

static F64 coord(const AX *x, F64 s)  /* in whole pulses, as the card's counter counts */
{
    if (x->kind == 0) return round(x->p0 + x->k * s);
    F64 a = x->ang0 + x->dir * s / x->r;
    return round(x->c + x->r * (x->kind == 1 ? cos(a) : sin(a)));
}

static void finish(AX *x)
{
    x->pos = x->snap ? x->end : coord(x, x->s0 + x->L);
    if (x->home) { x->pos = 0; x->cmd_off = 0; }
    x->moving = x->home = 0; x->remain = 0;
}

/* Brings an axis up to now: position off its path, end of move, soft limits on the way. */
static void update(AX *x)
{
    if (!x->moving) return;
    F64 v, was = x->pos;
    int ph, a = (int)(x - ax);
    F64 s = path(x, now() - x->t0, &v, &ph);
    if (ph == 0) finish(x); else x->pos = coord(x, x->s0 + s);
    if (setting(a, "soft_limit_on", 0) != 0) {
        F64 plus = setting(a, "soft_limit", 0), minus = setting(a, "soft_limit", 1);
        if (x->pos > plus && x->pos > was) x->pos = plus, x->moving = x->home = 0;
        if (x->pos < minus && x->pos < was) x->pos = minus, x->moving = x->home = 0;
    }
}

static I16 begin(int a, F64 sv, F64 mv, F64 ta, F64 td)
{
    I16 e = axis_ok(a);
    if (e != OK) return e;
    if (mv == 0 && sv == 0) return E_SPEED;
    update(&ax[a]);
    ax[a].last[0] = sv; ax[a].last[1] = mv; ax[a].last[2] = ta; ax[a].last[3] = td;
    return OK;
}

static void go(AX *x, int grp, F64 L, F64 sv, F64 mv, F64 ta, F64 td)
{
    x->grp = grp; x->s0 = 0; x->snap = 0; x->home = 0; x->started = 0;
    plan(x, L, sv, mv, sv, ta, td);
    x->t0 = now(); x->moving = 1;
}

I16 mv_line(int n, const int *axes, const F64 *dist, F64 sv, F64 mv, F64 ta, F64 td)
{
    F64 L = 0;
    lock();
    for (int i = 0; i < n; i++) {
        I16 e = begin(axes[i], sv, mv, ta, td);
        if (e != OK) return unlock(e);
        L += dist[i] * dist[i];
    }
    L = sqrt(L);
    int grp = ++next_grp;
    for (int i = 0; i < n; i++) {
        AX *x = &ax[axes[i]];
        x->kind = 0; x->p0 = x->pos; x->k = L > 0 ? dist[i] / L : 0;
        x->target = x->pos + dist[i];
        go(x, grp, L, sv, mv, ta, td);
        update(x);
    }
    return unlock(OK);
}

I16 mv_rel(int a, F64 dist, F64 sv, F64 mv, F64 ta, F64 td) { return mv_line(1, &a, &dist, sv, mv, ta, td); }
I16 mv_abs(int a, F64 pos, F64 sv, F64 mv, F64 ta, F64 td) { I16 e = axis_ok(a); return e != OK ? e : mv_rel(a, pos - q_pos(a), sv, mv, ta, td); }

I16 mv_vel(int a, F64 sv, F64 mv, F64 ta)
{
    lock();
    I16 e = begin(a, sv, mv, ta, ta);
    if (e != OK) return unlock(e);
    AX *x = &ax[a];
    x->kind = 0; x->p0 = x->pos; x->k = (mv != 0 ? mv : sv) < 0 ? -1 : 1;
    go(x, ++next_grp, INFINITY, sv, mv, ta, 0);
    return unlock(OK);
}

I16 mv_home(int a, F64 sv, F64 mv, F64 ta)
{
    lock();
    I16 e = begin(a, sv, mv, ta, ta);
    if (e != OK) return unlock(e);
    AX *x = &ax[a];
    x->kind = 0; x->p0 = x->pos; x->k = x->pos > 0 ? -1 : 1; x->target = 0;
    go(x, ++next_grp, fabs(x->pos), sv, mv, ta, ta);
    x->home = 1;
    update(x);
    return unlock(OK);
}

I16 mv_dwell(int a, F64 ms)
{
    lock();
    I16 e = axis_ok(a);
    if (e != OK) return unlock(e);
    AX *x = &ax[a];
    update(x);
    x->kind = 0; x->p0 = x->pos; x->k = 0;
    go(x, ++next_grp, fabs(ms) / 1000, 1, 1, 0, 0);
    return unlock(OK);
}

I16 mv_arc(int ax_, int ay, F64 cx, F64 cy, F64 ex, F64 ey, int ccw, F64 sv, F64 mv, F64 ta, F64 td)
{
    lock();
    I16 e = begin(ax_, sv, mv, ta, td);
    if (e == OK) e = begin(ay, sv, mv, ta, td);
    if (e != OK) return unlock(e);
    AX *x = &ax[ax_], *y = &ax[ay];
    F64 r = hypot(x->pos - cx, y->pos - cy);
    if (r == 0) return unlock(OK);
    F64 a0 = atan2(y->pos - cy, x->pos - cx), a1 = atan2(ey - cy, ex - cx);
    F64 sweep = ccw ? a1 - a0 : a0 - a1;
    while (sweep <= 1e-12) sweep += 2 * M_PI;   /* end on the start point: a full circle */
    int grp = ++next_grp;
    AX *p[2] = { x, y };
    F64 c[2] = { cx, cy }, end[2] = { ex, ey };
    for (int i = 0; i < 2; i++) {
        p[i]->kind = 1 + i; p[i]->c = c[i]; p[i]->r = r; p[i]->ang0 = a0; p[i]->dir = ccw ? 1 : -1;
        p[i]->target = end[i];
        go(p[i], grp, r * sweep, sv, mv, ta, td);
        p[i]->end = end[i]; p[i]->snap = 1;
    }
    return unlock(OK);
}

I16 mv_arc_deg(int ax_, int ay, F64 cx, F64 cy, F64 deg, F64 sv, F64 mv, F64 ta)
{
    F64 x = q_pos(ax_), y = q_pos(ay), a = atan2(y - cy, x - cx) + deg * M_PI / 180, r = hypot(x - cx, y - cy);
    if (deg == 0) return OK;
    /* a sweep of 360 degrees or more ends where it started; mv_arc runs that as one full circle */
    return mv_arc(ax_, ay, cx, cy, cx + r * cos(a), cy + r * sin(a), deg > 0, sv, mv, ta, ta);
}

static void stop_one(AX *x, F64 td, F64 t)
{
    F64 v; int ph;
    F64 s = path(x, t - x->t0, &v, &ph);
    if (ph == 0) { finish(x); return; }
    x->pos = coord(x, x->s0 + s);
    x->home = 0; x->snap = 0;
    if (td <= 0 || v <= 0) { x->moving = 0; x->remain = 0; return; }
    F64 d = fmin(v * fabs(td) / 2, x->L - s);   /* a stop ends at or before the move's own end */
    x->s0 += s;
    plan(x, d, v, v, 0, 0, 2 * d / v);
    x->t0 = t;
}

I16 mv_slow_stop(int a) { F64 td = q_last(a, 3); return mv_stop(a, td > 0 ? td : q_last(a, 2)); }

I16 mv_stop(int a, F64 td)
{
    lock();
    I16 e = axis_ok(a);
    if (e != OK) return unlock(e);
    F64 t = now();
    int grp = ax[a].grp;
    if (ax[a].moving)
        for (int i = 0; i < MAXAX; i++)
            if (ax[i].moving && (i == a || (grp && ax[i].grp == grp))) stop_one(&ax[i], td, t);
    return unlock(OK);
}

/* A running move gets a new speed (reached in t seconds) or a new end; the path goes on from here. */
static I16 replan(int a, F64 vel, F64 t, int new_end, F64 end)
{
    lock();
    I16 e = axis_ok(a);
    if (e != OK) return unlock(e);
    AX *x = &ax[a];
    update(x);
    if (!x->moving) return unlock(OK);
    F64 v, t1 = now();
    int ph, grp = x->grp;
    F64 s = path(x, t1 - x->t0, &v, &ph), rest = x->L - s, vm = vel != 0 ? fabs(vel) : x->vm, ve = x->ve;
    F64 td = x->td > 0 ? x->td : x->last[3];
    if (new_end && x->kind == 0) {
        x->p0 = x->pos; x->s0 = 0; x->k = end < x->pos ? -1 : 1; x->target = end; x->snap = 0;
        plan(x, fabs(end - x->pos), v, vm, ve, x->last[2], td);
        x->t0 = t1;
        return unlock(OK);
    }
    for (int i = 0; i < MAXAX; i++) {
        AX *y = &ax[i];
        if (!y->moving || (i != a && (!grp || y->grp != grp))) continue;
        y->s0 += s;
        plan(y, rest, v, vm, ve, t, isinf(rest) ? 0 : td);
        y->t0 = t1;
    }
    return unlock(OK);
}

I16 mv_new_speed(int a, F64 vel, F64 t) { return replan(a, vel, t, 0, 0); }
I16 mv_new_target(int a, F64 pos) { return replan(a, 0, 0, 1, pos); }

I16 mv_xy(int card, int first, int absolute, F64 x, F64 y, F64 sv, F64 mv, F64 ta, F64 td)
{
    I16 e = card_ok(card);
    if (e != OK) return e;
    int a[2] = { first, first + 1 };
    F64 d[2] = { absolute ? x - q_pos(first) : x, absolute ? y - q_pos(first + 1) : y };
    return mv_line(2, a, d, sv, mv, ta, td);
}

I16 mv_xy_arc(int card, int first, int absolute, F64 cx, F64 cy, F64 ex, F64 ey, int ccw, F64 sv, F64 mv, F64 ta, F64 td)
{
    I16 e = card_ok(card);
    if (e != OK) return e;
    F64 x = absolute ? 0 : q_pos(first), y = absolute ? 0 : q_pos(first + 1);
    return mv_arc(first, first + 1, x + cx, y + cy, x + ex, y + ey, ccw, sv, mv, ta, td);
}

I16 mv_wait(int a)
{
    int gen = closed_gen;
    for (;;) {
        lock();
        I16 e = axis_ok(a);
        if (e != OK) return unlock(e);
        update(&ax[a]);
        int moving = ax[a].moving;
        pthread_mutex_unlock(&mu);
        if (!moving) return OK;
        if (gen != closed_gen) return E_CLOSED;
        nap(2);
    }
}

I16 mv_profile(F64 dist, F64 sv, F64 mv, F64 ta, F64 td, F64 *psv, F64 *pmv, F64 *pta, F64 *ptd, F64 *ptc)
{
    AX x;
    if (mv == 0 && sv == 0) return E_SPEED;
    plan(&x, fabs(dist), sv, mv, sv, ta, td);
    *psv = x.vs; *pmv = x.vm; *pta = x.ta; *ptd = x.td; *ptc = x.tc;
    return OK;
}

I16 mv_profile_s(F64 dist, F64 sv, F64 mv, F64 ta, F64 td, F64 sva, F64 svd, F64 *psv, F64 *pmv, F64 *pta, F64 *ptd,
                 F64 *psva, F64 *psvd, F64 *ptc)
{
    I16 e = mv_profile(dist, sv, mv, ta, td, psv, pmv, pta, ptd, ptc);
    *psva = fmin(fabs(sva), (*pmv - *psv) / 2);   /* the S part can not be more than half the ramp */
    *psvd = fmin(fabs(svd), (*pmv - *psv) / 2);
    return e;
}

I16 mv_prepare(int a, int absolute, F64 v, F64 sv, F64 mv, F64 ta, F64 td)
{
    lock();
    I16 e = axis_ok(a);
    if (e == OK) { ax[a].prepared = 1; ax[a].pabs = absolute; memcpy(ax[a].pv, (F64[]){ v, sv, mv, ta, td }, sizeof ax[a].pv); }
    return unlock(e);
}

I16 mv_start_prepared(void)
{
    for (int i = 0; i < CARD_AXES; i++) {
        if (!ax[i].prepared) continue;
        F64 *p = ax[i].pv;
        I16 e = ax[i].pabs ? mv_abs(i, p[0], p[1], p[2], p[3], p[4]) : mv_rel(i, p[0], p[1], p[2], p[3], p[4]);
        if (e != OK) return e;
        ax[i].prepared = 0; ax[i].started = 1;
    }
    return OK;
}

I16 mv_stop_prepared(void)
{
    for (int i = 0; i < CARD_AXES; i++)
        if (ax[i].started) mv_stop(i, ax[i].last[3]);
    return OK;
}

static F64 speed(AX *x)
{
    if (!x->moving) return 0;
    F64 v; int ph;
    F64 s = path(x, now() - x->t0, &v, &ph);
    if (x->kind == 0) return fabs(x->k) * v;
    F64 a = x->ang0 + x->dir * (x->s0 + s) / x->r;
    return v * fabs(x->kind == 1 ? sin(a) : cos(a));
}

static F64 remain(AX *x) { return !x->moving ? x->remain : isinf(x->L) ? 0 : fabs(coord(x, x->s0 + x->L) - x->pos); }

#define READ(a, expr) do { lock(); if (axis_ok(a) != OK) { pthread_mutex_unlock(&mu); return 0; } \
                           AX *x = &ax[a]; update(x); F64 r_ = (expr); pthread_mutex_unlock(&mu); return r_; } while (0)

F64 q_pos(int a) { READ(a, x->pos); }
F64 q_cmd(int a) { READ(a, x->pos + x->cmd_off); }
F64 q_target(int a) { READ(a, x->target); }
F64 q_remain(int a) { READ(a, remain(x)); }
F64 q_speed(int a) { READ(a, speed(x)); }
F64 q_last(int a, int i) { READ(a, x->last[i]); }

I16 q_busy(int a)
{
    lock();
    I16 e = axis_ok(a);
    if (e != OK) return unlock(e);
    AX *x = &ax[a];
    update(x);
    F64 v; int ph = 0;
    if (x->moving) path(x, now() - x->t0, &v, &ph);
    return unlock((I16)ph);
}

I16 q_done(int a) { I16 b = q_busy(a); return b < 0 ? b : DONE_FLAG ? b == 0 : b; }

/* Motion I/O bits where the card's screens show them (IO_PEL, IO_MEL, IO_SVON): +EL and -EL
 * (here the soft limits), SVON. Nothing is wired to the other inputs, so they read inactive. */
I32 q_io(int a)
{
    lock();
    if (axis_ok(a) != OK) return unlock(0);
    AX *x = &ax[a];
    update(x);
    I32 io = setting(a, "servo", 0) != 0 ? IO_SVON : 0;
    if (setting(a, "soft_limit_on", 0) != 0) {
        if (x->pos >= setting(a, "soft_limit", 0)) io |= IO_PEL;
        if (x->pos <= setting(a, "soft_limit", 1)) io |= IO_MEL;
    }
    pthread_mutex_unlock(&mu);
    return io;
}

static I16 shift(int a, int what, F64 v)  /* 0 position, 1 command, 2 target, 3 remaining pulses */
{
    lock();
    I16 e = axis_ok(a);
    if (e != OK) return unlock(e);
    AX *x = &ax[a];
    update(x);
    F64 d = v - x->pos;
    if (what == 0) { x->pos = v; x->cmd_off -= d; x->p0 += d; x->c += d; x->end += d; x->target += d; }
    if (what == 1) x->cmd_off = v - x->pos;
    if (what == 2) x->target = v;
    if (what == 3) x->remain = v;
    return unlock(OK);
}

I16 set_pos(int a, F64 v) { return shift(a, 0, v); }
I16 set_cmd(int a, F64 v) { return shift(a, 1, v); }
I16 set_target(int a, F64 v) { return shift(a, 2, v); }
I16 set_remain(int a, F64 v) { return shift(a, 3, v); }

I16 card_events(int card, I32 *handles)
{
    I16 e = card_ok(card);
    if (e == OK) for (int i = 0; i < CARD_AXES; i++) handles[i] = 0x810000 + card * 16 + i + 1;
    return e;
}

I16 wait_event(I32 timeout_ms)
{
    int gen = closed_gen;
    for (F64 end = now() + timeout_ms / 1000.0; timeout_ms < 0 || now() < end; nap(10))
        if (gen != closed_gen) return E_CLOSED;
    return E_TIMEOUT;
}

I16 key_set(int card, I32 old_code, I32 new_code)
{
    I16 e = card_ok(card);
    if (e != OK) return e;
    if (key_is_set && old_code != key) return E_KEY;
    key = new_code; key_is_set = 1;
    return OK;
}

I16 key_check(int card, I32 code) { I16 e = card_ok(card); return e != OK ? e : key_is_set && code == key ? OK : E_KEY; }
I16 key_reset(int card) { I16 e = card_ok(card); if (e == OK) key_is_set = 0; return e; }
