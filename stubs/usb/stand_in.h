/* Stand-in for the Windows USB stack and the Model 3800 instrument, written for this program
 * so that it runs under Mono on Linux. This header holds what the four stand-in libraries
 * share: the one device they present and the variable that hides it. */
#ifndef STAND_IN_H
#define STAND_IN_H

#include <stdint.h>
#include <stdlib.h>
#include <string.h>

typedef int BOOL;
#define TRUE 1
#define FALSE 0

typedef struct {
    uint32_t Data1;
    uint16_t Data2, Data3;
    uint8_t Data4[8];
} GUID;

/* The device interface GUID of src/frmMain.vb and the path of the one device of it. */
static const GUID DEVICE_GUID = { 0x9413553c, 0x6004, 0x4109,
                                  { 0xbe, 0xab, 0x58, 0x23, 0xe0, 0x7a, 0xb7, 0xad } };
#define DEVICE_PATH "\\\\?\\usb#vid_0000&pid_3800#0001#{9413553c-6004-4109-beab-5823e07ab7ad}"

/* What CreateFile hands out for that path and WinUsb_Initialize accepts. Mono closes a
 * SafeFileHandle through its own table of file descriptors, where this value, far from any
 * real descriptor, is not found, so nothing is closed. */
#define DEVICE_HANDLE ((void *)(intptr_t)0x38003800)

/* MODEL3800_NO_DEVICE set to anything but "" or "0" means no device is attached. */
static inline int no_device(void)
{
    const char *v = getenv("MODEL3800_NO_DEVICE");
    return v && *v && strcmp(v, "0") != 0;
}

#endif
