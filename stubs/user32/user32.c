/* Stand-in for Windows' user32.dll, for running the program under Mono on X11. Mono's
 * DllImport("user32.dll") loads it as libuser32.so from next to the exe or from LD_LIBRARY_PATH.
 * Mono's WinForms gives every form an outer top-level X window without WM_CLASS and, inside it,
 * the client window whose id is Form.Handle; handles here are X window ids in that sense. */
#include <X11/Xlib.h>
#include <X11/Xutil.h>
#include <pthread.h>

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
 * key can be held by one registration only. */
#define MOD_NOREPEAT 0x4000
static struct { void *hwnd; int id; unsigned int mods, vk; } keys[256];
static int count;

int RegisterHotKey(void *hwnd, int id, unsigned int mods, unsigned int vk) {
    int i, ok;
    pthread_mutex_lock(&lock);
    ok = count < 256;
    for (i = 0; i < count; i++)
        if (keys[i].mods == (mods & ~MOD_NOREPEAT) && keys[i].vk == vk) ok = 0;
    if (ok) {
        keys[count].hwnd = hwnd;
        keys[count].id = id;
        keys[count].mods = mods & ~MOD_NOREPEAT;
        keys[count++].vk = vk;
    }
    pthread_mutex_unlock(&lock);
    return ok;
}

int UnregisterHotKey(void *hwnd, int id) {
    int i, ok = 0;
    pthread_mutex_lock(&lock);
    for (i = 0; i < count && !ok; i++)
        if (keys[i].hwnd == hwnd && keys[i].id == id) {
            keys[i] = keys[--count];
            ok = 1;
        }
    pthread_mutex_unlock(&lock);
    return ok;
}
