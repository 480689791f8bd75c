/*
 * Stand-in for the Windows shell's SHFileOperationA / SHFileOperationW (shell32.dll), built as
 * libshell32.so and placed beside every program that declares it. It copies, moves, deletes and
 * renames files on this machine, taking the x64 Windows layout of SHFILEOPSTRUCT and Windows-style
 * paths ("\" is read as "/"). No dialogs exist here: every confirmation is answered yes.
 */
#define _GNU_SOURCE
#include <dirent.h>
#include <errno.h>
#include <fcntl.h>
#include <fnmatch.h>
#include <limits.h>
#include <stdio.h>
#include <stdlib.h>
#include <string.h>
#include <sys/stat.h>
#include <sys/time.h>
#include <unistd.h>

#define FO_MOVE 1
#define FO_COPY 2
#define FO_DELETE 3
#define FO_RENAME 4
#define FOF_MULTIDESTFILES 0x1

typedef struct {
    void *hwnd;
    unsigned int wFunc;
    const char *pFrom;
    const char *pTo;
    unsigned short fFlags;
    int fAnyOperationsAborted;
    void *hNameMappings;
    const char *lpszProgressTitle;
} SHFILEOPSTRUCTA;

static int win_error(int e)
{
    switch (e) {
    case ENOENT: case ENOTDIR: return 2;   /* ERROR_FILE_NOT_FOUND */
    case EACCES: case EPERM: return 5;     /* ERROR_ACCESS_DENIED */
    case ENOSPC: return 112;               /* ERROR_DISK_FULL */
    case EEXIST: return 80;                /* ERROR_FILE_EXISTS */
    default: return 31;                    /* ERROR_GEN_FAILURE */
    }
}

/* Next entry of a double-null-terminated list, "\" turned into "/"; NULL at the list's end. */
static const char *next_entry(const char *p, char *out)
{
    size_t n = strlen(p);
    if (n == 0 || n >= PATH_MAX) return NULL;
    for (size_t i = 0; i < n; i++) {
        if ((unsigned char)p[i] < 0x20) return NULL;
        out[i] = p[i] == '\\' ? '/' : p[i];
    }
    while (n > 1 && out[n - 1] == '/') n--;
    out[n] = 0;
    return p + strlen(p) + 1;
}

static int make_dirs(const char *path)
{
    char tmp[PATH_MAX];
    snprintf(tmp, sizeof tmp, "%s", path);
    for (char *s = tmp + 1; *s; s++) {
        if (*s == '/') {
            *s = 0;
            if (mkdir(tmp, 0777) != 0 && errno != EEXIST) return win_error(errno);
            *s = '/';
        }
    }
    if (mkdir(tmp, 0777) != 0 && errno != EEXIST) return win_error(errno);
    return 0;
}

static int copy_file(const char *from, const char *to, const struct stat *st)
{
    char buf[65536];
    ssize_t n;
    int in = open(from, O_RDONLY), out, rc = 0;
    if (in < 0) return win_error(errno);
    out = open(to, O_WRONLY | O_CREAT | O_TRUNC, st->st_mode & 0777);
    if (out < 0) { rc = win_error(errno); close(in); return rc; }
    while ((n = read(in, buf, sizeof buf)) > 0)
        if (write(out, buf, n) != n) { rc = win_error(errno); break; }
    if (n < 0) rc = win_error(errno);
    close(in);
    close(out);
    struct timeval tv[2] = {{st->st_atime, 0}, {st->st_mtime, 0}};
    utimes(to, tv);
    return rc;
}

/* Copies a file, or a folder with all it holds, to exactly the path "to". */
static int copy_tree(const char *from, const char *to)
{
    struct stat st;
    if (stat(from, &st) != 0) return win_error(errno);
    if (!S_ISDIR(st.st_mode)) {
        char parent[PATH_MAX];
        snprintf(parent, sizeof parent, "%s", to);
        char *slash = strrchr(parent, '/');
        if (slash && slash != parent) {
            *slash = 0;
            int r = make_dirs(parent);
            if (r) return r;
        }
        return copy_file(from, to, &st);
    }
    int rc = make_dirs(to);
    if (rc) return rc;
    DIR *d = opendir(from);
    if (!d) return win_error(errno);
    struct dirent *e;
    while ((e = readdir(d)) != NULL) {
        if (!strcmp(e->d_name, ".") || !strcmp(e->d_name, "..")) continue;
        char a[PATH_MAX], b[PATH_MAX];
        snprintf(a, sizeof a, "%s/%s", from, e->d_name);
        snprintf(b, sizeof b, "%s/%s", to, e->d_name);
        int r = copy_tree(a, b);
        if (r && !rc) rc = r;
    }
    closedir(d);
    return rc;
}

static int delete_tree(const char *path)
{
    struct stat st;
    if (lstat(path, &st) != 0) return win_error(errno);
    if (S_ISDIR(st.st_mode)) {
        DIR *d = opendir(path);
        if (!d) return win_error(errno);
        struct dirent *e;
        while ((e = readdir(d)) != NULL) {
            if (!strcmp(e->d_name, ".") || !strcmp(e->d_name, "..")) continue;
            char a[PATH_MAX];
            snprintf(a, sizeof a, "%s/%s", path, e->d_name);
            delete_tree(a);
        }
        closedir(d);
        return rmdir(path) ? win_error(errno) : 0;
    }
    return unlink(path) ? win_error(errno) : 0;
}

static int move_tree(const char *from, const char *to)
{
    if (rename(from, to) == 0) return 0;
    int rc = copy_tree(from, to);
    return rc ? rc : delete_tree(from);
}

static const char *base_name(const char *path)
{
    const char *s = strrchr(path, '/');
    return s ? s + 1 : path;
}

/* One source (no pattern) to its destination. bIntoFolder: the destination is a folder to copy into. */
static int one_item(unsigned int func, const char *from, const char *dest, int bIntoFolder)
{
    char target[PATH_MAX];
    struct stat st;
    if (func == FO_DELETE) return delete_tree(from);
    if (stat(from, &st) != 0) return win_error(errno);
    if (bIntoFolder) {
        int rc = make_dirs(dest);
        if (rc) return rc;
        snprintf(target, sizeof target, "%s/%s", dest, base_name(from));
    } else {
        snprintf(target, sizeof target, "%s", dest);
    }
    if (func == FO_RENAME) return rename(from, target) ? win_error(errno) : 0;
    return func == FO_MOVE ? move_tree(from, target) : copy_tree(from, target);
}

/* A source whose last part holds * or ?: every match, "*.*" matching names without a dot too. */
static int pattern_items(unsigned int func, const char *from, const char *dest)
{
    char folder[PATH_MAX];
    const char *pattern = base_name(from);
    snprintf(folder, sizeof folder, "%.*s", (int)(pattern - from > 1 ? pattern - from - 1 : pattern - from), from);
    if (!strcmp(pattern, "*.*")) pattern = "*";
    DIR *d = opendir(folder);
    if (!d) return win_error(errno);
    int rc = 0;
    struct dirent *e;
    while ((e = readdir(d)) != NULL) {
        if (!strcmp(e->d_name, ".") || !strcmp(e->d_name, "..")) continue;
        if (fnmatch(pattern, e->d_name, FNM_CASEFOLD) != 0) continue;
        char a[PATH_MAX];
        snprintf(a, sizeof a, "%s/%s", folder, e->d_name);
        int r = one_item(func, a, dest, 1);
        if (r && !rc) rc = r;
    }
    closedir(d);
    return rc;
}

int SHFileOperationA(SHFILEOPSTRUCTA *op)
{
    char from[PATH_MAX], dest[PATH_MAX] = "", firstDest[PATH_MAX] = "";
    const char *pFrom = op->pFrom, *pTo = op->pTo;
    /* A delete has no destinations: the shell ignores FOF_MULTIDESTFILES for it. */
    int rc = 0, count = 0, multi = (op->fFlags & FOF_MULTIDESTFILES) != 0 && op->wFunc != FO_DELETE;
    op->fAnyOperationsAborted = 0;
    if (!pFrom) return 2;
    if (pTo && next_entry(pTo, firstDest) == NULL) firstDest[0] = 0;
    for (const char *p = pFrom; (p = next_entry(p, from)) != NULL; count++) {
        int r;
        if (!multi) {
            snprintf(dest, sizeof dest, "%s", firstDest);
        } else if (!pTo || (pTo = next_entry(pTo, dest)) == NULL) {
            if (!rc) rc = 2;
            break;
        }
        if (strpbrk(base_name(from), "*?")) {
            r = pattern_items(op->wFunc, from, dest);
        } else {
            struct stat st;
            /* A single destination that is (or, for several sources, becomes) a folder takes the items in. */
            int intoFolder = op->wFunc != FO_RENAME && !multi &&
                ((stat(dest, &st) == 0 && S_ISDIR(st.st_mode)) || p[0] != 0 || count > 0);
            r = one_item(op->wFunc, from, dest, intoFolder);
        }
        if (r && !rc) rc = r;
    }
    if (count == 0) return 2;
    if (rc) op->fAnyOperationsAborted = 1;
    return rc;
}

/* UTF-16 double-null-terminated list to a UTF-8 one (malloc'd); NULL stays NULL. */
static char *list_to_utf8(const unsigned short *w)
{
    if (!w) return NULL;
    size_t n = 0;
    while (w[n] || w[n + 1]) n++;
    char *out = malloc(n * 3 + 3), *o = out;
    for (size_t i = 0; i <= n + 1; i++) {
        unsigned int c = w[i];
        if (c >= 0xD800 && c < 0xDC00 && w[i + 1] >= 0xDC00 && w[i + 1] < 0xE000)
            c = 0x10000 + ((c - 0xD800) << 10) + (w[++i] - 0xDC00);
        if (c < 0x80) *o++ = c;
        else if (c < 0x800) { *o++ = 0xC0 | c >> 6; *o++ = 0x80 | (c & 0x3F); }
        else if (c < 0x10000) { *o++ = 0xE0 | c >> 12; *o++ = 0x80 | ((c >> 6) & 0x3F); *o++ = 0x80 | (c & 0x3F); }
        else { *o++ = 0xF0 | c >> 18; *o++ = 0x80 | ((c >> 12) & 0x3F); *o++ = 0x80 | ((c >> 6) & 0x3F); *o++ = 0x80 | (c & 0x3F); }
    }
    return out;
}

int SHFileOperationW(SHFILEOPSTRUCTA *op)
{
    SHFILEOPSTRUCTA a = *op;
    char *from = list_to_utf8((const unsigned short *)op->pFrom), *to = list_to_utf8((const unsigned short *)op->pTo);
    a.pFrom = from;
    a.pTo = to;
    int rc = SHFileOperationA(&a);
    op->fAnyOperationsAborted = a.fAnyOperationsAborted;
    free(from);
    free(to);
    return rc;
}
