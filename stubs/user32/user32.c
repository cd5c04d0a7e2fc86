/*
 * Stand-in for Windows' user32.dll, which can't be had under Mono: a plain native library
 * (libuser32.so, which Mono loads for "user32.dll") with only the user32 functions that the
 * program calls and a run here reaches.
 *
 * GetDC(0) gives the screen as a libgdiplus graphics on the X display's root window, the form
 * in which libgdiplus' BitBlt (Mono's gdi32) reads a DC, so the copy takes the real screen.
 * Under Mono no process reports a main window handle, so the window calls are only ever given
 * 0 and answer as Windows does for a handle that names no window.
 */
#include <X11/Xlib.h>

typedef struct GpGraphics GpGraphics;
int GdipCreateFromXDrawable_linux(Drawable drawable, Display *display, GpGraphics **graphics);
int GdipDeleteGraphics(GpGraphics *graphics);

static Display *display;

void *GetDC(void *hwnd)
{
	GpGraphics *graphics = NULL;

	if (hwnd != NULL)
		return NULL;
	if (display == NULL)
		display = XOpenDisplay(NULL);
	if (display == NULL)
		return NULL;
	if (GdipCreateFromXDrawable_linux(DefaultRootWindow(display), display, &graphics) != 0)
		return NULL;
	return graphics;
}

int ReleaseDC(void *hwnd, void *hdc)
{
	return hdc != NULL && GdipDeleteGraphics(hdc) == 0;
}

int IsIconic(void *hwnd) { return 0; }
int OpenIcon(void *hwnd) { return 0; }
int ShowWindow(void *hwnd, int cmd) { return 0; }
int SetForegroundWindow(void *hwnd) { return 0; }
int GetWindowRect(void *hwnd, void *rect) { return 0; }
int MoveWindow(void *hwnd, int x, int y, int width, int height, int repaint) { return 0; }
