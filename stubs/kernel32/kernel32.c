/* Stand-in for the two profile (.ini file) functions of the Windows library kernel32 that 009's
   WINIF class calls through Declare: GetPrivateProfileStringA and WritePrivateProfileStringA.
   They read and write real files in the Windows ini format ([section] lines, key=value lines,
   section and key names compared without regard to case). Built as libkernel32profile.so and mapped
   for these two functions only by SGJSnet.exe.config. The file name may use backslashes. */
#include <stdio.h>
#include <stdlib.h>
#include <string.h>
#include <strings.h>
#include <ctype.h>

static char *path_of(const char *name)
{
    char *p = strdup(name ? name : "");
    for (char *c = p; *c; c++)
        if (*c == '\\')
            *c = '/';
    return p;
}

static char *trim(char *s)
{
    while (isspace((unsigned char)*s))
        s++;
    char *e = s + strlen(s);
    while (e > s && isspace((unsigned char)e[-1]))
        *--e = 0;
    return s;
}

/* The whole file as lines (each without its line end); NULL when it can't be read. */
static char **read_lines(const char *file, int *count)
{
    FILE *f = fopen(file, "rb");
    *count = 0;
    if (!f)
        return NULL;
    char **lines = NULL;
    char buf[4096];
    while (fgets(buf, sizeof buf, f)) {
        buf[strcspn(buf, "\r\n")] = 0;
        lines = realloc(lines, (*count + 1) * sizeof *lines);
        lines[(*count)++] = strdup(buf);
    }
    fclose(f);
    return lines;
}

static void free_lines(char **lines, int count)
{
    for (int i = 0; i < count; i++)
        free(lines[i]);
    free(lines);
}

/* Index of the [section] line, or -1. */
static int find_section(char **lines, int count, const char *section)
{
    for (int i = 0; i < count; i++) {
        char tmp[4096];
        snprintf(tmp, sizeof tmp, "%s", lines[i]);
        char *t = trim(tmp);
        size_t n = strlen(t);
        if (n >= 2 && t[0] == '[' && t[n - 1] == ']') {
            t[n - 1] = 0;
            if (strcasecmp(trim(t + 1), section) == 0)
                return i;
        }
    }
    return -1;
}

/* Index of the key's line within the section starting at line s, or -1; *end is the line after
   the section's last line. */
static int find_key(char **lines, int count, int s, const char *key, int *end)
{
    int i;
    for (i = s + 1; i < count; i++) {
        char tmp[4096];
        snprintf(tmp, sizeof tmp, "%s", lines[i]);
        char *t = trim(tmp);
        if (t[0] == '[')
            break;
        char *eq = strchr(t, '=');
        if (eq && key) {
            *eq = 0;
            if (strcasecmp(trim(t), key) == 0) {
                *end = i;
                return i;
            }
        }
    }
    *end = i;
    return -1;
}

unsigned int GetPrivateProfileStringA(const char *section, const char *key, const char *def,
                                      char *ret, unsigned int size, const char *file)
{
    if (!ret || size == 0)
        return 0;
    const char *value = def ? def : "";
    char found[4096] = "";
    char *name = path_of(file);
    int count;
    char **lines = read_lines(name, &count);
    free(name);
    if (lines && section && key) {
        int s = find_section(lines, count, section), end;
        if (s >= 0) {
            int k = find_key(lines, count, s, key, &end);
            if (k >= 0) {
                snprintf(found, sizeof found, "%s", strchr(lines[k], '=') + 1);
                value = trim(found);
            }
        }
    }
    size_t n = strlen(value);
    if (n > size - 1)
        n = size - 1;
    memcpy(ret, value, n);
    ret[n] = 0;
    if (lines)
        free_lines(lines, count);
    return (unsigned int)n;
}

int WritePrivateProfileStringA(const char *section, const char *key, const char *value, const char *file)
{
    if (!section)
        return 0;
    char *name = path_of(file);
    int count;
    char **lines = read_lines(name, &count);
    if (!lines)
        count = 0;
    int s = find_section(lines, count, section), end = count, k = -1;
    if (s >= 0)
        k = find_key(lines, count, s, key, &end);
    FILE *f = fopen(name, "wb");
    free(name);
    if (!f) {
        if (lines)
            free_lines(lines, count);
        return 0;
    }
    for (int i = 0; i < count; i++) {
        if (s >= 0 && !key && i >= s && i < end)
            continue; /* a NULL key deletes the section */
        if (i == k) {
            if (value)
                fprintf(f, "%s=%s\r\n", key, value); /* a NULL value deletes the key */
            continue;
        }
        if (i == end && s >= 0 && k < 0 && key && value)
            fprintf(f, "%s=%s\r\n", key, value);
        fprintf(f, "%s\r\n", lines[i]);
    }
    if (s >= 0 && k < 0 && key && value && end == count)
        fprintf(f, "%s=%s\r\n", key, value);
    if (s < 0 && key && value)
        fprintf(f, "[%s]\r\n%s=%s\r\n", section, key, value);
    fclose(f);
    if (lines)
        free_lines(lines, count);
    return 1;
}
