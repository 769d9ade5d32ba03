/* Stand-in for Windows' kernel32 profile calls, which src/Module2.vb declares:
   built as libkernel32.so, it is the "kernel32" that Mono loads on this machine.
   It reads and writes the INI file named, used exactly as passed. */
#include <ctype.h>
#include <stdio.h>
#include <stdlib.h>
#include <string.h>
#include <strings.h>

/* The whole file as text, empty when it can't be read. */
static char *load(const char *file)
{
    FILE *f = fopen(file, "rb");
    long n = 0;
    char *text;
    if (f && fseek(f, 0, SEEK_END) == 0 && (n = ftell(f)) < 0)
        n = 0;
    text = calloc(n + 1, 1);
    if (f) {
        rewind(f);
        text[fread(text, 1, n, f)] = 0;
        fclose(f);
    }
    return text;
}

static void trim(const char **s, const char **e)
{
    while (*s < *e && isspace((unsigned char)**s))
        (*s)++;
    while (*e > *s && isspace((unsigned char)(*e)[-1]))
        (*e)--;
}

/* Whether the text from s to e is name, without case and spaces around. */
static int same(const char *s, const char *e, const char *name)
{
    const char *ns = name, *ne = name + strlen(name);
    trim(&s, &e);
    trim(&ns, &ne);
    return e - s == ne - ns && strncasecmp(s, ns, e - s) == 0;
}

struct place {
    const char *line, *next;      /* the key's line, and the one after it */
    const char *value, *value_end;
    const char *section_end;      /* after the section's last line; NULL when there is no section */
};

/* Looks for key under [section]; returns 1 when found. */
static int find(const char *text, const char *section, const char *key, struct place *p)
{
    const char *line, *next, *s, *e, *eq;
    int in = 0;
    memset(p, 0, sizeof *p);
    for (line = text; *line; line = next) {
        next = strchr(line, '\n');
        next = next ? next + 1 : line + strlen(line);
        s = line;
        e = next;
        trim(&s, &e);
        if (s < e && *s == '[' && e[-1] == ']') {
            if ((in = same(s + 1, e - 1, section)))
                p->section_end = next;
            continue;
        }
        if (!in || s == e)
            continue;
        p->section_end = next;
        eq = memchr(s, '=', e - s);
        if (eq && same(s, eq, key)) {
            p->line = line;
            p->next = next;
            p->value = eq + 1;
            p->value_end = e;
            trim(&p->value, &p->value_end);
            return 1;
        }
    }
    return 0;
}

unsigned int GetPrivateProfileString(const char *section, const char *key, const char *def,
                                     char *out, unsigned int size, const char *file)
{
    char *text = load(file);
    struct place p;
    const char *s = def, *e = def + strlen(def);
    size_t n;
    if (find(text, section, key, &p)) {
        s = p.value;
        e = p.value_end;
    }
    n = (size_t)(e - s) < size ? (size_t)(e - s) : size - 1;
    memcpy(out, s, n);
    out[n] = 0;
    free(text);
    return n;
}

int WritePrivateProfileStringA(const char *section, const char *key, const char *value, const char *file)
{
    char *text = load(file);
    struct place p;
    const char *cut, *rest;
    FILE *f;
    int ok;
    if (find(text, section, key, &p)) {
        cut = p.line;
        rest = p.next;
    } else
        cut = rest = p.section_end ? p.section_end : text + strlen(text);
    f = fopen(file, "wb");
    if (!f) {
        free(text);
        return 0;
    }
    fwrite(text, 1, cut - text, f);
    if (cut > text && cut[-1] != '\n')
        fputs("\r\n", f);
    if (!p.section_end)
        fprintf(f, "[%s]\r\n", section);
    fprintf(f, "%s=%s\r\n", key, value);
    fputs(rest, f);
    ok = fclose(f) == 0;
    free(text);
    return ok;
}
