/* Stand-in for the Windows desktop calls that the programs import from user32.
 * It is not Windows: it knows only the foreground window it was last given.
 * Built by the build into bin/libuser32.so and mapped for "user32" and
 * "user32.dll" by a dllmap in each program's .exe.config. */
#include <stdint.h>

static intptr_t foreground;

int SetForegroundWindow(intptr_t hwnd) { foreground = hwnd; return 1; }
intptr_t GetForegroundWindow(void) { return foreground; }
int IsWindowVisible(int hwnd) { return hwnd != 0; }
int GetParent(int hwnd) { return 0; }
int GetWindow(int hwnd, int cmd) { return 0; }
int GetWindowLongA(int hwnd, int index) { return 0; }

/* A window has no process or thread here, and no caret to report. */
int GetWindowThreadProcessId(intptr_t hwnd, int *pid) { if (pid) *pid = 0; return 0; }
int GetGUIThreadInfo(int thread, void *info) { return 0; }
int ClientToScreen(intptr_t hwnd, void *point) { return 1; }
