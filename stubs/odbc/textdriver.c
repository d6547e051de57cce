/*
 * Stand-in for the Windows ODBC text driver "Microsoft Text Driver (*.txt; *.csv)", which can't be
 * had here: a small ODBC driver that unixODBC loads. It does the real work for what
 * SystemFibonacciFX asks of it: the connection string's Dbq names a folder, and
 * "select * from [NAME.csv]" reads that file of the folder, its header line giving the column names
 * and every later line a row, all columns as text. No other SQL.
 */
#define _GNU_SOURCE
#include <ctype.h>
#include <stdio.h>
#include <stdlib.h>
#include <string.h>
#include <strings.h>
#include <sql.h>
#include <sqlext.h>

#define MAX_COLUMNS 64

typedef struct { char state[6]; char message[512]; } diag_t;

typedef struct { diag_t diag; } env_t;

typedef struct { diag_t diag; char folder[1024]; } dbc_t;

typedef struct {
    diag_t diag;
    dbc_t *dbc;
    int columns;
    char *names[MAX_COLUMNS];
    char ***rows;          /* rows[r][c] */
    int row_count;
    int current;           /* index of the fetched row, -1 before the first */
    int read_column;       /* column that SQLGetData read last */
    size_t read_offset;    /* how much of it was returned */
} stmt_t;

static void set_diag(diag_t *diag, const char *state, const char *message)
{
    snprintf(diag->state, sizeof diag->state, "%s", state);
    snprintf(diag->message, sizeof diag->message, "[SFX Text Driver]%s", message);
}

static diag_t *handle_diag(SQLSMALLINT type, SQLHANDLE handle)
{
    switch (type) {
    case SQL_HANDLE_ENV: return &((env_t *)handle)->diag;
    case SQL_HANDLE_DBC: return &((dbc_t *)handle)->diag;
    case SQL_HANDLE_STMT: return &((stmt_t *)handle)->diag;
    default: return NULL;
    }
}

/* Copies a string into an ODBC output buffer; SQL_SUCCESS_WITH_INFO when it is cut short. */
static SQLRETURN put_string(const char *value, SQLPOINTER buffer, SQLLEN length, void *written, int small)
{
    size_t n = strlen(value);
    if (written) {
        if (small) *(SQLSMALLINT *)written = (SQLSMALLINT)n; else *(SQLINTEGER *)written = (SQLINTEGER)n;
    }
    if (buffer && length > 0) {
        size_t copy = n < (size_t)length - 1 ? n : (size_t)length - 1;
        memcpy(buffer, value, copy);
        ((char *)buffer)[copy] = 0;
        if (copy < n) return SQL_SUCCESS_WITH_INFO;
    }
    return SQL_SUCCESS;
}

static void free_result(stmt_t *stmt)
{
    for (int c = 0; c < stmt->columns; c++) free(stmt->names[c]);
    for (int r = 0; r < stmt->row_count; r++) {
        for (int c = 0; c < stmt->columns; c++) free(stmt->rows[r][c]);
        free(stmt->rows[r]);
    }
    free(stmt->rows);
    stmt->rows = NULL;
    stmt->columns = stmt->row_count = 0;
    stmt->current = -1;
}

/* Splits a CSV line into at most max fields, taking off the quotes around a field. */
static int split(char *line, char **fields, int max)
{
    int count = 0;
    char *p = line;
    while (count < max) {
        char *start = p, *out = p;
        int quoted = (*p == '"');
        if (quoted) p++;
        while (*p && (quoted || *p != ',')) {
            if (quoted && *p == '"') {
                if (p[1] == '"') { *out++ = '"'; p += 2; continue; }
                quoted = 0; p++; continue;
            }
            *out++ = *p++;
        }
        int last = (*p == 0);
        *out = 0;
        while (out > start && isspace((unsigned char)out[-1])) *--out = 0;
        fields[count++] = strdup(start);
        if (last) break;
        p++;
    }
    return count;
}

SQLRETURN SQL_API SQLAllocHandle(SQLSMALLINT type, SQLHANDLE input, SQLHANDLE *output)
{
    switch (type) {
    case SQL_HANDLE_ENV: *output = calloc(1, sizeof(env_t)); return SQL_SUCCESS;
    case SQL_HANDLE_DBC: *output = calloc(1, sizeof(dbc_t)); return SQL_SUCCESS;
    case SQL_HANDLE_STMT: {
        stmt_t *stmt = calloc(1, sizeof(stmt_t));
        stmt->dbc = (dbc_t *)input;
        stmt->current = -1;
        *output = stmt;
        return SQL_SUCCESS;
    }
    default: return SQL_ERROR;
    }
}

SQLRETURN SQL_API SQLFreeHandle(SQLSMALLINT type, SQLHANDLE handle)
{
    if (type == SQL_HANDLE_STMT) free_result((stmt_t *)handle);
    free(handle);
    return SQL_SUCCESS;
}

SQLRETURN SQL_API SQLFreeStmt(SQLHSTMT handle, SQLUSMALLINT option)
{
    if (option == SQL_DROP) return SQLFreeHandle(SQL_HANDLE_STMT, handle);
    if (option == SQL_CLOSE) free_result((stmt_t *)handle);
    return SQL_SUCCESS;
}

SQLRETURN SQL_API SQLCloseCursor(SQLHSTMT handle)
{
    free_result((stmt_t *)handle);
    return SQL_SUCCESS;
}

SQLRETURN SQL_API SQLSetEnvAttr(SQLHENV env, SQLINTEGER attribute, SQLPOINTER value, SQLINTEGER length)
{
    return SQL_SUCCESS;
}

SQLRETURN SQL_API SQLSetConnectAttr(SQLHDBC dbc, SQLINTEGER attribute, SQLPOINTER value, SQLINTEGER length)
{
    return SQL_SUCCESS;
}

SQLRETURN SQL_API SQLSetStmtAttr(SQLHSTMT stmt, SQLINTEGER attribute, SQLPOINTER value, SQLINTEGER length)
{
    return SQL_SUCCESS;
}

SQLRETURN SQL_API SQLDriverConnect(SQLHDBC handle, SQLHWND window, SQLCHAR *in, SQLSMALLINT in_length,
                                   SQLCHAR *out, SQLSMALLINT out_max, SQLSMALLINT *out_length, SQLUSMALLINT completion)
{
    dbc_t *dbc = (dbc_t *)handle;
    char text[2048];
    size_t n = in_length == SQL_NTS ? strlen((char *)in) : (size_t)in_length;
    if (n >= sizeof text) n = sizeof text - 1;
    memcpy(text, in, n);
    text[n] = 0;
    dbc->folder[0] = 0;
    for (char *part = strtok(text, ";"); part; part = strtok(NULL, ";")) {
        while (isspace((unsigned char)*part)) part++;
        if (strncasecmp(part, "Dbq=", 4) == 0) snprintf(dbc->folder, sizeof dbc->folder, "%s", part + 4);
    }
    if (!dbc->folder[0]) {
        set_diag(&dbc->diag, "08001", "The connection string names no folder (Dbq)");
        return SQL_ERROR;
    }
    if (out) {
        n = in_length == SQL_NTS ? strlen((char *)in) : (size_t)in_length;
        snprintf((char *)out, out_max, "%.*s", (int)n, (char *)in);
        if (out_length) *out_length = (SQLSMALLINT)n;
    }
    return SQL_SUCCESS;
}

SQLRETURN SQL_API SQLDisconnect(SQLHDBC dbc)
{
    return SQL_SUCCESS;
}

SQLRETURN SQL_API SQLGetInfo(SQLHDBC dbc, SQLUSMALLINT type, SQLPOINTER value, SQLSMALLINT length, SQLSMALLINT *written)
{
    switch (type) {
    case SQL_DRIVER_ODBC_VER: return put_string("03.00", value, length, written, 1);
    case SQL_DBMS_NAME: return put_string("TEXT", value, length, written, 1);
    case SQL_DBMS_VER: return put_string("01.00.0000", value, length, written, 1);
    case SQL_DRIVER_NAME: return put_string("libsfxtext.so", value, length, written, 1);
    case SQL_DRIVER_VER: return put_string("01.00.0000", value, length, written, 1);
    case SQL_IDENTIFIER_QUOTE_CHAR: return put_string("\"", value, length, written, 1);
    case SQL_GETDATA_EXTENSIONS:
        if (value) *(SQLUINTEGER *)value = SQL_GD_ANY_COLUMN | SQL_GD_ANY_ORDER | SQL_GD_BOUND;
        if (written) *written = sizeof(SQLUINTEGER);
        return SQL_SUCCESS;
    default:
        /* Anything else has no value here: a zero number, or an empty string. */
        if (value && length >= (SQLSMALLINT)sizeof(SQLUINTEGER)) memset(value, 0, sizeof(SQLUINTEGER));
        else if (value && length > 0) memset(value, 0, length);
        if (written) *written = 0;
        return SQL_SUCCESS;
    }
}

/* The only query: select * from [NAME] (brackets or quotes optional). */
SQLRETURN SQL_API SQLExecDirect(SQLHSTMT handle, SQLCHAR *query, SQLINTEGER length)
{
    stmt_t *stmt = (stmt_t *)handle;
    char sql[1024], name[512], path[2048];
    size_t n = length == SQL_NTS ? strlen((char *)query) : (size_t)length;
    if (n >= sizeof sql) n = sizeof sql - 1;
    memcpy(sql, query, n);
    sql[n] = 0;
    free_result(stmt);
    char *from = strcasestr(sql, " from ");
    if (strncasecmp(sql, "select * from ", 14) != 0 || !from) {
        set_diag(&stmt->diag, "42000", "Only select * from [file] is supported");
        return SQL_ERROR;
    }
    char *start = from + 6;
    while (isspace((unsigned char)*start)) start++;
    char close = 0;
    if (*start == '[') { close = ']'; start++; } else if (*start == '"' || *start == '`') { close = *start; start++; }
    size_t i = 0;
    while (start[i] && (close ? start[i] != close : !isspace((unsigned char)start[i]) && start[i] != ';') && i < sizeof name - 1) {
        name[i] = start[i];
        i++;
    }
    name[i] = 0;
    snprintf(path, sizeof path, "%s/%s", stmt->dbc->folder, name);
    FILE *file = fopen(path, "r");
    if (!file) {
        char message[2100];
        snprintf(message, sizeof message, "The file %s could not be opened", path);
        set_diag(&stmt->diag, "42S02", message);
        return SQL_ERROR;
    }
    char line[8192];
    int capacity = 0;
    while (fgets(line, sizeof line, file)) {
        line[strcspn(line, "\r\n")] = 0;
        if (!line[0]) continue;
        if (!stmt->columns) {
            stmt->columns = split(line, stmt->names, MAX_COLUMNS);
            continue;
        }
        if (stmt->row_count == capacity) {
            capacity = capacity ? capacity * 2 : 64;
            stmt->rows = realloc(stmt->rows, capacity * sizeof(char **));
        }
        char **row = calloc(stmt->columns, sizeof(char *));
        char *fields[MAX_COLUMNS];
        int count = split(line, fields, stmt->columns);
        for (int c = 0; c < stmt->columns; c++) row[c] = c < count ? fields[c] : strdup("");
        stmt->rows[stmt->row_count++] = row;
    }
    fclose(file);
    stmt->current = -1;
    return SQL_SUCCESS;
}

SQLRETURN SQL_API SQLNumResultCols(SQLHSTMT handle, SQLSMALLINT *count)
{
    *count = (SQLSMALLINT)((stmt_t *)handle)->columns;
    return SQL_SUCCESS;
}

SQLRETURN SQL_API SQLRowCount(SQLHSTMT handle, SQLLEN *count)
{
    *count = -1;
    return SQL_SUCCESS;
}

SQLRETURN SQL_API SQLMoreResults(SQLHSTMT handle)
{
    return SQL_NO_DATA;
}

SQLRETURN SQL_API SQLDescribeCol(SQLHSTMT handle, SQLUSMALLINT column, SQLCHAR *name, SQLSMALLINT max,
                                 SQLSMALLINT *name_length, SQLSMALLINT *type, SQLULEN *size,
                                 SQLSMALLINT *digits, SQLSMALLINT *nullable)
{
    stmt_t *stmt = (stmt_t *)handle;
    if (column < 1 || column > stmt->columns) {
        set_diag(&stmt->diag, "07009", "Invalid column number");
        return SQL_ERROR;
    }
    if (type) *type = SQL_VARCHAR;
    if (size) *size = 255;
    if (digits) *digits = 0;
    if (nullable) *nullable = SQL_NULLABLE;
    return put_string(stmt->names[column - 1], name, max, name_length, 1);
}

SQLRETURN SQL_API SQLColAttribute(SQLHSTMT handle, SQLUSMALLINT column, SQLUSMALLINT field, SQLPOINTER text,
                                  SQLSMALLINT length, SQLSMALLINT *text_length, SQLLEN *number)
{
    stmt_t *stmt = (stmt_t *)handle;
    if (column < 1 || column > stmt->columns) {
        set_diag(&stmt->diag, "07009", "Invalid column number");
        return SQL_ERROR;
    }
    const char *name = stmt->names[column - 1];
    SQLLEN value = 0;
    switch (field) {
    case SQL_DESC_NAME: case SQL_DESC_LABEL: case SQL_DESC_BASE_COLUMN_NAME: case SQL_COLUMN_NAME:
        return put_string(name, text, length, text_length, 1);
    case SQL_DESC_TYPE_NAME: return put_string("VARCHAR", text, length, text_length, 1);
    case SQL_DESC_TABLE_NAME: case SQL_DESC_BASE_TABLE_NAME: case SQL_DESC_SCHEMA_NAME: case SQL_DESC_CATALOG_NAME:
        return put_string("", text, length, text_length, 1);
    case SQL_DESC_CONCISE_TYPE: case SQL_DESC_TYPE: value = SQL_VARCHAR; break;
    case SQL_DESC_LENGTH: case SQL_DESC_OCTET_LENGTH: case SQL_DESC_DISPLAY_SIZE: case SQL_COLUMN_LENGTH:
    case SQL_COLUMN_PRECISION: value = 255; break;
    case SQL_DESC_NULLABLE: value = SQL_NULLABLE; break;
    case SQL_DESC_UNSIGNED: value = SQL_TRUE; break;
    case SQL_DESC_SEARCHABLE: value = SQL_PRED_SEARCHABLE; break;
    case SQL_DESC_UPDATABLE: value = SQL_ATTR_READONLY; break;
    default: value = 0;
    }
    if (number) *number = value;
    return SQL_SUCCESS;
}

SQLRETURN SQL_API SQLFetch(SQLHSTMT handle)
{
    stmt_t *stmt = (stmt_t *)handle;
    if (stmt->current + 1 >= stmt->row_count) return SQL_NO_DATA;
    stmt->current++;
    stmt->read_column = 0;
    stmt->read_offset = 0;
    return SQL_SUCCESS;
}

/* Returns a field as text (SQL_C_CHAR, or SQL_C_WCHAR as UTF-16), in parts when the buffer is short. */
SQLRETURN SQL_API SQLGetData(SQLHSTMT handle, SQLUSMALLINT column, SQLSMALLINT c_type, SQLPOINTER buffer,
                             SQLLEN length, SQLLEN *indicator)
{
    stmt_t *stmt = (stmt_t *)handle;
    if (stmt->current < 0 || column < 1 || column > stmt->columns) {
        set_diag(&stmt->diag, "07009", "Invalid column number");
        return SQL_ERROR;
    }
    const char *value = stmt->rows[stmt->current][column - 1];
    if (stmt->read_column != column) {
        stmt->read_column = column;
        stmt->read_offset = 0;
    }
    size_t total = strlen(value);
    if (stmt->read_offset > 0 && stmt->read_offset >= total) return SQL_NO_DATA;
    const char *rest = value + stmt->read_offset;
    size_t left = total - stmt->read_offset;
    int wide = (c_type == SQL_C_WCHAR);
    if (c_type != SQL_C_CHAR && c_type != SQL_C_WCHAR && c_type != SQL_C_DEFAULT) {
        set_diag(&stmt->diag, "07006", "Fields are text only");
        return SQL_ERROR;
    }
    size_t unit = wide ? 2 : 1;
    if (indicator) *indicator = (SQLLEN)(left * unit);
    size_t room = length > 0 ? (size_t)length / unit : 0;
    if (room == 0) return left ? SQL_SUCCESS_WITH_INFO : SQL_SUCCESS;
    size_t copy = left < room - 1 ? left : room - 1;
    for (size_t i = 0; i < copy; i++) {
        if (wide) ((SQLWCHAR *)buffer)[i] = (unsigned char)rest[i];
        else ((char *)buffer)[i] = rest[i];
    }
    if (wide) ((SQLWCHAR *)buffer)[copy] = 0; else ((char *)buffer)[copy] = 0;
    stmt->read_offset += copy;
    if (copy < left) {
        set_diag(&stmt->diag, "01004", "String data, right truncated");
        return SQL_SUCCESS_WITH_INFO;
    }
    if (total == 0) stmt->read_offset = 1;
    return SQL_SUCCESS;
}

SQLRETURN SQL_API SQLGetDiagRec(SQLSMALLINT type, SQLHANDLE handle, SQLSMALLINT record, SQLCHAR *state,
                                SQLINTEGER *native, SQLCHAR *message, SQLSMALLINT length, SQLSMALLINT *message_length)
{
    diag_t *diag = handle_diag(type, handle);
    if (!diag || record != 1 || !diag->state[0]) return SQL_NO_DATA;
    if (state) memcpy(state, diag->state, 6);
    if (native) *native = 0;
    return put_string(diag->message, message, length, message_length, 1);
}

SQLRETURN SQL_API SQLGetDiagField(SQLSMALLINT type, SQLHANDLE handle, SQLSMALLINT record, SQLSMALLINT field,
                                  SQLPOINTER info, SQLSMALLINT length, SQLSMALLINT *info_length)
{
    diag_t *diag = handle_diag(type, handle);
    if (!diag) return SQL_INVALID_HANDLE;
    if (field == SQL_DIAG_NUMBER) {
        if (info) *(SQLINTEGER *)info = diag->state[0] ? 1 : 0;
        return SQL_SUCCESS;
    }
    if (record != 1 || !diag->state[0]) return SQL_NO_DATA;
    switch (field) {
    case SQL_DIAG_SQLSTATE: return put_string(diag->state, info, length, info_length, 1);
    case SQL_DIAG_MESSAGE_TEXT: return put_string(diag->message, info, length, info_length, 1);
    case SQL_DIAG_CLASS_ORIGIN: case SQL_DIAG_SUBCLASS_ORIGIN: return put_string("ODBC 3.0", info, length, info_length, 1);
    case SQL_DIAG_CONNECTION_NAME: case SQL_DIAG_SERVER_NAME: return put_string("", info, length, info_length, 1);
    case SQL_DIAG_NATIVE: if (info) *(SQLINTEGER *)info = 0; return SQL_SUCCESS;
    case SQL_DIAG_ROW_NUMBER: if (info) *(SQLLEN *)info = SQL_NO_ROW_NUMBER; return SQL_SUCCESS;
    case SQL_DIAG_COLUMN_NUMBER: if (info) *(SQLINTEGER *)info = SQL_NO_COLUMN_NUMBER; return SQL_SUCCESS;
    default: return SQL_NO_DATA;
    }
}
