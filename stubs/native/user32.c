/* Stand-in for the Windows user32.dll (FindWindow, GetWindowRect), built as libuser32.so so that
 * Mono loads it for "user32.dll". It looks windows up on the X server named by DISPLAY. */
#include <X11/Xlib.h>
#include <X11/Xutil.h>
#include <string.h>
#include <stdint.h>

typedef struct { int32_t left, top, right, bottom; } RECT;

static Display *display(void)
{
    static Display *d;
    if (!d) d = XOpenDisplay(NULL);
    return d;
}

static Window find_title(Display *d, Window w, const char *title)
{
    Window root, parent, *children = NULL, found = 0;
    unsigned int n = 0, i;
    char *name = NULL;
    if (XFetchName(d, w, &name) && name) {
        int same = strcmp(name, title) == 0;
        XFree(name);
        if (same) return w;
    }
    if (!XQueryTree(d, w, &root, &parent, &children, &n)) return 0;
    for (i = 0; i < n && !found; i++) found = find_title(d, children[i], title);
    if (children) XFree(children);
    return found;
}

void *FindWindow(const char *class_name, const char *title)
{
    Display *d = display();
    (void)class_name;
    if (!d || !title) return NULL;
    return (void *)(uintptr_t)find_title(d, DefaultRootWindow(d), title);
}

int GetWindowRect(void *hwnd, RECT *rect)
{
    Display *d = display();
    XWindowAttributes a;
    Window child;
    int x, y;
    if (!d || !hwnd || !XGetWindowAttributes(d, (Window)(uintptr_t)hwnd, &a)) return 0;
    XTranslateCoordinates(d, (Window)(uintptr_t)hwnd, a.root, 0, 0, &x, &y, &child);
    rect->left = x - a.border_width;
    rect->top = y - a.border_width;
    rect->right = x + a.width + a.border_width;
    rect->bottom = y + a.height + a.border_width;
    return 1;
}
