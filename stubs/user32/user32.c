/*
 * Stand-in for Windows' user32, for the program under Mono on X11.
 * Only the functions that the program and the Logger32 stand-in call are here. Messages travel
 * as the X ClientMessage that Mono's WinForms turns into a WndProc call (_SWF_PostMessageAtom),
 * so they reach a control in any process on the display. Without a display each returns 0.
 */
#include <X11/Xlib.h>
#include <X11/Xatom.h>
#include <string.h>

#define WM_SETTEXT 0x000C
#define WM_CHAR 0x0102

static Display *display;

static Display *open_display(void)
{
    if (!display)
        display = XOpenDisplay(NULL);
    return display;
}

static int post(Display *d, long hwnd, long msg, long wparam, long lparam)
{
    XEvent ev;
    memset(&ev, 0, sizeof ev);
    ev.xclient.type = ClientMessage;
    ev.xclient.window = (Window)hwnd;
    ev.xclient.message_type = XInternAtom(d, "_SWF_PostMessageAtom", False);
    ev.xclient.format = 32;
    ev.xclient.data.l[0] = hwnd;
    ev.xclient.data.l[1] = msg;
    ev.xclient.data.l[2] = wparam;
    ev.xclient.data.l[3] = lparam;
    return XSendEvent(d, (Window)hwnd, False, NoEventMask, &ev) != 0;
}

/* The handle of the open window titled title (class ignored): Mono's handle of a form is the
 * first child of the X window that carries its title. */
long FindWindowA(const char *class_name, const char *title)
{
    Display *d = open_display();
    Window root, parent, *children = NULL, *inner = NULL, found = 0;
    unsigned int count, inner_count;
    (void)class_name;
    if (!d || !title || !XQueryTree(d, DefaultRootWindow(d), &root, &parent, &children, &count))
        return 0;
    for (unsigned int i = 0; i < count && !found; i++) {
        char *name = NULL;
        if (XFetchName(d, children[i], &name) && name && strcmp(name, title) == 0
            && XQueryTree(d, children[i], &root, &parent, &inner, &inner_count)) {
            found = inner_count > 0 ? inner[0] : children[i];
            if (inner)
                XFree(inner);
        }
        if (name)
            XFree(name);
    }
    if (children)
        XFree(children);
    return (long)found;
}

/* One number for one string on the whole display: the X atom of the string, in 0xC000..0xFFFF. */
long RegisterWindowMessageA(const char *s)
{
    Display *d = open_display();
    if (!d || !s)
        return 0;
    return 0xC000 | (long)(XInternAtom(d, s, False) & 0x3FFF);
}

long PostMessageA(long hwnd, long msg, long wparam, long lparam)
{
    Display *d = open_display();
    if (!d || !hwnd)
        return 0;
    int sent = post(d, hwnd, msg, wparam, lparam);
    XFlush(d);
    return sent;
}

/* WM_SETTEXT replaces the whole text of the box: what this library typed there before (its
 * length is kept in a property of the window) is deleted with backspaces, then the new text is
 * typed, since Mono's text boxes ignore WM_SETTEXT. Mono loses a backspace where a line wraps, so
 * twice as many are sent; those left over find nothing to delete. Any other message is posted. */
long SendMessageA(long hwnd, long msg, long wparam, const char *text)
{
    Display *d = open_display();
    if (!d || !hwnd)
        return 0;
    if (msg != WM_SETTEXT)
        return PostMessageA(hwnd, msg, wparam, (long)text);
    Atom length_atom = XInternAtom(d, "_USER32_SETTEXT_LENGTH", False), type;
    int format;
    unsigned long items, after, length = 0;
    unsigned char *value = NULL;
    if (XGetWindowProperty(d, (Window)hwnd, length_atom, 0, 1, False, XA_CARDINAL, &type, &format,
                           &items, &after, &value) == Success && value) {
        if (items == 1)
            length = *(unsigned long *)value;
        XFree(value);
    }
    for (unsigned long i = 0; i < 2 * length; i++)
        post(d, hwnd, WM_CHAR, 8, 0);
    unsigned long typed = text ? strlen(text) : 0;
    for (unsigned long i = 0; i < typed; i++)
        post(d, hwnd, WM_CHAR, (unsigned char)text[i], 0);
    XChangeProperty(d, (Window)hwnd, length_atom, XA_CARDINAL, 32, PropModeReplace,
                    (unsigned char *)&typed, 1);
    XFlush(d);
    return 1;
}
