/* Stand-in for Windows' Gdi32.dll under Mono: only CreateRoundRectRgn, which FrmLogin calls.
   Under Mono an HRGN is a libgdiplus region, so this returns the region that libgdiplus makes
   for the rectangle (corners left square). Mapped by the program's App.config (dllmap). */
#include <dlfcn.h>
#include <stddef.h>

typedef struct { float x, y, width, height; } RectF;
typedef int (*CreateRegionRect)(const RectF *rect, void **region);

void *CreateRoundRectRgn(int x1, int y1, int x2, int y2, int w, int h)
{
    void *region = NULL;
    void *gdiplus = dlopen("libgdiplus.so.0", RTLD_LAZY);
    if (gdiplus == NULL)
        gdiplus = dlopen("libgdiplus.so", RTLD_LAZY);
    if (gdiplus == NULL)
        return NULL;
    CreateRegionRect create = (CreateRegionRect)dlsym(gdiplus, "GdipCreateRegionRect");
    RectF rect = { (float)x1, (float)y1, (float)(x2 - x1), (float)(y2 - y1) };
    if (create == NULL || create(&rect, &region) != 0)
        return NULL;
    return region;
}
