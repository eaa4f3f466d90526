/*
 * Stand-in for the native ldb.dll, which is not to be had. It exports the ten LocalDB_* functions
 * that LocalDBControlPPC declares and does their work over SQLite (libsqlite3). It is built as a
 * Linux shared object named ldb.dll so that Mono finds it under the control's [DllImport("ldb.dll")].
 * Every call that returns int returns 0 for success; otherwise LocalDB_GetLastError tells why.
 */
#include <sqlite3.h>
#include <stdio.h>
#include <stdlib.h>
#include <string.h>
#include <unistd.h>

static sqlite3 *db;
static char last_error[1024];

/* The current result: field_count names, then row_count rows of field_count values each. */
static int field_count, row_count;
static char **field_names, **cells;

static int fail(const char *message, const char *detail)
{
    snprintf(last_error, sizeof last_error, "%s%s", message, detail);
    return 1;
}

static void clear_result(void)
{
    int i;
    for (i = 0; i < field_count; i++)
        free(field_names[i]);
    for (i = 0; i < row_count * field_count; i++)
        free(cells[i]);
    free(field_names);
    free(cells);
    field_names = cells = NULL;
    field_count = row_count = 0;
}

/* Copies text into a caller's buffer of size bytes: zero-terminated, or cut where it fills it. */
static int copy_out(char *buffer, size_t size, const char *text)
{
    size_t length = strlen(text);
    memcpy(buffer, text, length < size ? length + 1 : size);
    return 0;
}

int LocalDB_Create(const char *path)
{
    sqlite3 *created;
    int rc;

    if (access(path, F_OK) == 0)
        return fail("Database file already exists: ", path);
    /* SQLite makes the file, empty, as it opens it. */
    rc = sqlite3_open_v2(path, &created, SQLITE_OPEN_READWRITE | SQLITE_OPEN_CREATE, NULL);
    if (rc != SQLITE_OK)
        fail(sqlite3_errmsg(created), "");
    sqlite3_close(created);
    return rc != SQLITE_OK;
}

int LocalDB_Delete(const char *path)
{
    if (access(path, F_OK) != 0)
        return fail("No such database file: ", path);
    if (remove(path) != 0)
        return fail("Cannot delete database file: ", path);
    return 0;
}

void LocalDB_Close(void)
{
    clear_result();
    sqlite3_close(db);
    db = NULL;
}

int LocalDB_Open(const char *path)
{
    LocalDB_Close();
    if (sqlite3_open_v2(path, &db, SQLITE_OPEN_READWRITE, NULL) != SQLITE_OK) {
        fail(sqlite3_errmsg(db), "");
        LocalDB_Close();
        return 1;
    }
    return 0;
}

void LocalDB_GetLastError(char *message)
{
    copy_out(message, 1024, last_error);
}

/* Runs each statement of the text in turn; a statement that returns rows becomes the result. */
int LocalDB_ExecuteQuery(const char *query)
{
    sqlite3_stmt *statement;
    const char *next = query;
    int ran = 0, rc, i;

    clear_result();
    if (db == NULL)
        return fail("No database is open", "");
    while (*next != '\0') {
        if (sqlite3_prepare_v2(db, next, -1, &statement, &next) != SQLITE_OK)
            return fail(sqlite3_errmsg(db), "");
        if (statement == NULL)
            continue;
        ran = 1;
        if (sqlite3_column_count(statement) > 0) {
            clear_result();
            field_count = sqlite3_column_count(statement);
            field_names = malloc(field_count * sizeof *field_names);
            for (i = 0; i < field_count; i++)
                field_names[i] = strdup(sqlite3_column_name(statement, i));
        }
        while ((rc = sqlite3_step(statement)) == SQLITE_ROW) {
            cells = realloc(cells, (row_count + 1) * field_count * sizeof *cells);
            for (i = 0; i < field_count; i++) {
                const char *value = (const char *)sqlite3_column_text(statement, i);
                cells[row_count * field_count + i] = strdup(value ? value : "");
            }
            row_count++;
        }
        sqlite3_finalize(statement);
        if (rc != SQLITE_DONE) {
            clear_result();
            return fail(sqlite3_errmsg(db), "");
        }
    }
    if (!ran)
        return fail("The query is empty", "");
    return 0;
}

int LocalDB_GetFieldCount(void)
{
    return field_count;
}

int LocalDB_GetFieldName(char *name, int index)
{
    if (index < 0 || index >= field_count)
        return fail("No such field", "");
    return copy_out(name, 1024, field_names[index]);
}

int LocalDB_GetRowCount(void)
{
    return row_count;
}

int LocalDB_GetData(char *data, int row, int column)
{
    if (row < 0 || row >= row_count || column < 0 || column >= field_count)
        return fail("No such row or field", "");
    return copy_out(data, 8192, cells[row * field_count + column]);
}
