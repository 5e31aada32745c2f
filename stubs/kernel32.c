/*
 * Stand-in for KERNEL32.DLL's GetPrivateProfileStringA and WritePrivateProfileStringA, which
 * src/PrivateProfileString.vb declares and Mono cannot load. It reads and writes the same INI
 * files: "[section]" lines and "key=value" lines, names matched without regard to case. The
 * file name arrives in Windows form and its backslashes are read as path separators.
 */
#include <stdio.h>
#include <stdlib.h>
#include <string.h>
#include <strings.h>
#include <ctype.h>

static void to_path(const char *name, char *path, size_t size)
{
    size_t i;
    for (i = 0; name[i] != '\0' && i < size - 1; i++)
        path[i] = name[i] == '\\' ? '/' : name[i];
    path[i] = '\0';
}

static char *trim(char *s)
{
    char *end;
    while (isspace((unsigned char)*s))
        s++;
    end = s + strlen(s);
    while (end > s && isspace((unsigned char)end[-1]))
        *--end = '\0';
    return s;
}

/* The text of the file, or NULL when there is none. */
static char *read_file(const char *path)
{
    FILE *f = fopen(path, "rb");
    char *text;
    long size;
    if (f == NULL)
        return NULL;
    fseek(f, 0, SEEK_END);
    size = ftell(f);
    fseek(f, 0, SEEK_SET);
    text = malloc(size + 1);
    size = (long)fread(text, 1, size, f);
    text[size] = '\0';
    fclose(f);
    return text;
}

/* Is this line "[section]" (1 if it is the wanted one, 0 if another), or not a section (-1)? */
static int section_line(const char *line, size_t len, const char *section)
{
    const char *close;
    char name[1024];
    size_t n;
    while (len > 0 && isspace((unsigned char)*line))
        line++, len--;
    if (len == 0 || *line != '[')
        return -1;
    close = memchr(line, ']', len);
    if (close == NULL)
        return -1;
    n = (size_t)(close - line - 1);
    if (n >= sizeof name)
        n = sizeof name - 1;
    memcpy(name, line + 1, n);
    name[n] = '\0';
    return strcasecmp(trim(name), section) == 0;
}

/* If this line is "key=value" for the wanted key, the offset of its value, else -1. */
static long key_line(const char *line, size_t len, const char *key)
{
    const char *eq = memchr(line, '=', len);
    char name[1024];
    size_t n;
    if (eq == NULL)
        return -1;
    n = (size_t)(eq - line);
    if (n >= sizeof name)
        n = sizeof name - 1;
    memcpy(name, line, n);
    name[n] = '\0';
    return strcasecmp(trim(name), key) == 0 ? (long)(eq - line + 1) : -1;
}

/*
 * Finds the key in the section. Sets *value and *value_len to the value's place, *insert to
 * where a new key of the section belongs (after its last non-blank line), and returns 1 if the
 * key is there, 0 if only the section is, -1 if neither.
 */
static int find(const char *text, const char *section, const char *key,
                const char **value, size_t *value_len, const char **insert)
{
    const char *line = text;
    int in_section = 0, found_section = 0;
    while (*line != '\0') {
        const char *nl = strchr(line, '\n');
        size_t len = nl ? (size_t)(nl - line) : strlen(line);
        const char *next = nl ? nl + 1 : line + len;
        int s = section_line(line, len, section);
        if (s >= 0) {
            in_section = s;
            found_section |= s;
            if (s)
                *insert = next;
        } else if (in_section) {
            long at = key_line(line, len, key);
            if (at >= 0) {
                *value = line + at;
                *value_len = len - at;
                if (*value_len > 0 && (*value)[*value_len - 1] == '\r')
                    (*value_len)--;
                return 1;
            }
            if (len > 0 && !(len == 1 && *line == '\r'))
                *insert = next;
        }
        line = next;
    }
    return found_section ? 0 : -1;
}

int GetPrivateProfileStringA(const char *section, const char *key, const char *deflt,
                             char *buffer, int size, const char *file_name)
{
    char path[4096], *text, *copy = NULL;
    const char *value = deflt ? deflt : "", *insert = NULL;
    size_t len = strlen(value);
    int count;
    if (size <= 0)
        return 0;
    to_path(file_name, path, sizeof path);
    text = read_file(path);
    if (text != NULL && find(text, section, key, &value, &len, &insert) == 1) {
        copy = malloc(len + 1);
        memcpy(copy, value, len);
        copy[len] = '\0';
        value = trim(copy);
        len = strlen(value);
    }
    count = len < (size_t)size ? (int)len : size - 1;
    memcpy(buffer, value, count);
    buffer[count] = '\0';
    free(copy);
    free(text);
    return count;
}

int WritePrivateProfileStringA(const char *section, const char *key, const char *value,
                               const char *file_name)
{
    char path[4096], *text;
    const char *found = NULL, *insert = NULL, *rest;
    size_t found_len = 0;
    FILE *f;
    int where;
    to_path(file_name, path, sizeof path);
    text = read_file(path);
    if (text == NULL)
        text = calloc(1, 1);
    where = find(text, section, key, &found, &found_len, &insert);
    f = fopen(path, "wb");
    if (f == NULL) {
        free(text);
        return 0;
    }
    if (where == 1) {
        fwrite(text, 1, found - text, f);
        fputs(value, f);
        rest = found + found_len;
    } else if (where == 0) {
        fwrite(text, 1, insert - text, f);
        if (insert[-1] != '\n')
            fputs("\r\n", f);
        fprintf(f, "%s=%s\r\n", key, value);
        rest = insert;
    } else {
        fputs(text, f);
        if (*text != '\0' && text[strlen(text) - 1] != '\n')
            fputs("\r\n", f);
        fprintf(f, "[%s]\r\n%s=%s\r\n", section, key, value);
        rest = text + strlen(text);
    }
    fputs(rest, f);
    fclose(f);
    free(text);
    return 1;
}
