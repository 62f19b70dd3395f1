/* Stand-in for the Windows kernel32 INI calls (GetPrivateProfileIntA, GetPrivateProfileStringA,
 * WritePrivateProfileStringA), built as libkernel32.so for Mono's DllImport. It really reads and
 * writes INI files: [sections], key=value lines, names matched without case, the default when a
 * key is missing, the file created on the first write. "\" in a path is taken as "/". */
#include <stdio.h>
#include <stdlib.h>
#include <string.h>
#include <strings.h>
#include <ctype.h>

#define MAX_LINES 4096

static char *lines[MAX_LINES];
static int count;

/* The file's name with each "\\" turned into "/". */
static void unix_path(const char *name, char *path, size_t size)
{
    size_t i;
    for (i = 0; name[i] && i < size - 1; i++) path[i] = name[i] == '\\' ? '/' : name[i];
    path[i] = 0;
}

static void load(const char *name)
{
    char path[4096], buf[4096];
    FILE *f;
    count = 0;
    unix_path(name, path, sizeof path);
    f = fopen(path, "r");
    if (!f) return;
    while (count < MAX_LINES && fgets(buf, sizeof buf, f)) {
        buf[strcspn(buf, "\r\n")] = 0;
        lines[count++] = strdup(buf);
    }
    fclose(f);
}

static void release(void)
{
    while (count > 0) free(lines[--count]);
}

static char *trim(char *s)
{
    char *e;
    while (isspace((unsigned char)*s)) s++;
    e = s + strlen(s);
    while (e > s && isspace((unsigned char)e[-1])) *--e = 0;
    return s;
}

/* Index of the [app] line, or -1. */
static int find_section(const char *app)
{
    char tmp[4096];
    int i;
    for (i = 0; i < count; i++) {
        char *s, *end;
        snprintf(tmp, sizeof tmp, "%s", lines[i]);
        s = trim(tmp);
        if (*s != '[' || !(end = strchr(s, ']'))) continue;
        *end = 0;
        if (strcasecmp(trim(s + 1), app) == 0) return i;
    }
    return -1;
}

/* Index of the key's line within the section starting at sec, or -1; *last gets the section's last line. */
static int find_key(int sec, const char *key, int *last)
{
    char tmp[4096];
    int i;
    *last = sec;
    for (i = sec + 1; i < count; i++) {
        char *s, *eq;
        snprintf(tmp, sizeof tmp, "%s", lines[i]);
        s = trim(tmp);
        if (*s == '[') break;
        if (*s) *last = i;
        if (!(eq = strchr(s, '='))) continue;
        *eq = 0;
        if (strcasecmp(trim(s), key) == 0) return i;
    }
    return -1;
}

/* The value of app/key copied into out, or 0 when there is none. */
static int lookup(const char *app, const char *key, const char *file, char *out, size_t size)
{
    int sec, k, last, found = 0;
    load(file);
    sec = find_section(app);
    if (sec >= 0 && (k = find_key(sec, key, &last)) >= 0) {
        char *v = trim(strchr(lines[k], '=') + 1);
        size_t n = strlen(v);
        if (n >= 2 && (v[0] == '"' || v[0] == '\'') && v[n - 1] == v[0]) { v[n - 1] = 0; v++; }
        snprintf(out, size, "%s", v);
        found = 1;
    }
    release();
    return found;
}

int GetPrivateProfileIntA(const char *app, const char *key, int def, const char *file)
{
    char v[4096];
    if (!lookup(app, key, file, v, sizeof v)) return def;
    return (int)strtol(v, NULL, 10);
}

int GetPrivateProfileStringA(const char *app, const char *key, const char *def, char *ret, int size, const char *file)
{
    char v[4096];
    size_t n;
    if (size <= 0) return 0;
    if (!lookup(app, key, file, v, sizeof v)) {
        snprintf(v, sizeof v, "%s", def ? def : "");
        trim(v);
    }
    n = strlen(v);
    if (n > (size_t)size - 1) n = size - 1;
    memcpy(ret, v, n);
    ret[n] = 0;
    return (int)n;
}

int WritePrivateProfileStringA(const char *app, const char *key, const char *str, const char *file)
{
    char path[4096], entry[4096];
    int sec, k, last, i;
    FILE *f;
    load(file);
    snprintf(entry, sizeof entry, "%s=%s", key, str ? str : "");
    sec = find_section(app);
    if (sec < 0 && count + 2 <= MAX_LINES) {
        char head[4096];
        snprintf(head, sizeof head, "[%s]", app);
        lines[count++] = strdup(head);
        lines[count++] = strdup(entry);
    } else if (sec >= 0 && (k = find_key(sec, key, &last)) >= 0) {
        free(lines[k]);
        lines[k] = strdup(entry);
    } else if (sec >= 0 && count < MAX_LINES) {
        for (i = count; i > last + 1; i--) lines[i] = lines[i - 1];
        lines[last + 1] = strdup(entry);
        count++;
    }
    unix_path(file, path, sizeof path);
    f = fopen(path, "w");
    if (!f) { release(); return 0; }
    for (i = 0; i < count; i++) fprintf(f, "%s\r\n", lines[i]);
    fclose(f);
    release();
    return 1;
}
