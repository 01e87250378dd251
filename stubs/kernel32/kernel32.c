/* Stand-in for the two INI-file functions of Windows' KERNEL32.DLL that ADTOOL_PRO declares
 * (GetPrivateProfileStringA, WritePrivateProfileStringA), for Mono on Linux. Mono maps
 * KERNEL32.DLL to this library through the dllmap in the exe's .config. A backslash in a file
 * name is taken as a path separator, since the program builds dir & "\data.ini". */
#include <ctype.h>
#include <stdio.h>
#include <stdlib.h>
#include <string.h>
#include <strings.h>

static char *unix_path(const char *name)
{
    char *path = strdup(name), *p;
    for (p = path; *p; p++)
        if (*p == '\\') *p = '/';
    return path;
}

static char *trim(char *s)
{
    char *end;
    while (isspace((unsigned char)*s)) s++;
    end = s + strlen(s);
    while (end > s && isspace((unsigned char)end[-1])) *--end = '\0';
    return s;
}

/* Returns the section name when line is "[name]", else NULL; the line is changed. */
static char *section_of(char *line)
{
    char *s = trim(line), *close;
    if (*s != '[' || !(close = strchr(s, ']'))) return NULL;
    *close = '\0';
    return trim(s + 1);
}

/* Returns the value when line is "key=value" for the given key, else NULL; the line is changed. */
static char *value_of(char *line, const char *key)
{
    char *eq = strchr(line, '=');
    if (!eq) return NULL;
    *eq = '\0';
    if (strcasecmp(trim(line), key) != 0) return NULL;
    return trim(eq + 1);
}

int GetPrivateProfileStringA(const char *app, const char *key, const char *def,
                             char *buf, int size, const char *file)
{
    char *path = unix_path(file), line[4096], *found = NULL;
    FILE *f = fopen(path, "r");
    int in_section = 0, n;

    free(path);
    if (size <= 0) return 0;
    if (f) {
        while (!found && fgets(line, sizeof line, f)) {
            char work[4096], *name;
            strcpy(work, line);
            if ((name = section_of(work)) != NULL) {
                in_section = strcasecmp(name, app) == 0;
            } else if (in_section) {
                strcpy(work, line);
                if ((name = value_of(work, key)) != NULL) found = strdup(name);
            }
        }
        fclose(f);
    }
    n = (int)strlen(found ? found : (def ? def : ""));
    if (n > size - 1) n = size - 1;
    memcpy(buf, found ? found : (def ? def : ""), n);
    buf[n] = '\0';
    free(found);
    return n;
}

int WritePrivateProfileStringA(const char *app, const char *key, const char *value, const char *file)
{
    char *path = unix_path(file), line[4096], work[4096], *name, *out = NULL;
    size_t len = 0;
    FILE *f = fopen(path, "r"), *mem = open_memstream(&out, &len);
    int in_section = 0, have_section = 0, done = 0;

    if (f) {
        while (fgets(line, sizeof line, f)) {
            size_t l = strlen(line);
            if (l && line[l - 1] != '\n') strcat(line, "\n");
            strcpy(work, line);
            if ((name = section_of(work)) != NULL) {
                if (in_section && !done) { fprintf(mem, "%s=%s\n", key, value); done = 1; }
                in_section = strcasecmp(name, app) == 0;
                have_section |= in_section;
            } else if (in_section && !done) {
                strcpy(work, line);
                if (value_of(work, key)) { fprintf(mem, "%s=%s\n", key, value); done = 1; continue; }
            }
            fputs(line, mem);
        }
        fclose(f);
    }
    if (!done) {
        if (!have_section) fprintf(mem, "[%s]\n", app);
        fprintf(mem, "%s=%s\n", key, value);
    }
    fclose(mem);
    f = fopen(path, "w");
    free(path);
    if (f) { fwrite(out, 1, len, f); fclose(f); }
    free(out);
    return f != NULL;
}
