/*
 * Stand-in for the charting program's real-time DLL (wrsthnk), the user32 calls that find and
 * close its alert windows, and winmm's PlaySound: a Windows host program and Windows DLLs that
 * can't be had here. Mono loads this library for those names through the <dllmap> entries in
 * the program's App.config.
 *
 * Everything lives in the folder "charting" under the working directory (the program's folder):
 *   charting/trades.txt      one line per trade sent: ticker price base tvolume cvolume date time
 *   charting/windows/TITLE   an alert window titled TITLE; it holds the id of the process that
 *                            shows it. Raise one by hand:  echo $PID > "charting/windows/HSI Enter Long Alert"
 * A window manager and a sound device are not rebuilt: SetWindowPos and PlaySound only succeed.
 */
#include <stdio.h>
#include <string.h>
#include <sys/stat.h>

#define WRS_ALREADYRUNNING 4
#define WRS_WRITE_SERVERNOTRUNNING 64
#define WM_CLOSE 0x10
#define MAX_WINDOWS 256

static int running;
static char titles[MAX_WINDOWS][256];
static int window_count;

static void window_path(char *path, size_t size, const char *title)
{
    snprintf(path, size, "charting/windows/%s", title);
}

int StartServer(int hwnd, int *errorCode)
{
    mkdir("charting", 0777);
    mkdir("charting/windows", 0777);
    if (running) {
        *errorCode = WRS_ALREADYRUNNING;
        return 0;
    }
    running = 1;
    *errorCode = 0;
    return 1;
}

int StopServer(int *errorCode)
{
    if (!running) {
        *errorCode = WRS_WRITE_SERVERNOTRUNNING;
        return 0;
    }
    running = 0;
    *errorCode = 0;
    return 1;
}

int SendTrade(const char *ticker, int trade, int openPrice, int highPrice, int lowPrice, int change,
              int prevClose, int base, int tvolume, int cvolume, int year, int month, int day,
              int hour, int minute, int second, int *errorCode)
{
    FILE *f;
    if (!running) {
        *errorCode = WRS_WRITE_SERVERNOTRUNNING;
        return 0;
    }
    f = fopen("charting/trades.txt", "a");
    if (f == NULL) {
        *errorCode = WRS_WRITE_SERVERNOTRUNNING;
        return 0;
    }
    fprintf(f, "%s %d %d %d %d %04d-%02d-%02d %02d:%02d:%02d\n", ticker, trade, base, tvolume, cvolume,
            year, month, day, hour, minute, second);
    fclose(f);
    *errorCode = 0;
    return 1;
}

/* A window's handle is its place in the list of titles asked for, plus one; a closed window's
 * handle is not given again, so a new window of the same title gets a new one. */
int FindWindowA(const char *className, const char *windowName)
{
    char path[512];
    struct stat st;
    int i;
    if (windowName == NULL) return 0;
    window_path(path, sizeof path, windowName);
    if (stat(path, &st) != 0) return 0;
    for (i = 0; i < window_count; i++)
        if (strcmp(titles[i], windowName) == 0) return i + 1;
    if (window_count == MAX_WINDOWS) return 0;
    snprintf(titles[window_count], sizeof titles[0], "%s", windowName);
    return ++window_count;
}

int GetWindowThreadProcessId(int hwnd, int *processId)
{
    char path[512];
    FILE *f;
    int pid = 0;
    if (hwnd < 1 || hwnd > window_count) return 0;
    window_path(path, sizeof path, titles[hwnd - 1]);
    f = fopen(path, "r");
    if (f == NULL) return 0;
    if (fscanf(f, "%d", &pid) != 1) pid = 0;
    fclose(f);
    *processId = pid;
    return pid;
}

int SendMessageA(int hwnd, int msg, int wParam, int lParam)
{
    char path[512];
    if (hwnd < 1 || hwnd > window_count || msg != WM_CLOSE) return 0;
    window_path(path, sizeof path, titles[hwnd - 1]);
    remove(path);
    titles[hwnd - 1][0] = '\0';
    return 0;
}

/* No other program's window exists here, so a message posted to one is not delivered. */
int PostMessageA(int hwnd, int msg, int wParam, int lParam)
{
    return 0;
}

int SetWindowPos(int hwnd, int insertAfter, int x, int y, int cx, int cy, int flags)
{
    return 1;
}

int PlaySound(const void *name, void *module, int flags)
{
    return 1;
}

int PlaySoundA(const char *name, int module, int flags)
{
    return 1;
}
