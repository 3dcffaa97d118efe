/* Stand-in for the Windows desktop calls that the programs import from user32.
 * It is not Windows: it asks X, on its own connection to DISPLAY, opened at first use.
 * The foreground window is the window that has the X input focus, and a window's process
 * is the one that the X server's X-Resource extension reports for the window's client.
 * Built by the build into bin/libuser32.so and mapped for "user32" and "user32.dll" by a
 * dllmap in each program's .exe.config. */
#include <stdint.h>
#include <X11/Xlib.h>
#include <X11/extensions/XRes.h>

static Display *display;
static int failed;

/* A handle that names no window gives an X error: it is noted, and does not end the program. */
static int note_error(Display *d, XErrorEvent *e) { failed = 1; return 0; }

static Display *desktop(void) {
    if (!display) display = XOpenDisplay(NULL);
    return display;
}

int SetForegroundWindow(intptr_t hwnd) {
    if (!hwnd || !desktop()) return 0;
    int (*handler)(Display *, XErrorEvent *) = XSetErrorHandler(note_error);
    failed = 0;
    XSetInputFocus(display, (Window)hwnd, RevertToParent, CurrentTime);
    XSync(display, False);
    XSetErrorHandler(handler);
    return !failed;
}

/* The window with the input focus, or 0 when the focus is None or PointerRoot. */
intptr_t GetForegroundWindow(void) {
    Window focus = None;
    int revert;
    if (desktop()) XGetInputFocus(display, &focus, &revert);
    return focus == PointerRoot ? 0 : (intptr_t)focus;
}

int IsWindowVisible(int hwnd) { return hwnd != 0; }
int GetParent(int hwnd) { return 0; }
int GetWindow(int hwnd, int cmd) { return 0; }
int GetWindowLongA(int hwnd, int index) { return 0; }

/* The process id of the window's X client, or 0 when it is unknown. Windows returns the
 * thread id; here the process id serves as that value. */
int GetWindowThreadProcessId(intptr_t hwnd, int *pid) {
    XResClientIdSpec spec = { (XID)hwnd, XRES_CLIENT_ID_PID_MASK };
    XResClientIdValue *ids = NULL;
    long count = 0;
    int id = 0;
    if (hwnd && desktop()) {
        int (*handler)(Display *, XErrorEvent *) = XSetErrorHandler(note_error);
        if (XResQueryClientIds(display, 1, &spec, &count, &ids) == Success)
            for (long i = 0; i < count; i++)
                if (XResGetClientIdType(&ids[i]) == XRES_CLIENT_ID_PID && XResGetClientPid(&ids[i]) > 0)
                    id = XResGetClientPid(&ids[i]);
        XResClientIdsDestroy(count, ids);
        XSetErrorHandler(handler);
    }
    if (pid) *pid = id;
    return id;
}

/* No caret to report. */
int GetGUIThreadInfo(int thread, void *info) { return 0; }
int ClientToScreen(intptr_t hwnd, void *point) { return 1; }
