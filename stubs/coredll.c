/* Stand-in for the Windows Mobile device's coredll.dll (the Windows CE system library): only
 * SHGetFileInfo, which fills hIcon with a plain 32 x 32 icon for a file that exists, and DestroyIcon,
 * which frees it. The icon is a libgdiplus bitmap handle, the kind Mono's Icon.FromHandle takes.
 * "\" in the path is read as "/", as MONO_IOMAP does for managed code. Built into libcoredll.so beside
 * WP7V2.exe. */
#include <stdint.h>
#include <stdlib.h>
#include <string.h>
#include <unistd.h>

typedef struct {
    void *hIcon;
    int iIcon;
    int dwAttributes;
    char szDisplayName[260];
    char szTypeName[80];
} SHFILEINFO;

typedef void GpBitmap;
extern int GdipCreateBitmapFromScan0(int width, int height, int stride, int format, unsigned char *scan0, GpBitmap **bitmap);
extern int GdipBitmapSetPixel(GpBitmap *bitmap, int x, int y, uint32_t argb);
extern int GdipCreateHICONFromBitmap(GpBitmap *bitmap, void **hicon);
extern int GdipDisposeImage(GpBitmap *image);

#define SHGFI_ICON 0x100
#define PIXEL_FORMAT_32BPP_ARGB 0x26200A
#define ICON_SIZE 32
#define ICON_COLOUR 0xFF1BA1E2u

void *SHGetFileInfo(const char *pszPath, int dwFileAttributes, SHFILEINFO *psfi, int cbFileInfo, int uFlags)
{
    char *path;
    char *c;
    const char *name;
    GpBitmap *bitmap = NULL;
    int x, y, found;

    (void)dwFileAttributes;
    if (pszPath == NULL || psfi == NULL || cbFileInfo < (int)sizeof(SHFILEINFO))
        return NULL;
    memset(psfi, 0, sizeof(SHFILEINFO));
    path = strdup(pszPath);
    for (c = path; *c; c++)
        if (*c == '\\')
            *c = '/';
    found = access(path, F_OK) == 0;
    name = strrchr(path, '/') ? strrchr(path, '/') + 1 : path;
    strncpy(psfi->szDisplayName, name, sizeof(psfi->szDisplayName) - 1);
    free(path);
    if (!found)
        return NULL;
    if ((uFlags & SHGFI_ICON) == 0)
        return (void *)1;
    if (GdipCreateBitmapFromScan0(ICON_SIZE, ICON_SIZE, 0, PIXEL_FORMAT_32BPP_ARGB, NULL, &bitmap) != 0)
        return NULL;
    for (y = 0; y < ICON_SIZE; y++)
        for (x = 0; x < ICON_SIZE; x++)
            GdipBitmapSetPixel(bitmap, x, y, ICON_COLOUR);
    GdipCreateHICONFromBitmap(bitmap, &psfi->hIcon);
    GdipDisposeImage(bitmap);
    return psfi->hIcon != NULL ? (void *)1 : NULL;
}

/* Frees an hIcon that SHGetFileInfo gave; nonzero when there was one. */
int DestroyIcon(void *hIcon)
{
    return hIcon != NULL && GdipDisposeImage(hIcon) == 0;
}
