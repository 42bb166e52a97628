/*
 * Stand-in for the INI-file calls of Windows' kernel32.dll that inichecker.IniFile declares
 * (GetPrivateProfileStringA, GetPrivateProfileIntA, WritePrivateProfileStringA). Mono maps
 * kernel32.dll to its own process, so this library is loaded with LD_PRELOAD.
 * Sections and keys are found without regard to case; Windows paths with backslashes are read
 * with slashes; a write replaces or adds key=value in its section and keeps every other line.
 */
#include <ctype.h>
#include <stdio.h>
#include <stdlib.h>
#include <string.h>
#include <strings.h>

static char *unix_path(const char *path)
{
    char *copy = strdup(path), *p;
    for (p = copy; *p; p++)
        if (*p == '\\')
            *p = '/';
    return copy;
}

/* The whole file as a NUL-terminated string, or NULL when it can't be read. */
static char *read_file(const char *path, long *length)
{
    char *name = unix_path(path), *text = NULL;
    FILE *file = fopen(name, "rb");
    free(name);
    if (!file)
        return NULL;
    fseek(file, 0, SEEK_END);
    *length = ftell(file);
    rewind(file);
    text = malloc(*length + 1);
    *length = (long)fread(text, 1, *length, file);
    text[*length] = '\0';
    fclose(file);
    return text;
}

/* Copies line[0..n) trimmed of blanks into out (of size outsize). */
static void trimmed(const char *line, size_t n, char *out, size_t outsize)
{
    while (n && isspace((unsigned char)*line))
        line++, n--;
    while (n && isspace((unsigned char)line[n - 1]))
        n--;
    if (n >= outsize)
        n = outsize - 1;
    memcpy(out, line, n);
    out[n] = '\0';
}

/*
 * Walks the lines of text. Returns the start of the key's line in the section, or NULL; *section_end
 * gets where a line after the section's last entry starts (NULL when the section is missing).
 */
static const char *find_key(const char *text, const char *section, const char *key, const char **section_end)
{
    char name[1024];
    int inside = 0;
    const char *line = text;
    *section_end = NULL;
    while (*line) {
        const char *end = strchr(line, '\n');
        size_t n = end ? (size_t)(end - line) : strlen(line);
        trimmed(line, n, name, sizeof name);
        if (name[0] == '[') {
            char *close = strchr(name, ']');
            if (close)
                *close = '\0';
            trimmed(name + 1, strlen(name + 1), name, sizeof name);
            inside = strcasecmp(name, section) == 0;
            if (inside)
                *section_end = line + n + (end ? 1 : 0);
        } else if (inside) {
            const char *equals = memchr(line, '=', n);
            if (equals) {
                trimmed(line, equals - line, name, sizeof name);
                if (strcasecmp(name, key) == 0)
                    return line;
            }
            if (name[0] || equals)
                *section_end = line + n + (end ? 1 : 0);
        }
        line += n + (end ? 1 : 0);
    }
    return NULL;
}

/* The key's value, trimmed, into out; 0 when the file, section or key is missing. */
static int lookup(const char *section, const char *key, const char *file, char *out, size_t outsize)
{
    long length;
    const char *section_end, *line, *end;
    char *text;
    if (!section || !key || !file || !(text = read_file(file, &length)))
        return 0;
    line = find_key(text, section, key, &section_end);
    if (line) {
        end = strchr(line, '\n');
        line = strchr(line, '=') + 1;
        trimmed(line, end ? (size_t)(end - line) : strlen(line), out, outsize);
    }
    free(text);
    return line != NULL;
}

int GetPrivateProfileStringA(const char *section, const char *key, const char *def, char *buffer, int size, const char *file)
{
    char value[4096];
    size_t n;
    if (!buffer || size <= 0)
        return 0;
    if (!lookup(section, key, file, value, sizeof value))
        trimmed(def ? def : "", def ? strlen(def) : 0, value, sizeof value);
    n = strlen(value);
    if (n > (size_t)size - 1)
        n = size - 1;
    memcpy(buffer, value, n);
    buffer[n] = '\0';
    return (int)n;
}

unsigned int GetPrivateProfileIntA(const char *section, const char *key, int def, const char *file)
{
    char value[4096];
    if (!lookup(section, key, file, value, sizeof value))
        return def;
    return (unsigned int)strtol(value, NULL, 10);
}

int WritePrivateProfileStringA(const char *section, const char *key, const char *value, const char *file)
{
    long length = 0;
    const char *line, *section_end, *newline = "\r\n";
    char *text, *name;
    FILE *out;
    if (!section || !key || !value || !file)
        return 0;
    text = read_file(file, &length);
    if (!text)
        text = calloc(1, 1);
    if (strchr(text, '\n') && !strstr(text, "\r\n"))
        newline = "\n";
    line = find_key(text, section, key, &section_end);
    name = unix_path(file);
    out = fopen(name, "wb");
    free(name);
    if (!out) {
        free(text);
        return 0;
    }
    if (line) {
        /* Replace the key's line, keeping its own line ending. */
        const char *end = line + strcspn(line, "\r\n");
        fwrite(text, 1, line - text, out);
        fprintf(out, "%s=%s", key, value);
        fputs(end, out);
    } else if (section_end) {
        /* Add the key after the section's last entry. */
        fwrite(text, 1, section_end - text, out);
        if (section_end[-1] != '\n')
            fputs(newline, out);
        fprintf(out, "%s=%s%s", key, value, newline);
        fputs(section_end, out);
    } else {
        /* Add the section at the end of the file. */
        fputs(text, out);
        if (length && text[length - 1] != '\n')
            fputs(newline, out);
        fprintf(out, "[%s]%s%s=%s%s", section, newline, key, value, newline);
    }
    fclose(out);
    free(text);
    return 1;
}
