/* Stand-in for setupapi.dll (libsetupapi.so under Mono), part of a stand-in for the Windows USB
 * stack and the Model 3800 instrument written for this program: it lists one device of the
 * program's interface GUID, or none when MODEL3800_NO_DEVICE is set. */
#include "stand_in.h"

typedef struct {
    uint32_t cbSize;
    GUID InterfaceClassGuid;
    uint32_t Flags;
    uintptr_t Reserved;
} SP_DEVICE_INTERFACE_DATA;

static int device_info_set;

void *SetupDiGetClassDevsA(const GUID *classGuid, const char *enumerator, void *hwndParent,
                           uint32_t flags)
{
    return &device_info_set;
}

BOOL SetupDiEnumDeviceInterfaces(void *set, void *deviceInfoData, const GUID *guid,
                                 uint32_t index, SP_DEVICE_INTERFACE_DATA *data)
{
    if (set != &device_info_set || no_device() || index != 0
        || memcmp(guid, &DEVICE_GUID, sizeof(GUID)) != 0)
        return FALSE;
    data->InterfaceClassGuid = DEVICE_GUID;
    data->Flags = 1; /* SPINT_ACTIVE */
    data->Reserved = 0;
    return TRUE;
}

/* SP_DEVICE_INTERFACE_DETAIL_DATA_A: a 32-bit cbSize, then the path. A call without a buffer
 * only reports the size needed. */
BOOL SetupDiGetDeviceInterfaceDetailA(void *set, SP_DEVICE_INTERFACE_DATA *data, char *detail,
                                      uint32_t detailSize, uint32_t *requiredSize,
                                      void *deviceInfoData)
{
    uint32_t needed = 4 + sizeof(DEVICE_PATH);

    if (requiredSize)
        *requiredSize = needed;
    if (set != &device_info_set || detail == NULL || detailSize < needed)
        return FALSE;
    memcpy(detail + 4, DEVICE_PATH, sizeof(DEVICE_PATH));
    return TRUE;
}

BOOL SetupDiDestroyDeviceInfoList(void *set)
{
    return set == &device_info_set;
}
