/* Stand-in for winusb.dll (libwinusb.so under Mono) and for the Model 3800 instrument behind
 * it, part of a stand-in for the Windows USB stack written for this program. The instrument
 * keeps its bytes, words, strings and flash slots here and answers the protocol of comm.vb:
 * one 32-byte packet on the interrupt-OUT pipe, one reply read from the bulk-IN pipe. A read
 * with no reply pending fails at once. */
#include "stand_in.h"

#define PIPE_TRANSFER_TIMEOUT 3
#define INTERRUPT_OUT 0x01
#define BULK_IN 0x82
#define PACKET 32
#define TEXT_MAX (PACKET - 3) /* the text of a D7 packet */
#define REPLY_TEXT 19         /* the text of an E2 reply */

typedef struct {
    uint8_t bLength, bDescriptorType, bInterfaceNumber, bAlternateSetting, bNumEndpoints,
        bInterfaceClass, bInterfaceSubClass, bInterfaceProtocol, iInterface;
} USB_INTERFACE_DESCRIPTOR;

typedef struct {
    int32_t PipeType; /* USBD_PIPE_TYPE: 2 bulk, 3 interrupt */
    uint8_t PipeId;
    uint16_t MaximumPacketSize;
    uint8_t Interval;
} WINUSB_PIPE_INFORMATION;

static const WINUSB_PIPE_INFORMATION pipes[] = {
    { 3, INTERRUPT_OUT, 64, 1 },
    { 2, BULK_IN, 64, 0 },
};

static int interface_handle;

/* The instrument's memory. Saved to and loaded from a flash slot: bytes 0-95, words 0-39,
 * strings 100-171. */
static uint8_t bytes[256];
static uint16_t words[256];
static char strings[256][TEXT_MAX + 1];

static struct {
    uint8_t bytes[96];
    uint16_t words[40];
    char strings[72][TEXT_MAX + 1];
} flash[256];

static uint8_t reply[64];
static uint32_t reply_len; /* 0: nothing to answer */

__attribute__((constructor)) static void power_on(void)
{
    bytes[197] = 1; /* interface in computer control */
    for (int i = 0; i < 256; i++)
        words[i] = 0x8000; /* 0 V */
    for (int s = 0; s < 256; s++)
        for (int i = 0; i < 40; i++)
            flash[s].words[i] = 0x8000;
}

/* n ASCII hex characters, or -1 */
static int hex(const uint8_t *s, int n)
{
    int v = 0;
    for (int i = 0; i < n; i++) {
        int c = s[i], d;
        if (c >= '0' && c <= '9')
            d = c - '0';
        else if ((c | 0x20) >= 'a' && (c | 0x20) <= 'f')
            d = (c | 0x20) - 'a' + 10;
        else
            return -1;
        v = v * 16 + d;
    }
    return v;
}

static void put_hex(uint8_t *d, unsigned v, int n)
{
    while (n--) {
        d[n] = "0123456789ABCDEF"[v & 15];
        v >>= 4;
    }
}

/* p holds one packet, zero padded to PACKET + 1 bytes. */
static void answer(const uint8_t *p)
{
    int pos = hex(p + 1, 2), v;
    size_t n;

    reply_len = 0;
    if (pos < 0)
        return;
    memset(reply, 0, sizeof reply);
    put_hex(reply + 1, pos, 2);
    switch (p[0]) {
    case 0xD0: /* get byte */
        reply[0] = 0xE0;
        put_hex(reply + 3, bytes[pos], 2);
        reply_len = 6;
        break;
    case 0xD1: /* get word */
        reply[0] = 0xE1;
        put_hex(reply + 3, words[pos], 4);
        reply_len = 8;
        break;
    case 0xD2: /* get string */
        reply[0] = 0xE2;
        n = strlen(strings[pos]);
        memcpy(reply + 3, strings[pos], n < REPLY_TEXT ? n : REPLY_TEXT);
        reply_len = 24;
        break;
    case 0xD5: /* set byte */
        if ((v = hex(p + 3, 2)) < 0)
            return;
        bytes[pos] = v;
        reply[0] = 0xE5;
        put_hex(reply + 3, v, 2);
        reply_len = 6;
        break;
    case 0xD6: /* set word */
        if ((v = hex(p + 3, 4)) < 0)
            return;
        words[pos] = v;
        reply[0] = 0xE6;
        put_hex(reply + 3, v, 4);
        reply_len = 8;
        break;
    case 0xD7: /* set string */
        n = strnlen((const char *)p + 3, TEXT_MAX);
        memcpy(strings[pos], p + 3, n);
        strings[pos][n] = 0;
        reply[0] = 0xE7;
        memcpy(reply + 3, p + 3, n);
        reply_len = 3 + n + 2;
        break;
    case 0xD8: /* run routine */
        switch (pos) {
        case 0x00: /* load the slot of byte 196 */
            memcpy(bytes, flash[bytes[196]].bytes, sizeof flash[0].bytes);
            memcpy(words, flash[bytes[196]].words, sizeof flash[0].words);
            memcpy(strings[100], flash[bytes[196]].strings, sizeof flash[0].strings);
            break;
        case 0x01: /* save to the slot of byte 196 */
            memcpy(flash[bytes[196]].bytes, bytes, sizeof flash[0].bytes);
            memcpy(flash[bytes[196]].words, words, sizeof flash[0].words);
            memcpy(flash[bytes[196]].strings, strings[100], sizeof flash[0].strings);
            break;
        case 0x04: case 0x05: case 0x06: /* calibrations */
            break;
        default:
            return;
        }
        reply[0] = 0xE8;
        reply_len = 4;
        break;
    }
}

BOOL WinUsb_Initialize(void *deviceHandle, void **interfaceHandle)
{
    if (deviceHandle != DEVICE_HANDLE)
        return FALSE;
    *interfaceHandle = &interface_handle;
    return TRUE;
}

BOOL WinUsb_Free(void *interfaceHandle)
{
    return interfaceHandle == &interface_handle;
}

BOOL WinUsb_QueryInterfaceSettings(void *interfaceHandle, uint8_t alternate,
                                   USB_INTERFACE_DESCRIPTOR *descriptor)
{
    if (interfaceHandle != &interface_handle || alternate != 0)
        return FALSE;
    memset(descriptor, 0, sizeof *descriptor);
    descriptor->bLength = sizeof *descriptor;
    descriptor->bDescriptorType = 4; /* interface */
    descriptor->bNumEndpoints = sizeof pipes / sizeof pipes[0];
    descriptor->bInterfaceClass = 0xFF; /* vendor specific */
    return TRUE;
}

BOOL WinUsb_QueryPipe(void *interfaceHandle, uint8_t alternate, uint8_t index,
                      WINUSB_PIPE_INFORMATION *pipe)
{
    if (interfaceHandle != &interface_handle || alternate != 0
        || index >= sizeof pipes / sizeof pipes[0])
        return FALSE;
    *pipe = pipes[index];
    return TRUE;
}

BOOL WinUsb_SetPipePolicy(void *interfaceHandle, uint8_t pipeId, uint32_t policy,
                          uint32_t length, void *value)
{
    return interfaceHandle == &interface_handle && (pipeId == INTERRUPT_OUT || pipeId == BULK_IN)
        && policy == PIPE_TRANSFER_TIMEOUT && length == 4 && value != NULL;
}

BOOL WinUsb_WritePipe(void *interfaceHandle, uint8_t pipeId, const uint8_t *buffer,
                      uint32_t length, uint32_t *transferred, void *overlapped)
{
    uint8_t packet[PACKET + 1] = { 0 };

    *transferred = 0;
    if (interfaceHandle != &interface_handle || pipeId != INTERRUPT_OUT)
        return FALSE;
    memcpy(packet, buffer, length < PACKET ? length : PACKET);
    answer(packet);
    *transferred = length;
    return TRUE;
}

BOOL WinUsb_ReadPipe(void *interfaceHandle, uint8_t pipeId, uint8_t *buffer, uint32_t length,
                     uint32_t *transferred, void *overlapped)
{
    *transferred = 0;
    if (interfaceHandle != &interface_handle || pipeId != BULK_IN || reply_len == 0)
        return FALSE;
    *transferred = length < reply_len ? length : reply_len;
    memcpy(buffer, reply, *transferred);
    reply_len = 0;
    return TRUE;
}
