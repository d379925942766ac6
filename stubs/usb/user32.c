/* Stand-in for user32.dll (libuser32.so under Mono), part of a stand-in for the Windows USB
 * stack and the Model 3800 instrument written for this program: device notifications are
 * accepted and never sent. */
#include "stand_in.h"

void *RegisterDeviceNotificationA(void *recipient, void *filter, uint32_t flags)
{
    return (void *)1;
}

BOOL UnregisterDeviceNotification(void *handle)
{
    return handle == (void *)1;
}
