/* Stand-in for Windows' user32 keybd_event, built into libuser32.so. A PrintScreen key-down puts
   a picture of the whole screen on the clipboard, as Windows does: on X, the root window as
   image/png on the CLIPBOARD selection. xclip stays in the background to own the selection. */
#include <stdlib.h>

#define VK_SNAPSHOT 0x2C
#define KEYEVENTF_KEYUP 2

void keybd_event(unsigned char bVk, unsigned char bScan, int dwFlags, void *dwExtraInfo)
{
    if (bVk == VK_SNAPSHOT && !(dwFlags & KEYEVENTF_KEYUP))
        system("import -window root png:- | xclip -selection clipboard -t image/png >/dev/null 2>&1");
}
