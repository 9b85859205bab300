/* user32 for Mono: a small stand-in for the one Windows function xrSpawner declares from
   user32.dll, GetAsyncKeyState, for the one key it asks about, F6. The state is read from the
   X server's whole keyboard with XQueryKeymap, so it does not depend on which window has the
   focus. Built as libuser32.so beside xrSpawner.exe, where Mono finds "user32". */
#include <X11/Xlib.h>
#include <X11/keysym.h>

#define VK_F6 0x75

int GetAsyncKeyState(int vkey)
{
    static Display *display;
    char keys[32];
    KeyCode code;

    if (vkey != VK_F6)
        return 0;
    if (!display && !(display = XOpenDisplay(NULL)))
        return 0;
    code = XKeysymToKeycode(display, XK_F6);
    XQueryKeymap(display, keys);
    /* the most significant bit of the SHORT: the key is down now */
    return (keys[code / 8] & (1 << (code % 8))) ? 0x8000 : 0;
}
