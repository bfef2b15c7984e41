/* Stand-in for the two INI file functions of Windows' kernel32 that src/PublicModule.vb declares,
 * GetPrivateProfileStringA and WritePrivateProfileStringA, built into libkernel32.so beside the
 * program. Sections and keys match without case; a '\' in the file name is read as '/'. */
#include <ctype.h>
#include <stdio.h>
#include <stdlib.h>
#include <string.h>
#include <strings.h>

static void unix_path(const char *name, char *path, size_t size)
{
    size_t i;
    for (i = 0; name[i] && i < size - 1; i++)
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

/* Section name of a "[name]" line, or NULL for any other line. */
static char *section_of(char *line)
{
    char *s = trim(line), *end;
    if (*s != '[' || (end = strchr(s, ']')) == NULL)
        return NULL;
    *end = '\0';
    return trim(s + 1);
}

/* Whether a "key=value" line holds the key; *value is set to its trimmed value. */
static int is_key(char *line, const char *key, char **value)
{
    char *eq = strchr(line, '=');
    if (eq == NULL)
        return 0;
    *eq = '\0';
    *value = trim(eq + 1);
    return strcasecmp(trim(line), key) == 0;
}

/* Copies the key's value, or lpDefault when the file, section or key is missing, into at most
 * nSize - 1 characters and a terminator; returns the number of characters copied. */
int GetPrivateProfileStringA(const char *lpAppName, const char *lpKeyName, const char *lpDefault,
                             char *lpReturnedString, int nSize, const char *lpFileName)
{
    char path[4096], line[4096], found[4096], *section, *value;
    const char *result = lpDefault ? lpDefault : "";
    int in_section = 0;
    size_t n;
    FILE *f;

    unix_path(lpFileName, path, sizeof path);
    f = fopen(path, "r");
    if (f != NULL) {
        while (fgets(line, sizeof line, f) != NULL) {
            char copy[4096];
            strcpy(copy, line);
            if ((section = section_of(copy)) != NULL)
                in_section = strcasecmp(section, lpAppName) == 0;
            else if (in_section && is_key(line, lpKeyName, &value)) {
                strcpy(found, value);
                result = found;
                break;
            }
        }
        fclose(f);
    }
    if (nSize <= 0)
        return 0;
    n = strlen(result);
    if (n > (size_t)nSize - 1)
        n = nSize - 1;
    memcpy(lpReturnedString, result, n);
    lpReturnedString[n] = '\0';
    return (int)n;
}

/* Sets the key in the section, adding the key, the section or the file where missing; returns 0
 * on failure. */
int WritePrivateProfileStringA(const char *lpAppName, const char *lpKeyName, const char *lpString,
                               const char *lpFileName)
{
    char path[4096], *text = NULL, *line, *next, *section, *value;
    int in_section = 0, found_section = 0, done = 0, blanks = 0;
    long size = 0;
    FILE *f;

    unix_path(lpFileName, path, sizeof path);
    f = fopen(path, "rb");
    if (f != NULL) {
        fseek(f, 0, SEEK_END);
        size = ftell(f);
        fseek(f, 0, SEEK_SET);
    }
    text = calloc(size + 1, 1);
    if (text == NULL || (f != NULL && fread(text, 1, size, f) != (size_t)size)) {
        free(text);
        if (f != NULL)
            fclose(f);
        return 0;
    }
    if (f != NULL)
        fclose(f);

    f = fopen(path, "wb");
    if (f == NULL) {
        free(text);
        return 0;
    }
    for (line = text; *line; line = next) {
        char copy[4096], key[4096];
        next = strchr(line, '\n');
        next = next ? next + 1 : line + strlen(line);
        snprintf(copy, sizeof copy, "%.*s", (int)(next - line), line);
        strcpy(key, copy);
        if (*trim(key) == '\0') {
            blanks++;
            continue;
        }
        if ((section = section_of(key)) != NULL) {
            /* Leaving the section without the key: it goes after the section's last line. */
            if (in_section && !done) {
                fprintf(f, "%s=%s\n", lpKeyName, lpString);
                done = 1;
            }
            in_section = strcasecmp(section, lpAppName) == 0;
            found_section |= in_section;
        }
        for (; blanks > 0; blanks--)
            fputs("\n", f);
        strcpy(key, copy);
        if (in_section && !done && is_key(key, lpKeyName, &value)) {
            fprintf(f, "%s=%s\n", lpKeyName, lpString);
            done = 1;
            continue;
        }
        fputs(copy, f);
        if (copy[strlen(copy) - 1] != '\n')
            fputs("\n", f);
    }
    if (!done) {
        if (!found_section)
            fprintf(f, "[%s]\n", lpAppName);
        fprintf(f, "%s=%s\n", lpKeyName, lpString);
    }
    for (; blanks > 0; blanks--)
        fputs("\n", f);
    free(text);
    return fclose(f) == 0;
}
