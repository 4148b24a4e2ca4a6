/*
 * Stand-in for the Windows kernel32 and user32 calls that NEA01 declares (Mono has no such DLLs
 * on Linux; NEA01.exe.config maps "kernel32" and "user32" to this libwin32.so):
 *   GetPrivateProfileStringA, GetPrivateProfileIntA  read real ini files (UTF-8, as Mono marshals
 *                                                     ANSI strings as UTF-8)
 *   GetProfileStringA                                 the same on win.ini, whose path is taken
 *                                                     from the environment variable NEA01_WININI
 *   Sleep, OpenProcess, GetExitCodeProcess,
 *   CloseHandle                                       work on Linux process ids through /proc
 *   GetActiveWindow                                   the X window that has the input focus
 * Paths may arrive with Windows separators ('\'); they are read with '/'.
 */
#include <dlfcn.h>
#include <stdint.h>
#include <stdio.h>
#include <stdlib.h>
#include <string.h>
#include <strings.h>
#include <time.h>
#include <unistd.h>

#define STILL_ACTIVE 259
#define MAX_HANDLES 64

/* ---- ini files ---------------------------------------------------------------------------- */

static char *trim(char *s)
{
    char *e;
    while (*s == ' ' || *s == '\t')
        s++;
    e = s + strlen(s);
    while (e > s && (e[-1] == ' ' || e[-1] == '\t' || e[-1] == '\r' || e[-1] == '\n'))
        e--;
    *e = '\0';
    return s;
}

static char *unix_path(const char *path)
{
    char *p, *s = strdup(path);
    for (p = s; *p; p++)
        if (*p == '\\')
            *p = '/';
    return s;
}

/* Mono passes a VB Declare's ByVal String as a buffer and, on return, reads the caller's string
 * back from its first Length bytes (Length counted in UTF-16 characters). With Japanese text
 * those bytes end inside a UTF-8 character and Mono throws, so the bytes from the start of that
 * character up to Length are set to NUL. Called on each such input once it has been read. */
static void vb_byval_string_done(char *s)
{
    size_t units = 0, cut, i;

    if (s == NULL)
        return;
    for (i = 0; s[i]; i++)
        if (((unsigned char)s[i] & 0xC0) != 0x80)
            units += (unsigned char)s[i] >= 0xF0 ? 2 : 1;
    cut = units;
    while (cut > 0 && ((unsigned char)s[cut] & 0xC0) == 0x80)
        cut--;
    memset(s + cut, 0, units - cut);
}

/* Copies the value of [app] key= from the ini file into out (malloc'd); 0 when not found. */
static int ini_lookup(const char *app, const char *key, const char *file, char **out)
{
    char line[4096], *path, *s, *eq;
    int in_section = 0, first = 1;
    FILE *f;

    if (app == NULL || key == NULL || file == NULL)
        return 0;
    path = unix_path(file);
    f = fopen(path, "r");
    free(path);
    if (f == NULL)
        return 0;
    while (fgets(line, sizeof line, f) != NULL) {
        s = line;
        if (first && (unsigned char)s[0] == 0xEF && (unsigned char)s[1] == 0xBB && (unsigned char)s[2] == 0xBF)
            s += 3;
        first = 0;
        s = trim(s);
        if (*s == '[') {
            char *end = strchr(s, ']');
            if (end != NULL) {
                *end = '\0';
                in_section = strcasecmp(trim(s + 1), app) == 0;
            }
            continue;
        }
        if (!in_section || *s == ';' || (eq = strchr(s, '=')) == NULL)
            continue;
        *eq = '\0';
        if (strcasecmp(trim(s), key) == 0) {
            *out = strdup(trim(eq + 1));
            fclose(f);
            return 1;
        }
    }
    fclose(f);
    return 0;
}

/* Windows copies at most nSize-1 characters and a NUL, and returns the number copied. A cut
 * never splits a UTF-8 character. */
static int copy_out(const char *value, char *buf, int size)
{
    int n = (int)strlen(value);
    if (buf == NULL || size <= 0)
        return 0;
    if (n > size - 1) {
        n = size - 1;
        while (n > 0 && ((unsigned char)value[n] & 0xC0) == 0x80)
            n--;
    }
    memcpy(buf, value, n);
    buf[n] = '\0';
    return n;
}

int GetPrivateProfileStringA(const char *app, const char *key, const char *def, char *buf, int size,
                             const char *file)
{
    char *value = NULL, *d;
    int n;

    if (ini_lookup(app, key, file, &value)) {
        n = copy_out(value, buf, size);
        free(value);
        return n;
    }
    d = strdup(def != NULL ? def : "");
    n = copy_out(trim(d), buf, size);
    free(d);
    return n;
}

int GetPrivateProfileIntA(char *app, char *key, int def, char *file)
{
    char *value = NULL;
    int n = def;

    if (ini_lookup(app, key, file, &value)) {
        n = (int)strtol(value, NULL, 10);
        free(value);
    }
    vb_byval_string_done(app);
    vb_byval_string_done(key);
    vb_byval_string_done(file);
    return n;
}

int GetProfileStringA(char *app, char *key, char *def, char *buf, int size)
{
    int n = GetPrivateProfileStringA(app, key, def, buf, size, getenv("NEA01_WININI"));

    vb_byval_string_done(app);
    vb_byval_string_done(key);
    vb_byval_string_done(def);
    return n;
}

/* ---- processes ------------------------------------------------------------------------------ */

static struct {
    int pid;
    int exit_code;
} handles[MAX_HANDLES];

void Sleep(int ms)
{
    struct timespec ts;
    ts.tv_sec = ms / 1000;
    ts.tv_nsec = (long)(ms % 1000) * 1000000L;
    nanosleep(&ts, NULL);
}

/* Field 3 of /proc/<pid>/stat is the state, field 52 the exit status of a zombie (as waitpid
 * gives it). Returns 0 when the process is gone. */
static int proc_state(int pid, char *state, int *status)
{
    char path[64], buf[1024], *p;
    int field;
    FILE *f;

    snprintf(path, sizeof path, "/proc/%d/stat", pid);
    if ((f = fopen(path, "r")) == NULL)
        return 0;
    p = fgets(buf, sizeof buf, f);
    fclose(f);
    if (p == NULL || (p = strrchr(buf, ')')) == NULL)
        return 0;
    *state = p[2];
    *status = 0;
    for (field = 2; *p && field < 52; p++)
        if (*p == ' ')
            field++;
    if (field == 52)
        *status = atoi(p);
    return 1;
}

int OpenProcess(int access, int inherit, int pid)
{
    char state;
    int i, status;

    (void)access;
    (void)inherit;
    if (pid <= 0 || !proc_state(pid, &state, &status))
        return 0;
    for (i = 0; i < MAX_HANDLES; i++)
        if (handles[i].pid == 0) {
            handles[i].pid = pid;
            handles[i].exit_code = STILL_ACTIVE;
            return i + 1;
        }
    return 0;
}

int GetExitCodeProcess(int h, int *code)
{
    char state;
    int status;

    if (h < 1 || h > MAX_HANDLES || handles[h - 1].pid == 0)
        return 0;
    if (handles[h - 1].exit_code == STILL_ACTIVE) {
        if (!proc_state(handles[h - 1].pid, &state, &status))
            handles[h - 1].exit_code = 0; /* already reaped by its parent: status unknown */
        else if (state == 'Z' || state == 'X')
            handles[h - 1].exit_code = (status >> 8) & 0xFF;
    }
    *code = handles[h - 1].exit_code;
    return 1;
}

int CloseHandle(int h)
{
    if (h < 1 || h > MAX_HANDLES || handles[h - 1].pid == 0)
        return 0;
    handles[h - 1].pid = 0;
    return 1;
}

/* ---- windows -------------------------------------------------------------------------------- */

int64_t GetActiveWindow(void)
{
    void *(*open_display)(const char *);
    int (*get_focus)(void *, unsigned long *, int *);
    int (*close_display)(void *);
    unsigned long window = 0;
    int revert;
    void *x11, *display;

    if ((x11 = dlopen("libX11.so.6", RTLD_LAZY)) == NULL)
        return 0;
    open_display = (void *(*)(const char *))dlsym(x11, "XOpenDisplay");
    get_focus = (int (*)(void *, unsigned long *, int *))dlsym(x11, "XGetInputFocus");
    close_display = (int (*)(void *))dlsym(x11, "XCloseDisplay");
    if (open_display && get_focus && close_display && (display = open_display(NULL)) != NULL) {
        get_focus(display, &window, &revert);
        close_display(display);
    }
    dlclose(x11);
    return window > 1 ? (int64_t)window : 0; /* None (0) and PointerRoot (1) are no window */
}
