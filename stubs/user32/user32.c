/* Stand-in for Windows' user32.dll under Mono: the window functions NortaRex declares, doing
   nothing and answering success. Mapped for "user32" and "user32.dll" in NortaRex's .config. */
#include <stdint.h>

int GetSystemMenu(int hwnd, int bRevert) { return 1; }
int AppendMenuA(int hMenu, int wFlags, int wIDNewItem, const char *lpNewItem) { return 1; }
int64_t SetParent(intptr_t hWndChild, intptr_t hWndNewParent) { return 1; }
int64_t SetWindowLongA(intptr_t hwnd, int nIndex, int64_t dwNewLong) { return 1; }
int MoveWindow(intptr_t hwnd, int x, int y, int cx, int cy, int repaint) { return 1; }
int PostMessageA(intptr_t hwnd, int msg, int64_t wParam, int64_t lParam) { return 1; }
int64_t SetForegroundWindow(intptr_t hWnd) { return 1; }
