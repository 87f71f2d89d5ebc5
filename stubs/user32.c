/* Stand-in for user32.dll's FindWindow, GetWindowRect and PrintWindow on X11 (Mono loads it as libuser32.so). */
#include <X11/Xlib.h>
#include <X11/Xutil.h>
#include <dlfcn.h>
#include <stdint.h>
#include <stdlib.h>
#include <strings.h>

static Display *display;

static Display *open_display(void)
{
    if (!display)
        display = XOpenDisplay(NULL);
    return display;
}

static Window find(Display *d, Window w, const char *title)
{
    char *name = NULL;
    Window root, parent, *children = NULL, found = 0;
    unsigned int n, i;

    if (XFetchName(d, w, &name) && name) {
        if (strcasecmp(name, title) == 0)
            found = w;
        XFree(name);
    }
    if (!found && XQueryTree(d, w, &root, &parent, &children, &n)) {
        for (i = 0; i < n && !found; i++)
            found = find(d, children[i], title);
    }
    if (children)
        XFree(children);
    return found;
}

/* Finds a window by its title without regard to case; the class is not looked at. */
void *FindWindow(const char *class_name, const char *title)
{
    Display *d = open_display();

    (void)class_name;
    if (!d || !title)
        return NULL;
    return (void *)(uintptr_t)find(d, DefaultRootWindow(d), title);
}

typedef struct { int left, top, right, bottom; } rect_t;

/* The window's place on the screen and its outer size. */
int GetWindowRect(void *hwnd, rect_t *rect)
{
    Display *d = open_display();
    XWindowAttributes attr;
    Window child;
    int x, y;

    if (!d || !XGetWindowAttributes(d, (Window)(uintptr_t)hwnd, &attr))
        return 0;
    XTranslateCoordinates(d, (Window)(uintptr_t)hwnd, attr.root, 0, 0, &x, &y, &child);
    rect->left = x;
    rect->top = y;
    rect->right = x + attr.width;
    rect->bottom = y + attr.height;
    return 1;
}

/* hdc is the libgdiplus graphics that Mono's Graphics.GetHdc hands out. */
int PrintWindow(void *hwnd, void *hdc, unsigned int flags)
{
    typedef int (*release_dc_t)(void *, void *);
    typedef int (*from_scan0_t)(int, int, int, int, unsigned char *, void **);
    typedef int (*draw_t)(void *, void *, int, int);
    typedef int (*dispose_t)(void *);
    Display *d = open_display();
    XWindowAttributes attr;
    XImage *image;
    void *gdiplus, *bitmap = NULL;
    int ok, x, y;

    (void)flags;
    gdiplus = dlopen("libgdiplus.so.0", RTLD_LAZY);
    if (!d || !gdiplus || !XGetWindowAttributes(d, (Window)(uintptr_t)hwnd, &attr))
        return 0;
    ((release_dc_t)dlsym(gdiplus, "GdipReleaseDC"))(hdc, hdc);
    image = XGetImage(d, (Window)(uintptr_t)hwnd, 0, 0, attr.width, attr.height, AllPlanes, ZPixmap);
    if (!image)
        return 0;
    /* A 24-bit X image is laid out as PixelFormat32bppARGB (0x26200A) with its alpha byte unset. */
    for (y = 0; y < image->height; y++)
        for (x = 0; x < image->width; x++)
            image->data[y * image->bytes_per_line + x * 4 + 3] = (char)0xff;
    ok = ((from_scan0_t)dlsym(gdiplus, "GdipCreateBitmapFromScan0"))(image->width, image->height,
            image->bytes_per_line, 0x26200A, (unsigned char *)image->data, &bitmap) == 0
        && ((draw_t)dlsym(gdiplus, "GdipDrawImageI"))(hdc, bitmap, 0, 0) == 0;
    if (bitmap)
        ((dispose_t)dlsym(gdiplus, "GdipDisposeImage"))(bitmap);
    XDestroyImage(image);
    return ok;
}
