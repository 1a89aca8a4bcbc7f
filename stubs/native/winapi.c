/* Stand-in for the Windows calls that wPDF (PDFControl) makes: user32 GetDC/ReleaseDC,
 * gdi32 GetDeviceCaps/DeleteEnhMetaFile/DeleteObject and shell32 ShellExecuteA.
 * There is no Windows device context under Mono: GetDC hands out a token handle that only serves
 * as the metafile reference, GetDeviceCaps reports the screen's 96 dpi, and ShellExecuteA opens
 * nothing and reports success (a value above 32). */
#include <stdint.h>

static int screen_dc;

void *GetDC(void *hwnd) { return &screen_dc; }
int ReleaseDC(void *hwnd, void *dc) { return 1; }

int GetDeviceCaps(void *dc, int index)
{
	switch (index) {
	case 88: case 90: return 96;     /* LOGPIXELSX, LOGPIXELSY */
	case 8: return 1280;              /* HORZRES */
	case 10: return 1024;             /* VERTRES */
	case 12: return 32;               /* BITSPIXEL */
	default: return 0;
	}
}

int DeleteEnhMetaFile(void *meta) { return 1; }
int DeleteObject(void *obj) { return 1; }

void *ShellExecuteA(void *hwnd, const char *op, const char *file, const char *params, const char *dir, int show)
{
	return (void *)(intptr_t)42;
}
