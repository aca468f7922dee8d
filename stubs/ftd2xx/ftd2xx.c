/* Stand-in for libftd2xx.so, the USB serial adapter maker's driver library (FTD2XX.DLL on
   Windows), with only the functions that 003 declares. It stands for one attached adapter,
   whose description is the one that FTD2XX_DEVICE holds (none is attached when it is unset).
   Each open and close and each order to DTR, RTS and break is printed as one line on standard
   error; FT_GetModemStatus answers the number in the file that FTD2XX_MODEM_STATUS names. */
#include <stdio.h>
#include <stdlib.h>
#include <string.h>

enum { FT_OK, FT_INVALID_HANDLE, FT_DEVICE_NOT_FOUND };
enum { ADAPTER = 1 };

static int is_open;

static int opened(int handle) { return handle == ADAPTER && is_open; }

static int order(int handle, const char *line)
{
    if (!opened(handle)) return FT_INVALID_HANDLE;
    fprintf(stderr, "%s\n", line);
    return FT_OK;
}

int FT_OpenEx(const char *description, int flags, int *handle)
{
    const char *attached = getenv("FTD2XX_DEVICE");
    if (!attached || strcmp(description, attached) != 0) return FT_DEVICE_NOT_FOUND;
    is_open = 1;
    *handle = ADAPTER;
    fprintf(stderr, "open\n");
    return FT_OK;
}

int FT_Close(int handle)
{
    int status = order(handle, "close");
    is_open = 0;
    return status;
}

int FT_SetBreakOn(int handle) { return order(handle, "break on"); }
int FT_SetDtr(int handle) { return order(handle, "DTR on"); }
int FT_ClrDtr(int handle) { return order(handle, "DTR off"); }
int FT_SetRts(int handle) { return order(handle, "RTS on"); }
int FT_ClrRts(int handle) { return order(handle, "RTS off"); }

int FT_GetModemStatus(int handle, int *status)
{
    if (!opened(handle)) return FT_INVALID_HANDLE;
    const char *name = getenv("FTD2XX_MODEM_STATUS");
    FILE *file = name ? fopen(name, "r") : NULL;
    *status = 0;
    if (file) {
        fscanf(file, "%d", status);
        fclose(file);
    }
    return FT_OK;
}
