/* Stand-in for the Windows DLLs the program calls through P/Invoke: DiskID.DLL (drive identify
 * data), user32 (SendMessageA, ReleaseCapture) and kernel32 (GetLogicalDrives, GetDriveTypeA).
 * Mapped by <dllmap> in DriverNet.exe.config; built by DriverNet.vbproj with gcc -shared -fPIC.
 * No device and no window manager are rebuilt here:
 *  - DiskID answers as on Windows NT and fills the identify buffer with data derived from this
 *    machine's identity (/etc/machine-id, else /var/lib/dbus/machine-id, else the host name), so
 *    the disk code is stable per machine and differs between machines.
 *  - The window calls do nothing and return 0; there are no drives (GetLogicalDrives = 0).
 * Widths follow the VB declarations under Mono on x86_64 (StdCall is ignored there):
 *  Int32/Integer = int, IntPtr = void*, VB "As Long" = 64-bit. */
#include <stdint.h>
#include <stdio.h>
#include <string.h>
#include <unistd.h>

#define EXPORT __attribute__((visibility("default")))

/* Reads the machine identity into buf (NUL-terminated, trailing white space cut). */
static void machine_identity(char *buf, size_t size)
{
    static const char *files[] = { "/etc/machine-id", "/var/lib/dbus/machine-id" };
    size_t n = 0;
    buf[0] = '\0';
    for (size_t i = 0; i < sizeof files / sizeof files[0] && n == 0; i++) {
        FILE *f = fopen(files[i], "r");
        if (f) {
            n = fread(buf, 1, size - 1, f);
            fclose(f);
        }
        buf[n] = '\0';
        while (n > 0 && (buf[n - 1] == '\n' || buf[n - 1] == '\r' || buf[n - 1] == ' '))
            buf[--n] = '\0';
    }
    if (n == 0 && gethostname(buf, size - 1) == 0)
        buf[size - 1] = '\0';
}

static uint64_t splitmix64(uint64_t *state)
{
    uint64_t z = (*state += 0x9E3779B97F4A7C15ULL);
    z = (z ^ (z >> 30)) * 0xBF58476D1CE4E5B9ULL;
    z = (z ^ (z >> 27)) * 0x94D049BB133111EBULL;
    return z ^ (z >> 31);
}

/* Puts text into identify words [first, first+count) the ATA way: two characters per word,
 * the first one in the high byte, padded with spaces. */
static void put_ata_string(uint16_t *words, int first, int count, const char *text)
{
    size_t len = strlen(text);
    for (int i = 0; i < count; i++) {
        unsigned char hi = (size_t)(2 * i) < len ? (unsigned char)text[2 * i] : ' ';
        unsigned char lo = (size_t)(2 * i + 1) < len ? (unsigned char)text[2 * i + 1] : ' ';
        words[first + i] = (uint16_t)((hi << 8) | lo);
    }
}

/* Fills the 256 identify words: serial number (words 10-19) from a hash of the identity, firmware
 * (23-26) and model (27-46) fixed, every other word from a generator seeded by the identity. */
static void identify_words(uint16_t words[256])
{
    char id[256];
    uint64_t seed = 0xCBF29CE484222325ULL; /* FNV-1a over the identity */
    machine_identity(id, sizeof id);
    for (const char *p = id; *p; p++) {
        seed ^= (unsigned char)*p;
        seed *= 0x100000001B3ULL;
    }
    uint64_t state = seed;
    for (int i = 0; i < 256; i++)
        words[i] = (uint16_t)splitmix64(&state);

    char serial[21];
    snprintf(serial, sizeof serial, "%016llX", (unsigned long long)seed);
    put_ata_string(words, 10, 10, serial);
    put_ata_string(words, 23, 4, "1.0");
    put_ata_string(words, 27, 20, "Linux machine-id disk");
}

/* DiskID.DLL: reads identify data into buffer, one identify word per Int32, at most bufLen
 * (and at most 256) of them. Returns 1 on success, 0 without a buffer. */
static int read_drive(int driveID, int32_t *buffer, int bufLen)
{
    uint16_t words[256];
    (void)driveID;
    if (buffer == NULL || bufLen <= 0)
        return 0;
    identify_words(words);
    for (int i = 0; i < bufLen && i < 256; i++)
        buffer[i] = words[i];
    return 1;
}

EXPORT int IsWinNT(void) { return 1; }

EXPORT int ReadPhysicalDriveInNT(int driveID, int32_t *buffer, int bufLen)
{
    return read_drive(driveID, buffer, bufLen);
}

EXPORT int ReadPhysicalDrive9X(int driveID, int32_t *buffer, int bufLen)
{
    return read_drive(driveID, buffer, bufLen);
}

/* user32: no window manager to talk to. */
EXPORT int SendMessageA(void *hwnd, int msg, int wParam, int lParam)
{
    (void)hwnd; (void)msg; (void)wParam; (void)lParam;
    return 0;
}

EXPORT int ReleaseCapture(void) { return 0; }

/* kernel32: no drive letters here (VB declares both As Long = 64-bit). */
EXPORT int64_t GetLogicalDrives(void) { return 0; }

EXPORT int64_t GetDriveTypeA(const char *root)
{
    (void)root;
    return 0; /* DRIVE_UNKNOWN */
}
