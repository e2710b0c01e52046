/* Stand-in for kernel32's profile (INI file) functions GetPrivateProfileIntA, GetPrivateProfileStringA
 * and WritePrivateProfileStringA, which メイン declares and which can't be had off Windows. Mono loads
 * it as libkernel32.so from part.exe's folder. Strings come in UTF-8; the file is kept in Shift_JIS
 * (code page 932), the ANSI code page the program writes its section headers in. Sections and keys
 * match without regard to case, values are trimmed, lines are written with CRLF, and a backslash in
 * the path is a path separator. */
#include <iconv.h>
#include <stdio.h>
#include <stdlib.h>
#include <string.h>
#include <strings.h>

/* Converts len bytes of in from one encoding to another; the result is NUL-terminated. */
static char *convert(const char *to, const char *from, const char *in, size_t len)
{
    size_t outsize = len * 4 + 1, outleft = outsize - 1;
    char *out = malloc(outsize), *op = out, *ip = (char *)in;
    iconv_t cd = iconv_open(to, from);
    if (cd != (iconv_t)-1) {
        iconv(cd, &ip, &len, &op, &outleft);
        iconv_close(cd);
    }
    *op = '\0';
    return out;
}

static char *unix_path(const char *path)
{
    char *p = strdup(path), *c;
    for (c = p; *c; c++)
        if (*c == '\\')
            *c = '/';
    return p;
}

/* The file's text in UTF-8, or an empty string when it can't be read. */
static char *read_file(const char *path)
{
    char *name = unix_path(path), *data = NULL, *text;
    long size = 0;
    FILE *f = fopen(name, "rb");
    free(name);
    if (f) {
        fseek(f, 0, SEEK_END);
        size = ftell(f);
        fseek(f, 0, SEEK_SET);
        data = malloc(size + 1);
        size = (long)fread(data, 1, size, f);
        fclose(f);
    }
    text = convert("UTF-8", "CP932", data ? data : "", (size_t)size);
    free(data);
    return text;
}

static char *trim(char *s)
{
    char *end;
    while (*s == ' ' || *s == '\t' || *s == '\r')
        s++;
    end = s + strlen(s);
    while (end > s && (end[-1] == ' ' || end[-1] == '\t' || end[-1] == '\r'))
        *--end = '\0';
    return s;
}

/* Splits text into its lines, without their line ends; returns how many there are. */
static int split_lines(char *text, char ***lines)
{
    int count = 0;
    char *p = text, *nl;
    *lines = malloc(sizeof(char *) * (strlen(text) + 2));
    while (*p) {
        nl = strchr(p, '\n');
        if (nl)
            *nl = '\0';
        if (nl && nl > p && nl[-1] == '\r')
            nl[-1] = '\0';
        (*lines)[count++] = p;
        if (!nl)
            break;
        p = nl + 1;
    }
    return count;
}

/* 1 when line is the header of section app, 0 when it heads another section, -1 when it is no header. */
static int section(const char *line, const char *app)
{
    char buf[1024], *s, *close;
    snprintf(buf, sizeof buf, "%s", line);
    s = trim(buf);
    if (*s != '[' || !(close = strchr(s, ']')))
        return -1;
    *close = '\0';
    return strcasecmp(trim(s + 1), app) == 0;
}

/* Whether line holds key; its value is copied to value when it does. */
static int is_key(const char *line, const char *key, char *value, size_t size)
{
    char buf[4096], *eq;
    snprintf(buf, sizeof buf, "%s", line);
    eq = strchr(buf, '=');
    if (!eq)
        return 0;
    *eq = '\0';
    if (strcasecmp(trim(buf), key) != 0)
        return 0;
    snprintf(value, size, "%s", trim(eq + 1));
    return 1;
}

/* Finds key in section app; returns 1 and its trimmed value when it is there. */
static int lookup(const char *app, const char *key, const char *file, char *value, size_t size)
{
    char *text = read_file(file), **lines;
    int count = split_lines(text, &lines), i, in = 0, header, found = 0;
    for (i = 0; i < count && !found; i++) {
        if ((header = section(lines[i], app)) >= 0)
            in = header;
        else if (in)
            found = is_key(lines[i], key, value, size);
    }
    free(lines);
    free(text);
    return found;
}

int GetPrivateProfileIntA(const char *app, const char *key, int def, const char *file)
{
    char value[4096];
    if (!lookup(app, key, file, value, sizeof value))
        return def;
    return (int)strtol(value, NULL, 10);
}

int GetPrivateProfileStringA(const char *app, const char *key, const char *def, char *ret, int size, const char *file)
{
    char value[4096];
    int len;
    if (size <= 0)
        return 0;
    if (!lookup(app, key, file, value, sizeof value))
        snprintf(value, sizeof value, "%s", def ? def : "");
    len = (int)strlen(value);
    if (len > size - 1)
        len = size - 1;
    memcpy(ret, value, len);
    memset(ret + len, 0, size - len);
    return len;
}

int WritePrivateProfileStringA(const char *app, const char *key, const char *str, const char *file)
{
    char *text = read_file(file), **lines, value[4096], *name, *out, *sjis;
    size_t size = strlen(text) + strlen(app) + strlen(key) + strlen(str) + 16;
    int count = split_lines(text, &lines), i, in = 0, header, at = -1, last = -1, replace = 0;
    FILE *f;
    for (i = 0; i < count && !replace; i++) {
        if ((header = section(lines[i], app)) >= 0) {
            in = header;
            if (in)
                last = i;
        } else if (in && is_key(lines[i], key, value, sizeof value)) {
            at = i;
            replace = 1;
        } else if (in) {
            snprintf(value, sizeof value, "%s", lines[i]);
            if (*trim(value) != '\0')
                last = i;
        }
    }
    if (!replace)
        at = last;
    out = malloc(size + count * 2);
    *out = '\0';
    for (i = 0; i < count; i++) {
        if (!(replace && i == at)) {
            strcat(out, lines[i]);
            strcat(out, "\r\n");
        }
        if (i == at)
            sprintf(out + strlen(out), "%s=%s\r\n", key, str);
    }
    if (at < 0)
        sprintf(out + strlen(out), "[%s]\r\n%s=%s\r\n", app, key, str);
    sjis = convert("CP932//TRANSLIT", "UTF-8", out, strlen(out));
    name = unix_path(file);
    f = fopen(name, "wb");
    if (f) {
        fwrite(sjis, 1, strlen(sjis), f);
        fclose(f);
    }
    free(name);
    free(sjis);
    free(out);
    free(lines);
    free(text);
    return f != NULL;
}
