/* Stand-in for kernel32 (not Windows' library): only the calls the program declares in Global.vb
 * and makes, with the Windows behaviour its callers rely on. GetSystemDirectoryA names the folder
 * that holds this library and the card stand-ins; the profile calls read and write real INI files
 * (backslashes in paths become slashes); CreateThread runs the routine on a new thread. The only
 * waitable objects the program has are the card interrupt events, and those never fire. */
#define _GNU_SOURCE
#include <dlfcn.h>
#include <limits.h>
#include <pthread.h>
#include <stdint.h>
#include <stdio.h>
#include <stdlib.h>
#include <string.h>
#include <strings.h>
#include <time.h>
#include <unistd.h>

#define API __attribute__((visibility("default")))
#define WAIT_TIMEOUT 0x102
#define WAIT_FAILED (-1)
/* The program's Integer overloads pass 0 where the API takes a string; only the low 32 bits of
 * such an argument are set, so a null string is recognised by those. */
#define ABSENT(p) ((uint32_t)(uintptr_t)(p) == 0)

static pthread_mutex_t mu = PTHREAD_MUTEX_INITIALIZER;
static int32_t next_handle = 0x100;

API int32_t GetSystemDirectoryA(char *buf, int32_t size)
{
    Dl_info info;
    char dir[PATH_MAX];
    if (!dladdr((void *)GetSystemDirectoryA, &info) || !realpath(info.dli_fname, dir)) return 0;
    *strrchr(dir, '/') = 0;
    int32_t n = (int32_t)strlen(dir);
    if (n + 1 > size) {
        /* A Windows system folder is short, and the program passes a 64-character buffer: a longer
         * folder is named through a short link to it in /tmp. */
        static char link[32];
        uint32_t h = 5381;
        for (const char *p = dir; *p; p++) h = h * 33 + (unsigned char)*p;
        snprintf(link, sizeof link, "/tmp/mc%08x", h);
        symlink(dir, link);
        strcpy(dir, link);
        n = (int32_t)strlen(dir);
    }
    if (n + 1 > size) return n + 1;   /* too small: the size needed, buffer untouched */
    memcpy(buf, dir, n + 1);
    return n;
}

/* ---- INI files: a file is read into lines, looked up or changed, and written back whole ---- */

typedef struct { char **line; int n; } Lines;

static char *unix_path(const char *p)
{
    char *s = strdup(p);
    for (char *c = s; *c; c++) if (*c == '\\') *c = '/';
    return s;
}

static Lines load(const char *file)
{
    Lines l = { 0, 0 };
    char *path = unix_path(file), buf[4096];
    FILE *f = fopen(path, "r");
    free(path);
    if (!f) return l;
    while (fgets(buf, sizeof buf, f)) {
        buf[strcspn(buf, "\r\n")] = 0;
        l.line = realloc(l.line, (l.n + 1) * sizeof *l.line);
        l.line[l.n++] = strdup(buf);
    }
    fclose(f);
    return l;
}

static void drop(Lines *l) { for (int i = 0; i < l->n; i++) free(l->line[i]); free(l->line); }

static char *trim(char *s)
{
    while (*s == ' ' || *s == '\t') s++;
    char *e = s + strlen(s);
    while (e > s && (e[-1] == ' ' || e[-1] == '\t')) *--e = 0;
    return s;
}

/* Section name of a "[name]" line into out, or 0. */
static int section(const char *line, char *out, size_t size)
{
    char tmp[4096];
    snprintf(tmp, sizeof tmp, "%s", line);
    char *t = trim(tmp), *e = strchr(t, ']');
    if (*t != '[' || !e) return 0;
    *e = 0;
    snprintf(out, size, "%s", trim(t + 1));
    return 1;
}

/* Key of a "key=value" line into out (value pointer into line returned), or 0. */
static char *entry(const char *line, char *out, size_t size)
{
    const char *eq = strchr(line, '=');
    if (!eq || *line == ';') return 0;
    char tmp[4096];
    snprintf(tmp, sizeof tmp, "%.*s", (int)(eq - line), line);
    snprintf(out, size, "%s", trim(tmp));
    return (char *)eq + 1;
}

/* Copies a list of names, each ended by a 0, the list by another 0; Windows' count on overflow. */
static int32_t put_list(char *ret, int32_t size, char **names, int n)
{
    int32_t used = 0;
    if (size < 2) { if (size == 1) ret[0] = 0; return 0; }
    for (int i = 0; i < n; i++) {
        int32_t len = (int32_t)strlen(names[i]);
        if (used + len + 2 > size) {
            memcpy(ret + used, names[i], size - 2 - used);
            ret[size - 2] = ret[size - 1] = 0;
            return size - 2;
        }
        memcpy(ret + used, names[i], len + 1);
        used += len + 1;
    }
    ret[used] = 0;
    return used;
}

API int32_t GetPrivateProfileStringA(const char *app, const char *key, const char *def, char *ret, int32_t size,
                                     const char *file)
{
    if (size <= 0) return 0;
    pthread_mutex_lock(&mu);
    Lines l = load(file);
    char name[4096], *list[4096], *value = 0, kbuf[4096];
    int n = 0, in = 0;
    /* Windows ignores the spaces around a key name, as it does around the names in the file. */
    if (!ABSENT(key)) { snprintf(kbuf, sizeof kbuf, "%s", key); key = trim(kbuf); }
    for (int i = 0; i < l.n && !value; i++) {
        char *v;
        if (section(l.line[i], name, sizeof name)) {
            in = !ABSENT(app) && !strcasecmp(name, app);
            if (ABSENT(app) && n < 4096) list[n++] = strdup(name);
        } else if (in && (v = entry(l.line[i], name, sizeof name))) {
            if (ABSENT(key)) { if (n < 4096) list[n++] = strdup(name); }
            else if (!strcasecmp(name, key)) value = v;
        }
    }
    int32_t r;
    if (ABSENT(app) || ABSENT(key)) {
        r = put_list(ret, size, list, n);
        while (n) free(list[--n]);
    } else {
        char tmp[4096];
        snprintf(tmp, sizeof tmp, "%s", value ? value : ABSENT(def) ? "" : def);
        char *v = trim(tmp);
        size_t len = strlen(v);
        if (value && len >= 2 && (v[0] == '"' || v[0] == '\'') && v[len - 1] == v[0]) { v[len - 1] = 0; v++; len -= 2; }
        if ((int32_t)len > size - 1) len = size - 1;
        memcpy(ret, v, len);
        ret[len] = 0;
        r = (int32_t)len;
    }
    drop(&l);
    pthread_mutex_unlock(&mu);
    return r;
}

static void add(Lines *l, int at, const char *text)
{
    l->line = realloc(l->line, (l->n + 1) * sizeof *l->line);
    memmove(l->line + at + 1, l->line + at, (l->n - at) * sizeof *l->line);
    l->line[at] = strdup(text);
    l->n++;
}

/* Sets key=value in section app (a new key goes after the section's last entry, a new section at
 * the end); a null value deletes the key, a null key the whole section. */
API int32_t WritePrivateProfileStringA(const char *app, const char *key, const char *value, const char *file)
{
    if (ABSENT(app)) return 0;
    pthread_mutex_lock(&mu);
    Lines l = load(file), out = { 0, 0 };
    int setting = !ABSENT(key) && !ABSENT(value), in = 0, found = 0, done = 0, after = 0;
    char name[4096], kv[8192], tmp[4096], kbuf[4096];
    if (!ABSENT(key)) { snprintf(kbuf, sizeof kbuf, "%s", key); key = trim(kbuf); }
    if (setting) snprintf(kv, sizeof kv, "%s=%s", key, value);
    for (int i = 0; i < l.n; i++) {
        if (section(l.line[i], name, sizeof name)) {
            if (in && setting && !done) { add(&out, after, kv); done = 1; }
            in = !strcasecmp(name, app);
            found |= in;
            if (in && ABSENT(key)) continue;
            add(&out, out.n, l.line[i]);
            after = out.n;
            continue;
        }
        if (in && ABSENT(key)) continue;
        if (in && entry(l.line[i], name, sizeof name) && !strcasecmp(name, key)) {
            if (setting && !done) { add(&out, out.n, kv); after = out.n; }
            done = 1;
            continue;
        }
        add(&out, out.n, l.line[i]);
        snprintf(tmp, sizeof tmp, "%s", l.line[i]);
        if (in && *trim(tmp)) after = out.n;
    }
    if (in && setting && !done) { add(&out, after, kv); done = 1; }
    if (!found && setting) { snprintf(tmp, sizeof tmp, "[%s]", app); add(&out, out.n, tmp); add(&out, out.n, kv); }
    char *path = unix_path(file);
    FILE *f = (setting || found) ? fopen(path, "w") : 0;
    for (int i = 0; f && i < out.n; i++) fprintf(f, "%s\r\n", out.line[i]);
    int32_t ok = f || !(setting || found);
    if (f) fclose(f);
    free(path); drop(&l); drop(&out);
    pthread_mutex_unlock(&mu);
    return ok;
}

/* ---- threads and waits ---- */

typedef int32_t (*Routine)(int32_t);
typedef struct { Routine run; int32_t arg; } Job;

static void *start(void *p)
{
    Job job = *(Job *)p;
    free(p);
    job.run(job.arg);
    return 0;
}

API int32_t CreateThread(int32_t attributes, int32_t stack, Routine run, int32_t arg, int32_t flags, int32_t *thread_id)
{
    pthread_t t;
    Job *job = malloc(sizeof *job);
    job->run = run; job->arg = arg;
    if (pthread_create(&t, 0, start, job)) { free(job); return 0; }
    pthread_detach(t);
    pthread_mutex_lock(&mu);
    int32_t h = next_handle++;
    pthread_mutex_unlock(&mu);
    if (thread_id) *thread_id = h;
    return h;
}

API int32_t CloseHandle(int32_t h) { return h != 0; }
API int32_t ResetEvent(int32_t h) { return h != 0; }

/* Nothing the program waits on is ever signalled, so the wait ends by its time-out; a negative
 * time-out (INFINITE) never ends. */
API int32_t WaitForMultipleObjects(int32_t n, const int32_t *handles, int32_t all, int32_t ms)
{
    if (n <= 0 || n > 64) return WAIT_FAILED;
    for (int i = 0; i < n; i++) if (!handles[i]) return WAIT_FAILED;
    struct timespec t = { ms / 1000, (ms % 1000) * 1000000L };
    do nanosleep(&t, 0); while (ms < 0);
    return WAIT_TIMEOUT;
}
