/*
 * libaccessodbc.so: a stand-in for the Microsoft Access ODBC driver.
 *
 * The program and its upgrade tools were written against Access databases (.mdb) through ODBC.
 * Here each DSN is a SQLite file. This driver forwards every ODBC call to Debian's SQLite ODBC
 * driver (libsqliteodbc) and rewrites the Access-only parts of statement text on the way:
 *   - date literals #2024/04/05 9:07:03#, #2021/08/23 00:00:00#, #2024/4/5# (also # m/d/yyyy #,
 *     AM/PM, stray spaces) become '2024-04-05 09:07:03.000'; so does a date that the program
 *     writes as a quoted string, '2024/04/05 9:07:03' (Access converts it for a date column);
 *   - SELECT [DISTINCT] TOP n ... becomes SELECT [DISTINCT] ... LIMIT n.
 * Timestamps bound as parameters are sent with whole seconds (as Access keeps them), which the
 * SQLite driver stores as 'YYYY-MM-DD HH:MM:SS.000', the same text as the literals: '=' and
 * ORDER BY agree, and the SQLite driver reads both back as timestamps (DATETIME columns).
 * The W entry points .NET calls for statements, column names and catalog calls (SQLPrepareW,
 * SQLDescribeColW, SQLColumnsW...) convert between UTF-16 and the SQLite driver's UTF-8, so
 * Japanese text, table and column names are kept.
 */
#include <dlfcn.h>
#include <stdio.h>
#include <stdlib.h>
#include <strings.h>
#include <string.h>
#include <sql.h>
#include <sqlext.h>
#include <sqlucode.h>

#define SQLITE_ODBC "/usr/lib/x86_64-linux-gnu/odbc/libsqlite3odbc.so"

static void *real(const char *name)
{
    static void *lib;
    if (!lib)
        lib = dlopen(SQLITE_ODBC, RTLD_NOW | RTLD_LOCAL);
    return lib ? dlsym(lib, name) : NULL;
}

/* Defines NAME(PARAMS) as a call of the SQLite driver's NAME with ARGS. */
#define FWD(name, params, args) \
    SQLRETURN SQL_API name params \
    { \
        static SQLRETURN (SQL_API *fn) params; \
        if (!fn) \
            fn = (SQLRETURN (SQL_API *) params) real(#name); \
        return fn ? fn args : SQL_ERROR; \
    }

/* ---- statement text ---- */

static int digits(const char *s, int *i, int n, int *val)
{
    int start = *i;
    *val = 0;
    while (*i < n && *i - start < 4 && s[*i] >= '0' && s[*i] <= '9')
        *val = *val * 10 + (s[(*i)++] - '0');
    return *i - start;
}

static void spaces(const char *s, int *i, int n)
{
    while (*i < n && (s[*i] == ' ' || s[*i] == '\t'))
        (*i)++;
}

/* Parses a date between two marks, the first at s[*i]: an Access literal #...#, or a quoted
   'yyyy/M/d H:mm:ss' (a date as VB writes it in Japanese, which Access turns into a date when it
   goes into a date column). On success writes the quoted canonical text to out and moves *i past
   the closing mark. */
static int date_literal(const char *s, int *i, int n, char *out)
{
    char mark = s[*i], sep = mark == '#' ? '-' : '/';
    int j = *i + 1, a, b, c, la, lc, y, mo, d, h = 0, mi = 0, se = 0;
    spaces(s, &j, n);
    if (!(la = digits(s, &j, n, &a)) || j >= n || (s[j] != '/' && s[j] != sep))
        return 0;
    j++;
    if (!digits(s, &j, n, &b) || j >= n || (s[j] != '/' && s[j] != sep))
        return 0;
    j++;
    if (!(lc = digits(s, &j, n, &c)))
        return 0;
    if (la == 4) {
        y = a; mo = b; d = c;
    } else if (lc == 4 && mark == '#') {
        y = c; mo = a; d = b;
    } else
        return 0;
    spaces(s, &j, n);
    if (j < n && s[j] >= '0' && s[j] <= '9') {
        if (!digits(s, &j, n, &h) || j >= n || s[j] != ':')
            return 0;
        j++;
        if (!digits(s, &j, n, &mi))
            return 0;
        if (j < n && s[j] == ':') {
            j++;
            if (!digits(s, &j, n, &se))
                return 0;
        }
        spaces(s, &j, n);
        if (mark == '#' && j + 1 < n && (s[j + 1] == 'M' || s[j + 1] == 'm') &&
            strchr("AaPp", s[j])) {
            if (h == 12)
                h = 0;
            if (s[j] == 'P' || s[j] == 'p')
                h += 12;
            j += 2;
            spaces(s, &j, n);
        }
    }
    if (j >= n || s[j] != mark || mo < 1 || mo > 12 || d < 1 || d > 31 || h > 23 || mi > 59 ||
        se > 59)
        return 0;
    *i = j + 1;
    sprintf(out, "'%04d-%02d-%02d %02d:%02d:%02d.000'", y, mo, d, h, mi, se);
    return 1;
}

static int word(const char *s, int i, int n, const char *w)
{
    int l = strlen(w);
    return i + l <= n && strncasecmp(s + i, w, l) == 0 &&
           (i + l == n || !(s[i + l] == '_' || (s[i + l] >= '0' && s[i + l] <= '9') ||
                            ((s[i + l] | 32) >= 'a' && (s[i + l] | 32) <= 'z')));
}

/* Returns a malloc'ed rewritten copy of the n bytes at s (NUL-terminated), or NULL on no memory. */
static char *rewrite(const char *s, int n)
{
    char *out = malloc(n * 3 + 32), quote = 0;
    int i = 0, o = 0, top = -1;
    if (!out)
        return NULL;
    spaces(s, &i, n);
    memcpy(out, s, i);
    o = i;
    if (word(s, i, n, "SELECT")) {
        int j = i + 6, v;
        spaces(s, &j, n);
        if (word(s, j, n, "DISTINCT")) {
            j += 8;
            spaces(s, &j, n);
        }
        if (word(s, j, n, "TOP")) {
            int k = j + 3;
            spaces(s, &k, n);
            if (k > j + 3 && digits(s, &k, n, &v) && (k == n || s[k] == ' ' || s[k] == '\t' ||
                                                      s[k] == '*')) {
                memcpy(out + o, s + i, j - i);
                o += j - i;
                spaces(s, &k, n);
                i = k;
                top = v;
            }
        }
    }
    while (i < n) {
        char c = s[i];
        if (quote) {
            if (c == quote)
                quote = 0;
        } else if ((c == '#' || c == '\'') && date_literal(s, &i, n, out + o)) {
            o += strlen(out + o);
            continue;
        } else if (c == '\'' || c == '"' || c == '[') {
            quote = c == '[' ? ']' : c;
        }
        out[o++] = c;
        i++;
    }
    if (top >= 0) {
        while (o > 0 && strchr(" \t\r\n;", out[o - 1]))
            o--;
        o += sprintf(out + o, " LIMIT %d", top);
    }
    out[o] = 0;
    return out;
}

static int length(SQLCHAR *text, SQLINTEGER len)
{
    return len == SQL_NTS ? (int) strlen((char *) text) : (int) len;
}

/* UTF-16 to UTF-8 (malloc'ed, NUL-terminated); *n gets the byte count. */
static char *utf8(SQLWCHAR *w, SQLINTEGER len, int *n)
{
    int i, o = 0;
    char *s;
    if (len == SQL_NTS)
        for (len = 0; w[len]; len++)
            ;
    if (!(s = malloc(len * 3 + 1)))
        return NULL;
    for (i = 0; i < len; i++) {
        unsigned int c = w[i];
        if (c >= 0xD800 && c < 0xDC00 && i + 1 < len && w[i + 1] >= 0xDC00 && w[i + 1] < 0xE000)
            c = 0x10000 + ((c - 0xD800) << 10) + (w[++i] - 0xDC00);
        if (c < 0x80)
            s[o++] = c;
        else if (c < 0x800) {
            s[o++] = 0xC0 | c >> 6;
            s[o++] = 0x80 | (c & 0x3F);
        } else if (c < 0x10000) {
            s[o++] = 0xE0 | c >> 12;
            s[o++] = 0x80 | (c >> 6 & 0x3F);
            s[o++] = 0x80 | (c & 0x3F);
        } else {
            s[o++] = 0xF0 | c >> 18;
            s[o++] = 0x80 | (c >> 12 & 0x3F);
            s[o++] = 0x80 | (c >> 6 & 0x3F);
            s[o++] = 0x80 | (c & 0x3F);
        }
    }
    s[o] = 0;
    *n = o;
    return s;
}

typedef SQLRETURN (SQL_API *text_fn)(SQLHSTMT, SQLCHAR *, SQLINTEGER);

static SQLRETURN with_text(const char *name, SQLHSTMT stmt, const char *s, int n)
{
    text_fn f = (text_fn) real(name);
    char *t = rewrite(s, n);
    SQLRETURN rc = f && t ? f(stmt, (SQLCHAR *) t, SQL_NTS) : SQL_ERROR;
    free(t);
    return rc;
}

SQLRETURN SQL_API SQLPrepare(SQLHSTMT stmt, SQLCHAR *text, SQLINTEGER len)
{
    return with_text("SQLPrepare", stmt, (char *) text, length(text, len));
}

SQLRETURN SQL_API SQLExecDirect(SQLHSTMT stmt, SQLCHAR *text, SQLINTEGER len)
{
    return with_text("SQLExecDirect", stmt, (char *) text, length(text, len));
}

static SQLRETURN with_wtext(const char *name, SQLHSTMT stmt, SQLWCHAR *text, SQLINTEGER len)
{
    int n;
    char *s = utf8(text, len, &n);
    SQLRETURN rc = s ? with_text(name, stmt, s, n) : SQL_ERROR;
    free(s);
    return rc;
}

SQLRETURN SQL_API SQLPrepareW(SQLHSTMT stmt, SQLWCHAR *text, SQLINTEGER len)
{
    return with_wtext("SQLPrepare", stmt, text, len);
}

SQLRETURN SQL_API SQLExecDirectW(SQLHSTMT stmt, SQLWCHAR *text, SQLINTEGER len)
{
    return with_wtext("SQLExecDirect", stmt, text, len);
}

/* ---- names, messages and catalog arguments: UTF-16 to the application, UTF-8 to SQLite ----
   Without these the driver manager would convert them as Latin-1 and spoil Japanese names.
   (There is no SQLDriverConnectW: with it the driver manager would want every call in W form.
   So the driver manager still gathers error messages itself: Japanese text in them comes out
   garbled.) */

/* Writes UTF-8 s as UTF-16 into out (room for max units with the NUL; out may be NULL) and returns
   the full length in units. */
static int utf16(const char *s, SQLWCHAR *out, int max)
{
    const unsigned char *u = (const unsigned char *) s;
    int n = 0;
    while (*u) {
        unsigned int c = *u++, k = c >= 0xF0 ? 3 : c >= 0xE0 ? 2 : c >= 0xC0 ? 1 : 0;
        c &= k ? 0x3F >> k : 0xFF;
        for (; k && (*u & 0xC0) == 0x80; k--)
            c = c << 6 | (*u++ & 0x3F);
        if (c >= 0x10000) {
            if (out && n + 1 < max)
                out[n] = 0xD800 + ((c - 0x10000) >> 10);
            n++;
            c = 0xDC00 + ((c - 0x10000) & 0x3FF);
        }
        if (out && n + 1 < max)
            out[n] = c;
        n++;
    }
    if (out && max > 0)
        out[n < max ? n : max - 1] = 0;
    return n;
}

/* Result of writing a string of n units into a buffer of max units. */
static SQLRETURN fits(SQLRETURN rc, int n, int max)
{
    return rc == SQL_SUCCESS && n >= max ? SQL_SUCCESS_WITH_INFO : rc;
}

SQLRETURN SQL_API SQLDescribeColW(SQLHSTMT s, SQLUSMALLINT col, SQLWCHAR *name, SQLSMALLINT max,
                                  SQLSMALLINT *len, SQLSMALLINT *type, SQLULEN *size,
                                  SQLSMALLINT *scale, SQLSMALLINT *nullable)
{
    char buf[1024];
    SQLRETURN rc = SQLDescribeCol(s, col, (SQLCHAR *) buf, sizeof buf, NULL, type, size, scale,
                                  nullable);
    if (SQL_SUCCEEDED(rc)) {
        int n = utf16(buf, name, max);
        if (len)
            *len = n;
        rc = name ? fits(rc, n, max) : rc;
    }
    return rc;
}

SQLRETURN SQL_API SQLColAttributeW(SQLHSTMT s, SQLUSMALLINT col, SQLUSMALLINT field, SQLPOINTER attr,
                                   SQLSMALLINT max, SQLSMALLINT *len, SQLLEN *num)
{
    char buf[1024];
    SQLRETURN rc;
    switch (field) {
    case SQL_COLUMN_NAME: case SQL_DESC_NAME: case SQL_DESC_LABEL: case SQL_DESC_BASE_COLUMN_NAME:
    case SQL_DESC_BASE_TABLE_NAME: case SQL_DESC_TABLE_NAME: case SQL_DESC_SCHEMA_NAME:
    case SQL_DESC_CATALOG_NAME: case SQL_DESC_TYPE_NAME: case SQL_DESC_LOCAL_TYPE_NAME:
    case SQL_DESC_LITERAL_PREFIX: case SQL_DESC_LITERAL_SUFFIX:
        buf[0] = 0;
        rc = SQLColAttribute(s, col, field, buf, sizeof buf, NULL, num);
        if (SQL_SUCCEEDED(rc)) {
            int n = utf16(buf, attr, max / (int) sizeof(SQLWCHAR));
            if (len)
                *len = n * sizeof(SQLWCHAR);
            rc = attr ? fits(rc, n, max / (int) sizeof(SQLWCHAR)) : rc;
        }
        return rc;
    default:
        return SQLColAttribute(s, col, field, attr, max, len, num);
    }
}

/* UTF-8 copy of a catalog argument (NULL stays NULL). */
static char *arg(SQLWCHAR *w, SQLSMALLINT len)
{
    int n;
    return w ? utf8(w, len, &n) : NULL;
}

#define A(i) (SQLCHAR *) a[i], SQL_NTS
#define CATALOG_W(name, ...) \
    SQLRETURN rc = name(s, __VA_ARGS__); \
    for (int i = 0; i < (int) (sizeof a / sizeof a[0]); i++) \
        free(a[i]); \
    return rc;

SQLRETURN SQL_API SQLTablesW(SQLHSTMT s, SQLWCHAR *c, SQLSMALLINT cl, SQLWCHAR *sc, SQLSMALLINT sl,
                             SQLWCHAR *t, SQLSMALLINT tl, SQLWCHAR *ty, SQLSMALLINT tyl)
{
    char *a[] = {arg(c, cl), arg(sc, sl), arg(t, tl), arg(ty, tyl)};
    CATALOG_W(SQLTables, A(0), A(1), A(2), A(3))
}

SQLRETURN SQL_API SQLColumnsW(SQLHSTMT s, SQLWCHAR *c, SQLSMALLINT cl, SQLWCHAR *sc, SQLSMALLINT sl,
                              SQLWCHAR *t, SQLSMALLINT tl, SQLWCHAR *co, SQLSMALLINT col)
{
    char *a[] = {arg(c, cl), arg(sc, sl), arg(t, tl), arg(co, col)};
    CATALOG_W(SQLColumns, A(0), A(1), A(2), A(3))
}

SQLRETURN SQL_API SQLStatisticsW(SQLHSTMT s, SQLWCHAR *c, SQLSMALLINT cl, SQLWCHAR *sc,
                                 SQLSMALLINT sl, SQLWCHAR *t, SQLSMALLINT tl, SQLUSMALLINT u,
                                 SQLUSMALLINT r)
{
    char *a[] = {arg(c, cl), arg(sc, sl), arg(t, tl)};
    CATALOG_W(SQLStatistics, A(0), A(1), A(2), u, r)
}

SQLRETURN SQL_API SQLPrimaryKeysW(SQLHSTMT s, SQLWCHAR *c, SQLSMALLINT cl, SQLWCHAR *sc,
                                  SQLSMALLINT sl, SQLWCHAR *t, SQLSMALLINT tl)
{
    char *a[] = {arg(c, cl), arg(sc, sl), arg(t, tl)};
    CATALOG_W(SQLPrimaryKeys, A(0), A(1), A(2))
}

SQLRETURN SQL_API SQLSpecialColumnsW(SQLHSTMT s, SQLUSMALLINT type, SQLWCHAR *c, SQLSMALLINT cl,
                                     SQLWCHAR *sc, SQLSMALLINT sl, SQLWCHAR *t, SQLSMALLINT tl,
                                     SQLUSMALLINT scope, SQLUSMALLINT nullable)
{
    char *a[] = {arg(c, cl), arg(sc, sl), arg(t, tl)};
    CATALOG_W(SQLSpecialColumns, type, A(0), A(1), A(2), scope, nullable)
}

/* ---- timestamp parameters: whole seconds, like the literals ---- */

SQLRETURN SQL_API SQLBindParameter(SQLHSTMT stmt, SQLUSMALLINT ipar, SQLSMALLINT io,
                                   SQLSMALLINT ctype, SQLSMALLINT sqltype, SQLULEN coldef,
                                   SQLSMALLINT scale, SQLPOINTER value, SQLLEN max, SQLLEN *ind)
{
    static SQLRETURN (SQL_API *f)(SQLHSTMT, SQLUSMALLINT, SQLSMALLINT, SQLSMALLINT, SQLSMALLINT,
                                  SQLULEN, SQLSMALLINT, SQLPOINTER, SQLLEN, SQLLEN *);
    if (!f)
        f = real("SQLBindParameter");
    if (!f)
        return SQL_ERROR;
    if (ctype == SQL_C_TYPE_TIMESTAMP || ctype == SQL_C_TIMESTAMP) {
        coldef = 19;
        scale = 0;
    }
    return f(stmt, ipar, io, ctype, sqltype, coldef, scale, value, max, ind);
}

/* ---- everything else goes through unchanged ---- */

FWD(SQLAllocConnect, (SQLHENV e, SQLHDBC *c), (e, c))
FWD(SQLAllocEnv, (SQLHENV *e), (e))
FWD(SQLAllocHandle, (SQLSMALLINT t, SQLHANDLE in, SQLHANDLE *out), (t, in, out))
FWD(SQLAllocStmt, (SQLHDBC c, SQLHSTMT *s), (c, s))
FWD(SQLBindCol, (SQLHSTMT s, SQLUSMALLINT col, SQLSMALLINT t, SQLPOINTER v, SQLLEN max,
                 SQLLEN *ind), (s, col, t, v, max, ind))
FWD(SQLBindParam, (SQLHSTMT s, SQLUSMALLINT p, SQLSMALLINT vt, SQLSMALLINT pt, SQLULEN l,
                   SQLSMALLINT sc, SQLPOINTER v, SQLLEN *ind), (s, p, vt, pt, l, sc, v, ind))
FWD(SQLBrowseConnect, (SQLHDBC c, SQLCHAR *in, SQLSMALLINT inl, SQLCHAR *out, SQLSMALLINT max,
                       SQLSMALLINT *outl), (c, in, inl, out, max, outl))
FWD(SQLBulkOperations, (SQLHSTMT s, SQLSMALLINT op), (s, op))
FWD(SQLCancel, (SQLHSTMT s), (s))
FWD(SQLCloseCursor, (SQLHSTMT s), (s))
FWD(SQLColAttribute, (SQLHSTMT s, SQLUSMALLINT col, SQLUSMALLINT f, SQLPOINTER ca,
                      SQLSMALLINT max, SQLSMALLINT *l, SQLLEN *na), (s, col, f, ca, max, l, na))
FWD(SQLColAttributes, (SQLHSTMT s, SQLUSMALLINT col, SQLUSMALLINT f, SQLPOINTER ca,
                       SQLSMALLINT max, SQLSMALLINT *l, SQLLEN *na), (s, col, f, ca, max, l, na))
FWD(SQLColumnPrivileges, (SQLHSTMT s, SQLCHAR *c, SQLSMALLINT cl, SQLCHAR *sc, SQLSMALLINT sl,
                          SQLCHAR *t, SQLSMALLINT tl, SQLCHAR *co, SQLSMALLINT col),
    (s, c, cl, sc, sl, t, tl, co, col))
FWD(SQLColumns, (SQLHSTMT s, SQLCHAR *c, SQLSMALLINT cl, SQLCHAR *sc, SQLSMALLINT sl,
                 SQLCHAR *t, SQLSMALLINT tl, SQLCHAR *co, SQLSMALLINT col),
    (s, c, cl, sc, sl, t, tl, co, col))
FWD(SQLConnect, (SQLHDBC c, SQLCHAR *d, SQLSMALLINT dl, SQLCHAR *u, SQLSMALLINT ul, SQLCHAR *p,
                 SQLSMALLINT pl), (c, d, dl, u, ul, p, pl))
FWD(SQLCopyDesc, (SQLHDESC a, SQLHDESC b), (a, b))
FWD(SQLDataSources, (SQLHENV e, SQLUSMALLINT d, SQLCHAR *n, SQLSMALLINT nm, SQLSMALLINT *nl,
                     SQLCHAR *ds, SQLSMALLINT dm, SQLSMALLINT *dl), (e, d, n, nm, nl, ds, dm, dl))
FWD(SQLDescribeCol, (SQLHSTMT s, SQLUSMALLINT col, SQLCHAR *n, SQLSMALLINT max,
                     SQLSMALLINT *nl, SQLSMALLINT *t, SQLULEN *sz, SQLSMALLINT *dd,
                     SQLSMALLINT *nu), (s, col, n, max, nl, t, sz, dd, nu))
FWD(SQLDescribeParam, (SQLHSTMT s, SQLUSMALLINT p, SQLSMALLINT *t, SQLULEN *sz,
                       SQLSMALLINT *dd, SQLSMALLINT *nu), (s, p, t, sz, dd, nu))
FWD(SQLDisconnect, (SQLHDBC c), (c))
FWD(SQLDriverConnect, (SQLHDBC c, SQLHWND w, SQLCHAR *in, SQLSMALLINT inl, SQLCHAR *out,
                       SQLSMALLINT max, SQLSMALLINT *outl, SQLUSMALLINT comp),
    (c, w, in, inl, out, max, outl, comp))
FWD(SQLDrivers, (SQLHENV e, SQLUSMALLINT d, SQLCHAR *n, SQLSMALLINT nm, SQLSMALLINT *nl,
                 SQLCHAR *a, SQLSMALLINT am, SQLSMALLINT *al), (e, d, n, nm, nl, a, am, al))
FWD(SQLEndTran, (SQLSMALLINT t, SQLHANDLE h, SQLSMALLINT c), (t, h, c))
FWD(SQLError, (SQLHENV e, SQLHDBC c, SQLHSTMT s, SQLCHAR *st, SQLINTEGER *ne, SQLCHAR *m,
               SQLSMALLINT max, SQLSMALLINT *ml), (e, c, s, st, ne, m, max, ml))
FWD(SQLExecute, (SQLHSTMT s), (s))
FWD(SQLExtendedFetch, (SQLHSTMT s, SQLUSMALLINT o, SQLLEN off, SQLULEN *n, SQLUSMALLINT *st),
    (s, o, off, n, st))
FWD(SQLFetch, (SQLHSTMT s), (s))
FWD(SQLFetchScroll, (SQLHSTMT s, SQLSMALLINT o, SQLLEN off), (s, o, off))
FWD(SQLForeignKeys, (SQLHSTMT s, SQLCHAR *a, SQLSMALLINT al, SQLCHAR *b, SQLSMALLINT bl,
                     SQLCHAR *c, SQLSMALLINT cl, SQLCHAR *d, SQLSMALLINT dl, SQLCHAR *e,
                     SQLSMALLINT el, SQLCHAR *f, SQLSMALLINT fl),
    (s, a, al, b, bl, c, cl, d, dl, e, el, f, fl))
FWD(SQLFreeConnect, (SQLHDBC c), (c))
FWD(SQLFreeEnv, (SQLHENV e), (e))
FWD(SQLFreeHandle, (SQLSMALLINT t, SQLHANDLE h), (t, h))
FWD(SQLFreeStmt, (SQLHSTMT s, SQLUSMALLINT o), (s, o))
FWD(SQLGetConnectAttr, (SQLHDBC c, SQLINTEGER a, SQLPOINTER v, SQLINTEGER max, SQLINTEGER *l),
    (c, a, v, max, l))
FWD(SQLGetConnectOption, (SQLHDBC c, SQLUSMALLINT o, SQLPOINTER v), (c, o, v))
FWD(SQLGetCursorName, (SQLHSTMT s, SQLCHAR *n, SQLSMALLINT max, SQLSMALLINT *l),
    (s, n, max, l))
FWD(SQLGetData, (SQLHSTMT s, SQLUSMALLINT col, SQLSMALLINT t, SQLPOINTER v, SQLLEN max,
                 SQLLEN *ind), (s, col, t, v, max, ind))
FWD(SQLGetDescField, (SQLHDESC d, SQLSMALLINT r, SQLSMALLINT f, SQLPOINTER v, SQLINTEGER max,
                      SQLINTEGER *l), (d, r, f, v, max, l))
FWD(SQLGetDescRec, (SQLHDESC d, SQLSMALLINT r, SQLCHAR *n, SQLSMALLINT max, SQLSMALLINT *nl,
                    SQLSMALLINT *t, SQLSMALLINT *st, SQLLEN *len, SQLSMALLINT *p,
                    SQLSMALLINT *sc, SQLSMALLINT *nu), (d, r, n, max, nl, t, st, len, p, sc, nu))
FWD(SQLGetDiagField, (SQLSMALLINT t, SQLHANDLE h, SQLSMALLINT r, SQLSMALLINT f, SQLPOINTER v,
                      SQLSMALLINT max, SQLSMALLINT *l), (t, h, r, f, v, max, l))
FWD(SQLGetDiagRec, (SQLSMALLINT t, SQLHANDLE h, SQLSMALLINT r, SQLCHAR *st, SQLINTEGER *ne,
                    SQLCHAR *m, SQLSMALLINT max, SQLSMALLINT *ml), (t, h, r, st, ne, m, max, ml))
FWD(SQLGetEnvAttr, (SQLHENV e, SQLINTEGER a, SQLPOINTER v, SQLINTEGER max, SQLINTEGER *l),
    (e, a, v, max, l))
FWD(SQLGetFunctions, (SQLHDBC c, SQLUSMALLINT f, SQLUSMALLINT *s), (c, f, s))
FWD(SQLGetInfo, (SQLHDBC c, SQLUSMALLINT t, SQLPOINTER v, SQLSMALLINT max, SQLSMALLINT *l),
    (c, t, v, max, l))
FWD(SQLGetStmtAttr, (SQLHSTMT s, SQLINTEGER a, SQLPOINTER v, SQLINTEGER max, SQLINTEGER *l),
    (s, a, v, max, l))
FWD(SQLGetStmtOption, (SQLHSTMT s, SQLUSMALLINT o, SQLPOINTER v), (s, o, v))
FWD(SQLGetTypeInfo, (SQLHSTMT s, SQLSMALLINT t), (s, t))
FWD(SQLMoreResults, (SQLHSTMT s), (s))
FWD(SQLNativeSql, (SQLHDBC c, SQLCHAR *in, SQLINTEGER inl, SQLCHAR *out, SQLINTEGER max,
                   SQLINTEGER *outl), (c, in, inl, out, max, outl))
FWD(SQLNumParams, (SQLHSTMT s, SQLSMALLINT *n), (s, n))
FWD(SQLNumResultCols, (SQLHSTMT s, SQLSMALLINT *n), (s, n))
FWD(SQLParamData, (SQLHSTMT s, SQLPOINTER *v), (s, v))
FWD(SQLParamOptions, (SQLHSTMT s, SQLULEN n, SQLULEN *row), (s, n, row))
FWD(SQLPrimaryKeys, (SQLHSTMT s, SQLCHAR *c, SQLSMALLINT cl, SQLCHAR *sc, SQLSMALLINT sl,
                     SQLCHAR *t, SQLSMALLINT tl), (s, c, cl, sc, sl, t, tl))
FWD(SQLProcedureColumns, (SQLHSTMT s, SQLCHAR *c, SQLSMALLINT cl, SQLCHAR *sc, SQLSMALLINT sl,
                          SQLCHAR *p, SQLSMALLINT pl, SQLCHAR *co, SQLSMALLINT col),
    (s, c, cl, sc, sl, p, pl, co, col))
FWD(SQLProcedures, (SQLHSTMT s, SQLCHAR *c, SQLSMALLINT cl, SQLCHAR *sc, SQLSMALLINT sl,
                    SQLCHAR *p, SQLSMALLINT pl), (s, c, cl, sc, sl, p, pl))
FWD(SQLPutData, (SQLHSTMT s, SQLPOINTER v, SQLLEN l), (s, v, l))
FWD(SQLRowCount, (SQLHSTMT s, SQLLEN *n), (s, n))
FWD(SQLSetConnectAttr, (SQLHDBC c, SQLINTEGER a, SQLPOINTER v, SQLINTEGER l), (c, a, v, l))
FWD(SQLSetConnectOption, (SQLHDBC c, SQLUSMALLINT o, SQLULEN v), (c, o, v))
FWD(SQLSetCursorName, (SQLHSTMT s, SQLCHAR *n, SQLSMALLINT l), (s, n, l))
FWD(SQLSetDescField, (SQLHDESC d, SQLSMALLINT r, SQLSMALLINT f, SQLPOINTER v, SQLINTEGER l),
    (d, r, f, v, l))
FWD(SQLSetDescRec, (SQLHDESC d, SQLSMALLINT r, SQLSMALLINT t, SQLSMALLINT st, SQLLEN l,
                    SQLSMALLINT p, SQLSMALLINT sc, SQLPOINTER v, SQLLEN *sl, SQLLEN *ind),
    (d, r, t, st, l, p, sc, v, sl, ind))
FWD(SQLSetEnvAttr, (SQLHENV e, SQLINTEGER a, SQLPOINTER v, SQLINTEGER l), (e, a, v, l))
FWD(SQLSetParam, (SQLHSTMT s, SQLUSMALLINT p, SQLSMALLINT vt, SQLSMALLINT pt, SQLULEN l,
                  SQLSMALLINT sc, SQLPOINTER v, SQLLEN *ind), (s, p, vt, pt, l, sc, v, ind))
FWD(SQLSetPos, (SQLHSTMT s, SQLSETPOSIROW r, SQLUSMALLINT o, SQLUSMALLINT l), (s, r, o, l))
FWD(SQLSetScrollOptions, (SQLHSTMT s, SQLUSMALLINT c, SQLLEN k, SQLUSMALLINT r), (s, c, k, r))
FWD(SQLSetStmtAttr, (SQLHSTMT s, SQLINTEGER a, SQLPOINTER v, SQLINTEGER l), (s, a, v, l))
FWD(SQLSetStmtOption, (SQLHSTMT s, SQLUSMALLINT o, SQLULEN v), (s, o, v))
FWD(SQLSpecialColumns, (SQLHSTMT s, SQLUSMALLINT t, SQLCHAR *c, SQLSMALLINT cl, SQLCHAR *sc,
                        SQLSMALLINT sl, SQLCHAR *tb, SQLSMALLINT tl, SQLUSMALLINT sco,
                        SQLUSMALLINT nu), (s, t, c, cl, sc, sl, tb, tl, sco, nu))
FWD(SQLStatistics, (SQLHSTMT s, SQLCHAR *c, SQLSMALLINT cl, SQLCHAR *sc, SQLSMALLINT sl,
                    SQLCHAR *t, SQLSMALLINT tl, SQLUSMALLINT u, SQLUSMALLINT r),
    (s, c, cl, sc, sl, t, tl, u, r))
FWD(SQLTablePrivileges, (SQLHSTMT s, SQLCHAR *c, SQLSMALLINT cl, SQLCHAR *sc, SQLSMALLINT sl,
                         SQLCHAR *t, SQLSMALLINT tl), (s, c, cl, sc, sl, t, tl))
FWD(SQLTables, (SQLHSTMT s, SQLCHAR *c, SQLSMALLINT cl, SQLCHAR *sc, SQLSMALLINT sl,
                SQLCHAR *t, SQLSMALLINT tl, SQLCHAR *ty, SQLSMALLINT tyl),
    (s, c, cl, sc, sl, t, tl, ty, tyl))
FWD(SQLTransact, (SQLHENV e, SQLHDBC c, SQLUSMALLINT t), (e, c, t))
