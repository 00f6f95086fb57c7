/* Stand-in for Windows' user32.dll, for running the program under Mono on X11. Mono's
 * DllImport("user32.dll") loads it as libuser32.so from next to the exe or from LD_LIBRARY_PATH.
 * Mono's WinForms gives every form an outer top-level X window without WM_CLASS and, inside it,
 * the client window whose id is Form.Handle; handles here are X window ids in that sense.
 * A registered hotkey is grabbed on the root window, and when pressed it is delivered to its
 * window as WM_HOTKEY, whichever window has the focus. */
#include <X11/Xlib.h>
#include <X11/Xutil.h>
#include <X11/keysym.h>
#include <pthread.h>
#include <poll.h>

typedef struct { int left, top, right, bottom; } RECT;

static Display *dpy;
static pthread_mutex_t lock = PTHREAD_MUTEX_INITIALIZER;
static int (*prev_handler)(Display *, XErrorEvent *);
static int failed;

/* X errors on this library's own connection mark the call as failed; others go to Mono's handler. */
static int on_error(Display *d, XErrorEvent *e) {
    if (d != dpy) return prev_handler(d, e);
    failed = 1;
    return 0;
}

static void begin(void) {
    pthread_mutex_lock(&lock);
    if (!dpy) dpy = XOpenDisplay(NULL);
    prev_handler = XSetErrorHandler(on_error);
    failed = 0;
}

static int end(void) {
    XSync(dpy, False);
    XSetErrorHandler(prev_handler);
    pthread_mutex_unlock(&lock);
    return !failed;
}

/* The child of the root window that holds w. */
static Window top_level(Window w) {
    Window root, parent, *children;
    unsigned int n;
    while (XQueryTree(dpy, w, &root, &parent, &children, &n)) {
        if (children) XFree(children);
        if (parent == root || parent == None) break;
        w = parent;
    }
    return w;
}

/* The top-level window holding the input focus (under the pointer while focus follows it);
 * for a Mono form, its client window, which is Form.Handle. */
void *GetForegroundWindow(void) {
    Window w, root, parent, *children;
    int revert, i;
    unsigned int n;
    XClassHint hint;
    begin();
    XGetInputFocus(dpy, &w, &revert);
    if (w == PointerRoot)
        XQueryPointer(dpy, DefaultRootWindow(dpy), &root, &w, &i, &i, &i, &i, &n);
    if (w == DefaultRootWindow(dpy)) w = None;
    if (w != None) {
        w = top_level(w);
        if (XGetClassHint(dpy, w, &hint)) {
            XFree(hint.res_name);
            XFree(hint.res_class);
        } else if (XQueryTree(dpy, w, &root, &parent, &children, &n) && children) {
            w = children[0];
            XFree(children);
        }
    }
    if (!end()) w = None;
    return (void *)w;
}

int SetForegroundWindow(void *hwnd) {
    if (!hwnd) return 0;
    begin();
    XRaiseWindow(dpy, top_level((Window)hwnd));
    XSetInputFocus(dpy, (Window)hwnd, RevertToParent, CurrentTime);
    return end();
}

/* The window's rectangle in screen coordinates. */
int GetWindowRect(void *hwnd, RECT *rect) {
    XWindowAttributes a;
    Window child;
    int x, y, ok;
    if (!hwnd) return 0;
    begin();
    ok = XGetWindowAttributes(dpy, (Window)hwnd, &a)
        && XTranslateCoordinates(dpy, (Window)hwnd, a.root, 0, 0, &x, &y, &child);
    if (!end() || !ok) return 0;
    rect->left = x - a.border_width;
    rect->top = y - a.border_width;
    rect->right = x + a.width + a.border_width;
    rect->bottom = y + a.height + a.border_width;
    return 1;
}

/* Hotkeys are kept per window and id; a combination of modifiers (MOD_NOREPEAT aside) and
 * key can be held by one registration only. A key the hotkey tab offers (A-Z, F1-F12) is also
 * grabbed on the root window, with and without Caps Lock and Num Lock; a combination another
 * client has grabbed is refused, as Windows refuses one that is taken. */
#define MOD_ALT 1
#define MOD_CONTROL 2
#define MOD_SHIFT 4
#define MOD_NOREPEAT 0x4000
#define WM_HOTKEY 0x312
static struct { void *hwnd; int id; unsigned int mods, vk, keycode, state; } keys[256];
static int count;
static pthread_t watcher;

static const unsigned int locks[] = { 0, LockMask, Mod2Mask, LockMask | Mod2Mask };

static void ungrab(unsigned int keycode, unsigned int state) {
    int i;
    for (i = 0; i < 4; i++) XUngrabKey(dpy, keycode, state | locks[i], DefaultRootWindow(dpy));
}

/* Waits for the grabbed key presses on this library's connection and posts WM_HOTKEY to the
 * registered window through Mono's own X11 message path: a ClientMessage of type
 * _SWF_PostMessageAtom carrying hwnd, message, wParam and lParam. */
static void *watch(void *unused) {
    struct pollfd p;
    XEvent ev, post;
    int i;
    unsigned int state;
    p.fd = ConnectionNumber(dpy);
    p.events = POLLIN;
    for (;;) {
        /* Events another call's round trip already read wait in Xlib's queue, not on the socket. */
        if (poll(&p, 1, 100) <= 0 && !XQLength(dpy)) continue;
        begin();
        while (XPending(dpy)) {
            XNextEvent(dpy, &ev);
            if (ev.type != KeyPress) continue;
            state = ev.xkey.state & (ShiftMask | ControlMask | Mod1Mask);
            for (i = 0; i < count; i++)
                if (keys[i].keycode == ev.xkey.keycode && keys[i].state == state) {
                    post.xclient.type = ClientMessage;
                    post.xclient.window = (Window)keys[i].hwnd;
                    post.xclient.message_type = XInternAtom(dpy, "_SWF_PostMessageAtom", False);
                    post.xclient.format = 32;
                    post.xclient.data.l[0] = (long)keys[i].hwnd;
                    post.xclient.data.l[1] = WM_HOTKEY;
                    post.xclient.data.l[2] = keys[i].id;
                    post.xclient.data.l[3] = (long)(keys[i].vk << 16 | keys[i].mods);
                    XSendEvent(dpy, (Window)keys[i].hwnd, False, NoEventMask, &post);
                }
        }
        end();
    }
    return unused;
}

int RegisterHotKey(void *hwnd, int id, unsigned int mods, unsigned int vk) {
    int i, ok;
    KeySym sym = vk >= 0x41 && vk <= 0x5A ? XK_a + (vk - 0x41) : vk >= 0x70 && vk <= 0x7B ? XK_F1 + (vk - 0x70) : NoSymbol;
    unsigned int keycode = 0, state = (mods & MOD_ALT ? Mod1Mask : 0) | (mods & MOD_CONTROL ? ControlMask : 0) | (mods & MOD_SHIFT ? ShiftMask : 0);
    begin();
    ok = count < 256;
    for (i = 0; i < count; i++)
        if (keys[i].mods == (mods & ~MOD_NOREPEAT) && keys[i].vk == vk) ok = 0;
    if (ok && sym != NoSymbol && (keycode = XKeysymToKeycode(dpy, sym))) {
        for (i = 0; i < 4; i++)
            XGrabKey(dpy, keycode, state | locks[i], DefaultRootWindow(dpy), True, GrabModeAsync, GrabModeAsync);
        XSync(dpy, False);
        if (failed) {
            ungrab(keycode, state);
            ok = 0;
        }
    }
    if (ok) {
        keys[count].hwnd = hwnd;
        keys[count].id = id;
        keys[count].mods = mods & ~MOD_NOREPEAT;
        keys[count].keycode = keycode;
        keys[count].state = state;
        keys[count++].vk = vk;
        if (keycode && !watcher) pthread_create(&watcher, NULL, watch, NULL);
    }
    end();
    return ok;
}

int UnregisterHotKey(void *hwnd, int id) {
    int i, ok = 0;
    begin();
    for (i = 0; i < count && !ok; i++)
        if (keys[i].hwnd == hwnd && keys[i].id == id) {
            if (keys[i].keycode) ungrab(keys[i].keycode, keys[i].state);
            keys[i] = keys[--count];
            ok = 1;
        }
    end();
    return ok;
}
