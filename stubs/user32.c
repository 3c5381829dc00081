/* Stand-in for the Windows user32 and kernel32 calls of Module1_PrintSet.vb, so that MsgboxCH
   runs under Mono. Windows is not rebuilt here: Mono has no window hooks, so SetWindowsHookExA
   returns a handle and never calls the hook, and no window is moved. Built as libuser32.so and
   libkernel32.so by src/Analog1.vbproj. */
#include <string.h>
#include <unistd.h>
#include <sys/syscall.h>

typedef struct { int Left, Top, Right, Bottom; } RECT;

int GetWindowLongA(int hwnd, int nIndex) { return 0; }
int SetWindowsHookExA(int idHook, void *lpfn, int hmod, int dwThreadId) { return 1; }
int UnhookWindowsHookEx(int hHook) { return 1; }
int SetWindowPos(int hwnd, int hWndInsertAfter, int x, int y, int cx, int cy, int wFlags) { return 1; }
int GetWindowRect(int hwnd, RECT *lpRect) { memset(lpRect, 0, sizeof *lpRect); return 1; }
int GetCurrentThreadId(void) { return (int)syscall(SYS_gettid); }
