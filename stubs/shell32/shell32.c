/* Stand-in for SHFileOperationA of Windows' shell32.dll, which cannot be had here. Built into
 * libshell32.so beside CalvaLin.exe, where Mono finds it for Lib "shell32.dll". Only what CalvaLin's
 * Backup calls: FO_COPY of each folder (or file) in pFrom into the folder pTo, with all its files and
 * subfolders, replacing files already there, as with FOF_NOCONFIRMATION. A backslash is a path
 * separator, as on Windows. Returns 0, or a non-zero code when a source is missing or a copy fails. */
#include <dirent.h>
#include <errno.h>
#include <fcntl.h>
#include <limits.h>
#include <stdio.h>
#include <string.h>
#include <sys/stat.h>
#include <unistd.h>

#define FO_COPY 2

/* Laid out as Form_MainForm.ButtonImages.vb marshals SHFILEOPSTRUCT: ANSI strings, Boolean as a 4-byte BOOL. */
typedef struct {
    int hwnd;
    int wFunc;
    const char *pFrom;
    const char *pTo;
    short fFlags;
    int fAborted;
    int hNameMaps;
    const char *sProgress;
} SHFILEOPSTRUCT;

static void unix_path(char *out, const char *in)
{
    snprintf(out, PATH_MAX, "%s", in);
    for (char *c = out; *c; c++)
        if (*c == '\\')
            *c = '/';
}

static int copy_file(const char *from, const char *to, mode_t mode)
{
    char buf[65536];
    ssize_t n = 0;
    int in = open(from, O_RDONLY);
    if (in < 0)
        return errno;
    int out = open(to, O_WRONLY | O_CREAT | O_TRUNC, mode & 07777);
    if (out < 0) {
        int err = errno;
        close(in);
        return err;
    }
    while ((n = read(in, buf, sizeof buf)) > 0)
        if (write(out, buf, n) != n) {
            n = -1;
            break;
        }
    int err = n < 0 ? errno : 0;
    close(in);
    if (close(out) != 0 && err == 0)
        err = errno;
    return err;
}

/* Copies the file or folder "from" to the path "to". */
static int copy_tree(const char *from, const char *to)
{
    struct stat st;
    if (stat(from, &st) != 0)
        return errno;
    if (!S_ISDIR(st.st_mode))
        return copy_file(from, to, st.st_mode);
    if (mkdir(to, st.st_mode & 07777) != 0 && errno != EEXIST)
        return errno;
    DIR *dir = opendir(from);
    if (!dir)
        return errno;
    int err = 0;
    struct dirent *entry;
    while ((entry = readdir(dir)) != NULL) {
        if (strcmp(entry->d_name, ".") == 0 || strcmp(entry->d_name, "..") == 0)
            continue;
        char sub_from[PATH_MAX], sub_to[PATH_MAX];
        snprintf(sub_from, sizeof sub_from, "%s/%s", from, entry->d_name);
        snprintf(sub_to, sizeof sub_to, "%s/%s", to, entry->d_name);
        int e = copy_tree(sub_from, sub_to);
        if (e != 0)
            err = e;
    }
    closedir(dir);
    return err;
}

int SHFileOperationA(SHFILEOPSTRUCT *op)
{
    char to[PATH_MAX], from[PATH_MAX], target[PATH_MAX];
    op->fAborted = 0;
    if (op->wFunc != FO_COPY || !op->pFrom || !op->pTo)
        return EINVAL;
    unix_path(to, op->pTo);
    int err = 0;
    /* pFrom is a list of names, each ended by a NUL, the list by one more. */
    for (const char *item = op->pFrom; *item; item += strlen(item) + 1) {
        unix_path(from, item);
        size_t len = strlen(from);
        while (len > 1 && from[len - 1] == '/')
            from[--len] = '\0';
        const char *name = strrchr(from, '/');
        snprintf(target, sizeof target, "%s/%s", to, name ? name + 1 : from);
        int e = copy_tree(from, target);
        if (e != 0)
            err = e;
    }
    return err;
}
