/*
 * Stand-in for the three user32.dll functions that WindowInfo imports (user32.dll is a Windows
 * DLL that this machine can't have). Built to libuser32.so beside TimeFerret.exe, which Mono
 * loads for "user32.dll". It answers from the X server that DISPLAY names: the top-level window
 * that has the input focus, the process id of that window's client, and the window's name.
 */
#include <stdint.h>
#include <string.h>
#include <X11/Xlib.h>
#include <X11/extensions/XRes.h>

static Display *display(void)
{
    static Display *opened;
    if (!opened)
        opened = XOpenDisplay(NULL);
    return opened;
}

/* The top-level window (a child of the root) that holds the input focus; 0 when none does. */
intptr_t GetForegroundWindow(void)
{
    Display *d = display();
    Window focus, root, parent, *children;
    unsigned int count;
    int revert;

    if (!d)
        return 0;
    XGetInputFocus(d, &focus, &revert);
    if (focus == None || focus == PointerRoot)
        return 0;
    for (;;) {
        if (!XQueryTree(d, focus, &root, &parent, &children, &count))
            return 0;
        if (children)
            XFree(children);
        if (parent == root || parent == None)
            return (intptr_t)focus;
        focus = parent;
    }
}

/* Writes the process id of the window's client (0 when unknown); no thread id is kept. */
int GetWindowThreadProcessId(intptr_t window, int *processId)
{
    Display *d = display();
    XResClientIdSpec spec = { (XID)window, XRES_CLIENT_ID_PID_MASK };
    XResClientIdValue *values = NULL;
    long count = 0;

    *processId = 0;
    if (!d || !window || XResQueryClientIds(d, 1, &spec, &count, &values) != Success)
        return 0;
    for (long i = 0; i < count; i++) {
        pid_t pid = XResGetClientPid(&values[i]);
        if (pid > 0)
            *processId = (int)pid;
    }
    XResClientIdsDestroy(count, values);
    return 0;
}

/* Copies the window's name into the buffer (at most size - 1 bytes) and returns its length. */
int GetWindowText(intptr_t window, char *buffer, int size)
{
    Display *d = display();
    char *name = NULL;
    int length = 0;

    if (!d || !window || size <= 0 || !XFetchName(d, (Window)window, &name) || !name)
        return 0;
    length = (int)strlen(name);
    if (length > size - 1)
        length = size - 1;
    memcpy(buffer, name, length);
    buffer[length] = '\0';
    XFree(name);
    return length;
}
