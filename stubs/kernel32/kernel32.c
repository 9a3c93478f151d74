/*
 * Stand-in for the two private-profile (INI file) calls of Windows' kernel32.dll that
 * src/INIhandler.vb declares, for running the program off Windows. Built into
 * libkernel32.so beside the exe; src/App.config maps kernel32.dll to it.
 *
 * Sections are "[name]" lines, values "key=value" lines; names are matched without regard to
 * case and blanks around names and values are dropped. A backslash in a file name is a path
 * separator, as on Windows.
 */
#include <ctype.h>
#include <errno.h>
#include <stdio.h>
#include <stdlib.h>
#include <string.h>
#include <strings.h>

/* The file name with each backslash turned into a slash. */
static char *unix_path(const char *file)
{
    char *path = strdup(file);
    for (char *p = path; *p; p++)
        if (*p == '\\')
            *p = '/';
    return path;
}

/* The text between start and end without blanks at either side, in a new string. */
static char *trimmed(const char *start, const char *end)
{
    while (start < end && isspace((unsigned char)*start))
        start++;
    while (end > start && isspace((unsigned char)end[-1]))
        end--;
    return strndup(start, end - start);
}

/* Reads the file into *lines without their line ends; returns the count, 0 if it is missing. */
static int read_lines(const char *file, char ***lines)
{
    char *path = unix_path(file);
    FILE *f = fopen(path, "r");
    free(path);
    *lines = NULL;
    if (!f)
        return 0;
    int count = 0;
    char *line = NULL;
    size_t size = 0;
    ssize_t len;
    while ((len = getline(&line, &size, f)) >= 0) {
        while (len > 0 && (line[len - 1] == '\n' || line[len - 1] == '\r'))
            line[--len] = '\0';
        *lines = realloc(*lines, (count + 1) * sizeof(char *));
        (*lines)[count++] = strdup(line);
    }
    free(line);
    fclose(f);
    return count;
}

static void free_lines(char **lines, int count)
{
    for (int i = 0; i < count; i++)
        free(lines[i]);
    free(lines);
}

/* 1 when the line is the header of the named section, else 0. */
static int is_section(const char *line, const char *section)
{
    const char *open = strchr(line, '['), *close = strchr(line, ']');
    if (!open || !close || close < open)
        return 0;
    char *name = trimmed(open + 1, close);
    int same = strcasecmp(name, section) == 0;
    free(name);
    return same;
}

static int is_any_section(const char *line)
{
    while (isspace((unsigned char)*line))
        line++;
    return *line == '[';
}

/* The value when the line sets the key, in a new string, else NULL. */
static char *key_value(const char *line, const char *key)
{
    const char *equals = strchr(line, '=');
    if (!equals)
        return NULL;
    char *name = trimmed(line, equals);
    int same = strcasecmp(name, key) == 0;
    free(name);
    return same ? trimmed(equals + 1, equals + strlen(equals)) : NULL;
}

/* Index of the section's header line, or -1. */
static int find_section(char **lines, int count, const char *section)
{
    for (int i = 0; i < count; i++)
        if (is_section(lines[i], section))
            return i;
    return -1;
}

int GetPrivateProfileStringA(const char *section, const char *key, const char *deflt,
                             char *buffer, int size, const char *file)
{
    char **lines;
    char *value = NULL;
    int count = read_lines(file, &lines);
    int start = find_section(lines, count, section);
    if (start >= 0)
        for (int i = start + 1; i < count && !is_any_section(lines[i]) && !value; i++)
            value = key_value(lines[i], key);
    free_lines(lines, count);

    const char *result = value ? value : (deflt ? deflt : "");
    int copied = 0;
    if (size > 0) {
        copied = (int)strlen(result);
        if (copied > size - 1)
            copied = size - 1;
        memcpy(buffer, result, copied);
        buffer[copied] = '\0';
    }
    errno = value ? 0 : ENOENT;
    free(value);
    return copied;
}

int WritePrivateProfileStringA(const char *section, const char *key, const char *value,
                               const char *file)
{
    char **lines;
    int count = read_lines(file, &lines);
    int start = find_section(lines, count, section);
    int replace = -1, insert = count;
    if (start >= 0) {
        insert = start + 1;
        for (int i = start + 1; i < count && !is_any_section(lines[i]); i++) {
            char *old = key_value(lines[i], key);
            if (old) {
                free(old);
                replace = i;
                break;
            }
            if (*lines[i])
                insert = i + 1;
        }
    }

    char *path = unix_path(file);
    FILE *f = fopen(path, "w");
    free(path);
    if (!f) {
        free_lines(lines, count);
        return 0;
    }
    for (int i = 0; i <= count; i++) {
        if (i == insert && replace < 0) {
            if (start < 0)
                fprintf(f, "[%s]\r\n", section);
            fprintf(f, "%s=%s\r\n", key, value);
        }
        if (i == count)
            break;
        if (i == replace)
            fprintf(f, "%s=%s\r\n", key, value);
        else
            fprintf(f, "%s\r\n", lines[i]);
    }
    free_lines(lines, count);
    return fclose(f) == 0;
}
