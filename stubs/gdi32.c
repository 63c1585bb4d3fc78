/* Stand-in for the Windows GDI calls that IxmeVia imports from gdi32 (CreateCompatibleDC,
 * CreateDIBSection, SelectObject, DeleteObject, DeleteDC, BitBlt). GDI is the renderer and can't
 * be had here: this keeps memory DCs and DIB sections as handles, and BitBlt draws nothing. */
#define _GNU_SOURCE
#include <stdint.h>
#include <stdlib.h>
#include <sys/mman.h>

typedef struct {
    int32_t biSize, biWidth, biHeight;
    int16_t biPlanes, biBitCount;
    int32_t biCompression, biSizeImage;
} BITMAPINFOHEADER;

enum { FREE, DC, BITMAP };

typedef struct {
    int kind;
    int selected;   /* DC: the bitmap selected into it */
    void *pixels;   /* BITMAP: its pixel memory */
    size_t size;
} Object;

static Object *objects;
static int count;

/* Handles are slot numbers plus one, so 0 stays the failure value. */
static int new_handle(int kind)
{
    int i;
    for (i = 0; i < count && objects[i].kind != FREE; i++)
        ;
    if (i == count) {
        Object *grown = realloc(objects, (count + 64) * sizeof(Object));
        if (!grown)
            return 0;
        objects = grown;
        for (int j = count; j < count + 64; j++)
            objects[j].kind = FREE;
        count += 64;
    }
    objects[i] = (Object){ kind, 0, NULL, 0 };
    return i + 1;
}

static Object *object(int handle, int kind)
{
    if (handle < 1 || handle > count || objects[handle - 1].kind != kind)
        return NULL;
    return &objects[handle - 1];
}

int CreateCompatibleDC(int hdc)
{
    (void)hdc;
    return new_handle(DC);
}

/* The caller keeps the pixel address in a 32-bit int, which IntPtr widens with its sign: the
 * memory must lie below 2 GiB. */
static void *low_memory(size_t size)
{
#ifdef MAP_32BIT
    void *p = mmap(NULL, size, PROT_READ | PROT_WRITE, MAP_PRIVATE | MAP_ANONYMOUS | MAP_32BIT, -1, 0);
#else
    void *p = mmap((void *)0x10000000, size, PROT_READ | PROT_WRITE, MAP_PRIVATE | MAP_ANONYMOUS, -1, 0);
#endif
    if (p == MAP_FAILED)
        return NULL;
    if ((uintptr_t)p + size > 0x80000000u) {
        munmap(p, size);
        return NULL;
    }
    return p;
}

int CreateDIBSection(int hdc, const BITMAPINFOHEADER *info, int usage, int32_t *bits, int section, int offset)
{
    (void)hdc; (void)usage; (void)section; (void)offset;
    *bits = 0;
    if (info->biSizeImage <= 0)
        return 0;
    void *pixels = low_memory((size_t)info->biSizeImage);
    if (!pixels)
        return 0;
    int handle = new_handle(BITMAP);
    if (!handle) {
        munmap(pixels, (size_t)info->biSizeImage);
        return 0;
    }
    objects[handle - 1].pixels = pixels;
    objects[handle - 1].size = (size_t)info->biSizeImage;
    *bits = (int32_t)(uintptr_t)pixels;
    return handle;
}

int SelectObject(int hdc, int handle)
{
    Object *dc = object(hdc, DC);
    if (!dc)
        return 0;
    int before = dc->selected;
    dc->selected = handle;
    return before;
}

/* As in GDI, a DC is not an object that DeleteObject deletes: DeleteDC does. */
int DeleteObject(int handle)
{
    Object *o = object(handle, BITMAP);
    if (!o)
        return 0;
    munmap(o->pixels, o->size);
    o->kind = FREE;
    return 1;
}

int DeleteDC(int hdc)
{
    Object *o = object(hdc, DC);
    if (!o)
        return 0;
    o->kind = FREE;
    return 1;
}

int BitBlt(int hDestDC, int x, int y, int width, int height, int hSrcDC, int xSrc, int ySrc, int rop)
{
    (void)hDestDC; (void)x; (void)y; (void)width; (void)height;
    (void)hSrcDC; (void)xSrc; (void)ySrc; (void)rop;
    return 1;
}
