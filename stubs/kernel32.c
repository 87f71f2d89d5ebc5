/* Stand-in for kernel32.dll's CopyFileA (Mono loads it as libkernel32.so). */
#include <fcntl.h>
#include <stdlib.h>
#include <string.h>
#include <unistd.h>

/* Windows paths reach here unmapped: a backslash is a separator. */
static char *unix_path(const char *path)
{
    char *p = strdup(path), *c;

    for (c = p; *c; c++)
        if (*c == '\\')
            *c = '/';
    return p;
}

/* Copies the bytes of src to dst; nonzero on success, as Windows answers. */
int CopyFileA(const char *src, const char *dst, int fail_if_exists)
{
    char *from = unix_path(src), *to = unix_path(dst), buf[65536];
    int in, out = -1, ok = 0;
    ssize_t n;

    in = open(from, O_RDONLY);
    if (in >= 0)
        out = open(to, O_WRONLY | O_CREAT | O_TRUNC | (fail_if_exists ? O_EXCL : 0), 0644);
    if (out >= 0) {
        ok = 1;
        while ((n = read(in, buf, sizeof buf)) > 0)
            if (write(out, buf, n) != n)
                ok = 0;
        if (n < 0)
            ok = 0;
        close(out);
    }
    if (in >= 0)
        close(in);
    free(from);
    free(to);
    return ok;
}
