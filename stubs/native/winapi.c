/*
 * winapi.c: a stand-in for the Windows DLLs user32 and winmm, so that ZenviTro runs under Mono on Linux.
 * Built into libwinapi.so beside ZenviTro.exe (ZenviTro.vbproj); ZenviTro.exe.config maps "USER32",
 * "user32.DLL" and "winmm.dll" to it with <dllmap>.
 *  - GetSystemMetrics: the usual Windows sizes at 96 DPI; the screen ones read from the X display.
 *  - LockWindowUpdate: one window locked at a time, as in Windows; ReleaseCapture succeeds.
 *  - SendMessage: there is no system move/size loop here, so it does nothing and returns 0.
 *  - mciSendStringA: open/play/pause/resume/stop/close/set/status of .wav aliases. No sound is output: the
 *    play position runs on the clock from the file's length (read from its RIFF header) and stops at the end.
 */
#include <dlfcn.h>
#include <stdint.h>
#include <stdio.h>
#include <string.h>
#include <strings.h>
#include <time.h>

/* ---- user32 ---- */

/* Indices 0..35 (SM_CXSCREEN ... SM_CYMINTRACK); -1 is a screen size, asked of X. */
static const int aMetrics[] = {-1, -1, 17, 17, 23, 1, 1, 3, 3, 17, 17, 32, 32, 32, 32, 20, -1, -1, 0, 1,
                               17, 17, 0, 0, 0, 0, 0, 0, 136, 39, 36, 22, 4, 4, 136, 39};

static int ScreenSize(int bHeight) {
    void *hX = dlopen("libX11.so.6", RTLD_LAZY);
    if (!hX) return 0;
    void *(*XOpenDisplay)(const char *) = dlsym(hX, "XOpenDisplay");
    int (*XDefaultScreen)(void *) = dlsym(hX, "XDefaultScreen");
    int (*XDisplayWidth)(void *, int) = dlsym(hX, "XDisplayWidth");
    int (*XDisplayHeight)(void *, int) = dlsym(hX, "XDisplayHeight");
    int (*XCloseDisplay)(void *) = dlsym(hX, "XCloseDisplay");
    void *dpy = XOpenDisplay(NULL);
    int iSize = 0;
    if (dpy) {
        iSize = bHeight ? XDisplayHeight(dpy, XDefaultScreen(dpy)) : XDisplayWidth(dpy, XDefaultScreen(dpy));
        XCloseDisplay(dpy);
    }
    dlclose(hX);
    return iSize;
}

int GetSystemMetrics(int nIndex) {
    if (nIndex < 0 || nIndex >= (int)(sizeof aMetrics / sizeof aMetrics[0])) return 0;
    if (aMetrics[nIndex] >= 0) return aMetrics[nIndex];
    /* SM_CXFULLSCREEN is the screen's width; SM_CYFULLSCREEN its height less a 40 px taskbar and the caption. */
    if (nIndex == 16) return ScreenSize(0);
    return nIndex == 17 ? ScreenSize(1) - 40 - aMetrics[4] : ScreenSize(nIndex);
}

static int hLocked = 0;

int LockWindowUpdate(int hwndLock) {
    if (hwndLock != 0 && hLocked != 0) return 0;
    hLocked = hwndLock;
    return 1;
}

int ReleaseCapture(void) { return 1; }

intptr_t SendMessage(intptr_t hWnd, int wMsg, int wParam, int lParam) { return 0; }

/* ---- winmm ---- */

enum { MCIERR_UNRECOGNIZED_KEYWORD = 259, MCIERR_UNRECOGNIZED_COMMAND = 261, MCIERR_INVALID_DEVICE_NAME = 263,
       MCIERR_OUT_OF_MEMORY = 264, MCIERR_PARAM_OVERFLOW = 268, MCIERR_FILE_NOT_FOUND = 275,
       MCIERR_DUPLICATE_ALIAS = 289, MCIERR_BAD_TIME_FORMAT = 293, MCIERR_INVALID_FILE = 296 };
enum { STOPPED, PLAYING, PAUSED };
static const char *aModes[] = {"stopped", "playing", "paused"};

typedef struct {
    char strAlias[256];
    long iLength, iPosition; /* ms; iPosition as at tStart while playing */
    double tStart;
    int iMode;
} Device;
static Device aDevices[16];

static double Now(void) {
    struct timespec ts;
    clock_gettime(CLOCK_MONOTONIC, &ts);
    return ts.tv_sec * 1000.0 + ts.tv_nsec / 1e6;
}

/* The position now; a playing alias that reached its end stops there. */
static long Position(Device *dev) {
    if (dev->iMode != PLAYING) return dev->iPosition;
    long iPos = dev->iPosition + (long)(Now() - dev->tStart);
    if (iPos < dev->iLength) return iPos;
    dev->iPosition = dev->iLength;
    dev->iMode = STOPPED;
    return dev->iLength;
}

static void SetMode(Device *dev, int iMode) {
    dev->iPosition = Position(dev);
    dev->tStart = Now();
    dev->iMode = iMode;
}

static uint32_t LE32(const unsigned char *p) { return p[0] | p[1] << 8 | p[2] << 16 | (uint32_t)p[3] << 24; }

/* Length in ms of a RIFF/WAVE file from its byte rate and data size; -1 if it is no wave file. */
static long WaveLength(FILE *f) {
    unsigned char hdr[12], chunk[16];
    uint32_t iByteRate = 0;
    if (fread(hdr, 1, 12, f) != 12 || memcmp(hdr, "RIFF", 4) || memcmp(hdr + 8, "WAVE", 4)) return -1;
    while (fread(chunk, 1, 8, f) == 8) {
        uint32_t iSize = LE32(chunk + 4);
        if (!memcmp(chunk, "data", 4)) return iByteRate ? (long)(iSize * 1000ULL / iByteRate) : -1;
        if (!memcmp(chunk, "fmt ", 4)) {
            if (iSize < 16 || fread(chunk, 1, 16, f) != 16) return -1;
            iByteRate = LE32(chunk + 8);
            iSize -= 16;
        }
        if (fseek(f, iSize + (iSize & 1), SEEK_CUR)) return -1;
    }
    return -1;
}

/* Splits the command into words, a "quoted" word as one. */
static int Split(const char *strCommand, char *buf, char **aWords, int iMax) {
    int n = 0;
    strncpy(buf, strCommand, 1023);
    buf[1023] = 0;
    for (char *p = buf; *p && n < iMax;) {
        while (*p == ' ' || *p == '\t') p++;
        if (!*p) break;
        char cEnd = ' ';
        if (*p == '"') cEnd = *p++;
        aWords[n++] = p;
        while (*p && *p != cEnd && !(cEnd == ' ' && *p == '\t')) p++;
        if (*p) *p++ = 0;
    }
    return n;
}

static Device *Find(const char *strAlias) {
    for (int i = 0; i < 16; i++)
        if (aDevices[i].strAlias[0] && !strcasecmp(aDevices[i].strAlias, strAlias)) return &aDevices[i];
    return NULL;
}

static int Open(char **aWords, int n) {
    const char *strAlias = aWords[1];
    for (int i = 2; i < n; i++) {
        if (!strcasecmp(aWords[i], "wait") || !strcasecmp(aWords[i], "shareable")) continue;
        if (i + 1 >= n || (strcasecmp(aWords[i], "alias") && strcasecmp(aWords[i], "type")))
            return MCIERR_UNRECOGNIZED_KEYWORD;
        if (!strcasecmp(aWords[i++], "alias")) strAlias = aWords[i];
    }
    if (Find(strAlias)) return MCIERR_DUPLICATE_ALIAS;
    FILE *f = fopen(aWords[1], "rb");
    if (!f) return MCIERR_FILE_NOT_FOUND;
    long iLength = WaveLength(f);
    fclose(f);
    if (iLength < 0) return MCIERR_INVALID_FILE;
    Device *dev = NULL;
    for (int i = 0; i < 16 && !dev; i++)
        if (!aDevices[i].strAlias[0]) dev = &aDevices[i];
    if (!dev) return MCIERR_OUT_OF_MEMORY;
    memset(dev, 0, sizeof *dev);
    snprintf(dev->strAlias, sizeof dev->strAlias, "%s", strAlias);
    dev->iLength = iLength;
    return 0;
}

int mciSendStringA(const char *lpstrCommand, char *lpstrReturnString, int uReturnLength, int hwndCallback) {
    char buf[1024], *aWords[16];
    int n = Split(lpstrCommand, buf, aWords, 16);
    if (n < 2) return MCIERR_UNRECOGNIZED_COMMAND;
    if (!strcasecmp(aWords[0], "open")) return Open(aWords, n);
    Device *dev = Find(aWords[1]);
    if (!dev) return MCIERR_INVALID_DEVICE_NAME;
    const char *strVerb = aWords[0];
    if (!strcasecmp(strVerb, "close")) dev->strAlias[0] = 0;
    else if (!strcasecmp(strVerb, "play")) SetMode(dev, PLAYING);
    else if (!strcasecmp(strVerb, "pause")) SetMode(dev, dev->iMode == STOPPED ? STOPPED : PAUSED);
    else if (!strcasecmp(strVerb, "resume")) SetMode(dev, dev->iMode == PAUSED ? PLAYING : dev->iMode);
    else if (!strcasecmp(strVerb, "stop")) SetMode(dev, STOPPED);
    else if (!strcasecmp(strVerb, "set")) {
        /* Only the millisecond time format, the one a wave device starts in. */
        if (n < 5 || strcasecmp(aWords[2], "time") || strcasecmp(aWords[3], "format")) return MCIERR_UNRECOGNIZED_KEYWORD;
        if (strcasecmp(aWords[4], "milliseconds") && strcasecmp(aWords[4], "ms")) return MCIERR_BAD_TIME_FORMAT;
    } else if (!strcasecmp(strVerb, "status") && n >= 3) {
        char strAnswer[32];
        if (!strcasecmp(aWords[2], "length")) snprintf(strAnswer, sizeof strAnswer, "%ld", dev->iLength);
        else if (!strcasecmp(aWords[2], "position")) snprintf(strAnswer, sizeof strAnswer, "%ld", Position(dev));
        else if (!strcasecmp(aWords[2], "mode")) { Position(dev); snprintf(strAnswer, sizeof strAnswer, "%s", aModes[dev->iMode]); }
        else return MCIERR_UNRECOGNIZED_KEYWORD;
        if (!lpstrReturnString || uReturnLength <= (int)strlen(strAnswer)) return MCIERR_PARAM_OVERFLOW;
        strcpy(lpstrReturnString, strAnswer);
    } else return MCIERR_UNRECOGNIZED_COMMAND;
    return 0;
}
