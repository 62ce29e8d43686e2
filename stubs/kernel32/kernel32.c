/*
 * Stand-in for the few kernel32.dll functions the program calls (ES.vb): the INI-file functions
 * behind settings.ini and GetTickCount. Mono maps kernel32.dll to this library through the
 * <dllmap> that stubs/setup writes into the built program's config. Windows paths are taken as
 * they come, a backslash standing for the folder separator. Every write goes straight to the
 * file, so the flush call (all arguments null) has nothing left to do.
 */
#include <ctype.h>
#include <stdio.h>
#include <stdlib.h>
#include <string.h>
#include <strings.h>
#include <time.h>

static char *unix_path(const char *path)
{
    char *copy = strdup(path);
    for (char *c = copy; *c; c++)
        if (*c == '\\')
            *c = '/';
    return copy;
}

static char *read_file(const char *path)
{
    char *name = unix_path(path);
    FILE *f = fopen(name, "rb");
    free(name);
    if (!f)
        return strdup("");
    fseek(f, 0, SEEK_END);
    long size = ftell(f);
    fseek(f, 0, SEEK_SET);
    char *text = malloc(size + 1);
    size = (long)fread(text, 1, size, f);
    text[size] = '\0';
    fclose(f);
    return text;
}

static char *trim(char *s)
{
    while (isspace((unsigned char)*s))
        s++;
    char *end = s + strlen(s);
    while (end > s && isspace((unsigned char)end[-1]))
        *--end = '\0';
    return s;
}

/* The value of key in section (both matched without regard to case), or NULL: a copy to free. */
static char *find_value(const char *file, const char *section, const char *key)
{
    char *text = read_file(file), *found = NULL, *save = NULL;
    int in_section = 0;
    for (char *line = strtok_r(text, "\n", &save); line && !found; line = strtok_r(NULL, "\n", &save)) {
        char *l = trim(line);
        if (*l == '[') {
            char *close = strchr(l, ']');
            if (close)
                *close = '\0';
            in_section = strcasecmp(trim(l + 1), section) == 0;
        } else if (in_section) {
            char *eq = strchr(l, '=');
            if (eq) {
                *eq = '\0';
                if (strcasecmp(trim(l), key) == 0) {
                    char *value = trim(eq + 1);
                    size_t n = strlen(value);
                    if (n >= 2 && (value[0] == '"' || value[0] == '\'') && value[n - 1] == value[0]) {
                        value[n - 1] = '\0';
                        value++;
                    }
                    found = strdup(value);
                }
            }
        }
    }
    free(text);
    return found;
}

int GetPrivateProfileStringA(const char *section, const char *key, const char *def,
                             char *buffer, int size, const char *file)
{
    if (!buffer || size <= 0)
        return 0;
    char *value = (section && key) ? find_value(file, section, key) : NULL;
    const char *result = value ? value : (def ? def : "");
    int n = (int)strlen(result);
    if (n > size - 1)
        n = size - 1;
    memcpy(buffer, result, n);
    buffer[n] = '\0';
    free(value);
    return n;
}

int GetPrivateProfileIntA(const char *section, const char *key, int def, const char *file)
{
    char *value = find_value(file, section, key);
    int result = def;
    if (value) {
        result = (int)strtol(value, NULL, 10);
        free(value);
    }
    return result;
}

/* Sets key in section (a null value deletes the key, a null key the section) and writes the file. */
int WritePrivateProfileStringA(const char *section, const char *key, const char *value, const char *file)
{
    if (!section && !key && !value)
        return 1;
    if (!section)
        return 0;
    char *text = read_file(file), *save = NULL;
    char *out = calloc(strlen(text) + strlen(section) + (key ? strlen(key) : 0) + (value ? strlen(value) : 0) + 64, 1);
    int in_section = 0, found_section = 0, written = !key || !value;
    for (char *line = strtok_r(text, "\n", &save); line; line = strtok_r(NULL, "\n", &save)) {
        char *copy = strdup(line), *l = trim(copy), *eq = strchr(l, '=');
        int keep = 1;
        if (*l == '[') {
            if (in_section && !written) {
                sprintf(out + strlen(out), "%s=%s\n", key, value);
                written = 1;
            }
            char *close = strchr(l, ']');
            if (close)
                *close = '\0';
            in_section = strcasecmp(trim(l + 1), section) == 0;
            found_section |= in_section;
            keep = !(in_section && !key);
        } else if (in_section) {
            if (!key) {
                keep = 0;
            } else if (eq) {
                *eq = '\0';
                if (strcasecmp(trim(l), key) == 0) {
                    keep = 0;
                    if (!written) {
                        sprintf(out + strlen(out), "%s=%s\n", key, value);
                        written = 1;
                    }
                }
            }
        }
        if (keep)
            sprintf(out + strlen(out), "%s\n", line);
        free(copy);
    }
    if (!written) {
        if (!found_section)
            sprintf(out + strlen(out), "[%s]\n", section);
        sprintf(out + strlen(out), "%s=%s\n", key, value);
    }
    free(text);
    char *name = unix_path(file);
    FILE *f = fopen(name, "wb");
    free(name);
    if (f) {
        fputs(out, f);
        fclose(f);
    }
    free(out);
    return f != NULL;
}

unsigned int GetTickCount(void)
{
    struct timespec now;
    clock_gettime(CLOCK_MONOTONIC, &now);
    return (unsigned int)((unsigned long long)now.tv_sec * 1000 + now.tv_nsec / 1000000);
}
