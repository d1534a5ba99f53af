/* Stand-in for FTDI's D2XX driver (a device) behind ENTTEC's DMX interfaces: a device is there
   when TRACKSKULL_DMX names a log file. Each FT_Write goes to that log as one line of hex
   bytes ("W n: .."), each break as "BREAK"; the line settings are accepted as they come. */
#include <stdio.h>
#include <stdlib.h>

#define FT_OK 0
#define FT_DEVICE_NOT_FOUND 2
#define FT_INVALID_HANDLE 1

int FT_Open(int device, void **handle) {
    const char *log = getenv("TRACKSKULL_DMX");
    if (!log || !*log || device != 0) return FT_DEVICE_NOT_FOUND;
    FILE *f = fopen(log, "a");
    if (!f) return FT_DEVICE_NOT_FOUND;
    *handle = f;
    return FT_OK;
}

int FT_Close(void *handle) {
    if (!handle) return FT_INVALID_HANDLE;
    fclose((FILE *)handle);
    return FT_OK;
}

int FT_ResetDevice(void *h) { return h ? FT_OK : FT_INVALID_HANDLE; }
int FT_SetBaudRate(void *h, unsigned baud) { return h ? FT_OK : FT_INVALID_HANDLE; }
int FT_SetDataCharacteristics(void *h, unsigned char bits, unsigned char stops, unsigned char parity) { return h ? FT_OK : FT_INVALID_HANDLE; }
int FT_SetFlowControl(void *h, unsigned short flow, unsigned char xon, unsigned char xoff) { return h ? FT_OK : FT_INVALID_HANDLE; }
int FT_ClrRts(void *h) { return h ? FT_OK : FT_INVALID_HANDLE; }
int FT_Purge(void *h, unsigned mask) { return h ? FT_OK : FT_INVALID_HANDLE; }
int FT_SetBreakOff(void *h) { return h ? FT_OK : FT_INVALID_HANDLE; }

int FT_SetBreakOn(void *h) {
    if (!h) return FT_INVALID_HANDLE;
    fputs("BREAK\n", (FILE *)h);
    return FT_OK;
}

int FT_Write(void *h, const unsigned char *buf, unsigned len, unsigned *written) {
    if (!h) return FT_INVALID_HANDLE;
    FILE *f = (FILE *)h;
    fprintf(f, "W %u:", len);
    for (unsigned i = 0; i < len; i++) fprintf(f, " %02x", buf[i]);
    fputc('\n', f);
    fflush(f);
    *written = len;
    return FT_OK;
}
