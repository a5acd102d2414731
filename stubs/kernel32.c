/* Stand-in for Windows' kernel32.dll, which can't be had here: only the two INI functions that
   ManagerPanel declares (INIsave.vb, INIRead.vb). The build places it as libkernel32.so beside
   the program, where mono finds it. File names come as the program writes them, with
   backslashes. */
#include <stdio.h>
#include <stdlib.h>
#include <string.h>
#include <strings.h>

/* Reads the whole file into a string; NULL where it can't be read. */
static char *load(const char *file, char **path)
{
    *path = strdup(file);
    for (char *p = *path; *p; p++)
        if (*p == '\\') *p = '/';
    FILE *f = fopen(*path, "rb");
    if (!f) return NULL;
    fseek(f, 0, SEEK_END);
    long n = ftell(f);
    rewind(f);
    char *text = malloc(n + 1);
    text[fread(text, 1, n, f)] = 0;
    fclose(f);
    return text;
}

static const char *blanks(const char *s)
{
    while (*s == ' ' || *s == '\t') s++;
    return s;
}

static size_t linelen(const char *s) { return strcspn(s, "\r\n"); }

static const char *nextline(const char *s)
{
    s += linelen(s);
    if (*s == '\r') s++;
    if (*s == '\n') s++;
    return s;
}

/* Where the value starts when the line at s sets key, else NULL. */
static const char *value_of(const char *s, const char *key)
{
    size_t n = strlen(key);
    s = blanks(s);
    if (strncasecmp(s, key, n) != 0) return NULL;
    s = blanks(s + n);
    return *s == '=' ? blanks(s + 1) : NULL;
}

/* Finds the header line of section app and the line of key in it (NULL where missing);
   returns where that section ends. */
static const char *find(const char *text, const char *app, const char *key,
                        const char **header, const char **line)
{
    size_t n = strlen(app);
    *header = *line = NULL;
    for (const char *s = text; *s; s = nextline(s)) {
        const char *t = blanks(s);
        if (*t == '[') {
            if (*header) return s;
            if (strncasecmp(t + 1, app, n) == 0 && t[1 + n] == ']') *header = s;
        } else if (*header && !*line && value_of(s, key)) {
            *line = s;
        }
    }
    return text + strlen(text);
}

int WritePrivateProfileStringA(const char *app, const char *key, const char *value, const char *file)
{
    char *path, *text = load(file, &path);
    if (!text) text = strdup("");
    const char *header, *line, *end = find(text, app, key, &header, &line);
    FILE *f = fopen(path, "wb");
    if (f) {
        if (line) {
            fwrite(text, 1, line - text, f);
            fprintf(f, "%s=%s%s", key, value, line + linelen(line));
        } else {
            if (!header) end = text + strlen(text);
            fwrite(text, 1, end - text, f);
            if (end > text && end[-1] != '\n') fputc('\n', f);
            if (!header) fprintf(f, "[%s]\n", app);
            fprintf(f, "%s=%s\n%s", key, value, end);
        }
        fclose(f);
    }
    free(text);
    free(path);
    return f != NULL;
}

int GetPrivateProfileStringA(const char *app, const char *key, const char *def, char *out, int size,
                             const char *file)
{
    char *path = NULL, *text = file ? load(file, &path) : NULL;
    const char *header, *line = NULL, *value = def ? def : "";
    size_t n;
    if (text) find(text, app, key, &header, &line);
    if (line) {
        value = value_of(line, key);
        n = linelen(value);
        while (n > 0 && (value[n - 1] == ' ' || value[n - 1] == '\t')) n--;
    } else {
        n = strlen(value);
    }
    if (n >= (size_t)size) n = size - 1;
    memcpy(out, value, n);
    out[n] = 0;
    free(text);
    free(path);
    return (int)n;
}
