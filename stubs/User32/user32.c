/*
 * Stand-in for user32's GetKeyState, which clsHotkey (001) calls for the modifier keys while a key-down message
 * passes its message filter. Windows' user32 can't be had here: this reads the keyboard of the X display the
 * program runs on (DISPLAY). MELVANIA.Core.dll.config maps the call here under Mono; 001_MELVANIA/src/App.vbproj
 * builds it as libMelvaniaUser32.so.
 */
#include <X11/Xlib.h>
#include <X11/keysym.h>

static Display *s_objDisplay;

/* As in user32: negative (high bit set) while the virtual key is down. */
short GetKeyState(int intVirtualKey)
{
    KeySym arrKeySyms[2] = { NoSymbol, NoSymbol };
    char bytKeys[32];
    int intIndex;

    switch (intVirtualKey) {
    case 16: arrKeySyms[0] = XK_Shift_L; arrKeySyms[1] = XK_Shift_R; break;     /* VK_SHIFT */
    case 17: arrKeySyms[0] = XK_Control_L; arrKeySyms[1] = XK_Control_R; break; /* VK_CONTROL */
    case 18: arrKeySyms[0] = XK_Alt_L; arrKeySyms[1] = XK_Alt_R; break;         /* VK_MENU */
    case 91: arrKeySyms[0] = XK_Super_L; break;                                 /* VK_LWIN */
    default: return 0;
    }
    if (s_objDisplay == NULL) s_objDisplay = XOpenDisplay(NULL);
    if (s_objDisplay == NULL) return 0;
    XQueryKeymap(s_objDisplay, bytKeys);
    for (intIndex = 0; intIndex < 2; intIndex++) {
        KeyCode bytCode = arrKeySyms[intIndex] == NoSymbol ? 0 : XKeysymToKeycode(s_objDisplay, arrKeySyms[intIndex]);
        if (bytCode != 0 && (bytKeys[bytCode / 8] & (1 << (bytCode % 8)))) return (short)0x8000;
    }
    return 0;
}
