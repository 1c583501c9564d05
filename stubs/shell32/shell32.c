/* Stand-in for Windows' shell32.dll: only SHFileOperationA, as frmMain.CopyMyFile2 calls it
 * (FO_COPY, recursive, creating folders and overwriting without asking). Built to
 * libshell32.so beside the program, where Mono looks for Lib "shell32.dll". */
#include <dirent.h>
#include <errno.h>
#include <stdio.h>
#include <stdlib.h>
#include <string.h>
#include <sys/stat.h>

#define FO_COPY 2

/* Packed to 1 byte, as the 32-bit shell32 has it and as frmMain declares it. */
#pragma pack(push, 1)
typedef struct {
    int hwnd;
    int wFunc;
    const char *pFrom;
    const char *pTo;
    short fFlags;
    int fAnyOperationsAborted;
    int hNameMaps;
    const char *lpszProgressTitle;
} SHFILEOPSTRUCTA;
#pragma pack(pop)

/* A Windows path with backslashes as a path here. */
static char *unix_path(const char *p)
{
    char *s = strdup(p);
    for (char *c = s; *c; c++)
        if (*c == '\\') *c = '/';
    return s;
}

static int make_dirs(const char *path)
{
    char *s = strdup(path);
    int rc = 0;
    for (char *c = s + 1; ; c++) {
        if (*c == '/' || *c == '\0') {
            char end = *c;
            *c = '\0';
            if (mkdir(s, 0777) != 0 && errno != EEXIST) rc = -1;
            *c = end;
            if (end == '\0') break;
        }
    }
    free(s);
    return rc;
}

static int copy_file(const char *from, const char *to, mode_t mode)
{
    FILE *in = fopen(from, "rb"), *out;
    char buf[65536];
    size_t n;
    int rc = 0;
    struct stat a, b;
    if (!in) return -1;
    /* A file is never copied onto itself: Windows fails that copy, and opening it for writing
     * would empty it. */
    if (stat(from, &a) == 0 && stat(to, &b) == 0 && a.st_dev == b.st_dev && a.st_ino == b.st_ino) {
        fclose(in);
        return -1;
    }
    out = fopen(to, "wb");
    if (!out) { fclose(in); return -1; }
    while ((n = fread(buf, 1, sizeof buf, in)) > 0)
        if (fwrite(buf, 1, n, out) != n) { rc = -1; break; }
    if (ferror(in)) rc = -1;
    fclose(in);
    if (fclose(out) != 0) rc = -1;
    chmod(to, mode & 07777);
    return rc;
}

/* Copies a file or a whole folder to the path "to"; returns the number of failures. */
static int copy_entry(const char *from, const char *to);

static int copy_contents(const char *dir, const char *to)
{
    DIR *d = opendir(dir);
    struct dirent *e;
    int failures = 0;
    if (!d || make_dirs(to) != 0) { if (d) closedir(d); return 1; }
    while ((e = readdir(d)) != NULL) {
        if (strcmp(e->d_name, ".") == 0 || strcmp(e->d_name, "..") == 0) continue;
        char *src = malloc(strlen(dir) + strlen(e->d_name) + 2);
        char *dst = malloc(strlen(to) + strlen(e->d_name) + 2);
        sprintf(src, "%s/%s", dir, e->d_name);
        sprintf(dst, "%s/%s", to, e->d_name);
        failures += copy_entry(src, dst);
        free(src);
        free(dst);
    }
    closedir(d);
    return failures;
}

static int copy_entry(const char *from, const char *to)
{
    struct stat st;
    if (stat(from, &st) != 0) return 1;
    if (S_ISDIR(st.st_mode)) return copy_contents(from, to);
    return copy_file(from, to, st.st_mode) == 0 ? 0 : 1;
}

int SHFileOperationA(SHFILEOPSTRUCTA *op)
{
    if (op == NULL || op->wFunc != FO_COPY || op->pFrom == NULL || op->pTo == NULL || op->pTo[0] == '\0')
        return 1;
    op->fAnyOperationsAborted = 0;
    char *to = unix_path(op->pTo);
    int failures = 0;
    if (make_dirs(to) != 0) failures++;
    /* pFrom is a list of names, each ended by a null, the list by an empty one. */
    for (const char *item = op->pFrom; failures == 0 && *item; item += strlen(item) + 1) {
        char *from = unix_path(item);
        char *slash = strrchr(from, '/');
        const char *name = slash ? slash + 1 : from;
        if (strcmp(name, "*.*") == 0 || strcmp(name, "*") == 0) {
            /* Every file and folder in that folder, hidden ones included. */
            if (slash) *slash = '\0';
            struct stat st;
            if (stat(slash ? from : ".", &st) != 0 || !S_ISDIR(st.st_mode)) failures++;
            else failures += copy_contents(slash ? from : ".", to);
        } else {
            char *dst = malloc(strlen(to) + strlen(name) + 2);
            sprintf(dst, "%s/%s", to, name);
            failures += copy_entry(from, dst);
            free(dst);
        }
        free(from);
    }
    free(to);
    return failures == 0 ? 0 : 2;
}
