/*
 * Stand-in for ReportPrinter.dll, the report engine and printer behind NEA01's printing
 * (NEA_Comn.NEAP01_Print; NEA01.exe.config maps "ReportPrinter.dll" to this libReportPrinter.so).
 * ReportPrint checks that the layout and the CSV it is given exist and "prints" the job as a text
 * file in the print folder named by the environment variable NEA01_PRINTDIR (created when
 * missing): <layout name>_<nnn>.txt holding the layout, printer and mode, a blank line, then the
 * CSV rows as they are. Returns 0, or -1 with an error code and message for the caller's MsgBox.
 * Paths arrive with Windows separators ('\'); they are read with '/'.
 */
#include <errno.h>
#include <fcntl.h>
#include <stdio.h>
#include <stdlib.h>
#include <string.h>
#include <sys/stat.h>
#include <unistd.h>

#define MSG_SIZE 512

static char *unix_path(const char *path)
{
    char *p, *s = strdup(path != NULL ? path : "");
    for (p = s; *p; p++)
        if (*p == '\\')
            *p = '/';
    return s;
}

/* Mono passes a VB Declare's ByVal String as a buffer and, on return, reads the caller's string
 * back from its first Length bytes (Length counted in UTF-16 characters). With Japanese text
 * those bytes end inside a UTF-8 character and Mono throws, so the bytes from the start of that
 * character up to Length are set to NUL. Called on each such input once it has been read. */
static void vb_byval_string_done(char *s)
{
    size_t units = 0, cut, i;

    if (s == NULL)
        return;
    for (i = 0; s[i]; i++)
        if (((unsigned char)s[i] & 0xC0) != 0x80)
            units += (unsigned char)s[i] >= 0xF0 ? 2 : 1;
    cut = units;
    while (cut > 0 && ((unsigned char)s[cut] & 0xC0) == 0x80)
        cut--;
    memset(s + cut, 0, units - cut);
}

static int fail(int *errcode, char *errmsg, int code, const char *what, const char *detail)
{
    *errcode = code;
    snprintf(errmsg, MSG_SIZE, "%s: %s", what, detail);
    return -1;
}

int ReportPrint(const char *layout, const char *csv, int mode, char *printer, int *errcode,
                char *errmsg)
{
    char *layout_path = unix_path(layout), *csv_path = unix_path(csv), job[4096], name[1024], buf[8192];
    const char *dir = getenv("NEA01_PRINTDIR"), *base;
    int rc = 0, n, fd = -1;
    size_t len;
    FILE *in = NULL, *out = NULL;
    struct stat st;

    *errcode = 0;
    errmsg[0] = '\0';
    if (stat(layout_path, &st) != 0 || !S_ISREG(st.st_mode)) {
        rc = fail(errcode, errmsg, 2, "レイアウトファイルがありません", layout_path);
        goto done;
    }
    if ((in = fopen(csv_path, "rb")) == NULL) {
        rc = fail(errcode, errmsg, 2, "CSVファイルがありません", csv_path);
        goto done;
    }
    if (dir == NULL || *dir == '\0') {
        rc = fail(errcode, errmsg, 3, "プリンタの出力先がありません", "NEA01_PRINTDIR");
        goto done;
    }
    mkdir(dir, 0777);

    base = strrchr(layout_path, '/') != NULL ? strrchr(layout_path, '/') + 1 : layout_path;
    snprintf(name, sizeof name, "%s", base);
    if (strrchr(name, '.') != NULL)
        *strrchr(name, '.') = '\0';
    for (n = 1; n < 1000 && fd < 0; n++) {
        snprintf(job, sizeof job, "%s/%s_%03d.txt", dir, name, n);
        fd = open(job, O_WRONLY | O_CREAT | O_EXCL, 0666);
        if (fd < 0 && errno != EEXIST)
            break;
    }
    if (fd < 0 || (out = fdopen(fd, "wb")) == NULL) {
        rc = fail(errcode, errmsg, errno, strerror(errno), dir);
        if (fd >= 0)
            close(fd);
        goto done;
    }
    fprintf(out, "layout=%s\nprinter=%s\nmode=%d\n\n", base, printer != NULL ? printer : "", mode);
    while ((len = fread(buf, 1, sizeof buf, in)) > 0)
        fwrite(buf, 1, len, out);
    if (fclose(out) != 0)
        rc = fail(errcode, errmsg, errno, strerror(errno), job);

done:
    vb_byval_string_done(printer);
    if (in != NULL)
        fclose(in);
    free(layout_path);
    free(csv_path);
    return rc;
}
