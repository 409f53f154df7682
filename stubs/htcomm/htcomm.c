/*
 * Stand-in (not the maker's library): the handheld terminal and its native communication
 * library, for running CommLib.KeyenceHandy on this machine. Built by CommLib.csproj with gcc
 * into libhtcomm.so; CommLib.dll.config maps the library name "HtComm" to it.
 * The "terminal" is the folder named by the environment variable HT_TERMINAL_DIR, answering on
 * the port HT_TERMINAL_PORT. Each call reports back through the handler it is given, with the
 * event numbers of Comm.cs's event_type and a result of CommLib.BTCOMM_RESULT as lParam.
 */
#include <stdint.h>
#include <stdio.h>
#include <stdlib.h>
#include <string.h>
#include <sys/stat.h>

/* Comm.cs: event_type */
enum { EV_SEARCH_FIN = 0, EV_CONNECT_FIN = 4, EV_DISCONNECT_FIN = 5, EV_PROCEDURE_COMPLETE = 7 };
/* KeyenceHandy.cs: BTCOMM_RESULT */
enum { RESULT_OK = 0, RESULT_NOT_FOUND = 1, RESULT_CONNECT = 2, RESULT_FILE = 3 };

typedef void (*handler)(int event_type, intptr_t lparam);

static int connected;

/* the terminal's folder, or NULL when no terminal is there */
static const char *terminal_dir(void)
{
    const char *dir = getenv("HT_TERMINAL_DIR");
    struct stat st;
    return dir && stat(dir, &st) == 0 && S_ISDIR(st.st_mode) ? dir : NULL;
}

static int terminal_port(void)
{
    const char *port = getenv("HT_TERMINAL_PORT");
    return port ? atoi(port) : 0;
}

/* lParam: the port the terminal answers on, 0 when none answers (one cradle: any search type) */
void HtSearch(int search_type, handler cb)
{
    (void)search_type;
    cb(EV_SEARCH_FIN, terminal_dir() ? terminal_port() : 0);
}

void HtConnect(int port, handler cb)
{
    connected = terminal_dir() != NULL && port == terminal_port();
    cb(EV_CONNECT_FIN, connected ? RESULT_OK : RESULT_CONNECT);
}

void HtDisconnect(handler cb)
{
    connected = 0;
    cb(EV_DISCONNECT_FIN, RESULT_OK);
}

/* local: a file on this machine (a Windows path's '\' taken as '/'); remote: "drive:name" */
void HtPutFile(const char *local, const char *remote, handler cb)
{
    char src[4096], dst[4096], buf[8192];
    const char *dir = terminal_dir(), *name = strrchr(remote, ':');
    FILE *in, *out;
    size_t n;
    int result = RESULT_FILE;

    if (!connected || dir == NULL) {
        cb(EV_PROCEDURE_COMPLETE, RESULT_CONNECT);
        return;
    }
    snprintf(src, sizeof src, "%s", local);
    for (char *p = src; *p; p++)
        if (*p == '\\') *p = '/';
    snprintf(dst, sizeof dst, "%s/%s", dir, name ? name + 1 : remote);
    if ((in = fopen(src, "rb")) != NULL) {
        if ((out = fopen(dst, "wb")) != NULL) {
            result = RESULT_OK;
            while ((n = fread(buf, 1, sizeof buf, in)) > 0)
                if (fwrite(buf, 1, n, out) != n) result = RESULT_FILE;
            if (ferror(in) || fclose(out) != 0) result = RESULT_FILE;
        }
        fclose(in);
    }
    cb(EV_PROCEDURE_COMPLETE, result);
}
