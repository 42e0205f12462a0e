/*
 * STAND-IN for the three kernel32 INI calls that Module1 declares (GetPrivateProfileStringA,
 * WritePrivateProfileStringA, GetPrivateProfileIntA), built into libkernel32.so beside the exe so
 * that Mono's P/Invoke finds it where Windows has kernel32.dll.
 * Files hold "[section]" and "key=value" lines; names match without regard to ASCII case.
 * Mono hands each VB "ByVal String" over as a UTF-8 copy and reads it back with as many bytes as
 * the string has characters, which breaks on Chinese text: see leave_readable.
 */
#include <stdio.h>
#include <stdlib.h>
#include <string.h>
#include <strings.h>
#include <ctype.h>

/* 去掉首尾空白，返回新的起点 */
static char *trim(char *s)
{
    char *end;
    while (isspace((unsigned char)*s)) s++;
    end = s + strlen(s);
    while (end > s && isspace((unsigned char)end[-1])) *--end = '\0';
    return s;
}

/* 读出整个文件，无文件时返回 NULL */
static char *read_all(const char *path)
{
    FILE *f = fopen(path, "rb");
    char *text;
    long n;
    if (!f) return NULL;
    fseek(f, 0, SEEK_END);
    n = ftell(f);
    fseek(f, 0, SEEK_SET);
    text = malloc(n + 1);
    n = (long)fread(text, 1, n, f);
    text[n] = '\0';
    fclose(f);
    return text;
}

/* Mono 读回每个字符串参数时只取“字符数”个字节：含非 ASCII 的输入在用完后改成每字一个 '?'，
 * 使读回不出错（改的是 Module1 里不再读的参数副本） */
static void leave_readable(char *s)
{
    unsigned char *in = (unsigned char *)s;
    char *out = s;
    if (!s) return;
    for (; *in; in++) {
        if ((*in & 0xC0) == 0x80) continue;  /* 续字节 */
        *out++ = *in < 0x80 ? (char)*in : '?';
        if (*in >= 0xF0) *out++ = '?';       /* 四字节字符在 .NET 里占两个字符 */
    }
    *out = '\0';
}

/* 节名行 "[name]"：是否为 app 节 */
static int is_section(char *line, const char *app)
{
    char *close = strchr(line, ']');
    if (close) *close = '\0';
    return strcasecmp(trim(line + 1), app) == 0;
}

/* "key=value" 行且键为 key：返回值的起点，否则 NULL */
static char *value_of(char *line, const char *key)
{
    char *eq = strchr(line, '=');
    if (!eq) return NULL;
    *eq = '\0';
    return strcasecmp(trim(line), key) == 0 ? eq + 1 : NULL;
}

/* 找到键值：把值复制进 out（最多 size-1 字节），找到返回 1 */
static int find_value(const char *app, const char *key, char *out, size_t size, const char *path)
{
    char *text = read_all(path), *line, *next, *value;
    int in_section = 0, found = 0;
    if (!text) return 0;
    for (line = text; line && !found; line = next) {
        next = strchr(line, '\n');
        if (next) *next++ = '\0';
        line = trim(line);
        if (*line == '[') {
            in_section = is_section(line, app);
        } else if (in_section && (value = value_of(line, key)) != NULL) {
            snprintf(out, size, "%s", trim(value));
            found = 1;
        }
    }
    free(text);
    return found;
}

long GetPrivateProfileStringA(char *app, char *key, char *def, char *ret, int size, char *path)
{
    long copied = 0;
    if (size > 0) {
        if (!find_value(app, key, ret, (size_t)size, path)) snprintf(ret, (size_t)size, "%s", def ? def : "");
        copied = (long)strlen(ret);
    }
    leave_readable(app), leave_readable(key), leave_readable(def), leave_readable(path);
    return copied;
}

int GetPrivateProfileIntA(char *app, char *key, int def, char *path)
{
    char value[64];
    int result = find_value(app, key, value, sizeof value, path) ? atoi(value) : def;
    leave_readable(app), leave_readable(key), leave_readable(path);
    return result;
}

/* 改写或追加键值，成功返回 1 */
static long write_value(const char *app, const char *key, const char *value, const char *path)
{
    char *text = read_all(path), *line, *next;
    int in_section = 0, seen_section = 0, done = 0;
    FILE *f = fopen(path, "wb");
    if (!f) { free(text); return 0; }
    for (line = text; line; line = next) {
        char copy[4096], *name;
        next = strchr(line, '\n');
        if (next) *next++ = '\0';
        else if (!*line) break;  /* 文件末尾 */
        snprintf(copy, sizeof copy, "%s", line);
        name = trim(copy);
        if (*name == '[') {
            if (in_section && !done) { fprintf(f, "%s=%s\n", key, value); done = 1; }
            in_section = is_section(name, app);
            seen_section |= in_section;
        } else if (in_section && !done && value_of(name, key)) {
            fprintf(f, "%s=%s\n", key, value);
            done = 1;
            continue;
        }
        fprintf(f, "%s\n", line);
    }
    /* 节或键不存在：追加到末尾 */
    if (!done && !seen_section) fprintf(f, "[%s]\n", app);
    if (!done) fprintf(f, "%s=%s\n", key, value);
    free(text);
    return fclose(f) == 0;
}

long WritePrivateProfileStringA(char *app, char *key, char *value, char *path)
{
    long written = write_value(app, key, value, path);
    leave_readable(app), leave_readable(key), leave_readable(value), leave_readable(path);
    return written;
}
