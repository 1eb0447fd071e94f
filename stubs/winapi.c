/* Stands in for the kernel32 and user32 calls the program declares: INI files
   (Get/WritePrivateProfileStringA), waiting for a started process, and FindWindowA on X. */

#include <ctype.h>
#include <stdio.h>
#include <stdlib.h>
#include <string.h>
#include <strings.h>
#include <time.h>
#include <X11/Xlib.h>
#include <X11/Xatom.h>

/* ---------- INI files ---------- */

static char *unix_path(const char *p)
{
    char *s = strdup(p), *c;
    for (c = s; *c; c++)
        if (*c == '\\') *c = '/';
    return s;
}

static char *read_file(const char *path, long *len)
{
    FILE *f = fopen(path, "rb");
    char *buf;
    *len = 0;
    if (!f) return NULL;
    fseek(f, 0, SEEK_END);
    *len = ftell(f);
    fseek(f, 0, SEEK_SET);
    buf = malloc(*len + 1);
    *len = (long)fread(buf, 1, *len, f);
    buf[*len] = 0;
    fclose(f);
    return buf;
}

/* Bounds of [a, b) after trimming blanks (and a trailing CR). */
static void trim(const char **a, const char **b)
{
    while (*a < *b && isspace((unsigned char)**a)) (*a)++;
    while (*b > *a && isspace((unsigned char)(*b)[-1])) (*b)--;
}

static int same(const char *a, const char *b, const char *name)
{
    return (size_t)(b - a) == strlen(name) && strncasecmp(a, name, b - a) == 0;
}

/* One pass over the text. Sets the offsets of:
   sec_end  - just past the last non-blank line of the section (-1 when there is no such section),
   val_from / val_to - the trimmed value of the key (-1 when the key is absent). */
struct hit { long sec_end, val_from, val_to; };

static struct hit find(const char *text, long len, const char *section, const char *key)
{
    struct hit h = { -1, -1, -1 };
    int in_sec = 0;
    long pos = 0;
    while (pos < len) {
        const char *line = text + pos;
        const char *nl = memchr(line, '\n', len - pos);
        long next = nl ? (nl - text) + 1 : len;
        const char *a = line, *b = nl ? nl : text + len;
        trim(&a, &b);
        if (a < b && *a == '[') {
            const char *c = memchr(a, ']', b - a), *s = a + 1;
            if (!c) c = b;
            trim(&s, &c);
            in_sec = same(s, c, section);
            if (in_sec && h.sec_end < 0) h.sec_end = next;
        } else if (in_sec && a < b) {
            const char *eq = memchr(a, '=', b - a);
            h.sec_end = next;
            if (eq && h.val_from < 0) {
                const char *k1 = a, *k2 = eq, *v1 = eq + 1, *v2 = b;
                trim(&k1, &k2);
                if (same(k1, k2, key)) {
                    trim(&v1, &v2);
                    h.val_from = v1 - text;
                    h.val_to = v2 - text;
                }
            }
        }
        pos = next;
    }
    return h;
}

/* The caller cuts the returned string at the count. Mono's ANSI strings are UTF-8 here, so the
   count is in .NET chars (UTF-16 units), not bytes. */
static int chars(const char *s, long n)
{
    int c = 0;
    long i;
    for (i = 0; i < n; i++) {
        unsigned char b = s[i];
        if ((b & 0xC0) != 0x80) c++;
        if (b >= 0xF0) c++;
    }
    return c;
}

int GetPrivateProfileStringA(const char *section, const char *key, const char *def,
                             char *out, int size, const char *file)
{
    char *path = unix_path(file);
    long len, n;
    char *text = read_file(path, &len);
    const char *src = def;
    free(path);
    n = strlen(def);
    if (text) {
        struct hit h = find(text, len, section, key);
        if (h.val_from >= 0) {
            src = text + h.val_from;
            n = h.val_to - h.val_from;
        }
    }
    if (n > size - 1) {
        n = size - 1;
        while (n > 0 && (src[n] & 0xC0) == 0x80) n--;
    }
    memcpy(out, src, n);
    out[n] = 0;
    free(text);
    return chars(out, n);
}

int WritePrivateProfileStringA(const char *section, const char *key, const char *value,
                               const char *file)
{
    char *path = unix_path(file);
    long len;
    char *text = read_file(path, &len);
    struct hit h;
    FILE *f;
    if (!text) {
        text = strdup("");
        len = 0;
    }
    h = find(text, len, section, key);
    f = fopen(path, "wb");
    free(path);
    if (!f) {
        free(text);
        return 0;
    }
    if (h.val_from >= 0) {
        /* same line, same key spelling, new value */
        fwrite(text, 1, h.val_from, f);
        fputs(value, f);
        fwrite(text + h.val_to, 1, len - h.val_to, f);
    } else if (h.sec_end >= 0) {
        /* after the last line of the section */
        fwrite(text, 1, h.sec_end, f);
        if (text[h.sec_end - 1] != '\n') fputc('\n', f);
        fprintf(f, "%s=%s\n", key, value);
        fwrite(text + h.sec_end, 1, len - h.sec_end, f);
    } else {
        fwrite(text, 1, len, f);
        if (len > 0 && text[len - 1] != '\n') fputc('\n', f);
        fprintf(f, "[%s]\n%s=%s\n", section, key, value);
    }
    free(text);
    return fclose(f) == 0 ? 1 : 0;
}

/* ---------- processes ---------- */

/* The handle is the process id itself. */
int OpenProcess(int access, int inherit, int pid)
{
    return pid;
}

/* Running means /proc/<pid> exists and is not a zombie (Mono may reap the child itself,
   so waitpid is not used here). */
static int running(int pid)
{
    char name[64], buf[512], *p;
    FILE *f;
    size_t n;
    snprintf(name, sizeof name, "/proc/%d/stat", pid);
    f = fopen(name, "r");
    if (!f) return 0;
    n = fread(buf, 1, sizeof buf - 1, f);
    fclose(f);
    buf[n] = 0;
    p = strrchr(buf, ')');
    return !(p && p[1] == ' ' && (p[2] == 'Z' || p[2] == 'X'));
}

static long now_ms(void)
{
    struct timespec t;
    clock_gettime(CLOCK_MONOTONIC, &t);
    return t.tv_sec * 1000L + t.tv_nsec / 1000000L;
}

/* 0 = WAIT_OBJECT_0 (process ended), 258 = WAIT_TIMEOUT; -1 (INFINITE) waits without limit. */
int WaitForSingleObject(int handle, int ms)
{
    long start = now_ms();
    struct timespec step = { 0, 20 * 1000000L };
    while (running(handle)) {
        if (ms != -1 && now_ms() - start >= (unsigned int)ms) return 258;
        nanosleep(&step, NULL);
    }
    return 0;
}

int CloseHandle(int handle)
{
    return 1;
}

/* ---------- windows ---------- */

static int quiet(Display *d, XErrorEvent *e)
{
    return 0;
}

static int has_title(Display *d, Window w, const char *title)
{
    Atom utf8 = XInternAtom(d, "UTF8_STRING", False);
    Atom net_name = XInternAtom(d, "_NET_WM_NAME", False);
    Atom type;
    int format, found = 0;
    unsigned long n, after;
    unsigned char *data = NULL;
    char *name = NULL;
    if (XGetWindowProperty(d, w, net_name, 0, 1024, False, utf8, &type, &format, &n, &after,
                           &data) == Success && data) {
        found = type == utf8 && strcasecmp((char *)data, title) == 0;
        XFree(data);
    }
    if (!found && XFetchName(d, w, &name) && name) {
        found = strcasecmp(name, title) == 0;
        XFree(name);
    }
    return found;
}

static int has_wm_state(Display *d, Window w)
{
    Atom wm_state = XInternAtom(d, "WM_STATE", False);
    Atom type = None;
    int format;
    unsigned long n, after;
    unsigned char *data = NULL;
    XGetWindowProperty(d, w, wm_state, 0, 0, False, AnyPropertyType, &type, &format, &n,
                       &after, &data);
    if (data) XFree(data);
    return type != None;
}

/* The client window (the one with WM_STATE) under a window manager's frame, a few levels down. */
static Window client_below(Display *d, Window w, int depth)
{
    Window root, parent, *kids = NULL, found = 0;
    unsigned int n, i;
    if (has_wm_state(d, w)) return w;
    if (depth == 0 || !XQueryTree(d, w, &root, &parent, &kids, &n)) return 0;
    for (i = 0; i < n && !found; i++)
        found = client_below(d, kids[i], depth - 1);
    if (kids) XFree(kids);
    return found;
}

/* Top-level windows only: each child of the root, or the client window inside it when a
   window manager has framed it. The class name is not compared (the program passes none). */
int FindWindowA(const char *class_name, const char *title)
{
    Display *d = XOpenDisplay(NULL);
    Window root, parent, *kids = NULL, w;
    unsigned int n, i;
    int result = 0;
    int (*old)(Display *, XErrorEvent *);
    if (!d) return 0;
    old = XSetErrorHandler(quiet);
    if (XQueryTree(d, DefaultRootWindow(d), &root, &parent, &kids, &n)) {
        for (i = 0; i < n && !result; i++) {
            w = client_below(d, kids[i], 3);
            if (!w) w = kids[i];
            if (has_title(d, w, title)) result = (int)w;
        }
        if (kids) XFree(kids);
    }
    XSync(d, False);
    XSetErrorHandler(old);
    XCloseDisplay(d);
    return result;
}
