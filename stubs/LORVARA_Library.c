/* Replaces LORVARA_Library.dll, the native drawing library that IxmeVia's LORVARA_APIs imports.
 * It draws into a DIB section's pixel memory: 24 bits a pixel stored blue, green, red, rows of
 * DIB_ScanLength bytes, bottom-up (memory row 0 is the bottom of the picture). */
#include <stdint.h>

static uint8_t *address(int64_t ptr)
{
    return (uint8_t *)(uintptr_t)ptr;
}

static void put(uint8_t *bits, int width, int height, int scan, int x, int y, uint8_t r, uint8_t g, uint8_t b)
{
    if (x < 0 || y < 0 || x >= width || y >= height)
        return;
    uint8_t *p = bits + (int64_t)y * scan + 3 * x;
    p[0] = b;
    p[1] = g;
    p[2] = r;
}

void DIB_Line(int32_t ptr, int width, int height, int scan, int x1, int y1, int x2, int y2,
              uint8_t r, uint8_t g, uint8_t b)
{
    uint8_t *bits = address((uint32_t)ptr);
    int dx = x2 > x1 ? x2 - x1 : x1 - x2, sx = x1 < x2 ? 1 : -1;
    int dy = y2 > y1 ? y1 - y2 : y2 - y1, sy = y1 < y2 ? 1 : -1;
    int err = dx + dy;
    for (;;) {
        put(bits, width, height, scan, x1, y1, r, g, b);
        if (x1 == x2 && y1 == y2)
            return;
        int e2 = 2 * err;
        if (e2 >= dy) {
            err += dy;
            x1 += sx;
        }
        if (e2 <= dx) {
            err += dx;
            y1 += sy;
        }
    }
}

void DIB_Clear(int32_t ptr, int width, int height, int scan, uint8_t r, uint8_t g, uint8_t b)
{
    uint8_t *bits = address((uint32_t)ptr);
    for (int y = 0; y < height; y++)
        for (int x = 0; x < width; x++)
            put(bits, width, height, scan, x, y, r, g, b);
}

/* Writes the indices of LineImage through the colormap (red, green, blue per entry) into the DIB;
 * mirrored, the image's first row lands on the DIB's top row. Returns the rows written. */
int DIB_UpdateData(int64_t ptr, int height, int scan, const uint8_t *image, int imageHeight,
                   int imageWidth, int mirror, const uint8_t *colormap)
{
    uint8_t *bits = address(ptr);
    int rows = imageHeight < height ? imageHeight : height;
    for (int y = 0; y < rows; y++) {
        const uint8_t *line = image + (int64_t)y * imageWidth;
        int row = mirror ? height - 1 - y : y;
        for (int x = 0; x < imageWidth; x++) {
            const uint8_t *rgb = colormap + 3 * line[x];
            put(bits, scan / 3, height, scan, x, row, rgb[0], rgb[1], rgb[2]);
        }
    }
    return rows;
}

/* Resamples the rectangle of the indexed source image (rows SrcLeft + SrcWidth long) to
 * DesWidth by DesHeight indices, taking the nearest source pixel for each. */
int DIB_TransformImage(uint8_t *display, int desWidth, int desHeight, int64_t source, int srcLeft,
                       int srcTop, int srcWidth, int srcHeight)
{
    const uint8_t *src = address(source);
    int64_t stride = (int64_t)srcLeft + srcWidth;
    for (int y = 0; y < desHeight; y++) {
        int64_t sy = srcTop + (int64_t)y * srcHeight / desHeight;
        for (int x = 0; x < desWidth; x++) {
            int64_t sx = srcLeft + (int64_t)x * srcWidth / desWidth;
            display[(int64_t)y * desWidth + x] = src[sy * stride + sx];
        }
    }
    return (int)(uintptr_t)display;
}
