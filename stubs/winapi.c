/*
 * Stand-in for the Windows DLLs that Module1 binds through Declare (kernel32, user32, mpr),
 * which Linux lacks. Built as libkernel32.so, libuser32.so and libmpr.so beside the .exe, where
 * Mono looks for them. Only the functions the program calls:
 *   kernel32: GetModuleFileNameA, GetPrivateProfileStringA, GetPrivateProfileIntA,
 *             GetLocaleInfoA, GetTempPathA, GetTempFileNameA
 *   user32:   WinHelpA, GetActiveWindow   (the help viewer is a host program: reported only)
 *   mpr:      WNetConnectionDialog        (the system's connection dialog: reported only)
 * Paths come in the program's backslash form and are mapped to the file system's.
 */
#define _GNU_SOURCE
#include <ctype.h>
#include <dlfcn.h>
#include <errno.h>
#include <fcntl.h>
#include <langinfo.h>
#include <limits.h>
#include <locale.h>
#include <stdio.h>
#include <stdlib.h>
#include <string.h>
#include <strings.h>
#include <unistd.h>

#define LOCALE_SABBREVCTRYNAME 7

static void native_path(const char *in, char *out, size_t size)
{
    size_t i;
    for (i = 0; in[i] && i + 1 < size; i++)
        out[i] = in[i] == '\\' ? '/' : in[i];
    out[i] = 0;
}

/* Copies text into buf of size characters, cut to fit with its NUL; returns the count copied. */
static unsigned copy_out(const char *text, char *buf, unsigned size)
{
    size_t n = strlen(text);
    if (!buf || size == 0)
        return 0;
    if (n > size - 1)
        n = size - 1;
    memcpy(buf, text, n);
    buf[n] = 0;
    return (unsigned)n;
}

/*
 * The path of the program's .exe in backslash form: the folder is the one Mono loaded this
 * library from, beside the .exe whose Declare binds it; the name is that of the .exe mono runs
 * (the first argument that names one).
 */
unsigned GetModuleFileNameA(void *module, char *buf, unsigned size)
{
    char cmdline[8192], path[PATH_MAX], *arg, *end, *name = "", *slash;
    ssize_t len = 0;
    Dl_info self;
    int fd = open("/proc/self/cmdline", O_RDONLY);
    (void)module;
    if (fd >= 0) {
        len = read(fd, cmdline, sizeof cmdline - 1);
        close(fd);
    }
    for (arg = cmdline, end = cmdline + (len > 0 ? len : 0); arg < end && !*name; arg += strlen(arg) + 1) {
        size_t n = strlen(arg);
        if (n > 4 && strcasecmp(arg + n - 4, ".exe") == 0)
            name = (slash = strrchr(arg, '/')) ? slash + 1 : arg;
    }
    if (!*name || !dladdr((void *)GetModuleFileNameA, &self) || !realpath(self.dli_fname, path))
        return 0;
    if ((slash = strrchr(path, '/')))
        snprintf(slash + 1, sizeof path - (size_t)(slash + 1 - path), "%s", name);
    for (arg = path; *arg; arg++)
        if (*arg == '/')
            *arg = '\\';
    return copy_out(path, buf, size);
}

static char *trim(char *s)
{
    char *e;
    while (isspace((unsigned char)*s))
        s++;
    e = s + strlen(s);
    while (e > s && isspace((unsigned char)e[-1]))
        *--e = 0;
    return s;
}

/* Finds key in section of the ini file, both matched without case and surrounding blanks. */
static int ini_lookup(const char *section, const char *key, const char *file, char *value, size_t size)
{
    char path[PATH_MAX], line[4096], want_section[1024], want_key[1024], *s, *eq;
    int in_section = 0, found = 0;
    FILE *f;
    if (!section || !key || !file)
        return 0;
    native_path(file, path, sizeof path);
    if (!(f = fopen(path, "r")))
        return 0;
    snprintf(want_section, sizeof want_section, "%s", section);
    snprintf(want_key, sizeof want_key, "%s", key);
    while (!found && fgets(line, sizeof line, f)) {
        s = trim(line);
        if (*s == '[') {
            char *close = strchr(s, ']');
            if (close)
                *close = 0;
            in_section = strcasecmp(trim(s + 1), trim(want_section)) == 0;
        } else if (in_section && *s != ';' && (eq = strchr(s, '='))) {
            *eq = 0;
            if (strcasecmp(trim(s), trim(want_key)) == 0) {
                char *v = trim(eq + 1);
                size_t n = strlen(v);
                /* Windows drops one pair of surrounding quotes. */
                if (n >= 2 && (v[0] == '"' || v[0] == '\'') && v[n - 1] == v[0]) {
                    v[n - 1] = 0;
                    v++;
                }
                snprintf(value, size, "%s", v);
                found = 1;
            }
        }
    }
    fclose(f);
    return found;
}

unsigned GetPrivateProfileStringA(const char *section, const char *key, const char *def,
                                  char *buf, unsigned size, const char *file)
{
    char value[4096], fallback[4096];
    if (ini_lookup(section, key, file, value, sizeof value))
        return copy_out(value, buf, size);
    snprintf(fallback, sizeof fallback, "%s", def ? def : "");
    return copy_out(trim(fallback), buf, size);
}

unsigned GetPrivateProfileIntA(const char *section, const char *key, int def, const char *file)
{
    char value[4096];
    if (!ini_lookup(section, key, file, value, sizeof value))
        return (unsigned)def;
    return (unsigned)strtol(value, NULL, 0);
}

/* The user's locale is the environment's (LC_ALL, then LC_ADDRESS, then LANG). */
int GetLocaleInfoA(unsigned locale, unsigned type, char *buf, int size)
{
    const char *names[] = {"LC_ALL", "LC_ADDRESS", "LANG"}, *name = NULL, *text;
    locale_t loc;
    int i, n;
    (void)locale;
    for (i = 0; i < 3 && !(name && *name); i++)
        name = getenv(names[i]);
    if (type != LOCALE_SABBREVCTRYNAME || !name || !*name)
        return 0;
    if (!(loc = newlocale(LC_ADDRESS_MASK, name, (locale_t)0)))
        return 0;
    text = nl_langinfo_l(_NL_ADDRESS_COUNTRY_AB3, loc);
    n = (int)strlen(text) + 1;
    if (size > 0)
        n = (int)copy_out(text, buf, (unsigned)size) + 1;
    freelocale(loc);
    return n > 1 ? n : 0;
}

unsigned GetTempPathA(unsigned size, char *buf)
{
    char path[PATH_MAX];
    const char *dir = getenv("TMPDIR");
    snprintf(path, sizeof path, "%s", dir && *dir ? dir : "/tmp");
    if (path[strlen(path) - 1] != '/')
        strcat(path, "/");
    return copy_out(path, buf, size);
}

/* Creates <path><first 3 of prefix><hex number>.tmp, a new file, and returns its number. */
unsigned GetTempFileNameA(const char *dir, const char *prefix, unsigned unique, char *buf)
{
    char base[PATH_MAX], name[PATH_MAX];
    unsigned number = unique ? unique : ((unsigned)getpid() ^ (unsigned)rand()) & 0xFFFF;
    int tries, fd;
    native_path(dir, base, sizeof base);
    if (base[0] && base[strlen(base) - 1] != '/')
        strcat(base, "/");
    for (tries = 0; tries < 65536; tries++, number = (number + 1) & 0xFFFF) {
        if (!number)
            continue;
        snprintf(name, sizeof name, "%s%.3s%X.tmp", base, prefix ? prefix : "", number);
        if (unique) {
            strcpy(buf, name);
            return unique;
        }
        fd = open(name, O_CREAT | O_EXCL | O_WRONLY, 0600);
        if (fd >= 0) {
            close(fd);
            strcpy(buf, name);
            return number;
        }
        if (errno != EEXIST)
            return 0;
    }
    return 0;
}

int WinHelpA(void *window, const char *file, unsigned command, unsigned long data)
{
    (void)window;
    fprintf(stderr, "WinHelp: %s command %u data %lu\n", file ? file : "", command, data);
    return 1;
}

void *GetActiveWindow(void)
{
    return NULL;
}

/* The user closes the dialog without connecting a drive: Windows answers -1. */
unsigned WNetConnectionDialog(void *window, unsigned type)
{
    (void)window;
    fprintf(stderr, "WNetConnectionDialog: resource type %u\n", type);
    return 0xFFFFFFFFu;
}
