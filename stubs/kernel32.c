/* Stand-in for the two kernel32.dll functions the program declares (Form1.vb), which Mono on
 * Linux does not have: GetPrivateProfileStringA and WritePrivateProfileStringA. Mono maps
 * kernel32.dll to __Internal, so this library is loaded with LD_PRELOAD (see README).
 * Sections and keys are found case-insensitively; "\" in a file name is a path separator. */
#include <ctype.h>
#include <stdio.h>
#include <stdlib.h>
#include <string.h>
#include <strings.h>

#define LINE_MAX_LEN 4096

static void unix_path(const char *in, char *out, size_t n)
{
    size_t i;
    for (i = 0; in[i] && i + 1 < n; i++)
        out[i] = in[i] == '\\' ? '/' : in[i];
    out[i] = '\0';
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

/* Returns the section name when line is "[name]", else NULL; line is changed. */
static char *section_of(char *line)
{
    char *s = trim(line), *close;
    if (*s != '[' || !(close = strchr(s, ']')))
        return NULL;
    *close = '\0';
    return trim(s + 1);
}

/* Returns the value when line is "key=value" for the wanted key, else NULL; line is changed. */
static char *value_of(char *line, const char *key)
{
    char *eq = strchr(line, '=');
    if (!eq)
        return NULL;
    *eq = '\0';
    if (strcasecmp(trim(line), key) != 0)
        return NULL;
    return trim(eq + 1);
}

int GetPrivateProfileStringA(const char *app, const char *key, const char *def,
                             char *ret, int size, const char *file)
{
    char path[LINE_MAX_LEN], line[LINE_MAX_LEN], *name, *value;
    const char *found = def ? def : "";
    char copy[LINE_MAX_LEN];
    int in_section = 0, n;
    FILE *f;

    if (size <= 0)
        return 0;
    unix_path(file, path, sizeof path);
    copy[0] = '\0';
    if ((f = fopen(path, "r")) != NULL) {
        while (fgets(line, sizeof line, f)) {
            char work[LINE_MAX_LEN];
            strcpy(work, line);
            if ((name = section_of(work)) != NULL) {
                in_section = strcasecmp(name, app) == 0;
                continue;
            }
            if (in_section && (value = value_of(line, key)) != NULL) {
                snprintf(copy, sizeof copy, "%s", value);
                found = copy;
                break;
            }
        }
        fclose(f);
    }
    n = (int)strlen(found);
    if (n > size - 1)
        n = size - 1;
    memcpy(ret, found, n);
    ret[n] = '\0';
    return n;
}

int WritePrivateProfileStringA(const char *app, const char *key, const char *str, const char *file)
{
    char path[LINE_MAX_LEN], line[LINE_MAX_LEN], work[LINE_MAX_LEN], *name;
    char *out = NULL;
    size_t len = 0;
    int in_section = 0, have_section = 0, done = 0, ends_line = 1;
    FILE *f, *mem = open_memstream(&out, &len);

    if (!mem)
        return 0;
    unix_path(file, path, sizeof path);
    if ((f = fopen(path, "r")) != NULL) {
        while (fgets(line, sizeof line, f)) {
            strcpy(work, line);
            if ((name = section_of(work)) != NULL) {
                /* The key was not in its section: it goes at the section's end. */
                if (in_section && !done) {
                    fprintf(mem, "%s=%s\r\n", key, str);
                    done = 1;
                }
                in_section = strcasecmp(name, app) == 0;
                have_section |= in_section;
            } else if (in_section && !done) {
                strcpy(work, line);
                if (value_of(work, key)) {
                    fprintf(mem, "%s=%s\r\n", key, str);
                    done = 1;
                    continue;
                }
            }
            fputs(line, mem);
            ends_line = line[strlen(line) - 1] == '\n';
        }
        fclose(f);
    }
    if (!done) {
        if (!ends_line)
            fputs("\r\n", mem);
        if (!have_section)
            fprintf(mem, "[%s]\r\n", app);
        fprintf(mem, "%s=%s\r\n", key, str);
    }
    fclose(mem);
    if ((f = fopen(path, "w")) == NULL) {
        free(out);
        return 0;
    }
    fwrite(out, 1, len, f);
    fclose(f);
    free(out);
    return 1;
}
