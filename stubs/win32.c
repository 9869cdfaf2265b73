/* Stand-in for the parts of the Windows DLLs gdi32 and user32 that frmCalculator calls
 * (AddFontResourceA, RemoveFontResourceA, mouse_event), for Mono on X11. It is not Windows:
 * the font calls only check that the file can be read (fontconfig finds fonts under Mono),
 * and mouse_event clicks through the X server at the pointer's position. */
#include <string.h>
#include <unistd.h>
#include <X11/Xlib.h>

/* 1 when the named font file can be read, 0 when not; backslashes read as slashes. */
static long font_file_readable(const char *name)
{
    char path[4096];
    size_t i;

    if (name == NULL || strlen(name) >= sizeof path)
        return 0;
    for (i = 0; name[i] != '\0'; i++)
        path[i] = name[i] == '\\' ? '/' : name[i];
    path[i] = '\0';
    return access(path, R_OK) == 0 ? 1 : 0;
}

long AddFontResourceA(const char *name) { return font_file_readable(name); }

long RemoveFontResourceA(const char *name) { return font_file_readable(name); }

/* MOUSEEVENTF_LEFTDOWN 0x2, LEFTUP 0x4, RIGHTDOWN 0x8, RIGHTUP 0x10: a press or release of
 * that button, sent to the deepest window under the pointer. */
void mouse_event(int flags, int dx, int dy, int buttons, int extra)
{
    static Display *display;
    static const struct { int flag, type, button; unsigned int state; } map[] = {
        { 0x2, ButtonPress, Button1, 0 }, { 0x4, ButtonRelease, Button1, Button1Mask },
        { 0x8, ButtonPress, Button3, 0 }, { 0x10, ButtonRelease, Button3, Button3Mask },
    };
    Window root, child, window;
    int root_x, root_y, x, y;
    unsigned int mask;
    size_t i;

    (void)dx; (void)dy; (void)buttons; (void)extra;
    if (display == NULL && (display = XOpenDisplay(NULL)) == NULL)
        return;
    window = DefaultRootWindow(display);
    while (XQueryPointer(display, window, &root, &child, &root_x, &root_y, &x, &y, &mask) && child != None)
        window = child;

    for (i = 0; i < sizeof map / sizeof map[0]; i++) {
        XEvent event;

        if (!(flags & map[i].flag))
            continue;
        memset(&event, 0, sizeof event);
        event.xbutton.type = map[i].type;
        event.xbutton.display = display;
        event.xbutton.window = window;
        event.xbutton.root = root;
        event.xbutton.x = x;
        event.xbutton.y = y;
        event.xbutton.x_root = root_x;
        event.xbutton.y_root = root_y;
        event.xbutton.state = map[i].state;
        event.xbutton.button = map[i].button;
        event.xbutton.same_screen = True;
        event.xbutton.time = CurrentTime;
        XSendEvent(display, window, True, map[i].type == ButtonPress ? ButtonPressMask : ButtonReleaseMask, &event);
    }
    XFlush(display);
}
