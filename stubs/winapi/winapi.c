/*
 * STAND-IN for the Windows DLLs user32.dll and kernel32.dll, for the SnippingTool (004) under Mono
 * on Linux/X11. Built with cc and libX11 into libwinapi.so by SnippingTool.vbproj; the program's
 * app.config maps "user32", "user32.dll" and "kernel32.dll" to it with <dllmap os="!windows">.
 *
 * Only the functions that the program declares are here:
 * - window functions on X11 (own display connection): GetForegroundWindow gives the focused
 *   top-level window (the window manager's _NET_ACTIVE_WINDOW, else the X input focus, else with
 *   focus "PointerRoot" the top-level window under the pointer); GetWindowRect its rectangle on the
 *   screen; SetForegroundWindow raises a window and gives it the input focus; SetFocus focuses it.
 *   Mono's Control.Handle is an X window inside the top-level one; the handles given to
 *   SetForegroundWindow are kept, so that GetForegroundWindow answers with the program's own
 *   handle when its window is the focused one (as Windows answers with the form's handle).
 * - the low-level keyboard hook is a plain stand-in: SetWindowsHookExW gives a handle and never
 *   calls the hook procedure (no keys are delivered), UnhookWindowsHookEx succeeds, CallNextHookEx
 *   returns 0; GetModuleHandleW(NULL) gives the handle of the running program.
 */
#include <X11/Xlib.h>
#include <X11/Xatom.h>
#include <dlfcn.h>
#include <stdint.h>
#include <string.h>

typedef struct { int32_t left, top, right, bottom; } RECT;

static Display *dpy;
static int failed;
#define KEEP 32
static Window kept[KEEP];
static int nkept;

static int ignore_error(Display *d, XErrorEvent *e) { (void)d; (void)e; failed = 1; return 0; }

static XErrorHandler begin(void)
{
    if (!dpy) dpy = XOpenDisplay(NULL);
    failed = 0;
    return XSetErrorHandler(ignore_error);
}

static void end(XErrorHandler old)
{
    if (dpy) XSync(dpy, False);
    XSetErrorHandler(old);
}

/* The child of the root window that holds w (the window manager's frame, if there is one). */
static Window toplevel(Window w)
{
    Window root, parent, *children;
    unsigned int n;
    while (w) {
        failed = 0;
        if (!XQueryTree(dpy, w, &root, &parent, &children, &n)) return 0;
        XSync(dpy, False);
        if (failed) return 0;
        if (children) XFree(children);
        if (parent == root || parent == 0) return w;
        w = parent;
    }
    return 0;
}

static Window focused_toplevel(void)
{
    Window root = DefaultRootWindow(dpy), w = 0, child;
    Atom type, active = XInternAtom(dpy, "_NET_ACTIVE_WINDOW", True);
    int format, revert, rx, ry, x, y;
    unsigned long n, rest;
    unsigned char *data = NULL;
    unsigned int mask;
    if (active != None && XGetWindowProperty(dpy, root, active, 0, 1, False, XA_WINDOW, &type, &format,
            &n, &rest, &data) == Success && data) {
        if (n == 1) w = *(Window *)data;
        XFree(data);
    }
    if (!w) {
        XGetInputFocus(dpy, &w, &revert);
        if (w == PointerRoot || w == root) {
            w = 0;
            if (XQueryPointer(dpy, root, &root, &child, &rx, &ry, &x, &y, &mask)) w = child;
        }
    }
    return w == None ? 0 : toplevel(w);
}

static void keep(Window w)
{
    int i;
    for (i = 0; i < nkept && kept[i] != w; i++) ;
    if (i == nkept && nkept < KEEP) nkept++;
    if (i == KEEP) i = KEEP - 1;
    memmove(kept + 1, kept, i * sizeof(Window));
    kept[0] = w;
}

intptr_t GetForegroundWindow(void)
{
    XErrorHandler old = begin();
    Window top = 0, result = 0;
    int i;
    if (dpy) {
        top = focused_toplevel();
        result = top;
        for (i = 0; top && i < nkept; i++)
            if (toplevel(kept[i]) == top) { result = kept[i]; break; }
    }
    end(old);
    return (intptr_t)result;
}

int GetWindowRect(intptr_t hwnd, RECT *r)
{
    XErrorHandler old = begin();
    XWindowAttributes a;
    Window top, child;
    int ok = 0, x, y;
    if (dpy && (top = toplevel((Window)hwnd)) && XGetWindowAttributes(dpy, top, &a)) {
        XTranslateCoordinates(dpy, top, a.root, -a.border_width, -a.border_width, &x, &y, &child);
        XSync(dpy, False);
        if (!failed) {
            r->left = x; r->top = y;
            r->right = x + a.width + 2 * a.border_width; r->bottom = y + a.height + 2 * a.border_width;
            ok = 1;
        }
    }
    end(old);
    return ok;
}

int SetForegroundWindow(intptr_t hwnd)
{
    XErrorHandler old = begin();
    Window top;
    int ok = 0;
    if (dpy && (top = toplevel((Window)hwnd))) {
        keep((Window)hwnd);
        XRaiseWindow(dpy, top);
        XSetInputFocus(dpy, (Window)hwnd, RevertToPointerRoot, CurrentTime);
        XSync(dpy, False);
        ok = !failed;
    }
    end(old);
    return ok;
}

int64_t SetFocus(int64_t hwnd)
{
    XErrorHandler old = begin();
    Window prev = 0;
    int revert;
    if (dpy) {
        XGetInputFocus(dpy, &prev, &revert);
        if (prev == PointerRoot) prev = 0;
        XSetInputFocus(dpy, (Window)hwnd, RevertToPointerRoot, CurrentTime);
    }
    end(old);
    return failed ? 0 : (int64_t)prev;
}

static int hooks;

intptr_t SetWindowsHookExW(int idHook, void *lpfn, void *hMod, uint32_t dwThreadId)
{
    (void)idHook; (void)hMod; (void)dwThreadId;
    return lpfn ? (intptr_t)++hooks : 0;
}

uint32_t UnhookWindowsHookEx(intptr_t hhk) { return hhk != 0; }

intptr_t CallNextHookEx(intptr_t hhk, int nCode, intptr_t wParam, void *lParam)
{
    (void)hhk; (void)nCode; (void)wParam; (void)lParam;
    return 0;
}

intptr_t GetModuleHandleW(const uint16_t *lpModuleName)
{
    return lpModuleName ? 0 : (intptr_t)dlopen(NULL, RTLD_LAZY);
}
