/*
 * Stand-in for the two input calls of Windows' user32 that QFMouseKeys uses, for running on an
 * X display ($DISPLAY) where there is no user32. Mono loads it for the name "user32" as
 * libuser32.so, beside the program or on LD_LIBRARY_PATH.
 *   GetAsyncKeyState(key): high bit set while the key with that Windows key code is down.
 *   mouse_event(flags, ...): presses and releases the left, middle or right button that the
 *   flags name, where the cursor is.
 */
#include <X11/Xlib.h>
#include <X11/keysym.h>
#include <X11/extensions/XTest.h>

static Display *display;

static Display *open_display(void)
{
    if (display == NULL)
        display = XOpenDisplay(NULL);
    return display;
}

/* Windows key code to X keysym; 0 where the key has none here. */
static KeySym keysym_of(int key)
{
    if (key >= 'A' && key <= 'Z')
        return XK_a + (key - 'A');
    if (key >= '0' && key <= '9')
        return XK_0 + (key - '0');
    if (key >= 0x70 && key <= 0x7B)
        return XK_F1 + (key - 0x70);
    if (key >= 0x60 && key <= 0x69)
        return XK_KP_0 + (key - 0x60);
    switch (key) {
    case 0x6A: return XK_KP_Multiply;
    case 0x6B: return XK_KP_Add;
    case 0x6D: return XK_KP_Subtract;
    case 0x6E: return XK_KP_Decimal;
    case 0x6F: return XK_KP_Divide;
    case 0x25: return XK_Left;
    case 0x26: return XK_Up;
    case 0x27: return XK_Right;
    case 0x28: return XK_Down;
    case 0x20: return XK_space;
    case 0x0D: return XK_Return;
    case 0x2E: return XK_Delete;
    case 0x23: return XK_End;
    case 0x90: return XK_Num_Lock;
    case 0x2D: return XK_Insert;
    case 0x24: return XK_Home;
    case 0x21: return XK_Prior;
    case 0x22: return XK_Next;
    }
    return 0;
}

short GetAsyncKeyState(int key)
{
    Display *d = open_display();
    KeySym sym = keysym_of(key);
    char keys[32];
    KeyCode code;

    if (d == NULL || sym == 0)
        return 0;
    code = XKeysymToKeycode(d, sym);
    if (code == 0)
        return 0;
    XQueryKeymap(d, keys);
    if (keys[code / 8] & (1 << (code % 8)))
        return (short)0x8000;
    return 0;
}

static void click(Display *d, unsigned int flags, unsigned int down, unsigned int up, unsigned int button)
{
    if (flags & down)
        XTestFakeButtonEvent(d, button, True, CurrentTime);
    if (flags & up)
        XTestFakeButtonEvent(d, button, False, CurrentTime);
}

void mouse_event(unsigned int flags, unsigned int dx, unsigned int dy, unsigned int data, unsigned long extra)
{
    Display *d = open_display();

    if (d == NULL)
        return;
    click(d, flags, 0x02, 0x04, 1);
    click(d, flags, 0x08, 0x10, 3);
    click(d, flags, 0x20, 0x40, 2);
    XFlush(d);
}
