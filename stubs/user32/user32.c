/* Stand-in for Windows' user32.dll (FindWindow, SetForegroundWindow) on X11: finds a top-level
   X window by its title and raises and focuses it. Mapped in for Wdic.exe by its dllmap. */
#include <X11/Xlib.h>
#include <X11/Xutil.h>
#include <string.h>

static Display *dpy;

static Window find(Window w, const char *title)
{
    Window root, parent, *kids, found = 0;
    unsigned int n, i;
    char *name = NULL;
    if (XFetchName(dpy, w, &name) && name) {
        if (strcmp(name, title) == 0) found = w;
        XFree(name);
    }
    if (!found && XQueryTree(dpy, w, &root, &parent, &kids, &n)) {
        for (i = 0; i < n && !found; i++) found = find(kids[i], title);
        if (kids) XFree(kids);
    }
    return found;
}

void *FindWindow(const char *cls, const char *title)
{
    if (!title || !(dpy || (dpy = XOpenDisplay(NULL)))) return 0;
    return (void *)find(DefaultRootWindow(dpy), title);
}

int SetForegroundWindow(void *w)
{
    XWindowAttributes a;
    Window root, parent, owner, *kids;
    unsigned int n, i;
    if (!w || !(dpy || (dpy = XOpenDisplay(NULL)))) return 0;
    if (!XGetWindowAttributes(dpy, (Window)w, &a) || a.map_state != IsViewable) return 0;
    XRaiseWindow(dpy, (Window)w);
    /* as on Windows, the windows it owns (WM_TRANSIENT_FOR it) stay above it */
    if (XQueryTree(dpy, DefaultRootWindow(dpy), &root, &parent, &kids, &n)) {
        for (i = 0; i < n; i++)
            if (XGetTransientForHint(dpy, kids[i], &owner) && owner == (Window)w) XRaiseWindow(dpy, kids[i]);
        if (kids) XFree(kids);
    }
    XSetInputFocus(dpy, (Window)w, RevertToParent, CurrentTime);
    XSync(dpy, False);
    return 1;
}
