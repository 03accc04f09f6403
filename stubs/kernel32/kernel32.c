/*
 * kernel32.c — kernel32.dll の代わり(スタンドイン)。Linux/Mono 用。
 * SerialPortComm が呼ぶ関数 (CreateFile, GetCommState, SetCommState, GetCommTimeouts,
 * SetCommTimeouts, WriteFile, ReadFile, CloseHandle) だけを POSIX の tty (termios) で行う。
 * src/App.config の dllmap (os="!windows") が kernel32.dll をこのライブラリ (kernel32.so) に向ける。
 * ポート名の "\\.\" は取り除き、COM4 のような相対名は作業フォルダーのファイル／pty のリンクとして開く。
 */
#include <errno.h>
#include <fcntl.h>
#include <stdint.h>
#include <string.h>
#include <termios.h>
#include <unistd.h>

typedef struct {            /* Win32 DCB (28 バイト) */
    int32_t DCBlength, BaudRate, fBitFields;
    int16_t wReserved, XonLim, XoffLim;
    uint8_t ByteSize, Parity, StopBits;
    char XonChar, XoffChar, ErrorChar, EofChar, EvtChar;
    int16_t wReserved1;
} DCB;

typedef struct {            /* Win32 COMMTIMEOUTS */
    uint32_t ReadIntervalTimeout, ReadTotalTimeoutMultiplier, ReadTotalTimeoutConstant;
    uint32_t WriteTotalTimeoutMultiplier, WriteTotalTimeoutConstant;
} COMMTIMEOUTS;

#define MAXH 256
static char opened[MAXH];           /* このライブラリが開いた fd だけを扱う(二度目の CloseHandle は FALSE) */
static COMMTIMEOUTS tmo[MAXH];

static const struct { int baud; speed_t sp; } speeds[] = {
    {300, B300}, {600, B600}, {1200, B1200}, {2400, B2400}, {4800, B4800}, {9600, B9600},
    {19200, B19200}, {38400, B38400}, {57600, B57600}, {115200, B115200}, {0, 0}};

static int ok(intptr_t h) { return h >= 0 && h < MAXH && opened[h]; }

intptr_t CreateFile(const char *name, int access, int share, void *sec, int disp, int flags, void *tmpl)
{
    if (strncmp(name, "\\\\.\\", 4) == 0) name += 4;
    int fd = open(name, O_RDWR | O_NOCTTY);
    if (fd < 0) return -1;
    if (fd >= MAXH) { close(fd); return -1; }
    opened[fd] = 1;
    memset(&tmo[fd], 0, sizeof tmo[fd]);
    return fd;
}

int GetCommState(intptr_t h, DCB *d)
{
    struct termios t;
    if (!ok(h) || tcgetattr(h, &t) != 0) return 0;
    speed_t sp = cfgetospeed(&t);
    d->DCBlength = sizeof(DCB);
    d->BaudRate = 0;
    for (int i = 0; speeds[i].baud; i++) if (speeds[i].sp == sp) d->BaudRate = speeds[i].baud;
    d->fBitFields = 1 | ((t.c_cflag & PARENB) ? 2 : 0);    /* fBinary, fParity */
    switch (t.c_cflag & CSIZE) { case CS5: d->ByteSize = 5; break; case CS6: d->ByteSize = 6; break;
                                 case CS7: d->ByteSize = 7; break; default: d->ByteSize = 8; }
    d->Parity = (t.c_cflag & PARENB) ? ((t.c_cflag & PARODD) ? 1 : 2) : 0;
    d->StopBits = (t.c_cflag & CSTOPB) ? 2 : 0;
    return 1;
}

int SetCommState(intptr_t h, DCB *d)
{
    struct termios t;
    speed_t sp = 0;
    if (!ok(h) || tcgetattr(h, &t) != 0) return 0;
    for (int i = 0; speeds[i].baud; i++) if (speeds[i].baud == d->BaudRate) sp = speeds[i].sp;
    if (!sp || d->ByteSize < 5 || d->ByteSize > 8 || d->Parity > 2) return 0;
    cfmakeraw(&t);                          /* COM ポートは常にバイナリ */
    t.c_cflag |= CLOCAL | CREAD;
    t.c_cflag &= ~(CSIZE | PARENB | PARODD | CSTOPB);
    t.c_cflag |= d->ByteSize == 5 ? CS5 : d->ByteSize == 6 ? CS6 : d->ByteSize == 7 ? CS7 : CS8;
    if (d->Parity) t.c_cflag |= PARENB | (d->Parity == 1 ? PARODD : 0);
    if (d->StopBits == 2) t.c_cflag |= CSTOPB;
    cfsetispeed(&t, sp);
    cfsetospeed(&t, sp);
    return tcsetattr(h, TCSANOW, &t) == 0;
}

int GetCommTimeouts(intptr_t h, COMMTIMEOUTS *c)
{
    if (!ok(h)) return 0;
    *c = tmo[h];
    return 1;
}

int SetCommTimeouts(intptr_t h, COMMTIMEOUTS *c)
{
    struct termios t;
    if (!ok(h) || tcgetattr(h, &t) != 0) return 0;
    tmo[h] = *c;
    /* ReadInterval = MAXDWORD かつ読み取り合計 0 なら、ReadFile はバッファにある分だけですぐ戻る */
    int now = c->ReadIntervalTimeout == 0xFFFFFFFFu && !c->ReadTotalTimeoutMultiplier && !c->ReadTotalTimeoutConstant;
    t.c_cc[VMIN] = now ? 0 : 1;
    t.c_cc[VTIME] = 0;
    return tcsetattr(h, TCSANOW, &t) == 0;
}

int WriteFile(intptr_t h, const char *buf, int n, int *written, void *ov)
{
    int done = 0;
    if (written) *written = 0;
    if (!ok(h)) return 0;
    while (done < n) {
        ssize_t r = write(h, buf + done, n - done);
        if (r < 0) { if (errno == EINTR) continue; return 0; }
        done += r;
    }
    if (written) *written = done;
    return 1;
}

int ReadFile(intptr_t h, char *buf, int n, int *nread, void *ov)
{
    ssize_t r;
    if (nread) *nread = 0;
    if (!ok(h)) return 0;
    do r = read(h, buf, n); while (r < 0 && errno == EINTR);
    if (r < 0) return errno == EAGAIN ? 1 : 0;
    if (nread) *nread = r;
    return 1;
}

int CloseHandle(intptr_t h)
{
    if (!ok(h)) return 0;
    opened[h] = 0;
    return close(h) == 0;
}
