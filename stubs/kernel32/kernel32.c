/* Stand-in for kernel32's INI-file functions (GetPrivateProfileStringA, GetPrivateProfileSectionA,
   WritePrivateProfileStringA, WritePrivateProfileSectionA) and locale settings (GetSystemDefaultLCID,
   SetLocaleInfoA, GetLocaleInfoA) for Mono on Linux, in plain C. */
#define _GNU_SOURCE
#include <ctype.h>
#include <dirent.h>
#include <pthread.h>
#include <stdio.h>
#include <stdlib.h>
#include <string.h>
#include <strings.h>
#include <sys/stat.h>

typedef struct { char **line; int n, cap, crlf; } ini_t;

static pthread_mutex_t lock = PTHREAD_MUTEX_INITIALIZER;

/* A Windows path here: backslashes become slashes, and a part that does not exist as written is
   matched without regard to case in its folder, as MONO_IOMAP=all does for the managed code. */
static void unix_path(const char *in, char *out, size_t size)
{
    char part[4096];
    struct stat st;
    size_t o = 0;
    const char *p = in;
    out[0] = 0;
    while (*p) {
        size_t k = 0;
        while (*p && *p != '/' && *p != '\\' && k < sizeof part - 1) part[k++] = *p++;
        part[k] = 0;
        if (*p) p++;
        if (k == 0) { if (o == 0) { out[o++] = '/'; out[o] = 0; } continue; }
        if (o && out[o - 1] != '/' && o < size - 1) { out[o++] = '/'; out[o] = 0; }
        snprintf(out + o, size - o, "%s", part);
        if (stat(out, &st) != 0) {
            out[o] = 0;
            DIR *d = opendir(o ? out : ".");
            struct dirent *e;
            while (d && (e = readdir(d)) != NULL)
                if (strcasecmp(e->d_name, part) == 0) { snprintf(part, sizeof part, "%s", e->d_name); break; }
            if (d) closedir(d);
            snprintf(out + o, size - o, "%s", part);
        }
        o = strlen(out);
    }
}

static void add_line(ini_t *ini, int at, const char *text)
{
    if (ini->n == ini->cap) {
        ini->cap = ini->cap ? ini->cap * 2 : 32;
        ini->line = realloc(ini->line, ini->cap * sizeof(char *));
    }
    memmove(ini->line + at + 1, ini->line + at, (ini->n - at) * sizeof(char *));
    ini->line[at] = strdup(text);
    ini->n++;
}

static void del_line(ini_t *ini, int at)
{
    free(ini->line[at]);
    memmove(ini->line + at, ini->line + at + 1, (ini->n - at - 1) * sizeof(char *));
    ini->n--;
}

static void ini_free(ini_t *ini)
{
    while (ini->n) del_line(ini, ini->n - 1);
    free(ini->line);
}

/* Reads the file into lines; a missing file gives no lines. */
static void ini_load(const char *file, ini_t *ini, char *path, size_t size)
{
    char *buf = NULL;
    size_t cap = 0;
    ssize_t len;
    memset(ini, 0, sizeof *ini);
    ini->crlf = 1;
    unix_path(file, path, size);
    FILE *f = fopen(path, "rb");
    if (!f) return;
    ini->crlf = 0;
    while ((len = getline(&buf, &cap, f)) >= 0) {
        if (len && buf[len - 1] == '\n') buf[--len] = 0;
        if (len && buf[len - 1] == '\r') { buf[--len] = 0; ini->crlf = 1; }
        add_line(ini, ini->n, buf);
    }
    free(buf);
    fclose(f);
}

static int ini_save(const char *path, ini_t *ini)
{
    FILE *f = fopen(path, "wb");
    if (!f) return 0;
    for (int i = 0; i < ini->n; i++) fprintf(f, "%s%s", ini->line[i], ini->crlf ? "\r\n" : "\n");
    return fclose(f) == 0;
}

/* Copies s[0..len) into out with the blanks at both ends removed. */
static void trim_copy(const char *s, size_t len, char *out, size_t size)
{
    while (len && isspace((unsigned char)*s)) { s++; len--; }
    while (len && isspace((unsigned char)s[len - 1])) len--;
    if (len >= size) len = size - 1;
    memcpy(out, s, len);
    out[len] = 0;
}

/* Whether the line is a section header; its name goes to name. */
static int header(const char *l, char *name, size_t size)
{
    while (isspace((unsigned char)*l)) l++;
    if (*l != '[') return 0;
    const char *e = strchr(l, ']');
    trim_copy(l + 1, e ? (size_t)(e - l - 1) : strlen(l + 1), name, size);
    return 1;
}

/* Splits a key line into its trimmed key and value; blank lines and ';' comments hold no key. */
static int entry(const char *l, char *key, size_t ksize, char *val, size_t vsize)
{
    const char *t = l;
    while (isspace((unsigned char)*t)) t++;
    if (*t == 0 || *t == ';' || *t == '[') return 0;
    const char *eq = strchr(t, '=');
    trim_copy(t, eq ? (size_t)(eq - t) : strlen(t), key, ksize);
    trim_copy(eq ? eq + 1 : "", eq ? strlen(eq + 1) : 0, val, vsize);
    return 1;
}

/* Index of the section's header line, or -1; *end gets the index after its last line. */
static int find_section(ini_t *ini, const char *app, int *end)
{
    char name[4096];
    for (int i = 0; i < ini->n; i++) {
        if (!header(ini->line[i], name, sizeof name) || strcasecmp(name, app) != 0) continue;
        int j = i + 1;
        while (j < ini->n && !header(ini->line[j], name, sizeof name)) j++;
        *end = j;
        return i;
    }
    return -1;
}

static int find_key(ini_t *ini, int from, int to, const char *key, char *val, size_t vsize)
{
    char k[4096];
    for (int i = from; i < to; i++)
        if (entry(ini->line[i], k, sizeof k, val, vsize) && strcasecmp(k, key) == 0) return i;
    return -1;
}

/* Mono hands these strings over as UTF-8 and turns the buffer back into as many UTF-16 characters
   as the bytes decode to, so counts are given in those characters for the caller's Left(). */
static int chars(const char *s, size_t bytes)
{
    int n = 0;
    for (size_t i = 0; i < bytes; i++) {
        unsigned char c = (unsigned char)s[i];
        if ((c & 0xC0) != 0x80) n += c >= 0xF0 ? 2 : 1;
    }
    return n;
}

int GetPrivateProfileStringA(const char *app, const char *key, const char *def, char *buf, unsigned size, const char *file)
{
    char path[4096], val[65536];
    ini_t ini;
    int end, sec, at = -1;
    size_t len;
    if (!buf || size == 0) return 0;
    buf[0] = 0;
    if (!app || !key) return 0;
    pthread_mutex_lock(&lock);
    ini_load(file, &ini, path, sizeof path);
    sec = find_section(&ini, app, &end);
    if (sec >= 0) at = find_key(&ini, sec + 1, end, key, val, sizeof val);
    ini_free(&ini);
    pthread_mutex_unlock(&lock);
    if (at < 0) {
        /* The default loses its trailing blanks. */
        snprintf(val, sizeof val, "%s", def ? def : "");
        len = strlen(val);
        while (len && val[len - 1] == ' ') val[--len] = 0;
    } else {
        /* A value wrapped in matching quotes comes back without them. */
        len = strlen(val);
        if (len >= 2 && (val[0] == '"' || val[0] == '\'') && val[len - 1] == val[0]) {
            memmove(val, val + 1, len - 2);
            val[len -= 2] = 0;
        }
    }
    if (len > size - 1) len = size - 1;
    memcpy(buf, val, len);
    buf[len] = 0;
    return chars(buf, len);
}

/* The section's lines as key=value strings, each ended by a NUL, with one more NUL at the end; the
   count leaves out that last NUL. A section that does not fit is cut, and size - 2 comes back. */
int GetPrivateProfileSectionA(const char *app, char *buf, unsigned size, const char *file)
{
    char path[4096], key[4096], val[65536];
    ini_t ini;
    int end, sec, n = 0;
    size_t o = 0;
    if (!buf || size < 2) return 0;
    buf[0] = buf[1] = 0;
    if (!app) return 0;
    pthread_mutex_lock(&lock);
    ini_load(file, &ini, path, sizeof path);
    sec = find_section(&ini, app, &end);
    for (int i = sec + 1; sec >= 0 && i < end; i++) {
        if (!entry(ini.line[i], key, sizeof key, val, sizeof val)) continue;
        int w = snprintf(buf + o, size - 1 - o, "%s%s%s", key, strchr(ini.line[i], '=') ? "=" : "", val);
        if (w < 0 || (size_t)w >= size - 1 - o) {
            buf[size - 2] = buf[size - 1] = 0;
            n = chars(buf, size - 2);
            o = 0;
            break;
        }
        o += w + 1;
    }
    ini_free(&ini);
    pthread_mutex_unlock(&lock);
    if (o) { buf[o] = 0; n = chars(buf, o); }
    return n;
}

/* Sets a key, creating the file and the section when missing. A NULL key deletes the whole section,
   a NULL value deletes the key. */
int WritePrivateProfileStringA(const char *app, const char *key, const char *str, const char *file)
{
    char path[4096], val[65536];
    ini_t ini;
    int end = 0, sec, at = -1, ok;
    if (!app || !file) return 0;
    pthread_mutex_lock(&lock);
    ini_load(file, &ini, path, sizeof path);
    sec = find_section(&ini, app, &end);
    if (sec >= 0 && key) at = find_key(&ini, sec + 1, end, key, val, sizeof val);
    if (!key) {
        while (sec >= 0 && end > sec) del_line(&ini, --end);
    } else if (!str) {
        if (at >= 0) del_line(&ini, at);
    } else {
        char *line;
        if (asprintf(&line, "%s=%s", key, str) < 0) line = NULL;
        if (at >= 0) {
            free(ini.line[at]);
            ini.line[at] = strdup(line);
        } else if (sec >= 0) {
            while (end > sec + 1 && strspn(ini.line[end - 1], " \t") == strlen(ini.line[end - 1])) end--;
            add_line(&ini, end, line);
        } else {
            char *head;
            if (asprintf(&head, "[%s]", app) < 0) head = NULL;
            add_line(&ini, ini.n, head);
            add_line(&ini, ini.n, line);
            free(head);
        }
        free(line);
    }
    ok = ini_save(path, &ini);
    ini_free(&ini);
    pthread_mutex_unlock(&lock);
    return ok;
}

/* Replaces all the section's lines with the given key=value strings (each ended by a NUL, with one
   more NUL at the end), creating the file and the section when missing. A NULL list deletes it. */
int WritePrivateProfileSectionA(const char *app, const char *str, const char *file)
{
    char path[4096];
    ini_t ini;
    int end = 0, sec, ok;
    if (!app || !file) return 0;
    pthread_mutex_lock(&lock);
    ini_load(file, &ini, path, sizeof path);
    sec = find_section(&ini, app, &end);
    while (sec >= 0 && end > sec + (str != NULL)) del_line(&ini, --end);
    if (str) {
        if (sec < 0) {
            char *head;
            if (asprintf(&head, "[%s]", app) < 0) head = NULL;
            add_line(&ini, ini.n, head);
            free(head);
            end = ini.n;
        }
        for (const char *p = str; *p; p += strlen(p) + 1) add_line(&ini, end++, p);
    }
    ok = ini_save(path, &ini);
    ini_free(&ini);
    pthread_mutex_unlock(&lock);
    return ok;
}

/* Windows' locale settings, plainly: the items set (SetLocaleInfoA) are the user's, kept one key per LCType
   in the INI file kernel32-locale.ini of the user's config folder ($XDG_CONFIG_HOME, else ~/.config),
   whatever locale is named, and read back from there (GetLocaleInfoA). There is no table of the locales' own
   values: an item never set is not found (0). */
#define LOCALE_SYSTEM_DEFAULT 0x0800

static void locale_file(char *path, size_t size)
{
    const char *dir = getenv("XDG_CONFIG_HOME");
    if (dir && *dir) snprintf(path, size, "%s", dir);
    else snprintf(path, size, "%s/.config", getenv("HOME") ? getenv("HOME") : "");
    mkdir(path, 0700);
    strncat(path, "/kernel32-locale.ini", size - strlen(path) - 1);
}

int GetSystemDefaultLCID(void) { return LOCALE_SYSTEM_DEFAULT; }

int SetLocaleInfoA(unsigned lcid, unsigned type, const char *data)
{
    char path[4096], key[16];
    locale_file(path, sizeof path);
    snprintf(key, sizeof key, "%u", type);
    return WritePrivateProfileStringA("Locale", key, data, path);
}

/* The count includes the closing NUL; with size 0 it is the size needed, and a buffer too small gets 0. */
int GetLocaleInfoA(unsigned lcid, unsigned type, char *buf, int size)
{
    char path[4096], key[16], val[4096];
    size_t len;
    locale_file(path, sizeof path);
    snprintf(key, sizeof key, "%u", type);
    GetPrivateProfileStringA("Locale", key, "", val, sizeof val, path);
    len = strlen(val);
    if (len == 0 || (size && (size_t)size < len + 1)) return 0;
    if (size) memcpy(buf, val, len + 1);
    return chars(val, len) + 1;
}
