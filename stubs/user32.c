/* Stand-in for the Windows user32.dll under Mono: GetAsyncKeyState alone, for the keys that
 * Form1.Timer1_Tick asks about (arrows and Ctrl), answered from the X server's real keyboard
 * state. The build compiles it into libuser32.so beside genogram.exe, where Mono finds it. */
#include <X11/Xlib.h>
#include <X11/keysym.h>

static Display *dpy;

short GetAsyncKeyState(int vKey)
{
    KeySym syms[2] = {0, 0};
    char keys[32];
    int i;

    switch (vKey) {
    case 0x25: syms[0] = XK_Left; break;
    case 0x26: syms[0] = XK_Up; break;
    case 0x27: syms[0] = XK_Right; break;
    case 0x28: syms[0] = XK_Down; break;
    case 0x11: syms[0] = XK_Control_L; syms[1] = XK_Control_R; break;
    default: return 0;
    }
    if (!dpy && !(dpy = XOpenDisplay(NULL)))
        return 0;
    XQueryKeymap(dpy, keys);
    for (i = 0; i < 2 && syms[i]; i++) {
        KeyCode kc = XKeysymToKeycode(dpy, syms[i]);
        /* The high bit set (a negative Short) means the key is down now. */
        if (kc && (keys[kc >> 3] & (1 << (kc & 7))))
            return (short)0x8000;
    }
    return 0;
}
