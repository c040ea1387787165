/*
 * Stand-in for the two Windows profile-file (ini) functions the program calls through
 * "kernel32" (clsIni): GetPrivateProfileStringW and WritePrivateProfileStringW. Windows has them;
 * under Mono on Linux there is no kernel32, so this small library takes their place. Build it
 * with `make -C stubs/kernel32` and put libkernel32.so beside App.exe (or on LD_LIBRARY_PATH).
 * The declarations are VB Declare statements with ByVal String parameters, which Mono passes as
 * NUL-terminated UTF-8 strings (vbbyrefstr) and copies back from the buffer after the call.
 * Only what the program asks of clsIni: reading one key (with a default), writing one key,
 * deleting a key (NULL value) or a section (NULL key). Names compare without regard to case.
 */
#include <stdio.h>
#include <stdlib.h>
#include <string.h>
#include <strings.h>
#include <stdint.h>

/* Reads the whole file into a list of lines (without line ends). */
static char **read_lines(const char *path, int *count)
{
    char **lines = NULL;
    int n = 0;
    FILE *f = fopen(path, "r");
    if (f) {
        char buf[4096];
        while (fgets(buf, sizeof buf, f)) {
            size_t l = strlen(buf);
            while (l && (buf[l - 1] == '\n' || buf[l - 1] == '\r')) buf[--l] = 0;
            lines = realloc(lines, sizeof(char *) * (n + 1));
            lines[n++] = strdup(buf);
        }
        fclose(f);
    }
    *count = n;
    return lines;
}

static char *trim(char *s)
{
    while (*s == ' ' || *s == '\t') s++;
    size_t l = strlen(s);
    while (l && (s[l - 1] == ' ' || s[l - 1] == '\t')) s[--l] = 0;
    return s;
}

/* Section name of a "[name]" line, written into out; 0 when the line is no section header. */
static int section_of(const char *line, char *out, size_t size)
{
    char tmp[4096];
    snprintf(tmp, sizeof tmp, "%s", line);
    char *t = trim(tmp);
    size_t l = strlen(t);
    if (l < 2 || t[0] != '[' || t[l - 1] != ']') return 0;
    t[l - 1] = 0;
    snprintf(out, size, "%s", trim(t + 1));
    return 1;
}

/* Key of a "key=value" line; value points into the copy given back in *copy. */
static int key_of(const char *line, char **copy, char **key, char **value)
{
    char *eq = strchr(line, '=');
    if (!eq || line[0] == ';') return 0;
    *copy = strdup(line);
    (*copy)[eq - line] = 0;
    *key = trim(*copy);
    *value = trim(*copy + (eq - line) + 1);
    return 1;
}

static char *dup(const char *s)
{
    return s ? strdup(s) : NULL;
}

/* The program's paths use backslashes; on Linux they are slashes (as MONO_IOMAP maps them). */
static char *path_of(const char *s)
{
    char *p = dup(s);
    for (char *c = p; c && *c; c++)
        if (*c == '\\') *c = '/';
    return p;
}

uint32_t GetPrivateProfileStringW(const char *app, const char *key, const char *dflt,
                                  char *ret, uint32_t size, const char *file)
{
    char *path = path_of(file), *sec = dup(app), *k = dup(key), *d = dup(dflt);
    const char *result = d ? d : "";
    char *found = NULL;
    int n;
    char **lines = read_lines(path, &n);
    if (sec && k) {
        char cur[4096] = "";
        int in = 0;
        for (int i = 0; i < n && !found; i++) {
            char *copy, *lk, *lv;
            if (section_of(lines[i], cur, sizeof cur)) { in = strcasecmp(cur, sec) == 0; continue; }
            if (in && key_of(lines[i], &copy, &lk, &lv)) {
                if (strcasecmp(lk, k) == 0) found = strdup(lv);
                free(copy);
            }
        }
        if (found) result = found;
    }
    uint32_t len = 0;
    if (size > 0) {
        len = (uint32_t)strlen(result);
        if (len > size - 1) len = size - 1;
        memcpy(ret, result, len);
        ret[len] = 0;
    }
    for (int i = 0; i < n; i++) free(lines[i]);
    free(lines); free(found); free(path); free(sec); free(k); free(d);
    return len;
}

int32_t WritePrivateProfileStringW(const char *app, const char *key, const char *value,
                                   const char *file)
{
    char *path = path_of(file), *sec = dup(app), *k = dup(key), *v = dup(value);
    int n, done = 0, in = 0;
    char **lines = read_lines(path, &n);
    FILE *f = sec ? fopen(path, "w") : NULL;
    if (f) {
        char cur[4096];
        for (int i = 0; i < n; i++) {
            char *copy, *lk, *lv;
            if (section_of(lines[i], cur, sizeof cur)) {
                if (in && !done && k && v) { fprintf(f, "%s=%s\n", k, v); done = 1; }
                in = strcasecmp(cur, sec) == 0;
                if (in && !k) continue;          /* section deleted */
                fprintf(f, "%s\n", lines[i]);
                continue;
            }
            if (in && !k) continue;
            if (in && key_of(lines[i], &copy, &lk, &lv)) {
                int same = strcasecmp(lk, k) == 0;
                free(copy);
                if (same) {
                    if (v && !done) fprintf(f, "%s=%s\n", k, v);
                    done = 1;
                    continue;
                }
            }
            fprintf(f, "%s\n", lines[i]);
        }
        if (!done && k && v) {
            if (!in) fprintf(f, "[%s]\n", sec);
            fprintf(f, "%s=%s\n", k, v);
        }
        fclose(f);
    }
    for (int i = 0; i < n; i++) free(lines[i]);
    free(lines); free(path); free(sec); free(k); free(v);
    return f ? 1 : 0;
}
