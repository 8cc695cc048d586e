/* Stand-in for the data logger on USB and for the Windows calls around it: winusb.dll (WinUsb_*),
   setupapi.dll (SetupDi*), kernel32's CreateFileW, GetLocalTime, SystemTimeToFileTime, FileTimeToSystemTime,
   GetDateFormatA and GetTimeFormatA (en-US formats; the format argument is not read), hhctrl.ocx's
   HtmlHelpA (Help opens no viewer) and the user32 window calls SetParent, ReleaseCapture and
   SendMessageA (they do nothing). Mapped in by dllmaps in DataLogger.dll.config and App.config.
   The logger is present while its memory file exists: the path in LOGGER_MEMORY, or logger.mem in the
   working folder. File bytes 0-0xFFFF are the device's address space (firmware 0x2000-0x7FFF, live
   channel values at 0xC000 + 2 * channel id, CHANNELIDBLOCK 0xF710, USB flags 0xF752, log status
   0xFE36); its RAM follows from 0x10000, seen through the window 0x8000-0xBFFF in 16 KB banks (bank =
   wIndex), so bank 0 is the 16384-byte header. Control requests (bRequest = UsbDevice.Command):
   0x41 reads wLength bytes at wValue; 0x45/0x46 set the bulk stream address, which WinUsb_ReadPipe and
   WinUsb_WritePipe then read or write onwards; 0x44 writes the 16-bit wIndex at wValue (a start bit
   0x80 written to the USB flags sets the log status); 0x47 answers the values of the 8 channels whose
   ids are at CHANNELIDBLOCK, one per 4-byte slot. */
#include <fcntl.h>
#include <stdint.h>
#include <stdlib.h>
#include <string.h>
#include <time.h>
#include <uchar.h>
#include <unistd.h>

#define KBYTES 2 /* installed RAM in 512 KB units, which the logger puts in its header at power-up */
typedef struct { uint8_t type, req; uint16_t value, index, length; } SETUP;
typedef struct { uint16_t year, month, dow, day, hour, min, sec, ms; } SYSTEMTIME;
static const char16_t path[] = u"\\\\?\\usb#vid_0000&pid_0000#logger#{b8d6be48-9b49-4002-a94b-c1e2e82d2839}";
static const uint8_t guid[16] = {0x48, 0xbe, 0xd6, 0xb8, 0x49, 0x9b, 0x02, 0x40, 0xa9, 0x4b, 0xc1, 0xe2, 0xe8, 0x2d, 0x28, 0x39};
static long stream;

static const char *memfile(void) { const char *p = getenv("LOGGER_MEMORY"); return p ? p : "logger.mem"; }
static long at(unsigned a, unsigned bank) { return (a & 0xC000) == 0x8000 ? 0x10000L + bank * 0x4000L + a - 0x8000 : a; }
static int io(int write, void *buf, unsigned n, long off)
{
    int f = open(memfile(), O_RDWR), ok;
    if (f < 0) return 0;
    if (!write) memset(buf, 0, n);
    ok = (write ? pwrite(f, buf, n, off) : pread(f, buf, n, off)) >= 0;
    close(f);
    return ok;
}

void *CreateFileW(const char16_t *name, unsigned access, unsigned share, void *sec, unsigned disp, unsigned flags, void *tmpl)
{
    uint16_t k = KBYTES;
    return io(1, &k, 2, at(0x8002, 0)) ? (void *)0x4C4F47 : (void *)-1;
}
void *SetupDiGetClassDevs(const uint8_t *g, void *e, void *w, int flags) { return (void *)1; }
int SetupDiEnumDeviceInterfaces(void *set, void *info, const uint8_t *g, int i, void *data) { return i == 0 && !memcmp(g, guid, 16) && access(memfile(), F_OK) == 0; }
int SetupDiGetDeviceInterfaceDetailW(void *set, void *data, uint8_t *detail, int size, int *need, void *info)
{
    *need = 4 + sizeof path;
    if (!detail || size < *need) return 0;
    memcpy(detail + 4, path, sizeof path);
    return 1;
}
int SetupDiDestroyDeviceInfoList(void *set) { return 1; }

int WinUsb_Initialize(void *file, void **usb) { *usb = file; return 1; }
int WinUsb_Free(void *usb) { return 1; }
int WinUsb_QueryInterfaceSettings(void *usb, uint8_t alt, uint8_t *d) { memcpy(d, "\x09\x04\0\0\x02\xff\0\0\0", 9); return 1; }
int WinUsb_QueryPipe(void *usb, uint8_t alt, uint8_t i, int *info)
{
    info[0] = 2; /* bulk: pipe 0 is IN 0x81, pipe 1 is OUT 0x02, 64-byte packets */
    memcpy(info + 1, i ? "\x02\0\x40\0\0" : "\x81\0\x40\0\0", 5);
    return i < 2;
}
int WinUsb_SetPipePolicy(void *usb, uint8_t pipe, unsigned type, unsigned len, void *value) { return 1; }
int WinUsb_ReadPipe(void *usb, uint8_t pipe, uint8_t *buf, unsigned n, unsigned *done, void *ov)
{
    *done = io(0, buf, n, stream) ? n : 0;
    stream += *done;
    return *done == n;
}
int WinUsb_WritePipe(void *usb, uint8_t pipe, uint8_t *buf, unsigned n, unsigned *done, void *ov)
{
    *done = io(1, buf, n, stream) ? n : 0;
    stream += *done;
    return *done == n;
}
int WinUsb_ControlTransfer(void *usb, SETUP s, uint8_t *buf, unsigned n, unsigned *done, void *ov)
{
    uint16_t id[8], v = s.index;
    uint8_t status = v & 0x80 ? 0x04 : 0;
    int ok = 1, i;
    switch (s.req) {
    case 0x41: ok = io(0, buf, n, at(s.value, s.index)); break;
    case 0x45: case 0x46: stream = at(s.value, s.index); break;
    case 0x44:
        ok = io(1, &v, 2, at(s.value, 0));
        if (ok && s.value == 0xF752) ok = io(1, &status, 1, 0xFE36);
        break;
    case 0x47:
        ok = io(0, id, sizeof id, 0xF710);
        memset(buf, 0, n);
        for (i = 0; ok && i < 8 && 4 * i + 2 <= (int)n; i++) ok = io(0, buf + 4 * i, 2, 0xC000 + 2 * (id[i] & 0x1FFF));
        break;
    default: ok = 0;
    }
    *done = ok ? n : 0;
    return ok;
}

void GetLocalTime(SYSTEMTIME *st)
{
    struct timespec ts;
    struct tm t;
    clock_gettime(CLOCK_REALTIME, &ts);
    localtime_r(&ts.tv_sec, &t);
    *st = (SYSTEMTIME){t.tm_year + 1900, t.tm_mon + 1, t.tm_wday, t.tm_mday, t.tm_hour, t.tm_min, t.tm_sec, ts.tv_nsec / 1000000};
}
int SystemTimeToFileTime(const SYSTEMTIME *st, uint64_t *ft)
{
    struct tm t = {st->sec, st->min, st->hour, st->day, st->month - 1, st->year - 1900};
    *ft = ((uint64_t)(timegm(&t) + 11644473600LL) * 1000 + st->ms) * 10000;
    return 1;
}

int FileTimeToSystemTime(const uint64_t *ft, SYSTEMTIME *st)
{
    time_t s = (time_t)(*ft / 10000000 - 11644473600LL);
    struct tm t;
    gmtime_r(&s, &t);
    *st = (SYSTEMTIME){t.tm_year + 1900, t.tm_mon + 1, t.tm_wday, t.tm_mday, t.tm_hour, t.tm_min, t.tm_sec, *ft / 10000 % 1000};
    return 1;
}
static int format(const SYSTEMTIME *st, const char *f, char *out, int n)
{
    struct tm t = {st->sec, st->min, st->hour, st->day, st->month - 1, st->year - 1900, st->dow};
    return (int)strftime(out, n, f, &t) + 1;
}
int GetDateFormatA(int loc, unsigned flags, const SYSTEMTIME *st, const char *f, char *out, int n) { return format(st, flags & 2 ? "%A, %B %-d, %Y" : "%-m/%-d/%Y", out, n); }
int GetTimeFormatA(int loc, unsigned flags, const SYSTEMTIME *st, const char *f, char *out, int n) { return format(st, "%I:%M:%S %p", out, n); }

int HtmlHelpA(void) { return 0; }
int SetParent(void) { return 0; }
int ReleaseCapture(void) { return 1; }
int SendMessageA(void) { return 0; }
