/* Stand-in for KERNEL32.DLL, which does not exist under Mono on Linux: the one function that
 * SyaData calls, WritePrivateProfileStringA, doing the real INI write. Mono sends kernel32.dll
 * calls to the running process, so this library is loaded with LD_PRELOAD.
 * Build: gcc -shared -fPIC -o stubs/libkernel32.so stubs/kernel32.c */
#include <stdio.h>
#include <stdlib.h>
#include <string.h>
#include <strings.h>
#include <ctype.h>

/* Whether the text from s to e, spaces around it left out, is name, ignoring case. */
static int same_name(const char *s, const char *e, const char *name)
{
    while (s < e && isspace((unsigned char)*s)) s++;
    while (e > s && isspace((unsigned char)e[-1])) e--;
    return (size_t)(e - s) == strlen(name) && strncasecmp(s, name, e - s) == 0;
}

/* Sets key=value in [section] of file: the key's line replaced, else added at the section's end,
 * the section appended when missing; other lines stay. Nonzero on success, 0 when not written. */
int WritePrivateProfileStringA(const char *section, const char *key, const char *value, const char *file)
{
    char *path = strdup(file), *p, *text, *line, *eol, *next, *s;
    size_t len = 0, from, to;
    int in_section = 0, found = 0, ok = 0;
    FILE *f;

    for (p = path; *p; p++)
        if (*p == '\\') *p = '/';
    if ((f = fopen(path, "rb")) != NULL) {
        fseek(f, 0, SEEK_END);
        len = ftell(f);
        fseek(f, 0, SEEK_SET);
        text = malloc(len + 1);
        len = fread(text, 1, len, f);
        fclose(f);
    } else
        text = malloc(1);
    text[len] = '\0';

    /* The key's line is written in place of text[from..to]. */
    from = to = len;
    for (line = text; line < text + len; line = next) {
        eol = strchr(line, '\n');
        next = eol ? eol + 1 : text + len;
        eol = eol ? eol : text + len;
        for (s = line; s < eol && isspace((unsigned char)*s); s++)
            ;
        if (s == eol)
            continue;
        if (*s == '[') {
            if (in_section)
                break;
            p = memchr(s, ']', eol - s);
            in_section = p && same_name(s + 1, p, section);
        } else if (!in_section)
            continue;
        else if ((p = memchr(line, '=', eol - line)) && same_name(line, p, key)) {
            from = line - text;
            to = next - text;
            break;
        }
        if (in_section) {
            found = 1;
            from = to = next - text;
        }
    }

    if ((f = fopen(path, "wb")) != NULL) {
        fwrite(text, 1, from, f);
        if (from > 0 && text[from - 1] != '\n')
            fputc('\n', f);
        if (!found)
            fprintf(f, "[%s]\n", section);
        fprintf(f, "%s=%s\n", key, value);
        fwrite(text + to, 1, len - to, f);
        ok = fclose(f) == 0;
    }
    free(path);
    free(text);
    return ok;
}
