/* Stand-in for the two KERNEL32.DLL calls of 001_DPIScaling/src/DPIScaling/INI_write.vb:
 * GetPrivateProfileStringA and WritePrivateProfileStringA, on plain INI files
 * ([section] and key=value lines; names compared without case, as on Windows).
 * Mono looks these up in its own process (its config maps kernel32.dll to __Internal),
 * so the start command and the tests load this library with LD_PRELOAD. */
#include <stdio.h>
#include <stdlib.h>
#include <string.h>
#include <strings.h>
#include <ctype.h>

/* A backslash in the path is a separator, as on Windows. */
static char *unix_path(const char *path)
{
    char *p = strdup(path), *c;
    for (c = p; *c; c++)
        if (*c == '\\') *c = '/';
    return p;
}

static char *trim(char *s)
{
    char *end;
    while (isspace((unsigned char)*s)) s++;
    end = s + strlen(s);
    while (end > s && isspace((unsigned char)end[-1])) *--end = '\0';
    return s;
}

/* Reads the whole file into lines; returns the line count, or -1 when it cannot be read. */
static int read_lines(const char *path, char ***lines)
{
    FILE *f = fopen(path, "r");
    char buf[4096];
    int n = 0;
    *lines = NULL;
    if (!f) return -1;
    while (fgets(buf, sizeof buf, f)) {
        buf[strcspn(buf, "\r\n")] = '\0';
        *lines = realloc(*lines, (n + 1) * sizeof(char *));
        (*lines)[n++] = strdup(buf);
    }
    fclose(f);
    return n;
}

static int is_section(const char *line, const char *section)
{
    char copy[4096], *t, *close;
    snprintf(copy, sizeof copy, "%s", line);
    t = trim(copy);
    if (*t != '[' || !(close = strchr(t, ']'))) return 0;
    *close = '\0';
    return section == NULL || strcasecmp(trim(t + 1), section) == 0;
}

/* Returns the value part of "key=value" when the line holds that key, else NULL. */
static const char *key_value(const char *line, const char *key, char *copy, size_t size)
{
    char *eq;
    snprintf(copy, size, "%s", line);
    if (!(eq = strchr(copy, '='))) return NULL;
    *eq = '\0';
    if (strcasecmp(trim(copy), key) != 0) return NULL;
    return trim(eq + 1);
}

int GetPrivateProfileStringA(const char *section, const char *key, const char *def,
                             char *out, int size, const char *file)
{
    char **lines, copy[4096], *path = unix_path(file);
    const char *found = NULL, *v;
    int n = read_lines(path, &lines), i, in_section = 0, len;
    for (i = 0; i < n && !found; i++) {
        if (is_section(lines[i], NULL)) in_section = is_section(lines[i], section);
        else if (in_section && (v = key_value(lines[i], key, copy, sizeof copy))) found = v;
    }
    if (!found) found = def ? def : "";
    len = (int)strlen(found);
    if (size <= 0) len = 0;
    else {
        if (len > size - 1) len = size - 1;
        memcpy(out, found, len);
        out[len] = '\0';
    }
    for (i = 0; i < n; i++) free(lines[i]);
    free(lines);
    free(path);
    return len;
}

int WritePrivateProfileStringA(const char *section, const char *key, const char *value,
                               const char *file)
{
    char **lines, copy[4096], *path = unix_path(file);
    int n = read_lines(path, &lines), i, in_section = 0, section_end = -1, key_line = -1;
    FILE *f;
    if (n < 0) n = 0;
    for (i = 0; i < n && key_line < 0; i++) {
        if (is_section(lines[i], NULL)) {
            if (in_section) break;
            in_section = is_section(lines[i], section);
            if (in_section) section_end = i + 1;
        } else if (in_section) {
            if (key_value(lines[i], key, copy, sizeof copy)) key_line = i;
            else if (*trim(strcpy(copy, lines[i]))) section_end = i + 1;
        }
    }
    f = fopen(path, "w");
    free(path);
    if (!f) return 0;
    for (i = 0; i < n; i++) {
        if (i == key_line) fprintf(f, "%s=%s\n", key, value);
        else fprintf(f, "%s\n", lines[i]);
        if (i + 1 == section_end && key_line < 0) fprintf(f, "%s=%s\n", key, value);
        free(lines[i]);
    }
    if (section_end < 0) fprintf(f, "[%s]\n%s=%s\n", section, key, value);
    free(lines);
    return fclose(f) == 0;
}
