/*
 * Stand-in for the two INI-file functions of the Windows kernel32.dll that frmHID and
 * frmRWSetting declare: GetPrivateProfileStringA and WritePrivateProfileStringA.
 * Built as libkernel32.so and placed beside each exe, where Mono finds it for "kernel32".
 * Section and key names match without regard to case; "\" in a file name is a folder separator.
 */
#include <stdio.h>
#include <stdlib.h>
#include <string.h>
#include <strings.h>
#include <ctype.h>

static char *unix_path(const char *name)
{
    char *p = strdup(name), *c;
    for (c = p; *c; c++)
        if (*c == '\\')
            *c = '/';
    return p;
}

static char *load(const char *name, long *len)
{
    char *path = unix_path(name), *buf = NULL;
    FILE *f = fopen(path, "rb");
    *len = 0;
    if (f) {
        fseek(f, 0, SEEK_END);
        *len = ftell(f);
        fseek(f, 0, SEEK_SET);
        buf = malloc(*len + 1);
        *len = (long)fread(buf, 1, *len, f);
        buf[*len] = 0;
        fclose(f);
    }
    free(path);
    return buf;
}

/* Copies the line at p, without its end and surrounding blanks, into out; returns the next line. */
static const char *next_line(const char *p, char *out, size_t size)
{
    const char *end = strchr(p, '\n'), *b = p, *e;
    size_t n;
    if (!end)
        end = p + strlen(p);
    e = end;
    while (b < e && isspace((unsigned char)*b))
        b++;
    while (e > b && isspace((unsigned char)e[-1]))
        e--;
    n = (size_t)(e - b) < size - 1 ? (size_t)(e - b) : size - 1;
    memcpy(out, b, n);
    out[n] = 0;
    return *end ? end + 1 : end;
}

static int is_section(const char *line, const char *section)
{
    size_t n = strlen(line);
    return n >= 2 && line[0] == '[' && line[n - 1] == ']' &&
           n - 2 == strlen(section) && strncasecmp(line + 1, section, n - 2) == 0;
}

/* The value part of "key=value" when line holds key, else NULL. */
static const char *value_of(const char *line, const char *key)
{
    const char *eq = strchr(line, '='), *e = eq;
    if (!eq || line[0] == '[')
        return NULL;
    while (e > line && isspace((unsigned char)e[-1]))
        e--;
    if ((size_t)(e - line) != strlen(key) || strncasecmp(line, key, e - line) != 0)
        return NULL;
    eq++;
    while (isspace((unsigned char)*eq))
        eq++;
    return eq;
}

int GetPrivateProfileStringA(const char *section, const char *key, const char *def,
                             char *ret, int size, const char *file)
{
    long len;
    char *buf = load(file, &len), line[4096];
    const char *p = buf, *found = NULL;
    int in_section = 0, n;
    while (buf && *p && !found) {
        p = next_line(p, line, sizeof line);
        if (line[0] == '[')
            in_section = is_section(line, section);
        else if (in_section)
            found = value_of(line, key);
    }
    if (!found)
        found = def ? def : "";
    n = (int)strlen(found);
    if (n > size - 1)
        n = size - 1;
    if (n > 0)
        memcpy(ret, found, n);
    if (size > 0)
        ret[n] = 0;
    free(buf);
    return n;
}

int WritePrivateProfileStringA(const char *section, const char *key, const char *value,
                               const char *file)
{
    long len;
    char *buf = load(file, &len), *path = unix_path(file), line[4096];
    const char *p = buf ? buf : "", *start, *insert = NULL, *skip = NULL;
    int in_section = 0, has_section = 0;
    FILE *f;
    /* insert: where the new line goes; skip: the end of the line it replaces */
    while (*p && !skip) {
        start = p;
        p = next_line(p, line, sizeof line);
        if (line[0] == '[') {
            in_section = is_section(line, section);
            has_section |= in_section;
        } else if (in_section && value_of(line, key)) {
            insert = start;
            skip = p;
        }
        if (in_section && line[0])
            insert = skip ? insert : p;
    }
    f = fopen(path, "wb");
    free(path);
    if (!f) {
        free(buf);
        return 0;
    }
    if (!has_section) {
        fputs(buf ? buf : "", f);
        if (len > 0 && buf[len - 1] != '\n')
            fputs("\r\n", f);
        fprintf(f, "[%s]\r\n%s=%s\r\n", section, key, value);
    } else {
        const char *base = buf;
        fwrite(base, 1, insert - base, f);
        if (insert > base && insert[-1] != '\n')
            fputs("\r\n", f);
        fprintf(f, "%s=%s\r\n", key, value);
        fputs(skip ? skip : insert, f);
    }
    free(buf);
    return fclose(f) == 0;
}
