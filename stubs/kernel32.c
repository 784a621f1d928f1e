/*
 * Stand-in for KERNEL32.DLL, which is not to be had off Windows.
 * It holds only the two INI functions that comCls1 declares (GetPrivateProfileStringA and
 * WritePrivateProfileStringA) and does the INI work itself: sections and keys (compared without
 * regard to case), the default value, the caller's buffer size, creating the file and the
 * section, and replacing a key in place. Mono finds it through the dllmap in App.config.
 * Strings come and go as UTF-8, which is what Mono marshals an ANSI string as.
 */
#include <ctype.h>
#include <stdio.h>
#include <stdlib.h>
#include <string.h>
#include <strings.h>

#define MAX_LINES 1024
#define LINE_LEN 2048

static char *trim(char *s)
{
    char *e;
    while (isspace((unsigned char)*s)) s++;
    e = s + strlen(s);
    while (e > s && isspace((unsigned char)e[-1])) *--e = '\0';
    return s;
}

/*
 * Mono copies every ByVal String of a Declare back after the call, decoding as many bytes of its
 * UTF-8 buffer as the string had UTF-16 characters, and throws where that cuts a character in
 * two. Blanking the bytes of the cut character lets the copy-back decode; VB drops the copy.
 */
static void keep_decodable(char *s)
{
    size_t n = strlen(s), units = 0, i;
    for (i = 0; i < n; i++) {
        unsigned char c = (unsigned char)s[i];
        if ((c & 0xC0) != 0x80) units += c >= 0xF0 ? 2 : 1;
    }
    if (units >= n) return;
    for (i = units; i > 0 && ((unsigned char)s[i] & 0xC0) == 0x80; i--) {
    }
    while (i < units) s[i++] = ' ';
}

/* Reads the file into lines without their line ends; returns the count, or -1 with no file. */
static int read_lines(const char *file, char lines[][LINE_LEN])
{
    FILE *fp = fopen(file, "rb");
    int n = 0;
    if (fp == NULL) return -1;
    while (n < MAX_LINES && fgets(lines[n], LINE_LEN, fp) != NULL) {
        lines[n][strcspn(lines[n], "\r\n")] = '\0';
        n++;
    }
    fclose(fp);
    return n;
}

/* Returns 1 when the line is "[section]" for the given name. */
static int is_section(const char *line, const char *name)
{
    char buf[LINE_LEN];
    char *s, *e;
    strcpy(buf, line);
    s = trim(buf);
    if (*s != '[' || (e = strchr(s, ']')) == NULL) return 0;
    *e = '\0';
    return strcasecmp(trim(s + 1), name) == 0;
}

/* Returns the value when the line is "key=value" for the given key, else NULL. */
static char *key_value(char *line, const char *key)
{
    char *eq = strchr(line, '=');
    if (eq == NULL || line[strspn(line, " \t")] == '[') return NULL;
    *eq = '\0';
    if (strcasecmp(trim(line), key) != 0) {
        *eq = '=';
        return NULL;
    }
    return trim(eq + 1);
}

int GetPrivateProfileStringA(char *app, char *key, char *def,
                             char *ret, int size, char *file)
{
    static char lines[MAX_LINES][LINE_LEN];
    const char *value = def != NULL ? def : "";
    int n = read_lines(file, lines), i, in_section = 0, len;
    for (i = 0; i < n; i++) {
        char *v;
        if (strchr(lines[i], '[') != NULL && strchr(lines[i], '=') == NULL) {
            in_section = is_section(lines[i], app);
            continue;
        }
        if (in_section && (v = key_value(lines[i], key)) != NULL) {
            value = v;
            break;
        }
    }
    if (size <= 0) return 0;
    len = (int)strlen(value);
    if (len > size - 1) {
        /* cut where a character begins, never inside one */
        len = size - 1;
        while (len > 0 && ((unsigned char)value[len] & 0xC0) == 0x80) len--;
    }
    memmove(ret, value, len);
    ret[len] = '\0';
    keep_decodable(app);
    keep_decodable(key);
    if (def != NULL) keep_decodable(def);
    keep_decodable(file);
    return len;
}

int WritePrivateProfileStringA(char *app, char *key, char *value,
                               char *file)
{
    static char lines[MAX_LINES][LINE_LEN];
    int n = read_lines(file, lines), i, in_section = 0, section_end = -1, done = 0;
    FILE *fp;
    if (n < 0) n = 0;
    for (i = 0; i < n && !done; i++) {
        char buf[LINE_LEN];
        if (strchr(lines[i], '[') != NULL && strchr(lines[i], '=') == NULL) {
            in_section = is_section(lines[i], app);
            if (in_section) section_end = i + 1;
            continue;
        }
        if (!in_section) continue;
        strcpy(buf, lines[i]);
        if (key_value(buf, key) != NULL) {
            snprintf(lines[i], LINE_LEN, "%s=%s", key, value);
            done = 1;
        } else if (*trim(buf) != '\0') {
            section_end = i + 1;
        }
    }
    if (!done && n + 2 > MAX_LINES) return 0;
    if (!done && section_end < 0) {
        snprintf(lines[n++], LINE_LEN, "[%s]", app);
        section_end = n;
    }
    if (!done) {
        memmove(lines[section_end + 1], lines[section_end], (size_t)(n - section_end) * LINE_LEN);
        snprintf(lines[section_end], LINE_LEN, "%s=%s", key, value);
        n++;
    }
    fp = fopen(file, "wb");
    if (fp != NULL) {
        for (i = 0; i < n; i++) fprintf(fp, "%s\r\n", lines[i]);
        fclose(fp);
    }
    keep_decodable(app);
    keep_decodable(key);
    keep_decodable(value);
    keep_decodable(file);
    return fp != NULL;
}
