/*
 * Stand-in for Windows' User32, which Mono does not have: only GetDC and ReleaseDC, the
 * members that TaldaNix's AICodes and AICustomControl call (DllImport "User32"), built as
 * libUser32.so. GetDC(hWnd) hands back a device context that Mono's Graphics.FromHdc takes:
 * a copy of a libgdiplus graphics made on the X window hWnd, or on the root window (the
 * screen) when hWnd is 0. GetDC returns an int, so the copy lies in memory mapped below
 * 2 GB. ReleaseDC frees that graphics and its copy.
 * Build: gcc -shared -fPIC -o libUser32.so User32.c -lX11 -l:libgdiplus.so.0
 */
#include <X11/Xlib.h>
#include <malloc.h>
#include <string.h>
#include <sys/mman.h>

typedef struct {
	unsigned int GdiplusVersion;
	void *DebugEventCallback;
	int SuppressBackgroundThread;
	int SuppressExternalCodecs;
} GdiplusStartupInput;

int GdiplusStartup (unsigned long *token, const GdiplusStartupInput *input, void *output);
void GdiplusShutdown (unsigned long token);
int GdipCreateFromXDrawable_linux (Drawable drawable, Display *display, void **graphics);
int GdipDeleteGraphics (void *graphics);

/* What GetDC maps below 2 GB: the graphics that it made and the mapping's size, then the copy. */
typedef struct {
	void *graphics;
	size_t size;
} Mapping;

static Display *display;

int GetDC (int hWnd)
{
	void *graphics = NULL;
	GdiplusStartupInput input = { 1, NULL, 0, 0 };
	unsigned long token = 0;
	if (!display) {
		display = XOpenDisplay (NULL);
		if (!display)
			return 0;
		/* Synchronous, so that what is drawn shows at once. */
		XSynchronize (display, True);
	}
	/* libgdiplus sets the token only on the first start. A start made here is undone at once,
	 * or Mono's System.Drawing, starting later, would get no token and dispose nothing. */
	GdiplusStartup (&token, &input, NULL);
	int status = GdipCreateFromXDrawable_linux (hWnd ? (Drawable) hWnd : DefaultRootWindow (display), display, &graphics);
	if (token)
		GdiplusShutdown (token);
	if (status != 0)
		return 0;
	size_t size = sizeof (Mapping) + malloc_usable_size (graphics);
	Mapping *low = mmap (NULL, size, PROT_READ | PROT_WRITE, MAP_PRIVATE | MAP_ANONYMOUS | MAP_32BIT, -1, 0);
	if (low == MAP_FAILED)
		return 0;
	low->graphics = graphics;
	low->size = size;
	memcpy (low + 1, graphics, size - sizeof (Mapping));
	return (int) (long) (low + 1);
}

int ReleaseDC (int hWnd, int hDC)
{
	if (!hDC)
		return 0;
	Mapping *low = (Mapping *) (long) hDC - 1;
	GdipDeleteGraphics (low->graphics);
	return munmap (low, low->size) == 0;
}
