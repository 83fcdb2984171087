/* Stand-in for the four user32.dll calls that MainForm declares, which Mono cannot have on
 * this machine. It keeps the window that SetForegroundWindow was given and hands it back from
 * GetForegroundWindow, and reports each keybd_event on standard error. Built as libuser32.so. */
#include <stdint.h>
#include <stdio.h>

#define KEYEVENTF_KEYUP 0x2

static int32_t foreground;

int32_t GetForegroundWindow(void) { return foreground; }

int32_t SetForegroundWindow(int32_t hwnd)
{
    foreground = hwnd;
    return 1;
}

int32_t BringWindowToTop(int32_t hwnd) { return hwnd != 0; }

void keybd_event(uint8_t vk, uint8_t scan, uint32_t flags, uintptr_t extra)
{
    (void)scan;
    (void)extra;
    fprintf(stderr, "keybd_event: key %u %s\n", vk, (flags & KEYEVENTF_KEYUP) ? "up" : "down");
    fflush(stderr);
}
