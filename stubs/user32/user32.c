/*
 * Stand-in for Windows' user32.dll on Linux under Mono: only PrintWindow, which WaitDisplay
 * calls to take a picture of the form it covers. It is not the Windows library. It copies what
 * the X server shows of the window (hwnd: Mono's X window id) into the GDI+ graphics behind
 * hdcBlt (under Mono, Graphics.GetHdc hands out libgdiplus' own graphics pointer, which can't be
 * drawn on while its DC is out: it is handed back for the drawing and taken again), at (0, 0).
 * Returns 0 when the window can't be read. Built as libuser32.so, which Mono finds for
 * DllImport("user32") beside the assembly.
 */
#include <X11/Xlib.h>
#include <X11/Xutil.h>

/* libgdiplus (flat GDI+ API) */
typedef void GpGraphics;
typedef void GpImage;
extern int GdipCreateBitmapFromScan0(int width, int height, int stride, int format, unsigned char *scan0, GpImage **bitmap);
extern int GdipDrawImageRectI(GpGraphics *graphics, GpImage *image, int x, int y, int width, int height);
extern int GdipDisposeImage(GpImage *image);
extern int GdipReleaseDC(GpGraphics *graphics, void *hdc);
extern int GdipGetDC(GpGraphics *graphics, void **hdc);
#define PixelFormat32bppRGB 0x00022009

static int failed;
static int ignore_error(Display *d, XErrorEvent *e) { (void)d; (void)e; failed = 1; return 0; }

int PrintWindow(void *hwnd, void *hdcBlt, unsigned int nFlags)
{
    (void)nFlags;
    Display *dpy = XOpenDisplay(NULL);
    if (!dpy)
        return 0;
    int (*old)(Display *, XErrorEvent *) = XSetErrorHandler(ignore_error);
    failed = 0;
    int ok = 0;
    XWindowAttributes wa;
    Window root = DefaultRootWindow(dpy), child;
    int x, y;
    if (XGetWindowAttributes(dpy, (Window)hwnd, &wa) && !failed &&
        XTranslateCoordinates(dpy, (Window)hwnd, root, 0, 0, &x, &y, &child) && !failed) {
        /* Only the part of the window on the screen can be read from the root window. */
        int sw = DisplayWidth(dpy, DefaultScreen(dpy)), sh = DisplayHeight(dpy, DefaultScreen(dpy));
        int x0 = x < 0 ? 0 : x, y0 = y < 0 ? 0 : y;
        int x1 = x + wa.width > sw ? sw : x + wa.width, y1 = y + wa.height > sh ? sh : y + wa.height;
        XImage *img = x1 > x0 && y1 > y0 ? XGetImage(dpy, root, x0, y0, x1 - x0, y1 - y0, AllPlanes, ZPixmap) : NULL;
        if (img && img->bits_per_pixel == 32) {
            GpImage *bmp = NULL;
            if (GdipCreateBitmapFromScan0(img->width, img->height, img->bytes_per_line, PixelFormat32bppRGB,
                                          (unsigned char *)img->data, &bmp) == 0) {
                void *dc;
                GdipReleaseDC(hdcBlt, hdcBlt);
                ok = GdipDrawImageRectI(hdcBlt, bmp, x0 - x, y0 - y, img->width, img->height) == 0;
                GdipGetDC(hdcBlt, &dc);
                GdipDisposeImage(bmp);
            }
        }
        if (img)
            XDestroyImage(img);
    }
    XSync(dpy, False);
    XSetErrorHandler(old);
    XCloseDisplay(dpy);
    return ok;
}
