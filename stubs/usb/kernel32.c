/* Stand-in for kernel32.dll (libkernel32.so under Mono), part of a stand-in for the Windows USB
 * stack and the Model 3800 instrument written for this program: CreateFile opens only the path
 * of the one device, and only while it is attached. */
#include <strings.h>
#include "stand_in.h"

void *CreateFileA(const char *name, uint32_t access, uint32_t shareMode, void *security,
                  uint32_t creation, uint32_t flags, void *templateFile)
{
    if (name == NULL || no_device() || strcasecmp(name, DEVICE_PATH) != 0)
        return (void *)(intptr_t)-1; /* INVALID_HANDLE_VALUE */
    return DEVICE_HANDLE;
}
