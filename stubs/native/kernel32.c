/* Stand-in for Windows' kernel32 profile functions (not to be had here): GetPrivateProfileString
   and WritePrivateProfileStringA on real INI files. Sections and keys match without case. */
#include <stdio.h>
#include <stdlib.h>
#include <string.h>
#include <strings.h>
#include <ctype.h>

static char *trim(char *s) {
    while (isspace((unsigned char)*s)) s++;
    char *e = s + strlen(s);
    while (e > s && isspace((unsigned char)e[-1])) *--e = 0;
    return s;
}

/* Is line "[section]"? */
static int is_section(const char *line, const char *section) {
    char buf[1024];
    snprintf(buf, sizeof buf, "%s", line);
    char *t = trim(buf);
    size_t n = strlen(t);
    if (n < 2 || t[0] != '[' || t[n - 1] != ']') return -1;
    t[n - 1] = 0;
    return strcasecmp(trim(t + 1), section) == 0;
}

/* If line is "key=value" for key, returns a pointer to the value in line. */
static char *key_value(char *line, const char *key) {
    char *eq = strchr(line, '=');
    if (!eq) return NULL;
    *eq = 0;
    int match = strcasecmp(trim(line), key) == 0;
    *eq = '=';
    return match ? trim(eq + 1) : NULL;
}

int GetPrivateProfileString(const char *app, const char *key, const char *def, char *ret, int size, const char *file) {
    const char *found = def ? def : "";
    char line[4096], value[4096];
    FILE *f = fopen(file, "r");
    if (f) {
        int in = 0;
        while (fgets(line, sizeof line, f)) {
            int s = is_section(line, app);
            if (s >= 0) { in = s; continue; }
            char *v;
            if (in && (v = key_value(line, key))) { snprintf(value, sizeof value, "%s", v); found = value; break; }
        }
        fclose(f);
    }
    if (size <= 0) return 0;
    int n = (int)strlen(found);
    if (n > size - 1) n = size - 1;
    memcpy(ret, found, n);
    ret[n] = 0;
    return n;
}

int GetPrivateProfileStringA(const char *app, const char *key, const char *def, char *ret, int size, const char *file) {
    return GetPrivateProfileString(app, key, def, ret, size, file);
}

int WritePrivateProfileStringA(const char *app, const char *key, const char *value, const char *file) {
    char *old = NULL;
    size_t len = 0;
    FILE *f = fopen(file, "r");
    if (f) {
        fseek(f, 0, SEEK_END); len = (size_t)ftell(f); fseek(f, 0, SEEK_SET);
        old = calloc(len + 1, 1);
        len = fread(old, 1, len, f);
        fclose(f);
    }
    FILE *out = fopen(file, "w");
    if (!out) { free(old); return 0; }
    int in = 0, done = 0, seen = 0;
    char *p = old;
    while (p && *p) {
        char *nl = strchr(p, '\n');
        size_t n = nl ? (size_t)(nl - p + 1) : strlen(p);
        char line[4096];
        snprintf(line, sizeof line, "%.*s", (int)n, p);
        p += n;
        int s = is_section(line, app);
        if (s >= 0) {
            if (in && !done) { fprintf(out, "%s=%s\n", key, value); done = 1; }
            in = s; seen |= s;
        } else if (in && !done) {
            char copy[4096];
            snprintf(copy, sizeof copy, "%s", line);
            if (key_value(copy, key)) { fprintf(out, "%s=%s\n", key, value); done = 1; continue; }
        }
        fputs(line, out);
        if (!nl) fputc('\n', out);
    }
    if (!done) {
        if (!seen) fprintf(out, "[%s]\n", app);
        fprintf(out, "%s=%s\n", key, value);
    }
    fclose(out);
    free(old);
    return 1;
}
