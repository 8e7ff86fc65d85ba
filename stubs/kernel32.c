/* Stand-in for KERNEL32.DLL's GetPrivateProfileString and WritePrivateProfileString, as
   src/Global.vb declares them, on machines without Windows. Mono finds this library through the
   dllmap in the exe's config and hands the strings over as UTF-8. It reads and writes INI files:
   sections and keys match without regard to case, and a write keeps every other line. */
#define _GNU_SOURCE
#include <ctype.h>
#include <stdio.h>
#include <stdlib.h>
#include <string.h>
#include <strings.h>

/* The code names its file ".\eform.ini": backslashes become slashes, so it means eform.ini in
   the working directory. */
static void unix_path(const char *name, char *path, size_t size)
{
    size_t i;
    for (i = 0; name[i] && i + 1 < size; i++)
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

/* For a "[name]" line, gives the name and returns 1; otherwise returns 0. */
static int section_of(char *line, char **name)
{
    char *s = trim(line), *close;
    if (*s != '[' || !(close = strchr(s, ']')))
        return 0;
    *close = '\0';
    *name = trim(s + 1);
    return 1;
}

/* For a "key=value" line, gives both parts trimmed and returns 1; otherwise returns 0. */
static int entry_of(char *line, char **key, char **value)
{
    char *eq = strchr(line, '=');
    if (!eq)
        return 0;
    *eq = '\0';
    *key = trim(line);
    *value = trim(eq + 1);
    return 1;
}

static void copy_out(const char *value, char *out, int size)
{
    if (size <= 0)
        return;
    strncpy(out, value, size - 1);
    out[size - 1] = '\0';
}

int GetPrivateProfileString(const char *section, const char *key, const char *def,
                            char *out, int size, const char *file)
{
    char path[4096], *line = NULL, *name, *k, *v;
    size_t cap = 0;
    int in_section = 0, found = 0;
    FILE *f;

    unix_path(file, path, sizeof path);
    copy_out(def ? def : "", out, size);
    if (!(f = fopen(path, "r")))
        return (int)strlen(out);
    while (!found && getline(&line, &cap, f) != -1) {
        if (section_of(line, &name))
            in_section = strcasecmp(name, section) == 0;
        else if (in_section && entry_of(line, &k, &v) && strcasecmp(k, key) == 0) {
            copy_out(v, out, size);
            found = 1;
        }
    }
    free(line);
    fclose(f);
    return (int)strlen(out);
}

int WritePrivateProfileString(const char *section, const char *key, const char *value,
                              const char *file)
{
    char path[4096], *text = NULL, *line = NULL, *copy, *name, *k, *v;
    size_t text_size = 0, cap = 0;
    int in_section = 0, seen_section = 0, written = 0;
    FILE *in, *mem, *out;

    unix_path(file, path, sizeof path);
    if (!(mem = open_memstream(&text, &text_size)))
        return 0;
    if ((in = fopen(path, "r"))) {
        while (getline(&line, &cap, in) != -1) {
            copy = strdup(line);
            if (section_of(copy, &name)) {
                if (in_section && !written) {
                    fprintf(mem, "%s=%s\n", key, value);
                    written = 1;
                }
                in_section = strcasecmp(name, section) == 0;
                seen_section |= in_section;
            } else if (in_section && !written && entry_of(copy, &k, &v) && strcasecmp(k, key) == 0) {
                fprintf(mem, "%s=%s\n", k, value);
                written = 1;
                free(copy);
                continue;
            }
            free(copy);
            fputs(line, mem);
            if (line[strlen(line) - 1] != '\n')
                fputc('\n', mem);
        }
        fclose(in);
    }
    if (!written) {
        if (!seen_section)
            fprintf(mem, "[%s]\n", section);
        fprintf(mem, "%s=%s\n", key, value);
    }
    fclose(mem);
    free(line);
    if (!(out = fopen(path, "w"))) {
        free(text);
        return 0;
    }
    fwrite(text, 1, text_size, out);
    fclose(out);
    free(text);
    return 1;
}
